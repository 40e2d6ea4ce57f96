#pragma warning disable 1591

namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class dsTmpTraPF : global::Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        [global::System.Diagnostics.DebuggerStepThroughAttribute()]
        public partial class X804RFDataTable : global::Bridator.Framework.Base.Serv_DefBase.DataTableBase, global::System.Collections.IEnumerable {
            
            private global::System.Data.DataColumn dcX804_DB7402025TCO;
            
            private global::System.Data.DataColumn dcX804_FLAG;
            
            private global::System.Data.DataColumn dcX804_Chiave;
            
            private global::System.Data.DataColumn dcX804_CodFis;
            
            private global::System.Data.DataColumn dcX804_SubIns;
            
            private global::System.Data.DataColumn dcX804_ImpDal;
            
            private global::System.Data.DataColumn dcX804_ImpAl;
            
            private global::System.Data.DataColumn dcX804_Simulazione;
            
            private global::System.Data.DataColumn dcX804_TipoDich;
            
            private global::System.Data.DataColumn dcX804_RipCodif;
            
            private global::System.Data.DataColumn dcX804_F1DesAt;
            
            private global::System.Data.DataColumn dcX804_F1Codif;
            
            private global::System.Data.DataColumn dcX804_TraStudi;
            
            private global::System.Data.DataColumn dcX804_CausaEsclStudi;
            
            private global::System.Data.DataColumn dcX804_VarAttF;
            
            private global::System.Data.DataColumn dcX804_CodCom;
            
            private global::System.Data.DataColumn dcX804_ComAt;
            
            private global::System.Data.DataColumn dcX804_IndAt;
            
            private global::System.Data.DataColumn dcX804_CapAt;
            
            private global::System.Data.DataColumn dcX804_ProAt;
            
            private global::System.Data.DataColumn dcX804_DatCessAtt;
            
            private global::System.Data.DataColumn dcX804_BarArt;
            
            private global::System.Data.DataColumn dcX804_RegForfSucc;
            
            private global::System.Data.DataColumn dcX804_AzCong;
            
            private global::System.Data.DataColumn dcX804_ImpFam;
            
            private global::System.Data.DataColumn dcX804_F4F5;
            
            private global::System.Data.DataColumn dcX804_SpeImmobili;
            
            private global::System.Data.DataColumn dcX804_RicAltro;
            
            private global::System.Data.DataColumn dcX804_Rim92_92b_93_94;
            
            private global::System.Data.DataColumn dcX804_AltriInt;
            
            private global::System.Data.DataColumn dcX804_TotOnPas;
            
            private global::System.Data.DataColumn dcX804_TotRicComp;
            
            private global::System.Data.DataColumn dcX804_TotRicNoTas;
            
            private global::System.Data.DataColumn dcX804_ImpIndedTOT;
            
            private global::System.Data.DataColumn dcX804_OneriAltro;
            
            private global::System.Data.DataColumn dcX804_OneriInded;
            
            private global::System.Data.DataColumn dcX804_SpeseArt164;
            
            private global::System.Data.DataColumn dcX804_MinusvNeg;
            
            private global::System.Data.DataColumn dcX804_AltreMinusv;
            
            private global::System.Data.DataColumn dcX804_MinusvEsenti;
            
            private global::System.Data.DataColumn dcX804_AmmNoDedBeniMat;
            
            private global::System.Data.DataColumn dcX804_BeniInf516Euro;
            
            private global::System.Data.DataColumn dcX804_AmmNoDedBeniNoMat;
            
            private global::System.Data.DataColumn dcX804_AmmNoDed104;
            
            private global::System.Data.DataColumn dcX804_AltriAmmoInded;
            
            private global::System.Data.DataColumn dcX804_CostiInd;
            
            private global::System.Data.DataColumn dcX804_AltreSpese;
            
            private global::System.Data.DataColumn dcX804_AltreSpSost;
            
            private global::System.Data.DataColumn dcX804_SpeRappInded;
            
            private global::System.Data.DataColumn dcX804_SpeRappDed100;
            
            private global::System.Data.DataColumn dcX804_SpeDedParziale;
            
            private global::System.Data.DataColumn dcX804_Filler01;
            
            private global::System.Data.DataColumn dcX804_SpeAlb;
            
            private global::System.Data.DataColumn dcX804_Art105_c1;
            
            private global::System.Data.DataColumn dcX804_AltriAccSval;
            
            private global::System.Data.DataColumn dcX804_SpEccQuotaDed;
            
            private global::System.Data.DataColumn dcX804_DiffCambiAum;
            
            private global::System.Data.DataColumn dcX804_CompPosDivAltri;
            
            private global::System.Data.DataColumn dcX804_VarDivAum;
            
            private global::System.Data.DataColumn dcX804_QuoLeaseBk_03;
            
            private global::System.Data.DataColumn dcX804_QuoPlusvCess;
            
            private global::System.Data.DataColumn dcX804_AltriEsPrec;
            
            private global::System.Data.DataColumn dcX804_SpeTrasfContab;
            
            private global::System.Data.DataColumn dcX804_VarAumVal01;
            
            private global::System.Data.DataColumn dcX804_VarAumVal03;
            
            private global::System.Data.DataColumn dcX804_VarAumVal04;
            
            private global::System.Data.DataColumn dcX804_VarAumVal05;
            
            private global::System.Data.DataColumn dcX804_VarAumVal06;
            
            private global::System.Data.DataColumn dcX804_VarAumVal07;
            
            private global::System.Data.DataColumn dcX804_VarAumVal10;
            
            private global::System.Data.DataColumn dcX804_VarAumVal13;
            
            private global::System.Data.DataColumn dcX804_VarAumVal15;
            
            private global::System.Data.DataColumn dcX804_VarAumVal17;
            
            private global::System.Data.DataColumn dcX804_VarAumVal18;
            
            private global::System.Data.DataColumn dcX804_VarAumVal29;
            
            private global::System.Data.DataColumn dcX804_VarAumVal30;
            
            private global::System.Data.DataColumn dcX804_VarAumVal33;
            
            private global::System.Data.DataColumn dcX804_VarAumVal34;
            
            private global::System.Data.DataColumn dcX804_VarAumVal35;
            
            private global::System.Data.DataColumn dcX804_TraVal39;
            
            private global::System.Data.DataColumn dcX804_VarAumVal39;
            
            private global::System.Data.DataColumn dcX804_VarAumVal43;
            
            private global::System.Data.DataColumn dcX804_VarAumVal44;
            
            private global::System.Data.DataColumn dcX804_VarAumVal47;
            
            private global::System.Data.DataColumn dcX804_VarAumVal53;
            
            private global::System.Data.DataColumn dcX804_VarAumVal54;
            
            private global::System.Data.DataColumn dcX804_VarAumVal56;
            
            private global::System.Data.DataColumn dcX804_VarAumVal57;
            
            private global::System.Data.DataColumn dcX804_VarAumVal58;
            
            private global::System.Data.DataColumn dcX804_VarAumVal59;
            
            private global::System.Data.DataColumn dcX804_UtiPar;
            
            private global::System.Data.DataColumn dcX804_UtiTraspUnico;
            
            private global::System.Data.DataColumn dcX804_ProvImmNoStrum;
            
            private global::System.Data.DataColumn dcX804_Util95c6;
            
            private global::System.Data.DataColumn dcX804_AltreSpeseDim;
            
            private global::System.Data.DataColumn dcX804_ProvNoCompAltro;
            
            private global::System.Data.DataColumn dcX804_DiffCambiDim;
            
            private global::System.Data.DataColumn dcX804_PlusvPartEs_DivSucc;
            
            private global::System.Data.DataColumn dcX804_PlusvPartEs_BlackLis;
            
            private global::System.Data.DataColumn dcX804_DivIncassati;
            
            private global::System.Data.DataColumn dcX804_DivEsclusi_DivSucc;
            
            private global::System.Data.DataColumn dcX804_DivInc_BlackList;
            
            private global::System.Data.DataColumn dcX804_DivEscl_BlackList;
            
            private global::System.Data.DataColumn dcX804_BonusCapEsente;
            
            private global::System.Data.DataColumn dcX804_PatentBox_c2;
            
            private global::System.Data.DataColumn dcX804_EsNaviPescaC5;
            
            private global::System.Data.DataColumn dcX804_C10AltriCompNeg_PF;
            
            private global::System.Data.DataColumn dcX804_BILANCI_Ric85;
            
            private global::System.Data.DataColumn dcX804_Filler18;
            
            private global::System.Data.DataColumn dcX804_DedForfAut;
            
            private global::System.Data.DataColumn dcX804_DedAutoRegione;
            
            private global::System.Data.DataColumn dcX804_VarDivSucc99;
            
            private global::System.Data.DataColumn dcX804_CreImp99;
            
            private global::System.Data.DataColumn dcX804_ImpIndirEsPrec;
            
            private global::System.Data.DataColumn dcX804_CostiEsPrec;
            
            private global::System.Data.DataColumn dcX804_QuoLeaseBk_04;
            
            private global::System.Data.DataColumn dcX804_VarDimVal01;
            
            private global::System.Data.DataColumn dcX804_VarDimVal03;
            
            private global::System.Data.DataColumn dcX804_VarDimVal04;
            
            private global::System.Data.DataColumn dcX804_VarDimVal05;
            
            private global::System.Data.DataColumn dcX804_VarDimVal14;
            
            private global::System.Data.DataColumn dcX804_VarDimVal15;
            
            private global::System.Data.DataColumn dcX804_VarDimVal24;
            
            private global::System.Data.DataColumn dcX804_VarDimVal25;
            
            private global::System.Data.DataColumn dcX804_VarDimVal31;
            
            private global::System.Data.DataColumn dcX804_VarDimVal32;
            
            private global::System.Data.DataColumn dcX804_VarDimVal34;
            
            private global::System.Data.DataColumn dcX804_VarDimVal40;
            
            private global::System.Data.DataColumn dcX804_VarDimVal47;
            
            private global::System.Data.DataColumn dcX804_VarDimVal50;
            
            private global::System.Data.DataColumn dcX804_VarDimVal53;
            
            private global::System.Data.DataColumn dcX804_Filler12;
            
            private global::System.Data.DataColumn dcX804_VarDimVal55;
            
            private global::System.Data.DataColumn dcX804_VarDimVal56;
            
            private global::System.Data.DataColumn dcX804_VarDimVal57;
            
            private global::System.Data.DataColumn dcX804_VarDimVal58;
            
            private global::System.Data.DataColumn dcX804_VarDimVal59;
            
            private global::System.Data.DataColumn dcX804_VarDimVal60;
            
            private global::System.Data.DataColumn dcX804_VarDimVal61;
            
            private global::System.Data.DataColumn dcX804_VarDimVal62;
            
            private global::System.Data.DataColumn dcX804_VarDimVal63;
            
            private global::System.Data.DataColumn dcX804_Filler13;
            
            private global::System.Data.DataColumn dcX804_VarDimVal67;
            
            private global::System.Data.DataColumn dcX804_VarDimVal68;
            
            private global::System.Data.DataColumn dcX804_VarDimVal69;
            
            private global::System.Data.DataColumn dcX804_ReddPart_c1;
            
            private global::System.Data.DataColumn dcX804_PerdPart_c1;
            
            private global::System.Data.DataColumn dcX804_ProvEse_c1;
            
            private global::System.Data.DataColumn dcX804_AV_CreFondC1;
            
            private global::System.Data.DataColumn dcX804_AV_CreEsteroC1;
            
            private global::System.Data.DataColumn dcX804_AV_CreAltriC1;
            
            private global::System.Data.DataColumn dcX804_F52c5Man;
            
            private global::System.Data.DataColumn dcX804_AV_RitC1;
            
            private global::System.Data.DataColumn dcX804_AV_EccTrasC1;
            
            private global::System.Data.DataColumn dcX804_AV_AccTrasC1;
            
            private global::System.Data.DataColumn dcX804_AV_ImpEstereC1;
            
            private global::System.Data.DataColumn dcX804_S25_c1Num;
            
            private global::System.Data.DataColumn dcX804_S25_c2Imp;
            
            private global::System.Data.DataColumn dcX804_S25_c3Num;
            
            private global::System.Data.DataColumn dcX804_S25_c4Imp;
            
            private global::System.Data.DataColumn dcX804_S26_c1Num;
            
            private global::System.Data.DataColumn dcX804_S26_c2Imp;
            
            private global::System.Data.DataColumn dcX804_S26_c3Num;
            
            private global::System.Data.DataColumn dcX804_S26_c4Imp;
            
            private global::System.Data.DataColumn dcX804_SpNewCostEsPrec;
            
            private global::System.Data.DataColumn dcX804_SpNewCostEsCorr;
            
            private global::System.Data.DataColumn dcX804_S32PossessoDoc;
            
            private global::System.Data.DataColumn dcX804_S32CompPositivi;
            
            private global::System.Data.DataColumn dcX804_S32CompNegativi;
            
            private global::System.Data.DataColumn dcX804_S40TotRit;
            
            private global::System.Data.DataColumn dcX804_RipSvalEsPrec;
            
            private global::System.Data.DataColumn dcX804_CR_AmmCompC1;
            
            private global::System.Data.DataColumn dcX804_CR_SvalC1;
            
            private global::System.Data.DataColumn dcX804_CR_RivCreC1;
            
            private global::System.Data.DataColumn dcX804_CR_RisFinC1;
            
            private global::System.Data.DataColumn dcX804_CR_ValoreC1;
            
            private global::System.Data.DataColumn dcX804_CR_AmmCompC2;
            
            private global::System.Data.DataColumn dcX804_CR_ValoreC2;
            
            private global::System.Data.DataColumn dcX804_PerditaCrediti_Bil;
            
            private global::System.Data.DataColumn dcX804_UtilFondo_Bil;
            
            private global::System.Data.DataColumn dcX804_PerdNoRil_Bil;
            
            private global::System.Data.DataColumn dcX804_PerditaCrediti_Fis;
            
            private global::System.Data.DataColumn dcX804_PerdNoRil_Fis;
            
            private global::System.Data.DataColumn dcX804_S97ImmImmat;
            
            private global::System.Data.DataColumn dcX804_S98_c1FdoAmmort;
            
            private global::System.Data.DataColumn dcX804_S98_c2ImmMat;
            
            private global::System.Data.DataColumn dcX804_S99ImmFin;
            
            private global::System.Data.DataColumn dcX804_S100Rimanenze;
            
            private global::System.Data.DataColumn dcX804_S101CrClienti;
            
            private global::System.Data.DataColumn dcX804_S102AltriCred;
            
            private global::System.Data.DataColumn dcX804_S103AttFinNoImm;
            
            private global::System.Data.DataColumn dcX804_S104DispLiq;
            
            private global::System.Data.DataColumn dcX804_S105RatRiscAtt;
            
            private global::System.Data.DataColumn dcX804_RipSalIni;
            
            private global::System.Data.DataColumn dcX804_S107_c1PNIniz;
            
            private global::System.Data.DataColumn dcX804_PNDaContab;
            
            private global::System.Data.DataColumn dcX804_S108FdoRisc;
            
            private global::System.Data.DataColumn dcX804_S109TFR;
            
            private global::System.Data.DataColumn dcX804_S110DebEntro12;
            
            private global::System.Data.DataColumn dcX804_S111DebOltre12;
            
            private global::System.Data.DataColumn dcX804_S112DebFor;
            
            private global::System.Data.DataColumn dcX804_S113AltriDeb;
            
            private global::System.Data.DataColumn dcX804_S114RatRiscPass;
            
            private global::System.Data.DataColumn dcX804_S116Ric;
            
            private global::System.Data.DataColumn dcX804_S117_c1CostiDip;
            
            private global::System.Data.DataColumn dcX804_S117_c2Costi;
            
            private global::System.Data.DataColumn dcX804_S118_c2Minusv;
            
            private global::System.Data.DataColumn dcX804_S119_c2Minusv;
            
            private global::System.Data.DataColumn dcX804_S119_c4Minusv;
            
            private global::System.Data.DataColumn dcX804_S119_c5Divid;
            
            private global::System.Data.DataColumn dcX804_TraVariazione;
            
            private global::System.Data.DataColumn dcX804_S120VarCritVal;
            
            private global::System.Data.DataColumn dcX804_TotaleErog;
            
            private global::System.Data.DataColumn dcX804_ErogLibLettA;
            
            private global::System.Data.DataColumn dcX804_ErogLibLettB;
            
            private global::System.Data.DataColumn dcX804_ErogLibLettD;
            
            private global::System.Data.DataColumn dcX804_ErogLibLettG;
            
            private global::System.Data.DataColumn dcX804_ErogLibLettH;
            
            private global::System.Data.DataColumn dcX804_ErogLibLettO;
            
            private global::System.Data.DataColumn dcX804_ErogLibLettO_ter;
            
            private global::System.Data.DataColumn dcX804_ErogLibLettDed;
            
            private global::System.Data.DataColumn dcX804_Ricavi;
            
            private global::System.Data.DataColumn dcX804_RicaviLettF;
            
            private global::System.Data.DataColumn dcX804_AltriProvRic;
            
            private global::System.Data.DataColumn dcX804_IncrLavInt;
            
            private global::System.Data.DataColumn dcX804_AltriCompPosImp;
            
            private global::System.Data.DataColumn dcX804_Filler02;
            
            private global::System.Data.DataColumn dcX804_Filler03;
            
            private global::System.Data.DataColumn dcX804_EsIniOpere;
            
            private global::System.Data.DataColumn dcX804_Filler04;
            
            private global::System.Data.DataColumn dcX804_RimFinOpere;
            
            private global::System.Data.DataColumn dcX804_RicAggioFisso;
            
            private global::System.Data.DataColumn dcX804_EsIniAggFisso;
            
            private global::System.Data.DataColumn dcX804_RimFinAggFisso;
            
            private global::System.Data.DataColumn dcX804_CostiAggFisso;
            
            private global::System.Data.DataColumn dcX804_BeniDistrAggio;
            
            private global::System.Data.DataColumn dcX804_EsIniMerci_Tot;
            
            private global::System.Data.DataColumn dcX804_EsIniMerci_Min;
            
            private global::System.Data.DataColumn dcX804_RimFinMerci_Tot;
            
            private global::System.Data.DataColumn dcX804_RimFinMerci_Min;
            
            private global::System.Data.DataColumn dcX804_CostiMatPrime;
            
            private global::System.Data.DataColumn dcX804_CostiProdServ;
            
            private global::System.Data.DataColumn dcX804_Filler05;
            
            private global::System.Data.DataColumn dcX804_AltriCostiServ;
            
            private global::System.Data.DataColumn dcX804_LeasingBeniMob;
            
            private global::System.Data.DataColumn dcX804_GodBMobNoFin;
            
            private global::System.Data.DataColumn dcX804_CanoniB_Strum;
            
            private global::System.Data.DataColumn dcX804_Filler06;
            
            private global::System.Data.DataColumn dcX804_AltriCostiGodBeni;
            
            private global::System.Data.DataColumn dcX804_AltreSpProfEst;
            
            private global::System.Data.DataColumn dcX804_Filler07;
            
            private global::System.Data.DataColumn dcX804_AltreSpCoCoCo;
            
            private global::System.Data.DataColumn dcX804_AltreSpLavDip;
            
            private global::System.Data.DataColumn dcX804_AmmBeniStrum;
            
            private global::System.Data.DataColumn dcX804_SpBeni516Euro;
            
            private global::System.Data.DataColumn dcX804_AltreQuoteAmm;
            
            private global::System.Data.DataColumn dcX804_Accantonamenti;
            
            private global::System.Data.DataColumn dcX804_Filler08;
            
            private global::System.Data.DataColumn dcX804_AssSoloLavoro;
            
            private global::System.Data.DataColumn dcX804_Trasferimenti;
            
            private global::System.Data.DataColumn dcX804_MinusvalenzeF23;
            
            private global::System.Data.DataColumn dcX804_AccTFRFondi;
            
            private global::System.Data.DataColumn dcX804_ImpIndirEsCorr;
            
            private global::System.Data.DataColumn dcX804_ErogLibDaContab;
            
            private global::System.Data.DataColumn dcX804_CostiEsCorr;
            
            private global::System.Data.DataColumn dcX804_AltriCompNeg;
            
            private global::System.Data.DataColumn dcX804_AltroGestFin;
            
            private global::System.Data.DataColumn dcX804_AltriIntOneriFin;
            
            private global::System.Data.DataColumn dcX804_Filler09;
            
            private global::System.Data.DataColumn dcX804_BeniLocFin;
            
            private global::System.Data.DataColumn dcX804_AltriBeniStrum;
            
            private global::System.Data.DataColumn dcX804_EsenteIva;
            
            private global::System.Data.DataColumn dcX804_VolAff;
            
            private global::System.Data.DataColumn dcX804_F32_StudiB;
            
            private global::System.Data.DataColumn dcX804_AltreOp;
            
            private global::System.Data.DataColumn dcX804_Iva;
            
            private global::System.Data.DataColumn dcX804_SplitPayment;
            
            private global::System.Data.DataColumn dcX804_IvaDiCuiAnniPrec;
            
            private global::System.Data.DataColumn dcX804_IvaDiCuiAnnoCorr;
            
            private global::System.Data.DataColumn dcX804_IvaIntrattenimento;
            
            private global::System.Data.DataColumn dcX804_F35_StudiC;
            
            private global::System.Data.DataColumn dcX804_AltraIva;
            
            private global::System.Data.DataColumn dcX804_VarAumVal41;
            
            private global::System.Data.DataColumn dcX804_VarAumVal62;
            
            private global::System.Data.DataColumn dcX804_VarAumVal63;
            
            private global::System.Data.DataColumn dcX804_VarAumVal66;
            
            private global::System.Data.DataColumn dcX804_Documentazione;
            
            private global::System.Data.DataColumn dcX804_NaviRegistroInt;
            
            private global::System.Data.DataColumn dcX804_VarDimVal21;
            
            private global::System.Data.DataColumn dcX804_VarDimVal71;
            
            private global::System.Data.DataColumn dcX804_VarDimVal75;
            
            private global::System.Data.DataColumn dcX804_VarDimVal76;
            
            private global::System.Data.DataColumn dcX804_VarDimVal77;
            
            private global::System.Data.DataColumn dcX804_VarDimVal79;
            
            private global::System.Data.DataColumn dcX804_VarDimVal80;
            
            private global::System.Data.DataColumn dcX804_RicVendPrest;
            
            private global::System.Data.DataColumn dcX804_AltriRicProv;
            
            private global::System.Data.DataColumn dcX804_VarAumVal68;
            
            private global::System.Data.DataColumn dcX804_FlagCassa;
            
            private global::System.Data.DataColumn dcX804_CompPosZ901;
            
            private global::System.Data.DataColumn dcX804_CompPosZ902;
            
            private global::System.Data.DataColumn dcX804_CompPosZ903;
            
            private global::System.Data.DataColumn dcX804_CompPosZ904;
            
            private global::System.Data.DataColumn dcX804_Filler21;
            
            private global::System.Data.DataColumn dcX804_Filler17;
            
            private global::System.Data.DataColumn dcX804_Filler10;
            
            private global::System.Data.DataColumn dcX804_Filler11;
            
            private global::System.Data.DataColumn dcX804_VarDimVal85;
            
            private global::System.Data.DataColumn dcX804_VarAumVal67;
            
            private global::System.Data.DataColumn dcX804_VarAumVal69;
            
            private global::System.Data.DataColumn dcX804_VarDimVal29;
            
            private global::System.Data.DataColumn dcX804_VarDimVal86;
            
            private global::System.Data.DataColumn dcX804_VarDimVal89;
            
            private global::System.Data.DataColumn dcX804_PlusvDedCessAz;
            
            private global::System.Data.DataColumn dcX804_Filler14;
            
            private global::System.Data.DataColumn dcX804_Filler15;
            
            private global::System.Data.DataColumn dcX804_Filler16;
            
            private global::System.Data.DataColumn dcX804_Filler19;
            
            private global::System.Data.DataColumn dcX804_VarAumVal70;
            
            private global::System.Data.DataColumn dcX804_VarAumVal71;
            
            private global::System.Data.DataColumn dcX804_Filler20;
            
            private global::System.Data.DataColumn dcX804_IMU_IMI_ILIA_Ded;
            
            private global::System.Data.DataColumn dcX804_NaviCrociera;
            
            private global::System.Data.DataColumn dcX804_AttTrasfTerrStato;
            
            private global::System.Data.DataColumn dcX804_VarDimVal66;
            
            private global::System.Data.DataColumn dcX804_VarDimVal82;
            
            private global::System.Data.DataColumn dcX804_VarDimVal83;
            
            private global::System.Data.DataColumn dcX804_VarDimVal91;
            
            private global::System.Data.DataColumn dcX804_VarDimVal92;
            
            private global::System.Data.DataColumn dcX804_VarDimVal93;
            
            private global::System.Data.DataColumn dcX804_VarDimVal94;
            
            private global::System.Data.DataColumn dcX804_VarDimVal98;
            
            internal X804RFDataTable() : 
                    base("X804RF") {
                this.InitClass();
                this.NomeDatabase = "";
                this.OrdineAggiornamento = ((int)(0));

            }

            internal X804RFDataTable(global::System.Data.DataTable table) : 
                    base(table.TableName) {
                this.NomeDatabase = "";
                this.OrdineAggiornamento = ((int)(0));

            }
        }
    }
}

#pragma warning restore 1591
