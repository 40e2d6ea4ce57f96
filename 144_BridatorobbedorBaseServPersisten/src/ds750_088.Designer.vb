Option Explicit On
Option Strict Off
Option Infer On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common

<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class ds750_088
    Inherits DataSetBase

    Private dt750_088 As _750_088DataTable

    Public Sub New()

        MyBase.New()
        Call InitClass()

    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not strSchema Is Nothing Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If Not ds.Tables("750_088") Is Nothing Then
                Tables.Add(New _750_088DataTable(ds.Tables("750_088")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Call InitVars()
        Else
            Call InitClass()
        End If
        GetSerializationData(info, context)

    End Sub

    Friend Sub InitVars()

        Me.dt750_088 = CType(Me.Tables("750_088"), _750_088DataTable)

        If Not Me.dt750_088 Is Nothing Then
            Me.dt750_088.InitVars()
        End If

    End Sub

    Private Sub InitClass()

        Me.DataSetName = "ds750_088"
        Me.EnforceConstraints = True
        Me.dt750_088 = New _750_088DataTable
        Me.Tables.Add(Me.dt750_088)

    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase

        For Each objTable As DataTable In Me.Tables
            If Equals(objTable.GetType, objtype) Then
                Return CType(objTable, DataTableBase)
            End If
        Next
        Return Nothing

    End Function

    Public ReadOnly Property _750_088() As _750_088DataTable
        Get
            Return Me.dt750_088
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_088 = CType(MyBase.Clone, ds750_088)
        cln.InitVars()
        Return cln
    End Function

End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements IEnumerable

        Friend Sub New()
            MyBase.New("750_088")
            Me.InitClass()
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

    End Class

End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcPronSta = MyBase.Columns("PronSta")
            Me.dcForzatura = MyBase.Columns("Forzatura")
            Me.dcCompIva = MyBase.Columns("CompIva")
            Me.dcCompVO = MyBase.Columns("CompVO")
            Me.dcCompRedd = MyBase.Columns("CompRedd")
            Me.dcCalcISA = MyBase.Columns("CalcISA")
            Me.dcISA = MyBase.Columns("ISA")
            Me.dcRettPrimaPres = MyBase.Columns("RettPrimaPres")
            Me.dcDatPresDich = MyBase.Columns("DatPresDich")
            Me.dcRettPrimaPresIRAP = MyBase.Columns("RettPrimaPresIRAP")
            Me.dcDatPresDich_IRAP = MyBase.Columns("DatPresDich_IRAP")
            Me.dcBarISARH = MyBase.Columns("BarISARH")
            Me.dcIntErroriCont = MyBase.Columns("IntErroriCont")
            Me.dcIntErroriContIRAP = MyBase.Columns("IntErroriContIRAP")
            Me.dcRichAC = MyBase.Columns("RichAC")
            Me.dcRichFC = MyBase.Columns("RichFC")
            Me.dcRichOP = MyBase.Columns("RichOP")
            Me.dcRichA = MyBase.Columns("RichA")
            Me.dcRichB = MyBase.Columns("RichB")
            Me.dcRichD = MyBase.Columns("RichD")
            Me.dcRichE = MyBase.Columns("RichE")
            Me.dcRichF = MyBase.Columns("RichF")
            Me.dcRichG = MyBase.Columns("RichG")
            Me.dcRichTR = MyBase.Columns("RichTR")
            Me.dcRichH = MyBase.Columns("RichH")
            Me.dcRichIrap = MyBase.Columns("RichIrap")
            Me.dcRichJ = MyBase.Columns("RichJ")
            Me.dcRichO_I = MyBase.Columns("RichO_I")
            Me.dcRichO_II = MyBase.Columns("RichO_II")
            Me.dcRichO_II_2 = MyBase.Columns("RichO_II_2")
            Me.dcRichO_II_3 = MyBase.Columns("RichO_II_3")
            Me.dcRichL = MyBase.Columns("RichL")
            Me.dcRichM = MyBase.Columns("RichM")
            Me.dcRichN = MyBase.Columns("RichN")
            Me.dcRichS = MyBase.Columns("RichS")
            Me.dcRichP = MyBase.Columns("RichP")
            Me.dcRichQ = MyBase.Columns("RichQ")
            Me.dcRichT = MyBase.Columns("RichT")
            Me.dcRichU = MyBase.Columns("RichU")
            Me.dcRichV = MyBase.Columns("RichV")
            Me.dcRichV_2 = MyBase.Columns("RichV_2")
            Me.dcRichW = MyBase.Columns("RichW")
            Me.dcRichX = MyBase.Columns("RichX")
            Me.dcRichDI = MyBase.Columns("RichDI")
            Me.dcRichVO = MyBase.Columns("RichVO")
            Me.dcRichComp = MyBase.Columns("RichComp")
            Me.dcRichAcconti = MyBase.Columns("RichAcconti")
            Me.dcRichSocNoOp = MyBase.Columns("RichSocNoOp")
            Me.dcCompAC = MyBase.Columns("CompAC")
            Me.dcCompFC = MyBase.Columns("CompFC")
            Me.dcCompOP = MyBase.Columns("CompOP")
            Me.dcCompA = MyBase.Columns("CompA")
            Me.dcCompB = MyBase.Columns("CompB")
            Me.dcCompD = MyBase.Columns("CompD")
            Me.dcCompE = MyBase.Columns("CompE")
            Me.dcCompF = MyBase.Columns("CompF")
            Me.dcCompG = MyBase.Columns("CompG")
            Me.dcCompTR = MyBase.Columns("CompTR")
            Me.dcCompH = MyBase.Columns("CompH")
            Me.dcCompIrap = MyBase.Columns("CompIrap")
            Me.dcCompJ = MyBase.Columns("CompJ")
            Me.dcCompO_I = MyBase.Columns("CompO_I")
            Me.dcCompO_II = MyBase.Columns("CompO_II")
            Me.dcCompO_II_2 = MyBase.Columns("CompO_II_2")
            Me.dcCompO_II_3 = MyBase.Columns("CompO_II_3")
            Me.dcCompL = MyBase.Columns("CompL")
            Me.dcCompM = MyBase.Columns("CompM")
            Me.dcCompN = MyBase.Columns("CompN")
            Me.dcCompS = MyBase.Columns("CompS")
            Me.dcCompP = MyBase.Columns("CompP")
            Me.dcCompQ = MyBase.Columns("CompQ")
            Me.dcCompT = MyBase.Columns("CompT")
            Me.dcCompU = MyBase.Columns("CompU")
            Me.dcCompV = MyBase.Columns("CompV")
            Me.dcCompV_2 = MyBase.Columns("CompV_2")
            Me.dcCompW = MyBase.Columns("CompW")
            Me.dcCompX = MyBase.Columns("CompX")
            Me.dcCompDI = MyBase.Columns("CompDI")
            Me.dcComp_VO = MyBase.Columns("Comp_VO")
            Me.dcCompComp = MyBase.Columns("CompComp")
            Me.dcCompAcconti = MyBase.Columns("CompAcconti")
            Me.dcCompSocNoOp = MyBase.Columns("CompSocNoOp")
            Me.dcCompEC = MyBase.Columns("CompEC")
            Me.dcOld_CompAC = MyBase.Columns("Old_CompAC")
            Me.dcOld_CompFC = MyBase.Columns("Old_CompFC")
            Me.dcOld_CompOP = MyBase.Columns("Old_CompOP")
            Me.dcOld_CompA = MyBase.Columns("Old_CompA")
            Me.dcOld_CompB = MyBase.Columns("Old_CompB")
            Me.dcOld_CompD = MyBase.Columns("Old_CompD")
            Me.dcOld_CompE = MyBase.Columns("Old_CompE")
            Me.dcOld_CompF = MyBase.Columns("Old_CompF")
            Me.dcOld_CompG = MyBase.Columns("Old_CompG")
            Me.dcOld_CompH = MyBase.Columns("Old_CompH")
            Me.dcOld_CompIrap = MyBase.Columns("Old_CompIrap")
            Me.dcOld_CompJ = MyBase.Columns("Old_CompJ")
            Me.dcOld_CompK = MyBase.Columns("Old_CompK")
            Me.dcOld_CompL = MyBase.Columns("Old_CompL")
            Me.dcOld_CompM = MyBase.Columns("Old_CompM")
            Me.dcOld_CompN = MyBase.Columns("Old_CompN")
            Me.dcOld_CompO = MyBase.Columns("Old_CompO")
            Me.dcOld_CompP = MyBase.Columns("Old_CompP")
            Me.dcOld_CompQ = MyBase.Columns("Old_CompQ")
            Me.dcOld_CompT = MyBase.Columns("Old_CompT")
            Me.dcOld_CompU = MyBase.Columns("Old_CompU")
            Me.dcOld_CompV = MyBase.Columns("Old_CompV")
            Me.dcOld_CompV_2 = MyBase.Columns("Old_CompV_2")
            Me.dcOld_CompW = MyBase.Columns("Old_CompW")
            Me.dcOld_CompX = MyBase.Columns("Old_CompX")
            Me.dcOld_CompS = MyBase.Columns("Old_CompS")
            Me.dcOld_CompComp = MyBase.Columns("Old_CompComp")
            Me.dcOld_CompEC = MyBase.Columns("Old_CompEC")
            Me.dcOld_CompSocNoOp = MyBase.Columns("Old_CompSocNoOp")
            Me.dcCompA_F = MyBase.Columns("CompA_F")
            Me.dcCompB_F = MyBase.Columns("CompB_F")
            Me.dcCompD_F = MyBase.Columns("CompD_F")
            Me.dcCompE_F = MyBase.Columns("CompE_F")
            Me.dcCompF_F = MyBase.Columns("CompF_F")
            Me.dcCompFC_F = MyBase.Columns("CompFC_F")
            Me.dcCompOP_F = MyBase.Columns("CompOP_F")
            Me.dcCompG_F = MyBase.Columns("CompG_F")
            Me.dcCompTR_F = MyBase.Columns("CompTR_F")
            Me.dcCompH_F = MyBase.Columns("CompH_F")
            Me.dcCompJ_F = MyBase.Columns("CompJ_F")
            Me.dcCompL_F = MyBase.Columns("CompL_F")
            Me.dcCompM_F = MyBase.Columns("CompM_F")
            Me.dcCompN_F = MyBase.Columns("CompN_F")
            Me.dcCompO_F = MyBase.Columns("CompO_F")
            Me.dcCompP_F = MyBase.Columns("CompP_F")
            Me.dcCompQ_F = MyBase.Columns("CompQ_F")
            Me.dcCompS_F = MyBase.Columns("CompS_F")
            Me.dcCompT_F = MyBase.Columns("CompT_F")
            Me.dcCompU_F = MyBase.Columns("CompU_F")
            Me.dcCompV_F = MyBase.Columns("CompV_F")
            Me.dcCompX_F = MyBase.Columns("CompX_F")
            Me.dcCompDI_F = MyBase.Columns("CompDI_F")
            Me.dcSituazPart = MyBase.Columns("SituazPart")
            Me.dcNumIntSTS = MyBase.Columns("NumIntSTS")
            Me.dcTipoStampa = MyBase.Columns("TipoStampa")
            Me.dcDisplaySt = MyBase.Columns("DisplaySt")
            Me.dcM750Impegno = MyBase.Columns("M750Impegno")
            Me.dcM750Impegno_IRAP = MyBase.Columns("M750Impegno_IRAP")
            Me.dcNumBase = MyBase.Columns("NumBase")
            Me.dcNumA = MyBase.Columns("NumA")
            Me.dcNumB = MyBase.Columns("NumB")
            Me.dcNumD = MyBase.Columns("NumD")
            Me.dcNumE = MyBase.Columns("NumE")
            Me.dcNumF = MyBase.Columns("NumF")
            Me.dcNumG = MyBase.Columns("NumG")
            Me.dcNumTR = MyBase.Columns("NumTR")
            Me.dcNumH = MyBase.Columns("NumH")
            Me.dcNumHSezI = MyBase.Columns("NumHSezI")
            Me.dcNumJ = MyBase.Columns("NumJ")
            Me.dcNumJSezI = MyBase.Columns("NumJSezI")
            Me.dcNumL = MyBase.Columns("NumL")
            Me.dcNumL1 = MyBase.Columns("NumL1")
            Me.dcNumL2 = MyBase.Columns("NumL2")
            Me.dcNumM = MyBase.Columns("NumM")
            Me.dcNumMSezI = MyBase.Columns("NumMSezI")
            Me.dcNumMSezII = MyBase.Columns("NumMSezII")
            Me.dcNumMSezIII = MyBase.Columns("NumMSezIII")
            Me.dcNumMSezIV = MyBase.Columns("NumMSezIV")
            Me.dcNumMSezV = MyBase.Columns("NumMSezV")
            Me.dcNumMSezVII = MyBase.Columns("NumMSezVII")
            Me.dcNumO = MyBase.Columns("NumO")
            Me.dcNumOSezI = MyBase.Columns("NumOSezI")
            Me.dcNumOSezII = MyBase.Columns("NumOSezII")
            Me.dcNumP = MyBase.Columns("NumP")
            Me.dcNumQ = MyBase.Columns("NumQ")
            Me.dcNumQSezIII = MyBase.Columns("NumQSezIII")
            Me.dcNumQSezVIB = MyBase.Columns("NumQSezVIB")
            Me.dcNumQSezXIX = MyBase.Columns("NumQSezXIX")
            Me.dcNumS = MyBase.Columns("NumS")
            Me.dcNumS_F = MyBase.Columns("NumS_F")
            Me.dcNumS_G = MyBase.Columns("NumS_G")
            Me.dcNumS_N = MyBase.Columns("NumS_N")
            Me.dcNumS_RighiS41 = MyBase.Columns("NumS_RighiS41")
            Me.dcFiller01 = MyBase.Columns("Filler01")
            Me.dcNumS_RighiRAI = MyBase.Columns("NumS_RighiRAI")
            Me.dcNumS_RighiS401 = MyBase.Columns("NumS_RighiS401")
            Me.dcNumS_RighiS402 = MyBase.Columns("NumS_RighiS402")
            Me.dcNumT = MyBase.Columns("NumT")
            Me.dcNumTSezIII = MyBase.Columns("NumTSezIII")
            Me.dcNumTSezPart = MyBase.Columns("NumTSezPart")
            Me.dcNumTSezVIII = MyBase.Columns("NumTSezVIII")
            Me.dcNumU = MyBase.Columns("NumU")
            Me.dcNumUSezI = MyBase.Columns("NumUSezI")
            Me.dcNumUSezIIIA = MyBase.Columns("NumUSezIIIA")
            Me.dcNumUSezIIIB = MyBase.Columns("NumUSezIIIB")
            Me.dcNumUSezIIIC_3 = MyBase.Columns("NumUSezIIIC_3")
            Me.dcNumUSezIIIC_4 = MyBase.Columns("NumUSezIIIC_4")
            Me.dcNumUSezIIIC_5 = MyBase.Columns("NumUSezIIIC_5")
            Me.dcNumV = MyBase.Columns("NumV")
            Me.dcNumVSezI = MyBase.Columns("NumVSezI")
            Me.dcNumVSezII = MyBase.Columns("NumVSezII")
            Me.dcNumW_I = MyBase.Columns("NumW_I")
            Me.dcNumW = MyBase.Columns("NumW")
            Me.dcNumAC = MyBase.Columns("NumAC")
            Me.dcNumFC = MyBase.Columns("NumFC")
            Me.dcNumOP = MyBase.Columns("NumOP")
            Me.dcNumDI = MyBase.Columns("NumDI")
            Me.dcLasBase = MyBase.Columns("LasBase")
            Me.dcLasA = MyBase.Columns("LasA")
            Me.dcLasB = MyBase.Columns("LasB")
            Me.dcLasD = MyBase.Columns("LasD")
            Me.dcLasE = MyBase.Columns("LasE")
            Me.dcLasF = MyBase.Columns("LasF")
            Me.dcLasG = MyBase.Columns("LasG")
            Me.dcLasTR = MyBase.Columns("LasTR")
            Me.dcLasH = MyBase.Columns("LasH")
            Me.dcLasJ = MyBase.Columns("LasJ")
            Me.dcLasK = MyBase.Columns("LasK")
            Me.dcLasL = MyBase.Columns("LasL")
            Me.dcLasM = MyBase.Columns("LasM")
            Me.dcLasN = MyBase.Columns("LasN")
            Me.dcLasO = MyBase.Columns("LasO")
            Me.dcLasP = MyBase.Columns("LasP")
            Me.dcLasQ = MyBase.Columns("LasQ")
            Me.dcLasS = MyBase.Columns("LasS")
            Me.dcLasT = MyBase.Columns("LasT")
            Me.dcLasU = MyBase.Columns("LasU")
            Me.dcLasV = MyBase.Columns("LasV")
            Me.dcLasW = MyBase.Columns("LasW")
            Me.dcLasX = MyBase.Columns("LasX")
            Me.dcLasDI = MyBase.Columns("LasDI")
            Me.dcLasVO = MyBase.Columns("LasVO")
            Me.dcLasAC = MyBase.Columns("LasAC")
            Me.dcLasFC = MyBase.Columns("LasFC")
            Me.dcLasOP = MyBase.Columns("LasOP")
            Me.dcVistoConf = MyBase.Columns("VistoConf")
            Me.dcEsoneroVistoConf = MyBase.Columns("EsoneroVistoConf")
            Me.dcDatPresenta = MyBase.Columns("DatPresenta")
            Me.dcNumProtTel1 = MyBase.Columns("NumProtTel1")
            Me.dcNumProtTel2 = MyBase.Columns("NumProtTel2")
            Me.dcTipoPres = MyBase.Columns("TipoPres")
            Me.dcCerTrib = MyBase.Columns("CerTrib")
            Me.dcScritContab = MyBase.Columns("ScritContab")
            Me.dcInvioAvviso = MyBase.Columns("InvioAvviso")
            Me.dcRicezAvviso = MyBase.Columns("RicezAvviso")
            Me.dcAnnotazioni = MyBase.Columns("Annotazioni")
            Me.dcVistoConf_IRAP = MyBase.Columns("VistoConf_IRAP")
            Me.dcDatPresenta_IRAP = MyBase.Columns("DatPresenta_IRAP")
            Me.dcNumProtTel1_IRAP = MyBase.Columns("NumProtTel1_IRAP")
            Me.dcNumProtTel2_IRAP = MyBase.Columns("NumProtTel2_IRAP")
            Me.dcTipoPres_IRAP = MyBase.Columns("TipoPres_IRAP")
            Me.dcInvioAvviso_IRAP = MyBase.Columns("InvioAvviso_IRAP")
            Me.dcRicezAvviso_IRAP = MyBase.Columns("RicezAvviso_IRAP")
            Me.dcInvioAltreCom_IRAP = MyBase.Columns("InvioAltreCom_IRAP")
            Me.dcRicezAltreCom_IRAP = MyBase.Columns("RicezAltreCom_IRAP")
            Me.dcScartata_IRAP = MyBase.Columns("Scartata_IRAP")
            Me.dcVar_Data = MyBase.Columns("Var_Data")
            Me.dcVar_Ora = MyBase.Columns("Var_Ora")
            Me.dcVar_SiglaOp = MyBase.Columns("Var_SiglaOp")
            Me.dcVar_Data_Studi = MyBase.Columns("Var_Data_Studi")
            Me.dcVar_Ora_Studi = MyBase.Columns("Var_Ora_Studi")
            Me.dcVar_SiglaOp_Studi = MyBase.Columns("Var_SiglaOp_Studi")
            Me.dcVar_Data_Red = MyBase.Columns("Var_Data_Red")
            Me.dcVar_Ora_Red = MyBase.Columns("Var_Ora_Red")
            Me.dcVar_SiglaOp_Red = MyBase.Columns("Var_SiglaOp_Red")
            Me.dcDatCtrl = MyBase.Columns("DatCtrl")
            Me.dcOraCtrl = MyBase.Columns("OraCtrl")
            Me.dcSiglaOpCtrl = MyBase.Columns("SiglaOpCtrl")
            Me.dcData_Sta = MyBase.Columns("Data_Sta")
            Me.dcOra_Sta = MyBase.Columns("Ora_Sta")
            Me.dcSiglaOp_Sta = MyBase.Columns("SiglaOp_Sta")
            Me.dcDatVarForn = MyBase.Columns("DatVarForn")
            Me.dcOraVarForn = MyBase.Columns("OraVarForn")
            Me.dcSiglaOp_Sca = MyBase.Columns("SiglaOp_Sca")
            Me.dcVar_Data_Irap = MyBase.Columns("Var_Data_Irap")
            Me.dcVar_Ora_Irap = MyBase.Columns("Var_Ora_Irap")
            Me.dcVar_SiglaOp_Irap = MyBase.Columns("Var_SiglaOp_Irap")
            Me.dcDatCtrl_Irap = MyBase.Columns("DatCtrl_Irap")
            Me.dcOraCtrl_Irap = MyBase.Columns("OraCtrl_Irap")
            Me.dcSiglaOpCtrl_Irap = MyBase.Columns("SiglaOpCtrl_Irap")
            Me.dcData_Sta_Irap = MyBase.Columns("Data_Sta_Irap")
            Me.dcOra_Sta_Irap = MyBase.Columns("Ora_Sta_Irap")
            Me.dcSiglaOp_Sta_Irap = MyBase.Columns("SiglaOp_Sta_Irap")
            Me.dcDatVarForn_Irap = MyBase.Columns("DatVarForn_Irap")
            Me.dcOraVarForn_Irap = MyBase.Columns("OraVarForn_Irap")
            Me.dcSiglaOp_Sca_Irap = MyBase.Columns("SiglaOp_Sca_Irap")
            Me.dcCompTer = MyBase.Columns("CompTer")
            Me.dcCompFab = MyBase.Columns("CompFab")
            Me.dcMessaggi = MyBase.Columns("Messaggi")
            Me.dcEseguiMes = MyBase.Columns("EseguiMes")
            Me.dcGestF24 = MyBase.Columns("GestF24")
            Me.dcDaCalcolare = MyBase.Columns("DaCalcolare")
            Me.dcNumS_F_CFC = MyBase.Columns("NumS_F_CFC")
            Me.dcNumS_G_CFC = MyBase.Columns("NumS_G_CFC")
            Me.dcNumIns_Ter = MyBase.Columns("NumIns_Ter")
            Me.dcNumIns_Fab = MyBase.Columns("NumIns_Fab")
            Me.dcNumIns_RO_I = MyBase.Columns("NumIns_RO_I")
            Me.dcNumIns_RO_II = MyBase.Columns("NumIns_RO_II")
            Me.dcNumIns_RP = MyBase.Columns("NumIns_RP")
            Me.dcNumIns_RV_I = MyBase.Columns("NumIns_RV_I")
            Me.dcNumIns_RW = MyBase.Columns("NumIns_RW")
            Me.dcDicErrRedditi = MyBase.Columns("DicErrRedditi")
            Me.dcDicErrStudi = MyBase.Columns("DicErrStudi")
            Me.dcDatVarRERFRG = MyBase.Columns("DatVarRERFRG")
            Me.dcOraVarRERFRG = MyBase.Columns("OraVarRERFRG")
            Me.dcDatVarGer = MyBase.Columns("DatVarGer")
            Me.dcOraVarGer = MyBase.Columns("OraVarGer")
            Me.dcLasStaUni = MyBase.Columns("LasStaUni")
            Me.dcRicalcola750 = MyBase.Columns("Ricalcola750")
            Me.dcForzatura_Irap = MyBase.Columns("Forzatura_Irap")
            Me.dcSituazPart_IRAP = MyBase.Columns("SituazPart_IRAP")
            Me.dcCompIP_F = MyBase.Columns("CompIP_F")
            Me.dcCompIR_F = MyBase.Columns("CompIR_F")
            Me.dcCompIS_F = MyBase.Columns("CompIS_F")
            Me.dcLasIrapBase = MyBase.Columns("LasIrapBase")
            Me.dcLasIrapIP = MyBase.Columns("LasIrapIP")
            Me.dcLasIrapIR = MyBase.Columns("LasIrapIR")
            Me.dcLasIrapIS = MyBase.Columns("LasIrapIS")
            Me.dcNum_Irap = MyBase.Columns("Num_Irap")
            Me.dcNum_Irap_SezV = MyBase.Columns("Num_Irap_SezV")
            Me.dcNum_IrapIR = MyBase.Columns("Num_IrapIR")
            Me.dcNum_IrapIS = MyBase.Columns("Num_IrapIS")
            Me.dcBlackOut = MyBase.Columns("BlackOut")
            Me.dcDatVarF24 = MyBase.Columns("DatVarF24")
            Me.dcOraVarF24 = MyBase.Columns("OraVarF24")
            Me.dcChkLst_LettYes = MyBase.Columns("ChkLst_LettYes")
            Me.dcChkLst_LettNo = MyBase.Columns("ChkLst_LettNo")
            Me.dcChkLst_LettUnNec = MyBase.Columns("ChkLst_LettUnNec")
            Me.dcChkLst_DocYes = MyBase.Columns("ChkLst_DocYes")
            Me.dcChkLst_DocNo = MyBase.Columns("ChkLst_DocNo")
            Me.dcChkLst_DocUnNec = MyBase.Columns("ChkLst_DocUnNec")
            Me.dcChkLst_ConvYes = MyBase.Columns("ChkLst_ConvYes")
            Me.dcChkLst_ConvNo = MyBase.Columns("ChkLst_ConvNo")
            Me.dcChkLst_ConvUnNec = MyBase.Columns("ChkLst_ConvUnNec")
            Me.dcChkLst_AnagYes = MyBase.Columns("ChkLst_AnagYes")
            Me.dcChkLst_AnagNo = MyBase.Columns("ChkLst_AnagNo")
            Me.dcChkLst_AnagUnNec = MyBase.Columns("ChkLst_AnagUnNec")
            Me.dcChkLst_RappYes = MyBase.Columns("ChkLst_RappYes")
            Me.dcChkLst_RappNo = MyBase.Columns("ChkLst_RappNo")
            Me.dcChkLst_RappUnNec = MyBase.Columns("ChkLst_RappUnNec")
            Me.dcChkLst_AmmYes = MyBase.Columns("ChkLst_AmmYes")
            Me.dcChkLst_AmmNo = MyBase.Columns("ChkLst_AmmNo")
            Me.dcChkLst_AmmUnNec = MyBase.Columns("ChkLst_AmmUnNec")
            Me.dcChkLst_SociYes = MyBase.Columns("ChkLst_SociYes")
            Me.dcChkLst_SociNo = MyBase.Columns("ChkLst_SociNo")
            Me.dcChkLst_SociUnNec = MyBase.Columns("ChkLst_SociUnNec")
            Me.dcChkLst_PartYes = MyBase.Columns("ChkLst_PartYes")
            Me.dcChkLst_PartNo = MyBase.Columns("ChkLst_PartNo")
            Me.dcChkLst_PartUnNec = MyBase.Columns("ChkLst_PartUnNec")
            Me.dcChkLst_TraDaF24Yes = MyBase.Columns("ChkLst_TraDaF24Yes")
            Me.dcChkLst_TraDaF24No = MyBase.Columns("ChkLst_TraDaF24No")
            Me.dcChkLst_TraDaF24UnNec = MyBase.Columns("ChkLst_TraDaF24UnNec")
            Me.dcChkLst_GetImmoYes = MyBase.Columns("ChkLst_GetImmoYes")
            Me.dcChkLst_GetImmoNo = MyBase.Columns("ChkLst_GetImmoNo")
            Me.dcChkLst_GetImmoUnNec = MyBase.Columns("ChkLst_GetImmoUnNec")
            Me.dcChkLst_TraIvaYes = MyBase.Columns("ChkLst_TraIvaYes")
            Me.dcChkLst_TraIvaNo = MyBase.Columns("ChkLst_TraIvaNo")
            Me.dcChkLst_TraIvaUnNec = MyBase.Columns("ChkLst_TraIvaUnNec")
            Me.dcChkLst_TraImpYes = MyBase.Columns("ChkLst_TraImpYes")
            Me.dcChkLst_TraImpNo = MyBase.Columns("ChkLst_TraImpNo")
            Me.dcChkLst_TraImpUnNec = MyBase.Columns("ChkLst_TraImpUnNec")
            Me.dcChkLst_TraBilYes = MyBase.Columns("ChkLst_TraBilYes")
            Me.dcChkLst_TraBilNo = MyBase.Columns("ChkLst_TraBilNo")
            Me.dcChkLst_TraBilUnNec = MyBase.Columns("ChkLst_TraBilUnNec")
            Me.dcChkLst_TraContYes = MyBase.Columns("ChkLst_TraContYes")
            Me.dcChkLst_TraContNo = MyBase.Columns("ChkLst_TraContNo")
            Me.dcChkLst_TraContUnNec = MyBase.Columns("ChkLst_TraContUnNec")
            Me.dcChkLst_PagheYes = MyBase.Columns("ChkLst_PagheYes")
            Me.dcChkLst_PagheNo = MyBase.Columns("ChkLst_PagheNo")
            Me.dcChkLst_PagheUnNec = MyBase.Columns("ChkLst_PagheUnNec")
            Me.dcChkLst_QuaRFRGYes = MyBase.Columns("ChkLst_QuaRFRGYes")
            Me.dcChkLst_QuaRFRGNo = MyBase.Columns("ChkLst_QuaRFRGNo")
            Me.dcChkLst_QuaRFRGUnNec = MyBase.Columns("ChkLst_QuaRFRGUnNec")
            Me.dcChkLst_ISAYes = MyBase.Columns("ChkLst_ISAYes")
            Me.dcChkLst_ISANo = MyBase.Columns("ChkLst_ISANo")
            Me.dcChkLst_ISAUnNec = MyBase.Columns("ChkLst_ISAUnNec")
            Me.dcChkLst_AnomYes = MyBase.Columns("ChkLst_AnomYes")
            Me.dcChkLst_AnomNo = MyBase.Columns("ChkLst_AnomNo")
            Me.dcChkLst_AnomUnNec = MyBase.Columns("ChkLst_AnomUnNec")
            Me.dcChkLst_CompYes = MyBase.Columns("ChkLst_CompYes")
            Me.dcChkLst_CompNo = MyBase.Columns("ChkLst_CompNo")
            Me.dcChkLst_CompUnNec = MyBase.Columns("ChkLst_CompUnNec")
            Me.dcChkLst_TraInF24Yes = MyBase.Columns("ChkLst_TraInF24Yes")
            Me.dcChkLst_TraInF24No = MyBase.Columns("ChkLst_TraInF24No")
            Me.dcChkLst_TraInF24UnNec = MyBase.Columns("ChkLst_TraInF24UnNec")
            Me.dcChkLst_QuaVerYes = MyBase.Columns("ChkLst_QuaVerYes")
            Me.dcChkLst_QuaVerNo = MyBase.Columns("ChkLst_QuaVerNo")
            Me.dcChkLst_QuaVerUnNec = MyBase.Columns("ChkLst_QuaVerUnNec")
            Me.dcChkLst_TraRH740Yes = MyBase.Columns("ChkLst_TraRH740Yes")
            Me.dcChkLst_TraRH740No = MyBase.Columns("ChkLst_TraRH740No")
            Me.dcChkLst_TraRH740UnNec = MyBase.Columns("ChkLst_TraRH740UnNec")
            Me.dcChkLst_StRipUtYes = MyBase.Columns("ChkLst_StRipUtYes")
            Me.dcChkLst_StRipUtNo = MyBase.Columns("ChkLst_StRipUtNo")
            Me.dcChkLst_StRipUtUnNec = MyBase.Columns("ChkLst_StRipUtUnNec")
            Me.dcChkLst_ImpTelYes = MyBase.Columns("ChkLst_ImpTelYes")
            Me.dcChkLst_ImpTelNo = MyBase.Columns("ChkLst_ImpTelNo")
            Me.dcChkLst_ImpTelUnNec = MyBase.Columns("ChkLst_ImpTelUnNec")
            Me.dcChkLst_ImpTel_IYes = MyBase.Columns("ChkLst_ImpTel_IYes")
            Me.dcChkLst_ImpTel_INo = MyBase.Columns("ChkLst_ImpTel_INo")
            Me.dcChkLst_ImpTel_IUnNec = MyBase.Columns("ChkLst_ImpTel_IUnNec")
            Me.dcChkLst_LettSalYes = MyBase.Columns("ChkLst_LettSalYes")
            Me.dcChkLst_LettSalNo = MyBase.Columns("ChkLst_LettSalNo")
            Me.dcChkLst_LettSalUnNec = MyBase.Columns("ChkLst_LettSalUnNec")
            Me.dcChkLst_LettAccYes = MyBase.Columns("ChkLst_LettAccYes")
            Me.dcChkLst_LettAccNo = MyBase.Columns("ChkLst_LettAccNo")
            Me.dcChkLst_LettAccUnNec = MyBase.Columns("ChkLst_LettAccUnNec")
            Me.dcChkLst_AbLasYes = MyBase.Columns("ChkLst_AbLasYes")
            Me.dcChkLst_AbLasNo = MyBase.Columns("ChkLst_AbLasNo")
            Me.dcChkLst_AbLasUnNec = MyBase.Columns("ChkLst_AbLasUnNec")
            Me.dcDatVarFornTmp = MyBase.Columns("DatVarFornTmp")
            Me.dcOraVarFornTmp = MyBase.Columns("OraVarFornTmp")
            Me.dcChkLst_FornTempYes = MyBase.Columns("ChkLst_FornTempYes")
            Me.dcChkLst_FornTempNo = MyBase.Columns("ChkLst_FornTempNo")
            Me.dcChkLst_FornTempUnNec = MyBase.Columns("ChkLst_FornTempUnNec")
            Me.dcDatVarFTmp_IRP = MyBase.Columns("DatVarFTmp_IRP")
            Me.dcOraVarFTmp_IRP = MyBase.Columns("OraVarFTmp_IRP")
            Me.dcChkLst_FTmp_IRPYes = MyBase.Columns("ChkLst_FTmp_IRPYes")
            Me.dcChkLst_FTmp_IRPNo = MyBase.Columns("ChkLst_FTmp_IRPNo")
            Me.dcChkLst_FTmp_IRPUnNec = MyBase.Columns("ChkLst_FTmp_IRPUnNec")
            Me.dcChkLst_FornYes = MyBase.Columns("ChkLst_FornYes")
            Me.dcChkLst_FornNo = MyBase.Columns("ChkLst_FornNo")
            Me.dcChkLst_FornUnNec = MyBase.Columns("ChkLst_FornUnNec")
            Me.dcChkLst_FornIRAPYes = MyBase.Columns("ChkLst_FornIRAPYes")
            Me.dcChkLst_FornIRAPNo = MyBase.Columns("ChkLst_FornIRAPNo")
            Me.dcChkLst_FornIRAPUnNec = MyBase.Columns("ChkLst_FornIRAPUnNec")
            Me.dcChkLst_Altro01Cod = MyBase.Columns("ChkLst_Altro01Cod")
            Me.dcChkLst_Altro01Dex = MyBase.Columns("ChkLst_Altro01Dex")
            Me.dcChkLst_Altro01Yes = MyBase.Columns("ChkLst_Altro01Yes")
            Me.dcChkLst_Altro01No = MyBase.Columns("ChkLst_Altro01No")
            Me.dcChkLst_Altro02Cod = MyBase.Columns("ChkLst_Altro02Cod")
            Me.dcChkLst_Altro02Dex = MyBase.Columns("ChkLst_Altro02Dex")
            Me.dcChkLst_Altro02Yes = MyBase.Columns("ChkLst_Altro02Yes")
            Me.dcChkLst_Altro02No = MyBase.Columns("ChkLst_Altro02No")
            Me.dcChkLst_Altro03Cod = MyBase.Columns("ChkLst_Altro03Cod")
            Me.dcChkLst_Altro03Dex = MyBase.Columns("ChkLst_Altro03Dex")
            Me.dcChkLst_Altro03Yes = MyBase.Columns("ChkLst_Altro03Yes")
            Me.dcChkLst_Altro03No = MyBase.Columns("ChkLst_Altro03No")
            Me.dcChkLst_Altro04Cod = MyBase.Columns("ChkLst_Altro04Cod")
            Me.dcChkLst_Altro04Dex = MyBase.Columns("ChkLst_Altro04Dex")
            Me.dcChkLst_Altro04Yes = MyBase.Columns("ChkLst_Altro04Yes")
            Me.dcChkLst_Altro04No = MyBase.Columns("ChkLst_Altro04No")
            Me.dcChkLst_Altro05Cod = MyBase.Columns("ChkLst_Altro05Cod")
            Me.dcChkLst_Altro05Dex = MyBase.Columns("ChkLst_Altro05Dex")
            Me.dcChkLst_Altro05Yes = MyBase.Columns("ChkLst_Altro05Yes")
            Me.dcChkLst_Altro05No = MyBase.Columns("ChkLst_Altro05No")
            Me.dcChkLst_Altro06Cod = MyBase.Columns("ChkLst_Altro06Cod")
            Me.dcChkLst_Altro06Dex = MyBase.Columns("ChkLst_Altro06Dex")
            Me.dcChkLst_Altro06Yes = MyBase.Columns("ChkLst_Altro06Yes")
            Me.dcChkLst_Altro06No = MyBase.Columns("ChkLst_Altro06No")
            Me.dcChkLst_Altro07Cod = MyBase.Columns("ChkLst_Altro07Cod")
            Me.dcChkLst_Altro07Dex = MyBase.Columns("ChkLst_Altro07Dex")
            Me.dcChkLst_Altro07Yes = MyBase.Columns("ChkLst_Altro07Yes")
            Me.dcChkLst_Altro07No = MyBase.Columns("ChkLst_Altro07No")
            Me.dcChkLst_Altro08Cod = MyBase.Columns("ChkLst_Altro08Cod")
            Me.dcChkLst_Altro08Dex = MyBase.Columns("ChkLst_Altro08Dex")
            Me.dcChkLst_Altro08Yes = MyBase.Columns("ChkLst_Altro08Yes")
            Me.dcChkLst_Altro08No = MyBase.Columns("ChkLst_Altro08No")
            Me.dcChkLst_Altro09Cod = MyBase.Columns("ChkLst_Altro09Cod")
            Me.dcChkLst_Altro09Dex = MyBase.Columns("ChkLst_Altro09Dex")
            Me.dcChkLst_Altro09Yes = MyBase.Columns("ChkLst_Altro09Yes")
            Me.dcChkLst_Altro09No = MyBase.Columns("ChkLst_Altro09No")
            Me.dcChkLst_Altro10Cod = MyBase.Columns("ChkLst_Altro10Cod")
            Me.dcChkLst_Altro10Dex = MyBase.Columns("ChkLst_Altro10Dex")
            Me.dcChkLst_Altro10Yes = MyBase.Columns("ChkLst_Altro10Yes")
            Me.dcChkLst_Altro10No = MyBase.Columns("ChkLst_Altro10No")
            Me.dcProvConv = MyBase.Columns("ProvConv")
            Me.dcDatVarConv = MyBase.Columns("DatVarConv")
            Me.dcOraVarConv = MyBase.Columns("OraVarConv")
            Me.dcDatVarOmn = MyBase.Columns("DatVarOmn")
            Me.dcOraVarOmn = MyBase.Columns("OraVarOmn")
            Me.dcVar_DataF24 = MyBase.Columns("Var_DataF24")
            Me.dcVar_OraF24 = MyBase.Columns("Var_OraF24")
            Me.dcNoTrasfDaF24 = MyBase.Columns("NoTrasfDaF24")
            Me.dcTrasfDaF24Avvenuto = MyBase.Columns("TrasfDaF24Avvenuto")
            Me.dcDatVarTraIva = MyBase.Columns("DatVarTraIva")
            Me.dcOraVarTraIva = MyBase.Columns("OraVarTraIva")
            Me.dcVar_DataImp = MyBase.Columns("Var_DataImp")
            Me.dcVar_OraImp = MyBase.Columns("Var_OraImp")
            Me.dcVar_DataBil = MyBase.Columns("Var_DataBil")
            Me.dcVar_OraBil = MyBase.Columns("Var_OraBil")
            Me.dcVar_DataContab = MyBase.Columns("Var_DataContab")
            Me.dcVar_OraContab = MyBase.Columns("Var_OraContab")
            Me.dcDatVarPaghe = MyBase.Columns("DatVarPaghe")
            Me.dcOraVarPaghe = MyBase.Columns("OraVarPaghe")
            Me.dcDatVarTraRH740 = MyBase.Columns("DatVarTraRH740")
            Me.dcOraVarTraRH740 = MyBase.Columns("OraVarTraRH740")
            Me.dcPeriodoUtDal = MyBase.Columns("PeriodoUtDal")
            Me.dcPeriodoUtAl = MyBase.Columns("PeriodoUtAl")
            Me.dcConsideraVersato = MyBase.Columns("ConsideraVersato")
            Me.dcAssenzaStudiCompF = MyBase.Columns("AssenzaStudiCompF")
            Me.dcAssenzaStudiCompG = MyBase.Columns("AssenzaStudiCompG")
            Me.dcInvioAltreCom = MyBase.Columns("InvioAltreCom")
            Me.dcRicezAltreCom = MyBase.Columns("RicezAltreCom")
            Me.dcChkLst_TraImpCalc = MyBase.Columns("ChkLst_TraImpCalc")
            Me.dcCodFisInt = MyBase.Columns("CodFisInt")
            Me.dcCognomeInt = MyBase.Columns("CognomeInt")
            Me.dcNomeInt = MyBase.Columns("NomeInt")
            Me.dcFirmaInt = MyBase.Columns("FirmaInt")
            Me.dcTitoloInt = MyBase.Columns("TitoloInt")
            Me.dcCodFisInt_IRAP = MyBase.Columns("CodFisInt_IRAP")
            Me.dcCognomeInt_IRAP = MyBase.Columns("CognomeInt_IRAP")
            Me.dcNomeInt_IRAP = MyBase.Columns("NomeInt_IRAP")
            Me.dcFirmaInt_IRAP = MyBase.Columns("FirmaInt_IRAP")
            Me.dcTitoloInt_IRAP = MyBase.Columns("TitoloInt_IRAP")
            Me.dcNumS_StartUp = MyBase.Columns("NumS_StartUp")
            Me.dcNumS_ZFU = MyBase.Columns("NumS_ZFU")
            Me.dcNumS_ZES = MyBase.Columns("NumS_ZES")
            Me.dcImpTelem = MyBase.Columns("ImpTelem")
            Me.dcDichStudiChiusa = MyBase.Columns("DichStudiChiusa")
            Me.dcDichStudiAnamalia = MyBase.Columns("DichStudiAnamalia")
            Me.dcDichStudiStampata = MyBase.Columns("DichStudiStampata")
            Me.dcOld_CompTR = MyBase.Columns("Old_CompTR")
            Me.dcCalcolo_FRedditi = MyBase.Columns("Calcolo_FRedditi")
            Me.dcCalcolo_FIrap = MyBase.Columns("Calcolo_FIrap")
            Me.dcNumOPSezI = MyBase.Columns("NumOPSezI")
            Me.dcStaSoloCol = MyBase.Columns("StaSoloCol")
            Me.dcDicCompilata = MyBase.Columns("DicCompilata")
            Me.dcDicCompilata_Irap = MyBase.Columns("DicCompilata_Irap")
            Me.dcDatPresDichIntRed = MyBase.Columns("DatPresDichIntRed")
            Me.dcStabOrg = MyBase.Columns("StabOrg")
            Me.dcNumModSocAgr = MyBase.Columns("NumModSocAgr")
            Me.dcNumIns_RH = MyBase.Columns("NumIns_RH")
            Me.dcNumIns_RL = MyBase.Columns("NumIns_RL")
            Me.dcNumIns_RMSezI = MyBase.Columns("NumIns_RMSezI")
            Me.dcNumIns_RMSezII = MyBase.Columns("NumIns_RMSezII")
            Me.dcNumIns_RMSezIII = MyBase.Columns("NumIns_RMSezIII")
            Me.dcNumIns_RMSezIV = MyBase.Columns("NumIns_RMSezIV")
            Me.dcNumIns_RMSezV = MyBase.Columns("NumIns_RMSezV")
            Me.dcNumIns_RMSezVI = MyBase.Columns("NumIns_RMSezVI")
            Me.dcNumIns_RMSezVII = MyBase.Columns("NumIns_RMSezVII")
            Me.dcNumX = MyBase.Columns("NumX")
            Me.dcNumRighiXSezII = MyBase.Columns("NumRighiXSezII")
            Me.dcNumRighiXSezIV = MyBase.Columns("NumRighiXSezIV")
            Me.dcInfedele = MyBase.Columns("Infedele")
            Me.dcInfedele_Irap = MyBase.Columns("Infedele_Irap")
            Me.dcCollegamentoStudi = MyBase.Columns("CollegamentoStudi")
            Me.dcNumRighiRACont = MyBase.Columns("NumRighiRACont")
            Me.dcNumRighiRBCont = MyBase.Columns("NumRighiRBCont")
            Me.dcStatoMessaggiRedd = MyBase.Columns("StatoMessaggiRedd")
            Me.dcStatoMessaggiIrap = MyBase.Columns("StatoMessaggiIrap")
            Me.dcRichDirCam = MyBase.Columns("RichDirCam")
            Me.dcCompDirCam = MyBase.Columns("CompDirCam")
            Me.dcOld_DirCam = MyBase.Columns("Old_DirCam")
            Me.dcChkLst_LibriContYes = MyBase.Columns("ChkLst_LibriContYes")
            Me.dcChkLst_LibriContNo = MyBase.Columns("ChkLst_LibriContNo")
            Me.dcChkLst_LibroGiorYes = MyBase.Columns("ChkLst_LibroGiorYes")
            Me.dcChkLst_LibroGiorNo = MyBase.Columns("ChkLst_LibroGiorNo")
            Me.dcChkLst_RegBeniYes = MyBase.Columns("ChkLst_RegBeniYes")
            Me.dcChkLst_RegBeniNo = MyBase.Columns("ChkLst_RegBeniNo")
            Me.dcChkLst_LibroInveYes = MyBase.Columns("ChkLst_LibroInveYes")
            Me.dcChkLst_LibroInveNo = MyBase.Columns("ChkLst_LibroInveNo")
            Me.dcChkLst_ScritContYes = MyBase.Columns("ChkLst_ScritContYes")
            Me.dcChkLst_ScritContNo = MyBase.Columns("ChkLst_ScritContNo")
            Me.dcChkLst_RegScrittYes = MyBase.Columns("ChkLst_RegScrittYes")
            Me.dcChkLst_RegScrittNo = MyBase.Columns("ChkLst_RegScrittNo")
            Me.dcChkLst_DepBilYes = MyBase.Columns("ChkLst_DepBilYes")
            Me.dcChkLst_DepBilNo = MyBase.Columns("ChkLst_DepBilNo")
            Me.dcChkLst_UtileRFYes = MyBase.Columns("ChkLst_UtileRFYes")
            Me.dcChkLst_UtileRFNo = MyBase.Columns("ChkLst_UtileRFNo")
            Me.dcChkLst_RettFiscFYes = MyBase.Columns("ChkLst_RettFiscFYes")
            Me.dcChkLst_RettFiscFNo = MyBase.Columns("ChkLst_RettFiscFNo")
            Me.dcChkLst_RettFiscGYes = MyBase.Columns("ChkLst_RettFiscGYes")
            Me.dcChkLst_RettFiscGNo = MyBase.Columns("ChkLst_RettFiscGNo")
            Me.dcChkLst_CredEmergYes = MyBase.Columns("ChkLst_CredEmergYes")
            Me.dcChkLst_CredEmergNo = MyBase.Columns("ChkLst_CredEmergNo")
            Me.dcChkLst_CompAnnoYes = MyBase.Columns("ChkLst_CompAnnoYes")
            Me.dcChkLst_CompAnnoNo = MyBase.Columns("ChkLst_CompAnnoNo")
            Me.dcChkLst_ConF24SalYes = MyBase.Columns("ChkLst_ConF24SalYes")
            Me.dcChkLst_ConF24SalNo = MyBase.Columns("ChkLst_ConF24SalNo")
            Me.dcChkLst_ConF24AccYes = MyBase.Columns("ChkLst_ConF24AccYes")
            Me.dcChkLst_ConF24AccNo = MyBase.Columns("ChkLst_ConF24AccNo")
            Me.dcChkLst_RitenSubYes = MyBase.Columns("ChkLst_RitenSubYes")
            Me.dcChkLst_RitenSubNo = MyBase.Columns("ChkLst_RitenSubNo")
            Me.dcChkLst_CreImpIndYes = MyBase.Columns("ChkLst_CreImpIndYes")
            Me.dcChkLst_CreImpIndNo = MyBase.Columns("ChkLst_CreImpIndNo")
            Me.dcChkLst_PerdPregYes = MyBase.Columns("ChkLst_PerdPregYes")
            Me.dcChkLst_PerdPregNo = MyBase.Columns("ChkLst_PerdPregNo")
            Me.dcChkLst_UtiPerPreYes = MyBase.Columns("ChkLst_UtiPerPreYes")
            Me.dcChkLst_UtiPerPreNo = MyBase.Columns("ChkLst_UtiPerPreNo")
            Me.dcChkLst_ContrPosYes = MyBase.Columns("ChkLst_ContrPosYes")
            Me.dcChkLst_ContrPosNo = MyBase.Columns("ChkLst_ContrPosNo")
            Me.dcChkLst_VistoConYes = MyBase.Columns("ChkLst_VistoConYes")
            Me.dcChkLst_VistoConNo = MyBase.Columns("ChkLst_VistoConNo")
            Me.dcDatChkLst_Redd = MyBase.Columns("DatChkLst_Redd")
            Me.dcChkLstI_LibriContYes = MyBase.Columns("ChkLstI_LibriContYes")
            Me.dcChkLstI_LibriContNo = MyBase.Columns("ChkLstI_LibriContNo")
            Me.dcChkLstI_LibroGiorYes = MyBase.Columns("ChkLstI_LibroGiorYes")
            Me.dcChkLstI_LibroGiorNo = MyBase.Columns("ChkLstI_LibroGiorNo")
            Me.dcChkLstI_RegBeniYes = MyBase.Columns("ChkLstI_RegBeniYes")
            Me.dcChkLstI_RegBeniNo = MyBase.Columns("ChkLstI_RegBeniNo")
            Me.dcChkLstI_LibroInveYes = MyBase.Columns("ChkLstI_LibroInveYes")
            Me.dcChkLstI_LibroInveNo = MyBase.Columns("ChkLstI_LibroInveNo")
            Me.dcChkLstI_ScritContYes = MyBase.Columns("ChkLstI_ScritContYes")
            Me.dcChkLstI_ScritContNo = MyBase.Columns("ChkLstI_ScritContNo")
            Me.dcChkLstI_RegScrittYes = MyBase.Columns("ChkLstI_RegScrittYes")
            Me.dcChkLstI_RegScrittNo = MyBase.Columns("ChkLstI_RegScrittNo")
            Me.dcChkLstI_DepBilYes = MyBase.Columns("ChkLstI_DepBilYes")
            Me.dcChkLstI_DepBilNo = MyBase.Columns("ChkLstI_DepBilNo")
            Me.dcChkLstI_BilIrapYes = MyBase.Columns("ChkLstI_BilIrapYes")
            Me.dcChkLstI_BilIrapNo = MyBase.Columns("ChkLstI_BilIrapNo")
            Me.dcChkLstI_DedIrapYes = MyBase.Columns("ChkLstI_DedIrapYes")
            Me.dcChkLstI_DedIrapNo = MyBase.Columns("ChkLstI_DedIrapNo")
            Me.dcChkLstI_RettFiscIYes = MyBase.Columns("ChkLstI_RettFiscIYes")
            Me.dcChkLstI_RettFiscINo = MyBase.Columns("ChkLstI_RettFiscINo")
            Me.dcChkLstI_CredEmergYes = MyBase.Columns("ChkLstI_CredEmergYes")
            Me.dcChkLstI_CredEmergNo = MyBase.Columns("ChkLstI_CredEmergNo")
            Me.dcChkLstI_CompAnnoYes = MyBase.Columns("ChkLstI_CompAnnoYes")
            Me.dcChkLstI_CompAnnoNo = MyBase.Columns("ChkLstI_CompAnnoNo")
            Me.dcChkLstI_ConF24SalYes = MyBase.Columns("ChkLstI_ConF24SalYes")
            Me.dcChkLstI_ConF24SalNo = MyBase.Columns("ChkLstI_ConF24SalNo")
            Me.dcChkLstI_ConF24AccYes = MyBase.Columns("ChkLstI_ConF24AccYes")
            Me.dcChkLstI_ConF24AccNo = MyBase.Columns("ChkLstI_ConF24AccNo")
            Me.dcChkLstI_ContrPosYes = MyBase.Columns("ChkLstI_ContrPosYes")
            Me.dcChkLstI_ContrPosNo = MyBase.Columns("ChkLstI_ContrPosNo")
            Me.dcChkLstI_VistoConYes = MyBase.Columns("ChkLstI_VistoConYes")
            Me.dcChkLstI_VistoConNo = MyBase.Columns("ChkLstI_VistoConNo")
            Me.dcDatChkLst_Irap = MyBase.Columns("DatChkLst_Irap")
            Me.dcNoStudiCompG = MyBase.Columns("NoStudiCompG")
            Me.dcNoStudiCompF = MyBase.Columns("NoStudiCompF")
            Me.dcOld_CompDI = MyBase.Columns("Old_CompDI")
            Me.dcOld_CompVO = MyBase.Columns("Old_CompVO")
            Me.dcProspVerifica = MyBase.Columns("ProspVerifica")
            Me.dcLasRiep = MyBase.Columns("LasRiep")
            Me.dcFromPCH4 = MyBase.Columns("FromPCH4")
            Me.dcPresTardiva = MyBase.Columns("PresTardiva")
            Me.dcPresTardiva_Irap = MyBase.Columns("PresTardiva_Irap")
            Me.dcDatVarRXdaF24 = MyBase.Columns("DatVarRXdaF24")
            Me.dcOraVarRXdaF24 = MyBase.Columns("OraVarRXdaF24")
            Me.dcNumS_RighiS45 = MyBase.Columns("NumS_RighiS45")
            Me.dcFlagEsoneroVistoConf = MyBase.Columns("FlagEsoneroVistoConf")
            Me.dcStatoMessaggiIMP = MyBase.Columns("StatoMessaggiIMP")
            Me.dcStatoMessaggiANA = MyBase.Columns("StatoMessaggiANA")
            Me.dcStatoMessaggiAC = MyBase.Columns("StatoMessaggiAC")
            Me.dcStatoMessaggiSOCNOOP = MyBase.Columns("StatoMessaggiSOCNOOP")
            Me.dcStatoMessaggiRN = MyBase.Columns("StatoMessaggiRN")
            Me.dcStatoMessaggiRE = MyBase.Columns("StatoMessaggiRE")
            Me.dcStatoMessaggiRF = MyBase.Columns("StatoMessaggiRF")
            Me.dcStatoMessaggiRG = MyBase.Columns("StatoMessaggiRG")
            Me.dcStatoMessaggiRJ = MyBase.Columns("StatoMessaggiRJ")
            Me.dcStatoMessaggiRU = MyBase.Columns("StatoMessaggiRU")
            Me.dcStatoMessaggiRQ = MyBase.Columns("StatoMessaggiRQ")
            Me.dcStatoMessaggiRA = MyBase.Columns("StatoMessaggiRA")
            Me.dcStatoMessaggiRB = MyBase.Columns("StatoMessaggiRB")
            Me.dcStatoMessaggiRD = MyBase.Columns("StatoMessaggiRD")
            Me.dcStatoMessaggiRT = MyBase.Columns("StatoMessaggiRT")
            Me.dcStatoMessaggiFC = MyBase.Columns("StatoMessaggiFC")
            Me.dcStatoMessaggiDI = MyBase.Columns("StatoMessaggiDI")
            Me.dcStatoMessaggiEC = MyBase.Columns("StatoMessaggiEC")
            Me.dcStatoMessaggiRX = MyBase.Columns("StatoMessaggiRX")
            Me.dcStatoMessaggiACC = MyBase.Columns("StatoMessaggiACC")
            Me.dcStatoMessaggiDIRCAM = MyBase.Columns("StatoMessaggiDIRCAM")
            Me.dcStatoMessaggiRH = MyBase.Columns("StatoMessaggiRH")
            Me.dcStatoMessaggiIP = MyBase.Columns("StatoMessaggiIP")
            Me.dcStatoMessaggiRP = MyBase.Columns("StatoMessaggiRP")
            Me.dcStatoMessaggiRV = MyBase.Columns("StatoMessaggiRV")
            Me.dcStatoMessaggiRV2 = MyBase.Columns("StatoMessaggiRV2")
            Me.dcStatoMessaggiTR = MyBase.Columns("StatoMessaggiTR")
            Me.dcStatoMessaggiRL = MyBase.Columns("StatoMessaggiRL")
            Me.dcStatoMessaggiRM = MyBase.Columns("StatoMessaggiRM")
            Me.dcStatoMessaggiRW = MyBase.Columns("StatoMessaggiRW")
            Me.dcStatoMessaggiROII = MyBase.Columns("StatoMessaggiROII")
            Me.dcStatoMessaggiRS = MyBase.Columns("StatoMessaggiRS")
            Me.dcStatoMessaggiOP = MyBase.Columns("StatoMessaggiOP")
            Me.dcFlagEsoneroVC_IRAP = MyBase.Columns("FlagEsoneroVC_IRAP")
            Me.dcEsoneroVC_IRAP = MyBase.Columns("EsoneroVC_IRAP")
            Me.dcDatVarImpCaFi = MyBase.Columns("DatVarImpCaFi")
            Me.dcOraVarImpCaFi = MyBase.Columns("OraVarImpCaFi")
            Me.dcChkLst_ImpCaFiYes = MyBase.Columns("ChkLst_ImpCaFiYes")
            Me.dcChkLst_ImpCaFiNo = MyBase.Columns("ChkLst_ImpCaFiNo")
            Me.dcChkLst_ImpCaFiUnNec = MyBase.Columns("ChkLst_ImpCaFiUnNec")
            Me.dcImpCasFiscEseguito = MyBase.Columns("ImpCasFiscEseguito")
            Me.dcCompIntCorr = MyBase.Columns("CompIntCorr")
            Me.dcRichIntCorr = MyBase.Columns("RichIntCorr")
            Me.dcStatoMessaggiINTCORR = MyBase.Columns("StatoMessaggiINTCORR")
            Me.dcDatVarAccRidPrev = MyBase.Columns("DatVarAccRidPrev")
            Me.dcOraVarAccRidPrev = MyBase.Columns("OraVarAccRidPrev")
            Me.dcNumS_RighiS490 = MyBase.Columns("NumS_RighiS490")
            Me.dcNumS_PatentBox = MyBase.Columns("NumS_PatentBox")
            Me.dcPresVistoSuperBonus = MyBase.Columns("PresVistoSuperBonus")
            Me.dcDataAcc = MyBase.Columns("DataAcc")
            Me.dcDataAcc_IRAP = MyBase.Columns("DataAcc_IRAP")
            Me.dcDatVarImpPDS = MyBase.Columns("DatVarImpPDS")
            Me.dcOraVarImpPDS = MyBase.Columns("OraVarImpPDS")
            Me.dcChkLst_ImpPDSYes = MyBase.Columns("ChkLst_ImpPDSYes")
            Me.dcChkLst_ImpPDSNo = MyBase.Columns("ChkLst_ImpPDSNo")
            Me.dcChkLst_ImpPDSUnNec = MyBase.Columns("ChkLst_ImpPDSUnNec")
            Me.dcImpPDSEseguito = MyBase.Columns("ImpPDSEseguito")
            Me.dcNumS_RighiS45c15 = MyBase.Columns("NumS_RighiS45c15")
            Me.dcStatoArchModRedd = MyBase.Columns("StatoArchModRedd")
            Me.dcStatoArchImpRedd = MyBase.Columns("StatoArchImpRedd")
            Me.dcStatoArchProsp = MyBase.Columns("StatoArchProsp")
            Me.dcDatVarArch = MyBase.Columns("DatVarArch")
            Me.dcOraVarArch = MyBase.Columns("OraVarArch")
            Me.dcSiglaOpArch = MyBase.Columns("SiglaOpArch")
            Me.dcPubblica = MyBase.Columns("Pubblica")
            Me.dcNotifica = MyBase.Columns("Notifica")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        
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
        
        Public ReadOnly Property PronStaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPronSta
            End Get
        End Property
        
        Public ReadOnly Property ForzaturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzatura
            End Get
        End Property
        
        Public ReadOnly Property CompIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompIva
            End Get
        End Property
        
        Public ReadOnly Property CompVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompVO
            End Get
        End Property
        
        Public ReadOnly Property CompReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompRedd
            End Get
        End Property
        
        Public ReadOnly Property CalcISAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcISA
            End Get
        End Property
        
        Public ReadOnly Property ISAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcISA
            End Get
        End Property
        
        Public ReadOnly Property RettPrimaPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRettPrimaPres
            End Get
        End Property
        
        Public ReadOnly Property DatPresDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatPresDich
            End Get
        End Property
        
        Public ReadOnly Property RettPrimaPresIRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRettPrimaPresIRAP
            End Get
        End Property
        
        Public ReadOnly Property DatPresDich_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatPresDich_IRAP
            End Get
        End Property
        
        Public ReadOnly Property BarISARHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBarISARH
            End Get
        End Property
        
        Public ReadOnly Property IntErroriContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntErroriCont
            End Get
        End Property
        
        Public ReadOnly Property IntErroriContIRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntErroriContIRAP
            End Get
        End Property
        
        Public ReadOnly Property RichACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichAC
            End Get
        End Property
        
        Public ReadOnly Property RichFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichFC
            End Get
        End Property
        
        Public ReadOnly Property RichOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichOP
            End Get
        End Property
        
        Public ReadOnly Property RichAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichA
            End Get
        End Property
        
        Public ReadOnly Property RichBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichB
            End Get
        End Property
        
        Public ReadOnly Property RichDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichD
            End Get
        End Property
        
        Public ReadOnly Property RichEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichE
            End Get
        End Property
        
        Public ReadOnly Property RichFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichF
            End Get
        End Property
        
        Public ReadOnly Property RichGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichG
            End Get
        End Property
        
        Public ReadOnly Property RichTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichTR
            End Get
        End Property
        
        Public ReadOnly Property RichHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichH
            End Get
        End Property
        
        Public ReadOnly Property RichIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichIrap
            End Get
        End Property
        
        Public ReadOnly Property RichJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichJ
            End Get
        End Property
        
        Public ReadOnly Property RichO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichO_I
            End Get
        End Property
        
        Public ReadOnly Property RichO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichO_II
            End Get
        End Property
        
        Public ReadOnly Property RichO_II_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichO_II_2
            End Get
        End Property
        
        Public ReadOnly Property RichO_II_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichO_II_3
            End Get
        End Property
        
        Public ReadOnly Property RichLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichL
            End Get
        End Property
        
        Public ReadOnly Property RichMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichM
            End Get
        End Property
        
        Public ReadOnly Property RichNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichN
            End Get
        End Property
        
        Public ReadOnly Property RichSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichS
            End Get
        End Property
        
        Public ReadOnly Property RichPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichP
            End Get
        End Property
        
        Public ReadOnly Property RichQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichQ
            End Get
        End Property
        
        Public ReadOnly Property RichTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichT
            End Get
        End Property
        
        Public ReadOnly Property RichUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichU
            End Get
        End Property
        
        Public ReadOnly Property RichVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichV
            End Get
        End Property
        
        Public ReadOnly Property RichV_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichV_2
            End Get
        End Property
        
        Public ReadOnly Property RichWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichW
            End Get
        End Property
        
        Public ReadOnly Property RichXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichX
            End Get
        End Property
        
        Public ReadOnly Property RichDIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichDI
            End Get
        End Property
        
        Public ReadOnly Property RichVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichVO
            End Get
        End Property
        
        Public ReadOnly Property RichCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichComp
            End Get
        End Property
        
        Public ReadOnly Property RichAccontiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichAcconti
            End Get
        End Property
        
        Public ReadOnly Property RichSocNoOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichSocNoOp
            End Get
        End Property
        
        Public ReadOnly Property CompACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompAC
            End Get
        End Property
        
        Public ReadOnly Property CompFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompFC
            End Get
        End Property
        
        Public ReadOnly Property CompOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompOP
            End Get
        End Property
        
        Public ReadOnly Property CompAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompA
            End Get
        End Property
        
        Public ReadOnly Property CompBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompB
            End Get
        End Property
        
        Public ReadOnly Property CompDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompD
            End Get
        End Property
        
        Public ReadOnly Property CompEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompE
            End Get
        End Property
        
        Public ReadOnly Property CompFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompF
            End Get
        End Property
        
        Public ReadOnly Property CompGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompG
            End Get
        End Property
        
        Public ReadOnly Property CompTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompTR
            End Get
        End Property
        
        Public ReadOnly Property CompHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompH
            End Get
        End Property
        
        Public ReadOnly Property CompIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompIrap
            End Get
        End Property
        
        Public ReadOnly Property CompJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompJ
            End Get
        End Property
        
        Public ReadOnly Property CompO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_I
            End Get
        End Property
        
        Public ReadOnly Property CompO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_II
            End Get
        End Property
        
        Public ReadOnly Property CompO_II_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_II_2
            End Get
        End Property
        
        Public ReadOnly Property CompO_II_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_II_3
            End Get
        End Property
        
        Public ReadOnly Property CompLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompL
            End Get
        End Property
        
        Public ReadOnly Property CompMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompM
            End Get
        End Property
        
        Public ReadOnly Property CompNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompN
            End Get
        End Property
        
        Public ReadOnly Property CompSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompS
            End Get
        End Property
        
        Public ReadOnly Property CompPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompP
            End Get
        End Property
        
        Public ReadOnly Property CompQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompQ
            End Get
        End Property
        
        Public ReadOnly Property CompTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompT
            End Get
        End Property
        
        Public ReadOnly Property CompUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompU
            End Get
        End Property
        
        Public ReadOnly Property CompVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompV
            End Get
        End Property
        
        Public ReadOnly Property CompV_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompV_2
            End Get
        End Property
        
        Public ReadOnly Property CompWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompW
            End Get
        End Property
        
        Public ReadOnly Property CompXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompX
            End Get
        End Property
        
        Public ReadOnly Property CompDIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompDI
            End Get
        End Property
        
        Public ReadOnly Property Comp_VOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_VO
            End Get
        End Property
        
        Public ReadOnly Property CompCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompComp
            End Get
        End Property
        
        Public ReadOnly Property CompAccontiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompAcconti
            End Get
        End Property
        
        Public ReadOnly Property CompSocNoOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompSocNoOp
            End Get
        End Property
        
        Public ReadOnly Property CompECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompEC
            End Get
        End Property
        
        Public ReadOnly Property Old_CompACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompAC
            End Get
        End Property
        
        Public ReadOnly Property Old_CompFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompFC
            End Get
        End Property
        
        Public ReadOnly Property Old_CompOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompOP
            End Get
        End Property
        
        Public ReadOnly Property Old_CompAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompA
            End Get
        End Property
        
        Public ReadOnly Property Old_CompBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompB
            End Get
        End Property
        
        Public ReadOnly Property Old_CompDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompD
            End Get
        End Property
        
        Public ReadOnly Property Old_CompEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompE
            End Get
        End Property
        
        Public ReadOnly Property Old_CompFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompF
            End Get
        End Property
        
        Public ReadOnly Property Old_CompGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompG
            End Get
        End Property
        
        Public ReadOnly Property Old_CompHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompH
            End Get
        End Property
        
        Public ReadOnly Property Old_CompIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompIrap
            End Get
        End Property
        
        Public ReadOnly Property Old_CompJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompJ
            End Get
        End Property
        
        Public ReadOnly Property Old_CompKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompK
            End Get
        End Property
        
        Public ReadOnly Property Old_CompLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompL
            End Get
        End Property
        
        Public ReadOnly Property Old_CompMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompM
            End Get
        End Property
        
        Public ReadOnly Property Old_CompNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompN
            End Get
        End Property
        
        Public ReadOnly Property Old_CompOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompO
            End Get
        End Property
        
        Public ReadOnly Property Old_CompPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompP
            End Get
        End Property
        
        Public ReadOnly Property Old_CompQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompQ
            End Get
        End Property
        
        Public ReadOnly Property Old_CompTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompT
            End Get
        End Property
        
        Public ReadOnly Property Old_CompUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompU
            End Get
        End Property
        
        Public ReadOnly Property Old_CompVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompV
            End Get
        End Property
        
        Public ReadOnly Property Old_CompV_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompV_2
            End Get
        End Property
        
        Public ReadOnly Property Old_CompWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompW
            End Get
        End Property
        
        Public ReadOnly Property Old_CompXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompX
            End Get
        End Property
        
        Public ReadOnly Property Old_CompSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompS
            End Get
        End Property
        
        Public ReadOnly Property Old_CompCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompComp
            End Get
        End Property
        
        Public ReadOnly Property Old_CompECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompEC
            End Get
        End Property
        
        Public ReadOnly Property Old_CompSocNoOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompSocNoOp
            End Get
        End Property
        
        Public ReadOnly Property CompA_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompA_F
            End Get
        End Property
        
        Public ReadOnly Property CompB_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompB_F
            End Get
        End Property
        
        Public ReadOnly Property CompD_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompD_F
            End Get
        End Property
        
        Public ReadOnly Property CompE_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompE_F
            End Get
        End Property
        
        Public ReadOnly Property CompF_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompF_F
            End Get
        End Property
        
        Public ReadOnly Property CompFC_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompFC_F
            End Get
        End Property
        
        Public ReadOnly Property CompOP_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompOP_F
            End Get
        End Property
        
        Public ReadOnly Property CompG_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompG_F
            End Get
        End Property
        
        Public ReadOnly Property CompTR_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompTR_F
            End Get
        End Property
        
        Public ReadOnly Property CompH_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompH_F
            End Get
        End Property
        
        Public ReadOnly Property CompJ_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompJ_F
            End Get
        End Property
        
        Public ReadOnly Property CompL_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompL_F
            End Get
        End Property
        
        Public ReadOnly Property CompM_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompM_F
            End Get
        End Property
        
        Public ReadOnly Property CompN_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompN_F
            End Get
        End Property
        
        Public ReadOnly Property CompO_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_F
            End Get
        End Property
        
        Public ReadOnly Property CompP_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompP_F
            End Get
        End Property
        
        Public ReadOnly Property CompQ_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompQ_F
            End Get
        End Property
        
        Public ReadOnly Property CompS_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompS_F
            End Get
        End Property
        
        Public ReadOnly Property CompT_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompT_F
            End Get
        End Property
        
        Public ReadOnly Property CompU_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompU_F
            End Get
        End Property
        
        Public ReadOnly Property CompV_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompV_F
            End Get
        End Property
        
        Public ReadOnly Property CompX_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompX_F
            End Get
        End Property
        
        Public ReadOnly Property CompDI_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompDI_F
            End Get
        End Property
        
        Public ReadOnly Property SituazPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSituazPart
            End Get
        End Property
        
        Public ReadOnly Property NumIntSTSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumIntSTS
            End Get
        End Property
        
        Public ReadOnly Property TipoStampaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoStampa
            End Get
        End Property
        
        Public ReadOnly Property DisplayStColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDisplaySt
            End Get
        End Property
        
        Public ReadOnly Property M750ImpegnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcM750Impegno
            End Get
        End Property
        
        Public ReadOnly Property M750Impegno_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcM750Impegno_IRAP
            End Get
        End Property
        
        Public ReadOnly Property NumBaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumBase
            End Get
        End Property
        
        Public ReadOnly Property NumAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumA
            End Get
        End Property
        
        Public ReadOnly Property NumBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumB
            End Get
        End Property
        
        Public ReadOnly Property NumDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumD
            End Get
        End Property
        
        Public ReadOnly Property NumEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumE
            End Get
        End Property
        
        Public ReadOnly Property NumFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumF
            End Get
        End Property
        
        Public ReadOnly Property NumGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumG
            End Get
        End Property
        
        Public ReadOnly Property NumTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTR
            End Get
        End Property
        
        Public ReadOnly Property NumHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumH
            End Get
        End Property
        
        Public ReadOnly Property NumHSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumHSezI
            End Get
        End Property
        
        Public ReadOnly Property NumJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumJ
            End Get
        End Property
        
        Public ReadOnly Property NumJSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumJSezI
            End Get
        End Property
        
        Public ReadOnly Property NumLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumL
            End Get
        End Property
        
        Public ReadOnly Property NumL1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumL1
            End Get
        End Property
        
        Public ReadOnly Property NumL2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumL2
            End Get
        End Property
        
        Public ReadOnly Property NumMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumM
            End Get
        End Property
        
        Public ReadOnly Property NumMSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezI
            End Get
        End Property
        
        Public ReadOnly Property NumMSezIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezII
            End Get
        End Property
        
        Public ReadOnly Property NumMSezIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezIII
            End Get
        End Property
        
        Public ReadOnly Property NumMSezIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezIV
            End Get
        End Property
        
        Public ReadOnly Property NumMSezVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezV
            End Get
        End Property
        
        Public ReadOnly Property NumMSezVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezVII
            End Get
        End Property
        
        Public ReadOnly Property NumOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumO
            End Get
        End Property
        
        Public ReadOnly Property NumOSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumOSezI
            End Get
        End Property
        
        Public ReadOnly Property NumOSezIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumOSezII
            End Get
        End Property
        
        Public ReadOnly Property NumPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumP
            End Get
        End Property
        
        Public ReadOnly Property NumQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumQ
            End Get
        End Property
        
        Public ReadOnly Property NumQSezIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumQSezIII
            End Get
        End Property
        
        Public ReadOnly Property NumQSezVIBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumQSezVIB
            End Get
        End Property
        
        Public ReadOnly Property NumQSezXIXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumQSezXIX
            End Get
        End Property
        
        Public ReadOnly Property NumSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS
            End Get
        End Property
        
        Public ReadOnly Property NumS_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_F
            End Get
        End Property
        
        Public ReadOnly Property NumS_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_G
            End Get
        End Property
        
        Public ReadOnly Property NumS_NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_N
            End Get
        End Property
        
        Public ReadOnly Property NumS_RighiS41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS41
            End Get
        End Property
        
        Public ReadOnly Property Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property
        
        Public ReadOnly Property NumS_RighiRAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiRAI
            End Get
        End Property
        
        Public ReadOnly Property NumS_RighiS401Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS401
            End Get
        End Property
        
        Public ReadOnly Property NumS_RighiS402Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS402
            End Get
        End Property
        
        Public ReadOnly Property NumTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumT
            End Get
        End Property
        
        Public ReadOnly Property NumTSezIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTSezIII
            End Get
        End Property
        
        Public ReadOnly Property NumTSezPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTSezPart
            End Get
        End Property
        
        Public ReadOnly Property NumTSezVIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTSezVIII
            End Get
        End Property
        
        Public ReadOnly Property NumUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumU
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezI
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIA
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIB
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIC_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_3
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIC_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_4
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIC_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_5
            End Get
        End Property
        
        Public ReadOnly Property NumVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumV
            End Get
        End Property
        
        Public ReadOnly Property NumVSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumVSezI
            End Get
        End Property
        
        Public ReadOnly Property NumVSezIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumVSezII
            End Get
        End Property
        
        Public ReadOnly Property NumW_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumW_I
            End Get
        End Property
        
        Public ReadOnly Property NumWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumW
            End Get
        End Property
        
        Public ReadOnly Property NumACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumAC
            End Get
        End Property
        
        Public ReadOnly Property NumFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumFC
            End Get
        End Property
        
        Public ReadOnly Property NumOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumOP
            End Get
        End Property
        
        Public ReadOnly Property NumDIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumDI
            End Get
        End Property
        
        Public ReadOnly Property LasBaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasBase
            End Get
        End Property
        
        Public ReadOnly Property LasAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasA
            End Get
        End Property
        
        Public ReadOnly Property LasBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasB
            End Get
        End Property
        
        Public ReadOnly Property LasDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasD
            End Get
        End Property
        
        Public ReadOnly Property LasEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasE
            End Get
        End Property
        
        Public ReadOnly Property LasFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasF
            End Get
        End Property
        
        Public ReadOnly Property LasGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasG
            End Get
        End Property
        
        Public ReadOnly Property LasTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasTR
            End Get
        End Property
        
        Public ReadOnly Property LasHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasH
            End Get
        End Property
        
        Public ReadOnly Property LasJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasJ
            End Get
        End Property
        
        Public ReadOnly Property LasKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasK
            End Get
        End Property
        
        Public ReadOnly Property LasLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasL
            End Get
        End Property
        
        Public ReadOnly Property LasMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasM
            End Get
        End Property
        
        Public ReadOnly Property LasNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasN
            End Get
        End Property
        
        Public ReadOnly Property LasOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasO
            End Get
        End Property
        
        Public ReadOnly Property LasPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasP
            End Get
        End Property
        
        Public ReadOnly Property LasQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasQ
            End Get
        End Property
        
        Public ReadOnly Property LasSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasS
            End Get
        End Property
        
        Public ReadOnly Property LasTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasT
            End Get
        End Property
        
        Public ReadOnly Property LasUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasU
            End Get
        End Property
        
        Public ReadOnly Property LasVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasV
            End Get
        End Property
        
        Public ReadOnly Property LasWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasW
            End Get
        End Property
        
        Public ReadOnly Property LasXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasX
            End Get
        End Property
        
        Public ReadOnly Property LasDIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasDI
            End Get
        End Property
        
        Public ReadOnly Property LasVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasVO
            End Get
        End Property
        
        Public ReadOnly Property LasACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasAC
            End Get
        End Property
        
        Public ReadOnly Property LasFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasFC
            End Get
        End Property
        
        Public ReadOnly Property LasOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasOP
            End Get
        End Property
        
        Public ReadOnly Property VistoConfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVistoConf
            End Get
        End Property
        
        Public ReadOnly Property EsoneroVistoConfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsoneroVistoConf
            End Get
        End Property
        
        Public ReadOnly Property DatPresentaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatPresenta
            End Get
        End Property
        
        Public ReadOnly Property NumProtTel1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumProtTel1
            End Get
        End Property
        
        Public ReadOnly Property NumProtTel2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumProtTel2
            End Get
        End Property
        
        Public ReadOnly Property TipoPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoPres
            End Get
        End Property
        
        Public ReadOnly Property CerTribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCerTrib
            End Get
        End Property
        
        Public ReadOnly Property ScritContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcScritContab
            End Get
        End Property
        
        Public ReadOnly Property InvioAvvisoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInvioAvviso
            End Get
        End Property
        
        Public ReadOnly Property RicezAvvisoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicezAvviso
            End Get
        End Property
        
        Public ReadOnly Property AnnotazioniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAnnotazioni
            End Get
        End Property
        
        Public ReadOnly Property VistoConf_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVistoConf_IRAP
            End Get
        End Property
        
        Public ReadOnly Property DatPresenta_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatPresenta_IRAP
            End Get
        End Property
        
        Public ReadOnly Property NumProtTel1_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumProtTel1_IRAP
            End Get
        End Property
        
        Public ReadOnly Property NumProtTel2_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumProtTel2_IRAP
            End Get
        End Property
        
        Public ReadOnly Property TipoPres_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoPres_IRAP
            End Get
        End Property
        
        Public ReadOnly Property InvioAvviso_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInvioAvviso_IRAP
            End Get
        End Property
        
        Public ReadOnly Property RicezAvviso_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicezAvviso_IRAP
            End Get
        End Property
        
        Public ReadOnly Property InvioAltreCom_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInvioAltreCom_IRAP
            End Get
        End Property
        
        Public ReadOnly Property RicezAltreCom_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicezAltreCom_IRAP
            End Get
        End Property
        
        Public ReadOnly Property Scartata_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcScartata_IRAP
            End Get
        End Property
        
        Public ReadOnly Property Var_DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data
            End Get
        End Property
        
        Public ReadOnly Property Var_OraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp
            End Get
        End Property
        
        Public ReadOnly Property Var_Data_StudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Studi
            End Get
        End Property
        
        Public ReadOnly Property Var_Ora_StudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Studi
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOp_StudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Studi
            End Get
        End Property
        
        Public ReadOnly Property Var_Data_RedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Red
            End Get
        End Property
        
        Public ReadOnly Property Var_Ora_RedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Red
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOp_RedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Red
            End Get
        End Property
        
        Public ReadOnly Property DatCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCtrl
            End Get
        End Property
        
        Public ReadOnly Property OraCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraCtrl
            End Get
        End Property
        
        Public ReadOnly Property SiglaOpCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOpCtrl
            End Get
        End Property
        
        Public ReadOnly Property Data_StaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcData_Sta
            End Get
        End Property
        
        Public ReadOnly Property Ora_StaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOra_Sta
            End Get
        End Property
        
        Public ReadOnly Property SiglaOp_StaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sta
            End Get
        End Property
        
        Public ReadOnly Property DatVarFornColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarForn
            End Get
        End Property
        
        Public ReadOnly Property OraVarFornColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarForn
            End Get
        End Property
        
        Public ReadOnly Property SiglaOp_ScaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sca
            End Get
        End Property
        
        Public ReadOnly Property Var_Data_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Irap
            End Get
        End Property
        
        Public ReadOnly Property Var_Ora_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Irap
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOp_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Irap
            End Get
        End Property
        
        Public ReadOnly Property DatCtrl_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCtrl_Irap
            End Get
        End Property
        
        Public ReadOnly Property OraCtrl_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraCtrl_Irap
            End Get
        End Property
        
        Public ReadOnly Property SiglaOpCtrl_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOpCtrl_Irap
            End Get
        End Property
        
        Public ReadOnly Property Data_Sta_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcData_Sta_Irap
            End Get
        End Property
        
        Public ReadOnly Property Ora_Sta_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOra_Sta_Irap
            End Get
        End Property
        
        Public ReadOnly Property SiglaOp_Sta_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sta_Irap
            End Get
        End Property
        
        Public ReadOnly Property DatVarForn_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarForn_Irap
            End Get
        End Property
        
        Public ReadOnly Property OraVarForn_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarForn_Irap
            End Get
        End Property
        
        Public ReadOnly Property SiglaOp_Sca_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sca_Irap
            End Get
        End Property
        
        Public ReadOnly Property CompTerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompTer
            End Get
        End Property
        
        Public ReadOnly Property CompFabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompFab
            End Get
        End Property
        
        Public ReadOnly Property MessaggiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMessaggi
            End Get
        End Property
        
        Public ReadOnly Property EseguiMesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEseguiMes
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_088 As _750_088DataTable
        
        Public Property CompIva() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIvaColumn), Me.dt750_088.CompIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompIvaColumn), value, Me.dt750_088.CompIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompVO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompVOColumn), Me.dt750_088.CompVOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompVOColumn), value, Me.dt750_088.CompVOColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompRedd() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompReddColumn), Me.dt750_088.CompReddColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompReddColumn), value, Me.dt750_088.CompReddColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcISA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.CalcISAColumn), Me.dt750_088.CalcISAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.CalcISAColumn), value, Me.dt750_088.CalcISAColumn.ColumnName)
            End Set
        End Property
        
        Public Property ISA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ISAColumn), Me.dt750_088.ISAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ISAColumn), value, Me.dt750_088.ISAColumn.ColumnName)
            End Set
        End Property
        
        Public Property RettPrimaPres() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RettPrimaPresColumn), Me.dt750_088.RettPrimaPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RettPrimaPresColumn), value, Me.dt750_088.RettPrimaPresColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresDich() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresDichColumn), Me.dt750_088.DatPresDichColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatPresDichColumn), value, Me.dt750_088.DatPresDichColumn.ColumnName)
            End Set
        End Property
        
        Public Property RettPrimaPresIRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RettPrimaPresIRAPColumn), Me.dt750_088.RettPrimaPresIRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RettPrimaPresIRAPColumn), value, Me.dt750_088.RettPrimaPresIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresDich_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresDich_IRAPColumn), Me.dt750_088.DatPresDich_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatPresDich_IRAPColumn), value, Me.dt750_088.DatPresDich_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property BarISARH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.BarISARHColumn), Me.dt750_088.BarISARHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.BarISARHColumn), value, Me.dt750_088.BarISARHColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntErroriCont() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.IntErroriContColumn), Me.dt750_088.IntErroriContColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.IntErroriContColumn), value, Me.dt750_088.IntErroriContColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntErroriContIRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.IntErroriContIRAPColumn), Me.dt750_088.IntErroriContIRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.IntErroriContIRAPColumn), value, Me.dt750_088.IntErroriContIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichACColumn), Me.dt750_088.RichACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichACColumn), value, Me.dt750_088.RichACColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichFCColumn), Me.dt750_088.RichFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichFCColumn), value, Me.dt750_088.RichFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichOPColumn), Me.dt750_088.RichOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichOPColumn), value, Me.dt750_088.RichOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichAColumn), Me.dt750_088.RichAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichAColumn), value, Me.dt750_088.RichAColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichBColumn), Me.dt750_088.RichBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichBColumn), value, Me.dt750_088.RichBColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichDColumn), Me.dt750_088.RichDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichDColumn), value, Me.dt750_088.RichDColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichEColumn), Me.dt750_088.RichEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichEColumn), value, Me.dt750_088.RichEColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichFColumn), Me.dt750_088.RichFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichFColumn), value, Me.dt750_088.RichFColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichGColumn), Me.dt750_088.RichGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichGColumn), value, Me.dt750_088.RichGColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichTR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichTRColumn), Me.dt750_088.RichTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichTRColumn), value, Me.dt750_088.RichTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichHColumn), Me.dt750_088.RichHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichHColumn), value, Me.dt750_088.RichHColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichIrapColumn), Me.dt750_088.RichIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichIrapColumn), value, Me.dt750_088.RichIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichJColumn), Me.dt750_088.RichJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichJColumn), value, Me.dt750_088.RichJColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichO_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichO_IColumn), Me.dt750_088.RichO_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichO_IColumn), value, Me.dt750_088.RichO_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichO_II() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichO_IIColumn), Me.dt750_088.RichO_IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichO_IIColumn), value, Me.dt750_088.RichO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichO_II_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichO_II_2Column), Me.dt750_088.RichO_II_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichO_II_2Column), value, Me.dt750_088.RichO_II_2Column.ColumnName)
            End Set
        End Property
        
        Public Property RichO_II_3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichO_II_3Column), Me.dt750_088.RichO_II_3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichO_II_3Column), value, Me.dt750_088.RichO_II_3Column.ColumnName)
            End Set
        End Property
        
        Public Property RichL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichLColumn), Me.dt750_088.RichLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichLColumn), value, Me.dt750_088.RichLColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichMColumn), Me.dt750_088.RichMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichMColumn), value, Me.dt750_088.RichMColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichNColumn), Me.dt750_088.RichNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichNColumn), value, Me.dt750_088.RichNColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichSColumn), Me.dt750_088.RichSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichSColumn), value, Me.dt750_088.RichSColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichPColumn), Me.dt750_088.RichPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichPColumn), value, Me.dt750_088.RichPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichQColumn), Me.dt750_088.RichQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichQColumn), value, Me.dt750_088.RichQColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichTColumn), Me.dt750_088.RichTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichTColumn), value, Me.dt750_088.RichTColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichUColumn), Me.dt750_088.RichUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichUColumn), value, Me.dt750_088.RichUColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichVColumn), Me.dt750_088.RichVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichVColumn), value, Me.dt750_088.RichVColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property RichV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichV_2Column), dt750_088.RichV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichV_2Column), value, dt750_088.RichV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property RichW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichWColumn), dt750_088.RichWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichWColumn), value, dt750_088.RichWColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichXColumn), dt750_088.RichXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichXColumn), value, dt750_088.RichXColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichDI() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichDIColumn), dt750_088.RichDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichDIColumn), value, dt750_088.RichDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichVO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichVOColumn), dt750_088.RichVOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichVOColumn), value, dt750_088.RichVOColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichCompColumn), dt750_088.RichCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichCompColumn), value, dt750_088.RichCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichAcconti() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichAccontiColumn), dt750_088.RichAccontiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichAccontiColumn), value, dt750_088.RichAccontiColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichSocNoOpColumn), dt750_088.RichSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RichSocNoOpColumn), value, dt750_088.RichSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompACColumn), dt750_088.CompACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompACColumn), value, dt750_088.CompACColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFCColumn), dt750_088.CompFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFCColumn), value, dt750_088.CompFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompOPColumn), dt750_088.CompOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompOPColumn), value, dt750_088.CompOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompAColumn), dt750_088.CompAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompAColumn), value, dt750_088.CompAColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompBColumn), dt750_088.CompBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompBColumn), value, dt750_088.CompBColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDColumn), dt750_088.CompDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompDColumn), value, dt750_088.CompDColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompEColumn), dt750_088.CompEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompEColumn), value, dt750_088.CompEColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFColumn), dt750_088.CompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFColumn), value, dt750_088.CompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompGColumn), dt750_088.CompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompGColumn), value, dt750_088.CompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTRColumn), dt750_088.CompTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTRColumn), value, dt750_088.CompTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompHColumn), dt750_088.CompHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompHColumn), value, dt750_088.CompHColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIrapColumn), dt750_088.CompIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompIrapColumn), value, dt750_088.CompIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompJColumn), dt750_088.CompJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompJColumn), value, dt750_088.CompJColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_IColumn), dt750_088.CompO_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_IColumn), value, dt750_088.CompO_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_IIColumn), dt750_088.CompO_IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_IIColumn), value, dt750_088.CompO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_II_2Column), dt750_088.CompO_II_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_II_2Column), value, dt750_088.CompO_II_2Column.ColumnName)
            End Set
        End Property
        
        Public Property CompO_II_3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompO_II_3Column), dt750_088.CompO_II_3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompO_II_3Column), value, dt750_088.CompO_II_3Column.ColumnName)
            End Set
        End Property
        
        Public Property CompL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompLColumn), dt750_088.CompLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompLColumn), value, dt750_088.CompLColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompMColumn), dt750_088.CompMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompMColumn), value, dt750_088.CompMColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompNColumn), dt750_088.CompNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompNColumn), value, dt750_088.CompNColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompSColumn), dt750_088.CompSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompSColumn), value, dt750_088.CompSColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompPColumn), dt750_088.CompPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompPColumn), value, dt750_088.CompPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompQColumn), dt750_088.CompQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompQColumn), value, dt750_088.CompQColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTColumn), dt750_088.CompTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTColumn), value, dt750_088.CompTColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompUColumn), dt750_088.CompUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompUColumn), value, dt750_088.CompUColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompVColumn), dt750_088.CompVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompVColumn), value, dt750_088.CompVColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompV_2Column), dt750_088.CompV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompV_2Column), value, dt750_088.CompV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property CompW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompWColumn), dt750_088.CompWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompWColumn), value, dt750_088.CompWColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompXColumn), dt750_088.CompXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompXColumn), value, dt750_088.CompXColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompDI() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDIColumn), dt750_088.CompDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompDIColumn), value, dt750_088.CompDIColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NumL() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumLColumn), Me.dt750_088.NumLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumLColumn), value, Me.dt750_088.NumLColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumL1() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumL1Column), Me.dt750_088.NumL1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumL1Column), value, Me.dt750_088.NumL1Column.ColumnName)
            End Set
        End Property
        
        Public Property NumL2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumL2Column), Me.dt750_088.NumL2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumL2Column), value, Me.dt750_088.NumL2Column.ColumnName)
            End Set
        End Property
        
        Public Property NumM() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMColumn), Me.dt750_088.NumMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMColumn), value, Me.dt750_088.NumMColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezIColumn), Me.dt750_088.NumMSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezIColumn), value, Me.dt750_088.NumMSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezIIColumn), Me.dt750_088.NumMSezIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezIIColumn), value, Me.dt750_088.NumMSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezIII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezIIIColumn), Me.dt750_088.NumMSezIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezIIIColumn), value, Me.dt750_088.NumMSezIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezIV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezIVColumn), Me.dt750_088.NumMSezIVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezIVColumn), value, Me.dt750_088.NumMSezIVColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezVColumn), Me.dt750_088.NumMSezVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezVColumn), value, Me.dt750_088.NumMSezVColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumMSezVII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumMSezVIIColumn), Me.dt750_088.NumMSezVIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumMSezVIIColumn), value, Me.dt750_088.NumMSezVIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumO() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumOColumn), Me.dt750_088.NumOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumOColumn), value, Me.dt750_088.NumOColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumOSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumOSezIColumn), Me.dt750_088.NumOSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumOSezIColumn), value, Me.dt750_088.NumOSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumOSezII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumOSezIIColumn), Me.dt750_088.NumOSezIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumOSezIIColumn), value, Me.dt750_088.NumOSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumPColumn), Me.dt750_088.NumPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumPColumn), value, Me.dt750_088.NumPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumQ() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumQColumn), Me.dt750_088.NumQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumQColumn), value, Me.dt750_088.NumQColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumQSezIII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumQSezIIIColumn), Me.dt750_088.NumQSezIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumQSezIIIColumn), value, Me.dt750_088.NumQSezIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumQSezVIB() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumQSezVIBColumn), Me.dt750_088.NumQSezVIBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumQSezVIBColumn), value, Me.dt750_088.NumQSezVIBColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumQSezXIX() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumQSezXIXColumn), Me.dt750_088.NumQSezXIXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumQSezXIXColumn), value, Me.dt750_088.NumQSezXIXColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumSColumn), Me.dt750_088.NumSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumSColumn), value, Me.dt750_088.NumSColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_F() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_FColumn), Me.dt750_088.NumS_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_FColumn), value, Me.dt750_088.NumS_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_G() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_GColumn), Me.dt750_088.NumS_GColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_GColumn), value, Me.dt750_088.NumS_GColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_N() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_NColumn), Me.dt750_088.NumS_NColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_NColumn), value, Me.dt750_088.NumS_NColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS41() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS41Column), Me.dt750_088.NumS_RighiS41Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS41Column), value, Me.dt750_088.NumS_RighiS41Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler01() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Filler01Column), Me.dt750_088.Filler01Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Filler01Column), value, Me.dt750_088.Filler01Column.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiRAI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiRAIColumn), Me.dt750_088.NumS_RighiRAIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiRAIColumn), value, Me.dt750_088.NumS_RighiRAIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS401() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS401Column), Me.dt750_088.NumS_RighiS401Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS401Column), value, Me.dt750_088.NumS_RighiS401Column.ColumnName)
            End Set
        End Property
        
        Public Property NumS_RighiS402() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_RighiS402Column), Me.dt750_088.NumS_RighiS402Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_RighiS402Column), value, Me.dt750_088.NumS_RighiS402Column.ColumnName)
            End Set
        End Property
        
        Public Property NumT() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTColumn), Me.dt750_088.NumTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumTColumn), value, Me.dt750_088.NumTColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumTSezIII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTSezIIIColumn), Me.dt750_088.NumTSezIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumTSezIIIColumn), value, Me.dt750_088.NumTSezIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumTSezPart() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTSezPartColumn), Me.dt750_088.NumTSezPartColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumTSezPartColumn), value, Me.dt750_088.NumTSezPartColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumTSezVIII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumTSezVIIIColumn), Me.dt750_088.NumTSezVIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumTSezVIIIColumn), value, Me.dt750_088.NumTSezVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumU() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUColumn), Me.dt750_088.NumUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUColumn), value, Me.dt750_088.NumUColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIColumn), Me.dt750_088.NumUSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIColumn), value, Me.dt750_088.NumUSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIAColumn), Me.dt750_088.NumUSezIIIAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIAColumn), value, Me.dt750_088.NumUSezIIIAColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIB() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIBColumn), Me.dt750_088.NumUSezIIIBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIBColumn), value, Me.dt750_088.NumUSezIIIBColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIC_3Column), Me.dt750_088.NumUSezIIIC_3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIC_3Column), value, Me.dt750_088.NumUSezIIIC_3Column.ColumnName)
            End Set
        End Property
        
        Public Property NumUSezIIIC_4() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIC_4Column), Me.dt750_088.NumUSezIIIC_4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIC_4Column), value, Me.dt750_088.NumUSezIIIC_4Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NumUSezIIIC_5() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumUSezIIIC_5Column), Me.dt750_088.NumUSezIIIC_5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumUSezIIIC_5Column), value, Me.dt750_088.NumUSezIIIC_5Column.ColumnName)
            End Set
        End Property
        
        Public Property NumV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumVColumn), Me.dt750_088.NumVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumVColumn), value, Me.dt750_088.NumVColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumVSezI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumVSezIColumn), Me.dt750_088.NumVSezIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumVSezIColumn), value, Me.dt750_088.NumVSezIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumVSezII() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumVSezIIColumn), Me.dt750_088.NumVSezIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumVSezIIColumn), value, Me.dt750_088.NumVSezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumW_I() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumW_IColumn), Me.dt750_088.NumW_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumW_IColumn), value, Me.dt750_088.NumW_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumW() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumWColumn), Me.dt750_088.NumWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumWColumn), value, Me.dt750_088.NumWColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumAC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumACColumn), Me.dt750_088.NumACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumACColumn), value, Me.dt750_088.NumACColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumFCColumn), Me.dt750_088.NumFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumFCColumn), value, Me.dt750_088.NumFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumOP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumOPColumn), Me.dt750_088.NumOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumOPColumn), value, Me.dt750_088.NumOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumDI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumDIColumn), Me.dt750_088.NumDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumDIColumn), value, Me.dt750_088.NumDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasBase() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasBaseColumn), Me.dt750_088.LasBaseColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasBaseColumn), value, Me.dt750_088.LasBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasAColumn), Me.dt750_088.LasAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasAColumn), value, Me.dt750_088.LasAColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasBColumn), Me.dt750_088.LasBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasBColumn), value, Me.dt750_088.LasBColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasDColumn), Me.dt750_088.LasDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasDColumn), value, Me.dt750_088.LasDColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasEColumn), Me.dt750_088.LasEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasEColumn), value, Me.dt750_088.LasEColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasFColumn), Me.dt750_088.LasFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasFColumn), value, Me.dt750_088.LasFColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasGColumn), Me.dt750_088.LasGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasGColumn), value, Me.dt750_088.LasGColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasTR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasTRColumn), Me.dt750_088.LasTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasTRColumn), value, Me.dt750_088.LasTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasHColumn), Me.dt750_088.LasHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasHColumn), value, Me.dt750_088.LasHColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasJColumn), Me.dt750_088.LasJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasJColumn), value, Me.dt750_088.LasJColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasK() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasKColumn), Me.dt750_088.LasKColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasKColumn), value, Me.dt750_088.LasKColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasLColumn), Me.dt750_088.LasLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasLColumn), value, Me.dt750_088.LasLColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasMColumn), Me.dt750_088.LasMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasMColumn), value, Me.dt750_088.LasMColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasNColumn), Me.dt750_088.LasNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasNColumn), value, Me.dt750_088.LasNColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasOColumn), Me.dt750_088.LasOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasOColumn), value, Me.dt750_088.LasOColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasPColumn), Me.dt750_088.LasPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasPColumn), value, Me.dt750_088.LasPColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasQColumn), Me.dt750_088.LasQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasQColumn), value, Me.dt750_088.LasQColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasSColumn), Me.dt750_088.LasSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasSColumn), value, Me.dt750_088.LasSColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasTColumn), Me.dt750_088.LasTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasTColumn), value, Me.dt750_088.LasTColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasUColumn), Me.dt750_088.LasUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasUColumn), value, Me.dt750_088.LasUColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasVColumn), Me.dt750_088.LasVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasVColumn), value, Me.dt750_088.LasVColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasWColumn), Me.dt750_088.LasWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasWColumn), value, Me.dt750_088.LasWColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasXColumn), Me.dt750_088.LasXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasXColumn), value, Me.dt750_088.LasXColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasDI() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasDIColumn), Me.dt750_088.LasDIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasDIColumn), value, Me.dt750_088.LasDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasVO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasVOColumn), Me.dt750_088.LasVOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasVOColumn), value, Me.dt750_088.LasVOColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasACColumn), Me.dt750_088.LasACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasACColumn), value, Me.dt750_088.LasACColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasFCColumn), Me.dt750_088.LasFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasFCColumn), value, Me.dt750_088.LasFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property LasOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasOPColumn), Me.dt750_088.LasOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.LasOPColumn), value, Me.dt750_088.LasOPColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property SiglaOp_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_StaColumn), Me.dt750_088.SiglaOp_StaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_StaColumn), value, Me.dt750_088.SiglaOp_StaColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarFornColumn), Me.dt750_088.DatVarFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarFornColumn), value, Me.dt750_088.DatVarFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarForn() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarFornColumn), Me.dt750_088.OraVarFornColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarFornColumn), value, Me.dt750_088.OraVarFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sca() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_ScaColumn), Me.dt750_088.SiglaOp_ScaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_ScaColumn), value, Me.dt750_088.SiglaOp_ScaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Data_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_IrapColumn), Me.dt750_088.Var_Data_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_Data_IrapColumn), value, Me.dt750_088.Var_Data_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_Ora_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_IrapColumn), Me.dt750_088.Var_Ora_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_Ora_IrapColumn), value, Me.dt750_088.Var_Ora_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOp_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_IrapColumn), Me.dt750_088.Var_SiglaOp_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_SiglaOp_IrapColumn), value, Me.dt750_088.Var_SiglaOp_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatCtrl_IrapColumn), Me.dt750_088.DatCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatCtrl_IrapColumn), value, Me.dt750_088.DatCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraCtrl_IrapColumn), Me.dt750_088.OraCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraCtrl_IrapColumn), value, Me.dt750_088.OraCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOpCtrl_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpCtrl_IrapColumn), Me.dt750_088.SiglaOpCtrl_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOpCtrl_IrapColumn), value, Me.dt750_088.SiglaOpCtrl_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Data_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Data_Sta_IrapColumn), Me.dt750_088.Data_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Data_Sta_IrapColumn), value, Me.dt750_088.Data_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ora_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ora_Sta_IrapColumn), Me.dt750_088.Ora_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Ora_Sta_IrapColumn), value, Me.dt750_088.Ora_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sta_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_Sta_IrapColumn), Me.dt750_088.SiglaOp_Sta_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_Sta_IrapColumn), value, Me.dt750_088.SiglaOp_Sta_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarForn_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarForn_IrapColumn), Me.dt750_088.DatVarForn_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarForn_IrapColumn), value, Me.dt750_088.DatVarForn_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarForn_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarForn_IrapColumn), Me.dt750_088.OraVarForn_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarForn_IrapColumn), value, Me.dt750_088.OraVarForn_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property SiglaOp_Sca_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOp_Sca_IrapColumn), Me.dt750_088.SiglaOp_Sca_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.SiglaOp_Sca_IrapColumn), value, Me.dt750_088.SiglaOp_Sca_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompTer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompTerColumn), Me.dt750_088.CompTerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompTerColumn), value, Me.dt750_088.CompTerColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompFab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompFabColumn), Me.dt750_088.CompFabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompFabColumn), value, Me.dt750_088.CompFabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Messaggi() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.MessaggiColumn), Me.dt750_088.MessaggiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.MessaggiColumn), value, Me.dt750_088.MessaggiColumn.ColumnName)
            End Set
        End Property
        
        Public Property EseguiMes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.EseguiMesColumn), Me.dt750_088.EseguiMesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.EseguiMesColumn), value, Me.dt750_088.EseguiMesColumn.ColumnName)
            End Set
        End Property
        
        Public Property GestF24() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.GestF24Column), Me.dt750_088.GestF24Column.ColumnName)
            End Get
            Set
                If (Not "0|1".Contains(value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna GestF24 della tabella 750_088", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_088.GestF24Column), value, Me.dt750_088.GestF24Column.ColumnName)
                End If
            End Set
        End Property
        
        Public Property DaCalcolare() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DaCalcolareColumn), Me.dt750_088.DaCalcolareColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DaCalcolareColumn), value, Me.dt750_088.DaCalcolareColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_F_CFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_F_CFCColumn), Me.dt750_088.NumS_F_CFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_F_CFCColumn), value, Me.dt750_088.NumS_F_CFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumS_G_CFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumS_G_CFCColumn), Me.dt750_088.NumS_G_CFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_G_CFCColumn), value, Me.dt750_088.NumS_G_CFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumIns_Ter() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_TerColumn), Me.dt750_088.NumIns_TerColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_TerColumn), value, Me.dt750_088.NumIns_TerColumn.ColumnName)
            End Set
        End Property
        
        <System.Runtime.CompilerServices.IndexerName("NumIns_Ter")>  _
        Public ReadOnly Property NumIns_Ter(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_TerColumn), Me.dt750_088.NumIns_TerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_Fab() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_FabColumn), Me.dt750_088.NumIns_FabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_FabColumn), value, Me.dt750_088.NumIns_FabColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_Fab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_FabColumn), Me.dt750_088.NumIns_FabColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RO_I() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IColumn), Me.dt750_088.NumIns_RO_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RO_IColumn), value, Me.dt750_088.NumIns_RO_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RO_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IColumn), Me.dt750_088.NumIns_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RO_II() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IIColumn), Me.dt750_088.NumIns_RO_IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RO_IIColumn), value, Me.dt750_088.NumIns_RO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RO_II(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RO_IIColumn), Me.dt750_088.NumIns_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RPColumn), Me.dt750_088.NumIns_RPColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RPColumn), value, Me.dt750_088.NumIns_RPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RPColumn), Me.dt750_088.NumIns_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RV_I() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RV_IColumn), Me.dt750_088.NumIns_RV_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RV_IColumn), value, Me.dt750_088.NumIns_RV_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RV_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RV_IColumn), Me.dt750_088.NumIns_RV_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumIns_RW() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RWColumn), Me.dt750_088.NumIns_RWColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumIns_RWColumn), value, Me.dt750_088.NumIns_RWColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NumIns_RW(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_088.NumIns_RWColumn), Me.dt750_088.NumIns_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '''<summary>
        '''Represents the property associated to the nullable column 'DicErrRedditi'.
        '''</summary>
        Public Property DicErrRedditi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DicErrRedditiColumn), Me.dt750_088.DicErrRedditiColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.DicErrRedditiColumn), value, Me.dt750_088.DicErrRedditiColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'DicErrStudi'.
        '''</summary>
        Public Property DicErrStudi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DicErrStudiColumn), Me.dt750_088.DicErrStudiColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.DicErrStudiColumn), value, Me.dt750_088.DicErrStudiColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'DatVarRERFRG'.
        '''</summary>
        Public Property DatVarRERFRG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarRERFRGColumn), Me.dt750_088.DatVarRERFRGColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.DatVarRERFRGColumn), value, Me.dt750_088.DatVarRERFRGColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'OraVarRERFRG'.
        '''</summary>
        Public Property OraVarRERFRG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarRERFRGColumn), Me.dt750_088.OraVarRERFRGColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.OraVarRERFRGColumn), value, Me.dt750_088.OraVarRERFRGColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'DatVarGer'.
        '''</summary>
        Public Property DatVarGer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarGerColumn), Me.dt750_088.DatVarGerColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.DatVarGerColumn), value, Me.dt750_088.DatVarGerColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'OraVarGer'.
        '''</summary>
        Public Property OraVarGer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarGerColumn), Me.dt750_088.OraVarGerColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.OraVarGerColumn), value, Me.dt750_088.OraVarGerColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'LasStaUni'.
        '''</summary>
        Public Property LasStaUni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasStaUniColumn), Me.dt750_088.LasStaUniColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.LasStaUniColumn), value, Me.dt750_088.LasStaUniColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'Ricalcola750'.
        '''</summary>
        Public Property Ricalcola750() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ricalcola750Column), Me.dt750_088.Ricalcola750Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.Ricalcola750Column), value, Me.dt750_088.Ricalcola750Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'Forzatura_Irap'.
        '''</summary>
        Public Property Forzatura_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Forzatura_IrapColumn), Me.dt750_088.Forzatura_IrapColumn.ColumnName)
            End Get
            Set(value As Short)
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Forzatura_Irap della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.Forzatura_IrapColumn), value, Me.dt750_088.Forzatura_IrapColumn.ColumnName)
                End If
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'SituazPart_IRAP'.
        '''</summary>
        Public Property SituazPart_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SituazPart_IRAPColumn), Me.dt750_088.SituazPart_IRAPColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.SituazPart_IRAPColumn), value, Me.dt750_088.SituazPart_IRAPColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'CompIP_F'.
        '''</summary>
        Public Property CompIP_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIP_FColumn), Me.dt750_088.CompIP_FColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.CompIP_FColumn), value, Me.dt750_088.CompIP_FColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'CompIR_F'.
        '''</summary>
        Public Property CompIR_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIR_FColumn), Me.dt750_088.CompIR_FColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.CompIR_FColumn), value, Me.dt750_088.CompIR_FColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'CompIS_F'.
        '''</summary>
        Public Property CompIS_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIS_FColumn), Me.dt750_088.CompIS_FColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.CompIS_FColumn), value, Me.dt750_088.CompIS_FColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'LasIrapBase'.
        '''</summary>
        Public Property LasIrapBase() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapBaseColumn), Me.dt750_088.LasIrapBaseColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.LasIrapBaseColumn), value, Me.dt750_088.LasIrapBaseColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'LasIrapIP'.
        '''</summary>
        Public Property LasIrapIP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapIPColumn), Me.dt750_088.LasIrapIPColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.LasIrapIPColumn), value, Me.dt750_088.LasIrapIPColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'LasIrapIR'.
        '''</summary>
        Public Property LasIrapIR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapIRColumn), Me.dt750_088.LasIrapIRColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.LasIrapIRColumn), value, Me.dt750_088.LasIrapIRColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'LasIrapIS'.
        '''</summary>
        Public Property LasIrapIS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.LasIrapISColumn), Me.dt750_088.LasIrapISColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.LasIrapISColumn), value, Me.dt750_088.LasIrapISColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'Num_Irap'.
        '''</summary>
        Public Property Num_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapColumn), Me.dt750_088.Num_IrapColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me(Me.dt750_088.Num_IrapColumn), value, Me.dt750_088.Num_IrapColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'Num_Irap_SezV'.
        '''</summary>
        Public Property Num_Irap_SezV() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_Irap_SezVColumn), Me.dt750_088.Num_Irap_SezVColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me(Me.dt750_088.Num_Irap_SezVColumn), value, Me.dt750_088.Num_Irap_SezVColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'Num_IrapIR'.
        '''</summary>
        Public Property Num_IrapIR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapIRColumn), Me.dt750_088.Num_IrapIRColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me(Me.dt750_088.Num_IrapIRColumn), value, Me.dt750_088.Num_IrapIRColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'Num_IrapIS'.
        '''</summary>
        Public Property Num_IrapIS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.Num_IrapISColumn), Me.dt750_088.Num_IrapISColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me(Me.dt750_088.Num_IrapISColumn), value, Me.dt750_088.Num_IrapISColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'BlackOut'.
        '''</summary>
        Public Property BlackOut() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.BlackOutColumn), Me.dt750_088.BlackOutColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.BlackOutColumn), value, Me.dt750_088.BlackOutColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'DatVarF24'.
        '''</summary>
        Public Property DatVarF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatVarF24Column), Me.dt750_088.DatVarF24Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.DatVarF24Column), value, Me.dt750_088.DatVarF24Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'OraVarF24'.
        '''</summary>
        Public Property OraVarF24() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraVarF24Column), Me.dt750_088.OraVarF24Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.OraVarF24Column), value, Me.dt750_088.OraVarF24Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_LettYes'.
        '''</summary>
        Public Property ChkLst_LettYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettYesColumn), Me.dt750_088.ChkLst_LettYesColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LettYesColumn), value, Me.dt750_088.ChkLst_LettYesColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_LettNo'.
        '''</summary>
        Public Property ChkLst_LettNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettNoColumn), Me.dt750_088.ChkLst_LettNoColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LettNoColumn), value, Me.dt750_088.ChkLst_LettNoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_LettUnNec'.
        '''</summary>
        Public Property ChkLst_LettUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettUnNecColumn), Me.dt750_088.ChkLst_LettUnNecColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LettUnNecColumn), value, Me.dt750_088.ChkLst_LettUnNecColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_DocYes'.
        '''</summary>
        Public Property ChkLst_DocYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocYesColumn), Me.dt750_088.ChkLst_DocYesColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_DocYesColumn), value, Me.dt750_088.ChkLst_DocYesColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_DocNo'.
        '''</summary>
        Public Property ChkLst_DocNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocNoColumn), Me.dt750_088.ChkLst_DocNoColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_DocNoColumn), value, Me.dt750_088.ChkLst_DocNoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_DocUnNec'.
        '''</summary>
        Public Property ChkLst_DocUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DocUnNecColumn), Me.dt750_088.ChkLst_DocUnNecColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_DocUnNecColumn), value, Me.dt750_088.ChkLst_DocUnNecColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_ConvYes'.
        '''</summary>
        Public Property ChkLst_ConvYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConvYesColumn), Me.dt750_088.ChkLst_ConvYesColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ConvYesColumn), value, Me.dt750_088.ChkLst_ConvYesColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_ConvNo'.
        '''</summary>
        Public Property ChkLst_ConvNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConvNoColumn), Me.dt750_088.ChkLst_ConvNoColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ConvNoColumn), value, Me.dt750_088.ChkLst_ConvNoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_ConvUnNec'.
        '''</summary>
        Public Property ChkLst_ConvUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConvUnNecColumn), Me.dt750_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ConvUnNecColumn), value, Me.dt750_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_AnagYes'.
        '''</summary>
        Public Property ChkLst_AnagYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnagYesColumn), Me.dt750_088.ChkLst_AnagYesColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_AnagYesColumn), value, Me.dt750_088.ChkLst_AnagYesColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents the property associated to the nullable column 'ChkLst_AnagNo'.
        '''</summary>
        Public Property ChkLst_AnagNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnagNoColumn), Me.dt750_088.ChkLst_AnagNoColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_AnagNoColumn), value, Me.dt750_088.ChkLst_AnagNoColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_AnagUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnagUnNecColumn), Me.dt750_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_AnagUnNecColumn), value, Me.dt750_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_RappYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RappYesColumn), Me.dt750_088.ChkLst_RappYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_RappYesColumn), value, Me.dt750_088.ChkLst_RappYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_RappNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RappNoColumn), Me.dt750_088.ChkLst_RappNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_RappNoColumn), value, Me.dt750_088.ChkLst_RappNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_RappUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RappUnNecColumn), Me.dt750_088.ChkLst_RappUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_RappUnNecColumn), value, Me.dt750_088.ChkLst_RappUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AmmYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AmmYesColumn), Me.dt750_088.ChkLst_AmmYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_AmmYesColumn), value, Me.dt750_088.ChkLst_AmmYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AmmNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AmmNoColumn), Me.dt750_088.ChkLst_AmmNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_AmmNoColumn), value, Me.dt750_088.ChkLst_AmmNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AmmUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AmmUnNecColumn), Me.dt750_088.ChkLst_AmmUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_AmmUnNecColumn), value, Me.dt750_088.ChkLst_AmmUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_SociYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_SociYesColumn), Me.dt750_088.ChkLst_SociYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_SociYesColumn), value, Me.dt750_088.ChkLst_SociYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_SociNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_SociNoColumn), Me.dt750_088.ChkLst_SociNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_SociNoColumn), value, Me.dt750_088.ChkLst_SociNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_SociUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_SociUnNecColumn), Me.dt750_088.ChkLst_SociUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_SociUnNecColumn), value, Me.dt750_088.ChkLst_SociUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_PartYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PartYesColumn), Me.dt750_088.ChkLst_PartYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_PartYesColumn), value, Me.dt750_088.ChkLst_PartYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_PartNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PartNoColumn), Me.dt750_088.ChkLst_PartNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_PartNoColumn), value, Me.dt750_088.ChkLst_PartNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_PartUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PartUnNecColumn), Me.dt750_088.ChkLst_PartUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_PartUnNecColumn), value, Me.dt750_088.ChkLst_PartUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraDaF24Yes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24YesColumn), Me.dt750_088.ChkLst_TraDaF24YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraDaF24YesColumn), value, Me.dt750_088.ChkLst_TraDaF24YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraDaF24No() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24NoColumn), Me.dt750_088.ChkLst_TraDaF24NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraDaF24NoColumn), value, Me.dt750_088.ChkLst_TraDaF24NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraDaF24UnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraDaF24UnNecColumn), Me.dt750_088.ChkLst_TraDaF24UnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraDaF24UnNecColumn), value, Me.dt750_088.ChkLst_TraDaF24UnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_GetImmoYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoYesColumn), Me.dt750_088.ChkLst_GetImmoYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_GetImmoYesColumn), value, Me.dt750_088.ChkLst_GetImmoYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_GetImmoNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoNoColumn), Me.dt750_088.ChkLst_GetImmoNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_GetImmoNoColumn), value, Me.dt750_088.ChkLst_GetImmoNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_GetImmoUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_GetImmoUnNecColumn), Me.dt750_088.ChkLst_GetImmoUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_GetImmoUnNecColumn), value, Me.dt750_088.ChkLst_GetImmoUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraIvaYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaYesColumn), Me.dt750_088.ChkLst_TraIvaYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraIvaYesColumn), value, Me.dt750_088.ChkLst_TraIvaYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraIvaNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaNoColumn), Me.dt750_088.ChkLst_TraIvaNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraIvaNoColumn), value, Me.dt750_088.ChkLst_TraIvaNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraIvaUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraIvaUnNecColumn), Me.dt750_088.ChkLst_TraIvaUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraIvaUnNecColumn), value, Me.dt750_088.ChkLst_TraIvaUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraImpYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraImpYesColumn), Me.dt750_088.ChkLst_TraImpYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraImpYesColumn), value, Me.dt750_088.ChkLst_TraImpYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraImpNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraImpNoColumn), Me.dt750_088.ChkLst_TraImpNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraImpNoColumn), value, Me.dt750_088.ChkLst_TraImpNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraImpUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraImpUnNecColumn), Me.dt750_088.ChkLst_TraImpUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraImpUnNecColumn), value, Me.dt750_088.ChkLst_TraImpUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraBilYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraBilYesColumn), Me.dt750_088.ChkLst_TraBilYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraBilYesColumn), value, Me.dt750_088.ChkLst_TraBilYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraBilNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraBilNoColumn), Me.dt750_088.ChkLst_TraBilNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraBilNoColumn), value, Me.dt750_088.ChkLst_TraBilNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraBilUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraBilUnNecColumn), Me.dt750_088.ChkLst_TraBilUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraBilUnNecColumn), value, Me.dt750_088.ChkLst_TraBilUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraContYesColumn), Me.dt750_088.ChkLst_TraContYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraContYesColumn), value, Me.dt750_088.ChkLst_TraContYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraContNoColumn), Me.dt750_088.ChkLst_TraContNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraContNoColumn), value, Me.dt750_088.ChkLst_TraContNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraContUnNecColumn), Me.dt750_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_TraContUnNecColumn), value, Me.dt750_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_PagheYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PagheYesColumn), Me.dt750_088.ChkLst_PagheYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_PagheYesColumn), value, Me.dt750_088.ChkLst_PagheYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_PagheNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PagheNoColumn), Me.dt750_088.ChkLst_PagheNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_PagheNoColumn), value, Me.dt750_088.ChkLst_PagheNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_PagheUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_PagheUnNecColumn), Me.dt750_088.ChkLst_PagheUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ChkLst_PagheUnNecColumn), value, Me.dt750_088.ChkLst_PagheUnNecColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_QuaRFRGYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGYesColumn), Me.dt750_088.ChkLst_QuaRFRGYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGYesColumn), value, Me.dt750_088.ChkLst_QuaRFRGYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaRFRGNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGNoColumn), Me.dt750_088.ChkLst_QuaRFRGNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGNoColumn), value, Me.dt750_088.ChkLst_QuaRFRGNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaRFRGUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaRFRGUnNecColumn), Me.dt750_088.ChkLst_QuaRFRGUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaRFRGUnNecColumn), value, Me.dt750_088.ChkLst_QuaRFRGUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISAYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISAYesColumn), Me.dt750_088.ChkLst_ISAYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISAYesColumn), value, Me.dt750_088.ChkLst_ISAYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISANo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISANoColumn), Me.dt750_088.ChkLst_ISANoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISANoColumn), value, Me.dt750_088.ChkLst_ISANoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ISAUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ISAUnNecColumn), Me.dt750_088.ChkLst_ISAUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ISAUnNecColumn), value, Me.dt750_088.ChkLst_ISAUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomYesColumn), Me.dt750_088.ChkLst_AnomYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomYesColumn), value, Me.dt750_088.ChkLst_AnomYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomNoColumn), Me.dt750_088.ChkLst_AnomNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomNoColumn), value, Me.dt750_088.ChkLst_AnomNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnomUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_AnomUnNecColumn), Me.dt750_088.ChkLst_AnomUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_AnomUnNecColumn), value, Me.dt750_088.ChkLst_AnomUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompYesColumn), Me.dt750_088.ChkLst_CompYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompYesColumn), value, Me.dt750_088.ChkLst_CompYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompNoColumn), Me.dt750_088.ChkLst_CompNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompNoColumn), value, Me.dt750_088.ChkLst_CompNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_CompUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompUnNecColumn), Me.dt750_088.ChkLst_CompUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_CompUnNecColumn), value, Me.dt750_088.ChkLst_CompUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24Yes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24YesColumn), Me.dt750_088.ChkLst_TraInF24YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24YesColumn), value, Me.dt750_088.ChkLst_TraInF24YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24No() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24NoColumn), Me.dt750_088.ChkLst_TraInF24NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24NoColumn), value, Me.dt750_088.ChkLst_TraInF24NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraInF24UnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraInF24UnNecColumn), Me.dt750_088.ChkLst_TraInF24UnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraInF24UnNecColumn), value, Me.dt750_088.ChkLst_TraInF24UnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerYesColumn), Me.dt750_088.ChkLst_QuaVerYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerYesColumn), value, Me.dt750_088.ChkLst_QuaVerYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerNoColumn), Me.dt750_088.ChkLst_QuaVerNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerNoColumn), value, Me.dt750_088.ChkLst_QuaVerNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_QuaVerUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_QuaVerUnNecColumn), Me.dt750_088.ChkLst_QuaVerUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_QuaVerUnNecColumn), value, Me.dt750_088.ChkLst_QuaVerUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740Yes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740YesColumn), Me.dt750_088.ChkLst_TraRH740YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740YesColumn), value, Me.dt750_088.ChkLst_TraRH740YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740No() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740NoColumn), Me.dt750_088.ChkLst_TraRH740NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740NoColumn), value, Me.dt750_088.ChkLst_TraRH740NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraRH740UnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_TraRH740UnNecColumn), Me.dt750_088.ChkLst_TraRH740UnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_TraRH740UnNecColumn), value, Me.dt750_088.ChkLst_TraRH740UnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtYesColumn), Me.dt750_088.ChkLst_StRipUtYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtYesColumn), value, Me.dt750_088.ChkLst_StRipUtYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtNoColumn), Me.dt750_088.ChkLst_StRipUtNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtNoColumn), value, Me.dt750_088.ChkLst_StRipUtNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_StRipUtUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_StRipUtUnNecColumn), Me.dt750_088.ChkLst_StRipUtUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_StRipUtUnNecColumn), value, Me.dt750_088.ChkLst_StRipUtUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelYesColumn), Me.dt750_088.ChkLst_ImpTelYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelYesColumn), value, Me.dt750_088.ChkLst_ImpTelYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelNoColumn), Me.dt750_088.ChkLst_ImpTelNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelNoColumn), value, Me.dt750_088.ChkLst_ImpTelNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTelUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTelUnNecColumn), Me.dt750_088.ChkLst_ImpTelUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTelUnNecColumn), value, Me.dt750_088.ChkLst_ImpTelUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_IYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_IYesColumn), Me.dt750_088.ChkLst_ImpTel_IYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_IYesColumn), value, Me.dt750_088.ChkLst_ImpTel_IYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_INo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_INoColumn), Me.dt750_088.ChkLst_ImpTel_INoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_INoColumn), value, Me.dt750_088.ChkLst_ImpTel_INoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpTel_IUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ImpTel_IUnNecColumn), Me.dt750_088.ChkLst_ImpTel_IUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_ImpTel_IUnNecColumn), value, Me.dt750_088.ChkLst_ImpTel_IUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettSalYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettSalYesColumn), Me.dt750_088.ChkLst_LettSalYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettSalYesColumn), value, Me.dt750_088.ChkLst_LettSalYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettSalNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettSalNoColumn), Me.dt750_088.ChkLst_LettSalNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettSalNoColumn), value, Me.dt750_088.ChkLst_LettSalNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettSalUnNec() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettSalUnNecColumn), Me.dt750_088.ChkLst_LettSalUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettSalUnNecColumn), value, Me.dt750_088.ChkLst_LettSalUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_LettAccYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LettAccYesColumn), Me.dt750_088.ChkLst_LettAccYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.ChkLst_LettAccYesColumn), value, Me.dt750_088.ChkLst_LettAccYesColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_Altro04Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04DexColumn)
                ChkLst_Altro04Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro04DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro04DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro04Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04YesColumn)
                ChkLst_Altro04Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro04YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro04YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro04No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04NoColumn)
                ChkLst_Altro04No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro04NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro04NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro04NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro04NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro05Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05CodColumn)
                ChkLst_Altro05Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro05CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro05CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro05Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05DexColumn)
                ChkLst_Altro05Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro05DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro05DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro05Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05YesColumn)
                ChkLst_Altro05Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro05YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro05YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro05No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05NoColumn)
                ChkLst_Altro05No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro05NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro05NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro05NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro05NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro06Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06CodColumn)
                ChkLst_Altro06Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro06CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro06CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro06Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06DexColumn)
                ChkLst_Altro06Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro06DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro06DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro06Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06YesColumn)
                ChkLst_Altro06Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro06YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro06YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro06No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06NoColumn)
                ChkLst_Altro06No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro06NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro06NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro06NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro06NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro07Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07CodColumn)
                ChkLst_Altro07Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro07CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro07CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro07Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07DexColumn)
                ChkLst_Altro07Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro07DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro07DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro07Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07YesColumn)
                ChkLst_Altro07Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro07YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro07YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro07No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07NoColumn)
                ChkLst_Altro07No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro07NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro07NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro07NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro07NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro08Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08CodColumn)
                ChkLst_Altro08Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro08CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro08CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro08Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08DexColumn)
                ChkLst_Altro08Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro08DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro08DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro08Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08YesColumn)
                ChkLst_Altro08Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro08YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro08YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro08No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08NoColumn)
                ChkLst_Altro08No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro08NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro08NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro08NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro08NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro09Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09CodColumn)
                ChkLst_Altro09Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro09CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro09CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro09Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09DexColumn)
                ChkLst_Altro09Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro09DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro09DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro09Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09YesColumn)
                ChkLst_Altro09Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro09YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro09YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro09No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09NoColumn)
                ChkLst_Altro09No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro09NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro09NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro09NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro09NoColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro10Cod() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10CodColumn)
                ChkLst_Altro10Cod = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro10CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10CodColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10CodColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro10CodColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10CodColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro10Dex() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10DexColumn)
                ChkLst_Altro10Dex = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro10DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10DexColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10DexColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro10DexColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10DexColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro10Yes() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10YesColumn)
                ChkLst_Altro10Yes = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro10YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10YesColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10YesColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro10YesColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10YesColumn) = x
            End Set
        End Property
        
        Public Property ChkLst_Altro10No() As String
            Get
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10NoColumn)
                ChkLst_Altro10No = Me.GetFieldString(x, Me.dt750_088.ChkLst_Altro10NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10NoColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.ChkLst_Altro10NoColumn)
                Me.SetField(x, value, Me.dt750_088.ChkLst_Altro10NoColumn.ColumnName)
                Me(Me.dt750_088.ChkLst_Altro10NoColumn) = x
            End Set
        End Property
        
        Public Property ProvConv() As Short
            Get
                Dim x As Object = Me(Me.dt750_088.ProvConvColumn)
                ProvConv = Me.GetFieldShort(x, Me.dt750_088.ProvConvColumn.ColumnName)
                Me(Me.dt750_088.ProvConvColumn) = x
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ProvConv del" &
                            "la tabella 750_088",value.ToString()))
                    Return
                End If
                Dim x As Object = Me(Me.dt750_088.ProvConvColumn)
                Me.SetField(x, value, Me.dt750_088.ProvConvColumn.ColumnName)
                Me(Me.dt750_088.ProvConvColumn) = x
            End Set
        End Property
        
        Public Property DatVarConv() As String
            Get
                Dim x As Object = Me(Me.dt750_088.DatVarConvColumn)
                DatVarConv = Me.GetFieldString(x, Me.dt750_088.DatVarConvColumn.ColumnName)
                Me(Me.dt750_088.DatVarConvColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.DatVarConvColumn)
                Me.SetField(x, value, Me.dt750_088.DatVarConvColumn.ColumnName)
                Me(Me.dt750_088.DatVarConvColumn) = x
            End Set
        End Property
        
        Public Property OraVarConv() As String
            Get
                Dim x As Object = Me(Me.dt750_088.OraVarConvColumn)
                OraVarConv = Me.GetFieldString(x, Me.dt750_088.OraVarConvColumn.ColumnName)
                Me(Me.dt750_088.OraVarConvColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.OraVarConvColumn)
                Me.SetField(x, value, Me.dt750_088.OraVarConvColumn.ColumnName)
                Me(Me.dt750_088.OraVarConvColumn) = x
            End Set
        End Property
        
        Public Property DatVarOmn() As String
            Get
                Dim x As Object = Me(Me.dt750_088.DatVarOmnColumn)
                DatVarOmn = Me.GetFieldString(x, Me.dt750_088.DatVarOmnColumn.ColumnName)
                Me(Me.dt750_088.DatVarOmnColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.DatVarOmnColumn)
                Me.SetField(x, value, Me.dt750_088.DatVarOmnColumn.ColumnName)
                Me(Me.dt750_088.DatVarOmnColumn) = x
            End Set
        End Property
        
        Public Property OraVarOmn() As String
            Get
                Dim x As Object = Me(Me.dt750_088.OraVarOmnColumn)
                OraVarOmn = Me.GetFieldString(x, Me.dt750_088.OraVarOmnColumn.ColumnName)
                Me(Me.dt750_088.OraVarOmnColumn) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.OraVarOmnColumn)
                Me.SetField(x, value, Me.dt750_088.OraVarOmnColumn.ColumnName)
                Me(Me.dt750_088.OraVarOmnColumn) = x
            End Set
        End Property
        
        Public Property Var_DataF24() As String
            Get
                Dim x As Object = Me(Me.dt750_088.Var_DataF24Column)
                Var_DataF24 = Me.GetFieldString(x, Me.dt750_088.Var_DataF24Column.ColumnName)
                Me(Me.dt750_088.Var_DataF24Column) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.Var_DataF24Column)
                Me.SetField(x, value, Me.dt750_088.Var_DataF24Column.ColumnName)
                Me(Me.dt750_088.Var_DataF24Column) = x
            End Set
        End Property
        
        Public Property Var_OraF24() As String
            Get
                Dim x As Object = Me(Me.dt750_088.Var_OraF24Column)
                Var_OraF24 = Me.GetFieldString(x, Me.dt750_088.Var_OraF24Column.ColumnName)
                Me(Me.dt750_088.Var_OraF24Column) = x
            End Get
            Set
                Dim x As Object = Me(Me.dt750_088.Var_OraF24Column)
                Me.SetField(x, value, Me.dt750_088.Var_OraF24Column.ColumnName)
                Me(Me.dt750_088.Var_OraF24Column) = x
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property StatoMessaggiRE() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiREColumn), Me.dt750_088.StatoMessaggiREColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiREColumn), value, Me.dt750_088.StatoMessaggiREColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRF() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRFColumn), Me.dt750_088.StatoMessaggiRFColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRFColumn), value, Me.dt750_088.StatoMessaggiRFColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRG() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRGColumn), Me.dt750_088.StatoMessaggiRGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRGColumn), value, Me.dt750_088.StatoMessaggiRGColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRJ() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRJColumn), Me.dt750_088.StatoMessaggiRJColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRJColumn), value, Me.dt750_088.StatoMessaggiRJColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRU() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRUColumn), Me.dt750_088.StatoMessaggiRUColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRUColumn), value, Me.dt750_088.StatoMessaggiRUColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRQ() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRQColumn), Me.dt750_088.StatoMessaggiRQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRQColumn), value, Me.dt750_088.StatoMessaggiRQColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRA() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRAColumn), Me.dt750_088.StatoMessaggiRAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRAColumn), value, Me.dt750_088.StatoMessaggiRAColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRB() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRBColumn), Me.dt750_088.StatoMessaggiRBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRBColumn), value, Me.dt750_088.StatoMessaggiRBColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRD() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRDColumn), Me.dt750_088.StatoMessaggiRDColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRDColumn), value, Me.dt750_088.StatoMessaggiRDColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRT() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRTColumn), Me.dt750_088.StatoMessaggiRTColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRTColumn), value, Me.dt750_088.StatoMessaggiRTColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiFC() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiFCColumn), Me.dt750_088.StatoMessaggiFCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiFCColumn), value, Me.dt750_088.StatoMessaggiFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiDI() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiDIColumn), Me.dt750_088.StatoMessaggiDIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiDIColumn), value, Me.dt750_088.StatoMessaggiDIColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiEC() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiECColumn), Me.dt750_088.StatoMessaggiECColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiECColumn), value, Me.dt750_088.StatoMessaggiECColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRX() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRXColumn), Me.dt750_088.StatoMessaggiRXColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRXColumn), value, Me.dt750_088.StatoMessaggiRXColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiACC() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiACCColumn), Me.dt750_088.StatoMessaggiACCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiACCColumn), value, Me.dt750_088.StatoMessaggiACCColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiDIRCAM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiDIRCAMColumn), Me.dt750_088.StatoMessaggiDIRCAMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiDIRCAMColumn), value, Me.dt750_088.StatoMessaggiDIRCAMColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRH() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRHColumn), Me.dt750_088.StatoMessaggiRHColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRHColumn), value, Me.dt750_088.StatoMessaggiRHColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiIP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiIPColumn), Me.dt750_088.StatoMessaggiIPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiIPColumn), value, Me.dt750_088.StatoMessaggiIPColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRPColumn), Me.dt750_088.StatoMessaggiRPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRPColumn), value, Me.dt750_088.StatoMessaggiRPColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRV() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRVColumn), Me.dt750_088.StatoMessaggiRVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRVColumn), value, Me.dt750_088.StatoMessaggiRVColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRV2() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRV2Column), Me.dt750_088.StatoMessaggiRV2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRV2Column), value, Me.dt750_088.StatoMessaggiRV2Column.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiTR() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiTRColumn), Me.dt750_088.StatoMessaggiTRColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiTRColumn), value, Me.dt750_088.StatoMessaggiTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRL() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRLColumn), Me.dt750_088.StatoMessaggiRLColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRLColumn), value, Me.dt750_088.StatoMessaggiRLColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRMColumn), Me.dt750_088.StatoMessaggiRMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRMColumn), value, Me.dt750_088.StatoMessaggiRMColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRW() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRWColumn), Me.dt750_088.StatoMessaggiRWColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRWColumn), value, Me.dt750_088.StatoMessaggiRWColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiROII() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiROIIColumn), Me.dt750_088.StatoMessaggiROIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiROIIColumn), value, Me.dt750_088.StatoMessaggiROIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiRS() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiRSColumn), Me.dt750_088.StatoMessaggiRSColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiRSColumn), value, Me.dt750_088.StatoMessaggiRSColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoMessaggiOP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiOPColumn), Me.dt750_088.StatoMessaggiOPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.StatoMessaggiOPColumn), value, Me.dt750_088.StatoMessaggiOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEsoneroVC_IRAP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.FlagEsoneroVC_IRAPColumn), Me.dt750_088.FlagEsoneroVC_IRAPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.FlagEsoneroVC_IRAPColumn), value, Me.dt750_088.FlagEsoneroVC_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property EsoneroVC_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.EsoneroVC_IRAPColumn), Me.dt750_088.EsoneroVC_IRAPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.EsoneroVC_IRAPColumn), value, Me.dt750_088.EsoneroVC_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarImpCaFi() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarImpCaFiColumn), Me.dt750_088.DatVarImpCaFiColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.DatVarImpCaFiColumn), value, Me.dt750_088.DatVarImpCaFiColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarImpCaFi() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarImpCaFiColumn), Me.dt750_088.OraVarImpCaFiColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.OraVarImpCaFiColumn), value, Me.dt750_088.OraVarImpCaFiColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpCaFiYes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiYesColumn), Me.dt750_088.ChkLst_ImpCaFiYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiYesColumn), value, Me.dt750_088.ChkLst_ImpCaFiYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpCaFiNo() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiNoColumn), Me.dt750_088.ChkLst_ImpCaFiNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiNoColumn), value, Me.dt750_088.ChkLst_ImpCaFiNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ImpCaFiUnNec() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpCaFiUnNecColumn), Me.dt750_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpCaFiUnNecColumn), value, Me.dt750_088.ChkLst_ImpCaFiUnNecColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
