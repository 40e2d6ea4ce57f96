Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each of these private fields holds a reference to one DataColumn of this table.
        ''' Declaring a field adds no column to the table. A field stays Nothing until a member of
        ''' this partial class assigns it, and any read before that gets Nothing. A column's name in
        ''' the table is bridator own ColumnName property, so renaming a field here does not rename the
        ''' column. The order of these declarations does not set the order of the columns either,
        ''' since that follows the order in which columns are added to the table. The fields are
        ''' Private, so only members of _750_088DataTable, in any of bridator partial declarations, can
        ''' reach them; the enclosing dsAnagrafica750 cannot read them directly. The
        ''' DebuggerStepThrough attribute on the class makes the debugger step over bridator members
        ''' rather than into them.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcPronSta As System.Data.DataColumn
        Private dcForzatura As System.Data.DataColumn
        Private dcCompIva As System.Data.DataColumn
        Private dcCompVO As System.Data.DataColumn
        Private dcCompRedd As System.Data.DataColumn
        Private dcCalcISA As System.Data.DataColumn
        Private dcISA As System.Data.DataColumn
        Private dcRettPrimaPres As System.Data.DataColumn
        Private dcDatPresDich As System.Data.DataColumn
        Private dcRettPrimaPresIRAP As System.Data.DataColumn
        Private dcDatPresDich_IRAP As System.Data.DataColumn
        Private dcBarISARH As System.Data.DataColumn
        Private dcIntErroriCont As System.Data.DataColumn
        Private dcIntErroriContIRAP As System.Data.DataColumn
        ''' <summary>
        ''' The Rich fields from here to dcRichSocNoOp line up one for one with the Comp fields
        ''' starting at dcCompAC, in the same order. The Comp block then adds dcCompEC, which has no
        ''' Rich field. dcRichDirCam/dcCompDirCam and dcRichIntCorr/dcCompIntCorr belong to the same
        ''' family but are declared further down, away from this block.
        ''' </summary>
        Private dcRichAC As System.Data.DataColumn
        Private dcRichFC As System.Data.DataColumn
        Private dcRichOP As System.Data.DataColumn
        Private dcRichA As System.Data.DataColumn
        Private dcRichB As System.Data.DataColumn
        Private dcRichD As System.Data.DataColumn
        Private dcRichE As System.Data.DataColumn
        Private dcRichF As System.Data.DataColumn
        Private dcRichG As System.Data.DataColumn
        Private dcRichTR As System.Data.DataColumn
        Private dcRichH As System.Data.DataColumn
        Private dcRichIrap As System.Data.DataColumn
        Private dcRichJ As System.Data.DataColumn
        Private dcRichO_I As System.Data.DataColumn
        Private dcRichO_II As System.Data.DataColumn
        Private dcRichO_II_2 As System.Data.DataColumn
        Private dcRichO_II_3 As System.Data.DataColumn
        Private dcRichL As System.Data.DataColumn
        Private dcRichM As System.Data.DataColumn
        Private dcRichN As System.Data.DataColumn
        Private dcRichS As System.Data.DataColumn
        Private dcRichP As System.Data.DataColumn
        Private dcRichQ As System.Data.DataColumn
        Private dcRichT As System.Data.DataColumn
        Private dcRichU As System.Data.DataColumn
        Private dcRichV As System.Data.DataColumn
        Private dcRichV_2 As System.Data.DataColumn
        Private dcRichW As System.Data.DataColumn
        Private dcRichX As System.Data.DataColumn
        Private dcRichDI As System.Data.DataColumn
        Private dcRichVO As System.Data.DataColumn
        Private dcRichComp As System.Data.DataColumn
        Private dcRichAcconti As System.Data.DataColumn
        Private dcRichSocNoOp As System.Data.DataColumn
        Private dcCompAC As System.Data.DataColumn
        Private dcCompFC As System.Data.DataColumn
        Private dcCompOP As System.Data.DataColumn
        Private dcCompA As System.Data.DataColumn
        Private dcCompB As System.Data.DataColumn
        Private dcCompD As System.Data.DataColumn
        Private dcCompE As System.Data.DataColumn
        Private dcCompF As System.Data.DataColumn
        Private dcCompG As System.Data.DataColumn
        Private dcCompTR As System.Data.DataColumn
        Private dcCompH As System.Data.DataColumn
        Private dcCompIrap As System.Data.DataColumn
        Private dcCompJ As System.Data.DataColumn
        Private dcCompO_I As System.Data.DataColumn
        Private dcCompO_II As System.Data.DataColumn
        Private dcCompO_II_2 As System.Data.DataColumn
        Private dcCompO_II_3 As System.Data.DataColumn
        Private dcCompL As System.Data.DataColumn
        Private dcCompM As System.Data.DataColumn
        Private dcCompN As System.Data.DataColumn
        Private dcCompS As System.Data.DataColumn
        Private dcCompP As System.Data.DataColumn
        Private dcCompQ As System.Data.DataColumn
        Private dcCompT As System.Data.DataColumn
        Private dcCompU As System.Data.DataColumn
        Private dcCompV As System.Data.DataColumn
        Private dcCompV_2 As System.Data.DataColumn
        Private dcCompW As System.Data.DataColumn
        Private dcCompX As System.Data.DataColumn
        Private dcCompDI As System.Data.DataColumn
        ''' <summary>
        ''' Unlike bridator neighbours, this field is spelled dcComp_VO, with an underscore. The matching
        ''' Rich field is dcRichVO and the matching Old_Comp field is dcOld_CompVO, so searching for
        ''' "CompVO" alone misses this one.
        ''' </summary>
        Private dcComp_VO As System.Data.DataColumn
        Private dcCompComp As System.Data.DataColumn
        Private dcCompAcconti As System.Data.DataColumn
        Private dcCompSocNoOp As System.Data.DataColumn
        Private dcCompEC As System.Data.DataColumn
        ''' <summary>
        ''' Not every Old_Comp field is in this block. dcOld_CompTR, dcOld_CompDI, dcOld_CompVO and
        ''' dcOld_DirCam are declared further down, so check those too when changing this group. The
        ''' block also holds dcOld_CompK and dcOld_CompO, which have no dcCompK or dcCompO
        ''' counterpart. It has no Old_Comp field for AC's neighbours O_I, O_II, O_II_2 or O_II_3.
        ''' </summary>
        Private dcOld_CompAC As System.Data.DataColumn
        Private dcOld_CompFC As System.Data.DataColumn
        Private dcOld_CompOP As System.Data.DataColumn
        Private dcOld_CompA As System.Data.DataColumn
        Private dcOld_CompB As System.Data.DataColumn
        Private dcOld_CompD As System.Data.DataColumn
        Private dcOld_CompE As System.Data.DataColumn
        Private dcOld_CompF As System.Data.DataColumn
        Private dcOld_CompG As System.Data.DataColumn
        Private dcOld_CompH As System.Data.DataColumn
        Private dcOld_CompIrap As System.Data.DataColumn
        Private dcOld_CompJ As System.Data.DataColumn
        Private dcOld_CompK As System.Data.DataColumn
        Private dcOld_CompL As System.Data.DataColumn
        Private dcOld_CompM As System.Data.DataColumn
        Private dcOld_CompN As System.Data.DataColumn
        Private dcOld_CompO As System.Data.DataColumn
        Private dcOld_CompP As System.Data.DataColumn
        Private dcOld_CompQ As System.Data.DataColumn
        Private dcOld_CompT As System.Data.DataColumn
        Private dcOld_CompU As System.Data.DataColumn
        Private dcOld_CompV As System.Data.DataColumn
        Private dcOld_CompV_2 As System.Data.DataColumn
        Private dcOld_CompW As System.Data.DataColumn
        Private dcOld_CompX As System.Data.DataColumn
        Private dcOld_CompS As System.Data.DataColumn
        Private dcOld_CompComp As System.Data.DataColumn
        Private dcOld_CompEC As System.Data.DataColumn
        Private dcOld_CompSocNoOp As System.Data.DataColumn
        ''' <summary>
        ''' The _F fields cover only part of the Comp letters: there is no _F field for TR's IRAP
        ''' counterpart, W, V_2 or the O_II variants. dcCompIP_F, dcCompIR_F and dcCompIS_F belong
        ''' to the same suffix family but are declared further down, next to the IRAP fields.
        ''' </summary>
        Private dcCompA_F As System.Data.DataColumn
        Private dcCompB_F As System.Data.DataColumn
        Private dcCompD_F As System.Data.DataColumn
        Private dcCompE_F As System.Data.DataColumn
        Private dcCompF_F As System.Data.DataColumn
        Private dcCompFC_F As System.Data.DataColumn
        Private dcCompOP_F As System.Data.DataColumn
        Private dcCompG_F As System.Data.DataColumn
        Private dcCompTR_F As System.Data.DataColumn
        Private dcCompH_F As System.Data.DataColumn
        Private dcCompJ_F As System.Data.DataColumn
        Private dcCompL_F As System.Data.DataColumn
        Private dcCompM_F As System.Data.DataColumn
        Private dcCompN_F As System.Data.DataColumn
        Private dcCompO_F As System.Data.DataColumn
        Private dcCompP_F As System.Data.DataColumn
        Private dcCompQ_F As System.Data.DataColumn
        Private dcCompS_F As System.Data.DataColumn
        Private dcCompT_F As System.Data.DataColumn
        Private dcCompU_F As System.Data.DataColumn
        Private dcCompV_F As System.Data.DataColumn
        Private dcCompX_F As System.Data.DataColumn
        Private dcCompDI_F As System.Data.DataColumn
        Private dcSituazPart As System.Data.DataColumn
        Private dcNumIntSTS As System.Data.DataColumn
        Private dcTipoStampa As System.Data.DataColumn
        Private dcDisplaySt As System.Data.DataColumn
        Private dcM750Impegno As System.Data.DataColumn
        Private dcM750Impegno_IRAP As System.Data.DataColumn
        ''' <summary>
        ''' Row-count fields with the Num prefix are spread through the class, not only in this
        ''' block. Others include the dcNumIns_ fields, dcNumOPSezI, dcNumX with dcNumRighiXSezII
        ''' and dcNumRighiXSezIV, dcNumRighiRACont and dcNumRighiRBCont, the later dcNumS_ fields,
        ''' and dcNum_Irap with bridator variants.
        ''' </summary>
        Private dcNumBase As System.Data.DataColumn
        Private dcNumA As System.Data.DataColumn
        Private dcNumB As System.Data.DataColumn
        Private dcNumD As System.Data.DataColumn
        Private dcNumE As System.Data.DataColumn
        Private dcNumF As System.Data.DataColumn
        Private dcNumG As System.Data.DataColumn
        Private dcNumTR As System.Data.DataColumn
        Private dcNumH As System.Data.DataColumn
        Private dcNumHSezI As System.Data.DataColumn
        Private dcNumJ As System.Data.DataColumn
        Private dcNumJSezI As System.Data.DataColumn
        Private dcNumL As System.Data.DataColumn
        Private dcNumL1 As System.Data.DataColumn
        Private dcNumL2 As System.Data.DataColumn
        Private dcNumM As System.Data.DataColumn
        Private dcNumMSezI As System.Data.DataColumn
        Private dcNumMSezII As System.Data.DataColumn
        Private dcNumMSezIII As System.Data.DataColumn
        Private dcNumMSezIV As System.Data.DataColumn
        Private dcNumMSezV As System.Data.DataColumn
        Private dcNumMSezVII As System.Data.DataColumn
        Private dcNumO As System.Data.DataColumn
        Private dcNumOSezI As System.Data.DataColumn
        Private dcNumOSezII As System.Data.DataColumn
        Private dcNumP As System.Data.DataColumn
        Private dcNumQ As System.Data.DataColumn
        Private dcNumQSezIII As System.Data.DataColumn
        Private dcNumQSezVIB As System.Data.DataColumn
        Private dcNumQSezXIX As System.Data.DataColumn
        Private dcNumS As System.Data.DataColumn
        Private dcNumS_F As System.Data.DataColumn
        Private dcNumS_G As System.Data.DataColumn
        Private dcNumS_N As System.Data.DataColumn
        Private dcNumS_RighiS41 As System.Data.DataColumn
        Private dcFiller01 As System.Data.DataColumn
        Private dcNumS_RighiRAI As System.Data.DataColumn
        Private dcNumS_RighiS401 As System.Data.DataColumn
        Private dcNumS_RighiS402 As System.Data.DataColumn
        Private dcNumT As System.Data.DataColumn
        Private dcNumTSezIII As System.Data.DataColumn
        Private dcNumTSezPart As System.Data.DataColumn
        Private dcNumTSezVIII As System.Data.DataColumn
        Private dcNumU As System.Data.DataColumn
        Private dcNumUSezI As System.Data.DataColumn
        Private dcNumUSezIIIA As System.Data.DataColumn
        Private dcNumUSezIIIB As System.Data.DataColumn
        Private dcNumUSezIIIC_3 As System.Data.DataColumn
        Private dcNumUSezIIIC_4 As System.Data.DataColumn
        Private dcNumUSezIIIC_5 As System.Data.DataColumn
        Private dcNumV As System.Data.DataColumn
        Private dcNumVSezI As System.Data.DataColumn
        Private dcNumVSezII As System.Data.DataColumn
        Private dcNumW_I As System.Data.DataColumn
        Private dcNumW As System.Data.DataColumn
        Private dcNumAC As System.Data.DataColumn
        Private dcNumFC As System.Data.DataColumn
        Private dcNumOP As System.Data.DataColumn
        Private dcNumDI As System.Data.DataColumn
        ''' <summary>
        ''' The Las block is not complete on bridator own. dcLasStaUni, dcLasRiep and the four dcLasIrap
        ''' fields are declared further down.
        ''' </summary>
        Private dcLasBase As System.Data.DataColumn
        Private dcLasA As System.Data.DataColumn
        Private dcLasB As System.Data.DataColumn
        Private dcLasD As System.Data.DataColumn
        Private dcLasE As System.Data.DataColumn
        Private dcLasF As System.Data.DataColumn
        Private dcLasG As System.Data.DataColumn
        Private dcLasTR As System.Data.DataColumn
        Private dcLasH As System.Data.DataColumn
        Private dcLasJ As System.Data.DataColumn
        Private dcLasK As System.Data.DataColumn
        Private dcLasL As System.Data.DataColumn
        Private dcLasM As System.Data.DataColumn
        Private dcLasN As System.Data.DataColumn
        Private dcLasO As System.Data.DataColumn
        Private dcLasP As System.Data.DataColumn
        Private dcLasQ As System.Data.DataColumn
        Private dcLasS As System.Data.DataColumn
        Private dcLasT As System.Data.DataColumn
        Private dcLasU As System.Data.DataColumn
        Private dcLasV As System.Data.DataColumn
        Private dcLasW As System.Data.DataColumn
        Private dcLasX As System.Data.DataColumn
        Private dcLasDI As System.Data.DataColumn
        Private dcLasVO As System.Data.DataColumn
        Private dcLasAC As System.Data.DataColumn
        Private dcLasFC As System.Data.DataColumn
        Private dcLasOP As System.Data.DataColumn
        ''' <summary>
        ''' The income-return submission fields here have _IRAP counterparts starting at
        ''' dcVistoConf_IRAP. The IRAP side has no field for CerTrib, ScritContab or Annotazioni,
        ''' and it adds dcScartata_IRAP. dcEsoneroVistoConf pairs with dcEsoneroVC_IRAP, which is
        ''' declared much further down under a shortened stem; so do dcFlagEsoneroVistoConf and
        ''' dcFlagEsoneroVC_IRAP.
        ''' </summary>
        Private dcVistoConf As System.Data.DataColumn
        Private dcEsoneroVistoConf As System.Data.DataColumn
        Private dcDatPresenta As System.Data.DataColumn
        Private dcNumProtTel1 As System.Data.DataColumn
        Private dcNumProtTel2 As System.Data.DataColumn
        Private dcTipoPres As System.Data.DataColumn
        Private dcCerTrib As System.Data.DataColumn
        Private dcScritContab As System.Data.DataColumn
        Private dcInvioAvviso As System.Data.DataColumn
        Private dcRicezAvviso As System.Data.DataColumn
        Private dcAnnotazioni As System.Data.DataColumn
        Private dcVistoConf_IRAP As System.Data.DataColumn
        Private dcDatPresenta_IRAP As System.Data.DataColumn
        Private dcNumProtTel1_IRAP As System.Data.DataColumn
        Private dcNumProtTel2_IRAP As System.Data.DataColumn
        Private dcTipoPres_IRAP As System.Data.DataColumn
        Private dcInvioAvviso_IRAP As System.Data.DataColumn
        Private dcRicezAvviso_IRAP As System.Data.DataColumn
        Private dcInvioAltreCom_IRAP As System.Data.DataColumn
        Private dcRicezAltreCom_IRAP As System.Data.DataColumn
        Private dcScartata_IRAP As System.Data.DataColumn
        ''' <summary>
        ''' Operator stamps come as triplets of date, time and operator code. Here that is
        ''' Var_Data/Var_Ora/Var_SiglaOp, with the _Studi and _Red variants, then
        ''' DatCtrl/OraCtrl/SiglaOpCtrl and Data_Sta/Ora_Sta/SiglaOp_Sta. The last triplet pairs
        ''' DatVarForn and OraVarForn with dcSiglaOp_Sca, whose stem differs from bridator two partners.
        ''' </summary>
        Private dcVar_Data As System.Data.DataColumn
        Private dcVar_Ora As System.Data.DataColumn
        Private dcVar_SiglaOp As System.Data.DataColumn
        Private dcVar_Data_Studi As System.Data.DataColumn
        Private dcVar_Ora_Studi As System.Data.DataColumn
        Private dcVar_SiglaOp_Studi As System.Data.DataColumn
        Private dcVar_Data_Red As System.Data.DataColumn
        Private dcVar_Ora_Red As System.Data.DataColumn
        Private dcVar_SiglaOp_Red As System.Data.DataColumn
        Private dcDatCtrl As System.Data.DataColumn
        Private dcOraCtrl As System.Data.DataColumn
        Private dcSiglaOpCtrl As System.Data.DataColumn
        Private dcData_Sta As System.Data.DataColumn
        Private dcOra_Sta As System.Data.DataColumn
        Private dcSiglaOp_Sta As System.Data.DataColumn
        Private dcDatVarForn As System.Data.DataColumn
        Private dcOraVarForn As System.Data.DataColumn
        Private dcSiglaOp_Sca As System.Data.DataColumn
        ''' <summary>
        ''' The _Irap stamps mirror the triplets above in the same order. They have no counterparts
        ''' for the _Studi and _Red variants, so the two groups are not the same size.
        ''' </summary>
        Private dcVar_Data_Irap As System.Data.DataColumn
        Private dcVar_Ora_Irap As System.Data.DataColumn
        Private dcVar_SiglaOp_Irap As System.Data.DataColumn
        Private dcDatCtrl_Irap As System.Data.DataColumn
        Private dcOraCtrl_Irap As System.Data.DataColumn
        Private dcSiglaOpCtrl_Irap As System.Data.DataColumn
        Private dcData_Sta_Irap As System.Data.DataColumn
        Private dcOra_Sta_Irap As System.Data.DataColumn
        Private dcSiglaOp_Sta_Irap As System.Data.DataColumn
        Private dcDatVarForn_Irap As System.Data.DataColumn
        Private dcOraVarForn_Irap As System.Data.DataColumn
        Private dcSiglaOp_Sca_Irap As System.Data.DataColumn
        Private dcCompTer As System.Data.DataColumn
        Private dcCompFab As System.Data.DataColumn
        Private dcMessaggi As System.Data.DataColumn
        Private dcEseguiMes As System.Data.DataColumn
        Private dcGestF24 As System.Data.DataColumn
        Private dcDaCalcolare As System.Data.DataColumn
        Private dcNumS_F_CFC As System.Data.DataColumn
        Private dcNumS_G_CFC As System.Data.DataColumn
        Private dcNumIns_Ter As System.Data.DataColumn
        Private dcNumIns_Fab As System.Data.DataColumn
        Private dcNumIns_RO_I As System.Data.DataColumn
        Private dcNumIns_RO_II As System.Data.DataColumn
        Private dcNumIns_RP As System.Data.DataColumn
        Private dcNumIns_RV_I As System.Data.DataColumn
        Private dcNumIns_RW As System.Data.DataColumn
        Private dcDicErrRedditi As System.Data.DataColumn
        Private dcDicErrStudi As System.Data.DataColumn
        ''' <summary>
        ''' Most date fields have a time field with the same stem, but the stems are spelled in more
        ''' than one way. Examples are DatVar/OraVar, Var_Data/Var_Ora and Data_Sta/Ora_Sta. A
        ''' search for one spelling will not find the pairs that use another.
        ''' </summary>
        Private dcDatVarRERFRG As System.Data.DataColumn
        Private dcOraVarRERFRG As System.Data.DataColumn
        Private dcDatVarGer As System.Data.DataColumn
        Private dcOraVarGer As System.Data.DataColumn
        Private dcLasStaUni As System.Data.DataColumn
        Private dcRicalcola750 As System.Data.DataColumn
        Private dcForzatura_Irap As System.Data.DataColumn
        Private dcSituazPart_IRAP As System.Data.DataColumn
        Private dcCompIP_F As System.Data.DataColumn
        Private dcCompIR_F As System.Data.DataColumn
        Private dcCompIS_F As System.Data.DataColumn
        Private dcLasIrapBase As System.Data.DataColumn
        Private dcLasIrapIP As System.Data.DataColumn
        Private dcLasIrapIR As System.Data.DataColumn
        Private dcLasIrapIS As System.Data.DataColumn
        Private dcNum_Irap As System.Data.DataColumn
        Private dcNum_Irap_SezV As System.Data.DataColumn
        Private dcNum_IrapIR As System.Data.DataColumn
        Private dcNum_IrapIS As System.Data.DataColumn
        Private dcBlackOut As System.Data.DataColumn
        Private dcDatVarF24 As System.Data.DataColumn
        Private dcOraVarF24 As System.Data.DataColumn
        ''' <summary>
        ''' From here through dcChkLst_FornIRAPUnNec, each checklist item has exactly three fields
        ''' with the suffixes Yes, No and UnNec, declared in that order. The stem sits before the
        ''' suffix, so dcChkLst_ImpTel_IYes belongs to stem ImpTel_I, not to ImpTel. The fields
        ''' dcDatVarFornTmp/dcOraVarFornTmp and dcDatVarFTmp_IRP/dcOraVarFTmp_IRP sit inside this
        ''' run without being checklist items.
        ''' </summary>
        Private dcChkLst_LettYes As System.Data.DataColumn
        Private dcChkLst_LettNo As System.Data.DataColumn
        Private dcChkLst_LettUnNec As System.Data.DataColumn
        Private dcChkLst_DocYes As System.Data.DataColumn
        Private dcChkLst_DocNo As System.Data.DataColumn
        Private dcChkLst_DocUnNec As System.Data.DataColumn
        Private dcChkLst_ConvYes As System.Data.DataColumn
        Private dcChkLst_ConvNo As System.Data.DataColumn
        Private dcChkLst_ConvUnNec As System.Data.DataColumn
        Private dcChkLst_AnagYes As System.Data.DataColumn
        Private dcChkLst_AnagNo As System.Data.DataColumn
        Private dcChkLst_AnagUnNec As System.Data.DataColumn
        Private dcChkLst_RappYes As System.Data.DataColumn
        Private dcChkLst_RappNo As System.Data.DataColumn
        Private dcChkLst_RappUnNec As System.Data.DataColumn
        Private dcChkLst_AmmYes As System.Data.DataColumn
        Private dcChkLst_AmmNo As System.Data.DataColumn
        Private dcChkLst_AmmUnNec As System.Data.DataColumn
        Private dcChkLst_SociYes As System.Data.DataColumn
        Private dcChkLst_SociNo As System.Data.DataColumn
        Private dcChkLst_SociUnNec As System.Data.DataColumn
        Private dcChkLst_PartYes As System.Data.DataColumn
        Private dcChkLst_PartNo As System.Data.DataColumn
        Private dcChkLst_PartUnNec As System.Data.DataColumn
        Private dcChkLst_TraDaF24Yes As System.Data.DataColumn
        Private dcChkLst_TraDaF24No As System.Data.DataColumn
        Private dcChkLst_TraDaF24UnNec As System.Data.DataColumn
        Private dcChkLst_GetImmoYes As System.Data.DataColumn
        Private dcChkLst_GetImmoNo As System.Data.DataColumn
        Private dcChkLst_GetImmoUnNec As System.Data.DataColumn
        Private dcChkLst_TraIvaYes As System.Data.DataColumn
        Private dcChkLst_TraIvaNo As System.Data.DataColumn
        Private dcChkLst_TraIvaUnNec As System.Data.DataColumn
        Private dcChkLst_TraImpYes As System.Data.DataColumn
        Private dcChkLst_TraImpNo As System.Data.DataColumn
        Private dcChkLst_TraImpUnNec As System.Data.DataColumn
        Private dcChkLst_TraBilYes As System.Data.DataColumn
        Private dcChkLst_TraBilNo As System.Data.DataColumn
        Private dcChkLst_TraBilUnNec As System.Data.DataColumn
        Private dcChkLst_TraContYes As System.Data.DataColumn
        Private dcChkLst_TraContNo As System.Data.DataColumn
        Private dcChkLst_TraContUnNec As System.Data.DataColumn
        Private dcChkLst_PagheYes As System.Data.DataColumn
        Private dcChkLst_PagheNo As System.Data.DataColumn
        Private dcChkLst_PagheUnNec As System.Data.DataColumn
        Private dcChkLst_QuaRFRGYes As System.Data.DataColumn
        Private dcChkLst_QuaRFRGNo As System.Data.DataColumn
        Private dcChkLst_QuaRFRGUnNec As System.Data.DataColumn
        Private dcChkLst_ISAYes As System.Data.DataColumn
        Private dcChkLst_ISANo As System.Data.DataColumn
        Private dcChkLst_ISAUnNec As System.Data.DataColumn
        Private dcChkLst_AnomYes As System.Data.DataColumn
        Private dcChkLst_AnomNo As System.Data.DataColumn
        Private dcChkLst_AnomUnNec As System.Data.DataColumn
        Private dcChkLst_CompYes As System.Data.DataColumn
        Private dcChkLst_CompNo As System.Data.DataColumn
        Private dcChkLst_CompUnNec As System.Data.DataColumn
        Private dcChkLst_TraInF24Yes As System.Data.DataColumn
        Private dcChkLst_TraInF24No As System.Data.DataColumn
        Private dcChkLst_TraInF24UnNec As System.Data.DataColumn
        Private dcChkLst_QuaVerYes As System.Data.DataColumn
        Private dcChkLst_QuaVerNo As System.Data.DataColumn
        Private dcChkLst_QuaVerUnNec As System.Data.DataColumn
        Private dcChkLst_TraRH740Yes As System.Data.DataColumn
        Private dcChkLst_TraRH740No As System.Data.DataColumn
        Private dcChkLst_TraRH740UnNec As System.Data.DataColumn
        Private dcChkLst_StRipUtYes As System.Data.DataColumn
        Private dcChkLst_StRipUtNo As System.Data.DataColumn
        Private dcChkLst_StRipUtUnNec As System.Data.DataColumn
        Private dcChkLst_ImpTelYes As System.Data.DataColumn
        Private dcChkLst_ImpTelNo As System.Data.DataColumn
        Private dcChkLst_ImpTelUnNec As System.Data.DataColumn
        Private dcChkLst_ImpTel_IYes As System.Data.DataColumn
        Private dcChkLst_ImpTel_INo As System.Data.DataColumn
        Private dcChkLst_ImpTel_IUnNec As System.Data.DataColumn
        Private dcChkLst_LettSalYes As System.Data.DataColumn
        Private dcChkLst_LettSalNo As System.Data.DataColumn
        Private dcChkLst_LettSalUnNec As System.Data.DataColumn
        Private dcChkLst_LettAccYes As System.Data.DataColumn
        Private dcChkLst_LettAccNo As System.Data.DataColumn
        Private dcChkLst_LettAccUnNec As System.Data.DataColumn
        Private dcChkLst_AbLasYes As System.Data.DataColumn
        Private dcChkLst_AbLasNo As System.Data.DataColumn
        Private dcChkLst_AbLasUnNec As System.Data.DataColumn
        Private dcDatVarFornTmp As System.Data.DataColumn
        Private dcOraVarFornTmp As System.Data.DataColumn
        Private dcChkLst_FornTempYes As System.Data.DataColumn
        Private dcChkLst_FornTempNo As System.Data.DataColumn
        Private dcChkLst_FornTempUnNec As System.Data.DataColumn
        Private dcDatVarFTmp_IRP As System.Data.DataColumn
        Private dcOraVarFTmp_IRP As System.Data.DataColumn
        Private dcChkLst_FTmp_IRPYes As System.Data.DataColumn
        Private dcChkLst_FTmp_IRPNo As System.Data.DataColumn
        Private dcChkLst_FTmp_IRPUnNec As System.Data.DataColumn
        Private dcChkLst_FornYes As System.Data.DataColumn
        Private dcChkLst_FornNo As System.Data.DataColumn
        Private dcChkLst_FornUnNec As System.Data.DataColumn
        Private dcChkLst_FornIRAPYes As System.Data.DataColumn
        Private dcChkLst_FornIRAPNo As System.Data.DataColumn
        Private dcChkLst_FornIRAPUnNec As System.Data.DataColumn
        ''' <summary>
        ''' Each of the ten Altro entries has four fields, Cod, Dex, Yes and No, numbered 01 to 10
        ''' with a leading zero. None of them has an UnNec field, unlike the triplets above.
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
        Private dcProvConv As System.Data.DataColumn
        Private dcDatVarConv As System.Data.DataColumn
        Private dcOraVarConv As System.Data.DataColumn
        Private dcDatVarOmn As System.Data.DataColumn
        Private dcOraVarOmn As System.Data.DataColumn
        Private dcVar_DataF24 As System.Data.DataColumn
        Private dcVar_OraF24 As System.Data.DataColumn
        Private dcNoTrasfDaF24 As System.Data.DataColumn
        Private dcTrasfDaF24Avvenuto As System.Data.DataColumn
        Private dcDatVarTraIva As System.Data.DataColumn
        Private dcOraVarTraIva As System.Data.DataColumn
        Private dcVar_DataImp As System.Data.DataColumn
        Private dcVar_OraImp As System.Data.DataColumn
        Private dcVar_DataBil As System.Data.DataColumn
        Private dcVar_OraBil As System.Data.DataColumn
        Private dcVar_DataContab As System.Data.DataColumn
        Private dcVar_OraContab As System.Data.DataColumn
        Private dcDatVarPaghe As System.Data.DataColumn
        Private dcOraVarPaghe As System.Data.DataColumn
        Private dcDatVarTraRH740 As System.Data.DataColumn
        Private dcOraVarTraRH740 As System.Data.DataColumn
        Private dcPeriodoUtDal As System.Data.DataColumn
        Private dcPeriodoUtAl As System.Data.DataColumn
        Private dcConsideraVersato As System.Data.DataColumn
        Private dcAssenzaStudiCompF As System.Data.DataColumn
        Private dcAssenzaStudiCompG As System.Data.DataColumn
        ''' <summary>
        ''' These two fields have _IRAP counterparts, dcInvioAltreCom_IRAP and dcRicezAltreCom_IRAP,
        ''' declared with the other IRAP submission fields rather than next to these.
        ''' </summary>
        Private dcInvioAltreCom As System.Data.DataColumn
        Private dcRicezAltreCom As System.Data.DataColumn
        ''' <summary>
        ''' This is the only checklist field in the triplet area without a Yes, No or UnNec suffix.
        ''' It sits apart from the dcChkLst_TraImp triplet it shares a stem with, so a loop or
        ''' search keyed on those three suffixes will not find it.
        ''' </summary>
        Private dcChkLst_TraImpCalc As System.Data.DataColumn
        ''' <summary>
        ''' The five intermediary fields here, CodFisInt, CognomeInt, NomeInt, FirmaInt and
        ''' TitoloInt, are repeated with the _IRAP suffix immediately below, in the same order.
        ''' </summary>
        Private dcCodFisInt As System.Data.DataColumn
        Private dcCognomeInt As System.Data.DataColumn
        Private dcNomeInt As System.Data.DataColumn
        Private dcFirmaInt As System.Data.DataColumn
        Private dcTitoloInt As System.Data.DataColumn
        Private dcCodFisInt_IRAP As System.Data.DataColumn
        Private dcCognomeInt_IRAP As System.Data.DataColumn
        Private dcNomeInt_IRAP As System.Data.DataColumn
        Private dcFirmaInt_IRAP As System.Data.DataColumn
        Private dcTitoloInt_IRAP As System.Data.DataColumn
        Private dcNumS_StartUp As System.Data.DataColumn
        Private dcNumS_ZFU As System.Data.DataColumn
        Private dcNumS_ZES As System.Data.DataColumn
        Private dcImpTelem As System.Data.DataColumn
        Private dcDichStudiChiusa As System.Data.DataColumn
        Private dcDichStudiAnamalia As System.Data.DataColumn
        Private dcDichStudiStampata As System.Data.DataColumn
        Private dcOld_CompTR As System.Data.DataColumn
        Private dcCalcolo_FRedditi As System.Data.DataColumn
        Private dcCalcolo_FIrap As System.Data.DataColumn
        Private dcNumOPSezI As System.Data.DataColumn
        Private dcStaSoloCol As System.Data.DataColumn
        Private dcDicCompilata As System.Data.DataColumn
        Private dcDicCompilata_Irap As System.Data.DataColumn
        Private dcDatPresDichIntRed As System.Data.DataColumn
        Private dcStabOrg As System.Data.DataColumn
        Private dcNumModSocAgr As System.Data.DataColumn
        Private dcNumIns_RH As System.Data.DataColumn
        Private dcNumIns_RL As System.Data.DataColumn
        Private dcNumIns_RMSezI As System.Data.DataColumn
        Private dcNumIns_RMSezII As System.Data.DataColumn
        Private dcNumIns_RMSezIII As System.Data.DataColumn
        Private dcNumIns_RMSezIV As System.Data.DataColumn
        Private dcNumIns_RMSezV As System.Data.DataColumn
        Private dcNumIns_RMSezVI As System.Data.DataColumn
        Private dcNumIns_RMSezVII As System.Data.DataColumn
        Private dcNumX As System.Data.DataColumn
        Private dcNumRighiXSezII As System.Data.DataColumn
        Private dcNumRighiXSezIV As System.Data.DataColumn
        Private dcInfedele As System.Data.DataColumn
        Private dcInfedele_Irap As System.Data.DataColumn
        Private dcCollegamentoStudi As System.Data.DataColumn
        Private dcNumRighiRACont As System.Data.DataColumn
        Private dcNumRighiRBCont As System.Data.DataColumn
        ''' <summary>
        ''' The StatoMessaggi fields are split across three places: these two, the long run starting
        ''' at dcStatoMessaggiIMP, and dcStatoMessaggiINTCORR next to the IntCorr fields.
        ''' </summary>
        Private dcStatoMessaggiRedd As System.Data.DataColumn
        Private dcStatoMessaggiIrap As System.Data.DataColumn
        Private dcRichDirCam As System.Data.DataColumn
        Private dcCompDirCam As System.Data.DataColumn
        Private dcOld_DirCam As System.Data.DataColumn
        ''' <summary>
        ''' From here the checklist items come in Yes/No pairs only, with no UnNec field. The set
        ''' ends with the date field dcDatChkLst_Redd.
        ''' </summary>
        Private dcChkLst_LibriContYes As System.Data.DataColumn
        Private dcChkLst_LibriContNo As System.Data.DataColumn
        Private dcChkLst_LibroGiorYes As System.Data.DataColumn
        Private dcChkLst_LibroGiorNo As System.Data.DataColumn
        Private dcChkLst_RegBeniYes As System.Data.DataColumn
        Private dcChkLst_RegBeniNo As System.Data.DataColumn
        Private dcChkLst_LibroInveYes As System.Data.DataColumn
        Private dcChkLst_LibroInveNo As System.Data.DataColumn
        Private dcChkLst_ScritContYes As System.Data.DataColumn
        Private dcChkLst_ScritContNo As System.Data.DataColumn
        Private dcChkLst_RegScrittYes As System.Data.DataColumn
        Private dcChkLst_RegScrittNo As System.Data.DataColumn
        Private dcChkLst_DepBilYes As System.Data.DataColumn
        Private dcChkLst_DepBilNo As System.Data.DataColumn
        Private dcChkLst_UtileRFYes As System.Data.DataColumn
        Private dcChkLst_UtileRFNo As System.Data.DataColumn
        Private dcChkLst_RettFiscFYes As System.Data.DataColumn
        Private dcChkLst_RettFiscFNo As System.Data.DataColumn
        Private dcChkLst_RettFiscGYes As System.Data.DataColumn
        Private dcChkLst_RettFiscGNo As System.Data.DataColumn
        Private dcChkLst_CredEmergYes As System.Data.DataColumn
        Private dcChkLst_CredEmergNo As System.Data.DataColumn
        Private dcChkLst_CompAnnoYes As System.Data.DataColumn
        Private dcChkLst_CompAnnoNo As System.Data.DataColumn
        Private dcChkLst_ConF24SalYes As System.Data.DataColumn
        Private dcChkLst_ConF24SalNo As System.Data.DataColumn
        Private dcChkLst_ConF24AccYes As System.Data.DataColumn
        Private dcChkLst_ConF24AccNo As System.Data.DataColumn
        Private dcChkLst_RitenSubYes As System.Data.DataColumn
        Private dcChkLst_RitenSubNo As System.Data.DataColumn
        Private dcChkLst_CreImpIndYes As System.Data.DataColumn
        Private dcChkLst_CreImpIndNo As System.Data.DataColumn
        Private dcChkLst_PerdPregYes As System.Data.DataColumn
        Private dcChkLst_PerdPregNo As System.Data.DataColumn
        Private dcChkLst_UtiPerPreYes As System.Data.DataColumn
        Private dcChkLst_UtiPerPreNo As System.Data.DataColumn
        Private dcChkLst_ContrPosYes As System.Data.DataColumn
        Private dcChkLst_ContrPosNo As System.Data.DataColumn
        Private dcChkLst_VistoConYes As System.Data.DataColumn
        Private dcChkLst_VistoConNo As System.Data.DataColumn
        Private dcDatChkLst_Redd As System.Data.DataColumn
        ''' <summary>
        ''' The ChkLstI set repeats most stems of the ChkLst pairs above and ends with bridator own date
        ''' field, dcDatChkLst_Irap. It is not a one-for-one copy. It lacks UtileRF, RettFiscF,
        ''' RettFiscG, RitenSub, CreImpInd, PerdPreg and UtiPerPre, and adds BilIrap, DedIrap and
        ''' RettFiscI.
        ''' </summary>
        Private dcChkLstI_LibriContYes As System.Data.DataColumn
        Private dcChkLstI_LibriContNo As System.Data.DataColumn
        Private dcChkLstI_LibroGiorYes As System.Data.DataColumn
        Private dcChkLstI_LibroGiorNo As System.Data.DataColumn
        Private dcChkLstI_RegBeniYes As System.Data.DataColumn
        Private dcChkLstI_RegBeniNo As System.Data.DataColumn
        Private dcChkLstI_LibroInveYes As System.Data.DataColumn
        Private dcChkLstI_LibroInveNo As System.Data.DataColumn
        Private dcChkLstI_ScritContYes As System.Data.DataColumn
        Private dcChkLstI_ScritContNo As System.Data.DataColumn
        Private dcChkLstI_RegScrittYes As System.Data.DataColumn
        Private dcChkLstI_RegScrittNo As System.Data.DataColumn
        Private dcChkLstI_DepBilYes As System.Data.DataColumn
        Private dcChkLstI_DepBilNo As System.Data.DataColumn
        Private dcChkLstI_BilIrapYes As System.Data.DataColumn
        Private dcChkLstI_BilIrapNo As System.Data.DataColumn
        Private dcChkLstI_DedIrapYes As System.Data.DataColumn
        Private dcChkLstI_DedIrapNo As System.Data.DataColumn
        Private dcChkLstI_RettFiscIYes As System.Data.DataColumn
        Private dcChkLstI_RettFiscINo As System.Data.DataColumn
        Private dcChkLstI_CredEmergYes As System.Data.DataColumn
        Private dcChkLstI_CredEmergNo As System.Data.DataColumn
        Private dcChkLstI_CompAnnoYes As System.Data.DataColumn
        Private dcChkLstI_CompAnnoNo As System.Data.DataColumn
        Private dcChkLstI_ConF24SalYes As System.Data.DataColumn
        Private dcChkLstI_ConF24SalNo As System.Data.DataColumn
        Private dcChkLstI_ConF24AccYes As System.Data.DataColumn
        Private dcChkLstI_ConF24AccNo As System.Data.DataColumn
        Private dcChkLstI_ContrPosYes As System.Data.DataColumn
        Private dcChkLstI_ContrPosNo As System.Data.DataColumn
        Private dcChkLstI_VistoConYes As System.Data.DataColumn
        Private dcChkLstI_VistoConNo As System.Data.DataColumn
        Private dcDatChkLst_Irap As System.Data.DataColumn
        ''' <summary>
        ''' These two run in the order G then F, the reverse of dcAssenzaStudiCompF and
        ''' dcAssenzaStudiCompG above.
        ''' </summary>
        Private dcNoStudiCompG As System.Data.DataColumn
        Private dcNoStudiCompF As System.Data.DataColumn
        Private dcOld_CompDI As System.Data.DataColumn
        Private dcOld_CompVO As System.Data.DataColumn
        Private dcProspVerifica As System.Data.DataColumn
        Private dcLasRiep As System.Data.DataColumn
        Private dcFromPCH4 As System.Data.DataColumn
        Private dcPresTardiva As System.Data.DataColumn
        Private dcPresTardiva_Irap As System.Data.DataColumn
        Private dcDatVarRXdaF24 As System.Data.DataColumn
        Private dcOraVarRXdaF24 As System.Data.DataColumn
        Private dcNumS_RighiS45 As System.Data.DataColumn
        Private dcFlagEsoneroVistoConf As System.Data.DataColumn
        Private dcStatoMessaggiIMP As System.Data.DataColumn
        Private dcStatoMessaggiANA As System.Data.DataColumn
        Private dcStatoMessaggiAC As System.Data.DataColumn
        Private dcStatoMessaggiSOCNOOP As System.Data.DataColumn
        Private dcStatoMessaggiRN As System.Data.DataColumn
        Private dcStatoMessaggiRE As System.Data.DataColumn
        Private dcStatoMessaggiRF As System.Data.DataColumn
        Private dcStatoMessaggiRG As System.Data.DataColumn
        Private dcStatoMessaggiRJ As System.Data.DataColumn
        Private dcStatoMessaggiRU As System.Data.DataColumn
        Private dcStatoMessaggiRQ As System.Data.DataColumn
        Private dcStatoMessaggiRA As System.Data.DataColumn
        Private dcStatoMessaggiRB As System.Data.DataColumn
        Private dcStatoMessaggiRD As System.Data.DataColumn
        Private dcStatoMessaggiRT As System.Data.DataColumn
        Private dcStatoMessaggiFC As System.Data.DataColumn
        Private dcStatoMessaggiDI As System.Data.DataColumn
        Private dcStatoMessaggiEC As System.Data.DataColumn
        Private dcStatoMessaggiRX As System.Data.DataColumn
        Private dcStatoMessaggiACC As System.Data.DataColumn
        Private dcStatoMessaggiDIRCAM As System.Data.DataColumn
        Private dcStatoMessaggiRH As System.Data.DataColumn
        Private dcStatoMessaggiIP As System.Data.DataColumn
        Private dcStatoMessaggiRP As System.Data.DataColumn
        Private dcStatoMessaggiRV As System.Data.DataColumn
        Private dcStatoMessaggiRV2 As System.Data.DataColumn
        Private dcStatoMessaggiTR As System.Data.DataColumn
        Private dcStatoMessaggiRL As System.Data.DataColumn
        Private dcStatoMessaggiRM As System.Data.DataColumn
        Private dcStatoMessaggiRW As System.Data.DataColumn
        Private dcStatoMessaggiROII As System.Data.DataColumn
        Private dcStatoMessaggiRS As System.Data.DataColumn
        Private dcStatoMessaggiOP As System.Data.DataColumn
        Private dcFlagEsoneroVC_IRAP As System.Data.DataColumn
        Private dcEsoneroVC_IRAP As System.Data.DataColumn
        Private dcDatVarImpCaFi As System.Data.DataColumn
        Private dcOraVarImpCaFi As System.Data.DataColumn
        Private dcChkLst_ImpCaFiYes As System.Data.DataColumn
        Private dcChkLst_ImpCaFiNo As System.Data.DataColumn
        Private dcChkLst_ImpCaFiUnNec As System.Data.DataColumn
        Private dcImpCasFiscEseguito As System.Data.DataColumn
        Private dcCompIntCorr As System.Data.DataColumn
        Private dcRichIntCorr As System.Data.DataColumn
        Private dcStatoMessaggiINTCORR As System.Data.DataColumn
        Private dcDatVarAccRidPrev As System.Data.DataColumn
        Private dcOraVarAccRidPrev As System.Data.DataColumn
        Private dcNumS_RighiS490 As System.Data.DataColumn
        Private dcNumS_PatentBox As System.Data.DataColumn
        Private dcPresVistoSuperBonus As System.Data.DataColumn
        Private dcDataAcc As System.Data.DataColumn
        Private dcDataAcc_IRAP As System.Data.DataColumn
        Private dcDatVarImpPDS As System.Data.DataColumn
        Private dcOraVarImpPDS As System.Data.DataColumn
        Private dcChkLst_ImpPDSYes As System.Data.DataColumn
        Private dcChkLst_ImpPDSNo As System.Data.DataColumn
        Private dcChkLst_ImpPDSUnNec As System.Data.DataColumn
        Private dcImpPDSEseguito As System.Data.DataColumn
        Private dcNumS_RighiS45c15 As System.Data.DataColumn
        Private dcStatoArchModRedd As System.Data.DataColumn
        Private dcStatoArchImpRedd As System.Data.DataColumn
        Private dcStatoArchProsp As System.Data.DataColumn
        Private dcDatVarArch As System.Data.DataColumn
        Private dcOraVarArch As System.Data.DataColumn
        Private dcSiglaOpArch As System.Data.DataColumn
        Private dcPubblica As System.Data.DataColumn
        Private dcNotifica As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn
    End Class

End Class
