Option Explicit On
Option Strict Off

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports Microsoft.VisualBasic

Partial Public Class ds750_088
    Inherits DataSetBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_088DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each field starts as Nothing and stays Nothing until it is assigned. Because the fields
        ''' are Private, only code inside this class can assign them, including any of bridator other
        ''' Partial declarations; reading a field before that gives a null reference. The order of
        ''' these declarations has no effect on column order in the table, because a DataColumn's
        ''' ordinal comes from the order it is added to the Columns collection. Renaming a field
        ''' also leaves the column's ColumnName unchanged, since that name belongs to the DataColumn
        ''' object and not to the variable holding it. The DebuggerStepThrough attribute on this
        ''' class makes the debugger step over bridator members instead of into them.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcPronSta As DataColumn
        Private dcForzatura As DataColumn
        Private dcCompIva As DataColumn
        Private dcCompVO As DataColumn
        Private dcCompRedd As DataColumn
        Private dcCalcISA As DataColumn
        Private dcISA As DataColumn
        Private dcRettPrimaPres As DataColumn
        Private dcDatPresDich As DataColumn
        Private dcRettPrimaPresIRAP As DataColumn
        Private dcDatPresDich_IRAP As DataColumn
        Private dcBarISARH As DataColumn
        Private dcIntErroriCont As DataColumn
        Private dcIntErroriContIRAP As DataColumn
        Private dcRichAC As DataColumn
        Private dcRichFC As DataColumn
        Private dcRichOP As DataColumn
        Private dcRichA As DataColumn
        Private dcRichB As DataColumn
        Private dcRichD As DataColumn
        Private dcRichE As DataColumn
        Private dcRichF As DataColumn
        Private dcRichG As DataColumn
        Private dcRichTR As DataColumn
        Private dcRichH As DataColumn
        Private dcRichIrap As DataColumn
        Private dcRichJ As DataColumn
        Private dcRichO_I As DataColumn
        Private dcRichO_II As DataColumn
        Private dcRichO_II_2 As DataColumn
        Private dcRichO_II_3 As DataColumn
        Private dcRichL As DataColumn
        Private dcRichM As DataColumn
        Private dcRichN As DataColumn
        Private dcRichS As DataColumn
        Private dcRichP As DataColumn
        Private dcRichQ As DataColumn
        Private dcRichT As DataColumn
        Private dcRichU As DataColumn
        Private dcRichV As DataColumn
        Private dcRichV_2 As DataColumn
        Private dcRichW As DataColumn
        Private dcRichX As DataColumn
        Private dcRichDI As DataColumn
        Private dcRichVO As DataColumn
        Private dcRichComp As DataColumn
        Private dcRichAcconti As DataColumn
        Private dcRichSocNoOp As DataColumn
        Private dcCompAC As DataColumn
        Private dcCompFC As DataColumn
        Private dcCompOP As DataColumn
        Private dcCompA As DataColumn
        Private dcCompB As DataColumn
        Private dcCompD As DataColumn
        Private dcCompE As DataColumn
        Private dcCompF As DataColumn
        Private dcCompG As DataColumn
        Private dcCompTR As DataColumn
        Private dcCompH As DataColumn
        Private dcCompIrap As DataColumn
        Private dcCompJ As DataColumn
        Private dcCompO_I As DataColumn
        Private dcCompO_II As DataColumn
        Private dcCompO_II_2 As DataColumn
        Private dcCompO_II_3 As DataColumn
        Private dcCompL As DataColumn
        Private dcCompM As DataColumn
        Private dcCompN As DataColumn
        Private dcCompS As DataColumn
        Private dcCompP As DataColumn
        Private dcCompQ As DataColumn
        Private dcCompT As DataColumn
        Private dcCompU As DataColumn
        Private dcCompV As DataColumn
        Private dcCompV_2 As DataColumn
        Private dcCompW As DataColumn
        Private dcCompX As DataColumn
        Private dcCompDI As DataColumn
        Private dcComp_VO As DataColumn
        Private dcCompComp As DataColumn
        Private dcCompAcconti As DataColumn
        Private dcCompSocNoOp As DataColumn
        Private dcCompEC As DataColumn
        Private dcOld_CompAC As DataColumn
        Private dcOld_CompFC As DataColumn
        Private dcOld_CompOP As DataColumn
        Private dcOld_CompA As DataColumn
        Private dcOld_CompB As DataColumn
        Private dcOld_CompD As DataColumn
        Private dcOld_CompE As DataColumn
        Private dcOld_CompF As DataColumn
        Private dcOld_CompG As DataColumn
        Private dcOld_CompH As DataColumn
        Private dcOld_CompIrap As DataColumn
        Private dcOld_CompJ As DataColumn
        Private dcOld_CompK As DataColumn
        Private dcOld_CompL As DataColumn
        Private dcOld_CompM As DataColumn
        Private dcOld_CompN As DataColumn
        Private dcOld_CompO As DataColumn
        Private dcOld_CompP As DataColumn
        Private dcOld_CompQ As DataColumn
        Private dcOld_CompT As DataColumn
        Private dcOld_CompU As DataColumn
        Private dcOld_CompV As DataColumn
        Private dcOld_CompV_2 As DataColumn
        Private dcOld_CompW As DataColumn
        Private dcOld_CompX As DataColumn
        Private dcOld_CompS As DataColumn
        Private dcOld_CompComp As DataColumn
        Private dcOld_CompEC As DataColumn
        Private dcOld_CompSocNoOp As DataColumn
        Private dcCompA_F As DataColumn
        Private dcCompB_F As DataColumn
        Private dcCompD_F As DataColumn
        Private dcCompE_F As DataColumn
        Private dcCompF_F As DataColumn
        Private dcCompFC_F As DataColumn
        Private dcCompOP_F As DataColumn
        Private dcCompG_F As DataColumn
        Private dcCompTR_F As DataColumn
        Private dcCompH_F As DataColumn
        Private dcCompJ_F As DataColumn
        Private dcCompL_F As DataColumn
        Private dcCompM_F As DataColumn
        Private dcCompN_F As DataColumn
        Private dcCompO_F As DataColumn
        Private dcCompP_F As DataColumn
        Private dcCompQ_F As DataColumn
        Private dcCompS_F As DataColumn
        Private dcCompT_F As DataColumn
        Private dcCompU_F As DataColumn
        Private dcCompV_F As DataColumn
        Private dcCompX_F As DataColumn
        Private dcCompDI_F As DataColumn
        Private dcSituazPart As DataColumn
        Private dcNumIntSTS As DataColumn
        Private dcTipoStampa As DataColumn
        Private dcDisplaySt As DataColumn
        Private dcM750Impegno As DataColumn
        Private dcM750Impegno_IRAP As DataColumn
        Private dcNumBase As DataColumn
        Private dcNumA As DataColumn
        Private dcNumB As DataColumn
        Private dcNumD As DataColumn
        Private dcNumE As DataColumn
        Private dcNumF As DataColumn
        Private dcNumG As DataColumn
        Private dcNumTR As DataColumn
        Private dcNumH As DataColumn
        Private dcNumHSezI As DataColumn
        Private dcNumJ As DataColumn
        Private dcNumJSezI As DataColumn
        Private dcNumL As DataColumn
        Private dcNumL1 As DataColumn
        Private dcNumL2 As DataColumn
        Private dcNumM As DataColumn
        Private dcNumMSezI As DataColumn
        Private dcNumMSezII As DataColumn
        Private dcNumMSezIII As DataColumn
        Private dcNumMSezIV As DataColumn
        Private dcNumMSezV As DataColumn
        Private dcNumMSezVII As DataColumn
        Private dcNumO As DataColumn
        Private dcNumOSezI As DataColumn
        Private dcNumOSezII As DataColumn
        Private dcNumP As DataColumn
        Private dcNumQ As DataColumn
        Private dcNumQSezIII As DataColumn
        Private dcNumQSezVIB As DataColumn
        Private dcNumQSezXIX As DataColumn
        Private dcNumS As DataColumn
        Private dcNumS_F As DataColumn
        Private dcNumS_G As DataColumn
        Private dcNumS_N As DataColumn
        Private dcNumS_RighiS41 As DataColumn
        Private dcFiller01 As DataColumn
        Private dcNumS_RighiRAI As DataColumn
        Private dcNumS_RighiS401 As DataColumn
        Private dcNumS_RighiS402 As DataColumn
        Private dcNumT As DataColumn
        Private dcNumTSezIII As DataColumn
        Private dcNumTSezPart As DataColumn
        Private dcNumTSezVIII As DataColumn
        Private dcNumU As DataColumn
        Private dcNumUSezI As DataColumn
        Private dcNumUSezIIIA As DataColumn
        Private dcNumUSezIIIB As DataColumn
        Private dcNumUSezIIIC_3 As DataColumn
        Private dcNumUSezIIIC_4 As DataColumn
        Private dcNumUSezIIIC_5 As DataColumn
        Private dcNumV As DataColumn
        Private dcNumVSezI As DataColumn
        Private dcNumVSezII As DataColumn
        Private dcNumW_I As DataColumn
        Private dcNumW As DataColumn
        Private dcNumAC As DataColumn
        Private dcNumFC As DataColumn
        Private dcNumOP As DataColumn
        Private dcNumDI As DataColumn
        Private dcLasBase As DataColumn
        Private dcLasA As DataColumn
        Private dcLasB As DataColumn
        Private dcLasD As DataColumn
        Private dcLasE As DataColumn
        Private dcLasF As DataColumn
        Private dcLasG As DataColumn
        Private dcLasTR As DataColumn
        Private dcLasH As DataColumn
        Private dcLasJ As DataColumn
        Private dcLasK As DataColumn
        Private dcLasL As DataColumn
        Private dcLasM As DataColumn
        Private dcLasN As DataColumn
        Private dcLasO As DataColumn
        Private dcLasP As DataColumn
        Private dcLasQ As DataColumn
        Private dcLasS As DataColumn
        Private dcLasT As DataColumn
        Private dcLasU As DataColumn
        Private dcLasV As DataColumn
        Private dcLasW As DataColumn
        Private dcLasX As DataColumn
        Private dcLasDI As DataColumn
        Private dcLasVO As DataColumn
        Private dcLasAC As DataColumn
        Private dcLasFC As DataColumn
        Private dcLasOP As DataColumn
        Private dcVistoConf As DataColumn
        Private dcEsoneroVistoConf As DataColumn
        Private dcDatPresenta As DataColumn
        Private dcNumProtTel1 As DataColumn
        Private dcNumProtTel2 As DataColumn
        Private dcTipoPres As DataColumn
        Private dcCerTrib As DataColumn
        Private dcScritContab As DataColumn
        Private dcInvioAvviso As DataColumn
        Private dcRicezAvviso As DataColumn
        Private dcAnnotazioni As DataColumn
        Private dcVistoConf_IRAP As DataColumn
        Private dcDatPresenta_IRAP As DataColumn
        Private dcNumProtTel1_IRAP As DataColumn
        Private dcNumProtTel2_IRAP As DataColumn
        Private dcTipoPres_IRAP As DataColumn
        Private dcInvioAvviso_IRAP As DataColumn
        Private dcRicezAvviso_IRAP As DataColumn
        Private dcInvioAltreCom_IRAP As DataColumn
        Private dcRicezAltreCom_IRAP As DataColumn
        Private dcScartata_IRAP As DataColumn
        Private dcVar_Data As DataColumn
        Private dcVar_Ora As DataColumn
        Private dcVar_SiglaOp As DataColumn
        Private dcVar_Data_Studi As DataColumn
        Private dcVar_Ora_Studi As DataColumn
        Private dcVar_SiglaOp_Studi As DataColumn
        Private dcVar_Data_Red As DataColumn
        Private dcVar_Ora_Red As DataColumn
        Private dcVar_SiglaOp_Red As DataColumn
        Private dcDatCtrl As DataColumn
        Private dcOraCtrl As DataColumn
        Private dcSiglaOpCtrl As DataColumn
        Private dcData_Sta As DataColumn
        Private dcOra_Sta As DataColumn
        Private dcSiglaOp_Sta As DataColumn
        Private dcDatVarForn As DataColumn
        Private dcOraVarForn As DataColumn
        Private dcSiglaOp_Sca As DataColumn
        Private dcVar_Data_Irap As DataColumn
        Private dcVar_Ora_Irap As DataColumn
        Private dcVar_SiglaOp_Irap As DataColumn
        Private dcDatCtrl_Irap As DataColumn
        Private dcOraCtrl_Irap As DataColumn
        Private dcSiglaOpCtrl_Irap As DataColumn
        Private dcData_Sta_Irap As DataColumn
        Private dcOra_Sta_Irap As DataColumn
        Private dcSiglaOp_Sta_Irap As DataColumn
        Private dcDatVarForn_Irap As DataColumn
        Private dcOraVarForn_Irap As DataColumn
        Private dcSiglaOp_Sca_Irap As DataColumn
        Private dcCompTer As DataColumn
        Private dcCompFab As DataColumn
        Private dcMessaggi As DataColumn
        Private dcEseguiMes As DataColumn
        Private dcGestF24 As DataColumn
        Private dcDaCalcolare As DataColumn
        Private dcNumS_F_CFC As DataColumn
        Private dcNumS_G_CFC As DataColumn
        Private dcNumIns_Ter As DataColumn
        Private dcNumIns_Fab As DataColumn
        Private dcNumIns_RO_I As DataColumn
        Private dcNumIns_RO_II As DataColumn
        Private dcNumIns_RP As DataColumn
        Private dcNumIns_RV_I As DataColumn
        Private dcNumIns_RW As DataColumn
        Private dcDicErrRedditi As DataColumn
        Private dcDicErrStudi As DataColumn
        Private dcDatVarRERFRG As DataColumn
        Private dcOraVarRERFRG As DataColumn
        Private dcDatVarGer As DataColumn
        Private dcOraVarGer As DataColumn
        Private dcLasStaUni As DataColumn
        Private dcRicalcola750 As DataColumn
        Private dcForzatura_Irap As DataColumn
        Private dcSituazPart_IRAP As DataColumn
        Private dcCompIP_F As DataColumn
        Private dcCompIR_F As DataColumn
        Private dcCompIS_F As DataColumn
        Private dcLasIrapBase As DataColumn
        Private dcLasIrapIP As DataColumn
        Private dcLasIrapIR As DataColumn
        Private dcLasIrapIS As DataColumn
        Private dcNum_Irap As DataColumn
        Private dcNum_Irap_SezV As DataColumn
        Private dcNum_IrapIR As DataColumn
        Private dcNum_IrapIS As DataColumn
        Private dcBlackOut As DataColumn
        Private dcDatVarF24 As DataColumn
        Private dcOraVarF24 As DataColumn
        Private dcChkLst_LettYes As DataColumn
        Private dcChkLst_LettNo As DataColumn
        Private dcChkLst_LettUnNec As DataColumn
        Private dcChkLst_DocYes As DataColumn
        Private dcChkLst_DocNo As DataColumn
        Private dcChkLst_DocUnNec As DataColumn
        Private dcChkLst_ConvYes As DataColumn
        Private dcChkLst_ConvNo As DataColumn
        Private dcChkLst_ConvUnNec As DataColumn
        Private dcChkLst_AnagYes As DataColumn
        Private dcChkLst_AnagNo As DataColumn
        Private dcChkLst_AnagUnNec As DataColumn
        Private dcChkLst_RappYes As DataColumn
        Private dcChkLst_RappNo As DataColumn
        Private dcChkLst_RappUnNec As DataColumn
        Private dcChkLst_AmmYes As DataColumn
        Private dcChkLst_AmmNo As DataColumn
        Private dcChkLst_AmmUnNec As DataColumn
        Private dcChkLst_SociYes As DataColumn
        Private dcChkLst_SociNo As DataColumn
        Private dcChkLst_SociUnNec As DataColumn
        Private dcChkLst_PartYes As DataColumn
        Private dcChkLst_PartNo As DataColumn
        Private dcChkLst_PartUnNec As DataColumn
        Private dcChkLst_TraDaF24Yes As DataColumn
        Private dcChkLst_TraDaF24No As DataColumn
        Private dcChkLst_TraDaF24UnNec As DataColumn
        Private dcChkLst_GetImmoYes As DataColumn
        Private dcChkLst_GetImmoNo As DataColumn
        Private dcChkLst_GetImmoUnNec As DataColumn
        Private dcChkLst_TraIvaYes As DataColumn
        Private dcChkLst_TraIvaNo As DataColumn
        Private dcChkLst_TraIvaUnNec As DataColumn
        Private dcChkLst_TraImpYes As DataColumn
        Private dcChkLst_TraImpNo As DataColumn
        Private dcChkLst_TraImpUnNec As DataColumn
        Private dcChkLst_TraBilYes As DataColumn
        Private dcChkLst_TraBilNo As DataColumn
        Private dcChkLst_TraBilUnNec As DataColumn
        Private dcChkLst_TraContYes As DataColumn
        Private dcChkLst_TraContNo As DataColumn
        Private dcChkLst_TraContUnNec As DataColumn
        Private dcChkLst_PagheYes As DataColumn
        Private dcChkLst_PagheNo As DataColumn
        Private dcChkLst_PagheUnNec As DataColumn
        Private dcChkLst_QuaRFRGYes As DataColumn
        Private dcChkLst_QuaRFRGNo As DataColumn
        Private dcChkLst_QuaRFRGUnNec As DataColumn
        Private dcChkLst_ISAYes As DataColumn
        Private dcChkLst_ISANo As DataColumn
        Private dcChkLst_ISAUnNec As DataColumn
        Private dcChkLst_AnomYes As DataColumn
        Private dcChkLst_AnomNo As DataColumn
        Private dcChkLst_AnomUnNec As DataColumn
        Private dcChkLst_CompYes As DataColumn
        Private dcChkLst_CompNo As DataColumn
        Private dcChkLst_CompUnNec As DataColumn
        Private dcChkLst_TraInF24Yes As DataColumn
        Private dcChkLst_TraInF24No As DataColumn
        Private dcChkLst_TraInF24UnNec As DataColumn
        Private dcChkLst_QuaVerYes As DataColumn
        Private dcChkLst_QuaVerNo As DataColumn
        Private dcChkLst_QuaVerUnNec As DataColumn
        Private dcChkLst_TraRH740Yes As DataColumn
        Private dcChkLst_TraRH740No As DataColumn
        Private dcChkLst_TraRH740UnNec As DataColumn
        Private dcChkLst_StRipUtYes As DataColumn
        Private dcChkLst_StRipUtNo As DataColumn
        Private dcChkLst_StRipUtUnNec As DataColumn
        Private dcChkLst_ImpTelYes As DataColumn
        Private dcChkLst_ImpTelNo As DataColumn
        Private dcChkLst_ImpTelUnNec As DataColumn
        Private dcChkLst_ImpTel_IYes As DataColumn
        Private dcChkLst_ImpTel_INo As DataColumn
        Private dcChkLst_ImpTel_IUnNec As DataColumn
        Private dcChkLst_LettSalYes As DataColumn
        Private dcChkLst_LettSalNo As DataColumn
        Private dcChkLst_LettSalUnNec As DataColumn
        Private dcChkLst_LettAccYes As DataColumn
        Private dcChkLst_LettAccNo As DataColumn
        Private dcChkLst_LettAccUnNec As DataColumn
        Private dcChkLst_AbLasYes As DataColumn
        Private dcChkLst_AbLasNo As DataColumn
        Private dcChkLst_AbLasUnNec As DataColumn
        Private dcDatVarFornTmp As DataColumn
        Private dcOraVarFornTmp As DataColumn
        Private dcChkLst_FornTempYes As DataColumn
        Private dcChkLst_FornTempNo As DataColumn
        Private dcChkLst_FornTempUnNec As DataColumn
        Private dcDatVarFTmp_IRP As DataColumn
        Private dcOraVarFTmp_IRP As DataColumn
        Private dcChkLst_FTmp_IRPYes As DataColumn
        Private dcChkLst_FTmp_IRPNo As DataColumn
        Private dcChkLst_FTmp_IRPUnNec As DataColumn
        Private dcChkLst_FornYes As DataColumn
        Private dcChkLst_FornNo As DataColumn
        Private dcChkLst_FornUnNec As DataColumn
        Private dcChkLst_FornIRAPYes As DataColumn
        Private dcChkLst_FornIRAPNo As DataColumn
        Private dcChkLst_FornIRAPUnNec As DataColumn
        Private dcChkLst_Altro01Cod As DataColumn
        Private dcChkLst_Altro01Dex As DataColumn
        Private dcChkLst_Altro01Yes As DataColumn
        Private dcChkLst_Altro01No As DataColumn
        Private dcChkLst_Altro02Cod As DataColumn
        Private dcChkLst_Altro02Dex As DataColumn
        Private dcChkLst_Altro02Yes As DataColumn
        Private dcChkLst_Altro02No As DataColumn
        Private dcChkLst_Altro03Cod As DataColumn
        Private dcChkLst_Altro03Dex As DataColumn
        Private dcChkLst_Altro03Yes As DataColumn
        Private dcChkLst_Altro03No As DataColumn
        Private dcChkLst_Altro04Cod As DataColumn
        Private dcChkLst_Altro04Dex As DataColumn
        Private dcChkLst_Altro04Yes As DataColumn
        Private dcChkLst_Altro04No As DataColumn
        Private dcChkLst_Altro05Cod As DataColumn
        Private dcChkLst_Altro05Dex As DataColumn
        Private dcChkLst_Altro05Yes As DataColumn
        Private dcChkLst_Altro05No As DataColumn
        Private dcChkLst_Altro06Cod As DataColumn
        Private dcChkLst_Altro06Dex As DataColumn
        Private dcChkLst_Altro06Yes As DataColumn
        Private dcChkLst_Altro06No As DataColumn
        Private dcChkLst_Altro07Cod As DataColumn
        Private dcChkLst_Altro07Dex As DataColumn
        Private dcChkLst_Altro07Yes As DataColumn
        Private dcChkLst_Altro07No As DataColumn
        Private dcChkLst_Altro08Cod As DataColumn
        Private dcChkLst_Altro08Dex As DataColumn
        Private dcChkLst_Altro08Yes As DataColumn
        Private dcChkLst_Altro08No As DataColumn
        Private dcChkLst_Altro09Cod As DataColumn
        Private dcChkLst_Altro09Dex As DataColumn
        Private dcChkLst_Altro09Yes As DataColumn
        Private dcChkLst_Altro09No As DataColumn
        Private dcChkLst_Altro10Cod As DataColumn
        Private dcChkLst_Altro10Dex As DataColumn
        Private dcChkLst_Altro10Yes As DataColumn
        Private dcChkLst_Altro10No As DataColumn
        Private dcProvConv As DataColumn
        Private dcDatVarConv As DataColumn
        Private dcOraVarConv As DataColumn
        Private dcDatVarOmn As DataColumn
        Private dcOraVarOmn As DataColumn
        Private dcVar_DataF24 As DataColumn
        Private dcVar_OraF24 As DataColumn
        Private dcNoTrasfDaF24 As DataColumn
        Private dcTrasfDaF24Avvenuto As DataColumn
        Private dcDatVarTraIva As DataColumn
        Private dcOraVarTraIva As DataColumn
        Private dcVar_DataImp As DataColumn
        Private dcVar_OraImp As DataColumn
        Private dcVar_DataBil As DataColumn
        Private dcVar_OraBil As DataColumn
        Private dcVar_DataContab As DataColumn
        Private dcVar_OraContab As DataColumn
        Private dcDatVarPaghe As DataColumn
        Private dcOraVarPaghe As DataColumn
        Private dcDatVarTraRH740 As DataColumn
        Private dcOraVarTraRH740 As DataColumn
        Private dcPeriodoUtDal As DataColumn
        Private dcPeriodoUtAl As DataColumn
        Private dcConsideraVersato As DataColumn
        Private dcAssenzaStudiCompF As DataColumn
        Private dcAssenzaStudiCompG As DataColumn
        Private dcInvioAltreCom As DataColumn
        Private dcRicezAltreCom As DataColumn
        Private dcChkLst_TraImpCalc As DataColumn
        Private dcCodFisInt As DataColumn
        Private dcCognomeInt As DataColumn
        Private dcNomeInt As DataColumn
        Private dcFirmaInt As DataColumn
        Private dcTitoloInt As DataColumn
        Private dcCodFisInt_IRAP As DataColumn
        Private dcCognomeInt_IRAP As DataColumn
        Private dcNomeInt_IRAP As DataColumn
        Private dcFirmaInt_IRAP As DataColumn
        Private dcTitoloInt_IRAP As DataColumn
        Private dcNumS_StartUp As DataColumn
        Private dcNumS_ZFU As DataColumn
        Private dcNumS_ZES As DataColumn
        Private dcImpTelem As DataColumn
        Private dcDichStudiChiusa As DataColumn
        Private dcDichStudiAnamalia As DataColumn
        Private dcDichStudiStampata As DataColumn
        Private dcOld_CompTR As DataColumn
        Private dcCalcolo_FRedditi As DataColumn
        Private dcCalcolo_FIrap As DataColumn
        Private dcNumOPSezI As DataColumn
        Private dcStaSoloCol As DataColumn
        Private dcDicCompilata As DataColumn
        Private dcDicCompilata_Irap As DataColumn
        Private dcDatPresDichIntRed As DataColumn
        Private dcStabOrg As DataColumn
        Private dcNumModSocAgr As DataColumn
        Private dcNumIns_RH As DataColumn
        Private dcNumIns_RL As DataColumn
        Private dcNumIns_RMSezI As DataColumn
        Private dcNumIns_RMSezII As DataColumn
        Private dcNumIns_RMSezIII As DataColumn
        Private dcNumIns_RMSezIV As DataColumn
        Private dcNumIns_RMSezV As DataColumn
        Private dcNumIns_RMSezVI As DataColumn
        Private dcNumIns_RMSezVII As DataColumn
        Private dcNumX As DataColumn
        Private dcNumRighiXSezII As DataColumn
        Private dcNumRighiXSezIV As DataColumn
        Private dcInfedele As DataColumn
        Private dcInfedele_Irap As DataColumn
        Private dcCollegamentoStudi As DataColumn
        Private dcNumRighiRACont As DataColumn
        Private dcNumRighiRBCont As DataColumn
        Private dcStatoMessaggiRedd As DataColumn
        Private dcStatoMessaggiIrap As DataColumn
        Private dcRichDirCam As DataColumn
        Private dcCompDirCam As DataColumn
        Private dcOld_DirCam As DataColumn
        Private dcChkLst_LibriContYes As DataColumn
        Private dcChkLst_LibriContNo As DataColumn
        Private dcChkLst_LibroGiorYes As DataColumn
        Private dcChkLst_LibroGiorNo As DataColumn
        Private dcChkLst_RegBeniYes As DataColumn
        Private dcChkLst_RegBeniNo As DataColumn
        Private dcChkLst_LibroInveYes As DataColumn
        Private dcChkLst_LibroInveNo As DataColumn
        Private dcChkLst_ScritContYes As DataColumn
        Private dcChkLst_ScritContNo As DataColumn
        Private dcChkLst_RegScrittYes As DataColumn
        Private dcChkLst_RegScrittNo As DataColumn
        Private dcChkLst_DepBilYes As DataColumn
        Private dcChkLst_DepBilNo As DataColumn
        Private dcChkLst_UtileRFYes As DataColumn
        Private dcChkLst_UtileRFNo As DataColumn
        Private dcChkLst_RettFiscFYes As DataColumn
        Private dcChkLst_RettFiscFNo As DataColumn
        Private dcChkLst_RettFiscGYes As DataColumn
        Private dcChkLst_RettFiscGNo As DataColumn
        Private dcChkLst_CredEmergYes As DataColumn
        Private dcChkLst_CredEmergNo As DataColumn
        Private dcChkLst_CompAnnoYes As DataColumn
        Private dcChkLst_CompAnnoNo As DataColumn
        Private dcChkLst_ConF24SalYes As DataColumn
        Private dcChkLst_ConF24SalNo As DataColumn
        Private dcChkLst_ConF24AccYes As DataColumn
        Private dcChkLst_ConF24AccNo As DataColumn
        Private dcChkLst_RitenSubYes As DataColumn
        Private dcChkLst_RitenSubNo As DataColumn
        Private dcChkLst_CreImpIndYes As DataColumn
        Private dcChkLst_CreImpIndNo As DataColumn
        Private dcChkLst_PerdPregYes As DataColumn
        Private dcChkLst_PerdPregNo As DataColumn
        Private dcChkLst_UtiPerPreYes As DataColumn
        Private dcChkLst_UtiPerPreNo As DataColumn
        Private dcChkLst_ContrPosYes As DataColumn
        Private dcChkLst_ContrPosNo As DataColumn
        Private dcChkLst_VistoConYes As DataColumn
        Private dcChkLst_VistoConNo As DataColumn
        Private dcDatChkLst_Redd As DataColumn
        Private dcChkLstI_LibriContYes As DataColumn
        Private dcChkLstI_LibriContNo As DataColumn
        Private dcChkLstI_LibroGiorYes As DataColumn
        Private dcChkLstI_LibroGiorNo As DataColumn
        Private dcChkLstI_RegBeniYes As DataColumn
        Private dcChkLstI_RegBeniNo As DataColumn
        Private dcChkLstI_LibroInveYes As DataColumn
        Private dcChkLstI_LibroInveNo As DataColumn
        Private dcChkLstI_ScritContYes As DataColumn
        Private dcChkLstI_ScritContNo As DataColumn
        Private dcChkLstI_RegScrittYes As DataColumn
        Private dcChkLstI_RegScrittNo As DataColumn
        Private dcChkLstI_DepBilYes As DataColumn
        Private dcChkLstI_DepBilNo As DataColumn
        Private dcChkLstI_BilIrapYes As DataColumn
        Private dcChkLstI_BilIrapNo As DataColumn
        Private dcChkLstI_DedIrapYes As DataColumn
        Private dcChkLstI_DedIrapNo As DataColumn
        Private dcChkLstI_RettFiscIYes As DataColumn
        Private dcChkLstI_RettFiscINo As DataColumn
        Private dcChkLstI_CredEmergYes As DataColumn
        Private dcChkLstI_CredEmergNo As DataColumn
        Private dcChkLstI_CompAnnoYes As DataColumn
        Private dcChkLstI_CompAnnoNo As DataColumn
        Private dcChkLstI_ConF24SalYes As DataColumn
        Private dcChkLstI_ConF24SalNo As DataColumn
        Private dcChkLstI_ConF24AccYes As DataColumn
        Private dcChkLstI_ConF24AccNo As DataColumn
        Private dcChkLstI_ContrPosYes As DataColumn
        Private dcChkLstI_ContrPosNo As DataColumn
        Private dcChkLstI_VistoConYes As DataColumn
        Private dcChkLstI_VistoConNo As DataColumn
        Private dcDatChkLst_Irap As DataColumn
        Private dcNoStudiCompG As DataColumn
        Private dcNoStudiCompF As DataColumn
        Private dcOld_CompDI As DataColumn
        Private dcOld_CompVO As DataColumn
        Private dcProspVerifica As DataColumn
        Private dcLasRiep As DataColumn
        Private dcFromPCH4 As DataColumn
        Private dcPresTardiva As DataColumn
        Private dcPresTardiva_Irap As DataColumn
        Private dcDatVarRXdaF24 As DataColumn
        Private dcOraVarRXdaF24 As DataColumn
        Private dcNumS_RighiS45 As DataColumn
        Private dcFlagEsoneroVistoConf As DataColumn
        Private dcStatoMessaggiIMP As DataColumn
        Private dcStatoMessaggiANA As DataColumn
        Private dcStatoMessaggiAC As DataColumn
        Private dcStatoMessaggiSOCNOOP As DataColumn
        Private dcStatoMessaggiRN As DataColumn
        Private dcStatoMessaggiRE As DataColumn
        Private dcStatoMessaggiRF As DataColumn
        Private dcStatoMessaggiRG As DataColumn
        Private dcStatoMessaggiRJ As DataColumn
        Private dcStatoMessaggiRU As DataColumn
        Private dcStatoMessaggiRQ As DataColumn
        Private dcStatoMessaggiRA As DataColumn
        Private dcStatoMessaggiRB As DataColumn
        Private dcStatoMessaggiRD As DataColumn
        Private dcStatoMessaggiRT As DataColumn
        Private dcStatoMessaggiFC As DataColumn
        Private dcStatoMessaggiDI As DataColumn
        Private dcStatoMessaggiEC As DataColumn
        Private dcStatoMessaggiRX As DataColumn
        Private dcStatoMessaggiACC As DataColumn
        Private dcStatoMessaggiDIRCAM As DataColumn
        Private dcStatoMessaggiRH As DataColumn
        Private dcStatoMessaggiIP As DataColumn
        Private dcStatoMessaggiRP As DataColumn
        Private dcStatoMessaggiRV As DataColumn
        Private dcStatoMessaggiRV2 As DataColumn
        Private dcStatoMessaggiTR As DataColumn
        Private dcStatoMessaggiRL As DataColumn
        Private dcStatoMessaggiRM As DataColumn
        Private dcStatoMessaggiRW As DataColumn
        Private dcStatoMessaggiROII As DataColumn
        Private dcStatoMessaggiRS As DataColumn
        Private dcStatoMessaggiOP As DataColumn
        Private dcFlagEsoneroVC_IRAP As DataColumn
        Private dcEsoneroVC_IRAP As DataColumn
        Private dcDatVarImpCaFi As DataColumn
        Private dcOraVarImpCaFi As DataColumn
        Private dcChkLst_ImpCaFiYes As DataColumn
        Private dcChkLst_ImpCaFiNo As DataColumn
        Private dcChkLst_ImpCaFiUnNec As DataColumn
        Private dcImpCasFiscEseguito As DataColumn
        Private dcCompIntCorr As DataColumn
        Private dcRichIntCorr As DataColumn
        Private dcStatoMessaggiINTCORR As DataColumn
        Private dcDatVarAccRidPrev As DataColumn
        Private dcOraVarAccRidPrev As DataColumn
        Private dcNumS_RighiS490 As DataColumn
        Private dcNumS_PatentBox As DataColumn
        Private dcPresVistoSuperBonus As DataColumn
        Private dcDataAcc As DataColumn
        Private dcDataAcc_IRAP As DataColumn
        Private dcDatVarImpPDS As DataColumn
        Private dcOraVarImpPDS As DataColumn
        Private dcChkLst_ImpPDSYes As DataColumn
        Private dcChkLst_ImpPDSNo As DataColumn
        Private dcChkLst_ImpPDSUnNec As DataColumn
        Private dcImpPDSEseguito As DataColumn
        Private dcNumS_RighiS45c15 As DataColumn
        Private dcStatoArchModRedd As DataColumn
        Private dcStatoArchImpRedd As DataColumn
        Private dcStatoArchProsp As DataColumn
        Private dcDatVarArch As DataColumn
        Private dcOraVarArch As DataColumn
        Private dcSiglaOpArch As DataColumn
        Private dcPubblica As DataColumn
        Private dcNotifica As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
    End Class

End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds every column of _750_088DataTable. Columns are added in the order written, so
        ''' each column's ordinal equals bridator position here: FLAG is 0, DatVar 1, OraVar 2, FlagEdit
        ''' 3, ChiavePadre 4, ChiaveCustom 5. Anything that reads by index depends on this order,
        ''' and inserting a column in the middle shifts every later ordinal by one. No column gets a
        ''' DefaultValue, so a fresh row from NewRow holds DBNull everywhere except Sys_Identity.
        ''' Each column is stored rather than computed, because the expression argument is Nothing.
        ''' Each is written by WriteXml as a child element, because of MappingType.Element, and a
        ''' column holding DBNull produces no element at all. Running this method a second time on
        ''' the same table would add columns with names already present and throw
        ''' DuplicateNameException.
        ''' </summary>
        Private Sub InitClass()
            ' FLAG and every other column given MaxLength 1 accept at most one character.
            ' Assigning a longer string to a row throws ArgumentException instead of truncating.
            ' An empty string and DBNull are different values here, so a test for "not set" has to
            ' treat both.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)
            ' DatVar is limited to 6 characters and OraVar, next, to 4. These limits are shorter
            ' than the 8 and 6 used by the other date and time pairs in this table, so a value
            ' copied into them from those pairs must first fit the smaller limit.
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)
            ' FlagEdit is a separate one-character column from FLAG at ordinal 0. The table keeps
            ' no relation between the two.
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)
            ' ChiavePadre is the first of the three key parts and holds at most 4 characters. A
            ' longer value is rejected when it is set on a row, so any padding or trimming must
            ' happen before assignment.
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry in ExtendedProperties is plain metadata that DataTable itself never
            ' reads. It neither makes ChiavePadre a key nor forbids DBNull; that behaviour comes
            ' only from the UniqueConstraint at the end of this method. Adding "PK" a second time
            ' to the same column throws ArgumentException.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)
            ' ChiaveCustom is the second key part and holds at most 3 characters. Together with
            ' ChiavePadre's 4 and Sys_NumArc's 3, a full key is at most 10 characters spread over
            ' three columns.
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            ' ChiaveCustom carries the same "PK" marker as ChiavePadre. Only code that inspects
            ' ExtendedProperties sees it; the DataTable treats the column as a key only because of
            ' the constraint below.
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)
            ' PronSta is a one-character text column. Bridator values are compared as strings, so "1"
            ' and "01" would be different values even if both were allowed; only one character
            ' fits here.
            dcPronSta = New DataColumn("PronSta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPronSta.MaxLength = 1
            Columns.Add(dcPronSta)
            ' Forzatura is Int16, so it can hold only -32,768 to 32,767. Under Option Strict Off
            ' an Integer assigned to it is narrowed at run time, and a value outside that range
            ' fails instead of wrapping around.
            dcForzatura = New DataColumn("Forzatura", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcForzatura)
            ' CompIva, CompVO and CompRedd are added before the key-independent Rich and Comp
            ' letter groups. Their ordinals (8, 9 and 10) sit between Forzatura and CalcISA.
            dcCompIva = New DataColumn("CompIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIva.MaxLength = 1
            Columns.Add(dcCompIva)
            dcCompVO = New DataColumn("CompVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompVO.MaxLength = 1
            Columns.Add(dcCompVO)
            dcCompRedd = New DataColumn("CompRedd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompRedd.MaxLength = 1
            Columns.Add(dcCompRedd)
            ' CalcISA is Int16, while ISA on the next line is one-character text. Code that copies
            ' between them needs an explicit conversion, and any numeric value placed in ISA must
            ' be a single character long.
            dcCalcISA = New DataColumn("CalcISA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcISA)
            dcISA = New DataColumn("ISA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcISA.MaxLength = 1
            Columns.Add(dcISA)
            ' RettPrimaPres and DatPresDich have IRAP-suffixed twins just below. The table keeps
            ' no link between a plain column and bridator twin, so writing one never changes the other.
            dcRettPrimaPres = New DataColumn("RettPrimaPres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRettPrimaPres.MaxLength = 1
            Columns.Add(dcRettPrimaPres)
            ' DatPresDich is text of at most 8 characters, not DateTime. DataView sorts and Select
            ' comparisons on it compare characters, so ordering matches time order only when every
            ' value uses the same fixed-width layout.
            dcDatPresDich = New DataColumn("DatPresDich", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresDich.MaxLength = 8
            Columns.Add(dcDatPresDich)
            dcRettPrimaPresIRAP = New DataColumn("RettPrimaPresIRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRettPrimaPresIRAP.MaxLength = 1
            Columns.Add(dcRettPrimaPresIRAP)
            ' DatPresDich_IRAP has the same 8-character text limit and the same character-based
            ' sorting as DatPresDich. Date arithmetic on either column needs parsing first.
            dcDatPresDich_IRAP = New DataColumn("DatPresDich_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresDich_IRAP.MaxLength = 8
            Columns.Add(dcDatPresDich_IRAP)
            ' BarISARH is a one-character flag. Bridator ordinal comes before the IntErroriCont pair,
            ' which index-based readers must take into account.
            dcBarISARH = New DataColumn("BarISARH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcBarISARH.MaxLength = 1
            Columns.Add(dcBarISARH)
            ' IntErroriCont and IntErroriContIRAP are separate one-character columns. Setting one
            ' leaves the other untouched.
            dcIntErroriCont = New DataColumn("IntErroriCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIntErroriCont.MaxLength = 1
            Columns.Add(dcIntErroriCont)
            dcIntErroriContIRAP = New DataColumn("IntErroriContIRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIntErroriContIRAP.MaxLength = 1
            Columns.Add(dcIntErroriContIRAP)
            ' Start of the Rich group: one-character columns whose suffixes (AC, FC, OP, A, B, D
            ' and so on) recur later in the Comp, Las and Num groups. The schema does not tie a
            ' Rich column to the column with the same suffix in another group.
            dcRichAC = New DataColumn("RichAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichAC.MaxLength = 1
            Columns.Add(dcRichAC)
            dcRichFC = New DataColumn("RichFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichFC.MaxLength = 1
            Columns.Add(dcRichFC)
            dcRichOP = New DataColumn("RichOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichOP.MaxLength = 1
            Columns.Add(dcRichOP)
            dcRichA = New DataColumn("RichA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichA.MaxLength = 1
            Columns.Add(dcRichA)
            dcRichB = New DataColumn("RichB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichB.MaxLength = 1
            Columns.Add(dcRichB)
            dcRichD = New DataColumn("RichD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichD.MaxLength = 1
            Columns.Add(dcRichD)
            dcRichE = New DataColumn("RichE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichE.MaxLength = 1
            Columns.Add(dcRichE)
            dcRichF = New DataColumn("RichF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichF.MaxLength = 1
            Columns.Add(dcRichF)
            dcRichG = New DataColumn("RichG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichG.MaxLength = 1
            Columns.Add(dcRichG)
            dcRichTR = New DataColumn("RichTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichTR.MaxLength = 1
            Columns.Add(dcRichTR)
            ' RichH sits between RichTR and RichIrap, so the Rich columns are not in alphabetical
            ' order. Code that walks them by ordinal sees this written order.
            dcRichH = New DataColumn("RichH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichH.MaxLength = 1
            Columns.Add(dcRichH)
            dcRichIrap = New DataColumn("RichIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichIrap.MaxLength = 1
            Columns.Add(dcRichIrap)
            dcRichJ = New DataColumn("RichJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichJ.MaxLength = 1
            Columns.Add(dcRichJ)
            ' RichO_I, RichO_II, RichO_II_2 and RichO_II_3 are four independent columns. The
            ' underscore suffixes are part of the names and must be written exactly.
            dcRichO_I = New DataColumn("RichO_I", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichO_I.MaxLength = 1
            Columns.Add(dcRichO_I)
            dcRichO_II = New DataColumn("RichO_II", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichO_II.MaxLength = 1
            Columns.Add(dcRichO_II)
            dcRichO_II_2 = New DataColumn("RichO_II_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichO_II_2.MaxLength = 1
            Columns.Add(dcRichO_II_2)
            dcRichO_II_3 = New DataColumn("RichO_II_3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichO_II_3.MaxLength = 1
            Columns.Add(dcRichO_II_3)
            dcRichL = New DataColumn("RichL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichL.MaxLength = 1
            Columns.Add(dcRichL)
            dcRichM = New DataColumn("RichM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichM.MaxLength = 1
            Columns.Add(dcRichM)
            dcRichN = New DataColumn("RichN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichN.MaxLength = 1
            Columns.Add(dcRichN)
            dcRichS = New DataColumn("RichS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichS.MaxLength = 1
            Columns.Add(dcRichS)
            dcRichP = New DataColumn("RichP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichP.MaxLength = 1
            Columns.Add(dcRichP)
            dcRichQ = New DataColumn("RichQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichQ.MaxLength = 1
            Columns.Add(dcRichQ)
            dcRichT = New DataColumn("RichT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichT.MaxLength = 1
            Columns.Add(dcRichT)
            dcRichU = New DataColumn("RichU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichU.MaxLength = 1
            Columns.Add(dcRichU)
            dcRichV = New DataColumn("RichV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichV.MaxLength = 1
            Columns.Add(dcRichV)
            ' RichV_2 is a separate column from RichV. Changing one does not affect the other.
            dcRichV_2 = New DataColumn("RichV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichV_2.MaxLength = 1
            Columns.Add(dcRichV_2)
            dcRichW = New DataColumn("RichW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichW.MaxLength = 1
            Columns.Add(dcRichW)
            dcRichX = New DataColumn("RichX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichX.MaxLength = 1
            Columns.Add(dcRichX)
            dcRichDI = New DataColumn("RichDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichDI.MaxLength = 1
            Columns.Add(dcRichDI)
            dcRichVO = New DataColumn("RichVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichVO.MaxLength = 1
            Columns.Add(dcRichVO)
            dcRichComp = New DataColumn("RichComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichComp.MaxLength = 1
            Columns.Add(dcRichComp)
            dcRichAcconti = New DataColumn("RichAcconti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichAcconti.MaxLength = 1
            Columns.Add(dcRichAcconti)
            ' RichSocNoOp is the last Rich column before the Comp letter group begins. Bridator ordinal
            ' marks the end of that block.
            dcRichSocNoOp = New DataColumn("RichSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichSocNoOp.MaxLength = 1
            Columns.Add(dcRichSocNoOp)
            ' Start of the Comp letter group. It mirrors most Rich suffixes but adds CompEC, which
            ' has no RichEC counterpart, and it spells bridator VO column Comp_VO.
            dcCompAC = New DataColumn("CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompAC.MaxLength = 1
            Columns.Add(dcCompAC)
            dcCompFC = New DataColumn("CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompFC.MaxLength = 1
            Columns.Add(dcCompFC)
            dcCompOP = New DataColumn("CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompOP.MaxLength = 1
            Columns.Add(dcCompOP)
            dcCompA = New DataColumn("CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompA.MaxLength = 1
            Columns.Add(dcCompA)
            dcCompB = New DataColumn("CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompB.MaxLength = 1
            Columns.Add(dcCompB)
            dcCompD = New DataColumn("CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompD.MaxLength = 1
            Columns.Add(dcCompD)
            dcCompE = New DataColumn("CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompE.MaxLength = 1
            Columns.Add(dcCompE)
            dcCompF = New DataColumn("CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompF.MaxLength = 1
            Columns.Add(dcCompF)
            dcCompG = New DataColumn("CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompG.MaxLength = 1
            Columns.Add(dcCompG)
            dcCompTR = New DataColumn("CompTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompTR.MaxLength = 1
            Columns.Add(dcCompTR)
            dcCompH = New DataColumn("CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompH.MaxLength = 1
            Columns.Add(dcCompH)
            ' CompIrap follows the same one-character rule as the other Comp columns. It is
            ' distinct from CompIP_F, CompIR_F and CompIS_F, which are added much later.
            dcCompIrap = New DataColumn("CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIrap.MaxLength = 1
            Columns.Add(dcCompIrap)
            dcCompJ = New DataColumn("CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompJ.MaxLength = 1
            Columns.Add(dcCompJ)
            dcCompO_I = New DataColumn("CompO_I", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_I.MaxLength = 1
            Columns.Add(dcCompO_I)
            dcCompO_II = New DataColumn("CompO_II", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_II.MaxLength = 1
            Columns.Add(dcCompO_II)
            dcCompO_II_2 = New DataColumn("CompO_II_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_II_2.MaxLength = 1
            Columns.Add(dcCompO_II_2)
            dcCompO_II_3 = New DataColumn("CompO_II_3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_II_3.MaxLength = 1
            Columns.Add(dcCompO_II_3)
            dcCompL = New DataColumn("CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompL.MaxLength = 1
            Columns.Add(dcCompL)
            dcCompM = New DataColumn("CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompM.MaxLength = 1
            Columns.Add(dcCompM)
            dcCompN = New DataColumn("CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompN.MaxLength = 1
            Columns.Add(dcCompN)
            dcCompS = New DataColumn("CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompS.MaxLength = 1
            Columns.Add(dcCompS)
            dcCompP = New DataColumn("CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompP.MaxLength = 1
            Columns.Add(dcCompP)
            dcCompQ = New DataColumn("CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompQ.MaxLength = 1
            Columns.Add(dcCompQ)
            dcCompT = New DataColumn("CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompT.MaxLength = 1
            Columns.Add(dcCompT)
            dcCompU = New DataColumn("CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompU.MaxLength = 1
            Columns.Add(dcCompU)
            dcCompV = New DataColumn("CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompV.MaxLength = 1
            Columns.Add(dcCompV)
            dcCompV_2 = New DataColumn("CompV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompV_2.MaxLength = 1
            Columns.Add(dcCompV_2)
            dcCompW = New DataColumn("CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompW.MaxLength = 1
            Columns.Add(dcCompW)
            dcCompX = New DataColumn("CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompX.MaxLength = 1
            Columns.Add(dcCompX)
            dcCompDI = New DataColumn("CompDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompDI.MaxLength = 1
            Columns.Add(dcCompDI)
            ' Comp_VO is spelled with an underscore, unlike RichVO and LasVO. It is a separate
            ' column from CompVO, which is added near the top of this method. Name-based access
            ' must use the exact spelling, because the two columns hold separate values.
            dcComp_VO = New DataColumn("Comp_VO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComp_VO.MaxLength = 1
            Columns.Add(dcComp_VO)
            dcCompComp = New DataColumn("CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompComp.MaxLength = 1
            Columns.Add(dcCompComp)
            dcCompAcconti = New DataColumn("CompAcconti", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompAcconti.MaxLength = 1
            Columns.Add(dcCompAcconti)
            dcCompSocNoOp = New DataColumn("CompSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompSocNoOp.MaxLength = 1
            Columns.Add(dcCompSocNoOp)
            ' CompEC closes the Comp letter group. The Old_Comp group starts right after it, so
            ' inserting a column here shifts all Old_ ordinals.
            dcCompEC = New DataColumn("CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompEC.MaxLength = 1
            Columns.Add(dcCompEC)
            ' The Old_Comp columns run parallel to the Comp columns, but the two lists do not
            ' match one to one. Old_CompK and Old_CompO have no CompK or CompO counterpart, and
            ' some Comp columns, such as CompAcconti and CompO_I, have no Old_ twin. Code that
            ' builds names by adding "Old_" to a Comp name has to handle a column that does not
            ' exist.
            dcOld_CompAC = New DataColumn("Old_CompAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompAC.MaxLength = 1
            Columns.Add(dcOld_CompAC)
            dcOld_CompFC = New DataColumn("Old_CompFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompFC.MaxLength = 1
            Columns.Add(dcOld_CompFC)
            dcOld_CompOP = New DataColumn("Old_CompOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompOP.MaxLength = 1
            Columns.Add(dcOld_CompOP)
            dcOld_CompA = New DataColumn("Old_CompA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompA.MaxLength = 1
            Columns.Add(dcOld_CompA)
            dcOld_CompB = New DataColumn("Old_CompB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompB.MaxLength = 1
            Columns.Add(dcOld_CompB)
            dcOld_CompD = New DataColumn("Old_CompD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompD.MaxLength = 1
            Columns.Add(dcOld_CompD)
            dcOld_CompE = New DataColumn("Old_CompE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompE.MaxLength = 1
            Columns.Add(dcOld_CompE)
            dcOld_CompF = New DataColumn("Old_CompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompF.MaxLength = 1
            Columns.Add(dcOld_CompF)
            dcOld_CompG = New DataColumn("Old_CompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompG.MaxLength = 1
            Columns.Add(dcOld_CompG)
            dcOld_CompH = New DataColumn("Old_CompH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompH.MaxLength = 1
            Columns.Add(dcOld_CompH)
            dcOld_CompIrap = New DataColumn("Old_CompIrap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompIrap.MaxLength = 1
            Columns.Add(dcOld_CompIrap)
            dcOld_CompJ = New DataColumn("Old_CompJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompJ.MaxLength = 1
            Columns.Add(dcOld_CompJ)
            ' Old_CompK is the only column in this table with a bare K suffix apart from LasK. No
            ' Rich, Comp or Num column uses K.
            dcOld_CompK = New DataColumn("Old_CompK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompK.MaxLength = 1
            Columns.Add(dcOld_CompK)
            dcOld_CompL = New DataColumn("Old_CompL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompL.MaxLength = 1
            Columns.Add(dcOld_CompL)
            dcOld_CompM = New DataColumn("Old_CompM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompM.MaxLength = 1
            Columns.Add(dcOld_CompM)
            dcOld_CompN = New DataColumn("Old_CompN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompN.MaxLength = 1
            Columns.Add(dcOld_CompN)
            ' Old_CompO has no O_I or O_II split, unlike the Rich and Comp groups. Mapping between
            ' them must go through code rather than a name rule.
            dcOld_CompO = New DataColumn("Old_CompO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompO.MaxLength = 1
            Columns.Add(dcOld_CompO)
            dcOld_CompP = New DataColumn("Old_CompP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompP.MaxLength = 1
            Columns.Add(dcOld_CompP)
            dcOld_CompQ = New DataColumn("Old_CompQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompQ.MaxLength = 1
            Columns.Add(dcOld_CompQ)
            dcOld_CompT = New DataColumn("Old_CompT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompT.MaxLength = 1
            Columns.Add(dcOld_CompT)
            dcOld_CompU = New DataColumn("Old_CompU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompU.MaxLength = 1
            Columns.Add(dcOld_CompU)
            dcOld_CompV = New DataColumn("Old_CompV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompV.MaxLength = 1
            Columns.Add(dcOld_CompV)
            dcOld_CompV_2 = New DataColumn("Old_CompV_2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompV_2.MaxLength = 1
            Columns.Add(dcOld_CompV_2)
            dcOld_CompW = New DataColumn("Old_CompW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompW.MaxLength = 1
            Columns.Add(dcOld_CompW)
            dcOld_CompX = New DataColumn("Old_CompX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompX.MaxLength = 1
            Columns.Add(dcOld_CompX)
            ' Old_CompS is added after Old_CompX, not between Old_CompQ and Old_CompT. The Old_
            ' block is therefore not in the same order as the Comp block.
            dcOld_CompS = New DataColumn("Old_CompS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompS.MaxLength = 1
            Columns.Add(dcOld_CompS)
            dcOld_CompComp = New DataColumn("Old_CompComp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompComp.MaxLength = 1
            Columns.Add(dcOld_CompComp)
            dcOld_CompEC = New DataColumn("Old_CompEC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompEC.MaxLength = 1
            Columns.Add(dcOld_CompEC)
            dcOld_CompSocNoOp = New DataColumn("Old_CompSocNoOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompSocNoOp.MaxLength = 1
            Columns.Add(dcOld_CompSocNoOp)
            ' The _F columns cover only some suffixes; for example there is no CompW_F, CompAC_F
            ' or CompIrap_F. Code that builds an _F name for every Comp suffix must expect some to
            ' be absent.
            dcCompA_F = New DataColumn("CompA_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompA_F.MaxLength = 1
            Columns.Add(dcCompA_F)
            dcCompB_F = New DataColumn("CompB_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompB_F.MaxLength = 1
            Columns.Add(dcCompB_F)
            dcCompD_F = New DataColumn("CompD_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompD_F.MaxLength = 1
            Columns.Add(dcCompD_F)
            dcCompE_F = New DataColumn("CompE_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompE_F.MaxLength = 1
            Columns.Add(dcCompE_F)
            dcCompF_F = New DataColumn("CompF_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompF_F.MaxLength = 1
            Columns.Add(dcCompF_F)
            ' CompFC_F and CompOP_F come after CompF_F rather than at the start of the _F block.
            ' Their position differs from that of CompFC and CompOP in the Comp block.
            dcCompFC_F = New DataColumn("CompFC_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompFC_F.MaxLength = 1
            Columns.Add(dcCompFC_F)
            dcCompOP_F = New DataColumn("CompOP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompOP_F.MaxLength = 1
            Columns.Add(dcCompOP_F)
            dcCompG_F = New DataColumn("CompG_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompG_F.MaxLength = 1
            Columns.Add(dcCompG_F)
            dcCompTR_F = New DataColumn("CompTR_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompTR_F.MaxLength = 1
            Columns.Add(dcCompTR_F)
            dcCompH_F = New DataColumn("CompH_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompH_F.MaxLength = 1
            Columns.Add(dcCompH_F)
            dcCompJ_F = New DataColumn("CompJ_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompJ_F.MaxLength = 1
            Columns.Add(dcCompJ_F)
            dcCompL_F = New DataColumn("CompL_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompL_F.MaxLength = 1
            Columns.Add(dcCompL_F)
            dcCompM_F = New DataColumn("CompM_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompM_F.MaxLength = 1
            Columns.Add(dcCompM_F)
            dcCompN_F = New DataColumn("CompN_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompN_F.MaxLength = 1
            Columns.Add(dcCompN_F)
            ' CompO_F has no O_I or O_II variants, while the Comp block splits O into CompO_I,
            ' CompO_II, CompO_II_2 and CompO_II_3.
            dcCompO_F = New DataColumn("CompO_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompO_F.MaxLength = 1
            Columns.Add(dcCompO_F)
            dcCompP_F = New DataColumn("CompP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompP_F.MaxLength = 1
            Columns.Add(dcCompP_F)
            dcCompQ_F = New DataColumn("CompQ_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompQ_F.MaxLength = 1
            Columns.Add(dcCompQ_F)
            dcCompS_F = New DataColumn("CompS_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompS_F.MaxLength = 1
            Columns.Add(dcCompS_F)
            dcCompT_F = New DataColumn("CompT_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompT_F.MaxLength = 1
            Columns.Add(dcCompT_F)
            dcCompU_F = New DataColumn("CompU_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompU_F.MaxLength = 1
            Columns.Add(dcCompU_F)
            dcCompV_F = New DataColumn("CompV_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompV_F.MaxLength = 1
            Columns.Add(dcCompV_F)
            dcCompX_F = New DataColumn("CompX_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompX_F.MaxLength = 1
            Columns.Add(dcCompX_F)
            dcCompDI_F = New DataColumn("CompDI_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompDI_F.MaxLength = 1
            Columns.Add(dcCompDI_F)
            ' SituazPart holds up to 2 characters, one of the few short text columns longer than
            ' one. SituazPart_IRAP, added later, has the same limit.
            dcSituazPart = New DataColumn("SituazPart", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSituazPart.MaxLength = 2
            Columns.Add(dcSituazPart)
            ' NumIntSTS is Int16, so it holds at most 32,767. It is not part of the Num counter
            ' block that starts with NumBase.
            dcNumIntSTS = New DataColumn("NumIntSTS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIntSTS)
            ' TipoStampa is one-character text. DisplaySt, next, holds up to 18 characters.
            dcTipoStampa = New DataColumn("TipoStampa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTipoStampa.MaxLength = 1
            Columns.Add(dcTipoStampa)
            ' DisplaySt accepts at most 18 characters. Longer display strings are rejected on
            ' assignment rather than cut, so callers must shorten them first.
            dcDisplaySt = New DataColumn("DisplaySt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDisplaySt.MaxLength = 18
            Columns.Add(dcDisplaySt)
            ' M750Impegno and M750Impegno_IRAP are separate one-character columns with no enforced
            ' relation between them.
            dcM750Impegno = New DataColumn("M750Impegno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcM750Impegno.MaxLength = 1
            Columns.Add(dcM750Impegno)
            dcM750Impegno_IRAP = New DataColumn("M750Impegno_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcM750Impegno_IRAP.MaxLength = 1
            Columns.Add(dcM750Impegno_IRAP)
            ' Start of the Int16 counters. Each one starts as DBNull rather than 0, so a total
            ' must check for DBNull before converting. After conversion with CShort, adding two
            ' Short values of 20,000 each gives 40,000. That exceeds 32,767 and throws
            ' OverflowException, so sums should be widened to Integer first.
            dcNumBase = New DataColumn("NumBase", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumBase)
            dcNumA = New DataColumn("NumA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumA)
            dcNumB = New DataColumn("NumB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumB)
            dcNumD = New DataColumn("NumD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumD)
            dcNumE = New DataColumn("NumE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumE)
            dcNumF = New DataColumn("NumF", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumF)
            dcNumG = New DataColumn("NumG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumG)
            dcNumTR = New DataColumn("NumTR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumTR)
            dcNumH = New DataColumn("NumH", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumH)
            ' The SezI, SezII and similar counters are Int16 columns independent of the letter
            ' counter before them. NumHSezI is not derived from NumH, and the table computes
            ' nothing from them.
            dcNumHSezI = New DataColumn("NumHSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumHSezI)
            dcNumJ = New DataColumn("NumJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumJ)
            dcNumJSezI = New DataColumn("NumJSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumJSezI)
            dcNumL = New DataColumn("NumL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumL)
            ' NumL1 and NumL2 are separate Int16 columns next to NumL. The digits are part of the
            ' names, not indexes into NumL.
            dcNumL1 = New DataColumn("NumL1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumL1)
            dcNumL2 = New DataColumn("NumL2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumL2)
            dcNumM = New DataColumn("NumM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumM)
            dcNumMSezI = New DataColumn("NumMSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezI)
            dcNumMSezII = New DataColumn("NumMSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezII)
            dcNumMSezIII = New DataColumn("NumMSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezIII)
            dcNumMSezIV = New DataColumn("NumMSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezIV)
            dcNumMSezV = New DataColumn("NumMSezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezV)
            dcNumMSezVII = New DataColumn("NumMSezVII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezVII)
            dcNumO = New DataColumn("NumO", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumO)
            dcNumOSezI = New DataColumn("NumOSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumOSezI)
            dcNumOSezII = New DataColumn("NumOSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumOSezII)
            dcNumP = New DataColumn("NumP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumP)
            dcNumQ = New DataColumn("NumQ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumQ)
            dcNumQSezIII = New DataColumn("NumQSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumQSezIII)
            ' NumQSezVIB and NumQSezXIX follow the same Int16 rule as the other section counters.
            ' Their names must be used exactly as written.
            dcNumQSezVIB = New DataColumn("NumQSezVIB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumQSezVIB)
            dcNumQSezXIX = New DataColumn("NumQSezXIX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumQSezXIX)
            dcNumS = New DataColumn("NumS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS)
            ' NumS_F, NumS_G and NumS_N are Int16 counters. They are distinct from the NumS_F_CFC
            ' and NumS_G_CFC columns added further down.
            dcNumS_F = New DataColumn("NumS_F", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_F)
            dcNumS_G = New DataColumn("NumS_G", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_G)
            dcNumS_N = New DataColumn("NumS_N", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_N)
            ' The NumS_Righi counters (S41, RAI, S401, S402 and later S45, S490, S45c15) are all
            ' Int16. Each is capped at 32,767 entries and starts as DBNull.
            dcNumS_RighiS41 = New DataColumn("NumS_RighiS41", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS41)
            ' Filler01 keeps bridator place in the column sequence. Removing it or moving it would
            ' change the ordinal of every column added after it, including all counters, stamps
            ' and checklist columns below.
            dcFiller01 = New DataColumn("Filler01", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFiller01)
            dcNumS_RighiRAI = New DataColumn("NumS_RighiRAI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiRAI)
            dcNumS_RighiS401 = New DataColumn("NumS_RighiS401", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS401)
            dcNumS_RighiS402 = New DataColumn("NumS_RighiS402", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS402)
            dcNumT = New DataColumn("NumT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumT)
            dcNumTSezIII = New DataColumn("NumTSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumTSezIII)
            dcNumTSezPart = New DataColumn("NumTSezPart", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumTSezPart)
            dcNumTSezVIII = New DataColumn("NumTSezVIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumTSezVIII)
            dcNumU = New DataColumn("NumU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumU)
            dcNumUSezI = New DataColumn("NumUSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezI)
            dcNumUSezIIIA = New DataColumn("NumUSezIIIA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIA)
            dcNumUSezIIIB = New DataColumn("NumUSezIIIB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIB)
            ' NumUSezIIIC_3, _4 and _5 are three separate counters. No NumUSezIIIC column without
            ' a suffix exists.
            dcNumUSezIIIC_3 = New DataColumn("NumUSezIIIC_3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIC_3)
            dcNumUSezIIIC_4 = New DataColumn("NumUSezIIIC_4", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIC_4)
            dcNumUSezIIIC_5 = New DataColumn("NumUSezIIIC_5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumUSezIIIC_5)
            dcNumV = New DataColumn("NumV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumV)
            dcNumVSezI = New DataColumn("NumVSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumVSezI)
            dcNumVSezII = New DataColumn("NumVSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumVSezII)
            ' NumW_I is added before NumW, so bridator ordinal is one lower. Index-based code must not
            ' assume the plain counter comes first.
            dcNumW_I = New DataColumn("NumW_I", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumW_I)
            dcNumW = New DataColumn("NumW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumW)
            ' NumAC, NumFC, NumOP and NumDI close the first Num block. Later counters such as
            ' NumX, NumOPSezI and the Num_Irap group are added far below.
            dcNumAC = New DataColumn("NumAC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumAC)
            dcNumFC = New DataColumn("NumFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumFC)
            dcNumOP = New DataColumn("NumOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumOP)
            dcNumDI = New DataColumn("NumDI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumDI)
            ' Start of the Las group of one-character columns. Like the other groups it starts as
            ' DBNull, and it contains LasK and LasO, which have no Rich or Comp counterpart.
            dcLasBase = New DataColumn("LasBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasBase.MaxLength = 1
            Columns.Add(dcLasBase)
            dcLasA = New DataColumn("LasA", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasA.MaxLength = 1
            Columns.Add(dcLasA)
            dcLasB = New DataColumn("LasB", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasB.MaxLength = 1
            Columns.Add(dcLasB)
            dcLasD = New DataColumn("LasD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasD.MaxLength = 1
            Columns.Add(dcLasD)
            dcLasE = New DataColumn("LasE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasE.MaxLength = 1
            Columns.Add(dcLasE)
            dcLasF = New DataColumn("LasF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasF.MaxLength = 1
            Columns.Add(dcLasF)
            dcLasG = New DataColumn("LasG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasG.MaxLength = 1
            Columns.Add(dcLasG)
            dcLasTR = New DataColumn("LasTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasTR.MaxLength = 1
            Columns.Add(dcLasTR)
            dcLasH = New DataColumn("LasH", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasH.MaxLength = 1
            Columns.Add(dcLasH)
            dcLasJ = New DataColumn("LasJ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasJ.MaxLength = 1
            Columns.Add(dcLasJ)
            dcLasK = New DataColumn("LasK", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasK.MaxLength = 1
            Columns.Add(dcLasK)
            dcLasL = New DataColumn("LasL", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasL.MaxLength = 1
            Columns.Add(dcLasL)
            dcLasM = New DataColumn("LasM", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasM.MaxLength = 1
            Columns.Add(dcLasM)
            dcLasN = New DataColumn("LasN", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasN.MaxLength = 1
            Columns.Add(dcLasN)
            dcLasO = New DataColumn("LasO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasO.MaxLength = 1
            Columns.Add(dcLasO)
            dcLasP = New DataColumn("LasP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasP.MaxLength = 1
            Columns.Add(dcLasP)
            dcLasQ = New DataColumn("LasQ", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasQ.MaxLength = 1
            Columns.Add(dcLasQ)
            dcLasS = New DataColumn("LasS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasS.MaxLength = 1
            Columns.Add(dcLasS)
            dcLasT = New DataColumn("LasT", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasT.MaxLength = 1
            Columns.Add(dcLasT)
            dcLasU = New DataColumn("LasU", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasU.MaxLength = 1
            Columns.Add(dcLasU)
            dcLasV = New DataColumn("LasV", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasV.MaxLength = 1
            Columns.Add(dcLasV)
            dcLasW = New DataColumn("LasW", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasW.MaxLength = 1
            Columns.Add(dcLasW)
            dcLasX = New DataColumn("LasX", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasX.MaxLength = 1
            Columns.Add(dcLasX)
            dcLasDI = New DataColumn("LasDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasDI.MaxLength = 1
            Columns.Add(dcLasDI)
            dcLasVO = New DataColumn("LasVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasVO.MaxLength = 1
            Columns.Add(dcLasVO)
            dcLasAC = New DataColumn("LasAC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasAC.MaxLength = 1
            Columns.Add(dcLasAC)
            dcLasFC = New DataColumn("LasFC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasFC.MaxLength = 1
            Columns.Add(dcLasFC)
            dcLasOP = New DataColumn("LasOP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasOP.MaxLength = 1
            Columns.Add(dcLasOP)
            ' VistoConf and EsoneroVistoConf are one-character text. FlagEsoneroVistoConf, added
            ' near the end, is a separate Int16 column, so the exemption is spread over two
            ' columns of different types.
            dcVistoConf = New DataColumn("VistoConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVistoConf.MaxLength = 1
            Columns.Add(dcVistoConf)
            dcEsoneroVistoConf = New DataColumn("EsoneroVistoConf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEsoneroVistoConf.MaxLength = 1
            Columns.Add(dcEsoneroVistoConf)
            ' DatPresenta holds up to 8 characters of text. Like the other date columns it sorts
            ' by characters, not by date value.
            dcDatPresenta = New DataColumn("DatPresenta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresenta.MaxLength = 8
            Columns.Add(dcDatPresenta)
            ' NumProtTel1 holds up to 17 characters and NumProtTel2, next, up to 6. The IRAP pair
            ' below uses the same two limits.
            dcNumProtTel1 = New DataColumn("NumProtTel1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumProtTel1.MaxLength = 17
            Columns.Add(dcNumProtTel1)
            dcNumProtTel2 = New DataColumn("NumProtTel2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumProtTel2.MaxLength = 6
            Columns.Add(dcNumProtTel2)
            ' TipoPres is Int16 even though most state columns around it are one-character text.
            ' Compare it with numbers, not with strings.
            dcTipoPres = New DataColumn("TipoPres", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTipoPres)
            ' CerTrib and ScritContab have no _IRAP twin, unlike VistoConf, DatPresenta and
            ' TipoPres. The IRAP block that follows does not mirror this block exactly.
            dcCerTrib = New DataColumn("CerTrib", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCerTrib.MaxLength = 1
            Columns.Add(dcCerTrib)
            dcScritContab = New DataColumn("ScritContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScritContab.MaxLength = 1
            Columns.Add(dcScritContab)
            ' InvioAvviso and RicezAvviso are independent one-character columns. Nothing in the
            ' table stops RicezAvviso being set while InvioAvviso is still DBNull.
            dcInvioAvviso = New DataColumn("InvioAvviso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInvioAvviso.MaxLength = 1
            Columns.Add(dcInvioAvviso)
            dcRicezAvviso = New DataColumn("RicezAvviso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicezAvviso.MaxLength = 1
            Columns.Add(dcRicezAvviso)
            ' Annotazioni accepts at most 20 characters. A longer note is rejected when set on the
            ' row rather than truncated, so the caller has to shorten it first.
            dcAnnotazioni = New DataColumn("Annotazioni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnotazioni.MaxLength = 20
            Columns.Add(dcAnnotazioni)
            ' Start of the IRAP copies of the filing columns, with the same limits as their plain
            ' twins: VistoConf 1, DatPresenta 8, NumProtTel1 17, NumProtTel2 6.
            dcVistoConf_IRAP = New DataColumn("VistoConf_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVistoConf_IRAP.MaxLength = 1
            Columns.Add(dcVistoConf_IRAP)
            dcDatPresenta_IRAP = New DataColumn("DatPresenta_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresenta_IRAP.MaxLength = 8
            Columns.Add(dcDatPresenta_IRAP)
            dcNumProtTel1_IRAP = New DataColumn("NumProtTel1_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumProtTel1_IRAP.MaxLength = 17
            Columns.Add(dcNumProtTel1_IRAP)
            dcNumProtTel2_IRAP = New DataColumn("NumProtTel2_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumProtTel2_IRAP.MaxLength = 6
            Columns.Add(dcNumProtTel2_IRAP)
            dcTipoPres_IRAP = New DataColumn("TipoPres_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTipoPres_IRAP)
            dcInvioAvviso_IRAP = New DataColumn("InvioAvviso_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInvioAvviso_IRAP.MaxLength = 1
            Columns.Add(dcInvioAvviso_IRAP)
            dcRicezAvviso_IRAP = New DataColumn("RicezAvviso_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicezAvviso_IRAP.MaxLength = 1
            Columns.Add(dcRicezAvviso_IRAP)
            ' InvioAltreCom_IRAP and RicezAltreCom_IRAP are added here, but their plain twins
            ' InvioAltreCom and RicezAltreCom appear much later. The two pairs sit far apart by
            ' ordinal.
            dcInvioAltreCom_IRAP = New DataColumn("InvioAltreCom_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInvioAltreCom_IRAP.MaxLength = 1
            Columns.Add(dcInvioAltreCom_IRAP)
            dcRicezAltreCom_IRAP = New DataColumn("RicezAltreCom_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicezAltreCom_IRAP.MaxLength = 1
            Columns.Add(dcRicezAltreCom_IRAP)
            ' Scartata_IRAP is a one-character flag with no plain Scartata column in this table.
            dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScartata_IRAP.MaxLength = 1
            Columns.Add(dcScartata_IRAP)
            ' Start of the change stamps, grouped in threes: a date of at most 8 characters, a
            ' time of at most 6 and an operator code of at most 10. Each triple is separate, so
            ' updating one stamp never refreshes another.
            dcVar_Data = New DataColumn("Var_Data", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Data.MaxLength = 8
            Columns.Add(dcVar_Data)
            dcVar_Ora = New DataColumn("Var_Ora", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Ora.MaxLength = 6
            Columns.Add(dcVar_Ora)
            ' Var_SiglaOp holds at most 10 characters. An operator code longer than that is
            ' rejected on assignment, and the same limit applies to every SiglaOp column in this
            ' table.
            dcVar_SiglaOp = New DataColumn("Var_SiglaOp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_SiglaOp.MaxLength = 10
            Columns.Add(dcVar_SiglaOp)
            ' The _Studi stamp triple is kept apart from the plain Var_ triple. Each must be
            ' written explicitly when bridator own area changes.
            dcVar_Data_Studi = New DataColumn("Var_Data_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Data_Studi.MaxLength = 8
            Columns.Add(dcVar_Data_Studi)
            dcVar_Ora_Studi = New DataColumn("Var_Ora_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Ora_Studi.MaxLength = 6
            Columns.Add(dcVar_Ora_Studi)
            dcVar_SiglaOp_Studi = New DataColumn("Var_SiglaOp_Studi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_SiglaOp_Studi.MaxLength = 10
            Columns.Add(dcVar_SiglaOp_Studi)
            dcVar_Data_Red = New DataColumn("Var_Data_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Data_Red.MaxLength = 8
            Columns.Add(dcVar_Data_Red)
            dcVar_Ora_Red = New DataColumn("Var_Ora_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Ora_Red.MaxLength = 6
            Columns.Add(dcVar_Ora_Red)
            dcVar_SiglaOp_Red = New DataColumn("Var_SiglaOp_Red", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_SiglaOp_Red.MaxLength = 10
            Columns.Add(dcVar_SiglaOp_Red)
            ' DatCtrl, OraCtrl and SiglaOpCtrl form another stamp triple with the same 8, 6 and 10
            ' limits. The _Irap copy follows further down.
            dcDatCtrl = New DataColumn("DatCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCtrl.MaxLength = 8
            Columns.Add(dcDatCtrl)
            dcOraCtrl = New DataColumn("OraCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraCtrl.MaxLength = 6
            Columns.Add(dcOraCtrl)
            dcSiglaOpCtrl = New DataColumn("SiglaOpCtrl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOpCtrl.MaxLength = 10
            Columns.Add(dcSiglaOpCtrl)
            dcData_Sta = New DataColumn("Data_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcData_Sta.MaxLength = 8
            Columns.Add(dcData_Sta)
            dcOra_Sta = New DataColumn("Ora_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOra_Sta.MaxLength = 6
            Columns.Add(dcOra_Sta)
            dcSiglaOp_Sta = New DataColumn("SiglaOp_Sta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOp_Sta.MaxLength = 10
            Columns.Add(dcSiglaOp_Sta)
            ' DatVarForn and OraVarForn are followed by SiglaOp_Sca rather than a matching
            ' SiglaOpForn. The operator column for this pair has a different name, which
            ' name-based code must follow.
            dcDatVarForn = New DataColumn("DatVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarForn.MaxLength = 8
            Columns.Add(dcDatVarForn)
            dcOraVarForn = New DataColumn("OraVarForn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarForn.MaxLength = 6
            Columns.Add(dcOraVarForn)
            dcSiglaOp_Sca = New DataColumn("SiglaOp_Sca", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOp_Sca.MaxLength = 10
            Columns.Add(dcSiglaOp_Sca)
            ' The _Irap stamp triples repeat the plain ones with the same limits. Mixed suffix
            ' spellings (_Irap here, _IRAP elsewhere) are both in use, so names must be copied
            ' exactly.
            dcVar_Data_Irap = New DataColumn("Var_Data_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Data_Irap.MaxLength = 8
            Columns.Add(dcVar_Data_Irap)
            dcVar_Ora_Irap = New DataColumn("Var_Ora_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_Ora_Irap.MaxLength = 6
            Columns.Add(dcVar_Ora_Irap)
            dcVar_SiglaOp_Irap = New DataColumn("Var_SiglaOp_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_SiglaOp_Irap.MaxLength = 10
            Columns.Add(dcVar_SiglaOp_Irap)
            dcDatCtrl_Irap = New DataColumn("DatCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatCtrl_Irap.MaxLength = 8
            Columns.Add(dcDatCtrl_Irap)
            dcOraCtrl_Irap = New DataColumn("OraCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraCtrl_Irap.MaxLength = 6
            Columns.Add(dcOraCtrl_Irap)
            dcSiglaOpCtrl_Irap = New DataColumn("SiglaOpCtrl_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOpCtrl_Irap.MaxLength = 10
            Columns.Add(dcSiglaOpCtrl_Irap)
            dcData_Sta_Irap = New DataColumn("Data_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcData_Sta_Irap.MaxLength = 8
            Columns.Add(dcData_Sta_Irap)
            dcOra_Sta_Irap = New DataColumn("Ora_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOra_Sta_Irap.MaxLength = 6
            Columns.Add(dcOra_Sta_Irap)
            dcSiglaOp_Sta_Irap = New DataColumn("SiglaOp_Sta_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOp_Sta_Irap.MaxLength = 10
            Columns.Add(dcSiglaOp_Sta_Irap)
            dcDatVarForn_Irap = New DataColumn("DatVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarForn_Irap.MaxLength = 8
            Columns.Add(dcDatVarForn_Irap)
            dcOraVarForn_Irap = New DataColumn("OraVarForn_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarForn_Irap.MaxLength = 6
            Columns.Add(dcOraVarForn_Irap)
            dcSiglaOp_Sca_Irap = New DataColumn("SiglaOp_Sca_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOp_Sca_Irap.MaxLength = 10
            Columns.Add(dcSiglaOp_Sca_Irap)
            ' CompTer and CompFab are one-character flags. Their counters NumIns_Ter and
            ' NumIns_Fab, added below, are Int64.
            dcCompTer = New DataColumn("CompTer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompTer.MaxLength = 1
            Columns.Add(dcCompTer)
            dcCompFab = New DataColumn("CompFab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompFab.MaxLength = 1
            Columns.Add(dcCompFab)
            ' Messaggi is Int16, while EseguiMes on the next line is one-character text. The two
            ' columns need different comparisons.
            dcMessaggi = New DataColumn("Messaggi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcMessaggi)
            dcEseguiMes = New DataColumn("EseguiMes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEseguiMes.MaxLength = 1
            Columns.Add(dcEseguiMes)
            ' GestF24 is Int16. DaCalcolare after it is one-character text.
            dcGestF24 = New DataColumn("GestF24", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcGestF24)
            dcDaCalcolare = New DataColumn("DaCalcolare", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDaCalcolare.MaxLength = 1
            Columns.Add(dcDaCalcolare)
            ' NumS_F_CFC and NumS_G_CFC are Int16, separate from NumS_F and NumS_G added earlier.
            ' Nothing keeps them in step.
            dcNumS_F_CFC = New DataColumn("NumS_F_CFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_F_CFC)
            dcNumS_G_CFC = New DataColumn("NumS_G_CFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_G_CFC)
            ' The NumIns_ columns are Int64, unlike the Int16 Num counters. They can hold values
            ' up to 9,223,372,036,854,775,807, so reading one into a Short or Integer variable
            ' needs a range check first.
            dcNumIns_Ter = New DataColumn("NumIns_Ter", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_Ter)
            dcNumIns_Fab = New DataColumn("NumIns_Fab", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_Fab)
            dcNumIns_RO_I = New DataColumn("NumIns_RO_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RO_I)
            dcNumIns_RO_II = New DataColumn("NumIns_RO_II", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RO_II)
            dcNumIns_RP = New DataColumn("NumIns_RP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RP)
            dcNumIns_RV_I = New DataColumn("NumIns_RV_I", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RV_I)
            dcNumIns_RW = New DataColumn("NumIns_RW", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RW)
            ' DicErrRedditi and DicErrStudi are separate one-character flags with no enforced
            ' relation.
            dcDicErrRedditi = New DataColumn("DicErrRedditi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicErrRedditi.MaxLength = 1
            Columns.Add(dcDicErrRedditi)
            dcDicErrStudi = New DataColumn("DicErrStudi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicErrStudi.MaxLength = 1
            Columns.Add(dcDicErrStudi)
            ' DatVarRERFRG and OraVarRERFRG are a date and time pair with no operator column. The
            ' same pattern is used by the Ger, F24, Conv, Omn and several later pairs.
            dcDatVarRERFRG = New DataColumn("DatVarRERFRG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarRERFRG.MaxLength = 8
            Columns.Add(dcDatVarRERFRG)
            dcOraVarRERFRG = New DataColumn("OraVarRERFRG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarRERFRG.MaxLength = 6
            Columns.Add(dcOraVarRERFRG)
            dcDatVarGer = New DataColumn("DatVarGer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarGer.MaxLength = 8
            Columns.Add(dcDatVarGer)
            dcOraVarGer = New DataColumn("OraVarGer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarGer.MaxLength = 6
            Columns.Add(dcOraVarGer)
            ' LasStaUni and Ricalcola750 are one-character flags.
            dcLasStaUni = New DataColumn("LasStaUni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasStaUni.MaxLength = 1
            Columns.Add(dcLasStaUni)
            dcRicalcola750 = New DataColumn("Ricalcola750", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicalcola750.MaxLength = 1
            Columns.Add(dcRicalcola750)
            ' Forzatura_Irap is Int16 like Forzatura, and has the same -32,768 to 32,767 range.
            dcForzatura_Irap = New DataColumn("Forzatura_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcForzatura_Irap)
            dcSituazPart_IRAP = New DataColumn("SituazPart_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSituazPart_IRAP.MaxLength = 2
            Columns.Add(dcSituazPart_IRAP)
            ' CompIP_F, CompIR_F and CompIS_F are one-character flags. The Las and Num columns
            ' with the same IP, IR and IS suffixes follow.
            dcCompIP_F = New DataColumn("CompIP_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIP_F.MaxLength = 1
            Columns.Add(dcCompIP_F)
            dcCompIR_F = New DataColumn("CompIR_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIR_F.MaxLength = 1
            Columns.Add(dcCompIR_F)
            dcCompIS_F = New DataColumn("CompIS_F", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIS_F.MaxLength = 1
            Columns.Add(dcCompIS_F)
            dcLasIrapBase = New DataColumn("LasIrapBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasIrapBase.MaxLength = 1
            Columns.Add(dcLasIrapBase)
            dcLasIrapIP = New DataColumn("LasIrapIP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasIrapIP.MaxLength = 1
            Columns.Add(dcLasIrapIP)
            dcLasIrapIR = New DataColumn("LasIrapIR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasIrapIR.MaxLength = 1
            Columns.Add(dcLasIrapIR)
            dcLasIrapIS = New DataColumn("LasIrapIS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasIrapIS.MaxLength = 1
            Columns.Add(dcLasIrapIS)
            ' The Num_Irap counters are Int16, like the main Num block. They are named with an
            ' underscore after Num, unlike NumA or NumB.
            dcNum_Irap = New DataColumn("Num_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNum_Irap)
            dcNum_Irap_SezV = New DataColumn("Num_Irap_SezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNum_Irap_SezV)
            dcNum_IrapIR = New DataColumn("Num_IrapIR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNum_IrapIR)
            dcNum_IrapIS = New DataColumn("Num_IrapIS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNum_IrapIS)
            ' BlackOut is a one-character flag. The DatVarF24 and OraVarF24 pair after it has no
            ' operator column.
            dcBlackOut = New DataColumn("BlackOut", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcBlackOut.MaxLength = 1
            Columns.Add(dcBlackOut)
            dcDatVarF24 = New DataColumn("DatVarF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarF24.MaxLength = 8
            Columns.Add(dcDatVarF24)
            dcOraVarF24 = New DataColumn("OraVarF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarF24.MaxLength = 6
            Columns.Add(dcOraVarF24)
            ' Each checklist item is stored as three independent one-character columns: Yes, No
            ' and UnNec. This table does not stop more than one of the three from being set, or
            ' all three from being DBNull. Code that reads an answer has to decide itself which
            ' column wins.
            dcChkLst_LettYes = New DataColumn("ChkLst_LettYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettYes.MaxLength = 1
            Columns.Add(dcChkLst_LettYes)
            dcChkLst_LettNo = New DataColumn("ChkLst_LettNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettNo.MaxLength = 1
            Columns.Add(dcChkLst_LettNo)
            dcChkLst_LettUnNec = New DataColumn("ChkLst_LettUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettUnNec.MaxLength = 1
            Columns.Add(dcChkLst_LettUnNec)
            dcChkLst_DocYes = New DataColumn("ChkLst_DocYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DocYes.MaxLength = 1
            Columns.Add(dcChkLst_DocYes)
            dcChkLst_DocNo = New DataColumn("ChkLst_DocNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DocNo.MaxLength = 1
            Columns.Add(dcChkLst_DocNo)
            dcChkLst_DocUnNec = New DataColumn("ChkLst_DocUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DocUnNec.MaxLength = 1
            Columns.Add(dcChkLst_DocUnNec)
            dcChkLst_ConvYes = New DataColumn("ChkLst_ConvYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConvYes.MaxLength = 1
            Columns.Add(dcChkLst_ConvYes)
            dcChkLst_ConvNo = New DataColumn("ChkLst_ConvNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConvNo.MaxLength = 1
            Columns.Add(dcChkLst_ConvNo)
            dcChkLst_ConvUnNec = New DataColumn("ChkLst_ConvUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConvUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ConvUnNec)
            dcChkLst_AnagYes = New DataColumn("ChkLst_AnagYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnagYes.MaxLength = 1
            Columns.Add(dcChkLst_AnagYes)
            dcChkLst_AnagNo = New DataColumn("ChkLst_AnagNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnagNo.MaxLength = 1
            Columns.Add(dcChkLst_AnagNo)
            dcChkLst_AnagUnNec = New DataColumn("ChkLst_AnagUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnagUnNec.MaxLength = 1
            Columns.Add(dcChkLst_AnagUnNec)
            dcChkLst_RappYes = New DataColumn("ChkLst_RappYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RappYes.MaxLength = 1
            Columns.Add(dcChkLst_RappYes)
            dcChkLst_RappNo = New DataColumn("ChkLst_RappNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RappNo.MaxLength = 1
            Columns.Add(dcChkLst_RappNo)
            dcChkLst_RappUnNec = New DataColumn("ChkLst_RappUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RappUnNec.MaxLength = 1
            Columns.Add(dcChkLst_RappUnNec)
            dcChkLst_AmmYes = New DataColumn("ChkLst_AmmYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AmmYes.MaxLength = 1
            Columns.Add(dcChkLst_AmmYes)
            dcChkLst_AmmNo = New DataColumn("ChkLst_AmmNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AmmNo.MaxLength = 1
            Columns.Add(dcChkLst_AmmNo)
            dcChkLst_AmmUnNec = New DataColumn("ChkLst_AmmUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AmmUnNec.MaxLength = 1
            Columns.Add(dcChkLst_AmmUnNec)
            dcChkLst_SociYes = New DataColumn("ChkLst_SociYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_SociYes.MaxLength = 1
            Columns.Add(dcChkLst_SociYes)
            dcChkLst_SociNo = New DataColumn("ChkLst_SociNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_SociNo.MaxLength = 1
            Columns.Add(dcChkLst_SociNo)
            dcChkLst_SociUnNec = New DataColumn("ChkLst_SociUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_SociUnNec.MaxLength = 1
            Columns.Add(dcChkLst_SociUnNec)
            dcChkLst_PartYes = New DataColumn("ChkLst_PartYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PartYes.MaxLength = 1
            Columns.Add(dcChkLst_PartYes)
            dcChkLst_PartNo = New DataColumn("ChkLst_PartNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PartNo.MaxLength = 1
            Columns.Add(dcChkLst_PartNo)
            dcChkLst_PartUnNec = New DataColumn("ChkLst_PartUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PartUnNec.MaxLength = 1
            Columns.Add(dcChkLst_PartUnNec)
            ' TraDaF24 and, later, TraInF24 are two different checklist items, each with bridator own
            ' Yes, No and UnNec columns.
            dcChkLst_TraDaF24Yes = New DataColumn("ChkLst_TraDaF24Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraDaF24Yes.MaxLength = 1
            Columns.Add(dcChkLst_TraDaF24Yes)
            dcChkLst_TraDaF24No = New DataColumn("ChkLst_TraDaF24No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraDaF24No.MaxLength = 1
            Columns.Add(dcChkLst_TraDaF24No)
            dcChkLst_TraDaF24UnNec = New DataColumn("ChkLst_TraDaF24UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraDaF24UnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraDaF24UnNec)
            dcChkLst_GetImmoYes = New DataColumn("ChkLst_GetImmoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_GetImmoYes.MaxLength = 1
            Columns.Add(dcChkLst_GetImmoYes)
            dcChkLst_GetImmoNo = New DataColumn("ChkLst_GetImmoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_GetImmoNo.MaxLength = 1
            Columns.Add(dcChkLst_GetImmoNo)
            dcChkLst_GetImmoUnNec = New DataColumn("ChkLst_GetImmoUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_GetImmoUnNec.MaxLength = 1
            Columns.Add(dcChkLst_GetImmoUnNec)
            dcChkLst_TraIvaYes = New DataColumn("ChkLst_TraIvaYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraIvaYes.MaxLength = 1
            Columns.Add(dcChkLst_TraIvaYes)
            dcChkLst_TraIvaNo = New DataColumn("ChkLst_TraIvaNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraIvaNo.MaxLength = 1
            Columns.Add(dcChkLst_TraIvaNo)
            dcChkLst_TraIvaUnNec = New DataColumn("ChkLst_TraIvaUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraIvaUnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraIvaUnNec)
            dcChkLst_TraImpYes = New DataColumn("ChkLst_TraImpYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraImpYes.MaxLength = 1
            Columns.Add(dcChkLst_TraImpYes)
            dcChkLst_TraImpNo = New DataColumn("ChkLst_TraImpNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraImpNo.MaxLength = 1
            Columns.Add(dcChkLst_TraImpNo)
            dcChkLst_TraImpUnNec = New DataColumn("ChkLst_TraImpUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraImpUnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraImpUnNec)
            dcChkLst_TraBilYes = New DataColumn("ChkLst_TraBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraBilYes.MaxLength = 1
            Columns.Add(dcChkLst_TraBilYes)
            dcChkLst_TraBilNo = New DataColumn("ChkLst_TraBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraBilNo.MaxLength = 1
            Columns.Add(dcChkLst_TraBilNo)
            dcChkLst_TraBilUnNec = New DataColumn("ChkLst_TraBilUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraBilUnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraBilUnNec)
            dcChkLst_TraContYes = New DataColumn("ChkLst_TraContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraContYes.MaxLength = 1
            Columns.Add(dcChkLst_TraContYes)
            dcChkLst_TraContNo = New DataColumn("ChkLst_TraContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraContNo.MaxLength = 1
            Columns.Add(dcChkLst_TraContNo)
            dcChkLst_TraContUnNec = New DataColumn("ChkLst_TraContUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraContUnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraContUnNec)
            dcChkLst_PagheYes = New DataColumn("ChkLst_PagheYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PagheYes.MaxLength = 1
            Columns.Add(dcChkLst_PagheYes)
            dcChkLst_PagheNo = New DataColumn("ChkLst_PagheNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PagheNo.MaxLength = 1
            Columns.Add(dcChkLst_PagheNo)
            dcChkLst_PagheUnNec = New DataColumn("ChkLst_PagheUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PagheUnNec.MaxLength = 1
            Columns.Add(dcChkLst_PagheUnNec)
            dcChkLst_QuaRFRGYes = New DataColumn("ChkLst_QuaRFRGYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaRFRGYes.MaxLength = 1
            Columns.Add(dcChkLst_QuaRFRGYes)
            dcChkLst_QuaRFRGNo = New DataColumn("ChkLst_QuaRFRGNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaRFRGNo.MaxLength = 1
            Columns.Add(dcChkLst_QuaRFRGNo)
            dcChkLst_QuaRFRGUnNec = New DataColumn("ChkLst_QuaRFRGUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaRFRGUnNec.MaxLength = 1
            Columns.Add(dcChkLst_QuaRFRGUnNec)
            dcChkLst_ISAYes = New DataColumn("ChkLst_ISAYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ISAYes.MaxLength = 1
            Columns.Add(dcChkLst_ISAYes)
            dcChkLst_ISANo = New DataColumn("ChkLst_ISANo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ISANo.MaxLength = 1
            Columns.Add(dcChkLst_ISANo)
            dcChkLst_ISAUnNec = New DataColumn("ChkLst_ISAUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ISAUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ISAUnNec)
            dcChkLst_AnomYes = New DataColumn("ChkLst_AnomYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnomYes.MaxLength = 1
            Columns.Add(dcChkLst_AnomYes)
            dcChkLst_AnomNo = New DataColumn("ChkLst_AnomNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnomNo.MaxLength = 1
            Columns.Add(dcChkLst_AnomNo)
            dcChkLst_AnomUnNec = New DataColumn("ChkLst_AnomUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AnomUnNec.MaxLength = 1
            Columns.Add(dcChkLst_AnomUnNec)
            dcChkLst_CompYes = New DataColumn("ChkLst_CompYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompYes.MaxLength = 1
            Columns.Add(dcChkLst_CompYes)
            dcChkLst_CompNo = New DataColumn("ChkLst_CompNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompNo.MaxLength = 1
            Columns.Add(dcChkLst_CompNo)
            dcChkLst_CompUnNec = New DataColumn("ChkLst_CompUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompUnNec.MaxLength = 1
            Columns.Add(dcChkLst_CompUnNec)
            dcChkLst_TraInF24Yes = New DataColumn("ChkLst_TraInF24Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraInF24Yes.MaxLength = 1
            Columns.Add(dcChkLst_TraInF24Yes)
            dcChkLst_TraInF24No = New DataColumn("ChkLst_TraInF24No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraInF24No.MaxLength = 1
            Columns.Add(dcChkLst_TraInF24No)
            dcChkLst_TraInF24UnNec = New DataColumn("ChkLst_TraInF24UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraInF24UnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraInF24UnNec)
            dcChkLst_QuaVerYes = New DataColumn("ChkLst_QuaVerYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaVerYes.MaxLength = 1
            Columns.Add(dcChkLst_QuaVerYes)
            dcChkLst_QuaVerNo = New DataColumn("ChkLst_QuaVerNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaVerNo.MaxLength = 1
            Columns.Add(dcChkLst_QuaVerNo)
            dcChkLst_QuaVerUnNec = New DataColumn("ChkLst_QuaVerUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_QuaVerUnNec.MaxLength = 1
            Columns.Add(dcChkLst_QuaVerUnNec)
            dcChkLst_TraRH740Yes = New DataColumn("ChkLst_TraRH740Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraRH740Yes.MaxLength = 1
            Columns.Add(dcChkLst_TraRH740Yes)
            dcChkLst_TraRH740No = New DataColumn("ChkLst_TraRH740No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraRH740No.MaxLength = 1
            Columns.Add(dcChkLst_TraRH740No)
            dcChkLst_TraRH740UnNec = New DataColumn("ChkLst_TraRH740UnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_TraRH740UnNec.MaxLength = 1
            Columns.Add(dcChkLst_TraRH740UnNec)
            dcChkLst_StRipUtYes = New DataColumn("ChkLst_StRipUtYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_StRipUtYes.MaxLength = 1
            Columns.Add(dcChkLst_StRipUtYes)
            dcChkLst_StRipUtNo = New DataColumn("ChkLst_StRipUtNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_StRipUtNo.MaxLength = 1
            Columns.Add(dcChkLst_StRipUtNo)
            dcChkLst_StRipUtUnNec = New DataColumn("ChkLst_StRipUtUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_StRipUtUnNec.MaxLength = 1
            Columns.Add(dcChkLst_StRipUtUnNec)
            dcChkLst_ImpTelYes = New DataColumn("ChkLst_ImpTelYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTelYes.MaxLength = 1
            Columns.Add(dcChkLst_ImpTelYes)
            dcChkLst_ImpTelNo = New DataColumn("ChkLst_ImpTelNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTelNo.MaxLength = 1
            Columns.Add(dcChkLst_ImpTelNo)
            dcChkLst_ImpTelUnNec = New DataColumn("ChkLst_ImpTelUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTelUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ImpTelUnNec)
            ' ChkLst_ImpTel_I is a separate checklist item from ChkLst_ImpTel, with bridator own three
            ' columns.
            dcChkLst_ImpTel_IYes = New DataColumn("ChkLst_ImpTel_IYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTel_IYes.MaxLength = 1
            Columns.Add(dcChkLst_ImpTel_IYes)
            dcChkLst_ImpTel_INo = New DataColumn("ChkLst_ImpTel_INo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTel_INo.MaxLength = 1
            Columns.Add(dcChkLst_ImpTel_INo)
            dcChkLst_ImpTel_IUnNec = New DataColumn("ChkLst_ImpTel_IUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpTel_IUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ImpTel_IUnNec)
            dcChkLst_LettSalYes = New DataColumn("ChkLst_LettSalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettSalYes.MaxLength = 1
            Columns.Add(dcChkLst_LettSalYes)
            dcChkLst_LettSalNo = New DataColumn("ChkLst_LettSalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettSalNo.MaxLength = 1
            Columns.Add(dcChkLst_LettSalNo)
            dcChkLst_LettSalUnNec = New DataColumn("ChkLst_LettSalUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettSalUnNec.MaxLength = 1
            Columns.Add(dcChkLst_LettSalUnNec)
            dcChkLst_LettAccYes = New DataColumn("ChkLst_LettAccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettAccYes.MaxLength = 1
            Columns.Add(dcChkLst_LettAccYes)
            dcChkLst_LettAccNo = New DataColumn("ChkLst_LettAccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettAccNo.MaxLength = 1
            Columns.Add(dcChkLst_LettAccNo)
            dcChkLst_LettAccUnNec = New DataColumn("ChkLst_LettAccUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LettAccUnNec.MaxLength = 1
            Columns.Add(dcChkLst_LettAccUnNec)
            dcChkLst_AbLasYes = New DataColumn("ChkLst_AbLasYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AbLasYes.MaxLength = 1
            Columns.Add(dcChkLst_AbLasYes)
            dcChkLst_AbLasNo = New DataColumn("ChkLst_AbLasNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AbLasNo.MaxLength = 1
            Columns.Add(dcChkLst_AbLasNo)
            dcChkLst_AbLasUnNec = New DataColumn("ChkLst_AbLasUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_AbLasUnNec.MaxLength = 1
            Columns.Add(dcChkLst_AbLasUnNec)
            ' DatVarFornTmp and OraVarFornTmp stamp the FornTemp checklist item that follows. The
            ' IRP pair after it is named DatVarFTmp_IRP, with the suffix _IRP, not _IRAP.
            dcDatVarFornTmp = New DataColumn("DatVarFornTmp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarFornTmp.MaxLength = 8
            Columns.Add(dcDatVarFornTmp)
            dcOraVarFornTmp = New DataColumn("OraVarFornTmp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarFornTmp.MaxLength = 6
            Columns.Add(dcOraVarFornTmp)
            dcChkLst_FornTempYes = New DataColumn("ChkLst_FornTempYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornTempYes.MaxLength = 1
            Columns.Add(dcChkLst_FornTempYes)
            dcChkLst_FornTempNo = New DataColumn("ChkLst_FornTempNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornTempNo.MaxLength = 1
            Columns.Add(dcChkLst_FornTempNo)
            dcChkLst_FornTempUnNec = New DataColumn("ChkLst_FornTempUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornTempUnNec.MaxLength = 1
            Columns.Add(dcChkLst_FornTempUnNec)
            ' The FTmp_IRP date and time keep the 8 and 6 character limits of the other stamps
            ' despite the shorter name.
            dcDatVarFTmp_IRP = New DataColumn("DatVarFTmp_IRP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarFTmp_IRP.MaxLength = 8
            Columns.Add(dcDatVarFTmp_IRP)
            dcOraVarFTmp_IRP = New DataColumn("OraVarFTmp_IRP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarFTmp_IRP.MaxLength = 6
            Columns.Add(dcOraVarFTmp_IRP)
            dcChkLst_FTmp_IRPYes = New DataColumn("ChkLst_FTmp_IRPYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FTmp_IRPYes.MaxLength = 1
            Columns.Add(dcChkLst_FTmp_IRPYes)
            dcChkLst_FTmp_IRPNo = New DataColumn("ChkLst_FTmp_IRPNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FTmp_IRPNo.MaxLength = 1
            Columns.Add(dcChkLst_FTmp_IRPNo)
            dcChkLst_FTmp_IRPUnNec = New DataColumn("ChkLst_FTmp_IRPUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FTmp_IRPUnNec.MaxLength = 1
            Columns.Add(dcChkLst_FTmp_IRPUnNec)
            ' ChkLst_Forn and ChkLst_FornIRAP are two separate checklist items, each with Yes, No
            ' and UnNec columns.
            dcChkLst_FornYes = New DataColumn("ChkLst_FornYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornYes.MaxLength = 1
            Columns.Add(dcChkLst_FornYes)
            dcChkLst_FornNo = New DataColumn("ChkLst_FornNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornNo.MaxLength = 1
            Columns.Add(dcChkLst_FornNo)
            dcChkLst_FornUnNec = New DataColumn("ChkLst_FornUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornUnNec.MaxLength = 1
            Columns.Add(dcChkLst_FornUnNec)
            dcChkLst_FornIRAPYes = New DataColumn("ChkLst_FornIRAPYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornIRAPYes.MaxLength = 1
            Columns.Add(dcChkLst_FornIRAPYes)
            dcChkLst_FornIRAPNo = New DataColumn("ChkLst_FornIRAPNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornIRAPNo.MaxLength = 1
            Columns.Add(dcChkLst_FornIRAPNo)
            dcChkLst_FornIRAPUnNec = New DataColumn("ChkLst_FornIRAPUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_FornIRAPUnNec.MaxLength = 1
            Columns.Add(dcChkLst_FornIRAPUnNec)
            ' The extra checklist entries are ten fixed slots, Altro01 through Altro10. Each slot
            ' has Cod (3 characters), Dex (100 characters), Yes and No. An eleventh entry would
            ' need four new columns, not a new row.
            dcChkLst_Altro01Cod = New DataColumn("ChkLst_Altro01Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro01Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro01Cod)
            ' The Dex columns accept up to 100 characters, the longest text limit in this table.
            dcChkLst_Altro01Dex = New DataColumn("ChkLst_Altro01Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro01Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro01Dex)
            ' The Altro slots have only Yes and No and no UnNec column. A loop written for the
            ' three-column checklist items cannot be reused on them unchanged.
            dcChkLst_Altro01Yes = New DataColumn("ChkLst_Altro01Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro01Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro01Yes)
            dcChkLst_Altro01No = New DataColumn("ChkLst_Altro01No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro01No.MaxLength = 1
            Columns.Add(dcChkLst_Altro01No)
            dcChkLst_Altro02Cod = New DataColumn("ChkLst_Altro02Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro02Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro02Cod)
            dcChkLst_Altro02Dex = New DataColumn("ChkLst_Altro02Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro02Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro02Dex)
            dcChkLst_Altro02Yes = New DataColumn("ChkLst_Altro02Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro02Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro02Yes)
            dcChkLst_Altro02No = New DataColumn("ChkLst_Altro02No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro02No.MaxLength = 1
            Columns.Add(dcChkLst_Altro02No)
            dcChkLst_Altro03Cod = New DataColumn("ChkLst_Altro03Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro03Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro03Cod)
            dcChkLst_Altro03Dex = New DataColumn("ChkLst_Altro03Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro03Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro03Dex)
            dcChkLst_Altro03Yes = New DataColumn("ChkLst_Altro03Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro03Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro03Yes)
            dcChkLst_Altro03No = New DataColumn("ChkLst_Altro03No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro03No.MaxLength = 1
            Columns.Add(dcChkLst_Altro03No)
            dcChkLst_Altro04Cod = New DataColumn("ChkLst_Altro04Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro04Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro04Cod)
            dcChkLst_Altro04Dex = New DataColumn("ChkLst_Altro04Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro04Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro04Dex)
            dcChkLst_Altro04Yes = New DataColumn("ChkLst_Altro04Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro04Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro04Yes)
            dcChkLst_Altro04No = New DataColumn("ChkLst_Altro04No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro04No.MaxLength = 1
            Columns.Add(dcChkLst_Altro04No)
            dcChkLst_Altro05Cod = New DataColumn("ChkLst_Altro05Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro05Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro05Cod)
            dcChkLst_Altro05Dex = New DataColumn("ChkLst_Altro05Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro05Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro05Dex)
            dcChkLst_Altro05Yes = New DataColumn("ChkLst_Altro05Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro05Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro05Yes)
            dcChkLst_Altro05No = New DataColumn("ChkLst_Altro05No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro05No.MaxLength = 1
            Columns.Add(dcChkLst_Altro05No)
            dcChkLst_Altro06Cod = New DataColumn("ChkLst_Altro06Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro06Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro06Cod)
            dcChkLst_Altro06Dex = New DataColumn("ChkLst_Altro06Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro06Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro06Dex)
            dcChkLst_Altro06Yes = New DataColumn("ChkLst_Altro06Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro06Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro06Yes)
            dcChkLst_Altro06No = New DataColumn("ChkLst_Altro06No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro06No.MaxLength = 1
            Columns.Add(dcChkLst_Altro06No)
            dcChkLst_Altro07Cod = New DataColumn("ChkLst_Altro07Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro07Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro07Cod)
            dcChkLst_Altro07Dex = New DataColumn("ChkLst_Altro07Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro07Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro07Dex)
            dcChkLst_Altro07Yes = New DataColumn("ChkLst_Altro07Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro07Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro07Yes)
            dcChkLst_Altro07No = New DataColumn("ChkLst_Altro07No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro07No.MaxLength = 1
            Columns.Add(dcChkLst_Altro07No)
            dcChkLst_Altro08Cod = New DataColumn("ChkLst_Altro08Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro08Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro08Cod)
            dcChkLst_Altro08Dex = New DataColumn("ChkLst_Altro08Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro08Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro08Dex)
            dcChkLst_Altro08Yes = New DataColumn("ChkLst_Altro08Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro08Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro08Yes)
            dcChkLst_Altro08No = New DataColumn("ChkLst_Altro08No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro08No.MaxLength = 1
            Columns.Add(dcChkLst_Altro08No)
            dcChkLst_Altro09Cod = New DataColumn("ChkLst_Altro09Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro09Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro09Cod)
            dcChkLst_Altro09Dex = New DataColumn("ChkLst_Altro09Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro09Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro09Dex)
            dcChkLst_Altro09Yes = New DataColumn("ChkLst_Altro09Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro09Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro09Yes)
            dcChkLst_Altro09No = New DataColumn("ChkLst_Altro09No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro09No.MaxLength = 1
            Columns.Add(dcChkLst_Altro09No)
            dcChkLst_Altro10Cod = New DataColumn("ChkLst_Altro10Cod", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro10Cod.MaxLength = 3
            Columns.Add(dcChkLst_Altro10Cod)
            dcChkLst_Altro10Dex = New DataColumn("ChkLst_Altro10Dex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro10Dex.MaxLength = 100
            Columns.Add(dcChkLst_Altro10Dex)
            dcChkLst_Altro10Yes = New DataColumn("ChkLst_Altro10Yes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro10Yes.MaxLength = 1
            Columns.Add(dcChkLst_Altro10Yes)
            dcChkLst_Altro10No = New DataColumn("ChkLst_Altro10No", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_Altro10No.MaxLength = 1
            Columns.Add(dcChkLst_Altro10No)
            ' ProvConv is Int16. The DatVarConv and OraVarConv pair after it is plain text.
            dcProvConv = New DataColumn("ProvConv", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcProvConv)
            dcDatVarConv = New DataColumn("DatVarConv", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarConv.MaxLength = 8
            Columns.Add(dcDatVarConv)
            dcOraVarConv = New DataColumn("OraVarConv", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarConv.MaxLength = 6
            Columns.Add(dcOraVarConv)
            dcDatVarOmn = New DataColumn("DatVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarOmn.MaxLength = 8
            Columns.Add(dcDatVarOmn)
            dcOraVarOmn = New DataColumn("OraVarOmn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarOmn.MaxLength = 6
            Columns.Add(dcOraVarOmn)
            dcVar_DataF24 = New DataColumn("Var_DataF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_DataF24.MaxLength = 8
            Columns.Add(dcVar_DataF24)
            dcVar_OraF24 = New DataColumn("Var_OraF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_OraF24.MaxLength = 6
            Columns.Add(dcVar_OraF24)
            ' NoTrasfDaF24 and TrasfDaF24Avvenuto are separate one-character flags. The table does
            ' not prevent both being set.
            dcNoTrasfDaF24 = New DataColumn("NoTrasfDaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoTrasfDaF24.MaxLength = 1
            Columns.Add(dcNoTrasfDaF24)
            dcTrasfDaF24Avvenuto = New DataColumn("TrasfDaF24Avvenuto", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTrasfDaF24Avvenuto.MaxLength = 1
            Columns.Add(dcTrasfDaF24Avvenuto)
            dcDatVarTraIva = New DataColumn("DatVarTraIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarTraIva.MaxLength = 8
            Columns.Add(dcDatVarTraIva)
            dcOraVarTraIva = New DataColumn("OraVarTraIva", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarTraIva.MaxLength = 6
            Columns.Add(dcOraVarTraIva)
            dcVar_DataImp = New DataColumn("Var_DataImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_DataImp.MaxLength = 8
            Columns.Add(dcVar_DataImp)
            dcVar_OraImp = New DataColumn("Var_OraImp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_OraImp.MaxLength = 6
            Columns.Add(dcVar_OraImp)
            dcVar_DataBil = New DataColumn("Var_DataBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_DataBil.MaxLength = 8
            Columns.Add(dcVar_DataBil)
            dcVar_OraBil = New DataColumn("Var_OraBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_OraBil.MaxLength = 6
            Columns.Add(dcVar_OraBil)
            dcVar_DataContab = New DataColumn("Var_DataContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_DataContab.MaxLength = 8
            Columns.Add(dcVar_DataContab)
            dcVar_OraContab = New DataColumn("Var_OraContab", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcVar_OraContab.MaxLength = 6
            Columns.Add(dcVar_OraContab)
            dcDatVarPaghe = New DataColumn("DatVarPaghe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarPaghe.MaxLength = 8
            Columns.Add(dcDatVarPaghe)
            dcOraVarPaghe = New DataColumn("OraVarPaghe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarPaghe.MaxLength = 6
            Columns.Add(dcOraVarPaghe)
            dcDatVarTraRH740 = New DataColumn("DatVarTraRH740", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarTraRH740.MaxLength = 8
            Columns.Add(dcDatVarTraRH740)
            dcOraVarTraRH740 = New DataColumn("OraVarTraRH740", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarTraRH740.MaxLength = 6
            Columns.Add(dcOraVarTraRH740)
            ' PeriodoUtDal and PeriodoUtAl each hold at most 6 characters. As text, comparing them
            ' uses character order rather than numeric order.
            dcPeriodoUtDal = New DataColumn("PeriodoUtDal", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPeriodoUtDal.MaxLength = 6
            Columns.Add(dcPeriodoUtDal)
            dcPeriodoUtAl = New DataColumn("PeriodoUtAl", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPeriodoUtAl.MaxLength = 6
            Columns.Add(dcPeriodoUtAl)
            ' ConsideraVersato is Int16. AssenzaStudiCompF and AssenzaStudiCompG after it are
            ' one-character text, distinct from NoStudiCompF and NoStudiCompG added later.
            dcConsideraVersato = New DataColumn("ConsideraVersato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcConsideraVersato)
            dcAssenzaStudiCompF = New DataColumn("AssenzaStudiCompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAssenzaStudiCompF.MaxLength = 1
            Columns.Add(dcAssenzaStudiCompF)
            dcAssenzaStudiCompG = New DataColumn("AssenzaStudiCompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAssenzaStudiCompG.MaxLength = 1
            Columns.Add(dcAssenzaStudiCompG)
            ' InvioAltreCom and RicezAltreCom are added here, long after their _IRAP twins. Their
            ' ordinals are not next to each other.
            dcInvioAltreCom = New DataColumn("InvioAltreCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInvioAltreCom.MaxLength = 1
            Columns.Add(dcInvioAltreCom)
            dcRicezAltreCom = New DataColumn("RicezAltreCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRicezAltreCom.MaxLength = 1
            Columns.Add(dcRicezAltreCom)
            ' ChkLst_TraImpCalc is Int16, unlike the one-character ChkLst_TraImp Yes, No and UnNec
            ' columns it sits beside.
            dcChkLst_TraImpCalc = New DataColumn("ChkLst_TraImpCalc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcChkLst_TraImpCalc)
            ' CodFisInt accepts at most 16 characters, CognomeInt 60, NomeInt 20 and TitoloInt 8.
            ' The _IRAP set below repeats these limits, and values over them are rejected on
            ' assignment.
            dcCodFisInt = New DataColumn("CodFisInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFisInt.MaxLength = 16
            Columns.Add(dcCodFisInt)
            dcCognomeInt = New DataColumn("CognomeInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCognomeInt.MaxLength = 60
            Columns.Add(dcCognomeInt)
            dcNomeInt = New DataColumn("NomeInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNomeInt.MaxLength = 20
            Columns.Add(dcNomeInt)
            ' FirmaInt is Int16, while the other columns of this set are text. The same holds for
            ' FirmaInt_IRAP.
            dcFirmaInt = New DataColumn("FirmaInt", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFirmaInt)
            dcTitoloInt = New DataColumn("TitoloInt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTitoloInt.MaxLength = 8
            Columns.Add(dcTitoloInt)
            dcCodFisInt_IRAP = New DataColumn("CodFisInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodFisInt_IRAP.MaxLength = 16
            Columns.Add(dcCodFisInt_IRAP)
            dcCognomeInt_IRAP = New DataColumn("CognomeInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCognomeInt_IRAP.MaxLength = 60
            Columns.Add(dcCognomeInt_IRAP)
            dcNomeInt_IRAP = New DataColumn("NomeInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNomeInt_IRAP.MaxLength = 20
            Columns.Add(dcNomeInt_IRAP)
            dcFirmaInt_IRAP = New DataColumn("FirmaInt_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFirmaInt_IRAP)
            dcTitoloInt_IRAP = New DataColumn("TitoloInt_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTitoloInt_IRAP.MaxLength = 8
            Columns.Add(dcTitoloInt_IRAP)
            ' NumS_StartUp, NumS_ZFU and NumS_ZES are Int16 counters added outside the main NumS
            ' block.
            dcNumS_StartUp = New DataColumn("NumS_StartUp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_StartUp)
            dcNumS_ZFU = New DataColumn("NumS_ZFU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_ZFU)
            dcNumS_ZES = New DataColumn("NumS_ZES", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_ZES)
            dcImpTelem = New DataColumn("ImpTelem", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcImpTelem.MaxLength = 1
            Columns.Add(dcImpTelem)
            dcDichStudiChiusa = New DataColumn("DichStudiChiusa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDichStudiChiusa.MaxLength = 1
            Columns.Add(dcDichStudiChiusa)
            ' The column is named DichStudiAnamalia. Name-based access must use that exact
            ' spelling.
            dcDichStudiAnamalia = New DataColumn("DichStudiAnamalia", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDichStudiAnamalia.MaxLength = 1
            Columns.Add(dcDichStudiAnamalia)
            dcDichStudiStampata = New DataColumn("DichStudiStampata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDichStudiStampata.MaxLength = 1
            Columns.Add(dcDichStudiStampata)
            ' Old_CompTR is added here, far from the other Old_Comp columns. Bridator ordinal is not
            ' next to theirs, so an index-range loop over the Old_Comp block does not reach it.
            ' The same applies to Old_CompDI and Old_CompVO, added further down.
            dcOld_CompTR = New DataColumn("Old_CompTR", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompTR.MaxLength = 1
            Columns.Add(dcOld_CompTR)
            ' Calcolo_FRedditi and Calcolo_FIrap are Int16, unlike most state flags, which are
            ' one-character text.
            dcCalcolo_FRedditi = New DataColumn("Calcolo_FRedditi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcolo_FRedditi)
            dcCalcolo_FIrap = New DataColumn("Calcolo_FIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcolo_FIrap)
            ' NumOPSezI is added far from NumOP. It does not follow NumOP in ordinal order.
            dcNumOPSezI = New DataColumn("NumOPSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumOPSezI)
            dcStaSoloCol = New DataColumn("StaSoloCol", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStaSoloCol)
            ' DicCompilata and DicCompilata_Irap are separate one-character flags.
            dcDicCompilata = New DataColumn("DicCompilata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicCompilata.MaxLength = 1
            Columns.Add(dcDicCompilata)
            dcDicCompilata_Irap = New DataColumn("DicCompilata_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDicCompilata_Irap.MaxLength = 1
            Columns.Add(dcDicCompilata_Irap)
            ' DatPresDichIntRed is a third filing date beside DatPresDich and DatPresDich_IRAP. It
            ' holds the same 8 characters.
            dcDatPresDichIntRed = New DataColumn("DatPresDichIntRed", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatPresDichIntRed.MaxLength = 8
            Columns.Add(dcDatPresDichIntRed)
            dcStabOrg = New DataColumn("StabOrg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStabOrg.MaxLength = 1
            Columns.Add(dcStabOrg)
            ' NumModSocAgr is Int16, so it is capped at 32,767.
            dcNumModSocAgr = New DataColumn("NumModSocAgr", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumModSocAgr)
            ' These NumIns_ columns are Int64 like the earlier ones, but they are not next to them
            ' by ordinal.
            dcNumIns_RH = New DataColumn("NumIns_RH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RH)
            dcNumIns_RL = New DataColumn("NumIns_RL", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RL)
            dcNumIns_RMSezI = New DataColumn("NumIns_RMSezI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezI)
            dcNumIns_RMSezII = New DataColumn("NumIns_RMSezII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezII)
            dcNumIns_RMSezIII = New DataColumn("NumIns_RMSezIII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezIII)
            dcNumIns_RMSezIV = New DataColumn("NumIns_RMSezIV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezIV)
            dcNumIns_RMSezV = New DataColumn("NumIns_RMSezV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezV)
            dcNumIns_RMSezVI = New DataColumn("NumIns_RMSezVI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezVI)
            dcNumIns_RMSezVII = New DataColumn("NumIns_RMSezVII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumIns_RMSezVII)
            ' NumX, NumRighiXSezII and NumRighiXSezIV are Int16 counters added outside the main
            ' Num block.
            dcNumX = New DataColumn("NumX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumX)
            dcNumRighiXSezII = New DataColumn("NumRighiXSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumRighiXSezII)
            dcNumRighiXSezIV = New DataColumn("NumRighiXSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumRighiXSezIV)
            ' Infedele and Infedele_Irap are Int16, not one-character text.
            dcInfedele = New DataColumn("Infedele", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcInfedele)
            dcInfedele_Irap = New DataColumn("Infedele_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcInfedele_Irap)
            ' CollegamentoStudi is a one-character flag.
            dcCollegamentoStudi = New DataColumn("CollegamentoStudi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCollegamentoStudi.MaxLength = 1
            Columns.Add(dcCollegamentoStudi)
            ' NumRighiRACont and NumRighiRBCont are Int16 counters, each capped at 32,767.
            dcNumRighiRACont = New DataColumn("NumRighiRACont", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumRighiRACont)
            dcNumRighiRBCont = New DataColumn("NumRighiRBCont", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumRighiRBCont)
            ' StatoMessaggiRedd and StatoMessaggiIrap are Int16 states. The rest of the
            ' StatoMessaggi columns are added much later.
            dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRedd)
            dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiIrap)
            ' RichDirCam, CompDirCam and Old_DirCam form one triple. The Old_ column drops "Comp"
            ' from bridator name, unlike the Old_Comp group.
            dcRichDirCam = New DataColumn("RichDirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichDirCam.MaxLength = 1
            Columns.Add(dcRichDirCam)
            dcCompDirCam = New DataColumn("CompDirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompDirCam.MaxLength = 1
            Columns.Add(dcCompDirCam)
            dcOld_DirCam = New DataColumn("Old_DirCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_DirCam.MaxLength = 1
            Columns.Add(dcOld_DirCam)
            ' Start of the checklist items that have only Yes and No columns. Code written for the
            ' three-column items must not look for an UnNec here.
            dcChkLst_LibriContYes = New DataColumn("ChkLst_LibriContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibriContYes.MaxLength = 1
            Columns.Add(dcChkLst_LibriContYes)
            dcChkLst_LibriContNo = New DataColumn("ChkLst_LibriContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibriContNo.MaxLength = 1
            Columns.Add(dcChkLst_LibriContNo)
            dcChkLst_LibroGiorYes = New DataColumn("ChkLst_LibroGiorYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibroGiorYes.MaxLength = 1
            Columns.Add(dcChkLst_LibroGiorYes)
            dcChkLst_LibroGiorNo = New DataColumn("ChkLst_LibroGiorNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibroGiorNo.MaxLength = 1
            Columns.Add(dcChkLst_LibroGiorNo)
            dcChkLst_RegBeniYes = New DataColumn("ChkLst_RegBeniYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RegBeniYes.MaxLength = 1
            Columns.Add(dcChkLst_RegBeniYes)
            dcChkLst_RegBeniNo = New DataColumn("ChkLst_RegBeniNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RegBeniNo.MaxLength = 1
            Columns.Add(dcChkLst_RegBeniNo)
            dcChkLst_LibroInveYes = New DataColumn("ChkLst_LibroInveYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibroInveYes.MaxLength = 1
            Columns.Add(dcChkLst_LibroInveYes)
            dcChkLst_LibroInveNo = New DataColumn("ChkLst_LibroInveNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_LibroInveNo.MaxLength = 1
            Columns.Add(dcChkLst_LibroInveNo)
            dcChkLst_ScritContYes = New DataColumn("ChkLst_ScritContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ScritContYes.MaxLength = 1
            Columns.Add(dcChkLst_ScritContYes)
            dcChkLst_ScritContNo = New DataColumn("ChkLst_ScritContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ScritContNo.MaxLength = 1
            Columns.Add(dcChkLst_ScritContNo)
            dcChkLst_RegScrittYes = New DataColumn("ChkLst_RegScrittYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RegScrittYes.MaxLength = 1
            Columns.Add(dcChkLst_RegScrittYes)
            dcChkLst_RegScrittNo = New DataColumn("ChkLst_RegScrittNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RegScrittNo.MaxLength = 1
            Columns.Add(dcChkLst_RegScrittNo)
            dcChkLst_DepBilYes = New DataColumn("ChkLst_DepBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DepBilYes.MaxLength = 1
            Columns.Add(dcChkLst_DepBilYes)
            dcChkLst_DepBilNo = New DataColumn("ChkLst_DepBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_DepBilNo.MaxLength = 1
            Columns.Add(dcChkLst_DepBilNo)
            dcChkLst_UtileRFYes = New DataColumn("ChkLst_UtileRFYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_UtileRFYes.MaxLength = 1
            Columns.Add(dcChkLst_UtileRFYes)
            dcChkLst_UtileRFNo = New DataColumn("ChkLst_UtileRFNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_UtileRFNo.MaxLength = 1
            Columns.Add(dcChkLst_UtileRFNo)
            dcChkLst_RettFiscFYes = New DataColumn("ChkLst_RettFiscFYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RettFiscFYes.MaxLength = 1
            Columns.Add(dcChkLst_RettFiscFYes)
            dcChkLst_RettFiscFNo = New DataColumn("ChkLst_RettFiscFNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RettFiscFNo.MaxLength = 1
            Columns.Add(dcChkLst_RettFiscFNo)
            dcChkLst_RettFiscGYes = New DataColumn("ChkLst_RettFiscGYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RettFiscGYes.MaxLength = 1
            Columns.Add(dcChkLst_RettFiscGYes)
            dcChkLst_RettFiscGNo = New DataColumn("ChkLst_RettFiscGNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RettFiscGNo.MaxLength = 1
            Columns.Add(dcChkLst_RettFiscGNo)
            dcChkLst_CredEmergYes = New DataColumn("ChkLst_CredEmergYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CredEmergYes.MaxLength = 1
            Columns.Add(dcChkLst_CredEmergYes)
            dcChkLst_CredEmergNo = New DataColumn("ChkLst_CredEmergNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CredEmergNo.MaxLength = 1
            Columns.Add(dcChkLst_CredEmergNo)
            dcChkLst_CompAnnoYes = New DataColumn("ChkLst_CompAnnoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompAnnoYes.MaxLength = 1
            Columns.Add(dcChkLst_CompAnnoYes)
            dcChkLst_CompAnnoNo = New DataColumn("ChkLst_CompAnnoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CompAnnoNo.MaxLength = 1
            Columns.Add(dcChkLst_CompAnnoNo)
            dcChkLst_ConF24SalYes = New DataColumn("ChkLst_ConF24SalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConF24SalYes.MaxLength = 1
            Columns.Add(dcChkLst_ConF24SalYes)
            dcChkLst_ConF24SalNo = New DataColumn("ChkLst_ConF24SalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConF24SalNo.MaxLength = 1
            Columns.Add(dcChkLst_ConF24SalNo)
            dcChkLst_ConF24AccYes = New DataColumn("ChkLst_ConF24AccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConF24AccYes.MaxLength = 1
            Columns.Add(dcChkLst_ConF24AccYes)
            dcChkLst_ConF24AccNo = New DataColumn("ChkLst_ConF24AccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ConF24AccNo.MaxLength = 1
            Columns.Add(dcChkLst_ConF24AccNo)
            dcChkLst_RitenSubYes = New DataColumn("ChkLst_RitenSubYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RitenSubYes.MaxLength = 1
            Columns.Add(dcChkLst_RitenSubYes)
            dcChkLst_RitenSubNo = New DataColumn("ChkLst_RitenSubNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_RitenSubNo.MaxLength = 1
            Columns.Add(dcChkLst_RitenSubNo)
            dcChkLst_CreImpIndYes = New DataColumn("ChkLst_CreImpIndYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CreImpIndYes.MaxLength = 1
            Columns.Add(dcChkLst_CreImpIndYes)
            dcChkLst_CreImpIndNo = New DataColumn("ChkLst_CreImpIndNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_CreImpIndNo.MaxLength = 1
            Columns.Add(dcChkLst_CreImpIndNo)
            dcChkLst_PerdPregYes = New DataColumn("ChkLst_PerdPregYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PerdPregYes.MaxLength = 1
            Columns.Add(dcChkLst_PerdPregYes)
            dcChkLst_PerdPregNo = New DataColumn("ChkLst_PerdPregNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_PerdPregNo.MaxLength = 1
            Columns.Add(dcChkLst_PerdPregNo)
            dcChkLst_UtiPerPreYes = New DataColumn("ChkLst_UtiPerPreYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_UtiPerPreYes.MaxLength = 1
            Columns.Add(dcChkLst_UtiPerPreYes)
            dcChkLst_UtiPerPreNo = New DataColumn("ChkLst_UtiPerPreNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_UtiPerPreNo.MaxLength = 1
            Columns.Add(dcChkLst_UtiPerPreNo)
            dcChkLst_ContrPosYes = New DataColumn("ChkLst_ContrPosYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ContrPosYes.MaxLength = 1
            Columns.Add(dcChkLst_ContrPosYes)
            dcChkLst_ContrPosNo = New DataColumn("ChkLst_ContrPosNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ContrPosNo.MaxLength = 1
            Columns.Add(dcChkLst_ContrPosNo)
            dcChkLst_VistoConYes = New DataColumn("ChkLst_VistoConYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_VistoConYes.MaxLength = 1
            Columns.Add(dcChkLst_VistoConYes)
            dcChkLst_VistoConNo = New DataColumn("ChkLst_VistoConNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_VistoConNo.MaxLength = 1
            Columns.Add(dcChkLst_VistoConNo)
            ' DatChkLst_Redd holds at most 8 characters and stands apart from the ChkLst_ answer
            ' columns before it.
            dcDatChkLst_Redd = New DataColumn("DatChkLst_Redd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatChkLst_Redd.MaxLength = 8
            Columns.Add(dcDatChkLst_Redd)
            ' The ChkLstI_ set is not a full copy of the ChkLst_ set above. It adds BilIrap,
            ' DedIrap and RettFiscI, and has no RettFiscF, RettFiscG, RitenSub, CreImpInd,
            ' PerdPreg or UtiPerPre columns.
            dcChkLstI_LibriContYes = New DataColumn("ChkLstI_LibriContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibriContYes.MaxLength = 1
            Columns.Add(dcChkLstI_LibriContYes)
            dcChkLstI_LibriContNo = New DataColumn("ChkLstI_LibriContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibriContNo.MaxLength = 1
            Columns.Add(dcChkLstI_LibriContNo)
            dcChkLstI_LibroGiorYes = New DataColumn("ChkLstI_LibroGiorYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibroGiorYes.MaxLength = 1
            Columns.Add(dcChkLstI_LibroGiorYes)
            dcChkLstI_LibroGiorNo = New DataColumn("ChkLstI_LibroGiorNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibroGiorNo.MaxLength = 1
            Columns.Add(dcChkLstI_LibroGiorNo)
            dcChkLstI_RegBeniYes = New DataColumn("ChkLstI_RegBeniYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RegBeniYes.MaxLength = 1
            Columns.Add(dcChkLstI_RegBeniYes)
            dcChkLstI_RegBeniNo = New DataColumn("ChkLstI_RegBeniNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RegBeniNo.MaxLength = 1
            Columns.Add(dcChkLstI_RegBeniNo)
            dcChkLstI_LibroInveYes = New DataColumn("ChkLstI_LibroInveYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibroInveYes.MaxLength = 1
            Columns.Add(dcChkLstI_LibroInveYes)
            dcChkLstI_LibroInveNo = New DataColumn("ChkLstI_LibroInveNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_LibroInveNo.MaxLength = 1
            Columns.Add(dcChkLstI_LibroInveNo)
            dcChkLstI_ScritContYes = New DataColumn("ChkLstI_ScritContYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ScritContYes.MaxLength = 1
            Columns.Add(dcChkLstI_ScritContYes)
            dcChkLstI_ScritContNo = New DataColumn("ChkLstI_ScritContNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ScritContNo.MaxLength = 1
            Columns.Add(dcChkLstI_ScritContNo)
            dcChkLstI_RegScrittYes = New DataColumn("ChkLstI_RegScrittYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RegScrittYes.MaxLength = 1
            Columns.Add(dcChkLstI_RegScrittYes)
            dcChkLstI_RegScrittNo = New DataColumn("ChkLstI_RegScrittNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RegScrittNo.MaxLength = 1
            Columns.Add(dcChkLstI_RegScrittNo)
            dcChkLstI_DepBilYes = New DataColumn("ChkLstI_DepBilYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_DepBilYes.MaxLength = 1
            Columns.Add(dcChkLstI_DepBilYes)
            dcChkLstI_DepBilNo = New DataColumn("ChkLstI_DepBilNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_DepBilNo.MaxLength = 1
            Columns.Add(dcChkLstI_DepBilNo)
            dcChkLstI_BilIrapYes = New DataColumn("ChkLstI_BilIrapYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_BilIrapYes.MaxLength = 1
            Columns.Add(dcChkLstI_BilIrapYes)
            dcChkLstI_BilIrapNo = New DataColumn("ChkLstI_BilIrapNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_BilIrapNo.MaxLength = 1
            Columns.Add(dcChkLstI_BilIrapNo)
            dcChkLstI_DedIrapYes = New DataColumn("ChkLstI_DedIrapYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_DedIrapYes.MaxLength = 1
            Columns.Add(dcChkLstI_DedIrapYes)
            dcChkLstI_DedIrapNo = New DataColumn("ChkLstI_DedIrapNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_DedIrapNo.MaxLength = 1
            Columns.Add(dcChkLstI_DedIrapNo)
            dcChkLstI_RettFiscIYes = New DataColumn("ChkLstI_RettFiscIYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RettFiscIYes.MaxLength = 1
            Columns.Add(dcChkLstI_RettFiscIYes)
            dcChkLstI_RettFiscINo = New DataColumn("ChkLstI_RettFiscINo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_RettFiscINo.MaxLength = 1
            Columns.Add(dcChkLstI_RettFiscINo)
            dcChkLstI_CredEmergYes = New DataColumn("ChkLstI_CredEmergYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_CredEmergYes.MaxLength = 1
            Columns.Add(dcChkLstI_CredEmergYes)
            dcChkLstI_CredEmergNo = New DataColumn("ChkLstI_CredEmergNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_CredEmergNo.MaxLength = 1
            Columns.Add(dcChkLstI_CredEmergNo)
            dcChkLstI_CompAnnoYes = New DataColumn("ChkLstI_CompAnnoYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_CompAnnoYes.MaxLength = 1
            Columns.Add(dcChkLstI_CompAnnoYes)
            dcChkLstI_CompAnnoNo = New DataColumn("ChkLstI_CompAnnoNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_CompAnnoNo.MaxLength = 1
            Columns.Add(dcChkLstI_CompAnnoNo)
            dcChkLstI_ConF24SalYes = New DataColumn("ChkLstI_ConF24SalYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ConF24SalYes.MaxLength = 1
            Columns.Add(dcChkLstI_ConF24SalYes)
            dcChkLstI_ConF24SalNo = New DataColumn("ChkLstI_ConF24SalNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ConF24SalNo.MaxLength = 1
            Columns.Add(dcChkLstI_ConF24SalNo)
            dcChkLstI_ConF24AccYes = New DataColumn("ChkLstI_ConF24AccYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ConF24AccYes.MaxLength = 1
            Columns.Add(dcChkLstI_ConF24AccYes)
            dcChkLstI_ConF24AccNo = New DataColumn("ChkLstI_ConF24AccNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ConF24AccNo.MaxLength = 1
            Columns.Add(dcChkLstI_ConF24AccNo)
            dcChkLstI_ContrPosYes = New DataColumn("ChkLstI_ContrPosYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ContrPosYes.MaxLength = 1
            Columns.Add(dcChkLstI_ContrPosYes)
            dcChkLstI_ContrPosNo = New DataColumn("ChkLstI_ContrPosNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_ContrPosNo.MaxLength = 1
            Columns.Add(dcChkLstI_ContrPosNo)
            dcChkLstI_VistoConYes = New DataColumn("ChkLstI_VistoConYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_VistoConYes.MaxLength = 1
            Columns.Add(dcChkLstI_VistoConYes)
            dcChkLstI_VistoConNo = New DataColumn("ChkLstI_VistoConNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLstI_VistoConNo.MaxLength = 1
            Columns.Add(dcChkLstI_VistoConNo)
            ' DatChkLst_Irap holds up to 8 characters, with the same text-sorting rules as
            ' DatChkLst_Redd.
            dcDatChkLst_Irap = New DataColumn("DatChkLst_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatChkLst_Irap.MaxLength = 8
            Columns.Add(dcDatChkLst_Irap)
            ' NoStudiCompG is added before NoStudiCompF. They are separate from AssenzaStudiCompF
            ' and AssenzaStudiCompG.
            dcNoStudiCompG = New DataColumn("NoStudiCompG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoStudiCompG.MaxLength = 1
            Columns.Add(dcNoStudiCompG)
            dcNoStudiCompF = New DataColumn("NoStudiCompF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoStudiCompF.MaxLength = 1
            Columns.Add(dcNoStudiCompF)
            dcOld_CompDI = New DataColumn("Old_CompDI", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompDI.MaxLength = 1
            Columns.Add(dcOld_CompDI)
            dcOld_CompVO = New DataColumn("Old_CompVO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOld_CompVO.MaxLength = 1
            Columns.Add(dcOld_CompVO)
            ' ProspVerifica, LasRiep and FromPCH4 are one-character flags.
            dcProspVerifica = New DataColumn("ProspVerifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProspVerifica.MaxLength = 1
            Columns.Add(dcProspVerifica)
            dcLasRiep = New DataColumn("LasRiep", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcLasRiep.MaxLength = 1
            Columns.Add(dcLasRiep)
            dcFromPCH4 = New DataColumn("FromPCH4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFromPCH4.MaxLength = 1
            Columns.Add(dcFromPCH4)
            ' PresTardiva and PresTardiva_Irap are Int16.
            dcPresTardiva = New DataColumn("PresTardiva", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPresTardiva)
            dcPresTardiva_Irap = New DataColumn("PresTardiva_Irap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPresTardiva_Irap)
            ' DatVarRXdaF24 and OraVarRXdaF24 are a date and time pair with no operator column.
            dcDatVarRXdaF24 = New DataColumn("DatVarRXdaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarRXdaF24.MaxLength = 8
            Columns.Add(dcDatVarRXdaF24)
            dcOraVarRXdaF24 = New DataColumn("OraVarRXdaF24", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarRXdaF24.MaxLength = 6
            Columns.Add(dcOraVarRXdaF24)
            dcNumS_RighiS45 = New DataColumn("NumS_RighiS45", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS45)
            ' FlagEsoneroVistoConf is Int16, separate from the one-character EsoneroVistoConf
            ' column added much earlier.
            dcFlagEsoneroVistoConf = New DataColumn("FlagEsoneroVistoConf", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFlagEsoneroVistoConf)
            ' Start of the StatoMessaggi block, one Int16 per suffix. Like the counters, each
            ' starts as DBNull, so a state check must handle DBNull before comparing numbers.
            dcStatoMessaggiIMP = New DataColumn("StatoMessaggiIMP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiIMP)
            dcStatoMessaggiANA = New DataColumn("StatoMessaggiANA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiANA)
            dcStatoMessaggiAC = New DataColumn("StatoMessaggiAC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiAC)
            dcStatoMessaggiSOCNOOP = New DataColumn("StatoMessaggiSOCNOOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiSOCNOOP)
            dcStatoMessaggiRN = New DataColumn("StatoMessaggiRN", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRN)
            dcStatoMessaggiRE = New DataColumn("StatoMessaggiRE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRE)
            dcStatoMessaggiRF = New DataColumn("StatoMessaggiRF", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRF)
            dcStatoMessaggiRG = New DataColumn("StatoMessaggiRG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRG)
            dcStatoMessaggiRJ = New DataColumn("StatoMessaggiRJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRJ)
            dcStatoMessaggiRU = New DataColumn("StatoMessaggiRU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRU)
            dcStatoMessaggiRQ = New DataColumn("StatoMessaggiRQ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRQ)
            dcStatoMessaggiRA = New DataColumn("StatoMessaggiRA", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRA)
            dcStatoMessaggiRB = New DataColumn("StatoMessaggiRB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRB)
            dcStatoMessaggiRD = New DataColumn("StatoMessaggiRD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRD)
            dcStatoMessaggiRT = New DataColumn("StatoMessaggiRT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRT)
            dcStatoMessaggiFC = New DataColumn("StatoMessaggiFC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiFC)
            dcStatoMessaggiDI = New DataColumn("StatoMessaggiDI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiDI)
            dcStatoMessaggiEC = New DataColumn("StatoMessaggiEC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiEC)
            dcStatoMessaggiRX = New DataColumn("StatoMessaggiRX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRX)
            dcStatoMessaggiACC = New DataColumn("StatoMessaggiACC", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiACC)
            dcStatoMessaggiDIRCAM = New DataColumn("StatoMessaggiDIRCAM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiDIRCAM)
            dcStatoMessaggiRH = New DataColumn("StatoMessaggiRH", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRH)
            dcStatoMessaggiIP = New DataColumn("StatoMessaggiIP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiIP)
            dcStatoMessaggiRP = New DataColumn("StatoMessaggiRP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRP)
            dcStatoMessaggiRV = New DataColumn("StatoMessaggiRV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRV)
            ' StatoMessaggiRV2 has no underscore, while RichV_2, CompV_2 and Old_CompV_2 do. The
            ' name has to be written as it is.
            dcStatoMessaggiRV2 = New DataColumn("StatoMessaggiRV2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRV2)
            dcStatoMessaggiTR = New DataColumn("StatoMessaggiTR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiTR)
            dcStatoMessaggiRL = New DataColumn("StatoMessaggiRL", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRL)
            dcStatoMessaggiRM = New DataColumn("StatoMessaggiRM", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRM)
            dcStatoMessaggiRW = New DataColumn("StatoMessaggiRW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRW)
            dcStatoMessaggiROII = New DataColumn("StatoMessaggiROII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiROII)
            dcStatoMessaggiRS = New DataColumn("StatoMessaggiRS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiRS)
            dcStatoMessaggiOP = New DataColumn("StatoMessaggiOP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiOP)
            ' The plain-return exemption columns are named EsoneroVistoConf and
            ' FlagEsoneroVistoConf, while this pair uses EsoneroVC_IRAP and FlagEsoneroVC_IRAP.
            ' Appending "_IRAP" to a plain column name does not always produce an existing column.
            dcFlagEsoneroVC_IRAP = New DataColumn("FlagEsoneroVC_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcFlagEsoneroVC_IRAP)
            ' EsoneroVC_IRAP is one-character text, while FlagEsoneroVC_IRAP just above is Int16.
            ' They are distinct columns of different types, and nothing in the table keeps them
            ' consistent with each other.
            dcEsoneroVC_IRAP = New DataColumn("EsoneroVC_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEsoneroVC_IRAP.MaxLength = 1
            Columns.Add(dcEsoneroVC_IRAP)
            ' DatVarImpCaFi and OraVarImpCaFi stamp the ImpCaFi checklist item that follows.
            ' ImpCasFiscEseguito is a separate flag with a longer name.
            dcDatVarImpCaFi = New DataColumn("DatVarImpCaFi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarImpCaFi.MaxLength = 8
            Columns.Add(dcDatVarImpCaFi)
            dcOraVarImpCaFi = New DataColumn("OraVarImpCaFi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarImpCaFi.MaxLength = 6
            Columns.Add(dcOraVarImpCaFi)
            dcChkLst_ImpCaFiYes = New DataColumn("ChkLst_ImpCaFiYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpCaFiYes.MaxLength = 1
            Columns.Add(dcChkLst_ImpCaFiYes)
            dcChkLst_ImpCaFiNo = New DataColumn("ChkLst_ImpCaFiNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpCaFiNo.MaxLength = 1
            Columns.Add(dcChkLst_ImpCaFiNo)
            dcChkLst_ImpCaFiUnNec = New DataColumn("ChkLst_ImpCaFiUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpCaFiUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ImpCaFiUnNec)
            dcImpCasFiscEseguito = New DataColumn("ImpCasFiscEseguito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcImpCasFiscEseguito.MaxLength = 1
            Columns.Add(dcImpCasFiscEseguito)
            ' CompIntCorr, RichIntCorr and StatoMessaggiINTCORR are one-character, one-character
            ' and Int16.
            dcCompIntCorr = New DataColumn("CompIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompIntCorr.MaxLength = 1
            Columns.Add(dcCompIntCorr)
            dcRichIntCorr = New DataColumn("RichIntCorr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRichIntCorr.MaxLength = 1
            Columns.Add(dcRichIntCorr)
            dcStatoMessaggiINTCORR = New DataColumn("StatoMessaggiINTCORR", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoMessaggiINTCORR)
            ' DatVarAccRidPrev and OraVarAccRidPrev are a date and time pair with no operator
            ' column.
            dcDatVarAccRidPrev = New DataColumn("DatVarAccRidPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarAccRidPrev.MaxLength = 8
            Columns.Add(dcDatVarAccRidPrev)
            dcOraVarAccRidPrev = New DataColumn("OraVarAccRidPrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarAccRidPrev.MaxLength = 6
            Columns.Add(dcOraVarAccRidPrev)
            ' NumS_RighiS490 and NumS_PatentBox are Int16 counters.
            dcNumS_RighiS490 = New DataColumn("NumS_RighiS490", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS490)
            dcNumS_PatentBox = New DataColumn("NumS_PatentBox", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_PatentBox)
            ' PresVistoSuperBonus is a one-character flag.
            dcPresVistoSuperBonus = New DataColumn("PresVistoSuperBonus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPresVistoSuperBonus.MaxLength = 1
            Columns.Add(dcPresVistoSuperBonus)
            ' DataAcc and DataAcc_IRAP each hold 8 characters of text, sorted by characters rather
            ' than by date value.
            dcDataAcc = New DataColumn("DataAcc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataAcc.MaxLength = 8
            Columns.Add(dcDataAcc)
            dcDataAcc_IRAP = New DataColumn("DataAcc_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataAcc_IRAP.MaxLength = 8
            Columns.Add(dcDataAcc_IRAP)
            ' DatVarImpPDS and OraVarImpPDS stamp the ImpPDS checklist item that follows.
            ' ImpPDSEseguito is a separate flag.
            dcDatVarImpPDS = New DataColumn("DatVarImpPDS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarImpPDS.MaxLength = 8
            Columns.Add(dcDatVarImpPDS)
            dcOraVarImpPDS = New DataColumn("OraVarImpPDS", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarImpPDS.MaxLength = 6
            Columns.Add(dcOraVarImpPDS)
            dcChkLst_ImpPDSYes = New DataColumn("ChkLst_ImpPDSYes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpPDSYes.MaxLength = 1
            Columns.Add(dcChkLst_ImpPDSYes)
            dcChkLst_ImpPDSNo = New DataColumn("ChkLst_ImpPDSNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpPDSNo.MaxLength = 1
            Columns.Add(dcChkLst_ImpPDSNo)
            dcChkLst_ImpPDSUnNec = New DataColumn("ChkLst_ImpPDSUnNec", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChkLst_ImpPDSUnNec.MaxLength = 1
            Columns.Add(dcChkLst_ImpPDSUnNec)
            dcImpPDSEseguito = New DataColumn("ImpPDSEseguito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcImpPDSEseguito.MaxLength = 1
            Columns.Add(dcImpPDSEseguito)
            ' NumS_RighiS45c15 is distinct from NumS_RighiS45, added earlier. Both are Int16.
            dcNumS_RighiS45c15 = New DataColumn("NumS_RighiS45c15", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumS_RighiS45c15)
            ' StatoArchModRedd, StatoArchImpRedd and StatoArchProsp are Int16 states. The stamp
            ' triple after them uses the usual 8, 6 and 10 limits.
            dcStatoArchModRedd = New DataColumn("StatoArchModRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoArchModRedd)
            dcStatoArchImpRedd = New DataColumn("StatoArchImpRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoArchImpRedd)
            dcStatoArchProsp = New DataColumn("StatoArchProsp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcStatoArchProsp)
            dcDatVarArch = New DataColumn("DatVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVarArch.MaxLength = 8
            Columns.Add(dcDatVarArch)
            dcOraVarArch = New DataColumn("OraVarArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVarArch.MaxLength = 6
            Columns.Add(dcOraVarArch)
            dcSiglaOpArch = New DataColumn("SiglaOpArch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSiglaOpArch.MaxLength = 10
            Columns.Add(dcSiglaOpArch)
            ' Pubblica and Notifica are the last one-character flags before the system columns
            ' that form the key and the identity.
            dcPubblica = New DataColumn("Pubblica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcPubblica.MaxLength = 1
            Columns.Add(dcPubblica)
            dcNotifica = New DataColumn("Notifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNotifica.MaxLength = 1
            Columns.Add(dcNotifica)
            ' Sys_NumArc is the third part of the unique key and holds at most 3 characters.
            ' Unlike ChiavePadre and ChiaveCustom, it carries no "PK" extended property. Code that
            ' finds key columns by that marker therefore finds only two of the three, while the
            ' PrimaryKey set by the constraint still has all three.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)
            ' Sys_Identity is numbered by the DataTable itself, counting per table instance;
            ' nothing is fetched from a store. A value supplied explicitly, for example while
            ' loading, is kept as given instead of being generated. Int32 caps it at
            ' 2,147,483,647.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' AllowDBNull False means code must never clear Sys_Identity back to DBNull on an
            ' existing row. The auto-increment only fills it for new rows.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            ' With seed 1 and step 1, three rows added to an empty table receive 1, 2 and 3. If
            ' the row holding 3 is then removed, the next new row still receives 4, because the
            ' counter only moves forward and never reuses values.
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)
            ' Sys_NumDic refuses DBNull but has no DefaultValue and no auto-increment. NewRow
            ' therefore leaves it DBNull, and every caller must set it before Rows.Add or the add
            ' throws NoNullAllowedException. It is Int32, so it is not covered by any MaxLength
            ' rule.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' Declares the record's three-part unique key. The final True also makes ChiavePadre,
            ' ChiaveCustom and Sys_NumArc the table's PrimaryKey, in that order. It must run after
            ' all three columns are in Columns, because a constraint can only name columns that
            ' already belong to this table. Joining the primary key sets AllowDBNull to False on
            ' all three, so a row with any key part left as DBNull is rejected on Rows.Add. While
            ' constraints are enforced, adding or loading a second row with the same three values
            ' throws ConstraintException. Rows.Find must receive the three values in this same
            ' order: ChiavePadre first, then ChiaveCustom, then Sys_NumArc. Unless CaseSensitive
            ' is turned on for the table or bridator DataSet, keys that differ only in letter case
            ' count as duplicates. The name Uqc750_088 must stay unique among this table's
            ' constraints, or Constraints.Add throws DuplicateNameException.
            Constraints.Add(New UniqueConstraint("Uqc750_088", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

        End Sub

    End Class
End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase

        ''' <summary>
        ''' Every property in this table hands back the DataColumn object held in bridator field, never a
        ''' row value. Callers pass that object to a row, as in row(tbl.GestF24Column). This skips
        ''' the by-name lookup that a string index needs. ReadOnly only stops the property from
        ''' being pointed at another column. The returned column's own settings, such as caption,
        ''' default value and bridator ReadOnly flag, can still be changed through the object.
        ''' </summary>
        Public ReadOnly Property GestF24Column() As DataColumn
            Get
                ' The getter returns the field exactly as it is. If the field has not been
                ' assigned for this instance, the property yields Nothing, and indexing a row with
                ' Nothing throws instead of reading a value.
                Return dcGestF24
            End Get
        End Property

        ''' <summary>
        ''' DaCalcolare is bridator own column and is separate from Ricalcola750 further down. Nothing
        ''' here ties the two together.
        ''' </summary>
        Public ReadOnly Property DaCalcolareColumn() As DataColumn
            Get
                Return dcDaCalcolare
            End Get
        End Property

        ''' <summary>
        ''' The count columns start here, under the NumS_ and NumIns_ prefixes. A count cell that
        ''' was never written holds DBNull.Value rather than zero. Check IsNull on the row before
        ''' converting, or the conversion throws.
        ''' </summary>
        Public ReadOnly Property NumS_F_CFCColumn() As DataColumn
            Get
                Return dcNumS_F_CFC
            End Get
        End Property

        Public ReadOnly Property NumS_G_CFCColumn() As DataColumn
            Get
                Return dcNumS_G_CFC
            End Get
        End Property

        ''' <summary>
        ''' The NumIns_ counts run one per section named in the suffix. The RM counts come later in
        ''' the table, beginning with NumIns_RMSezI.
        ''' </summary>
        Public ReadOnly Property NumIns_TerColumn() As DataColumn
            Get
                Return dcNumIns_Ter
            End Get
        End Property

        Public ReadOnly Property NumIns_FabColumn() As DataColumn
            Get
                Return dcNumIns_Fab
            End Get
        End Property

        Public ReadOnly Property NumIns_RO_IColumn() As DataColumn
            Get
                Return dcNumIns_RO_I
            End Get
        End Property

        Public ReadOnly Property NumIns_RO_IIColumn() As DataColumn
            Get
                Return dcNumIns_RO_II
            End Get
        End Property

        Public ReadOnly Property NumIns_RPColumn() As DataColumn
            Get
                Return dcNumIns_RP
            End Get
        End Property

        Public ReadOnly Property NumIns_RV_IColumn() As DataColumn
            Get
                Return dcNumIns_RV_I
            End Get
        End Property

        Public ReadOnly Property NumIns_RWColumn() As DataColumn
            Get
                Return dcNumIns_RW
            End Get
        End Property

        ''' <summary>
        ''' The two DicErr columns are separate, one for Redditi and one for Studi. Clearing one
        ''' does not touch the other.
        ''' </summary>
        Public ReadOnly Property DicErrRedditiColumn() As DataColumn
            Get
                Return dcDicErrRedditi
            End Get
        End Property

        Public ReadOnly Property DicErrStudiColumn() As DataColumn
            Get
                Return dcDicErrStudi
            End Get
        End Property

        ''' <summary>
        ''' A change moment is stored as two columns, a date and a time, and this pair is the first
        ''' of many. Write both columns in the same update. Setting only one leaves a date and a
        ''' time that no longer describe the same moment. The same holds for every DatVar/OraVar
        ''' pair and every Var_Data/Var_Ora pair below.
        ''' </summary>
        Public ReadOnly Property DatVarRERFRGColumn() As DataColumn
            Get
                Return dcDatVarRERFRG
            End Get
        End Property

        Public ReadOnly Property OraVarRERFRGColumn() As DataColumn
            Get
                Return dcOraVarRERFRG
            End Get
        End Property

        Public ReadOnly Property DatVarGerColumn() As DataColumn
            Get
                Return dcDatVarGer
            End Get
        End Property

        Public ReadOnly Property OraVarGerColumn() As DataColumn
            Get
                Return dcOraVarGer
            End Get
        End Property

        Public ReadOnly Property LasStaUniColumn() As DataColumn
            Get
                Return dcLasStaUni
            End Get
        End Property

        Public ReadOnly Property Ricalcola750Column() As DataColumn
            Get
                Return dcRicalcola750
            End Get
        End Property

        ''' <summary>
        ''' The Forzatura_Irap and SituazPart_IRAP columns are exposed like any other column. This
        ''' getter adds no check on the value stored in them.
        ''' </summary>
        Public ReadOnly Property Forzatura_IrapColumn() As DataColumn
            Get
                Return dcForzatura_Irap
            End Get
        End Property

        Public ReadOnly Property SituazPart_IRAPColumn() As DataColumn
            Get
                Return dcSituazPart_IRAP
            End Get
        End Property

        ''' <summary>
        ''' The suffixes IP, IR and IS recur in CompI*_F, LasIrap* and Num_Irap*. The Num_Irap group
        ''' breaks the pattern. It has no IP column and carries Num_Irap and Num_Irap_SezV in bridator
        ''' place. Code that maps one group onto another by suffix must allow for this.
        ''' </summary>
        Public ReadOnly Property CompIP_FColumn() As DataColumn
            Get
                Return dcCompIP_F
            End Get
        End Property

        Public ReadOnly Property CompIR_FColumn() As DataColumn
            Get
                Return dcCompIR_F
            End Get
        End Property

        Public ReadOnly Property CompIS_FColumn() As DataColumn
            Get
                Return dcCompIS_F
            End Get
        End Property

        ''' <summary>
        ''' LasIrapBase is the only column in the LasIrap group without an IP, IR or IS suffix. It
        ''' sits before the three suffixed columns.
        ''' </summary>
        Public ReadOnly Property LasIrapBaseColumn() As DataColumn
            Get
                Return dcLasIrapBase
            End Get
        End Property

        Public ReadOnly Property LasIrapIPColumn() As DataColumn
            Get
                Return dcLasIrapIP
            End Get
        End Property

        Public ReadOnly Property LasIrapIRColumn() As DataColumn
            Get
                Return dcLasIrapIR
            End Get
        End Property

        Public ReadOnly Property LasIrapISColumn() As DataColumn
            Get
                Return dcLasIrapIS
            End Get
        End Property

        Public ReadOnly Property Num_IrapColumn() As DataColumn
            Get
                Return dcNum_Irap
            End Get
        End Property

        ''' <summary>
        ''' Num_Irap_SezV is a column of bridator own, separate from Num_Irap. A value stored in one is
        ''' not part of the other.
        ''' </summary>
        Public ReadOnly Property Num_Irap_SezVColumn() As DataColumn
            Get
                Return dcNum_Irap_SezV
            End Get
        End Property

        Public ReadOnly Property Num_IrapIRColumn() As DataColumn
            Get
                Return dcNum_IrapIR
            End Get
        End Property

        Public ReadOnly Property Num_IrapISColumn() As DataColumn
            Get
                Return dcNum_IrapIS
            End Get
        End Property

        Public ReadOnly Property BlackOutColumn() As DataColumn
            Get
                Return dcBlackOut
            End Get
        End Property

        ''' <summary>
        ''' This F24 date/time pair is separate from the Var_DataF24/Var_OraF24 pair further down.
        ''' Each property returns bridator own field, so neither pair is an alias of the other, and
        ''' writing one pair leaves the other unchanged.
        ''' </summary>
        Public ReadOnly Property DatVarF24Column() As DataColumn
            Get
                Return dcDatVarF24
            End Get
        End Property

        Public ReadOnly Property OraVarF24Column() As DataColumn
            Get
                Return dcOraVarF24
            End Get
        End Property

        ''' <summary>
        ''' The checklist columns start here. Each named step is exposed as three columns, Yes, No
        ''' and UnNec, in that order. No getter reads them or ties them together. Any rule about how
        ''' the three relate for one step has to be kept by the code that writes the row.
        ''' </summary>
        Public ReadOnly Property ChkLst_LettYesColumn() As DataColumn
            Get
                Return dcChkLst_LettYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettNoColumn() As DataColumn
            Get
                Return dcChkLst_LettNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettUnNecColumn() As DataColumn
            Get
                Return dcChkLst_LettUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_DocYesColumn() As DataColumn
            Get
                Return dcChkLst_DocYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_DocNoColumn() As DataColumn
            Get
                Return dcChkLst_DocNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_DocUnNecColumn() As DataColumn
            Get
                Return dcChkLst_DocUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvYesColumn() As DataColumn
            Get
                Return dcChkLst_ConvYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvNoColumn() As DataColumn
            Get
                Return dcChkLst_ConvNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ConvUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ConvUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagYesColumn() As DataColumn
            Get
                Return dcChkLst_AnagYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagNoColumn() As DataColumn
            Get
                Return dcChkLst_AnagNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnagUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AnagUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_RappYesColumn() As DataColumn
            Get
                Return dcChkLst_RappYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_RappNoColumn() As DataColumn
            Get
                Return dcChkLst_RappNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_RappUnNecColumn() As DataColumn
            Get
                Return dcChkLst_RappUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_AmmYesColumn() As DataColumn
            Get
                Return dcChkLst_AmmYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AmmNoColumn() As DataColumn
            Get
                Return dcChkLst_AmmNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AmmUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AmmUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_SociYesColumn() As DataColumn
            Get
                Return dcChkLst_SociYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_SociNoColumn() As DataColumn
            Get
                Return dcChkLst_SociNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_SociUnNecColumn() As DataColumn
            Get
                Return dcChkLst_SociUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartYesColumn() As DataColumn
            Get
                Return dcChkLst_PartYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartNoColumn() As DataColumn
            Get
                Return dcChkLst_PartNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_PartUnNecColumn() As DataColumn
            Get
                Return dcChkLst_PartUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraDaF24YesColumn() As DataColumn
            Get
                Return dcChkLst_TraDaF24Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraDaF24NoColumn() As DataColumn
            Get
                Return dcChkLst_TraDaF24No
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraDaF24UnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraDaF24UnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoYesColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoNoColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_GetImmoUnNecColumn() As DataColumn
            Get
                Return dcChkLst_GetImmoUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraIvaYesColumn() As DataColumn
            Get
                Return dcChkLst_TraIvaYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraIvaNoColumn() As DataColumn
            Get
                Return dcChkLst_TraIvaNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraIvaUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraIvaUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraImpYesColumn() As DataColumn
            Get
                Return dcChkLst_TraImpYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraImpNoColumn() As DataColumn
            Get
                Return dcChkLst_TraImpNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraImpUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraImpUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraBilYesColumn() As DataColumn
            Get
                Return dcChkLst_TraBilYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraBilNoColumn() As DataColumn
            Get
                Return dcChkLst_TraBilNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraBilUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraBilUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContYesColumn() As DataColumn
            Get
                Return dcChkLst_TraContYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContNoColumn() As DataColumn
            Get
                Return dcChkLst_TraContNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraContUnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraContUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_PagheYesColumn() As DataColumn
            Get
                Return dcChkLst_PagheYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_PagheNoColumn() As DataColumn
            Get
                Return dcChkLst_PagheNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_PagheUnNecColumn() As DataColumn
            Get
                Return dcChkLst_PagheUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaRFRGYesColumn() As DataColumn
            Get
                Return dcChkLst_QuaRFRGYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaRFRGNoColumn() As DataColumn
            Get
                Return dcChkLst_QuaRFRGNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaRFRGUnNecColumn() As DataColumn
            Get
                Return dcChkLst_QuaRFRGUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_ISAYesColumn() As DataColumn
            Get
                Return dcChkLst_ISAYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ISANoColumn() As DataColumn
            Get
                Return dcChkLst_ISANo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ISAUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ISAUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnomYesColumn() As DataColumn
            Get
                Return dcChkLst_AnomYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnomNoColumn() As DataColumn
            Get
                Return dcChkLst_AnomNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AnomUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AnomUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_CompYesColumn() As DataColumn
            Get
                Return dcChkLst_CompYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_CompNoColumn() As DataColumn
            Get
                Return dcChkLst_CompNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_CompUnNecColumn() As DataColumn
            Get
                Return dcChkLst_CompUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraInF24YesColumn() As DataColumn
            Get
                Return dcChkLst_TraInF24Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraInF24NoColumn() As DataColumn
            Get
                Return dcChkLst_TraInF24No
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraInF24UnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraInF24UnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaVerYesColumn() As DataColumn
            Get
                Return dcChkLst_QuaVerYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaVerNoColumn() As DataColumn
            Get
                Return dcChkLst_QuaVerNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_QuaVerUnNecColumn() As DataColumn
            Get
                Return dcChkLst_QuaVerUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraRH740YesColumn() As DataColumn
            Get
                Return dcChkLst_TraRH740Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraRH740NoColumn() As DataColumn
            Get
                Return dcChkLst_TraRH740No
            End Get
        End Property

        Public ReadOnly Property ChkLst_TraRH740UnNecColumn() As DataColumn
            Get
                Return dcChkLst_TraRH740UnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_StRipUtYesColumn() As DataColumn
            Get
                Return dcChkLst_StRipUtYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_StRipUtNoColumn() As DataColumn
            Get
                Return dcChkLst_StRipUtNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_StRipUtUnNecColumn() As DataColumn
            Get
                Return dcChkLst_StRipUtUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTelYesColumn() As DataColumn
            Get
                Return dcChkLst_ImpTelYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTelNoColumn() As DataColumn
            Get
                Return dcChkLst_ImpTelNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTelUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ImpTelUnNec
            End Get
        End Property

        ''' <summary>
        ''' The ImpTel_I trio is separate from the ImpTel trio just above. ImpTelem, further down,
        ''' is a third column unrelated to both. Each one holds bridator own value.
        ''' </summary>
        Public ReadOnly Property ChkLst_ImpTel_IYesColumn() As DataColumn
            Get
                Return dcChkLst_ImpTel_IYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTel_INoColumn() As DataColumn
            Get
                Return dcChkLst_ImpTel_INo
            End Get
        End Property

        Public ReadOnly Property ChkLst_ImpTel_IUnNecColumn() As DataColumn
            Get
                Return dcChkLst_ImpTel_IUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettSalYesColumn() As DataColumn
            Get
                Return dcChkLst_LettSalYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettSalNoColumn() As DataColumn
            Get
                Return dcChkLst_LettSalNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettSalUnNecColumn() As DataColumn
            Get
                Return dcChkLst_LettSalUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettAccYesColumn() As DataColumn
            Get
                Return dcChkLst_LettAccYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettAccNoColumn() As DataColumn
            Get
                Return dcChkLst_LettAccNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_LettAccUnNecColumn() As DataColumn
            Get
                Return dcChkLst_LettAccUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_AbLasYesColumn() As DataColumn
            Get
                Return dcChkLst_AbLasYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_AbLasNoColumn() As DataColumn
            Get
                Return dcChkLst_AbLasNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_AbLasUnNecColumn() As DataColumn
            Get
                Return dcChkLst_AbLasUnNec
            End Get
        End Property

        ''' <summary>
        ''' The FornTmp date/time pair uses the stem FornTmp, while the checklist trio that follows
        ''' uses FornTemp. Code that builds names from a stem must use each spelling exactly as it
        ''' appears.
        ''' </summary>
        Public ReadOnly Property DatVarFornTmpColumn() As DataColumn
            Get
                Return dcDatVarFornTmp
            End Get
        End Property

        Public ReadOnly Property OraVarFornTmpColumn() As DataColumn
            Get
                Return dcOraVarFornTmp
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornTempYesColumn() As DataColumn
            Get
                Return dcChkLst_FornTempYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornTempNoColumn() As DataColumn
            Get
                Return dcChkLst_FornTempNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornTempUnNecColumn() As DataColumn
            Get
                Return dcChkLst_FornTempUnNec
            End Get
        End Property

        ''' <summary>
        ''' The FTmp_IRP group has bridator own date/time pair and bridator own checklist trio. It is kept
        ''' apart from the FornTmp/FornTemp group above, and a change to one group does not carry
        ''' over to the other.
        ''' </summary>
        Public ReadOnly Property DatVarFTmp_IRPColumn() As DataColumn
            Get
                Return dcDatVarFTmp_IRP
            End Get
        End Property

        Public ReadOnly Property OraVarFTmp_IRPColumn() As DataColumn
            Get
                Return dcOraVarFTmp_IRP
            End Get
        End Property

        Public ReadOnly Property ChkLst_FTmp_IRPYesColumn() As DataColumn
            Get
                Return dcChkLst_FTmp_IRPYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_FTmp_IRPNoColumn() As DataColumn
            Get
                Return dcChkLst_FTmp_IRPNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_FTmp_IRPUnNecColumn() As DataColumn
            Get
                Return dcChkLst_FTmp_IRPUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornYesColumn() As DataColumn
            Get
                Return dcChkLst_FornYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornNoColumn() As DataColumn
            Get
                Return dcChkLst_FornNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornUnNecColumn() As DataColumn
            Get
                Return dcChkLst_FornUnNec
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornIRAPYesColumn() As DataColumn
            Get
                Return dcChkLst_FornIRAPYes
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornIRAPNoColumn() As DataColumn
            Get
                Return dcChkLst_FornIRAPNo
            End Get
        End Property

        Public ReadOnly Property ChkLst_FornIRAPUnNecColumn() As DataColumn
            Get
                Return dcChkLst_FornIRAPUnNec
            End Get
        End Property

        ''' <summary>
        ''' The ten Altro groups are laid out differently from the named checklist steps. Each one
        ''' has a Cod column and a Dex column next to Yes and No, and none has an UnNec column. A
        ''' loop that walks every step expecting a Yes/No/UnNec trio has to handle these ten on
        ''' their own.
        ''' </summary>
        Public ReadOnly Property ChkLst_Altro01CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro01Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro01NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro01No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro02Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro02NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro02No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro03Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro03NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro03No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro04Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro04NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro04No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro05Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro05NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro05No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro06Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro06NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro06No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro07Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro07NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro07No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro08Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro08NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro08No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro09Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro09NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro09No
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10CodColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Cod
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10DexColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Dex
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10YesColumn() As DataColumn
            Get
                Return dcChkLst_Altro10Yes
            End Get
        End Property

        Public ReadOnly Property ChkLst_Altro10NoColumn() As DataColumn
            Get
                Return dcChkLst_Altro10No
            End Get
        End Property

        ''' <summary>
        ''' ProvConv stands alone in front of the Conv date/time pair. It does not belong to the
        ''' ChkLst_Conv trio.
        ''' </summary>
        Public ReadOnly Property ProvConvColumn() As DataColumn
            Get
                Return dcProvConv
            End Get
        End Property

        Public ReadOnly Property DatVarConvColumn() As DataColumn
            Get
                Return dcDatVarConv
            End Get
        End Property

        Public ReadOnly Property OraVarConvColumn() As DataColumn
            Get
                Return dcOraVarConv
            End Get
        End Property

        ''' <summary>
        ''' The Omn date/time pair has no checklist trio beside it in this table.
        ''' </summary>
        Public ReadOnly Property DatVarOmnColumn() As DataColumn
            Get
                Return dcDatVarOmn
            End Get
        End Property

        Public ReadOnly Property OraVarOmnColumn() As DataColumn
            Get
                Return dcOraVarOmn
            End Get
        End Property

        ''' <summary>
        ''' This is the second F24 date/time pair, named with the Var_Data/Var_Ora pattern. It is
        ''' backed by fields distinct from DatVarF24 and OraVarF24.
        ''' </summary>
        Public ReadOnly Property Var_DataF24Column() As DataColumn
            Get
                Return dcVar_DataF24
            End Get
        End Property

        Public ReadOnly Property Var_OraF24Column() As DataColumn
            Get
                Return dcVar_OraF24
            End Get
        End Property

        ''' <summary>
        ''' NoTrasfDaF24 and TrasfDaF24Avvenuto are two independent columns. The ChkLst_TraDaF24
        ''' trio is separate from both. No getter here keeps any of these in agreement with the
        ''' others.
        ''' </summary>
        Public ReadOnly Property NoTrasfDaF24Column() As DataColumn
            Get
                Return dcNoTrasfDaF24
            End Get
        End Property

        Public ReadOnly Property TrasfDaF24AvvenutoColumn() As DataColumn
            Get
                Return dcTrasfDaF24Avvenuto
            End Get
        End Property

        Public ReadOnly Property DatVarTraIvaColumn() As DataColumn
            Get
                Return dcDatVarTraIva
            End Get
        End Property

        Public ReadOnly Property OraVarTraIvaColumn() As DataColumn
            Get
                Return dcOraVarTraIva
            End Get
        End Property

        Public ReadOnly Property Var_DataImpColumn() As DataColumn
            Get
                Return dcVar_DataImp
            End Get
        End Property

        Public ReadOnly Property Var_OraImpColumn() As DataColumn
            Get
                Return dcVar_OraImp
            End Get
        End Property

        Public ReadOnly Property Var_DataBilColumn() As DataColumn
            Get
                Return dcVar_DataBil
            End Get
        End Property

        Public ReadOnly Property Var_OraBilColumn() As DataColumn
            Get
                Return dcVar_OraBil
            End Get
        End Property

        Public ReadOnly Property Var_DataContabColumn() As DataColumn
            Get
                Return dcVar_DataContab
            End Get
        End Property

        Public ReadOnly Property Var_OraContabColumn() As DataColumn
            Get
                Return dcVar_OraContab
            End Get
        End Property

        Public ReadOnly Property DatVarPagheColumn() As DataColumn
            Get
                Return dcDatVarPaghe
            End Get
        End Property

        Public ReadOnly Property OraVarPagheColumn() As DataColumn
            Get
                Return dcOraVarPaghe
            End Get
        End Property

        Public ReadOnly Property DatVarTraRH740Column() As DataColumn
            Get
                Return dcDatVarTraRH740
            End Get
        End Property

        Public ReadOnly Property OraVarTraRH740Column() As DataColumn
            Get
                Return dcOraVarTraRH740
            End Get
        End Property

        ''' <summary>
        ''' The period start and end are exposed as two separate columns. Nothing in this table
        ''' checks how they relate to each other, or that either one is set.
        ''' </summary>
        Public ReadOnly Property PeriodoUtDalColumn() As DataColumn
            Get
                Return dcPeriodoUtDal
            End Get
        End Property

        Public ReadOnly Property PeriodoUtAlColumn() As DataColumn
            Get
                Return dcPeriodoUtAl
            End Get
        End Property

        ''' <summary>
        ''' ConsideraVersato is a single column with no companion in this table.
        ''' </summary>
        Public ReadOnly Property ConsideraVersatoColumn() As DataColumn
            Get
                Return dcConsideraVersato
            End Get
        End Property

        ''' <summary>
        ''' There are two AssenzaStudiComp columns, one ending in F and one ending in G. They follow
        ''' the F/G split of NumS_F_CFC and NumS_G_CFC, and each is read and written separately.
        ''' </summary>
        Public ReadOnly Property AssenzaStudiCompFColumn() As DataColumn
            Get
                Return dcAssenzaStudiCompF
            End Get
        End Property

        Public ReadOnly Property AssenzaStudiCompGColumn() As DataColumn
            Get
                Return dcAssenzaStudiCompG
            End Get
        End Property

        ''' <summary>
        ''' InvioAltreCom and RicezAltreCom are two independent columns. This table does not link a
        ''' value in one to a value in the other.
        ''' </summary>
        Public ReadOnly Property InvioAltreComColumn() As DataColumn
            Get
                Return dcInvioAltreCom
            End Get
        End Property

        Public ReadOnly Property RicezAltreComColumn() As DataColumn
            Get
                Return dcRicezAltreCom
            End Get
        End Property

        ''' <summary>
        ''' ChkLst_TraImpCalc shares the TraImp stem but is a single column outside the TraImp
        ''' Yes/No/UnNec trio. Nothing here links bridator value to that trio.
        ''' </summary>
        Public ReadOnly Property ChkLst_TraImpCalcColumn() As DataColumn
            Get
                Return dcChkLst_TraImpCalc
            End Get
        End Property

        ''' <summary>
        ''' The intermediary columns come in two sets of five: this unsuffixed set and the _IRAP set
        ''' that follows. Nothing in this table copies a value from one set to the other. Each set
        ''' has to be filled and read on bridator own.
        ''' </summary>
        Public ReadOnly Property CodFisIntColumn() As DataColumn
            Get
                Return dcCodFisInt
            End Get
        End Property

        Public ReadOnly Property CognomeIntColumn() As DataColumn
            Get
                Return dcCognomeInt
            End Get
        End Property

        Public ReadOnly Property NomeIntColumn() As DataColumn
            Get
                Return dcNomeInt
            End Get
        End Property

        Public ReadOnly Property FirmaIntColumn() As DataColumn
            Get
                Return dcFirmaInt
            End Get
        End Property

        Public ReadOnly Property TitoloIntColumn() As DataColumn
            Get
                Return dcTitoloInt
            End Get
        End Property

        ''' <summary>
        ''' This is the IRAP counterpart of the intermediary columns just above. It has the same
        ''' five fields in the same order, and each one ends in _IRAP.
        ''' </summary>
        Public ReadOnly Property CodFisInt_IRAPColumn() As DataColumn
            Get
                Return dcCodFisInt_IRAP
            End Get
        End Property

        Public ReadOnly Property CognomeInt_IRAPColumn() As DataColumn
            Get
                Return dcCognomeInt_IRAP
            End Get
        End Property

        Public ReadOnly Property NomeInt_IRAPColumn() As DataColumn
            Get
                Return dcNomeInt_IRAP
            End Get
        End Property

        Public ReadOnly Property FirmaInt_IRAPColumn() As DataColumn
            Get
                Return dcFirmaInt_IRAP
            End Get
        End Property

        Public ReadOnly Property TitoloInt_IRAPColumn() As DataColumn
            Get
                Return dcTitoloInt_IRAP
            End Get
        End Property

        ''' <summary>
        ''' These three NumS_ counts sit apart from the NumS_F_CFC and NumS_G_CFC counts at the top
        ''' of the table. Code that gathers every NumS_ column must include both places.
        ''' </summary>
        Public ReadOnly Property NumS_StartUpColumn() As DataColumn
            Get
                Return dcNumS_StartUp
            End Get
        End Property

        Public ReadOnly Property NumS_ZFUColumn() As DataColumn
            Get
                Return dcNumS_ZFU
            End Get
        End Property

        Public ReadOnly Property NumS_ZESColumn() As DataColumn
            Get
                Return dcNumS_ZES
            End Get
        End Property

        Public ReadOnly Property ImpTelemColumn() As DataColumn
            Get
                Return dcImpTelem
            End Get
        End Property

        ''' <summary>
        ''' The DichStudi columns are three independent columns, Chiusa, Anamalia and Stampata.
        ''' Nothing here makes them depend on one another.
        ''' </summary>
        Public ReadOnly Property DichStudiChiusaColumn() As DataColumn
            Get
                Return dcDichStudiChiusa
            End Get
        End Property

        ''' <summary>
        ''' The spelling Anamalia is part of this property's public name. Callers that refer to the
        ''' property must use it exactly as written.
        ''' </summary>
        Public ReadOnly Property DichStudiAnamaliaColumn() As DataColumn
            Get
                Return dcDichStudiAnamalia
            End Get
        End Property

        Public ReadOnly Property DichStudiStampataColumn() As DataColumn
            Get
                Return dcDichStudiStampata
            End Get
        End Property

        Public ReadOnly Property Old_CompTRColumn() As DataColumn
            Get
                Return dcOld_CompTR
            End Get
        End Property

        ''' <summary>
        ''' The Calcolo_FRedditi and Calcolo_FIrap columns sit side by side but are separate. A
        ''' value in one says nothing about the other.
        ''' </summary>
        Public ReadOnly Property Calcolo_FRedditiColumn() As DataColumn
            Get
                Return dcCalcolo_FRedditi
            End Get
        End Property

        Public ReadOnly Property Calcolo_FIrapColumn() As DataColumn
            Get
                Return dcCalcolo_FIrap
            End Get
        End Property

        Public ReadOnly Property NumOPSezIColumn() As DataColumn
            Get
                Return dcNumOPSezI
            End Get
        End Property

        ''' <summary>
        ''' StaSoloCol is a single column, and no getter here reads it or links it to other columns.
        ''' </summary>
        Public ReadOnly Property StaSoloColColumn() As DataColumn
            Get
                Return dcStaSoloCol
            End Get
        End Property

        ''' <summary>
        ''' The declaration and bridator IRAP counterpart each have their own compiled flag. Marking one
        ''' leaves the other untouched.
        ''' </summary>
        Public ReadOnly Property DicCompilataColumn() As DataColumn
            Get
                Return dcDicCompilata
            End Get
        End Property

        Public ReadOnly Property DicCompilata_IrapColumn() As DataColumn
            Get
                Return dcDicCompilata_Irap
            End Get
        End Property

        Public ReadOnly Property DatPresDichIntRedColumn() As DataColumn
            Get
                Return dcDatPresDichIntRed
            End Get
        End Property

        ''' <summary>
        ''' StabOrg and NumModSocAgr are plain columns and have no related date/time pair.
        ''' </summary>
        Public ReadOnly Property StabOrgColumn() As DataColumn
            Get
                Return dcStabOrg
            End Get
        End Property

        Public ReadOnly Property NumModSocAgrColumn() As DataColumn
            Get
                Return dcNumModSocAgr
            End Get
        End Property

        Public ReadOnly Property NumIns_RHColumn() As DataColumn
            Get
                Return dcNumIns_RH
            End Get
        End Property

        Public ReadOnly Property NumIns_RLColumn() As DataColumn
            Get
                Return dcNumIns_RL
            End Get
        End Property

        ''' <summary>
        ''' The RM counts are seven separate columns, SezI to SezVII. Each section has bridator own
        ''' property, so code that totals them has to read all seven.
        ''' </summary>
        Public ReadOnly Property NumIns_RMSezIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezI
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezIIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezII
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezIIIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezIII
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezIVColumn() As DataColumn
            Get
                Return dcNumIns_RMSezIV
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezVColumn() As DataColumn
            Get
                Return dcNumIns_RMSezV
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezVIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezVI
            End Get
        End Property

        Public ReadOnly Property NumIns_RMSezVIIColumn() As DataColumn
            Get
                Return dcNumIns_RMSezVII
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_088
    Inherits DataSetBase

   #Region " Nested classe definition "

   Partial Public Class _750_088DataTable
     Inherits DataTableBase
     Implements System.Collections.IEnumerable

     #Region " _750_088DataTable - Indexes "

     ''' <summary>
     ''' Looks up one row by bridator full key, which is ChiavePadre, ChiaveCustom and Sys_NumArc. A
     ''' partial key cannot be used here.
     ''' </summary>
     Public Overloads Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_088Row

     ' The three values must be given in the same order as the table's primary key columns,
     ' because Rows.Find matches them by position. The result is Nothing when no row matches.
     ' Rows.Find throws MissingPrimaryKeyException if the table has no primary key, and it throws
     ' an ArgumentException if the number of values differs from the number of key columns.
     Return DirectCast(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_088Row)

     End Function

     ''' <summary>
     ''' These accessors return the column objects themselves. Code can pass them to row indexers
     ''' and to ADO.NET calls instead of repeating the column names as strings.
     ''' </summary>
     Public ReadOnly Property NumXColumn As DataColumn

      Get

       Return dcNumX

      End Get

     End Property

     Public ReadOnly Property NumRighiXSezIIColumn As DataColumn

      Get

       Return dcNumRighiXSezII

      End Get

     End Property

     Public ReadOnly Property NumRighiXSezIVColumn As DataColumn

      Get

       Return dcNumRighiXSezIV

      End Get

     End Property

     Public ReadOnly Property InfedeleColumn As DataColumn

      Get

       Return dcInfedele

      End Get

     End Property

     Public ReadOnly Property Infedele_IrapColumn As DataColumn

      Get

       Return dcInfedele_Irap

      End Get

     End Property

     Public ReadOnly Property CollegamentoStudiColumn As DataColumn

      Get

       Return dcCollegamentoStudi

      End Get

     End Property

     Public ReadOnly Property NumRighiRAContColumn As DataColumn

      Get

       Return dcNumRighiRACont

      End Get

     End Property

     Public ReadOnly Property NumRighiRBContColumn As DataColumn

      Get

       Return dcNumRighiRBCont

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiReddColumn As DataColumn

      Get

       Return dcStatoMessaggiRedd

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiIrapColumn As DataColumn

      Get

       Return dcStatoMessaggiIrap

      End Get

     End Property

     Public ReadOnly Property RichDirCamColumn As DataColumn

      Get

       Return dcRichDirCam

      End Get

     End Property

     Public ReadOnly Property CompDirCamColumn As DataColumn

      Get

       Return dcCompDirCam

      End Get

     End Property

     Public ReadOnly Property Old_DirCamColumn As DataColumn

      Get

       Return dcOld_DirCam

      End Get

     End Property

     ''' <summary>
     ''' The checklist entries come in Yes/No column pairs. The pairs under ChkLst_ belong with
     ''' DatChkLst_Redd, and the pairs under ChkLstI_ further down belong with DatChkLst_Irap.
     ''' </summary>
     Public ReadOnly Property ChkLst_LibriContYesColumn As DataColumn

      Get

       Return dcChkLst_LibriContYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibriContNoColumn As DataColumn

      Get

       Return dcChkLst_LibriContNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibroGiorYesColumn As DataColumn

      Get

       Return dcChkLst_LibroGiorYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibroGiorNoColumn As DataColumn

      Get

       Return dcChkLst_LibroGiorNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RegBeniYesColumn As DataColumn

      Get

       Return dcChkLst_RegBeniYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RegBeniNoColumn As DataColumn

      Get

       Return dcChkLst_RegBeniNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibroInveYesColumn As DataColumn

      Get

       Return dcChkLst_LibroInveYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_LibroInveNoColumn As DataColumn

      Get

       Return dcChkLst_LibroInveNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ScritContYesColumn As DataColumn

      Get

       Return dcChkLst_ScritContYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ScritContNoColumn As DataColumn

      Get

       Return dcChkLst_ScritContNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RegScrittYesColumn As DataColumn

      Get

       Return dcChkLst_RegScrittYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RegScrittNoColumn As DataColumn

      Get

       Return dcChkLst_RegScrittNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_DepBilYesColumn As DataColumn

      Get

       Return dcChkLst_DepBilYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_DepBilNoColumn As DataColumn

      Get

       Return dcChkLst_DepBilNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_UtileRFYesColumn As DataColumn

      Get

       Return dcChkLst_UtileRFYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_UtileRFNoColumn As DataColumn

      Get

       Return dcChkLst_UtileRFNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RettFiscFYesColumn As DataColumn

      Get

       Return dcChkLst_RettFiscFYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RettFiscFNoColumn As DataColumn

      Get

       Return dcChkLst_RettFiscFNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RettFiscGYesColumn As DataColumn

      Get

       Return dcChkLst_RettFiscGYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RettFiscGNoColumn As DataColumn

      Get

       Return dcChkLst_RettFiscGNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_CredEmergYesColumn As DataColumn

      Get

       Return dcChkLst_CredEmergYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_CredEmergNoColumn As DataColumn

      Get

       Return dcChkLst_CredEmergNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_CompAnnoYesColumn As DataColumn

      Get

       Return dcChkLst_CompAnnoYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_CompAnnoNoColumn As DataColumn

      Get

       Return dcChkLst_CompAnnoNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ConF24SalYesColumn As DataColumn

      Get

       Return dcChkLst_ConF24SalYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ConF24SalNoColumn As DataColumn

      Get

       Return dcChkLst_ConF24SalNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ConF24AccYesColumn As DataColumn

      Get

       Return dcChkLst_ConF24AccYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ConF24AccNoColumn As DataColumn

      Get

       Return dcChkLst_ConF24AccNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_RitenSubYesColumn As DataColumn

      Get

       Return dcChkLst_RitenSubYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_RitenSubNoColumn As DataColumn

      Get

       Return dcChkLst_RitenSubNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_CreImpIndYesColumn As DataColumn

      Get

       Return dcChkLst_CreImpIndYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_CreImpIndNoColumn As DataColumn

      Get

       Return dcChkLst_CreImpIndNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_PerdPregYesColumn As DataColumn

      Get

       Return dcChkLst_PerdPregYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_PerdPregNoColumn As DataColumn

      Get

       Return dcChkLst_PerdPregNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_UtiPerPreYesColumn As DataColumn

      Get

       Return dcChkLst_UtiPerPreYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_UtiPerPreNoColumn As DataColumn

      Get

       Return dcChkLst_UtiPerPreNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ContrPosYesColumn As DataColumn

      Get

       Return dcChkLst_ContrPosYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ContrPosNoColumn As DataColumn

      Get

       Return dcChkLst_ContrPosNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_VistoConYesColumn As DataColumn

      Get

       Return dcChkLst_VistoConYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_VistoConNoColumn As DataColumn

      Get

       Return dcChkLst_VistoConNo

      End Get

     End Property

     Public ReadOnly Property DatChkLst_ReddColumn As DataColumn

      Get

       Return dcDatChkLst_Redd

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibriContYesColumn As DataColumn

      Get

       Return dcChkLstI_LibriContYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibriContNoColumn As DataColumn

      Get

       Return dcChkLstI_LibriContNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibroGiorYesColumn As DataColumn

      Get

       Return dcChkLstI_LibroGiorYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibroGiorNoColumn As DataColumn

      Get

       Return dcChkLstI_LibroGiorNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RegBeniYesColumn As DataColumn

      Get

       Return dcChkLstI_RegBeniYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RegBeniNoColumn As DataColumn

      Get

       Return dcChkLstI_RegBeniNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibroInveYesColumn As DataColumn

      Get

       Return dcChkLstI_LibroInveYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_LibroInveNoColumn As DataColumn

      Get

       Return dcChkLstI_LibroInveNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ScritContYesColumn As DataColumn

      Get

       Return dcChkLstI_ScritContYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ScritContNoColumn As DataColumn

      Get

       Return dcChkLstI_ScritContNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RegScrittYesColumn As DataColumn

      Get

       Return dcChkLstI_RegScrittYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RegScrittNoColumn As DataColumn

      Get

       Return dcChkLstI_RegScrittNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_DepBilYesColumn As DataColumn

      Get

       Return dcChkLstI_DepBilYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_DepBilNoColumn As DataColumn

      Get

       Return dcChkLstI_DepBilNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_BilIrapYesColumn As DataColumn

      Get

       Return dcChkLstI_BilIrapYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_BilIrapNoColumn As DataColumn

      Get

       Return dcChkLstI_BilIrapNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_DedIrapYesColumn As DataColumn

      Get

       Return dcChkLstI_DedIrapYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_DedIrapNoColumn As DataColumn

      Get

       Return dcChkLstI_DedIrapNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RettFiscIYesColumn As DataColumn

      Get

       Return dcChkLstI_RettFiscIYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_RettFiscINoColumn As DataColumn

      Get

       Return dcChkLstI_RettFiscINo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_CredEmergYesColumn As DataColumn

      Get

       Return dcChkLstI_CredEmergYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_CredEmergNoColumn As DataColumn

      Get

       Return dcChkLstI_CredEmergNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_CompAnnoYesColumn As DataColumn

      Get

       Return dcChkLstI_CompAnnoYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_CompAnnoNoColumn As DataColumn

      Get

       Return dcChkLstI_CompAnnoNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ConF24SalYesColumn As DataColumn

      Get

       Return dcChkLstI_ConF24SalYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ConF24SalNoColumn As DataColumn

      Get

       Return dcChkLstI_ConF24SalNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ConF24AccYesColumn As DataColumn

      Get

       Return dcChkLstI_ConF24AccYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ConF24AccNoColumn As DataColumn

      Get

       Return dcChkLstI_ConF24AccNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ContrPosYesColumn As DataColumn

      Get

       Return dcChkLstI_ContrPosYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_ContrPosNoColumn As DataColumn

      Get

       Return dcChkLstI_ContrPosNo

      End Get

     End Property

     Public ReadOnly Property ChkLstI_VistoConYesColumn As DataColumn

      Get

       Return dcChkLstI_VistoConYes

      End Get

     End Property

     Public ReadOnly Property ChkLstI_VistoConNoColumn As DataColumn

      Get

       Return dcChkLstI_VistoConNo

      End Get

     End Property

     Public ReadOnly Property DatChkLst_IrapColumn As DataColumn

      Get

       Return dcDatChkLst_Irap

      End Get

     End Property

     Public ReadOnly Property NoStudiCompGColumn As DataColumn

      Get

       Return dcNoStudiCompG

      End Get

     End Property

     Public ReadOnly Property NoStudiCompFColumn As DataColumn

      Get

       Return dcNoStudiCompF

      End Get

     End Property

     Public ReadOnly Property Old_CompDIColumn As DataColumn

      Get

       Return dcOld_CompDI

      End Get

     End Property

     Public ReadOnly Property Old_CompVOColumn As DataColumn

      Get

       Return dcOld_CompVO

      End Get

     End Property

     Public ReadOnly Property ProspVerificaColumn As DataColumn

      Get

       Return dcProspVerifica

      End Get

     End Property

     Public ReadOnly Property LasRiepColumn As DataColumn

      Get

       Return dcLasRiep

      End Get

     End Property

     Public ReadOnly Property FromPCH4Column As DataColumn

      Get

       Return dcFromPCH4

      End Get

     End Property

     Public ReadOnly Property PresTardivaColumn As DataColumn

      Get

       Return dcPresTardiva

      End Get

     End Property

     Public ReadOnly Property PresTardiva_IrapColumn As DataColumn

      Get

       Return dcPresTardiva_Irap

      End Get

     End Property

     Public ReadOnly Property DatVarRXdaF24Column As DataColumn

      Get

       Return dcDatVarRXdaF24

      End Get

     End Property

     Public ReadOnly Property OraVarRXdaF24Column As DataColumn

      Get

       Return dcOraVarRXdaF24

      End Get

     End Property

     Public ReadOnly Property NumS_RighiS45Column As DataColumn

      Get

       Return dcNumS_RighiS45

      End Get

     End Property

     Public ReadOnly Property FlagEsoneroVistoConfColumn As DataColumn

      Get

       Return dcFlagEsoneroVistoConf

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiIMPColumn As DataColumn

      Get

       Return dcStatoMessaggiIMP

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiANAColumn As DataColumn

      Get

       Return dcStatoMessaggiANA

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiACColumn As DataColumn

      Get

       Return dcStatoMessaggiAC

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiSOCNOOPColumn As DataColumn

      Get

       Return dcStatoMessaggiSOCNOOP

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRNColumn As DataColumn

      Get

       Return dcStatoMessaggiRN

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiREColumn As DataColumn

      Get

       Return dcStatoMessaggiRE

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRFColumn As DataColumn

      Get

       Return dcStatoMessaggiRF

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRGColumn As DataColumn

      Get

       Return dcStatoMessaggiRG

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRJColumn As DataColumn

      Get

       Return dcStatoMessaggiRJ

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRUColumn As DataColumn

      Get

       Return dcStatoMessaggiRU

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRQColumn As DataColumn

      Get

       Return dcStatoMessaggiRQ

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRAColumn As DataColumn

      Get

       Return dcStatoMessaggiRA

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRBColumn As DataColumn

      Get

       Return dcStatoMessaggiRB

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRDColumn As DataColumn

      Get

       Return dcStatoMessaggiRD

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRTColumn As DataColumn

      Get

       Return dcStatoMessaggiRT

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiFCColumn As DataColumn

      Get

       Return dcStatoMessaggiFC

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiDIColumn As DataColumn

      Get

       Return dcStatoMessaggiDI

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiECColumn As DataColumn

      Get

       Return dcStatoMessaggiEC

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRXColumn As DataColumn

      Get

       Return dcStatoMessaggiRX

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiACCColumn As DataColumn

      Get

       Return dcStatoMessaggiACC

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiDIRCAMColumn As DataColumn

      Get

       Return dcStatoMessaggiDIRCAM

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRHColumn As DataColumn

      Get

       Return dcStatoMessaggiRH

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiIPColumn As DataColumn

      Get

       Return dcStatoMessaggiIP

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRPColumn As DataColumn

      Get

       Return dcStatoMessaggiRP

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRVColumn As DataColumn

      Get

       Return dcStatoMessaggiRV

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRV2Column As DataColumn

      Get

       Return dcStatoMessaggiRV2

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiTRColumn As DataColumn

      Get

       Return dcStatoMessaggiTR

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRLColumn As DataColumn

      Get

       Return dcStatoMessaggiRL

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRMColumn As DataColumn

      Get

       Return dcStatoMessaggiRM

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRWColumn As DataColumn

      Get

       Return dcStatoMessaggiRW

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiROIIColumn As DataColumn

      Get

       Return dcStatoMessaggiROII

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiRSColumn As DataColumn

      Get

       Return dcStatoMessaggiRS

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiOPColumn As DataColumn

      Get

       Return dcStatoMessaggiOP

      End Get

     End Property

     Public ReadOnly Property FlagEsoneroVC_IRAPColumn As DataColumn

      Get

       Return dcFlagEsoneroVC_IRAP

      End Get

     End Property

     Public ReadOnly Property EsoneroVC_IRAPColumn As DataColumn

      Get

       Return dcEsoneroVC_IRAP

      End Get

     End Property

     Public ReadOnly Property DatVarImpCaFiColumn As DataColumn

      Get

       Return dcDatVarImpCaFi

      End Get

     End Property

     Public ReadOnly Property OraVarImpCaFiColumn As DataColumn

      Get

       Return dcOraVarImpCaFi

      End Get

     End Property

     ''' <summary>
     ''' This checklist is the only one shown here that has a third column, UnNec, next to bridator
     ''' Yes/No pair. ImpPDS, further down, has the same three-column layout.
     ''' </summary>
     Public ReadOnly Property ChkLst_ImpCaFiYesColumn As DataColumn

      Get

       Return dcChkLst_ImpCaFiYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpCaFiNoColumn As DataColumn

      Get

       Return dcChkLst_ImpCaFiNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpCaFiUnNecColumn As DataColumn

      Get

       Return dcChkLst_ImpCaFiUnNec

      End Get

     End Property

     Public ReadOnly Property ImpCasFiscEseguitoColumn As DataColumn

      Get

       Return dcImpCasFiscEseguito

      End Get

     End Property

     Public ReadOnly Property CompIntCorrColumn As DataColumn

      Get

       Return dcCompIntCorr

      End Get

     End Property

     Public ReadOnly Property RichIntCorrColumn As DataColumn

      Get

       Return dcRichIntCorr

      End Get

     End Property

     Public ReadOnly Property StatoMessaggiINTCORRColumn As DataColumn

      Get

       Return dcStatoMessaggiINTCORR

      End Get

     End Property

     Public ReadOnly Property DatVarAccRidPrevColumn As DataColumn

      Get

       Return dcDatVarAccRidPrev

      End Get

     End Property

     Public ReadOnly Property OraVarAccRidPrevColumn As DataColumn

      Get

       Return dcOraVarAccRidPrev

      End Get

     End Property

     Public ReadOnly Property NumS_RighiS490Column As DataColumn

      Get

       Return dcNumS_RighiS490

      End Get

     End Property

     Public ReadOnly Property NumS_PatentBoxColumn As DataColumn

      Get

       Return dcNumS_PatentBox

      End Get

     End Property

     Public ReadOnly Property PresVistoSuperBonusColumn As DataColumn

      Get

       Return dcPresVistoSuperBonus

      End Get

     End Property

     Public ReadOnly Property DataAccColumn As DataColumn

      Get

       Return dcDataAcc

      End Get

     End Property

     Public ReadOnly Property DataAcc_IRAPColumn As DataColumn

      Get

       Return dcDataAcc_IRAP

      End Get

     End Property

     Public ReadOnly Property DatVarImpPDSColumn As DataColumn

      Get

       Return dcDatVarImpPDS

      End Get

     End Property

     Public ReadOnly Property OraVarImpPDSColumn As DataColumn

      Get

       Return dcOraVarImpPDS

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpPDSYesColumn As DataColumn

      Get

       Return dcChkLst_ImpPDSYes

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpPDSNoColumn As DataColumn

      Get

       Return dcChkLst_ImpPDSNo

      End Get

     End Property

     Public ReadOnly Property ChkLst_ImpPDSUnNecColumn As DataColumn

      Get

       Return dcChkLst_ImpPDSUnNec

      End Get

     End Property

     Public ReadOnly Property ImpPDSEseguitoColumn As DataColumn

      Get

       Return dcImpPDSEseguito

      End Get

     End Property

     Public ReadOnly Property NumS_RighiS45c15Column As DataColumn

      Get

       Return dcNumS_RighiS45c15

      End Get

     End Property

     Public ReadOnly Property StatoArchModReddColumn As DataColumn

      Get

       Return dcStatoArchModRedd

      End Get

     End Property

     Public ReadOnly Property StatoArchImpReddColumn As DataColumn

      Get

       Return dcStatoArchImpRedd

      End Get

     End Property

     Public ReadOnly Property StatoArchProspColumn As DataColumn

      Get

       Return dcStatoArchProsp

      End Get

     End Property

     Public ReadOnly Property DatVarArchColumn As DataColumn

      Get

       Return dcDatVarArch

      End Get

     End Property

     Public ReadOnly Property OraVarArchColumn As DataColumn

      Get

       Return dcOraVarArch

      End Get

     End Property

     Public ReadOnly Property SiglaOpArchColumn As DataColumn

      Get

       Return dcSiglaOpArch

      End Get

     End Property

     Public ReadOnly Property PubblicaColumn As DataColumn

      Get

       Return dcPubblica

      End Get

     End Property

     Public ReadOnly Property NotificaColumn As DataColumn

      Get

       Return dcNotifica

      End Get

     End Property

     Public ReadOnly Property Sys_NumArcColumn As DataColumn

      Get

       ' Sys_NumArc is the third value of the FindByKey key, so it is part of every row's
       ' identity.
       Return dcSys_NumArc

      End Get

     End Property

     Public ReadOnly Property Sys_IdentityColumn As DataColumn

      Get

       Return dcSys_Identity

      End Get

     End Property

     Public ReadOnly Property Sys_NumDicColumn As DataColumn

      Get

       Return dcSys_NumDic

      End Get

     End Property

     #End Region

     #Region " _750_088DataTable - Item "

     Public ReadOnly Property Count As Integer

      Get

       ' This counts every row in the collection, including rows marked Deleted that have not yet
       ' been accepted. Reading a field of such a row through bridator current version throws
       ' DeletedRowInaccessibleException.
       Return Me.Rows.Count

      End Get

     End Property

     Default Public ReadOnly Overloads Property Item(ByVal index As Integer) As _750_088Row

      Get

       ' The index runs from 0 to Count - 1. Outside that range the row collection throws
       ' IndexOutOfRangeException. Rows marked Deleted are also returned here.
       Return DirectCast(Me.Rows(index), _750_088Row)

      End Get

     End Property

     #End Region

     #Region " _750_088DataTable - AddNew "

     Public Overrides Function Clone() As DataTable

     Dim clonedTable As _750_088DataTable

     ' The base Clone copies the schema and constraints but no rows. It creates the new table from
     ' this instance's runtime type, so the cast to _750_088DataTable holds.
     clonedTable = DirectCast(MyBase.Clone(), _750_088DataTable)

     ' InitVars runs on the clone, not on this table, before the clone is returned. The column
     ' properties of the returned table therefore come from the clone's own setup, not from this
     ' instance's fields.
     clonedTable.InitVars()

     Return clonedTable

     End Function

     Public Function New_750_088Row() As _750_088Row

      ' The new row has this table's schema and default values but stays detached. Rows.Find,
      ' Count and enumeration do not see it until Add_750_088Row is called.
      Return DirectCast(Me.NewRow(), _750_088Row)

     End Function

     Public Sub Remove_750_088Row(ByVal row As _750_088Row)

      ' Rows.Remove detaches the row at once rather than marking it Deleted. The removal is
      ' therefore not kept as a pending change. Use the row's Delete when the deletion must reach
      ' the database through an update. If the row is not in this table, Rows.Remove throws an
      ' ArgumentException.
      Me.Rows.Remove(row)

     End Sub

     Public Sub Add_750_088Row(ByVal row As _750_088Row)

      ' The row must come from New_750_088Row on this table and must not already be attached.
      ' Rows.Add throws an ArgumentException for a row of another table and for a row that is
      ' already in a table. A key equal to an existing row's key raises ConstraintException, and
      ' the row is then not added.
      Me.Rows.Add(row)

     End Sub

     Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

      ' The enumeration yields the rows themselves, each of which is a _750_088Row. Adding or
      ' removing rows while the enumeration runs makes the enumerator throw
      ' InvalidOperationException.
      Return Me.Rows.GetEnumerator()

     End Function

     Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

      ' Every row the table builds, whether through NewRow, Load or Fill, passes through here.
      ' That is why the DirectCast calls in Item, FindByKey and New_750_088Row can rely on each
      ' row being a _750_088Row.
      Return New _750_088Row(builder)

     End Function

     Protected Overrides Function GetRowType() As System.Type

      ' DataTable uses this type when it creates row arrays, for example the result of Select.
      ' Those arrays can then be cast to _750_088Row arrays.
      Return GetType(_750_088Row)

     End Function

     #End Region

   End Class

   #End Region

   #Region " Nested row definition "

   <System.Diagnostics.DebuggerStepThrough()>
   Partial Public Class _750_088Row
     Inherits DataRowBase

     #Region " _750_088Row - Row variables "

     #End Region

     Friend Sub New(ByVal rb As DataRowBuilder)

      ' The base constructor binds the row to the table that created the builder, so Me.Table is
      ' already set on the next line.
      MyBase.New(rb)

      ' The owning table is kept here so that each field property can reach bridator column object
      ' without casting Me.Table on every access. The constructor is Friend, so rows come only
      ' from the table's row builder and Table is always a _750_088DataTable.
      dt750_088 = DirectCast(Me.Table, _750_088DataTable)

     End Sub

     #Region " _750_088Row - Fields "

     Public Property FLAG As String

      Get

       ' The column object is passed together with bridator name, so the base helper can report which
       ' column a conversion concerns.
       Return Me.GetFieldString(Me(dt750_088.FLAGColumn), dt750_088.FLAGColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       ' The column name travels with the value for the same reason as in the getter.
       Me.SetField(Me(dt750_088.FLAGColumn), Value, dt750_088.FLAGColumn.ColumnName)

      End Set

     End Property

     Public Property DatVar As String

      Get

       Return Me.GetFieldString(Me(dt750_088.DatVarColumn), dt750_088.DatVarColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.DatVarColumn), Value, dt750_088.DatVarColumn.ColumnName)

      End Set

     End Property

     Public Property OraVar As String

      Get

       Return Me.GetFieldString(Me(dt750_088.OraVarColumn), dt750_088.OraVarColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.OraVarColumn), Value, dt750_088.OraVarColumn.ColumnName)

      End Set

     End Property

     Public Property FlagEdit As String

      Get

       Return Me.GetFieldString(Me(dt750_088.FlagEditColumn), dt750_088.FlagEditColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.FlagEditColumn), Value, dt750_088.FlagEditColumn.ColumnName)

      End Set

     End Property

     Public Property ChiavePadre As String

      Get

       ' ChiavePadre is the first of the three values FindByKey searches on.
       Return Me.GetFieldString(Me(dt750_088.ChiavePadreColumn), dt750_088.ChiavePadreColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       ' Changing a key part on an attached row changes the row's identity. If another row already
       ' has the same three key values, the primary key constraint rejects the change.
       Me.SetField(Me(dt750_088.ChiavePadreColumn), Value, dt750_088.ChiavePadreColumn.ColumnName)

      End Set

     End Property

     Public Property ChiaveCustom As String

      Get

       ' ChiaveCustom is the second value of the FindByKey key.
       Return Me.GetFieldString(Me(dt750_088.ChiaveCustomColumn), dt750_088.ChiaveCustomColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.ChiaveCustomColumn), Value, dt750_088.ChiaveCustomColumn.ColumnName)

      End Set

     End Property

     Public Property PronSta As String

      Get

       Return Me.GetFieldString(Me(dt750_088.PronStaColumn), dt750_088.PronStaColumn.ColumnName)

      End Get

      Set(ByVal Value As String)

       Me.SetField(Me(dt750_088.PronStaColumn), Value, dt750_088.PronStaColumn.ColumnName)

      End Set

     End Property

     Public Property Forzatura As Int16

      Get

       ' The value is read as a 16-bit integer to match the Int16 type of the property.
       Return Me.GetFieldShort(Me(dt750_088.ForzaturaColumn), dt750_088.ForzaturaColumn.ColumnName)

      End Get

      Set(ByVal Value As Int16)

       ' Only 0 and 1 pass this test. It checks whether the value's text occurs inside "0|1", and
       ' no Int16 other than 0 or 1 prints as a piece of that string. For example, 2 gives "2" and
       ' -1 gives "-1", and neither is found, so both go to the message branch.
       If ("0|1".Contains(Value.ToString()) = False) Then
        ' A rejected value is not stored and no exception is thrown. The field keeps bridator previous
        ' value, and the caller only learns of the rejection through this modal box, which names
        ' the value, the column and the table. Code that sets Forzatura without a user present
        ' still reaches this box.
        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Forzatura della tabella 750_088", Value.ToString))
       Else
        ' Only values that passed the check above reach the column.
        Me.SetField(Me(dt750_088.ForzaturaColumn), Value, dt750_088.ForzaturaColumn.ColumnName)
       End If

      End Set

     End Property

     #End Region

   End Class

   #End Region

