namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    public partial class dsTmpTraPF : Bridator.Framework.Base.Serv_DefBase.DataSetBase {

        public partial class X803RGDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, System.Collections.IEnumerable {

            public System.Data.DataColumn X803_DB7402025TCOColumn {
                get {
                    return this.dcX803_DB7402025TCO;
                }
            }

            public System.Data.DataColumn X803_FLAGColumn {
                get {
                    return this.dcX803_FLAG;
                }
            }

            public System.Data.DataColumn X803_ChiaveColumn {
                get {
                    return this.dcX803_Chiave;
                }
            }

            public System.Data.DataColumn X803_CodFisColumn {
                get {
                    return this.dcX803_CodFis;
                }
            }

            public System.Data.DataColumn X803_SubInsColumn {
                get {
                    return this.dcX803_SubIns;
                }
            }

            public System.Data.DataColumn X803_ImpDalColumn {
                get {
                    return this.dcX803_ImpDal;
                }
            }

            public System.Data.DataColumn X803_ImpAlColumn {
                get {
                    return this.dcX803_ImpAl;
                }
            }

            public System.Data.DataColumn X803_SimulazioneColumn {
                get {
                    return this.dcX803_Simulazione;
                }
            }

            public System.Data.DataColumn X803_TipoDichColumn {
                get {
                    return this.dcX803_TipoDich;
                }
            }

            public System.Data.DataColumn X803_RipCodifColumn {
                get {
                    return this.dcX803_RipCodif;
                }
            }

            public System.Data.DataColumn X803_G1DesAtColumn {
                get {
                    return this.dcX803_G1DesAt;
                }
            }

            public System.Data.DataColumn X803_G1CodifColumn {
                get {
                    return this.dcX803_G1Codif;
                }
            }

            public System.Data.DataColumn X803_TraStudiColumn {
                get {
                    return this.dcX803_TraStudi;
                }
            }

            public System.Data.DataColumn X803_CausaEsclStudiColumn {
                get {
                    return this.dcX803_CausaEsclStudi;
                }
            }

            public System.Data.DataColumn X803_VarAttGColumn {
                get {
                    return this.dcX803_VarAttG;
                }
            }

            public System.Data.DataColumn X803_CodComColumn {
                get {
                    return this.dcX803_CodCom;
                }
            }

            public System.Data.DataColumn X803_ComAtColumn {
                get {
                    return this.dcX803_ComAt;
                }
            }

            public System.Data.DataColumn X803_IndAtColumn {
                get {
                    return this.dcX803_IndAt;
                }
            }

            public System.Data.DataColumn X803_CapAtColumn {
                get {
                    return this.dcX803_CapAt;
                }
            }

            public System.Data.DataColumn X803_ProAtColumn {
                get {
                    return this.dcX803_ProAt;
                }
            }

            public System.Data.DataColumn X803_DatCessAttColumn {
                get {
                    return this.dcX803_DatCessAtt;
                }
            }

            public System.Data.DataColumn X803_BarArtColumn {
                get {
                    return this.dcX803_BarArt;
                }
            }

            public System.Data.DataColumn X803_RegForfSuccColumn {
                get {
                    return this.dcX803_RegForfSucc;
                }
            }

            public System.Data.DataColumn X803_AzCongColumn {
                get {
                    return this.dcX803_AzCong;
                }
            }

            public System.Data.DataColumn X803_ImpFamColumn {
                get {
                    return this.dcX803_ImpFam;
                }
            }

            public System.Data.DataColumn X803_RicArt85_DedForfColumn {
                get {
                    return this.dcX803_RicArt85_DedForf;
                }
            }

            public System.Data.DataColumn X803_RicArt85_FlagDedColumn {
                get {
                    return this.dcX803_RicArt85_FlagDed;
                }
            }

            public System.Data.DataColumn X803_RicaviAggioColumn {
                get {
                    return this.dcX803_RicaviAggio;
                }
            }

            public System.Data.DataColumn X803_RicArt85_c2Column {
                get {
                    return this.dcX803_RicArt85_c2;
                }
            }

            public System.Data.DataColumn X803_RicArt85_c1Column {
                get {
                    return this.dcX803_RicArt85_c1;
                }
            }

            public System.Data.DataColumn X803_AltriRicaviColumn {
                get {
                    return this.dcX803_AltriRicavi;
                }
            }

            public System.Data.DataColumn X803_PlusvCessPartecipColumn {
                get {
                    return this.dcX803_PlusvCessPartecip;
                }
            }

            public System.Data.DataColumn X803_AltriRicArt85c1Column {
                get {
                    return this.dcX803_AltriRicArt85c1;
                }
            }

            public System.Data.DataColumn X803_RicAltroColumn {
                get {
                    return this.dcX803_RicAltro;
                }
            }

            public System.Data.DataColumn X803_PlusvRamoAz_c1Column {
                get {
                    return this.dcX803_PlusvRamoAz_c1;
                }
            }

            public System.Data.DataColumn X803_IncrLavInterniColumn {
                get {
                    return this.dcX803_IncrLavInterni;
                }
            }

            public System.Data.DataColumn X803_UtPerdLeaseBackColumn {
                get {
                    return this.dcX803_UtPerdLeaseBack;
                }
            }

            public System.Data.DataColumn X803_PlusvPartImpColumn {
                get {
                    return this.dcX803_PlusvPartImp;
                }
            }

            public System.Data.DataColumn X803_AltriCompPosColumn {
                get {
                    return this.dcX803_AltriCompPos;
                }
            }

            public System.Data.DataColumn X803_CompPosDivAltriPFColumn {
                get {
                    return this.dcX803_CompPosDivAltriPF;
                }
            }

            public System.Data.DataColumn X803_VarAumVal01Column {
                get {
                    return this.dcX803_VarAumVal01;
                }
            }

            public System.Data.DataColumn X803_VarAumVal04Column {
                get {
                    return this.dcX803_VarAumVal04;
                }
            }

            public System.Data.DataColumn X803_VarAumVal06Column {
                get {
                    return this.dcX803_VarAumVal06;
                }
            }

            public System.Data.DataColumn X803_RedditoDaTrustColumn {
                get {
                    return this.dcX803_RedditoDaTrust;
                }
            }

            public System.Data.DataColumn X803_RecRetiImpreseColumn {
                get {
                    return this.dcX803_RecRetiImprese;
                }
            }

            public System.Data.DataColumn X803_TraPlusvColumn {
                get {
                    return this.dcX803_TraPlusv;
                }
            }

            public System.Data.DataColumn X803_PlusvResidenzaEsteroColumn {
                get {
                    return this.dcX803_PlusvResidenzaEstero;
                }
            }

            public System.Data.DataColumn X803_VarAumVal12Column {
                get {
                    return this.dcX803_VarAumVal12;
                }
            }

            public System.Data.DataColumn X803_VarAumVal13Column {
                get {
                    return this.dcX803_VarAumVal13;
                }
            }

            public System.Data.DataColumn X803_VarAumVal14Column {
                get {
                    return this.dcX803_VarAumVal14;
                }
            }

            public System.Data.DataColumn X803_VarAumVal15Column {
                get {
                    return this.dcX803_VarAumVal15;
                }
            }

            public System.Data.DataColumn X803_Filler14Column {
                get {
                    return this.dcX803_Filler14;
                }
            }

            public System.Data.DataColumn X803_Filler22Column {
                get {
                    return this.dcX803_Filler22;
                }
            }

            public System.Data.DataColumn X803_VarAumVal21Column {
                get {
                    return this.dcX803_VarAumVal21;
                }
            }

            public System.Data.DataColumn X803_EsistInizialiArt92Column {
                get {
                    return this.dcX803_EsistInizialiArt92;
                }
            }

            public System.Data.DataColumn X803_EsistInizialiArt93Column {
                get {
                    return this.dcX803_EsistInizialiArt93;
                }
            }

            public System.Data.DataColumn X803_EsistInizialiArt94Column {
                get {
                    return this.dcX803_EsistInizialiArt94;
                }
            }

            public System.Data.DataColumn X803_CostiMatPrimeColumn {
                get {
                    return this.dcX803_CostiMatPrime;
                }
            }

            public System.Data.DataColumn X803_CostiAggFissoColumn {
                get {
                    return this.dcX803_CostiAggFisso;
                }
            }

            public System.Data.DataColumn X803_CostiAggDistrColumn {
                get {
                    return this.dcX803_CostiAggDistr;
                }
            }

            public System.Data.DataColumn X803_CostiDistrColumn {
                get {
                    return this.dcX803_CostiDistr;
                }
            }

            public System.Data.DataColumn X803_CompNoAffColumn {
                get {
                    return this.dcX803_CompNoAff;
                }
            }

            public System.Data.DataColumn X803_CompNoAffNoAmmColumn {
                get {
                    return this.dcX803_CompNoAffNoAmm;
                }
            }

            public System.Data.DataColumn X803_FondiPrevColumn {
                get {
                    return this.dcX803_FondiPrev;
                }
            }

            public System.Data.DataColumn X803_AltreSpLavDipColumn {
                get {
                    return this.dcX803_AltreSpLavDip;
                }
            }

            public System.Data.DataColumn X803_SpeTrasCorrColumn {
                get {
                    return this.dcX803_SpeTrasCorr;
                }
            }

            public System.Data.DataColumn X803_DedComplessivaColumn {
                get {
                    return this.dcX803_DedComplessiva;
                }
            }

            public System.Data.DataColumn X803_G15DiCuiProfColumn {
                get {
                    return this.dcX803_G15DiCuiProf;
                }
            }

            public System.Data.DataColumn X803_Filler01Column {
                get {
                    return this.dcX803_Filler01;
                }
            }

            public System.Data.DataColumn X803_G15CoCoCoColumn {
                get {
                    return this.dcX803_G15CoCoCo;
                }
            }

            public System.Data.DataColumn X803_UtiliAssociatiColumn {
                get {
                    return this.dcX803_UtiliAssociati;
                }
            }

            public System.Data.DataColumn X803_QuoteAmmortamentoColumn {
                get {
                    return this.dcX803_QuoteAmmortamento;
                }
            }

            public System.Data.DataColumn X803_AmmBeniMobiliColumn {
                get {
                    return this.dcX803_AmmBeniMobili;
                }
            }

            public System.Data.DataColumn X803_BeniNoSupEuro516Column {
                get {
                    return this.dcX803_BeniNoSupEuro516;
                }
            }

            public System.Data.DataColumn X803_CanoniLocFinanziariaColumn {
                get {
                    return this.dcX803_CanoniLocFinanziaria;
                }
            }

            public System.Data.DataColumn X803_NumAutoMotoColumn {
                get {
                    return this.dcX803_NumAutoMoto;
                }
            }

            public System.Data.DataColumn X803_DedForfAutColumn {
                get {
                    return this.dcX803_DedForfAut;
                }
            }

            public System.Data.DataColumn X803_DedAutoRegioneColumn {
                get {
                    return this.dcX803_DedAutoRegione;
                }
            }

            public System.Data.DataColumn X803_CostiGodiTerziColumn {
                get {
                    return this.dcX803_CostiGodiTerzi;
                }
            }

            public System.Data.DataColumn X803_CanoniImmobiliColumn {
                get {
                    return this.dcX803_CanoniImmobili;
                }
            }

            public System.Data.DataColumn X803_BeniLocNoFinColumn {
                get {
                    return this.dcX803_BeniLocNoFin;
                }
            }

            public System.Data.DataColumn X803_Filler02Column {
                get {
                    return this.dcX803_Filler02;
                }
            }

            public System.Data.DataColumn X803_MinusvOrdColumn {
                get {
                    return this.dcX803_MinusvOrd;
                }
            }

            public System.Data.DataColumn X803_MinusvCessPartColumn {
                get {
                    return this.dcX803_MinusvCessPart;
                }
            }

            public System.Data.DataColumn X803_AltreSpPiuEsDedColumn {
                get {
                    return this.dcX803_AltreSpPiuEsDed;
                }
            }

            public System.Data.DataColumn X803_SpeRappDed100Column {
                get {
                    return this.dcX803_SpeRappDed100;
                }
            }

            public System.Data.DataColumn X803_SpeDedParzialeColumn {
                get {
                    return this.dcX803_SpeDedParziale;
                }
            }

            public System.Data.DataColumn X803_Filler03Column {
                get {
                    return this.dcX803_Filler03;
                }
            }

            public System.Data.DataColumn X803_SpeAlbColumn {
                get {
                    return this.dcX803_SpeAlb;
                }
            }

            public System.Data.DataColumn X803_AltreSpDedRicaviColumn {
                get {
                    return this.dcX803_AltreSpDedRicavi;
                }
            }

            public System.Data.DataColumn X803_SpManutDedEsColumn {
                get {
                    return this.dcX803_SpManutDedEs;
                }
            }

            public System.Data.DataColumn X803_CompNegDivAltriPFColumn {
                get {
                    return this.dcX803_CompNegDivAltriPF;
                }
            }

            public System.Data.DataColumn X803_ManFabImmobColumn {
                get {
                    return this.dcX803_ManFabImmob;
                }
            }

            public System.Data.DataColumn X803_SpAcqServiziColumn {
                get {
                    return this.dcX803_SpAcqServizi;
                }
            }

            public System.Data.DataColumn X803_AltriCostiServColumn {
                get {
                    return this.dcX803_AltriCostiServ;
                }
            }

            public System.Data.DataColumn X803_CostiGodBeniTerziColumn {
                get {
                    return this.dcX803_CostiGodBeniTerzi;
                }
            }

            public System.Data.DataColumn X803_ContributiSoloLavColumn {
                get {
                    return this.dcX803_ContributiSoloLav;
                }
            }

            public System.Data.DataColumn X803_AmmCostiPlurColumn {
                get {
                    return this.dcX803_AmmCostiPlur;
                }
            }

            public System.Data.DataColumn X803_AccOneriDivColumn {
                get {
                    return this.dcX803_AccOneriDiv;
                }
            }

            public System.Data.DataColumn X803_UtiPerdCambiDedColumn {
                get {
                    return this.dcX803_UtiPerdCambiDed;
                }
            }

            public System.Data.DataColumn X803_PerdCreditiDedColumn {
                get {
                    return this.dcX803_PerdCreditiDed;
                }
            }

            public System.Data.DataColumn X803_RivGiornaliCancColumn {
                get {
                    return this.dcX803_RivGiornaliCanc;
                }
            }

            public System.Data.DataColumn X803_SpPromozionaliColumn {
                get {
                    return this.dcX803_SpPromozionali;
                }
            }

            public System.Data.DataColumn X803_CompNegTrasfColumn {
                get {
                    return this.dcX803_CompNegTrasf;
                }
            }

            public System.Data.DataColumn X803_MinConvProdColumn {
                get {
                    return this.dcX803_MinConvProd;
                }
            }

            public System.Data.DataColumn X803_ImposteTasseColumn {
                get {
                    return this.dcX803_ImposteTasse;
                }
            }

            public System.Data.DataColumn X803_OneriDivGestColumn {
                get {
                    return this.dcX803_OneriDivGest;
                }
            }

            public System.Data.DataColumn X803_AltriCompNegColumn {
                get {
                    return this.dcX803_AltriCompNeg;
                }
            }

            public System.Data.DataColumn X803_VarDimVal02Column {
                get {
                    return this.dcX803_VarDimVal02;
                }
            }

            public System.Data.DataColumn X803_VarDimVal04Column {
                get {
                    return this.dcX803_VarDimVal04;
                }
            }

            public System.Data.DataColumn X803_Filler23Column {
                get {
                    return this.dcX803_Filler23;
                }
            }

            public System.Data.DataColumn X803_VarDimVal12Column {
                get {
                    return this.dcX803_VarDimVal12;
                }
            }

            public System.Data.DataColumn X803_VarDimVal20Column {
                get {
                    return this.dcX803_VarDimVal20;
                }
            }

            public System.Data.DataColumn X803_VarDimVal22Column {
                get {
                    return this.dcX803_VarDimVal22;
                }
            }

            public System.Data.DataColumn X803_ImuDedColumn {
                get {
                    return this.dcX803_ImuDed;
                }
            }

            public System.Data.DataColumn X803_VarDimVal26Column {
                get {
                    return this.dcX803_VarDimVal26;
                }
            }

            public System.Data.DataColumn X803_VarDimVal27Column {
                get {
                    return this.dcX803_VarDimVal27;
                }
            }

            public System.Data.DataColumn X803_VarDimVal28Column {
                get {
                    return this.dcX803_VarDimVal28;
                }
            }

            public System.Data.DataColumn X803_VarDimVal29Column {
                get {
                    return this.dcX803_VarDimVal29;
                }
            }

            public System.Data.DataColumn X803_Filler15Column {
                get {
                    return this.dcX803_Filler15;
                }
            }

            public System.Data.DataColumn X803_Filler16Column {
                get {
                    return this.dcX803_Filler16;
                }
            }

            public System.Data.DataColumn X803_VarDimVal34Column {
                get {
                    return this.dcX803_VarDimVal34;
                }
            }

            public System.Data.DataColumn X803_Filler19Column {
                get {
                    return this.dcX803_Filler19;
                }
            }

            public System.Data.DataColumn X803_VarDimVal36Column {
                get {
                    return this.dcX803_VarDimVal36;
                }
            }

            public System.Data.DataColumn X803_VarDimVal37Column {
                get {
                    return this.dcX803_VarDimVal37;
                }
            }

            public System.Data.DataColumn X803_VarDimVal38Column {
                get {
                    return this.dcX803_VarDimVal38;
                }
            }

            public System.Data.DataColumn X803_BonusCapColumn {
                get {
                    return this.dcX803_BonusCap;
                }
            }

            public System.Data.DataColumn X803_PatentBox_c2Column {
                get {
                    return this.dcX803_PatentBox_c2;
                }
            }

            public System.Data.DataColumn X803_EsNaviPescaC3Column {
                get {
                    return this.dcX803_EsNaviPescaC3;
                }
            }

            public System.Data.DataColumn X803_ReddPart_c1Column {
                get {
                    return this.dcX803_ReddPart_c1;
                }
            }

            public System.Data.DataColumn X803_PerdPart_c1Column {
                get {
                    return this.dcX803_PerdPart_c1;
                }
            }

            public System.Data.DataColumn X803_ProvEse_c1Column {
                get {
                    return this.dcX803_ProvEse_c1;
                }
            }

            public System.Data.DataColumn X803_Filler21Column {
                get {
                    return this.dcX803_Filler21;
                }
            }

            public System.Data.DataColumn X803_AV_CreFondC1Column {
                get {
                    return this.dcX803_AV_CreFondC1;
                }
            }

            public System.Data.DataColumn X803_AV_CreEsteroC1Column {
                get {
                    return this.dcX803_AV_CreEsteroC1;
                }
            }

            public System.Data.DataColumn X803_AV_CreAltriC1Column {
                get {
                    return this.dcX803_AV_CreAltriC1;
                }
            }

            public System.Data.DataColumn X803_G35c5ManColumn {
                get {
                    return this.dcX803_G35c5Man;
                }
            }

            public System.Data.DataColumn X803_AV_RitC1Column {
                get {
                    return this.dcX803_AV_RitC1;
                }
            }

            public System.Data.DataColumn X803_AV_EccTrasC1Column {
                get {
                    return this.dcX803_AV_EccTrasC1;
                }
            }

            public System.Data.DataColumn X803_AV_AccTrasC1Column {
                get {
                    return this.dcX803_AV_AccTrasC1;
                }
            }

            public System.Data.DataColumn X803_AV_ImpEstereC1Column {
                get {
                    return this.dcX803_AV_ImpEstereC1;
                }
            }

            public System.Data.DataColumn X803_InsusRimanenzeColumn {
                get {
                    return this.dcX803_InsusRimanenze;
                }
            }

            public System.Data.DataColumn X803_RimFinaliArt92Column {
                get {
                    return this.dcX803_RimFinaliArt92;
                }
            }

            public System.Data.DataColumn X803_RimFinaliArt93Column {
                get {
                    return this.dcX803_RimFinaliArt93;
                }
            }

            public System.Data.DataColumn X803_RimFinaliArt94Column {
                get {
                    return this.dcX803_RimFinaliArt94;
                }
            }

            public System.Data.DataColumn X803_RimFinAggiColumn {
                get {
                    return this.dcX803_RimFinAggi;
                }
            }

            public System.Data.DataColumn X803_Filler04Column {
                get {
                    return this.dcX803_Filler04;
                }
            }

            public System.Data.DataColumn X803_S25_c1NumColumn {
                get {
                    return this.dcX803_S25_c1Num;
                }
            }

            public System.Data.DataColumn X803_S25_c2ImpColumn {
                get {
                    return this.dcX803_S25_c2Imp;
                }
            }

            public System.Data.DataColumn X803_S25_c3NumColumn {
                get {
                    return this.dcX803_S25_c3Num;
                }
            }

            public System.Data.DataColumn X803_S25_c4ImpColumn {
                get {
                    return this.dcX803_S25_c4Imp;
                }
            }

            public System.Data.DataColumn X803_S26_c1NumColumn {
                get {
                    return this.dcX803_S26_c1Num;
                }
            }

            public System.Data.DataColumn X803_S26_c2ImpColumn {
                get {
                    return this.dcX803_S26_c2Imp;
                }
            }

            public System.Data.DataColumn X803_S26_c3NumColumn {
                get {
                    return this.dcX803_S26_c3Num;
                }
            }

            public System.Data.DataColumn X803_S26_c4ImpColumn {
                get {
                    return this.dcX803_S26_c4Imp;
                }
            }

            public System.Data.DataColumn X803_SpNewCostEsPrecColumn {
                get {
                    return this.dcX803_SpNewCostEsPrec;
                }
            }

            public System.Data.DataColumn X803_SpNewCostEsCorrColumn {
                get {
                    return this.dcX803_SpNewCostEsCorr;
                }
            }

            public System.Data.DataColumn X803_S32PossessoDocColumn {
                get {
                    return this.dcX803_S32PossessoDoc;
                }
            }

            public System.Data.DataColumn X803_S32CompPositiviColumn {
                get {
                    return this.dcX803_S32CompPositivi;
                }
            }

            public System.Data.DataColumn X803_S32CompNegativiColumn {
                get {
                    return this.dcX803_S32CompNegativi;
                }
            }

            public System.Data.DataColumn X803_S40TotRitColumn {
                get {
                    return this.dcX803_S40TotRit;
                }
            }

            public System.Data.DataColumn X803_S118_c2MinusvColumn {
                get {
                    return this.dcX803_S118_c2Minusv;
                }
            }

            public System.Data.DataColumn X803_S119_c2MinusvColumn {
                get {
                    return this.dcX803_S119_c2Minusv;
                }
            }

            public System.Data.DataColumn X803_S119_c4MinusvColumn {
                get {
                    return this.dcX803_S119_c4Minusv;
                }
            }

            public System.Data.DataColumn X803_S119_c5DividColumn {
                get {
                    return this.dcX803_S119_c5Divid;
                }
            }

            public System.Data.DataColumn X803_TraVariazioneColumn {
                get {
                    return this.dcX803_TraVariazione;
                }
            }

            public System.Data.DataColumn X803_S120VarCritValColumn {
                get {
                    return this.dcX803_S120VarCritVal;
                }
            }

            public System.Data.DataColumn X803_TotaleErogColumn {
                get {
                    return this.dcX803_TotaleErog;
                }
            }

            public System.Data.DataColumn X803_ErogLibLettAColumn {
                get {
                    return this.dcX803_ErogLibLettA;
                }
            }

            public System.Data.DataColumn X803_ErogLibLettBColumn {
                get {
                    return this.dcX803_ErogLibLettB;
                }
            }

            public System.Data.DataColumn X803_ErogLibLettDColumn {
                get {
                    return this.dcX803_ErogLibLettD;
                }
            }

            public System.Data.DataColumn X803_ErogLibLettGColumn {
                get {
                    return this.dcX803_ErogLibLettG;
                }
            }

            public System.Data.DataColumn X803_ErogLibLettHColumn {
                get {
                    return this.dcX803_ErogLibLettH;
                }
            }

            public System.Data.DataColumn X803_ErogLibLettOColumn {
                get {
                    return this.dcX803_ErogLibLettO;
                }
            }

            public System.Data.DataColumn X803_ErogLibLettO_terColumn {
                get {
                    return this.dcX803_ErogLibLettO_ter;
                }
            }

            public System.Data.DataColumn X803_ErogLibLettDedColumn {
                get {
                    return this.dcX803_ErogLibLettDed;
                }
            }

            public System.Data.DataColumn X803_Filler05Column {
                get {
                    return this.dcX803_Filler05;
                }
            }

            public System.Data.DataColumn X803_Filler06Column {
                get {
                    return this.dcX803_Filler06;
                }
            }

            public System.Data.DataColumn X803_EsIniOpereColumn {
                get {
                    return this.dcX803_EsIniOpere;
                }
            }

            public System.Data.DataColumn X803_EsistenzeIniAggiColumn {
                get {
                    return this.dcX803_EsistenzeIniAggi;
                }
            }

            public System.Data.DataColumn X803_EsIniMerci_TotColumn {
                get {
                    return this.dcX803_EsIniMerci_Tot;
                }
            }

            public System.Data.DataColumn X803_Filler07Column {
                get {
                    return this.dcX803_Filler07;
                }
            }

            public System.Data.DataColumn X803_BeniLocFinColumn {
                get {
                    return this.dcX803_BeniLocFin;
                }
            }

            public System.Data.DataColumn X803_AltriBeniStrumColumn {
                get {
                    return this.dcX803_AltriBeniStrum;
                }
            }

            public System.Data.DataColumn X803_EsenteIvaColumn {
                get {
                    return this.dcX803_EsenteIva;
                }
            }

            public System.Data.DataColumn X803_VolAffColumn {
                get {
                    return this.dcX803_VolAff;
                }
            }

            public System.Data.DataColumn X803_F32_StudiBColumn {
                get {
                    return this.dcX803_F32_StudiB;
                }
            }

            public System.Data.DataColumn X803_AltreOpColumn {
                get {
                    return this.dcX803_AltreOp;
                }
            }

            public System.Data.DataColumn X803_IvaColumn {
                get {
                    return this.dcX803_Iva;
                }
            }

            public System.Data.DataColumn X803_SplitPaymentColumn {
                get {
                    return this.dcX803_SplitPayment;
                }
            }

            public System.Data.DataColumn X803_IvaDiCuiAnniPrecColumn {
                get {
                    return this.dcX803_IvaDiCuiAnniPrec;
                }
            }

            public System.Data.DataColumn X803_IvaDiCuiAnnoCorrColumn {
                get {
                    return this.dcX803_IvaDiCuiAnnoCorr;
                }
            }

            public System.Data.DataColumn X803_IvaIntrattenimentoColumn {
                get {
                    return this.dcX803_IvaIntrattenimento;
                }
            }

            public System.Data.DataColumn X803_F35_StudiCColumn {
                get {
                    return this.dcX803_F35_StudiC;
                }
            }

            public System.Data.DataColumn X803_AltraIvaColumn {
                get {
                    return this.dcX803_AltraIva;
                }
            }

            public System.Data.DataColumn X803_Filler08Column {
                get {
                    return this.dcX803_Filler08;
                }
            }

            public System.Data.DataColumn X803_FlagCompColumn {
                get {
                    return this.dcX803_FlagComp;
                }
            }

            public System.Data.DataColumn X803_CompPosZ901Column {
                get {
                    return this.dcX803_CompPosZ901;
                }
            }

            public System.Data.DataColumn X803_CompPosZ902Column {
                get {
                    return this.dcX803_CompPosZ902;
                }
            }

            public System.Data.DataColumn X803_CompPosZ903Column {
                get {
                    return this.dcX803_CompPosZ903;
                }
            }

            public System.Data.DataColumn X803_CompPosZ904Column {
                get {
                    return this.dcX803_CompPosZ904;
                }
            }

            public System.Data.DataColumn X803_VarAumVal22Column {
                get {
                    return this.dcX803_VarAumVal22;
                }
            }

            public System.Data.DataColumn X803_VarAumVal24Column {
                get {
                    return this.dcX803_VarAumVal24;
                }
            }

            public System.Data.DataColumn X803_VarAumVal25Column {
                get {
                    return this.dcX803_VarAumVal25;
                }
            }

            public System.Data.DataColumn X803_VarDimVal30Column {
                get {
                    return this.dcX803_VarDimVal30;
                }
            }

            public System.Data.DataColumn X803_VarDimVal41Column {
                get {
                    return this.dcX803_VarDimVal41;
                }
            }

            public System.Data.DataColumn X803_VarDimVal42Column {
                get {
                    return this.dcX803_VarDimVal42;
                }
            }

            public System.Data.DataColumn X803_VarDimVal43Column {
                get {
                    return this.dcX803_VarDimVal43;
                }
            }

            public System.Data.DataColumn X803_VarDimVal44Column {
                get {
                    return this.dcX803_VarDimVal44;
                }
            }

            public System.Data.DataColumn X803_VarDimVal45Column {
                get {
                    return this.dcX803_VarDimVal45;
                }
            }

            public System.Data.DataColumn X803_DocumentazioneColumn {
                get {
                    return this.dcX803_Documentazione;
                }
            }

            public System.Data.DataColumn X803_NaviRegrIntColumn {
                get {
                    return this.dcX803_NaviRegrInt;
                }
            }

            public System.Data.DataColumn X803_RicVendPrestColumn {
                get {
                    return this.dcX803_RicVendPrest;
                }
            }

            public System.Data.DataColumn X803_AltriRicProvColumn {
                get {
                    return this.dcX803_AltriRicProv;
                }
            }

            public System.Data.DataColumn X803_Filler09Column {
                get {
                    return this.dcX803_Filler09;
                }
            }

            public System.Data.DataColumn X803_Filler10Column {
                get {
                    return this.dcX803_Filler10;
                }
            }

            public System.Data.DataColumn X803_Filler20Column {
                get {
                    return this.dcX803_Filler20;
                }
            }

            public System.Data.DataColumn X803_VarDimVal47Column {
                get {
                    return this.dcX803_VarDimVal47;
                }
            }

            public System.Data.DataColumn X803_Filler11Column {
                get {
                    return this.dcX803_Filler11;
                }
            }

            public System.Data.DataColumn X803_Filler12Column {
                get {
                    return this.dcX803_Filler12;
                }
            }

            public System.Data.DataColumn X803_Filler13Column {
                get {
                    return this.dcX803_Filler13;
                }
            }

            public System.Data.DataColumn X803_Filler17Column {
                get {
                    return this.dcX803_Filler17;
                }
            }

            public System.Data.DataColumn X803_Filler18Column {
                get {
                    return this.dcX803_Filler18;
                }
            }

            public System.Data.DataColumn X803_VarDimVal49Column {
                get {
                    return this.dcX803_VarDimVal49;
                }
            }

            public System.Data.DataColumn X803_VarDimVal50Column {
                get {
                    return this.dcX803_VarDimVal50;
                }
            }

            public System.Data.DataColumn X803_VarDimVal53Column {
                get {
                    return this.dcX803_VarDimVal53;
                }
            }

            public System.Data.DataColumn X803_VarDimVal54Column {
                get {
                    return this.dcX803_VarDimVal54;
                }
            }

            public System.Data.DataColumn X803_VarDimVal55Column {
                get {
                    return this.dcX803_VarDimVal55;
                }
            }

            public System.Data.DataColumn X803_VarDimVal56Column {
                get {
                    return this.dcX803_VarDimVal56;
                }
            }

            public System.Data.DataColumn X803_VarDimVal57Column {
                get {
                    return this.dcX803_VarDimVal57;
                }
            }

            public System.Data.DataColumn X803_NaviCrocieraColumn {
                get {
                    return this.dcX803_NaviCrociera;
                }
            }

            public System.Data.DataColumn X803_ReddAttTrasfColumn {
                get {
                    return this.dcX803_ReddAttTrasf;
                }
            }

            public System.Data.DataColumn X803_ImpTassDedColumn {
                get {
                    return this.dcX803_ImpTassDed;
                }
            }

            public System.Data.DataColumn X803_ContrQuotDedColumn {
                get {
                    return this.dcX803_ContrQuotDed;
                }
            }

            public int Count {
                get {
                    return this.Rows.Count;
                }
            }

            public X803RGRow this[int index] {
                get {
                    return ((X803RGRow)(this.Rows[index]));
                }
            }

            public override System.Data.DataTable Clone() {
                X803RGDataTable cln = ((X803RGDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }

            public X803RGRow NewX803RGRow() {
                return ((X803RGRow)(this.NewRow()));
            }

            public void RemoveX803RGRow(X803RGRow row) {
                this.Rows.Remove(row);
            }

            public void AddX803RGRow(X803RGRow row) {
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
        }
    }
}
