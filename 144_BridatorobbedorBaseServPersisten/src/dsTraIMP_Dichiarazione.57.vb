Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


#Region "Classi Tabelle"
    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _IMP_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As DataColumn
        ''' <summary>
        ''' Prog. Data Variazione 
        ''' </summary>
        Private dcDatVar As DataColumn
        ''' <summary>
        ''' Progressivo Ora Variazione 
        ''' </summary>
        Private dcOraVar As DataColumn
        ''' <summary>
        ''' Quadro modificato dall'operatore,se = 'M' 
        ''' </summary>
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcVar_Data As DataColumn
        Private dcVar_Ora As DataColumn
        Private dcVar_SiglaOp As DataColumn
        ''' <summary>
        ''' The control date, time and operator code are a trio separate from the Var_Data, Var_Ora
        ''' and Var_SiglaOp trio above.
        ''' </summary>
        Private dcDatCtrl As DataColumn
        Private dcOraCtrl As DataColumn
        Private dcSiglaOpCtrl As DataColumn
        Private dcPronSta As DataColumn
        Private dcDaCalcolare As DataColumn
        ''' <summary>
        ''' Rigo R1 - Plusvalenze patrimoniali
        ''' </summary>
        Private dcR_PlusPatr As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R2 - Lease-back
        ''' </summary>
        Private dcR_LeaseBack As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R3 - Soprav. attive
        ''' </summary>
        Private dcR_SoprAtt As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R4 - Sp.Esercenti d'Arte e Prof.
        ''' </summary>
        Private dcR_SpeEs As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R6 - Spese di Studio
        ''' </summary>
        Private dcR_SpeStu As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R7 - Manutenzione
        ''' </summary>
        Private dcR_Manut As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R8 - Contrib.Liberali
        ''' </summary>
        Private dcR_ContrLib As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R9 - Comp.Ammortam.
        ''' </summary>
        Private dcR_CompAmm As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R9 - Comp.Ammortam.Corrette
        ''' </summary>
        Private dcR_CompAmmCorr As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R10 - Imp. Non Pagate
        ''' </summary>
        Private dcR_ImpNoPag As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R11 - Imp. - Comp. Future
        ''' </summary>
        Private dcR_ImpCompFut As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R12 - Quiescenza
        ''' </summary>
        Private dcR_Quiescenza As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R13 - Compensi in Negativo
        ''' </summary>
        Private dcR_CompNeg As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R14 - Ric. Generico
        ''' </summary>
        Private dcR_RicGen As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R15 - Amm.Anticipati
        ''' </summary>
        Private dcR_AmmAnt As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R16 - Utile periodizzato
        ''' </summary>
        Private dcR_UtPer As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R17 - Perd. fiscale
        ''' </summary>
        Private dcR_PerdFis As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R18 - Riep.Fin.:Riepilogo
        ''' </summary>
        Private dcR_RiepFin As System.Data.DataColumn
        Private dcR_SocNoOp As System.Data.DataColumn
        Private dcR_RivCiv As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R22 - Frontaliere
        ''' </summary>
        Private dcR_FG As System.Data.DataColumn
        ''' <summary>
        ''' Rigo R24 - Irap-Imp.Uni.
        ''' </summary>
        Private dcR_IrapUni As System.Data.DataColumn
        ''' <summary>
        ''' R_ACE and R_AltroRS close the R_ list. Their C_ counterparts are the last two of the C_
        ''' block.
        ''' </summary>
        Private dcR_ACE As System.Data.DataColumn
        Private dcR_AltroRS As System.Data.DataColumn
        ''' <summary>
        ''' The C_ columns follow the R_ columns above one to one, in the same order and with the
        ''' same suffixes, from PlusPatr to AltroRS: 24 pairs. Adding or removing a line means
        ''' adding or removing both the R_ and the C_ column.
        ''' </summary>
        Private dcC_PlusPatr As System.Data.DataColumn
        Private dcC_LeaseBack As System.Data.DataColumn
        Private dcC_SoprAtt As System.Data.DataColumn
        Private dcC_SpeEs As System.Data.DataColumn
        Private dcC_SpeStu As System.Data.DataColumn
        Private dcC_Manut As System.Data.DataColumn
        Private dcC_ContrLib As System.Data.DataColumn
        Private dcC_CompAmm As System.Data.DataColumn
        Private dcC_CompAmmCorr As System.Data.DataColumn
        Private dcC_ImpNoPag As System.Data.DataColumn
        Private dcC_ImpCompFut As System.Data.DataColumn
        Private dcC_Quiescenza As System.Data.DataColumn
        Private dcC_CompNeg As System.Data.DataColumn
        Private dcC_RicGen As System.Data.DataColumn
        Private dcC_AmmAnt As System.Data.DataColumn
        Private dcC_UtPer As System.Data.DataColumn
        Private dcC_PerdFis As System.Data.DataColumn
        Private dcC_RiepFin As System.Data.DataColumn
        Private dcC_SocNoOp As System.Data.DataColumn
        Private dcC_RivCiv As System.Data.DataColumn
        Private dcC_FG As System.Data.DataColumn
        Private dcC_IrapUni As System.Data.DataColumn
        Private dcC_ACE As System.Data.DataColumn
        Private dcC_AltroRS As System.Data.DataColumn
        Private dcTipoStampa As System.Data.DataColumn
        Private dcDisplaySt As System.Data.DataColumn
        Private dcMessaggi As System.Data.DataColumn
        ''' <summary>
        ''' Indica se bisogna eseguire i messaggi o meno
        ''' </summary>
        Private dcEseguiMes As System.Data.DataColumn
        Private dcCodTabRacc_Ires As System.Data.DataColumn
        Private dcCodTabRacc_Irap As System.Data.DataColumn
        Private dcBlackOut As System.Data.DataColumn
        ''' <summary>
        ''' Each checklist item uses three columns ending in Yes, No and UnNec. Several items are
        ''' followed by a Var_Data and Var_Ora pair, or a DatVar and OraVar pair, with a matching
        ''' suffix.
        ''' </summary>
        Private dcChkLst_ExpSc1NYes As System.Data.DataColumn
        Private dcChkLst_ExpSc1NNo As System.Data.DataColumn
        Private dcChkLst_ExpSc1NUnNec As System.Data.DataColumn
        Private dcVar_DataExpSc1N As System.Data.DataColumn
        Private dcVar_OraExpSc1N As System.Data.DataColumn
        Private dcChkLst_OpzFroYes As System.Data.DataColumn
        Private dcChkLst_OpzFroNo As System.Data.DataColumn
        Private dcChkLst_OpzFroUnNec As System.Data.DataColumn
        Private dcChkLst_SocNoOpYes As System.Data.DataColumn
        Private dcChkLst_SocNoOpNo As System.Data.DataColumn
        Private dcChkLst_SocNoOpUnNec As System.Data.DataColumn
        Private dcChkLst_IntPassYes As System.Data.DataColumn
        Private dcChkLst_IntPassNo As System.Data.DataColumn
        Private dcChkLst_IntPassUnNec As System.Data.DataColumn
        Private dcChkLst_ImpCorrYes As System.Data.DataColumn
        Private dcChkLst_ImpCorrNo As System.Data.DataColumn
        Private dcChkLst_ImpCorrUnNec As System.Data.DataColumn
        Private dcChkLst_PerditeYes As System.Data.DataColumn
        Private dcChkLst_PerditeNo As System.Data.DataColumn
        Private dcChkLst_PerditeUnNec As System.Data.DataColumn
        Private dcChkLst_SimIrapYes As System.Data.DataColumn
        Private dcChkLst_SimIrapNo As System.Data.DataColumn
        Private dcChkLst_SimIrapUnNec As System.Data.DataColumn
        Private dcChkLst_DebCreVYes As System.Data.DataColumn
        Private dcChkLst_DebCreVNo As System.Data.DataColumn
        Private dcChkLst_DebCreVUnNec As System.Data.DataColumn
        Private dcChkLst_VerQuaVYes As System.Data.DataColumn
        Private dcChkLst_VerQuaVNo As System.Data.DataColumn
        Private dcChkLst_VerQuaVUnNec As System.Data.DataColumn
        Private dcChkLst_ConvYes As System.Data.DataColumn
        Private dcChkLst_ConvNo As System.Data.DataColumn
        Private dcChkLst_ConvUnNec As System.Data.DataColumn
        ''' <summary>
        ''' This date and time pair follows the Conv checklist item, and the DatVarOmn pair follows
        ''' the Anag item. They use the DatVar and OraVar naming instead of the Var_Data and Var_Ora
        ''' naming used for the others.
        ''' </summary>
        Private dcDatVarConv As System.Data.DataColumn
        Private dcOraVarConv As System.Data.DataColumn
        Private dcChkLst_AnagYes As System.Data.DataColumn
        Private dcChkLst_AnagNo As System.Data.DataColumn
        Private dcChkLst_AnagUnNec As System.Data.DataColumn
        Private dcDatVarOmn As System.Data.DataColumn
        Private dcOraVarOmn As System.Data.DataColumn
        Private dcChkLst_TraVerYes As System.Data.DataColumn
        Private dcChkLst_TraVerNo As System.Data.DataColumn
        Private dcChkLst_TraVerUnNec As System.Data.DataColumn
        ''' <summary>
        ''' The date and time pairs for F24, Contab, Paghe and Unico each follow the checklist item
        ''' that comes before them. Irap has a pair with no checklist item of bridator own.
        ''' </summary>
        Private dcVar_DataF24 As System.Data.DataColumn
        Private dcVar_OraF24 As System.Data.DataColumn
        Private dcChkLst_TraContYes As System.Data.DataColumn
        Private dcChkLst_TraContNo As System.Data.DataColumn
        Private dcChkLst_TraContUnNec As System.Data.DataColumn
        Private dcVar_DataContab As System.Data.DataColumn
        Private dcVar_OraContab As System.Data.DataColumn
        Private dcChkLst_TraPagheYes As System.Data.DataColumn
        Private dcChkLst_TraPagheNo As System.Data.DataColumn
        Private dcChkLst_TraPagheUnNec As System.Data.DataColumn
        Private dcVar_DataPaghe As System.Data.DataColumn
        Private dcVar_OraPaghe As System.Data.DataColumn
        Private dcChkLst_TraUniYes As System.Data.DataColumn
        Private dcChkLst_TraUniNo As System.Data.DataColumn
        Private dcChkLst_TraUniUnNec As System.Data.DataColumn
        Private dcVar_DataUnico As System.Data.DataColumn
        Private dcVar_OraUnico As System.Data.DataColumn
        Private dcVar_DataIrap As System.Data.DataColumn
        Private dcVar_OraIrap As System.Data.DataColumn
        ''' <summary>
        ''' The ten free checklist slots, Altro01 to Altro10, each have four columns: Cod, Dex, Yes
        ''' and No. Unlike the named items they have no UnNec column, so code that handles the named
        ''' items as three states cannot be reused here unchanged.
        ''' </summary>
        Private dcChkLst_Altro01Cod As System.Data.DataColumn
        Private dcChkLst_Altro01Dex As System.Data.DataColumn
        Private dcChkLst_Altro01Yes As System.Data.DataColumn
        Private dcChkLst_Altro01No As System.Data.DataColumn
        Private dcChkLst_Altro02Cod As System.Data.DataColumn
        Private dcChkLst_Altro02Dex As System.Data.DataColumn
        Private dcChkLst_Altro02Yes As System.Data.DataColumn
        Private dcChkLst_Altro02No As System.Data.DataColumn
        Private dcChkLst_Altro03Cod As System.Data.DataColumn
        Private dcChkLst_Altro03Dex As System.Data.DataColumn
        Private dcChkLst_Altro03Yes As System.Data.DataColumn
        Private dcChkLst_Altro03No As System.Data.DataColumn
        Private dcChkLst_Altro04Cod As System.Data.DataColumn
        Private dcChkLst_Altro04Dex As System.Data.DataColumn
        Private dcChkLst_Altro04Yes As System.Data.DataColumn
        Private dcChkLst_Altro04No As System.Data.DataColumn
        Private dcChkLst_Altro05Cod As System.Data.DataColumn
        Private dcChkLst_Altro05Dex As System.Data.DataColumn
        Private dcChkLst_Altro05Yes As System.Data.DataColumn
        Private dcChkLst_Altro05No As System.Data.DataColumn
        Private dcChkLst_Altro06Cod As System.Data.DataColumn
        Private dcChkLst_Altro06Dex As System.Data.DataColumn
        Private dcChkLst_Altro06Yes As System.Data.DataColumn
        Private dcChkLst_Altro06No As System.Data.DataColumn
        Private dcChkLst_Altro07Cod As System.Data.DataColumn
        Private dcChkLst_Altro07Dex As System.Data.DataColumn
        Private dcChkLst_Altro07Yes As System.Data.DataColumn
        Private dcChkLst_Altro07No As System.Data.DataColumn
        Private dcChkLst_Altro08Cod As System.Data.DataColumn
        Private dcChkLst_Altro08Dex As System.Data.DataColumn
        Private dcChkLst_Altro08Yes As System.Data.DataColumn
        Private dcChkLst_Altro08No As System.Data.DataColumn
        Private dcChkLst_Altro09Cod As System.Data.DataColumn
        Private dcChkLst_Altro09Dex As System.Data.DataColumn
        Private dcChkLst_Altro09Yes As System.Data.DataColumn
        Private dcChkLst_Altro09No As System.Data.DataColumn
        Private dcChkLst_Altro10Cod As System.Data.DataColumn
        Private dcChkLst_Altro10Dex As System.Data.DataColumn
        Private dcChkLst_Altro10Yes As System.Data.DataColumn
        Private dcChkLst_Altro10No As System.Data.DataColumn
        ''' <summary>
        ''' TrasfDaF24Avvenuto and NoTrasfDaF24 are two separate columns, not one flag. Both can
        ''' hold values at the same time.
        ''' </summary>
        Private dcTrasfDaF24Avvenuto As System.Data.DataColumn
        Private dcNoTrasfDaF24 As System.Data.DataColumn
        ''' <summary>
        ''' One transfer flag per module suffix. The suffixes are kept as they stand in column names
        ''' and are not expanded.
        ''' </summary>
        Private dcTRAS_CONV As System.Data.DataColumn
        Private dcTRAS_740 As System.Data.DataColumn
        Private dcTRAS_750 As System.Data.DataColumn
        Private dcTRAS_760 As System.Data.DataColumn
        Private dcTRAS_F24 As System.Data.DataColumn
        Private dcTRAS_BIL As System.Data.DataColumn
        Private dcTRAS_IVA As System.Data.DataColumn
        Private dcTRAS_IMP As System.Data.DataColumn
        Private dcTRAS_STS As System.Data.DataColumn
        Private dcTRAS_CTB As System.Data.DataColumn
        Private dcTRAS_ANA As System.Data.DataColumn
        Private dcTRAS_IMM As System.Data.DataColumn
        Private dcPeriodoUtDal As System.Data.DataColumn
        Private dcPeriodoUtAl As System.Data.DataColumn
        Private dcSoloUnico As System.Data.DataColumn
        ''' <summary>
        ''' The C_Old columns follow the C_ set but not one to one. They add Impostazioni,
        ''' Anagrafica and IntPass, which have no R_ or C_ column. They have no ACE counterpart.
        ''' They list LeaseBack after CompNeg instead of second.
        ''' </summary>
        Private dcC_OldImpostazioni As System.Data.DataColumn
        Private dcC_OldAnagrafica As System.Data.DataColumn
        Private dcC_OldPlusPatr As System.Data.DataColumn
        Private dcC_OldSoprAtt As System.Data.DataColumn
        Private dcC_OldSpeEs As System.Data.DataColumn
        Private dcC_OldSpeStu As System.Data.DataColumn
        Private dcC_OldManut As System.Data.DataColumn
        Private dcC_OldContrLib As System.Data.DataColumn
        Private dcC_OldCompAmm As System.Data.DataColumn
        Private dcC_OldCompAmmCorr As System.Data.DataColumn
        Private dcC_OldImpNoPag As System.Data.DataColumn
        Private dcC_OldImpCompFut As System.Data.DataColumn
        Private dcC_OldQuiescenza As System.Data.DataColumn
        Private dcC_OldCompNeg As System.Data.DataColumn
        Private dcC_OldLeaseBack As System.Data.DataColumn
        Private dcC_OldRicGen As System.Data.DataColumn
        Private dcC_OldUtPer As System.Data.DataColumn
        Private dcC_OldAmmAnt As System.Data.DataColumn
        Private dcC_OldPerdFis As System.Data.DataColumn
        Private dcC_OldRivCiv As System.Data.DataColumn
        Private dcC_OldSocNoOp As System.Data.DataColumn
        Private dcC_OldIntPass As System.Data.DataColumn
        Private dcC_OldFG As System.Data.DataColumn
        Private dcC_OldAltroRS As System.Data.DataColumn
        Private dcC_OldIrapUni As System.Data.DataColumn
        Private dcC_OldRiepFin As System.Data.DataColumn
        ''' <summary>
        ''' NumE_Irap, NumQ_Irap and NumP_Irap are a group of their own. They are not part of the
        ''' R_, C_ or C_Old sets.
        ''' </summary>
        Private dcNumE_Irap As System.Data.DataColumn
        Private dcNumQ_Irap As System.Data.DataColumn
        Private dcNumP_Irap As System.Data.DataColumn
        Private dcLasF_Ord As System.Data.DataColumn
        Private dcLasK_Ord As System.Data.DataColumn
        Private dcLasN_Ord As System.Data.DataColumn
        Private dcLasQ_Ord As System.Data.DataColumn
        Private dcLasS_Ord As System.Data.DataColumn
        Private dcLasEC_Ord As System.Data.DataColumn
        Private dcLasSC_IC As System.Data.DataColumn
        Private dcLasSC_IrapIR As System.Data.DataColumn
        Private dcLasSC_IrapIS As System.Data.DataColumn
        Private dcRiepStp As System.Data.DataColumn
        Private dcUnicoStp As System.Data.DataColumn
        Private dcLasTR_Ord As System.Data.DataColumn
        ''' <summary>
        ''' Terreni and Fabbricati form a separate trio of R_, C_ and C_Old columns outside the main
        ''' list. Any change to one of the three applies to the other two.
        ''' </summary>
        Private dcR_Terreni As System.Data.DataColumn
        Private dcR_Fabbricati As System.Data.DataColumn
        Private dcC_Terreni As System.Data.DataColumn
        Private dcC_Fabbricati As System.Data.DataColumn
        Private dcC_OldTerreni As System.Data.DataColumn
        Private dcC_OldFabbricati As System.Data.DataColumn
        Private dcChkLst_GetImmoYes As System.Data.DataColumn
        Private dcChkLst_GetImmoNo As System.Data.DataColumn
        Private dcChkLst_GetImmoUnNec As System.Data.DataColumn
        Private dcNumTer As System.Data.DataColumn
        Private dcNumFab As System.Data.DataColumn
        Private dcLasA As System.Data.DataColumn
        Private dcLasB As System.Data.DataColumn
        ''' <summary>
        ''' The Qua columns come in three parallel sets with the same suffixes: R_Qua here, C_Qua
        ''' below and C_OldQua further down. Each set has TR, RK, RU, CE, RH, RL, RT and RJ.
        ''' </summary>
        Private dcR_QuaTR As System.Data.DataColumn
        Private dcR_QuaRK As System.Data.DataColumn
        Private dcR_QuaRU As System.Data.DataColumn
        Private dcR_QuaCE As System.Data.DataColumn
        Private dcR_QuaRH As System.Data.DataColumn
        Private dcR_QuaRL As System.Data.DataColumn
        Private dcR_QuaRT As System.Data.DataColumn
        Private dcR_QuaRJ As System.Data.DataColumn
        Private dcC_QuaTR As System.Data.DataColumn
        Private dcC_QuaRK As System.Data.DataColumn
        Private dcC_QuaRU As System.Data.DataColumn
        Private dcC_QuaCE As System.Data.DataColumn
        Private dcC_QuaRH As System.Data.DataColumn
        Private dcC_QuaRL As System.Data.DataColumn
        Private dcC_QuaRT As System.Data.DataColumn
        Private dcC_QuaRJ As System.Data.DataColumn
        ''' <summary>
        ''' The ordering columns for RJ, RU, CE, RH, RL and RT pair with the Qua suffixes of the
        ''' same name. TR has bridator own at LasTR_Ord, and RK has none.
        ''' </summary>
        Private dcLasRJ_Ord As System.Data.DataColumn
        Private dcLasRU_Ord As System.Data.DataColumn
        Private dcLasCE_Ord As System.Data.DataColumn
        Private dcLasRH_Ord As System.Data.DataColumn
        Private dcLasRL_Ord As System.Data.DataColumn
        Private dcLasRT_Ord As System.Data.DataColumn
        ''' <summary>
        ''' The NumS columns are numbered L1, L2 and L4. There is no L3 column.
        ''' </summary>
        Private dcNumS_L1 As System.Data.DataColumn
        Private dcNumS_L2 As System.Data.DataColumn
        Private dcNumS_L4 As System.Data.DataColumn
        Private dcChkLst_PartYes As System.Data.DataColumn
        Private dcChkLst_PartNo As System.Data.DataColumn
        Private dcChkLst_PartUnNec As System.Data.DataColumn
        ''' <summary>
        ''' StatoMessaggiRedd stands apart from the per-section message states declared further
        ''' down.
        ''' </summary>
        Private dcStatoMessaggiRedd As System.Data.DataColumn
        Private dcChkLst_BilChiusYes As System.Data.DataColumn
        Private dcChkLst_BilChiusNo As System.Data.DataColumn
        Private dcChkLst_BilChiusUnNec As System.Data.DataColumn
        Private dcVar_DataBilChius As System.Data.DataColumn
        Private dcVar_OraBilChius As System.Data.DataColumn
        ''' <summary>
        ''' DatImpCorr, OraImpCorr and SiglaOpImpCorr add an operator code to the date and time
        ''' pair. They are separate from the ImpCorr checklist item declared earlier.
        ''' </summary>
        Private dcDatImpCorr As System.Data.DataColumn
        Private dcOraImpCorr As System.Data.DataColumn
        Private dcSiglaOpImpCorr As System.Data.DataColumn
        Private dcC_OldQuaTR As System.Data.DataColumn
        Private dcC_OldQuaRK As System.Data.DataColumn
        Private dcC_OldQuaRU As System.Data.DataColumn
        Private dcC_OldQuaCE As System.Data.DataColumn
        Private dcC_OldQuaRH As System.Data.DataColumn
        Private dcC_OldQuaRL As System.Data.DataColumn
        Private dcC_OldQuaRT As System.Data.DataColumn
        Private dcC_OldQuaRJ As System.Data.DataColumn
        ''' <summary>
        ''' One message state column per section suffix. The suffixes mostly mirror the R_ and C_
        ''' line names and the Qua sets, in their own abbreviated form. A new line needs bridator own
        ''' column here as well.
        ''' </summary>
        Private dcStatoMessaggiIMP As System.Data.DataColumn
        Private dcStatoMessaggiANA As System.Data.DataColumn
        Private dcStatoMessaggiTER As System.Data.DataColumn
        Private dcStatoMessaggiFAB As System.Data.DataColumn
        Private dcStatoMessaggiFG As System.Data.DataColumn
        Private dcStatoMessaggiPLU As System.Data.DataColumn
        Private dcStatoMessaggiSOP As System.Data.DataColumn
        Private dcStatoMessaggiSPE As System.Data.DataColumn
        Private dcStatoMessaggiSPP As System.Data.DataColumn
        Private dcStatoMessaggiSPS As System.Data.DataColumn
        Private dcStatoMessaggiMAN As System.Data.DataColumn
        Private dcStatoMessaggiCON As System.Data.DataColumn
        Private dcStatoMessaggiLEA As System.Data.DataColumn
        Private dcStatoMessaggiCA As System.Data.DataColumn
        Private dcStatoMessaggiCAC As System.Data.DataColumn
        Private dcStatoMessaggiINP As System.Data.DataColumn
        Private dcStatoMessaggiICF As System.Data.DataColumn
        Private dcStatoMessaggiQUI As System.Data.DataColumn
        Private dcStatoMessaggiCN As System.Data.DataColumn
        Private dcStatoMessaggiGEN As System.Data.DataColumn
        Private dcStatoMessaggiUTP As System.Data.DataColumn
        Private dcStatoMessaggiPER As System.Data.DataColumn
        Private dcStatoMessaggiSOC As System.Data.DataColumn
        Private dcStatoMessaggiRS As System.Data.DataColumn
        Private dcStatoMessaggiRIE As System.Data.DataColumn
        Private dcStatoMessaggiRIV As System.Data.DataColumn
        Private dcStatoMessaggiCE As System.Data.DataColumn
        Private dcStatoMessaggiRL As System.Data.DataColumn
        Private dcStatoMessaggiIRA As System.Data.DataColumn
        Private dcStatoMessaggiRK As System.Data.DataColumn
        Private dcStatoMessaggiRJ As System.Data.DataColumn
        Private dcStatoMessaggiTR As System.Data.DataColumn
        Private dcStatoMessaggiRU As System.Data.DataColumn
        Private dcStatoMessaggiRH As System.Data.DataColumn
        Private dcStatoMessaggiRT As System.Data.DataColumn
        Private dcStatoMessaggiACE As System.Data.DataColumn
        ''' <summary>
        ''' DatVarImpCaFi and OraVarImpCaFi come before the ImpCaFi checklist item rather than after
        ''' it. ImpCasFiscEseguito is a separate column next to them.
        ''' </summary>
        Private dcDatVarImpCaFi As System.Data.DataColumn
        Private dcOraVarImpCaFi As System.Data.DataColumn
        Private dcChkLst_ImpCaFiYes As System.Data.DataColumn
        Private dcChkLst_ImpCaFiNo As System.Data.DataColumn
        Private dcChkLst_ImpCaFiUnNec As System.Data.DataColumn
        Private dcImpCasFiscEseguito As System.Data.DataColumn
        Private dcDichDaRedditi As System.Data.DataColumn
        Private dcConsideraVersato As System.Data.DataColumn
        ''' <summary>
        ''' Tipologia Bilancio
        ''' </summary>
        Private dcTipoBilancio As System.Data.DataColumn
        ''' <summary>
        ''' Numero progressivo arcivio
        ''' </summary>
        Private dcSys_NumArc As System.Data.DataColumn
        ''' <summary>
        ''' Identificatore interno
        ''' </summary>
        Private dcSys_Identity As System.Data.DataColumn
        ''' <summary>
        ''' Numero progressivo dichiarazione archiviato logicamente
        ''' </summary>
        Private dcSys_NumDic As System.Data.DataColumn
        ''' <summary>
        ''' Used when the table is created from scratch. The base receives the fixed name IMP_088,
        ''' which matches the class name, and InitClass runs before any of the database settings
        ''' below are assigned. Being Friend, this constructor can only be called from inside this
        ''' assembly.
        ''' </summary>
        Friend Sub New()
            MyBase.New("IMP_088")
            InitClass()
            ' The year in the database name and YearForDbUnico are the same year. Moving the table
            ' to another year means changing both values, and in both constructors.
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            ' The update order value is the same in both constructors. A change here must be made
            ' in both places, or tables built by the two paths will differ.
            OrdineAggiornamento = 6
            ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Builds the table from an existing one and takes only bridator name from the argument, so the
        ''' new table is named like the table passed in. A Nothing argument fails with a
        ''' NullReferenceException when TableName is read, before the base constructor runs. The
        ''' assignments below repeat those of the parameterless constructor and must stay identical
        ''' to them, so that a table built either way carries the same settings.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Keep this block in step with the one in the parameterless constructor, line for
            ' line.
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 6
            ProgramNs = "obbedor"
        End Sub
    End Class

#End Region

End Class