End Class

Partial Public Class ds750_088
    Inherits DataSetBase
    
    Partial Public Class _750_088Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Every property below follows one pattern: the cell is looked up through the column
        ''' object, and the column's own ColumnName is passed as the field label. Renaming a column
        ''' in the table therefore changes the label without edits here. A new property must keep
        ''' the column object and bridator name from the same column.
        ''' </summary>
        Public Property Comp_VO() As String
            Get
                ' The indexer fetches the current version of the cell before GetFieldString sees
                ' it. On a row already marked Deleted, that fetch throws instead of returning a
                ' value, so callers must check RowState first.
                Return Me.GetFieldString(Me(Me.dt750_088.Comp_VOColumn), Me.dt750_088.Comp_VOColumn.ColumnName)
            End Get
            Set
                ' The setter reads the existing cell through the indexer before the write, so it
                ' fails on a Deleted row just as the getter does. SetField receives both the old
                ' value and the new one, so any comparison or change tracking it does happens
                ' there, not here.
                Me.SetField(Me(Me.dt750_088.Comp_VOColumn), value, Me.dt750_088.Comp_VOColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CompComp and Old_CompComp are separate columns. Writing one never touches the other, so
        ''' any copy from current to historical must be done by the caller.
        ''' </summary>
        Public Property CompComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompCompColumn), Me.dt750_088.CompCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompCompColumn), value, Me.dt750_088.CompCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompAcconti() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompAccontiColumn), Me.dt750_088.CompAccontiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompAccontiColumn), value, Me.dt750_088.CompAccontiColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CompSocNoOp has bridator own historical column, Old_CompSocNoOp. Setting this property leaves
        ''' that column as it was.
        ''' </summary>
        Public Property CompSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompSocNoOpColumn), Me.dt750_088.CompSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompSocNoOpColumn), value, Me.dt750_088.CompSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CompEC and Old_CompEC are likewise independent. No accessor here keeps the pair in step.
        ''' </summary>
        Public Property CompEC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompECColumn), Me.dt750_088.CompECColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompECColumn), value, Me.dt750_088.CompECColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Old_ properties map to historical compartment columns. Each one reads and writes
        ''' only bridator own column, and nothing in this row derives it from a current value.
        ''' </summary>
        Public Property Old_CompAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompACColumn), Me.dt750_088.Old_CompACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompACColumn), value, Me.dt750_088.Old_CompACColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompFCColumn), Me.dt750_088.Old_CompFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompFCColumn), value, Me.dt750_088.Old_CompFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompOPColumn), Me.dt750_088.Old_CompOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompOPColumn), value, Me.dt750_088.Old_CompOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompAColumn), Me.dt750_088.Old_CompAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompAColumn), value, Me.dt750_088.Old_CompAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompBColumn), Me.dt750_088.Old_CompBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompBColumn), value, Me.dt750_088.Old_CompBColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompDColumn), Me.dt750_088.Old_CompDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompDColumn), value, Me.dt750_088.Old_CompDColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompEColumn), Me.dt750_088.Old_CompEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompEColumn), value, Me.dt750_088.Old_CompEColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompFColumn), Me.dt750_088.Old_CompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompFColumn), value, Me.dt750_088.Old_CompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompGColumn), Me.dt750_088.Old_CompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompGColumn), value, Me.dt750_088.Old_CompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompHColumn), Me.dt750_088.Old_CompHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompHColumn), value, Me.dt750_088.Old_CompHColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This historical column sits among the lettered ones but has bridator own column object.
        ''' Reordering properties here does not affect column order in the table.
        ''' </summary>
        Public Property Old_CompIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompIrapColumn), Me.dt750_088.Old_CompIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompIrapColumn), value, Me.dt750_088.Old_CompIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompJColumn), Me.dt750_088.Old_CompJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompJColumn), value, Me.dt750_088.Old_CompJColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompK() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompKColumn), Me.dt750_088.Old_CompKColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompKColumn), value, Me.dt750_088.Old_CompKColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompLColumn), Me.dt750_088.Old_CompLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompLColumn), value, Me.dt750_088.Old_CompLColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompMColumn), Me.dt750_088.Old_CompMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompMColumn), value, Me.dt750_088.Old_CompMColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompNColumn), Me.dt750_088.Old_CompNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompNColumn), value, Me.dt750_088.Old_CompNColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompOColumn), Me.dt750_088.Old_CompOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompOColumn), value, Me.dt750_088.Old_CompOColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompPColumn), Me.dt750_088.Old_CompPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompPColumn), value, Me.dt750_088.Old_CompPColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompQColumn), Me.dt750_088.Old_CompQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompQColumn), value, Me.dt750_088.Old_CompQColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompTColumn), Me.dt750_088.Old_CompTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompTColumn), value, Me.dt750_088.Old_CompTColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompUColumn), Me.dt750_088.Old_CompUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompUColumn), value, Me.dt750_088.Old_CompUColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompVColumn), Me.dt750_088.Old_CompVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompVColumn), value, Me.dt750_088.Old_CompVColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Old_CompV_2 is a distinct column, not an alias of Old_CompV. Each has bridator own column
        ''' object, so writing one leaves the other unchanged.
        ''' </summary>
        Public Property Old_CompV_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompV_2Column), Me.dt750_088.Old_CompV_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompV_2Column), value, Me.dt750_088.Old_CompV_2Column.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompW() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompWColumn), Me.dt750_088.Old_CompWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompWColumn), value, Me.dt750_088.Old_CompWColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompX() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompXColumn), Me.dt750_088.Old_CompXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompXColumn), value, Me.dt750_088.Old_CompXColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Old_CompS is declared after the other lettered columns rather than in alphabetical
        ''' order. Property order in this class has no effect on column order or on lookup.
        ''' </summary>
        Public Property Old_CompS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompSColumn), Me.dt750_088.Old_CompSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompSColumn), value, Me.dt750_088.Old_CompSColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each of these three historical columns matches a current property above under the same
        ''' name without the Old_ prefix. They still hold separate cells in the same row.
        ''' </summary>
        Public Property Old_CompComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompCompColumn), Me.dt750_088.Old_CompCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompCompColumn), value, Me.dt750_088.Old_CompCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompEC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompECColumn), Me.dt750_088.Old_CompECColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompECColumn), value, Me.dt750_088.Old_CompECColumn.ColumnName)
            End Set
        End Property
        
        Public Property Old_CompSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_CompSocNoOpColumn), Me.dt750_088.Old_CompSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Old_CompSocNoOpColumn), value, Me.dt750_088.Old_CompSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The _F properties are further text columns and use the same accessor pattern. They have
        ''' no Old_ counterpart in this row.
        ''' </summary>
        Public Property CompA_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompA_FColumn), Me.dt750_088.CompA_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompA_FColumn), value, Me.dt750_088.CompA_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompB_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompB_FColumn), Me.dt750_088.CompB_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompB_FColumn), value, Me.dt750_088.CompB_FColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompD_F() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompD_FColumn), Me.dt750_088.CompD_FColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CompD_FColumn), value, Me.dt750_088.CompD_FColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' All the Comp*_F properties follow one pattern. The getter hands the current cell and the
        ''' column name to GetFieldString, and the setter hands the current cell, the new value and
        ''' the column name to SetField. A new property has to take the cell and the name from the
        ''' same column, or the helper receives a value and a name that disagree.
        ''' </summary>
        Public Property CompE_F() As String
            Get
                ' Me(column) reads the row's default version before the helper runs. On a row that
                ' has been Deleted, this line throws DeletedRowInaccessibleException instead of
                ' returning a value.
                Return Me.GetFieldString(Me(dt750_088.CompE_FColumn), dt750_088.CompE_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter also reads the current cell before calling SetField. Assigning on a
                ' Deleted row therefore fails with the same exception before SetField is reached,
                ' and nothing is written.
                Me.SetField(Me(dt750_088.CompE_FColumn), value, dt750_088.CompE_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompF_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompF_FColumn), dt750_088.CompF_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompF_FColumn), value, dt750_088.CompF_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompFC_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompFC_FColumn), dt750_088.CompFC_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompFC_FColumn), value, dt750_088.CompFC_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompOP_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompOP_FColumn), dt750_088.CompOP_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompOP_FColumn), value, dt750_088.CompOP_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompG_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompG_FColumn), dt750_088.CompG_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompG_FColumn), value, dt750_088.CompG_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompTR_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompTR_FColumn), dt750_088.CompTR_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompTR_FColumn), value, dt750_088.CompTR_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompH_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompH_FColumn), dt750_088.CompH_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompH_FColumn), value, dt750_088.CompH_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompJ_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompJ_FColumn), dt750_088.CompJ_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompJ_FColumn), value, dt750_088.CompJ_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompL_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompL_FColumn), dt750_088.CompL_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompL_FColumn), value, dt750_088.CompL_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompM_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompM_FColumn), dt750_088.CompM_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompM_FColumn), value, dt750_088.CompM_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompN_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompN_FColumn), dt750_088.CompN_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompN_FColumn), value, dt750_088.CompN_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompO_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompO_FColumn), dt750_088.CompO_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompO_FColumn), value, dt750_088.CompO_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompP_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompP_FColumn), dt750_088.CompP_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompP_FColumn), value, dt750_088.CompP_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompQ_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompQ_FColumn), dt750_088.CompQ_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompQ_FColumn), value, dt750_088.CompQ_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompS_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompS_FColumn), dt750_088.CompS_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompS_FColumn), value, dt750_088.CompS_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompT_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompT_FColumn), dt750_088.CompT_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompT_FColumn), value, dt750_088.CompT_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompU_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompU_FColumn), dt750_088.CompU_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompU_FColumn), value, dt750_088.CompU_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompV_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompV_FColumn), dt750_088.CompV_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompV_FColumn), value, dt750_088.CompV_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompX_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompX_FColumn), dt750_088.CompX_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompX_FColumn), value, dt750_088.CompX_FColumn.ColumnName)
            End Set
        End Property

        Public Property CompDI_F() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.CompDI_FColumn), dt750_088.CompDI_FColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.CompDI_FColumn), value, dt750_088.CompDI_FColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' SituazPart, TipoStampa, DisplaySt and both M750Impegno columns use the same string
        ''' helpers as the Comp*_F flags, so they behave the same way on a Deleted row.
        ''' </summary>
        Public Property SituazPart() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.SituazPartColumn), dt750_088.SituazPartColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.SituazPartColumn), value, dt750_088.SituazPartColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Counts are Short, so the range is -32768 to 32767. A caller holding an Integer count
        ''' must narrow it first, and CShort(40000) throws OverflowException, so larger counts never
        ''' reach the column.
        ''' </summary>
        Public Property NumIntSTS() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumIntSTSColumn), dt750_088.NumIntSTSColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumIntSTSColumn), value, dt750_088.NumIntSTSColumn.ColumnName)
            End Set
        End Property

        Public Property TipoStampa() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.TipoStampaColumn), dt750_088.TipoStampaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.TipoStampaColumn), value, dt750_088.TipoStampaColumn.ColumnName)
            End Set
        End Property

        Public Property DisplaySt() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.DisplayStColumn), dt750_088.DisplayStColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.DisplayStColumn), value, dt750_088.DisplayStColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' M750Impegno and M750Impegno_IRAP are separate columns. Setting one never changes the
        ''' other.
        ''' </summary>
        Public Property M750Impegno() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.M750ImpegnoColumn), dt750_088.M750ImpegnoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.M750ImpegnoColumn), value, dt750_088.M750ImpegnoColumn.ColumnName)
            End Set
        End Property

        Public Property M750Impegno_IRAP() As String
            Get
                Return Me.GetFieldString(Me(dt750_088.M750Impegno_IRAPColumn), dt750_088.M750Impegno_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_088.M750Impegno_IRAPColumn), value, dt750_088.M750Impegno_IRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NumBase through NumJSezI read and write through GetFieldShort and SetField in the same
        ''' way as the string properties. The same column-object and column-name pairing rule
        ''' applies.
        ''' </summary>
        Public Property NumBase() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumBaseColumn), dt750_088.NumBaseColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumBaseColumn), value, dt750_088.NumBaseColumn.ColumnName)
            End Set
        End Property

        Public Property NumA() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumAColumn), dt750_088.NumAColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumAColumn), value, dt750_088.NumAColumn.ColumnName)
            End Set
        End Property

        Public Property NumB() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumBColumn), dt750_088.NumBColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumBColumn), value, dt750_088.NumBColumn.ColumnName)
            End Set
        End Property

        Public Property NumD() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumDColumn), dt750_088.NumDColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumDColumn), value, dt750_088.NumDColumn.ColumnName)
            End Set
        End Property

        Public Property NumE() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumEColumn), dt750_088.NumEColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumEColumn), value, dt750_088.NumEColumn.ColumnName)
            End Set
        End Property

        Public Property NumF() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumFColumn), dt750_088.NumFColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumFColumn), value, dt750_088.NumFColumn.ColumnName)
            End Set
        End Property

        Public Property NumG() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumGColumn), dt750_088.NumGColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumGColumn), value, dt750_088.NumGColumn.ColumnName)
            End Set
        End Property

        Public Property NumTR() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumTRColumn), dt750_088.NumTRColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumTRColumn), value, dt750_088.NumTRColumn.ColumnName)
            End Set
        End Property

        Public Property NumH() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumHColumn), dt750_088.NumHColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumHColumn), value, dt750_088.NumHColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NumHSezI is a counter separate from NumH. Nothing in this row keeps the two consistent
        ''' with each other, so any relation between them has to be kept by the code that sets them.
        ''' </summary>
        Public Property NumHSezI() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumHSezIColumn), dt750_088.NumHSezIColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumHSezIColumn), value, dt750_088.NumHSezIColumn.ColumnName)
            End Set
        End Property

        Public Property NumJ() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumJColumn), dt750_088.NumJColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumJColumn), value, dt750_088.NumJColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NumJSezI stands beside NumJ under the same rule as NumHSezI and NumH. Writing one does
        ''' not adjust the other.
        ''' </summary>
        Public Property NumJSezI() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_088.NumJSezIColumn), dt750_088.NumJSezIColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_088.NumJSezIColumn), value, dt750_088.NumJSezIColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "VistoConf"

        ''' <summary>
        ''' Each accessor passes both the row value and the column name to the base helpers.
        ''' Renaming a column in the table changes what these calls pass, with no edit needed here.
        ''' </summary>
        Public Property VistoConf() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.VistoConfColumn), Me.dt750_088.VistoConfColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.VistoConfColumn), value, Me.dt750_088.VistoConfColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "EsoneroVistoConf"

        Public Property EsoneroVistoConf() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.EsoneroVistoConfColumn), Me.dt750_088.EsoneroVistoConfColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.EsoneroVistoConfColumn), value, Me.dt750_088.EsoneroVistoConfColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "DatPresenta"

        ''' <summary>
        ''' Filing date is held as text. No parsing or format check happens here, so the stored
        ''' format is whatever the caller writes.
        ''' </summary>
        Public Property DatPresenta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresentaColumn), Me.dt750_088.DatPresentaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.DatPresentaColumn), value, Me.dt750_088.DatPresentaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "NumProtTel1"

        Public Property NumProtTel1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel1Column), Me.dt750_088.NumProtTel1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.NumProtTel1Column), value, Me.dt750_088.NumProtTel1Column.ColumnName)
            End Set
        End Property
#End Region

#Region "NumProtTel2"

        Public Property NumProtTel2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel2Column), Me.dt750_088.NumProtTel2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.NumProtTel2Column), value, Me.dt750_088.NumProtTel2Column.ColumnName)
            End Set
        End Property
#End Region

#Region "TipoPres"

        Public Property TipoPres() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.TipoPresColumn), Me.dt750_088.TipoPresColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is a substring test on the literal list. A Short's text never contains "|",
                ' so text of two or more characters (for example "10" or "-1") can never match.
                ' Only the single digits 0, 1, 2, 3 and 5 pass; 4 is refused here, though
                ' TipoPres_IRAP accepts it.
                If Not "0|1|2|3|5".Contains(value.ToString()) Then
                    ' A refused value leaves the column unchanged. The setter returns normally
                    ' with no exception, so the caller learns of the refusal only from this modal
                    ' box, which blocks until the user closes it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoPres della tabella 750_088", value.ToString()))
                Else
                    ' Reached only for an allowed code; the Short is stored as given.
                    Me.SetField(Me(Me.dt750_088.TipoPresColumn), value, Me.dt750_088.TipoPresColumn.ColumnName)
                End If
            End Set
        End Property
#End Region

#Region "CerTrib"

        Public Property CerTrib() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CerTribColumn), Me.dt750_088.CerTribColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.CerTribColumn), value, Me.dt750_088.CerTribColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "ScritContab"

        Public Property ScritContab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ScritContabColumn), Me.dt750_088.ScritContabColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.ScritContabColumn), value, Me.dt750_088.ScritContabColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "InvioAvviso"

        Public Property InvioAvviso() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAvvisoColumn), Me.dt750_088.InvioAvvisoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.InvioAvvisoColumn), value, Me.dt750_088.InvioAvvisoColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "RicezAvviso"

        Public Property RicezAvviso() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAvvisoColumn), Me.dt750_088.RicezAvvisoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.RicezAvvisoColumn), value, Me.dt750_088.RicezAvvisoColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Annotazioni"

        Public Property Annotazioni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.AnnotazioniColumn), Me.dt750_088.AnnotazioniColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.AnnotazioniColumn), value, Me.dt750_088.AnnotazioniColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "VistoConf_IRAP"

        ''' <summary>
        ''' The IRAP columns mirror the main filing fields but are separate. Writing VistoConf,
        ''' DatPresenta or TipoPres never touches these, and the reverse also holds.
        ''' </summary>
        Public Property VistoConf_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.VistoConf_IRAPColumn), Me.dt750_088.VistoConf_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.VistoConf_IRAPColumn), value, Me.dt750_088.VistoConf_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "DatPresenta_IRAP"

        Public Property DatPresenta_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresenta_IRAPColumn), Me.dt750_088.DatPresenta_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.DatPresenta_IRAPColumn), value, Me.dt750_088.DatPresenta_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "NumProtTel1_IRAP"

        Public Property NumProtTel1_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel1_IRAPColumn), Me.dt750_088.NumProtTel1_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.NumProtTel1_IRAPColumn), value, Me.dt750_088.NumProtTel1_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "NumProtTel2_IRAP"

        Public Property NumProtTel2_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel2_IRAPColumn), Me.dt750_088.NumProtTel2_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.NumProtTel2_IRAPColumn), value, Me.dt750_088.NumProtTel2_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "TipoPres_IRAP"

        Public Property TipoPres_IRAP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.TipoPres_IRAPColumn), Me.dt750_088.TipoPres_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Same substring test as TipoPres, with a different list: only the single digits 0
                ' to 4 pass, and 5 is refused here though TipoPres accepts it.
                If Not "0|1|2|3|4".Contains(value.ToString()) Then
                    ' As with TipoPres, a refused value leaves the column unchanged and the setter
                    ' returns without an exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoPres_IRAP della tabella 750_088", value.ToString()))
                Else
                    ' Reached only for an allowed code; the Short is stored as given.
                    Me.SetField(Me(Me.dt750_088.TipoPres_IRAPColumn), value, Me.dt750_088.TipoPres_IRAPColumn.ColumnName)
                End If
            End Set
        End Property
#End Region

#Region "InvioAvviso_IRAP"

        Public Property InvioAvviso_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAvviso_IRAPColumn), Me.dt750_088.InvioAvviso_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.InvioAvviso_IRAPColumn), value, Me.dt750_088.InvioAvviso_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "RicezAvviso_IRAP"

        Public Property RicezAvviso_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAvviso_IRAPColumn), Me.dt750_088.RicezAvviso_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.RicezAvviso_IRAPColumn), value, Me.dt750_088.RicezAvviso_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "InvioAltreCom_IRAP"

        Public Property InvioAltreCom_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAltreCom_IRAPColumn), Me.dt750_088.InvioAltreCom_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.InvioAltreCom_IRAPColumn), value, Me.dt750_088.InvioAltreCom_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "RicezAltreCom_IRAP"

        Public Property RicezAltreCom_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAltreCom_IRAPColumn), Me.dt750_088.RicezAltreCom_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.RicezAltreCom_IRAPColumn), value, Me.dt750_088.RicezAltreCom_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Scartata_IRAP"

        Public Property Scartata_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Scartata_IRAPColumn), Me.dt750_088.Scartata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Scartata_IRAPColumn), value, Me.dt750_088.Scartata_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Data"

        ''' <summary>
        ''' Var_Data, Var_Ora and Var_SiglaOp are three independent columns. Each setter writes only
        ''' bridator own column, so keeping date, time and operator together is up to the caller. No
        ''' stamp is filled in here automatically.
        ''' </summary>
        Public Property Var_Data() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_DataColumn), Me.dt750_088.Var_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_DataColumn), value, Me.dt750_088.Var_DataColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Ora"

        Public Property Var_Ora() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_OraColumn), Me.dt750_088.Var_OraColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_OraColumn), value, Me.dt750_088.Var_OraColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_SiglaOp"

        Public Property Var_SiglaOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOpColumn), Me.dt750_088.Var_SiglaOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_SiglaOpColumn), value, Me.dt750_088.Var_SiglaOpColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Data_Studi"

        ''' <summary>
        ''' Separate stamp triple for the Studi data. It is independent of the Var_ columns above,
        ''' so setting one triple never updates the other.
        ''' </summary>
        Public Property Var_Data_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_StudiColumn), Me.dt750_088.Var_Data_StudiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_Data_StudiColumn), value, Me.dt750_088.Var_Data_StudiColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Ora_Studi"

        Public Property Var_Ora_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_StudiColumn), Me.dt750_088.Var_Ora_StudiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_Ora_StudiColumn), value, Me.dt750_088.Var_Ora_StudiColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_SiglaOp_Studi"

        Public Property Var_SiglaOp_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_StudiColumn), Me.dt750_088.Var_SiglaOp_StudiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_SiglaOp_StudiColumn), value, Me.dt750_088.Var_SiglaOp_StudiColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Data_Red"

        ''' <summary>
        ''' Separate stamp triple for the Red data. It is also independent of the other stamp
        ''' triples.
        ''' </summary>
        Public Property Var_Data_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_RedColumn), Me.dt750_088.Var_Data_RedColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_Data_RedColumn), value, Me.dt750_088.Var_Data_RedColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Ora_Red"

        Public Property Var_Ora_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_RedColumn), Me.dt750_088.Var_Ora_RedColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_Ora_RedColumn), value, Me.dt750_088.Var_Ora_RedColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_SiglaOp_Red"

        Public Property Var_SiglaOp_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_RedColumn), Me.dt750_088.Var_SiglaOp_RedColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_SiglaOp_RedColumn), value, Me.dt750_088.Var_SiglaOp_RedColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "DatCtrl"

        ''' <summary>
        ''' Control stamp: date, time and operator are held in three independent columns, none set
        ''' automatically by this class.
        ''' </summary>
        Public Property DatCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatCtrlColumn), Me.dt750_088.DatCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.DatCtrlColumn), value, Me.dt750_088.DatCtrlColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "OraCtrl"

        Public Property OraCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraCtrlColumn), Me.dt750_088.OraCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.OraCtrlColumn), value, Me.dt750_088.OraCtrlColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "SiglaOpCtrl"

        Public Property SiglaOpCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpCtrlColumn), Me.dt750_088.SiglaOpCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.SiglaOpCtrlColumn), value, Me.dt750_088.SiglaOpCtrlColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Data_Sta"

        ''' <summary>
        ''' Data_Sta and Ora_Sta are stored as plain text with no parsing here, and each setter
        ''' writes only bridator own column.
        ''' </summary>
        Public Property Data_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Data_StaColumn), Me.dt750_088.Data_StaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Data_StaColumn), value, Me.dt750_088.Data_StaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Ora_Sta"

        Public Property Ora_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ora_StaColumn), Me.dt750_088.Ora_StaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Ora_StaColumn), value, Me.dt750_088.Ora_StaColumn.ColumnName)
            End Set
        End Property
