Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP

    Inherits DataSetBase


    <DebuggerStepThrough()>
    Partial Public Class X802RFDataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Private references to the columns of this table, one field per column. The class is
        ''' marked DebuggerStepThrough, so the debugger steps over bridator members instead of
        ''' entering them. To stop inside one, set a breakpoint there.
        ''' </summary>
        Private dcX802_DB7502024TCO As DataColumn
        Private dcX802_FLAG As DataColumn
        Private dcX802_Chiave As DataColumn
        Private dcX802_CodFis As DataColumn
        Private dcX802_SubIns As DataColumn
        Private dcX802_IniPer As DataColumn
        Private dcX802_FinPer As DataColumn
        Private dcX802_Simulazione As DataColumn
        Private dcX802_TipoDich As DataColumn
        Private dcX802_RipCodif As DataColumn
        Private dcX802_F1DesAt As DataColumn
        Private dcX802_F1Codif As DataColumn
        Private dcX802_TraStudi As DataColumn
        Private dcX802_CausaEsclStudi As DataColumn
        Private dcX802_VarAttF As DataColumn
        Private dcX802_CodCom As DataColumn
        Private dcX802_ComAt As DataColumn
        Private dcX802_ProAt As DataColumn
        Private dcX802_IndAt As DataColumn
        Private dcX802_CapAt As DataColumn
        Private dcX802_BarArt As DataColumn
        Private dcX802_RitPrecC1 As DataColumn
        Private dcX802_RitProvC1 As DataColumn
        Private dcX802_RitAttC1 As DataColumn
        Private dcX802_RitBonifici As DataColumn
        Private dcX802_AV_CreFondC1 As DataColumn
        Private dcX802_AV_CreAltriC1 As DataColumn
        Private dcX802_F4F5 As DataColumn
        Private dcX802_RedDetAltro As DataColumn
        Private dcX802_CorrIVA As DataColumn
        Private dcX802_SpeImmobili As DataColumn
        Private dcX802_RicAltro As DataColumn
        Private dcX802_Rim92_92b_93_94 As DataColumn
        Private dcX802_AltriInt As DataColumn
        Private dcX802_TotOnPas As DataColumn
        Private dcX802_TotRicComp As DataColumn
        Private dcX802_TotRicNoTas As DataColumn
        Private dcX802_ImpIndedTOT As DataColumn
        Private dcX802_OneriAltro As DataColumn
        Private dcX802_OneriInded As DataColumn
        Private dcX802_SpeseArt164 As DataColumn
        Private dcX802_AltreMinusv As DataColumn
        Private dcX802_MinusvNeg As DataColumn
        Private dcX802_MinusvEsenti As DataColumn
        Private dcX802_AmmNoDedBeniMat As DataColumn
        Private dcX802_BeniInf516Euro As DataColumn
        Private dcX802_AmmNoDedBeniNoMat As DataColumn
        Private dcX802_AmmNoDed104 As DataColumn
        Private dcX802_AltriAmmoInded As DataColumn
        Private dcX802_CostiInd As DataColumn
        Private dcX802_AltreSpese As DataColumn
        Private dcX802_AltreSpSost As DataColumn
        Private dcX802_SpeRappInded As DataColumn
        Private dcX802_SpeRappDed100 As DataColumn
        Private dcX802_SpeDedParziale As DataColumn
        Private dcX802_Filler01 As DataColumn
        Private dcX802_SpeAlb As DataColumn
        Private dcX802_Art105_c1 As DataColumn
        Private dcX802_AltriAccSval As DataColumn
        Private dcX802_SpEccQuotaDed As DataColumn
        Private dcX802_DiffCambiAum As DataColumn
        Private dcX802_P_Rimanenza As DataColumn
        Private dcX802_P_Opere As DataColumn
        Private dcX802_P_SedeMan As DataColumn
        Private dcX802_VarDivAum As DataColumn
        Private dcX802_QuoLeaseBk_03 As DataColumn
        Private dcX802_QuoPlusvCess As DataColumn
        Private dcX802_AltriEsPrec As DataColumn
        Private dcX802_SpeTrasfContab As DataColumn
        Private dcX802_VarAumVal01 As DataColumn
        Private dcX802_VarAumVal03 As DataColumn
        Private dcX802_VarAumVal04 As DataColumn
        Private dcX802_VarAumVal05 As DataColumn
        Private dcX802_VarAumVal06 As DataColumn
        Private dcX802_VarAumVal07 As DataColumn
        Private dcX802_VarAumVal08 As DataColumn
        Private dcX802_VarAumVal10 As DataColumn
        Private dcX802_VarAumVal11 As DataColumn
        Private dcX802_VarAumVal13 As DataColumn
        Private dcX802_VarAumVal14 As DataColumn
        Private dcX802_VarAumVal15 As DataColumn
        Private dcX802_VarAumVal16 As DataColumn
        Private dcX802_VarAumVal17 As DataColumn
        Private dcX802_VarAumVal18 As DataColumn
        Private dcX802_VarAumVal24 As DataColumn
        Private dcX802_VarAumVal25 As DataColumn
        Private dcX802_VarAumVal29 As DataColumn
        Private dcX802_VarAumVal30 As DataColumn
        Private dcX802_VarAumVal31 As DataColumn
        Private dcX802_VarAumVal32 As DataColumn
        Private dcX802_VarAumVal33 As DataColumn
        Private dcX802_VarAumVal34 As DataColumn
        Private dcX802_VarAumVal35 As DataColumn
        Private dcX802_TraVal39 As DataColumn
        Private dcX802_VarAumVal39 As DataColumn
        Private dcX802_VarAumVal42 As DataColumn
        Private dcX802_VarAumVal43 As DataColumn
        Private dcX802_VarAumVal44 As DataColumn
        Private dcX802_Filler02 As DataColumn
        Private dcX802_VarAumVal56 As DataColumn
        Private dcX802_VarAumVal57 As DataColumn
        Private dcX802_VarAumVal58 As DataColumn
        Private dcX802_VarAumVal59 As DataColumn
        Private dcX802_UtiPar As DataColumn
        Private dcX802_ProvImmNoStrum As DataColumn
        Private dcX802_Util95c6 As DataColumn
        Private dcX802_AltreSpeseDim As DataColumn
        Private dcX802_ProvNoCompAltro As DataColumn
        Private dcX802_DiffCambiDim As DataColumn
        Private dcX802_PlusvPartEs_DivSucc As DataColumn
        Private dcX802_PlusvPartEs_BlackLis As DataColumn
        Private dcX802_DivIncassati As DataColumn
        Private dcX802_DivEsclusi_DivSucc As DataColumn
        Private dcX802_DivInc_BlackList As DataColumn
        Private dcX802_DivEscl_BlackList As DataColumn
        Private dcX802_BonusCapEsente As DataColumn
        Private dcX802_PatentBox_c2 As DataColumn
        Private dcX802_Filler03 As DataColumn
        Private dcX802_Filler04 As DataColumn
        Private dcX802_EsNaviPescaC5 As DataColumn
        Private dcX802_RimanenzaSC_SP As DataColumn
        Private dcX802_CompNegSC_SP As DataColumn
        Private dcX802_RimanOp_SP_ENC As DataColumn
        Private dcX802_C08C1093 As DataColumn
        Private dcX802_C08C1094 As DataColumn
        Private dcX802_RicAgriturismo_SP As DataColumn
        Private dcX802_BILANCI_Ric85 As DataColumn
        Private dcX802_ImuVersata As DataColumn
        Private dcX802_DedForfAut As DataColumn
        Private dcX802_DedAutoRegione As DataColumn
        Private dcX802_VarDivSucc99 As DataColumn
        Private dcX802_ImpIndirEsPrec As DataColumn
        Private dcX802_CostiEsPrec As DataColumn
        Private dcX802_QuoLeaseBk_04 As DataColumn
        Private dcX802_VarDimVal01 As DataColumn
        Private dcX802_VarDimVal02 As DataColumn
        Private dcX802_VarDimVal03 As DataColumn
        Private dcX802_VarDimVal04 As DataColumn
        Private dcX802_VarDimVal05 As DataColumn
        Private dcX802_VarDimVal12 As DataColumn
        Private dcX802_VarDimVal14 As DataColumn
        Private dcX802_VarDimVal15 As DataColumn
        Private dcX802_VarDimVal16 As DataColumn
        Private dcX802_VarDimVal17 As DataColumn
        Private dcX802_Filler05 As DataColumn
        Private dcX802_VarDimVal24 As DataColumn
        Private dcX802_VarDimVal30 As DataColumn
        Private dcX802_VarDimVal31 As DataColumn
        Private dcX802_VarDimVal32 As DataColumn
        Private dcX802_VarDimVal33 As DataColumn
        Private dcX802_VarDimVal34 As DataColumn
        Private dcX802_VarDimVal40 As DataColumn
        Private dcX802_VarDimVal42 As DataColumn
        Private dcX802_VarDimVal50 As DataColumn
        Private dcX802_Filler06 As DataColumn
        Private dcX802_VarDimVal52 As DataColumn
        Private dcX802_VarDimVal55 As DataColumn
        Private dcX802_VarDimVal56 As DataColumn
        Private dcX802_VarDimVal57 As DataColumn
        Private dcX802_VarDimVal58 As DataColumn
        Private dcX802_VarDimVal59 As DataColumn
        Private dcX802_VarDimVal60 As DataColumn
        Private dcX802_VarDimVal61 As DataColumn
        Private dcX802_VarDimVal62 As DataColumn
        Private dcX802_VarDimVal63 As DataColumn
        Private dcX802_VarDimVal64 As DataColumn
        Private dcX802_Filler24 As DataColumn
        Private dcX802_Filler26 As DataColumn
        Private dcX802_Filler07 As DataColumn
        Private dcX802_Filler08 As DataColumn
        Private dcX802_Filler09 As DataColumn
        Private dcX802_ReddPart_TOT As DataColumn
        Private dcX802_PerdPart_TOT As DataColumn
        Private dcX802_ProvEse_c1 As DataColumn
        Private dcX802_S24_c1Num As DataColumn
        Private dcX802_S24_c2Imp As DataColumn
        Private dcX802_S24_c3Num As DataColumn
        Private dcX802_S24_c4Imp As DataColumn
        Private dcX802_S25_c1Num As DataColumn
        Private dcX802_S25_c2Imp As DataColumn
        Private dcX802_S25_c3Num As DataColumn
        Private dcX802_S25_c4Imp As DataColumn
        Private dcX802_SpNewCostEsPrec As DataColumn
        Private dcX802_SpNewCostEsCorr As DataColumn
        Private dcX802_S42_c4PossDoc As DataColumn
        Private dcX802_S42_c5CompPos As DataColumn
        Private dcX802_S42_c6CompNeg As DataColumn
        Private dcX802_RipSvalEsPrec As DataColumn
        Private dcX802_CR_AmmCompC1 As DataColumn
        Private dcX802_CR_SvalC1 As DataColumn
        Private dcX802_CR_RivCreC1 As DataColumn
        Private dcX802_CR_RisFinC1 As DataColumn
        Private dcX802_CR_ValoreC1 As DataColumn
        Private dcX802_CR_AmmCompC2 As DataColumn
        Private dcX802_CR_SvalC2 As DataColumn
        Private dcX802_CR_RisFinC2 As DataColumn
        Private dcX802_CR_ValoreC2 As DataColumn
        Private dcX802_PerditaCrediti_Bil As DataColumn
        Private dcX802_UtilFondo_Bil As DataColumn
        Private dcX802_PerdNoRil_Bil As DataColumn
        Private dcX802_PerditaCrediti_Fis As DataColumn
        Private dcX802_PerdNoRil_Fis As DataColumn
        Private dcX802_S54_c1Immobili As DataColumn
        Private dcX802_S54_c2Immobili As DataColumn
        Private dcX802_S55_c1AttiImmat As DataColumn
        Private dcX802_S55_c2AttiImmat As DataColumn
        Private dcX802_S56_c1AltreAtt As DataColumn
        Private dcX802_S56_c2AltreAtt As DataColumn
        Private dcX802_S57_c1Partec As DataColumn
        Private dcX802_S57_c2Partec As DataColumn
        Private dcX802_S58_c1AltreAttFin As DataColumn
        Private dcX802_S58_c2AltreAttFin As DataColumn
        Private dcX802_S59_c1ImpDiff As DataColumn
        Private dcX802_S59_c2ImpDiff As DataColumn
        Private dcX802_S60_c1InvImm As DataColumn
        Private dcX802_S60_c2InvImm As DataColumn
        Private dcX802_S61_c1Rim As DataColumn
        Private dcX802_S61_c2Rim As DataColumn
        Private dcX802_S62_c1Crediti As DataColumn
        Private dcX802_S62_c2Crediti As DataColumn
        Private dcX802_S63_c1AttFin As DataColumn
        Private dcX802_S63_c2AttFin As DataColumn
        Private dcX802_S64_c1FondiLiq As DataColumn
        Private dcX802_S64_c2FondiLiq As DataColumn
        Private dcX802_S65_c1LavCorso As DataColumn
        Private dcX802_S65_c2LavCorso As DataColumn
        Private dcX802_S66_c1CapSociale As DataColumn
        Private dcX802_S66_c2CapSociale As DataColumn
        Private dcX802_S66_c3CapSociale As DataColumn
        Private dcX802_S66_c4CapSociale As DataColumn
        Private dcX802_S67_c1Riserve As DataColumn
        Private dcX802_S67_c2Riserve As DataColumn
        Private dcX802_S68_c1UtiliEsPrec As DataColumn
        Private dcX802_S68_c2UtiliEsPrec As DataColumn
        Private dcX802_S69_c1UtiliEs As DataColumn
        Private dcX802_S69_c2UtiliEs As DataColumn
        Private dcX802_S70_c1FinObblig As DataColumn
        Private dcX802_S70_c2FinObblig As DataColumn
        Private dcX802_S71_c1Banche As DataColumn
        Private dcX802_S71_c2Banche As DataColumn
        Private dcX802_S72_c1AltrePass As DataColumn
        Private dcX802_S72_c2AltrePass As DataColumn
        Private dcX802_S73_c1ImpDiff As DataColumn
        Private dcX802_S73_c2ImpDiff As DataColumn
        Private dcX802_S74_c1Fondi As DataColumn
        Private dcX802_S74_c2Fondi As DataColumn
        Private dcX802_S74_c3Fondi As DataColumn
        Private dcX802_S74_c4Fondi As DataColumn
        Private dcX802_S75_c1Debiti As DataColumn
        Private dcX802_S75_c2Debiti As DataColumn
        Private dcX802_S76_c1Finanz As DataColumn
        Private dcX802_S76_c2Finanz As DataColumn
        Private dcX802_S77_c1Anticipi As DataColumn
        Private dcX802_S77_c2Anticipi As DataColumn
        Private dcX802_S78_c1Passivita As DataColumn
        Private dcX802_S78_c2Passivita As DataColumn
        Private dcX802_S79Ricavi As DataColumn
        Private dcX802_S80AltriRic As DataColumn
        Private dcX802_S81VarRimanenze As DataColumn
        Private dcX802_S82MateriePrime As DataColumn
        Private dcX802_S83CostiDip As DataColumn
        Private dcX802_S84SvalAmm As DataColumn
        Private dcX802_S85AltriCosti As DataColumn
        Private dcX802_S86CostiTot As DataColumn
        Private dcX802_S88RicaviDest As DataColumn
        Private dcX802_S89CostiDest As DataColumn
        Private dcX802_S91AltriRicDest As DataColumn
        Private dcX802_S92CostiDistrib As DataColumn
        Private dcX802_S93CostiAmm As DataColumn
        Private dcX802_S94AltriCostiOp As DataColumn
        Private dcX802_S97ImmImmat As DataColumn
        Private dcX802_S98_c1FdoAmmort As DataColumn
        Private dcX802_S98_c2ImmMat As DataColumn
        Private dcX802_S99ImmFin As DataColumn
        Private dcX802_S100Rimanenze As DataColumn
        Private dcX802_S101CrClienti As DataColumn
        Private dcX802_S102AltriCred As DataColumn
        Private dcX802_S103AttFinNoImm As DataColumn
        Private dcX802_S104DispLiq As DataColumn
        Private dcX802_S105RatRiscAtt As DataColumn
        Private dcX802_S107PN As DataColumn
        Private dcX802_S108FdoRisc As DataColumn
        Private dcX802_S109TFR As DataColumn
        Private dcX802_S110DebEntro12 As DataColumn
        Private dcX802_S111DebOltre12 As DataColumn
        Private dcX802_S112DebFor As DataColumn
        Private dcX802_S113AltriDeb As DataColumn
        Private dcX802_S114RatRiscPass As DataColumn
        Private dcX802_S116Ric As DataColumn
        Private dcX802_S117_c1CostiDip As DataColumn
        Private dcX802_S117_c2Costi As DataColumn
        Private dcX802_S118_c2Minusv As DataColumn
        Private dcX802_S119_c2Minusv As DataColumn
        Private dcX802_S119_c4Minusv As DataColumn
        Private dcX802_S119_c5Dividendi As DataColumn
        Private dcX802_TraVariazione As DataColumn
        Private dcX802_S120VarCritVal As DataColumn
        Private dcX802_TotaleErog As DataColumn
        Private dcX802_ErogLibLettA As DataColumn
        Private dcX802_ErogLibLettB As DataColumn
        Private dcX802_ErogLibLettD As DataColumn
        Private dcX802_ErogLibLettG As DataColumn
        Private dcX802_ErogLibLettH As DataColumn
        Private dcX802_ErogLibLettO As DataColumn
        Private dcX802_ErogLibLettO_ter As DataColumn
        Private dcX802_ErogLibLettDed As DataColumn
        Private dcX802_Ricavi As DataColumn
        Private dcX802_RicaviLettF As DataColumn
        Private dcX802_AltriProvRic As DataColumn
        Private dcX802_IncrLavInt As DataColumn
        Private dcX802_AltriCompPosImp As DataColumn
        Private dcX802_Filler10 As DataColumn
        Private dcX802_Filler11 As DataColumn
        Private dcX802_EsIniOpere As DataColumn
        Private dcX802_Filler12 As DataColumn
        Private dcX802_RimFinOpere As DataColumn
        Private dcX802_RicAggioFisso As DataColumn
        Private dcX802_EsIniAggFisso As DataColumn
        Private dcX802_RimFinAggFisso As DataColumn
        Private dcX802_CostiAggFisso As DataColumn
        Private dcX802_BeniDistrAggio As DataColumn
        Private dcX802_EsIniMerci_Tot As DataColumn
        Private dcX802_RimFinMerci_Tot As DataColumn
        Private dcX802_CostiMatPrime As DataColumn
        Private dcX802_CostiProdServ As DataColumn
        Private dcX802_Filler13 As DataColumn
        Private dcX802_ContrAmmSoci As DataColumn
        Private dcX802_AltriCostiServ As DataColumn
        Private dcX802_LeasingBeniMob As DataColumn
        Private dcX802_GodBMobNoFin As DataColumn
        Private dcX802_CanoniB_Strum As DataColumn
        Private dcX802_Filler14 As DataColumn
        Private dcX802_AltriCostiGodBeni As DataColumn
        Private dcX802_AltreSpProfEst As DataColumn
        Private dcX802_Filler15 As DataColumn
        Private dcX802_AltreSpCoCoCo As DataColumn
        Private dcX802_AltreSpLavDip As DataColumn
        Private dcX802_AmmBeniStrum As DataColumn
        Private dcX802_SpBeni516Euro As DataColumn
        Private dcX802_AltreQuoteAmm As DataColumn
        Private dcX802_Accantonamenti As DataColumn
        Private dcX802_Filler16 As DataColumn
        Private dcX802_AssSoloLavoro As DataColumn
        Private dcX802_Trasferimenti As DataColumn
        Private dcX802_MinusvalenzeF23 As DataColumn
        Private dcX802_AccTFRFondi As DataColumn
        Private dcX802_ImpIndirEsCorr As DataColumn
        Private dcX802_ErogLibDaContab As DataColumn
        Private dcX802_CostiEsCorr As DataColumn
        Private dcX802_AltriCompNeg As DataColumn
        Private dcX802_Ind_RicAltro As DataColumn
        Private dcX802_Ind_RicRemTit As DataColumn
        Private dcX802_AltroGestFin As DataColumn
        Private dcX802_Filler17 As DataColumn
        Private dcX802_Filler18 As DataColumn
        Private dcX802_AltriIntOneriFin As DataColumn
        Private dcX802_Filler19 As DataColumn
        Private dcX802_BeniLocFin As DataColumn
        Private dcX802_AltriBeniStrum As DataColumn
        Private dcX802_EsenteIva As DataColumn
        Private dcX802_VolAff As DataColumn
        Private dcX802_F32_StudiB As DataColumn
        Private dcX802_AltreOp As DataColumn
        Private dcX802_Iva As DataColumn
        Private dcX802_SplitPayment As DataColumn
        Private dcX802_IvaDiCuiAnniPrec As DataColumn
        Private dcX802_IvaDiCuiAnnoCorr As DataColumn
        Private dcX802_IvaIntrattenimento As DataColumn
        Private dcX802_F35_StudiC As DataColumn
        Private dcX802_AltraIva As DataColumn
        Private dcX802_Filler20 As DataColumn
        Private dcX802_Filler21 As DataColumn
        Private dcX802_EsenteDoc As DataColumn
        Private dcX802_EsenteNaviInt As DataColumn
        Private dcX802_EsenteNaviIntPlus As DataColumn
        Private dcX802_RicEnoturismo_SP As DataColumn
        Private dcX802_VarDimVal79 As DataColumn
        Private dcX802_VarDimVal80 As DataColumn
        Private dcX802_RicVendPrest As DataColumn
        Private dcX802_AltriRicProv As DataColumn
        Private dcX802_VarDimVal75 As DataColumn
        Private dcX802_VarDimVal76 As DataColumn
        Private dcX802_VarDimVal81 As DataColumn
        Private dcX802_Filler22 As DataColumn
        Private dcX802_Filler23 As DataColumn
        Private dcX802_FlagCassa As DataColumn
        Private dcX802_CompPosZ901 As DataColumn
        Private dcX802_CompPosZ902 As DataColumn
        Private dcX802_CompPosZ903 As DataColumn
        Private dcX802_CompPosZ904 As DataColumn
        Private dcX802_VarAumVal67 As DataColumn
        Private dcX802_VarAumVal69 As DataColumn
        Private dcX802_VarDimVal86 As DataColumn
        Private dcX802_VarDimVal89 As DataColumn
        Private dcX802_VarAumVal41 As DataColumn
        Private dcX802_VarAumVal51 As DataColumn
        Private dcX802_VarAumVal70 As DataColumn
        Private dcX802_VarAumVal71 As DataColumn
        Private dcX802_VarDimVal51 As DataColumn
        Private dcX802_VarDimVal91 As DataColumn
        Private dcX802_VarDimVal92 As DataColumn
        Private dcX802_VarDimVal93 As DataColumn
        Private dcX802_VarDimVal94 As DataColumn
        Private dcX802_VarDimVal97 As DataColumn


        ''' <summary>
        ''' Friend, so only code in the same assembly can create this table. The base class
        ''' receives the fixed name X802RF as the table name, so any lookup of this table by
        ''' name must use exactly that string.
        ''' </summary>
        Friend Sub New()
            MyBase.New("X802RF")

            ' InitClass runs before the two assignments below. Any value it gives NomeDatabase
            ' or OrdineAggiornamento is therefore overwritten by them. Moving this call after
            ' them would let InitClass's values stand instead.
            Call InitClass()
            ' Both constructors set NomeDatabase and OrdineAggiornamento to the same values.
            ' Change them together so a table behaves the same whichever constructor built it.
            NomeDatabase = ""
            OrdineAggiornamento = 0
        End Sub
        ''' <summary>
        ''' Takes only the name of the given table. Bridator columns, rows and constraints are not
        ''' read, and InitClass is not called, so this constructor assigns none of the column
        ''' fields above. A Nothing table raises NullReferenceException when TableName is read,
        ''' before the base constructor is reached.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            ' Same values as the parameterless constructor sets after InitClass. Keep the two
            ' in step.
            NomeDatabase = ""
            OrdineAggiornamento = 0
        End Sub



    End Class
End Class