#End Region

    End Class

End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Every property follows the same pattern. The getter reads through GetFieldString, and
        ''' the setter goes through SetField with the column object and bridator name. Reads never cast
        ''' Item directly, so how an empty or null cell comes back is decided in the base row, not
        ''' here. A new column needs bridator matching Column member on _750_088DataTable, or this
        ''' accessor will not compile.
        ''' </summary>
        Public Property ChkLst_LettAccNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_LettAccNoColumn), Me.dt750_088.ChkLst_LettAccNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_LettAccNoColumn), Value, Me.dt750_088.ChkLst_LettAccNoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each answer is bridator own string column, and this setter writes only this one. Setting the
        ''' UnNec value leaves the Yes and No columns as they were, so any rule that only one of the
        ''' three is filled has to be kept by the caller.
        ''' </summary>
        Public Property ChkLst_LettAccUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_LettAccUnNecColumn), Me.dt750_088.ChkLst_LettAccUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_LettAccUnNecColumn), Value, Me.dt750_088.ChkLst_LettAccUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AbLasYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_AbLasYesColumn), Me.dt750_088.ChkLst_AbLasYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_AbLasYesColumn), Value, Me.dt750_088.ChkLst_AbLasYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AbLasNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_AbLasNoColumn), Me.dt750_088.ChkLst_AbLasNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_AbLasNoColumn), Value, Me.dt750_088.ChkLst_AbLasNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AbLasUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_AbLasUnNecColumn), Me.dt750_088.ChkLst_AbLasUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_AbLasUnNecColumn), Value, Me.dt750_088.ChkLst_AbLasUnNecColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This value is held as plain text, and no parsing or format check happens in this row.
        ''' Readers get back exactly the string the writer stored, so the writer and every reader
        ''' must agree on one format. Comparing or sorting these strings works in time order only if
        ''' that format is fixed-width and puts the largest unit first.
        ''' </summary>
        Public Property DatVarFornTmp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.DatVarFornTmpColumn), Me.dt750_088.DatVarFornTmpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.DatVarFornTmpColumn), Value, Me.dt750_088.DatVarFornTmpColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is stored separately from DatVarFornTmp, and setting one never updates the other. A
        ''' change that records both must set both.
        ''' </summary>
        Public Property OraVarFornTmp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.OraVarFornTmpColumn), Me.dt750_088.OraVarFornTmpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.OraVarFornTmpColumn), Value, Me.dt750_088.OraVarFornTmpColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornTempYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornTempYesColumn), Me.dt750_088.ChkLst_FornTempYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornTempYesColumn), Value, Me.dt750_088.ChkLst_FornTempYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornTempNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornTempNoColumn), Me.dt750_088.ChkLst_FornTempNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornTempNoColumn), Value, Me.dt750_088.ChkLst_FornTempNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornTempUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornTempUnNecColumn), Me.dt750_088.ChkLst_FornTempUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornTempUnNecColumn), Value, Me.dt750_088.ChkLst_FornTempUnNecColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is a second, independent date and time pair, kept in bridator own columns. Writing
        ''' DatVarFornTmp or OraVarFornTmp does not touch it, and writing this does not touch them.
        ''' </summary>
        Public Property DatVarFTmp_IRP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.DatVarFTmp_IRPColumn), Me.dt750_088.DatVarFTmp_IRPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.DatVarFTmp_IRPColumn), Value, Me.dt750_088.DatVarFTmp_IRPColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarFTmp_IRP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.OraVarFTmp_IRPColumn), Me.dt750_088.OraVarFTmp_IRPColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.OraVarFTmp_IRPColumn), Value, Me.dt750_088.OraVarFTmp_IRPColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FTmp_IRPYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPYesColumn), Me.dt750_088.ChkLst_FTmp_IRPYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPYesColumn), Value, Me.dt750_088.ChkLst_FTmp_IRPYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FTmp_IRPNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPNoColumn), Me.dt750_088.ChkLst_FTmp_IRPNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPNoColumn), Value, Me.dt750_088.ChkLst_FTmp_IRPNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FTmp_IRPUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn), Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn), Value, Me.dt750_088.ChkLst_FTmp_IRPUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornYesColumn), Me.dt750_088.ChkLst_FornYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornYesColumn), Value, Me.dt750_088.ChkLst_FornYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornNoColumn), Me.dt750_088.ChkLst_FornNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornNoColumn), Value, Me.dt750_088.ChkLst_FornNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornUnNecColumn), Me.dt750_088.ChkLst_FornUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornUnNecColumn), Value, Me.dt750_088.ChkLst_FornUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornIRAPYes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPYesColumn), Me.dt750_088.ChkLst_FornIRAPYesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPYesColumn), Value, Me.dt750_088.ChkLst_FornIRAPYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornIRAPNo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPNoColumn), Me.dt750_088.ChkLst_FornIRAPNoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPNoColumn), Value, Me.dt750_088.ChkLst_FornIRAPNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_FornIRAPUnNec() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPUnNecColumn), Me.dt750_088.ChkLst_FornIRAPUnNecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_FornIRAPUnNecColumn), Value, Me.dt750_088.ChkLst_FornIRAPUnNecColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The free items are fixed, numbered slots, each with bridator own columns rather than a list.
        ''' Each slot has Cod, Dex, Yes and No here, with no UnNec column. Code that walks the
        ''' answers of the named items must not expect a third answer for these slots.
        ''' </summary>
        Public Property ChkLst_Altro01Cod() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro01CodColumn), Me.dt750_088.ChkLst_Altro01CodColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro01CodColumn), Value, Me.dt750_088.ChkLst_Altro01CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01Dex() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro01DexColumn), Me.dt750_088.ChkLst_Altro01DexColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro01DexColumn), Value, Me.dt750_088.ChkLst_Altro01DexColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' As with the named items, Yes and No are separate columns. Writing one does not clear the
        ''' other.
        ''' </summary>
        Public Property ChkLst_Altro01Yes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro01YesColumn), Me.dt750_088.ChkLst_Altro01YesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro01YesColumn), Value, Me.dt750_088.ChkLst_Altro01YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01No() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro01NoColumn), Me.dt750_088.ChkLst_Altro01NoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro01NoColumn), Value, Me.dt750_088.ChkLst_Altro01NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Cod() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro02CodColumn), Me.dt750_088.ChkLst_Altro02CodColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro02CodColumn), Value, Me.dt750_088.ChkLst_Altro02CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Dex() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro02DexColumn), Me.dt750_088.ChkLst_Altro02DexColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro02DexColumn), Value, Me.dt750_088.ChkLst_Altro02DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Yes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro02YesColumn), Me.dt750_088.ChkLst_Altro02YesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro02YesColumn), Value, Me.dt750_088.ChkLst_Altro02YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02No() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro02NoColumn), Me.dt750_088.ChkLst_Altro02NoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro02NoColumn), Value, Me.dt750_088.ChkLst_Altro02NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Cod() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro03CodColumn), Me.dt750_088.ChkLst_Altro03CodColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro03CodColumn), Value, Me.dt750_088.ChkLst_Altro03CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Dex() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro03DexColumn), Me.dt750_088.ChkLst_Altro03DexColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro03DexColumn), Value, Me.dt750_088.ChkLst_Altro03DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Yes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro03YesColumn), Me.dt750_088.ChkLst_Altro03YesColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro03YesColumn), Value, Me.dt750_088.ChkLst_Altro03YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03No() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro03NoColumn), Me.dt750_088.ChkLst_Altro03NoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro03NoColumn), Value, Me.dt750_088.ChkLst_Altro03NoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Only the Cod column of this slot has an accessor in this class.
        ''' </summary>
        Public Property ChkLst_Altro04Cod() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_088.ChkLst_Altro04CodColumn), Me.dt750_088.ChkLst_Altro04CodColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_088.ChkLst_Altro04CodColumn), Value, Me.dt750_088.ChkLst_Altro04CodColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Text columns below store what the caller passes without any check here. Only the Short
        ''' setters with a value list filter their input.
        ''' </summary>
        Public Property NoTrasfDaF24() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.NoTrasfDaF24Column), Me.dt750_088.NoTrasfDaF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NoTrasfDaF24Column), value, Me.dt750_088.NoTrasfDaF24Column.ColumnName)
            End Set
        End Property
        
        Public Property TrasfDaF24Avvenuto() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.TrasfDaF24AvvenutoColumn), Me.dt750_088.TrasfDaF24AvvenutoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.TrasfDaF24AvvenutoColumn), value, Me.dt750_088.TrasfDaF24AvvenutoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Change date and time are held as two separate text columns (DatVarTraIva with
        ''' OraVarTraIva, and likewise for the other Dat/Ora and Var_Data/Var_Ora pairs). Writing
        ''' one never updates bridator partner, so callers set both.
        ''' </summary>
        Public Property DatVarTraIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarTraIvaColumn), Me.dt750_088.DatVarTraIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarTraIvaColumn), value, Me.dt750_088.DatVarTraIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarTraIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarTraIvaColumn), Me.dt750_088.OraVarTraIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarTraIvaColumn), value, Me.dt750_088.OraVarTraIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataImp() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_DataImpColumn), Me.dt750_088.Var_DataImpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataImpColumn), value, Me.dt750_088.Var_DataImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraImp() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_OraImpColumn), Me.dt750_088.Var_OraImpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraImpColumn), value, Me.dt750_088.Var_OraImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataBil() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_DataBilColumn), Me.dt750_088.Var_DataBilColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataBilColumn), value, Me.dt750_088.Var_DataBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraBil() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_OraBilColumn), Me.dt750_088.Var_OraBilColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraBilColumn), value, Me.dt750_088.Var_OraBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataContab() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_DataContabColumn), Me.dt750_088.Var_DataContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataContabColumn), value, Me.dt750_088.Var_DataContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraContab() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_OraContabColumn), Me.dt750_088.Var_OraContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraContabColumn), value, Me.dt750_088.Var_OraContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarPaghe() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarPagheColumn), Me.dt750_088.DatVarPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarPagheColumn), value, Me.dt750_088.DatVarPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarPaghe() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarPagheColumn), Me.dt750_088.OraVarPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarPagheColumn), value, Me.dt750_088.OraVarPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarTraRH740() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarTraRH740Column), Me.dt750_088.DatVarTraRH740Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarTraRH740Column), value, Me.dt750_088.DatVarTraRH740Column.ColumnName)
            End Set
        End Property
        
        Public Property OraVarTraRH740() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarTraRH740Column), Me.dt750_088.OraVarTraRH740Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarTraRH740Column), value, Me.dt750_088.OraVarTraRH740Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The period start and end are plain text, and nothing here checks that PeriodoUtDal comes
        ''' before PeriodoUtAl.
        ''' </summary>
        Public Property PeriodoUtDal() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.PeriodoUtDalColumn), Me.dt750_088.PeriodoUtDalColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PeriodoUtDalColumn), value, Me.dt750_088.PeriodoUtDalColumn.ColumnName)
            End Set
        End Property
        
        Public Property PeriodoUtAl() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.PeriodoUtAlColumn), Me.dt750_088.PeriodoUtAlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PeriodoUtAlColumn), value, Me.dt750_088.PeriodoUtAlColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Coded column that accepts only 0 or 1.
        ''' </summary>
        Public Property ConsideraVersato() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.ConsideraVersatoColumn), Me.dt750_088.ConsideraVersatoColumn.ColumnName)
            End Get
            Set
                ' This is a substring test on the number's text. It matches exactly only while
                ' every listed code is a single digit, since a Short's text never contains the
                ' separator. Adding a code like 12 to the list would also let 1 and 2 through.
                If Not "0|1".Contains(value.ToString()) Then
                    ' A rejected value shows a message and the setter returns normally, so the
                    ' column keeps bridator previous value. Callers can only detect the rejection by
                    ' reading the property back. For example, setting 2 shows "Il valore 2 ..."
                    ' and leaves the stored 0 or 1 untouched.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ConsideraVersato della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.ConsideraVersatoColumn), value, Me.dt750_088.ConsideraVersatoColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property AssenzaStudiCompF() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.AssenzaStudiCompFColumn), Me.dt750_088.AssenzaStudiCompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.AssenzaStudiCompFColumn), value, Me.dt750_088.AssenzaStudiCompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property AssenzaStudiCompG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.AssenzaStudiCompGColumn), Me.dt750_088.AssenzaStudiCompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.AssenzaStudiCompGColumn), value, Me.dt750_088.AssenzaStudiCompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property InvioAltreCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.InvioAltreComColumn), Me.dt750_088.InvioAltreComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.InvioAltreComColumn), value, Me.dt750_088.InvioAltreComColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAltreCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.RicezAltreComColumn), Me.dt750_088.RicezAltreComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RicezAltreComColumn), value, Me.dt750_088.RicezAltreComColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Coded column that accepts 0, 1 or 2. A negative value fails because bridator text "-1" does
        ''' not occur in "0|1|2".
        ''' </summary>
        Public Property ChkLst_TraImpCalc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.ChkLst_TraImpCalcColumn), Me.dt750_088.ChkLst_TraImpCalcColumn.ColumnName)
            End Get
            Set
                ' Same substring rule as ConsideraVersato. It is exact only while all codes stay
                ' one digit long.
                If Not "0|1|2".Contains(value.ToString()) Then
                    ' No exception is raised on rejection, and the column keeps bridator previous
                    ' value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ChkLst_TraImpCalc della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.ChkLst_TraImpCalcColumn), value, Me.dt750_088.ChkLst_TraImpCalcColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The intermediary's tax code, names, signature flag and title are stored here. A second,
        ''' independent set with the _IRAP suffix follows. Writing one set never copies into the
        ''' other.
        ''' </summary>
        Public Property CodFisInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.CodFisIntColumn), Me.dt750_088.CodFisIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CodFisIntColumn), value, Me.dt750_088.CodFisIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognomeInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.CognomeIntColumn), Me.dt750_088.CognomeIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CognomeIntColumn), value, Me.dt750_088.CognomeIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.NomeIntColumn), Me.dt750_088.NomeIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NomeIntColumn), value, Me.dt750_088.NomeIntColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The signature flag accepts only 0 or 1. Any other value is reported in a message and is
        ''' not stored.
        ''' </summary>
        Public Property FirmaInt() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.FirmaIntColumn), Me.dt750_088.FirmaIntColumn.ColumnName)
            End Get
            Set
                ' This uses the same single-digit substring check as the other coded columns.
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FirmaInt della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.FirmaIntColumn), value, Me.dt750_088.FirmaIntColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TitoloInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.TitoloIntColumn), Me.dt750_088.TitoloIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.TitoloIntColumn), value, Me.dt750_088.TitoloIntColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' These columns hold the intermediary data for the IRAP part. They are kept apart from
        ''' CodFisInt and bridator related columns above.
        ''' </summary>
        Public Property CodFisInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.CodFisInt_IRAPColumn), Me.dt750_088.CodFisInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CodFisInt_IRAPColumn), value, Me.dt750_088.CodFisInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognomeInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.CognomeInt_IRAPColumn), Me.dt750_088.CognomeInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CognomeInt_IRAPColumn), value, Me.dt750_088.CognomeInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.NomeInt_IRAPColumn), Me.dt750_088.NomeInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NomeInt_IRAPColumn), value, Me.dt750_088.NomeInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The IRAP signature flag follows the same 0 or 1 rule as FirmaInt, and it is validated on
        ''' bridator own.
        ''' </summary>
        Public Property FirmaInt_IRAP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.FirmaInt_IRAPColumn), Me.dt750_088.FirmaInt_IRAPColumn.ColumnName)
            End Get
            Set
                ' A rejected value leaves the stored flag unchanged and only shows a message.
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FirmaInt_IRAP della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.FirmaInt_IRAPColumn), value, Me.dt750_088.FirmaInt_IRAPColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TitoloInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.TitoloInt_IRAPColumn), Me.dt750_088.TitoloInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.TitoloInt_IRAPColumn), value, Me.dt750_088.TitoloInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This counter is a Short with no range or sign check, so negative values are stored as
        ''' given.
        ''' </summary>
        Public Property NumS_StartUp() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_StartUpColumn), Me.dt750_088.NumS_StartUpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_StartUpColumn), value, Me.dt750_088.NumS_StartUpColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Like NumS_StartUp, this counter accepts any Short value unchecked.
        ''' </summary>
        Public Property NumS_ZFU() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_ZFUColumn), Me.dt750_088.NumS_ZFUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_ZFUColumn), value, Me.dt750_088.NumS_ZFUColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_088
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Plain accessors like this one hand the current cell and the column name to the
        ''' DataRowBase helpers and accept any value of the declared type. Only
        ''' Calcolo_FRedditi, Calcolo_FIrap, StaSoloCol and Infedele check the value before
        ''' writing.
        ''' </summary>
        Public Property NumS_ZES As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumS_ZESColumn), dt750_088.NumS_ZESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumS_ZESColumn), value, dt750_088.NumS_ZESColumn.ColumnName)
            End Set
        End Property

        Public Property ImpTelem As String
            Get
                Return GetFieldString(Me(dt750_088.ImpTelemColumn), dt750_088.ImpTelemColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.ImpTelemColumn), value, dt750_088.ImpTelemColumn.ColumnName)
            End Set
        End Property

        Public Property DichStudiChiusa As String
            Get
                Return GetFieldString(Me(dt750_088.DichStudiChiusaColumn), dt750_088.DichStudiChiusaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DichStudiChiusaColumn), value, dt750_088.DichStudiChiusaColumn.ColumnName)
            End Set
        End Property

        Public Property DichStudiAnamalia As String
            Get
                Return GetFieldString(Me(dt750_088.DichStudiAnamaliaColumn), dt750_088.DichStudiAnamaliaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DichStudiAnamaliaColumn), value, dt750_088.DichStudiAnamaliaColumn.ColumnName)
            End Set
        End Property

        Public Property DichStudiStampata As String
            Get
                Return GetFieldString(Me(dt750_088.DichStudiStampataColumn), dt750_088.DichStudiStampataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DichStudiStampataColumn), value, dt750_088.DichStudiStampataColumn.ColumnName)
            End Set
        End Property

        Public Property Old_CompTR As String
            Get
                Return GetFieldString(Me(dt750_088.Old_CompTRColumn), dt750_088.Old_CompTRColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.Old_CompTRColumn), value, dt750_088.Old_CompTRColumn.ColumnName)
            End Set
        End Property

        Public Property Calcolo_FRedditi As Int16
            Get
                Return GetFieldShort(Me(dt750_088.Calcolo_FRedditiColumn), dt750_088.Calcolo_FRedditiColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' The allowed list is matched as a substring of the value's decimal text, so
                ' only 0 and 1 pass here. An Int16 string never contains "|", so 10 ("10") or
                ' -1 ("-1") is rejected rather than matched in part. A multi-digit entry would
                ' also admit bridator single-digit pieces: "0|15" would let 1 and 5 through.
                If Not "0|1".Contains(value.ToString) Then
                    ' An invalid value is not written and no exception is raised. The column
                    ' keeps bridator previous value, and the only signal is this modal message box,
                    ' which waits for the user to close it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo_FRedditi della tabella 750_088", value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_088.Calcolo_FRedditiColumn), value, dt750_088.Calcolo_FRedditiColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property Calcolo_FIrap As Int16
            Get
                Return GetFieldShort(Me(dt750_088.Calcolo_FIrapColumn), dt750_088.Calcolo_FIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Same substring rule as Calcolo_FRedditi: only 0 and 1 are stored, and
                ' anything else leaves the column unchanged after the warning.
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo_FIrap della tabella 750_088", value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_088.Calcolo_FIrapColumn), value, dt750_088.Calcolo_FIrapColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' No range check on this count: any Int16, zero or negative included, is stored as
        ''' given.
        ''' </summary>
        Public Property NumOPSezI As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumOPSezIColumn), dt750_088.NumOPSezIColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumOPSezIColumn), value, dt750_088.NumOPSezIColumn.ColumnName)
            End Set
        End Property

        Public Property StaSoloCol As Int16
            Get
                Return GetFieldShort(Me(dt750_088.StaSoloColColumn), dt750_088.StaSoloColColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Same substring rule as Calcolo_FRedditi: only 0 and 1 are stored, and
                ' anything else leaves the column unchanged after the warning.
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StaSoloCol della tabella 750_088", value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_088.StaSoloColColumn), value, dt750_088.StaSoloColColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property DicCompilata As String
            Get
                Return GetFieldString(Me(dt750_088.DicCompilataColumn), dt750_088.DicCompilataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DicCompilataColumn), value, dt750_088.DicCompilataColumn.ColumnName)
            End Set
        End Property

        Public Property DicCompilata_Irap As String
            Get
                Return GetFieldString(Me(dt750_088.DicCompilata_IrapColumn), dt750_088.DicCompilata_IrapColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DicCompilata_IrapColumn), value, dt750_088.DicCompilata_IrapColumn.ColumnName)
            End Set
        End Property

        Public Property DatPresDichIntRed As String
            Get
                Return GetFieldString(Me(dt750_088.DatPresDichIntRedColumn), dt750_088.DatPresDichIntRedColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.DatPresDichIntRedColumn), value, dt750_088.DatPresDichIntRedColumn.ColumnName)
            End Set
        End Property

        Public Property StabOrg As String
            Get
                Return GetFieldString(Me(dt750_088.StabOrgColumn), dt750_088.StabOrgColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_088.StabOrgColumn), value, dt750_088.StabOrgColumn.ColumnName)
            End Set
        End Property

        Public Property NumModSocAgr As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumModSocAgrColumn), dt750_088.NumModSocAgrColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumModSocAgrColumn), value, dt750_088.NumModSocAgrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Int64 counters go through GetFieldlong and SetField(Of Long), while the Int16 flags
        ''' and counts use GetFieldShort and SetField(Of Short). The type argument must match
        ''' the property type when adding a column.
        ''' </summary>
        Public Property NumIns_RH As Int64
            Get
                ' The plain getter always passes False as the third argument. Only the
                ' overload below lets a caller pass True.
                Return GetFieldlong(Me(dt750_088.NumIns_RHColumn), dt750_088.NumIns_RHColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RHColumn), value, dt750_088.NumIns_RHColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload sharing the name of NumIns_RH. VB picks by argument count, so
        ''' NumIns_RH with no argument is the read/write property and NumIns_RH(x) is this one.
        ''' NumIns_RH(False) returns the same as the plain getter.
        ''' </summary>
        Public ReadOnly Property NumIns_RH(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RHColumn), dt750_088.NumIns_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RL As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RLColumn), dt750_088.NumIns_RLColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RLColumn), value, dt750_088.NumIns_RLColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RL(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RLColumn), dt750_088.NumIns_RLColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezI As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIColumn), dt750_088.NumIns_RMSezIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezIColumn), value, dt750_088.NumIns_RMSezIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezI(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIColumn), dt750_088.NumIns_RMSezIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezII As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIIColumn), dt750_088.NumIns_RMSezIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezIIColumn), value, dt750_088.NumIns_RMSezIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezII(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIIColumn), dt750_088.NumIns_RMSezIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezIII As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIIIColumn), dt750_088.NumIns_RMSezIIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezIIIColumn), value, dt750_088.NumIns_RMSezIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezIII(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIIIColumn), dt750_088.NumIns_RMSezIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezIV As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIVColumn), dt750_088.NumIns_RMSezIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezIVColumn), value, dt750_088.NumIns_RMSezIVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezIV(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezIVColumn), dt750_088.NumIns_RMSezIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezV As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVColumn), dt750_088.NumIns_RMSezVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezVColumn), value, dt750_088.NumIns_RMSezVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezV(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVColumn), dt750_088.NumIns_RMSezVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezVI As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVIColumn), dt750_088.NumIns_RMSezVIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezVIColumn), value, dt750_088.NumIns_RMSezVIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezVI(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVIColumn), dt750_088.NumIns_RMSezVIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumIns_RMSezVII As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVIIColumn), dt750_088.NumIns_RMSezVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Long)(Me(dt750_088.NumIns_RMSezVIIColumn), value, dt750_088.NumIns_RMSezVIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumIns_RMSezVII(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_088.NumIns_RMSezVIIColumn), dt750_088.NumIns_RMSezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' No range check on this count: any Int16 is stored as given.
        ''' </summary>
        Public Property NumX As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumXColumn), dt750_088.NumXColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumXColumn), value, dt750_088.NumXColumn.ColumnName)
            End Set
        End Property

        Public Property NumRighiXSezII As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumRighiXSezIIColumn), dt750_088.NumRighiXSezIIColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumRighiXSezIIColumn), value, dt750_088.NumRighiXSezIIColumn.ColumnName)
            End Set
        End Property

        Public Property NumRighiXSezIV As Int16
            Get
                Return GetFieldShort(Me(dt750_088.NumRighiXSezIVColumn), dt750_088.NumRighiXSezIVColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                SetField(Of Short)(Me(dt750_088.NumRighiXSezIVColumn), value, dt750_088.NumRighiXSezIVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Infedele accepts four codes instead of the two used by the other checked flags, so
        ''' bridator list must not be copied from them.
        ''' </summary>
        Public Property Infedele As Int16
            Get
                Return GetFieldShort(Me(dt750_088.InfedeleColumn), dt750_088.InfedeleColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Four allowed codes, 0 to 3. For example, 4 or 23 produces text not found in
                ' "0|1|2|3" and is rejected, leaving the column unchanged.
                If Not "0|1|2|3".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Infedele della tabella 750_088", value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_088.InfedeleColumn), value, dt750_088.InfedeleColumn.ColumnName)
                End If
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_088
    Inherits DataSetBase


    Partial Public Class _750_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Flag limited to 0, 1, 2 or 3. This is the only property in this row whose setter checks
        ''' the value.
        ''' </summary>
        Public Property Infedele_Irap() As Int16
            Get
                ' The getter does no range check. A value outside 0 to 3 that reaches the column
                ' some other way than this setter is returned as it is.
                Return Me.GetFieldShort(Me(Me.dt750_088.Infedele_IrapColumn),
                                     Me.dt750_088.Infedele_IrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Allowed values, kept as text and joined by "|". Adding a code means adding it
                ' here as well as in the combo the message refers to.
                Dim vList As String = "0|1|2|3"
                ' An Int16 never formats with leading zeros, so 0 to 3 always become exactly "0"
                ' to "3".
                Dim sValore As String = Value.ToString
                ' This is a substring test, not a split-and-compare. It still accepts only the
                ' single digits 0 to 3, because every two-character piece of the list contains
                ' "|". A two-digit code such as 10 is rejected for that reason. Negative numbers
                ' are rejected because the list has no minus sign.
                If Not vList.Contains(sValore) Then

                    ' The message says the value is not allowed in the combo bound to this column.
                    ' The modal box blocks the caller until the user dismisses it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Infedele_Irap della tabella 750_088", Value.ToString))
                    ' A rejected value throws nothing, and the column keeps bridator previous value. A
                    ' caller can only detect the refusal by reading the property back.
                    Exit Property
                End If

                ' Reached only for 0, 1, 2 or 3.
                Me.SetField(Me(Me.dt750_088.Infedele_IrapColumn), Value,
                         Me.dt750_088.Infedele_IrapColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Free text, stored without any check or trimming.
        ''' </summary>
        Public Property CollegamentoStudi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CollegamentoStudiColumn),
                                     Me.dt750_088.CollegamentoStudiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.CollegamentoStudiColumn), Value,
                         Me.dt750_088.CollegamentoStudiColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Row count held as Int16, so at most 32767. Zero and negative values are accepted,
        ''' because this setter applies no lower bound.
        ''' </summary>
        Public Property NumRighiRACont() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumRighiRAContColumn),
                                     Me.dt750_088.NumRighiRAContColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_088.NumRighiRAContColumn), Value,
                         Me.dt750_088.NumRighiRAContColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same rule as NumRighiRACont: any Int16 is stored, and nothing here ties the count to the
        ''' rows actually present.
        ''' </summary>
        Public Property NumRighiRBCont() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.NumRighiRBContColumn),
                                     Me.dt750_088.NumRighiRBContColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_088.NumRighiRBContColumn), Value,
                         Me.dt750_088.NumRighiRBContColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Message state code. Unlike Infedele_Irap there is no list of allowed values, so any
        ''' Int16 is stored.
        ''' </summary>
        Public Property StatoMessaggiRedd() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiReddColumn),
                                     Me.dt750_088.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_088.StatoMessaggiReddColumn), Value,
                         Me.dt750_088.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same as StatoMessaggiRedd: any Int16 is stored without a range check.
        ''' </summary>
        Public Property StatoMessaggiIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.StatoMessaggiIrapColumn),
                                     Me.dt750_088.StatoMessaggiIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_088.StatoMessaggiIrapColumn), Value,
                         Me.dt750_088.StatoMessaggiIrapColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Directory path kept as a plain string. It is not normalised, and nothing here checks
        ''' that it exists.
        ''' </summary>
        Public Property RichDirCam() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichDirCamColumn),
                                     Me.dt750_088.RichDirCamColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.RichDirCamColumn), Value,
                         Me.dt750_088.RichDirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Stored independently of RichDirCam. Writing one of these paths never changes the other.
        ''' </summary>
        Public Property CompDirCam() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompDirCamColumn),
                                     Me.dt750_088.CompDirCamColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.CompDirCamColumn), Value,
                         Me.dt750_088.CompDirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Separate column from RichDirCam and CompDirCam. Setting either of those leaves this
        ''' value as it was.
        ''' </summary>
        Public Property Old_DirCam() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Old_DirCamColumn),
                                     Me.dt750_088.Old_DirCamColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.Old_DirCamColumn), Value,
                         Me.dt750_088.Old_DirCamColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each checklist item is held in two string columns, one for Yes and one for No. Nothing
        ''' in this row keeps the pair consistent, so both or neither can be set.
        ''' </summary>
        Public Property ChkLst_LibriContYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibriContYesColumn),
                                     Me.dt750_088.ChkLst_LibriContYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibriContYesColumn), Value,
                         Me.dt750_088.ChkLst_LibriContYesColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Writing the No column leaves ChkLst_LibriContYes untouched. Clearing the opposite answer
        ''' is up to the caller.
        ''' </summary>
        Public Property ChkLst_LibriContNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibriContNoColumn),
                                     Me.dt750_088.ChkLst_LibriContNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibriContNoColumn), Value,
                         Me.dt750_088.ChkLst_LibriContNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_LibroGiorNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_LibroGiorYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibroGiorYesColumn),
                                     Me.dt750_088.ChkLst_LibroGiorYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibroGiorYesColumn), Value,
                         Me.dt750_088.ChkLst_LibroGiorYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroGiorNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibroGiorNoColumn),
                                     Me.dt750_088.ChkLst_LibroGiorNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibroGiorNoColumn), Value,
                         Me.dt750_088.ChkLst_LibroGiorNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_RegBeniNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_RegBeniYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RegBeniYesColumn),
                                     Me.dt750_088.ChkLst_RegBeniYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RegBeniYesColumn), Value,
                         Me.dt750_088.ChkLst_RegBeniYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegBeniNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RegBeniNoColumn),
                                     Me.dt750_088.ChkLst_RegBeniNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RegBeniNoColumn), Value,
                         Me.dt750_088.ChkLst_RegBeniNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_LibroInveNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_LibroInveYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibroInveYesColumn),
                                     Me.dt750_088.ChkLst_LibroInveYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibroInveYesColumn), Value,
                         Me.dt750_088.ChkLst_LibroInveYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_LibroInveNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_LibroInveNoColumn),
                                     Me.dt750_088.ChkLst_LibroInveNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_LibroInveNoColumn), Value,
                         Me.dt750_088.ChkLst_LibroInveNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_ScritContNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_ScritContYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ScritContYesColumn),
                                     Me.dt750_088.ChkLst_ScritContYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ScritContYesColumn), Value,
                         Me.dt750_088.ChkLst_ScritContYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_ScritContNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ScritContNoColumn),
                                     Me.dt750_088.ChkLst_ScritContNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ScritContNoColumn), Value,
                         Me.dt750_088.ChkLst_ScritContNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_RegScrittNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_RegScrittYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RegScrittYesColumn),
                                     Me.dt750_088.ChkLst_RegScrittYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RegScrittYesColumn), Value,
                         Me.dt750_088.ChkLst_RegScrittYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RegScrittNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RegScrittNoColumn),
                                     Me.dt750_088.ChkLst_RegScrittNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RegScrittNoColumn), Value,
                         Me.dt750_088.ChkLst_RegScrittNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_DepBilNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_DepBilYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DepBilYesColumn),
                                     Me.dt750_088.ChkLst_DepBilYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_DepBilYesColumn), Value,
                         Me.dt750_088.ChkLst_DepBilYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_DepBilNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_DepBilNoColumn),
                                     Me.dt750_088.ChkLst_DepBilNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_DepBilNoColumn), Value,
                         Me.dt750_088.ChkLst_DepBilNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_UtileRFNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_UtileRFYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_UtileRFYesColumn),
                                     Me.dt750_088.ChkLst_UtileRFYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_UtileRFYesColumn), Value,
                         Me.dt750_088.ChkLst_UtileRFYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_UtileRFNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_UtileRFNoColumn),
                                     Me.dt750_088.ChkLst_UtileRFNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_UtileRFNoColumn), Value,
                         Me.dt750_088.ChkLst_UtileRFNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern, for the F adjustment. It is independent of the
        ''' ChkLst_RettFiscG pair.
        ''' </summary>
        Public Property ChkLst_RettFiscFYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RettFiscFYesColumn),
                                     Me.dt750_088.ChkLst_RettFiscFYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RettFiscFYesColumn), Value,
                         Me.dt750_088.ChkLst_RettFiscFYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscFNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RettFiscFNoColumn),
                                     Me.dt750_088.ChkLst_RettFiscFNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RettFiscFNoColumn), Value,
                         Me.dt750_088.ChkLst_RettFiscFNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern, for the G adjustment. It is independent of the
        ''' ChkLst_RettFiscF pair.
        ''' </summary>
        Public Property ChkLst_RettFiscGYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RettFiscGYesColumn),
                                     Me.dt750_088.ChkLst_RettFiscGYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RettFiscGYesColumn), Value,
                         Me.dt750_088.ChkLst_RettFiscGYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_RettFiscGNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_RettFiscGNoColumn),
                                     Me.dt750_088.ChkLst_RettFiscGNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_RettFiscGNoColumn), Value,
                         Me.dt750_088.ChkLst_RettFiscGNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_CredEmergNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_CredEmergYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CredEmergYesColumn),
                                     Me.dt750_088.ChkLst_CredEmergYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_CredEmergYesColumn), Value,
                         Me.dt750_088.ChkLst_CredEmergYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CredEmergNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CredEmergNoColumn),
                                     Me.dt750_088.ChkLst_CredEmergNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_CredEmergNoColumn), Value,
                         Me.dt750_088.ChkLst_CredEmergNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same Yes/No pair pattern. ChkLst_CompAnnoNo is not updated when this is set.
        ''' </summary>
        Public Property ChkLst_CompAnnoYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompAnnoYesColumn),
                                     Me.dt750_088.ChkLst_CompAnnoYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_CompAnnoYesColumn), Value,
                         Me.dt750_088.ChkLst_CompAnnoYesColumn.ColumnName)
            End Set
        End Property
        Public Property ChkLst_CompAnnoNo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_CompAnnoNoColumn),
                                     Me.dt750_088.ChkLst_CompAnnoNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_CompAnnoNoColumn), Value,
                         Me.dt750_088.ChkLst_CompAnnoNoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Checklist answer stored as given, with no check on bridator content.
        ''' </summary>
        Public Property ChkLst_ConF24SalYes() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ChkLst_ConF24SalYesColumn),
                                     Me.dt750_088.ChkLst_ConF24SalYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_088.ChkLst_ConF24SalYesColumn), Value,
                         Me.dt750_088.ChkLst_ConF24SalYesColumn.ColumnName)
            End Set
        End Property


    End Class

End Class

Partial Public Class ds750_088
    Inherits DataSetBase

    Partial Public Class _750_088Row
        Inherits DataRowBase

#Region "Proprieta"
#Region "DecChkLst_CvrConF24SalNo"
        ''' <summary>
        ''' Each checklist answer is held as two separate columns, one Yes and one No. A setter
        ''' writes only bridator own column, so setting one of a pair leaves the other unchanged. Callers
        ''' that record a single answer must set both columns.
        ''' </summary>
        Public Property ChkLst_ConF24SalNo() As String
            Get
                ' The column object and bridator ColumnName are both taken from the same table column,
                ' so renaming a column keeps the two arguments in step. Reads go through
                ' GetFieldString instead of casting Item, so every property in this row handles a
                ' stored value in the same way.
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ConF24SalNoColumn), Me.dt750_088.ChkLst_ConF24SalNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' No setter in this class writes Item directly. Each passes the current cell, the
                ' new value and the column name to SetField. Keep any new column on this same path
                ' so that every field is written the same way.
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ConF24SalNoColumn), Value, Me.dt750_088.ChkLst_ConF24SalNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrConF24AccYes"
        ''' <summary>
        ''' ConF24AccYes and ConF24AccNo are independent columns. This row does not tie them
        ''' together, so both may be filled, or both left unset, at the same time.
        ''' </summary>
        Public Property ChkLst_ConF24AccYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ConF24AccYesColumn), Me.dt750_088.ChkLst_ConF24AccYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ConF24AccYesColumn), Value, Me.dt750_088.ChkLst_ConF24AccYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrConF24AccNo"
        Public Property ChkLst_ConF24AccNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ConF24AccNoColumn), Me.dt750_088.ChkLst_ConF24AccNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ConF24AccNoColumn), Value, Me.dt750_088.ChkLst_ConF24AccNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrRitenSubYes"
        Public Property ChkLst_RitenSubYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_RitenSubYesColumn), Me.dt750_088.ChkLst_RitenSubYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_RitenSubYesColumn), Value, Me.dt750_088.ChkLst_RitenSubYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrRitenSubNo"
        Public Property ChkLst_RitenSubNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_RitenSubNoColumn), Me.dt750_088.ChkLst_RitenSubNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_RitenSubNoColumn), Value, Me.dt750_088.ChkLst_RitenSubNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrCreImpIndYes"
        Public Property ChkLst_CreImpIndYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_CreImpIndYesColumn), Me.dt750_088.ChkLst_CreImpIndYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_CreImpIndYesColumn), Value, Me.dt750_088.ChkLst_CreImpIndYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrCreImpIndNo"
        Public Property ChkLst_CreImpIndNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_CreImpIndNoColumn), Me.dt750_088.ChkLst_CreImpIndNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_CreImpIndNoColumn), Value, Me.dt750_088.ChkLst_CreImpIndNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrPerdPregYes"
        Public Property ChkLst_PerdPregYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_PerdPregYesColumn), Me.dt750_088.ChkLst_PerdPregYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_PerdPregYesColumn), Value, Me.dt750_088.ChkLst_PerdPregYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrPerdPregNo"
        Public Property ChkLst_PerdPregNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_PerdPregNoColumn), Me.dt750_088.ChkLst_PerdPregNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_PerdPregNoColumn), Value, Me.dt750_088.ChkLst_PerdPregNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrUtiPerPreYes"
        Public Property ChkLst_UtiPerPreYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_UtiPerPreYesColumn), Me.dt750_088.ChkLst_UtiPerPreYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_UtiPerPreYesColumn), Value, Me.dt750_088.ChkLst_UtiPerPreYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrUtiPerPreNo"
        Public Property ChkLst_UtiPerPreNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_UtiPerPreNoColumn), Me.dt750_088.ChkLst_UtiPerPreNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_UtiPerPreNoColumn), Value, Me.dt750_088.ChkLst_UtiPerPreNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrContrPosYes"
        Public Property ChkLst_ContrPosYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ContrPosYesColumn), Me.dt750_088.ChkLst_ContrPosYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ContrPosYesColumn), Value, Me.dt750_088.ChkLst_ContrPosYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrContrPosNo"
        Public Property ChkLst_ContrPosNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_ContrPosNoColumn), Me.dt750_088.ChkLst_ContrPosNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_ContrPosNoColumn), Value, Me.dt750_088.ChkLst_ContrPosNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrVistoConYes"
        Public Property ChkLst_VistoConYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_VistoConYesColumn), Me.dt750_088.ChkLst_VistoConYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_VistoConYesColumn), Value, Me.dt750_088.ChkLst_VistoConYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_CvrVistoConNo"
        Public Property ChkLst_VistoConNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLst_VistoConNoColumn), Me.dt750_088.ChkLst_VistoConNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLst_VistoConNoColumn), Value, Me.dt750_088.ChkLst_VistoConNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLst_Redd"
        ''' <summary>
        ''' The checklist date is held as a String. It is stored and returned as text with no
        ''' parsing or format check here, so callers choose the format and convert it themselves.
        ''' The region label reads DecChkLst_Redd, but the property is DatChkLst_Redd.
        ''' </summary>
        Public Property DatChkLst_Redd() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.DatChkLst_ReddColumn), Me.dt750_088.DatChkLst_ReddColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.DatChkLst_ReddColumn), Value, Me.dt750_088.DatChkLst_ReddColumn.ColumnName)
            End Set
        End Property


#End Region

#Region "DecChkLstI_LibriContYes"
        ''' <summary>
        ''' From here on, the properties carry the ChkLstI_ prefix and cover the accounting books.
        ''' They follow the same Yes/No column pattern and use the same table reference as the tax
        ''' questions above.
        ''' </summary>
        Public Property ChkLstI_LibriContYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibriContYesColumn), Me.dt750_088.ChkLstI_LibriContYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibriContYesColumn), Value, Me.dt750_088.ChkLstI_LibriContYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibriContNo"
        Public Property ChkLstI_LibriContNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibriContNoColumn), Me.dt750_088.ChkLstI_LibriContNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibriContNoColumn), Value, Me.dt750_088.ChkLstI_LibriContNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibroGiorYes"
        Public Property ChkLstI_LibroGiorYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibroGiorYesColumn), Me.dt750_088.ChkLstI_LibroGiorYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibroGiorYesColumn), Value, Me.dt750_088.ChkLstI_LibroGiorYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibroGiorNo"
        Public Property ChkLstI_LibroGiorNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibroGiorNoColumn), Me.dt750_088.ChkLstI_LibroGiorNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibroGiorNoColumn), Value, Me.dt750_088.ChkLstI_LibroGiorNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_RegBeniYes"
        Public Property ChkLstI_RegBeniYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_RegBeniYesColumn), Me.dt750_088.ChkLstI_RegBeniYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_RegBeniYesColumn), Value, Me.dt750_088.ChkLstI_RegBeniYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_RegBeniNo"
        Public Property ChkLstI_RegBeniNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_RegBeniNoColumn), Me.dt750_088.ChkLstI_RegBeniNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_RegBeniNoColumn), Value, Me.dt750_088.ChkLstI_RegBeniNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibroInveYes"
        Public Property ChkLstI_LibroInveYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibroInveYesColumn), Me.dt750_088.ChkLstI_LibroInveYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibroInveYesColumn), Value, Me.dt750_088.ChkLstI_LibroInveYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_LibroInveNo"
        Public Property ChkLstI_LibroInveNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_LibroInveNoColumn), Me.dt750_088.ChkLstI_LibroInveNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_LibroInveNoColumn), Value, Me.dt750_088.ChkLstI_LibroInveNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_ScritContYes"
        Public Property ChkLstI_ScritContYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_ScritContYesColumn), Me.dt750_088.ChkLstI_ScritContYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_ScritContYesColumn), Value, Me.dt750_088.ChkLstI_ScritContYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_ScritContNo"
        Public Property ChkLstI_ScritContNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_ScritContNoColumn), Me.dt750_088.ChkLstI_ScritContNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_ScritContNoColumn), Value, Me.dt750_088.ChkLstI_ScritContNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_RegScrittYes"
        Public Property ChkLstI_RegScrittYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_RegScrittYesColumn), Me.dt750_088.ChkLstI_RegScrittYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_RegScrittYesColumn), Value, Me.dt750_088.ChkLstI_RegScrittYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_RegScrittNo"
        Public Property ChkLstI_RegScrittNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_RegScrittNoColumn), Me.dt750_088.ChkLstI_RegScrittNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_RegScrittNoColumn), Value, Me.dt750_088.ChkLstI_RegScrittNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_DepBilYes"
        Public Property ChkLstI_DepBilYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_DepBilYesColumn), Me.dt750_088.ChkLstI_DepBilYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_DepBilYesColumn), Value, Me.dt750_088.ChkLstI_DepBilYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_DepBilNo"
        Public Property ChkLstI_DepBilNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_DepBilNoColumn), Me.dt750_088.ChkLstI_DepBilNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_DepBilNoColumn), Value, Me.dt750_088.ChkLstI_DepBilNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_BilIrapYes"
        Public Property ChkLstI_BilIrapYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_BilIrapYesColumn), Me.dt750_088.ChkLstI_BilIrapYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_BilIrapYesColumn), Value, Me.dt750_088.ChkLstI_BilIrapYesColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_BilIrapNo"
        Public Property ChkLstI_BilIrapNo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_BilIrapNoColumn), Me.dt750_088.ChkLstI_BilIrapNoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_BilIrapNoColumn), Value, Me.dt750_088.ChkLstI_BilIrapNoColumn.ColumnName)
            End Set
        End Property

#End Region
#Region "DecChkLstI_DedIrapYes"
        ''' <summary>
        ''' A new answer needs a matching ...Column member on _750_088DataTable first, because each
        ''' accessor names bridator column through that table and through nothing else.
        ''' </summary>
        Public Property ChkLstI_DedIrapYes() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_088.ChkLstI_DedIrapYesColumn), Me.dt750_088.ChkLstI_DedIrapYesColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_088.ChkLstI_DedIrapYesColumn), Value, Me.dt750_088.ChkLstI_DedIrapYesColumn.ColumnName)
            End Set
        End Property

#End Region

#End Region


    End Class

End Class

Partial Public Class ds750_088
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_088Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' Each checklist answer has separate Yes and No columns. Nothing in this row keeps a pair
    ''' exclusive, so setting one never clears the other.
    ''' </summary>
    Public Property ChkLstI_DedIrapNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_DedIrapNoColumn), dt750_088.ChkLstI_DedIrapNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_DedIrapNoColumn), Value, dt750_088.ChkLstI_DedIrapNoColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Stored apart from ChkLstI_RettFiscINo. Both can be set at once, and any exclusivity must be
    ''' enforced by the caller.
    ''' </summary>
    Public Property ChkLstI_RettFiscIYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_RettFiscIYesColumn), dt750_088.ChkLstI_RettFiscIYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_RettFiscIYesColumn), Value, dt750_088.ChkLstI_RettFiscIYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_RettFiscINo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_RettFiscINoColumn), dt750_088.ChkLstI_RettFiscINoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_RettFiscINoColumn), Value, dt750_088.ChkLstI_RettFiscINoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_CredEmergYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_CredEmergYesColumn), dt750_088.ChkLstI_CredEmergYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_CredEmergYesColumn), Value, dt750_088.ChkLstI_CredEmergYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_CredEmergNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_CredEmergNoColumn), dt750_088.ChkLstI_CredEmergNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_CredEmergNoColumn), Value, dt750_088.ChkLstI_CredEmergNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_CompAnnoYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_CompAnnoYesColumn), dt750_088.ChkLstI_CompAnnoYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_CompAnnoYesColumn), Value, dt750_088.ChkLstI_CompAnnoYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_CompAnnoNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_CompAnnoNoColumn), dt750_088.ChkLstI_CompAnnoNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_CompAnnoNoColumn), Value, dt750_088.ChkLstI_CompAnnoNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ConF24SalYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ConF24SalYesColumn), dt750_088.ChkLstI_ConF24SalYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ConF24SalYesColumn), Value, dt750_088.ChkLstI_ConF24SalYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ConF24SalNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ConF24SalNoColumn), dt750_088.ChkLstI_ConF24SalNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ConF24SalNoColumn), Value, dt750_088.ChkLstI_ConF24SalNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ConF24AccYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ConF24AccYesColumn), dt750_088.ChkLstI_ConF24AccYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ConF24AccYesColumn), Value, dt750_088.ChkLstI_ConF24AccYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ConF24AccNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ConF24AccNoColumn), dt750_088.ChkLstI_ConF24AccNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ConF24AccNoColumn), Value, dt750_088.ChkLstI_ConF24AccNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ContrPosYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ContrPosYesColumn), dt750_088.ChkLstI_ContrPosYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ContrPosYesColumn), Value, dt750_088.ChkLstI_ContrPosYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_ContrPosNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_ContrPosNoColumn), dt750_088.ChkLstI_ContrPosNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_ContrPosNoColumn), Value, dt750_088.ChkLstI_ContrPosNoColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_VistoConYes() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_VistoConYesColumn), dt750_088.ChkLstI_VistoConYesColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_VistoConYesColumn), Value, dt750_088.ChkLstI_VistoConYesColumn.ColumnName)
      End Set
    End Property
    Public Property ChkLstI_VistoConNo() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ChkLstI_VistoConNoColumn), dt750_088.ChkLstI_VistoConNoColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ChkLstI_VistoConNoColumn), Value, dt750_088.ChkLstI_VistoConNoColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The date is held as text and no format is checked here. Callers must write and parse it in a
    ''' consistent layout.
    ''' </summary>
    Public Property DatChkLst_Irap() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.DatChkLst_IrapColumn), dt750_088.DatChkLst_IrapColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.DatChkLst_IrapColumn), Value, dt750_088.DatChkLst_IrapColumn.ColumnName)
      End Set
    End Property
    Public Property NoStudiCompG() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.NoStudiCompGColumn), dt750_088.NoStudiCompGColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.NoStudiCompGColumn), Value, dt750_088.NoStudiCompGColumn.ColumnName)
      End Set
    End Property
    Public Property NoStudiCompF() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.NoStudiCompFColumn), dt750_088.NoStudiCompFColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.NoStudiCompFColumn), Value, dt750_088.NoStudiCompFColumn.ColumnName)
      End Set
    End Property
    Public Property Old_CompDI() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.Old_CompDIColumn), dt750_088.Old_CompDIColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.Old_CompDIColumn), Value, dt750_088.Old_CompDIColumn.ColumnName)
      End Set
    End Property
    Public Property Old_CompVO() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.Old_CompVOColumn), dt750_088.Old_CompVOColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.Old_CompVOColumn), Value, dt750_088.Old_CompVOColumn.ColumnName)
      End Set
    End Property
    Public Property ProspVerifica() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.ProspVerificaColumn), dt750_088.ProspVerificaColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.ProspVerificaColumn), Value, dt750_088.ProspVerificaColumn.ColumnName)
      End Set
    End Property
    Public Property LasRiep() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.LasRiepColumn), dt750_088.LasRiepColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.LasRiepColumn), Value, dt750_088.LasRiepColumn.ColumnName)
      End Set
    End Property
    Public Property FromPCH4() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.FromPCH4Column), dt750_088.FromPCH4Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.FromPCH4Column), Value, dt750_088.FromPCH4Column.ColumnName)
      End Set
    End Property
    Public Property PresTardiva() As Short
      Get
        ' The allowed choices are enforced only on assignment through this property. The getter
        ' returns whatever the column holds, including values loaded from outside.
        Return MyBase.GetFieldShort(Me(dt750_088.PresTardivaColumn), dt750_088.PresTardivaColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        ' Only 0, 1 and 2 pass: the check looks for the number's text inside "0|1|2", and no other
        ' Short value has text that appears there. For example, 3 gives "3", 12 gives "12" and -1
        ' gives "-1", and none of these is found.
        If Not "0|1|2".Contains(Value.ToString) Then
          ' A rejected value raises no exception. The setter shows a modal box, waits until the
          ' user closes it, and returns. The column keeps bridator previous value, so the caller cannot
          ' tell from the call itself that nothing was stored.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PresTardiva della tabella 750_088", Value.ToString))
        Else
          MyBase.SetField(Me(dt750_088.PresTardivaColumn), Value, dt750_088.PresTardivaColumn.ColumnName)
        End If
      End Set
    End Property
    Public Property PresTardiva_Irap() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.PresTardiva_IrapColumn), dt750_088.PresTardiva_IrapColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        ' Uses the same rule as PresTardiva: only 0, 1 and 2 are stored. Any other value, such as
        ' 3, shows the box and leaves the column unchanged.
        If Not "0|1|2".Contains(Value.ToString) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PresTardiva_Irap della tabella 750_088", Value.ToString))
        Else
          ' Runs only when the value is one of the allowed choices.
          MyBase.SetField(Me(dt750_088.PresTardiva_IrapColumn), Value, dt750_088.PresTardiva_IrapColumn.ColumnName)
        End If
      End Set
    End Property
    ''' <summary>
    ''' The date and the time are kept in two separate text columns and are not checked here.
    ''' Updating one without the other leaves the stamp inconsistent.
    ''' </summary>
    Public Property DatVarRXdaF24() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.DatVarRXdaF24Column), dt750_088.DatVarRXdaF24Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.DatVarRXdaF24Column), Value, dt750_088.DatVarRXdaF24Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Pairs with DatVarRXdaF24. Write both together so the stamp refers to a single moment.
    ''' </summary>
    Public Property OraVarRXdaF24() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_088.OraVarRXdaF24Column), dt750_088.OraVarRXdaF24Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(dt750_088.OraVarRXdaF24Column), Value, dt750_088.OraVarRXdaF24Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Any Short is accepted, negative values included. The type limits the count to the range
    ''' -32768 to 32767.
    ''' </summary>
    Public Property NumS_RighiS45() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.NumS_RighiS45Column), dt750_088.NumS_RighiS45Column.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.NumS_RighiS45Column), Value, dt750_088.NumS_RighiS45Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Unlike PresTardiva, this flag has no allowed-value check, so any Short is stored as given.
    ''' </summary>
    Public Property FlagEsoneroVistoConf() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.FlagEsoneroVistoConfColumn), dt750_088.FlagEsoneroVistoConfColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.FlagEsoneroVistoConfColumn), Value, dt750_088.FlagEsoneroVistoConfColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The message-status columns accept any Short without validation. A value from outside the
    ''' expected set is stored as given.
    ''' </summary>
    Public Property StatoMessaggiIMP() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiIMPColumn), dt750_088.StatoMessaggiIMPColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiIMPColumn), Value, dt750_088.StatoMessaggiIMPColumn.ColumnName)
      End Set
    End Property
    Public Property StatoMessaggiANA() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiANAColumn), dt750_088.StatoMessaggiANAColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiANAColumn), Value, dt750_088.StatoMessaggiANAColumn.ColumnName)
      End Set
    End Property
    Public Property StatoMessaggiAC() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiACColumn), dt750_088.StatoMessaggiACColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiACColumn), Value, dt750_088.StatoMessaggiACColumn.ColumnName)
      End Set
    End Property
    Public Property StatoMessaggiSOCNOOP() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiSOCNOOPColumn), dt750_088.StatoMessaggiSOCNOOPColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiSOCNOOPColumn), Value, dt750_088.StatoMessaggiSOCNOOPColumn.ColumnName)
      End Set
    End Property
    Public Property StatoMessaggiRN() As Short
      Get
        Return MyBase.GetFieldShort(Me(dt750_088.StatoMessaggiRNColumn), dt750_088.StatoMessaggiRNColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        MyBase.SetField(Me(dt750_088.StatoMessaggiRNColumn), Value, dt750_088.StatoMessaggiRNColumn.ColumnName)
      End Set
    End Property

  End Class

End Class

Partial Public Class ds750_088
  Inherits DataSetBase


  Partial Public Class _750_088Row
    Inherits DataRowBase

    ''' <summary>
    ''' Each accessor passes both the cell and that same column's name to the base helpers, so a
    ''' copied accessor must change both references together. Otherwise it reads one column while
    ''' reporting another.
    ''' </summary>
    Public Property ImpCasFiscEseguito() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ImpCasFiscEseguitoColumn), Me.dt750_088.ImpCasFiscEseguitoColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ImpCasFiscEseguitoColumn), value, Me.dt750_088.ImpCasFiscEseguitoColumn.ColumnName)
      End Set
    End Property


    Public Property CompIntCorr() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.CompIntCorrColumn), Me.dt750_088.CompIntCorrColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.CompIntCorrColumn), value, Me.dt750_088.CompIntCorrColumn.ColumnName)
      End Set
    End Property


    Public Property RichIntCorr() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.RichIntCorrColumn), Me.dt750_088.RichIntCorrColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.RichIntCorrColumn), value, Me.dt750_088.RichIntCorrColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' StatoMessaggiINTCORR is a Short status like the StatoArch fields, but bridator setter stores any
    ''' value without a range check.
    ''' </summary>
    Public Property StatoMessaggiINTCORR() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoMessaggiINTCORRColumn), Me.dt750_088.StatoMessaggiINTCORRColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        MyBase.SetField(Me(Me.dt750_088.StatoMessaggiINTCORRColumn), value, Me.dt750_088.StatoMessaggiINTCORRColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Dates and times of a change are kept as separate String columns, such as DatVarAccRidPrev
    ''' and OraVarAccRidPrev. Any text is stored as given, and no date or time format is checked
    ''' here.
    ''' </summary>
    Public Property DatVarAccRidPrev() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarAccRidPrevColumn), Me.dt750_088.DatVarAccRidPrevColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DatVarAccRidPrevColumn), value, Me.dt750_088.DatVarAccRidPrevColumn.ColumnName)
      End Set
    End Property


    Public Property OraVarAccRidPrev() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarAccRidPrevColumn), Me.dt750_088.OraVarAccRidPrevColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.OraVarAccRidPrevColumn), value, Me.dt750_088.OraVarAccRidPrevColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Counts are Short, so they range from -32768 to 32767. Nothing here rejects a negative count.
    ''' </summary>
    Public Property NumS_RighiS490() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_RighiS490Column), Me.dt750_088.NumS_RighiS490Column.ColumnName)
      End Get

      Set(ByVal value As Short)
        MyBase.SetField(Me(Me.dt750_088.NumS_RighiS490Column), value, Me.dt750_088.NumS_RighiS490Column.ColumnName)
      End Set
    End Property


    Public Property NumS_PatentBox() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_PatentBoxColumn), Me.dt750_088.NumS_PatentBoxColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        MyBase.SetField(Me(Me.dt750_088.NumS_PatentBoxColumn), value, Me.dt750_088.NumS_PatentBoxColumn.ColumnName)
      End Set
    End Property


    Public Property PresVistoSuperBonus() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.PresVistoSuperBonusColumn), Me.dt750_088.PresVistoSuperBonusColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.PresVistoSuperBonusColumn), value, Me.dt750_088.PresVistoSuperBonusColumn.ColumnName)
      End Set
    End Property


    Public Property DataAcc() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DataAccColumn), Me.dt750_088.DataAccColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DataAccColumn), value, Me.dt750_088.DataAccColumn.ColumnName)
      End Set
    End Property


    Public Property DataAcc_IRAP() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DataAcc_IRAPColumn), Me.dt750_088.DataAcc_IRAPColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DataAcc_IRAPColumn), value, Me.dt750_088.DataAcc_IRAPColumn.ColumnName)
      End Set
    End Property


    Public Property DatVarImpPDS() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarImpPDSColumn), Me.dt750_088.DatVarImpPDSColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DatVarImpPDSColumn), value, Me.dt750_088.DatVarImpPDSColumn.ColumnName)
      End Set
    End Property


    Public Property OraVarImpPDS() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarImpPDSColumn), Me.dt750_088.OraVarImpPDSColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.OraVarImpPDSColumn), value, Me.dt750_088.OraVarImpPDSColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' The three ChkLst_ImpPDS fields are independent String columns, and the setters do not stop
    ''' more than one of them from being set at once.
    ''' </summary>
    Public Property ChkLst_ImpPDSYes() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSYesColumn), Me.dt750_088.ChkLst_ImpPDSYesColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpPDSYesColumn), value, Me.dt750_088.ChkLst_ImpPDSYesColumn.ColumnName)
      End Set
    End Property


    Public Property ChkLst_ImpPDSNo() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSNoColumn), Me.dt750_088.ChkLst_ImpPDSNoColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpPDSNoColumn), value, Me.dt750_088.ChkLst_ImpPDSNoColumn.ColumnName)
      End Set
    End Property


    Public Property ChkLst_ImpPDSUnNec() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ChkLst_ImpPDSUnNecColumn), Me.dt750_088.ChkLst_ImpPDSUnNecColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ChkLst_ImpPDSUnNecColumn), value, Me.dt750_088.ChkLst_ImpPDSUnNecColumn.ColumnName)
      End Set
    End Property


    Public Property ImpPDSEseguito() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.ImpPDSEseguitoColumn), Me.dt750_088.ImpPDSEseguitoColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.ImpPDSEseguitoColumn), value, Me.dt750_088.ImpPDSEseguitoColumn.ColumnName)
      End Set
    End Property


    Public Property NumS_RighiS45c15() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_RighiS45c15Column), Me.dt750_088.NumS_RighiS45c15Column.ColumnName)
      End Get

      Set(ByVal value As Short)
        MyBase.SetField(Me(Me.dt750_088.NumS_RighiS45c15Column), value, Me.dt750_088.NumS_RighiS45c15Column.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' The three StatoArch properties are the only setters in this row that validate their input.
    ''' Every other setter passes bridator value straight to SetField.
    ''' </summary>
    Public Property StatoArchModRedd() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoArchModReddColumn), Me.dt750_088.StatoArchModReddColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        ' The check looks for the value's decimal text inside "0|1". 0 gives "0" and 1 gives "1",
        ' and both are found. 2, 10 and -1 give "2", "10" and "-1", and none of these are found.
        ' So only 0 and 1 pass, and the "|" separator can never match a Short.
        If ("0|1".Contains(value.ToString) = False) Then
          ' A rejected value only shows a message box; nothing is thrown and nothing is stored.
          ' The column keeps bridator previous value, and the caller cannot tell from the setter that
          ' the assignment was dropped. MsgBox blocks until the dialog is closed.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchModRedd della tabella 750_088", value.ToString))
        Else
          ' Only 0 or 1 reach this line, so every value written through this property is one of
          ' those two.
          MyBase.SetField(Me(Me.dt750_088.StatoArchModReddColumn), value, Me.dt750_088.StatoArchModReddColumn.ColumnName)
        End If
      End Set
    End Property


    Public Property StatoArchImpRedd() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoArchImpReddColumn), Me.dt750_088.StatoArchImpReddColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        ' Same rule as StatoArchModRedd: only 0 or 1 are stored. Any other value shows a message
        ' and leaves the column unchanged.
        If ("0|1".Contains(value.ToString) = False) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchImpRedd della tabella 750_088", value.ToString))
        Else
          MyBase.SetField(Me(Me.dt750_088.StatoArchImpReddColumn), value, Me.dt750_088.StatoArchImpReddColumn.ColumnName)
        End If
      End Set
    End Property


    Public Property StatoArchProsp() As Short
      Get
        Return MyBase.GetFieldShort(Me(Me.dt750_088.StatoArchProspColumn), Me.dt750_088.StatoArchProspColumn.ColumnName)
      End Get

      Set(ByVal value As Short)
        ' Same rule as StatoArchModRedd: only 0 or 1 are stored. Any other value shows a message
        ' and leaves the column unchanged.
        If ("0|1".Contains(value.ToString) = False) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoArchProsp della tabella 750_088", value.ToString))
        Else
          MyBase.SetField(Me(Me.dt750_088.StatoArchProspColumn), value, Me.dt750_088.StatoArchProspColumn.ColumnName)
        End If
      End Set
    End Property


    Public Property DatVarArch() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarArchColumn), Me.dt750_088.DatVarArchColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.DatVarArchColumn), value, Me.dt750_088.DatVarArchColumn.ColumnName)
      End Set
    End Property


    Public Property OraVarArch() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarArchColumn), Me.dt750_088.OraVarArchColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.OraVarArchColumn), value, Me.dt750_088.OraVarArchColumn.ColumnName)
      End Set
    End Property


    Public Property SiglaOpArch() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.SiglaOpArchColumn), Me.dt750_088.SiglaOpArchColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.SiglaOpArchColumn), value, Me.dt750_088.SiglaOpArchColumn.ColumnName)
      End Set
    End Property


    Public Property Pubblica() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.PubblicaColumn), Me.dt750_088.PubblicaColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.PubblicaColumn), value, Me.dt750_088.PubblicaColumn.ColumnName)
      End Set
    End Property


    Public Property Notifica() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.NotificaColumn), Me.dt750_088.NotificaColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.NotificaColumn), value, Me.dt750_088.NotificaColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Sys_NumArc is a String even though the other Sys_ fields are Integer, so it is read and
    ''' written as text.
    ''' </summary>
    Public Property Sys_NumArc() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_088.Sys_NumArcColumn), Me.dt750_088.Sys_NumArcColumn.ColumnName)
      End Get

      Set(ByVal value As String)
        MyBase.SetField(Me(Me.dt750_088.Sys_NumArcColumn), value, Me.dt750_088.Sys_NumArcColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Sys_Identity and Sys_NumDic are the only Integer fields and are read through GetFieldInt
    ''' rather than GetFieldShort. Their range is therefore the full 32-bit one.
    ''' </summary>
    Public Property Sys_Identity() As Integer
      Get
        Return MyBase.GetFieldInt(Me(Me.dt750_088.Sys_IdentityColumn), Me.dt750_088.Sys_IdentityColumn.ColumnName)
      End Get

      Set(ByVal value As Integer)
        MyBase.SetField(Me(Me.dt750_088.Sys_IdentityColumn), value, Me.dt750_088.Sys_IdentityColumn.ColumnName)
      End Set
    End Property


    Public Property Sys_NumDic() As Integer
      Get
        Return MyBase.GetFieldInt(Me(Me.dt750_088.Sys_NumDicColumn), Me.dt750_088.Sys_NumDicColumn.ColumnName)
      End Get

      Set(ByVal value As Integer)
        MyBase.SetField(Me(Me.dt750_088.Sys_NumDicColumn), value, Me.dt750_088.Sys_NumDicColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
