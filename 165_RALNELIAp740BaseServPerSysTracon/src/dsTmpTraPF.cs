/*
 * Declares a strongly typed DataSet whose nested table type, X803RGDataTable, describes one table
 * of 234 columns, each held in its own private DataColumn field. The DataSet and the table derive
 * from the framework's DataSetBase and DataTableBase, which supply the NomeDatabase and
 * OrdineAggiornamento properties that the table constructors set. A table can be created in two
 * ways. Built from scratch, it passes the fixed name "X803RG" to the base and runs InitClass
 * before the two properties are set; built from an existing DataTable, it takes over only that
 * table's name. Both constructors are internal, and DebuggerStepThrough on the table class makes
 * the debugger step over its members instead of into them.
 */
namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    #region Classe DataSet dsTmpTraPF
    public partial class dsTmpTraPF : Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        #region Definizione Classe DataTable X803RG
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThrough()]
        public partial class X803RGDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, global::System.Collections.IEnumerable {
            #region Dichiarazioni
            /// <summary>
            /// Each of the 234 fields from here to the end of the region holds a reference to one
            /// column of this table. The order of these declarations has no effect on column order,
            /// because a DataTable orders its columns by the sequence in which they are added to
            /// its Columns collection, so moving a field here does not move its column. A
            /// DataColumn can belong to only one DataTable at a time, and adding one of these
            /// column objects to a second table throws ArgumentException.
            /// </summary>
            private global::System.Data.DataColumn dcX803_DB7402025TCO;
            private global::System.Data.DataColumn dcX803_FLAG;
            private global::System.Data.DataColumn dcX803_Chiave;
            private global::System.Data.DataColumn dcX803_CodFis;
            private global::System.Data.DataColumn dcX803_SubIns;
            private global::System.Data.DataColumn dcX803_ImpDal;
            private global::System.Data.DataColumn dcX803_ImpAl;
            private global::System.Data.DataColumn dcX803_Simulazione;
            private global::System.Data.DataColumn dcX803_TipoDich;
            private global::System.Data.DataColumn dcX803_RipCodif;
            private global::System.Data.DataColumn dcX803_G1DesAt;
            private global::System.Data.DataColumn dcX803_G1Codif;
            private global::System.Data.DataColumn dcX803_TraStudi;
            private global::System.Data.DataColumn dcX803_CausaEsclStudi;
            private global::System.Data.DataColumn dcX803_VarAttG;
            private global::System.Data.DataColumn dcX803_CodCom;
            private global::System.Data.DataColumn dcX803_ComAt;
            private global::System.Data.DataColumn dcX803_IndAt;
            private global::System.Data.DataColumn dcX803_CapAt;
            private global::System.Data.DataColumn dcX803_ProAt;
            private global::System.Data.DataColumn dcX803_DatCessAtt;
            private global::System.Data.DataColumn dcX803_BarArt;
            private global::System.Data.DataColumn dcX803_RegForfSucc;
            private global::System.Data.DataColumn dcX803_AzCong;
            private global::System.Data.DataColumn dcX803_ImpFam;
            private global::System.Data.DataColumn dcX803_RicArt85_DedForf;
            private global::System.Data.DataColumn dcX803_RicArt85_FlagDed;
            private global::System.Data.DataColumn dcX803_RicaviAggio;
            private global::System.Data.DataColumn dcX803_RicArt85_c2;
            /// <summary>
            /// The VarAumVal suffixes skip values: 01, 04, 06, 12 to 15, 21, 22, 24 and 25 are
            /// declared, and the last three sit further down next to the CompPosZ90x fields. Code
            /// that builds these names from a number must not assume that every index in a range
            /// has a field.
            /// </summary>
            private global::System.Data.DataColumn dcX803_RicArt85_c1;
            private global::System.Data.DataColumn dcX803_AltriRicavi;
            private global::System.Data.DataColumn dcX803_PlusvCessPartecip;
            private global::System.Data.DataColumn dcX803_AltriRicArt85c1;
            private global::System.Data.DataColumn dcX803_RicAltro;
            private global::System.Data.DataColumn dcX803_PlusvRamoAz_c1;
            private global::System.Data.DataColumn dcX803_IncrLavInterni;
            private global::System.Data.DataColumn dcX803_UtPerdLeaseBack;
            private global::System.Data.DataColumn dcX803_PlusvPartImp;
            private global::System.Data.DataColumn dcX803_AltriCompPos;
            private global::System.Data.DataColumn dcX803_CompPosDivAltriPF;
            private global::System.Data.DataColumn dcX803_VarAumVal01;
            private global::System.Data.DataColumn dcX803_VarAumVal04;
            private global::System.Data.DataColumn dcX803_VarAumVal06;
            private global::System.Data.DataColumn dcX803_RedditoDaTrust;
            private global::System.Data.DataColumn dcX803_RecRetiImprese;
            private global::System.Data.DataColumn dcX803_TraPlusv;
            private global::System.Data.DataColumn dcX803_PlusvResidenzaEstero;
            private global::System.Data.DataColumn dcX803_VarAumVal12;
            private global::System.Data.DataColumn dcX803_VarAumVal13;
            private global::System.Data.DataColumn dcX803_VarAumVal14;
            private global::System.Data.DataColumn dcX803_VarAumVal15;
            /// <summary>
            /// Filler01 to Filler23 are each declared once, but they are scattered through the list
            /// out of numeric order, starting with 14 and 22 here. Locate one by its name, not by
            /// its position among the other fillers.
            /// </summary>
            private global::System.Data.DataColumn dcX803_Filler14;
            private global::System.Data.DataColumn dcX803_Filler22;
            private global::System.Data.DataColumn dcX803_VarAumVal21;
            private global::System.Data.DataColumn dcX803_EsistInizialiArt92;
            private global::System.Data.DataColumn dcX803_EsistInizialiArt93;
            private global::System.Data.DataColumn dcX803_EsistInizialiArt94;
            private global::System.Data.DataColumn dcX803_CostiMatPrime;
            private global::System.Data.DataColumn dcX803_CostiAggFisso;
            private global::System.Data.DataColumn dcX803_CostiAggDistr;
            private global::System.Data.DataColumn dcX803_CostiDistr;
            private global::System.Data.DataColumn dcX803_CompNoAff;
            private global::System.Data.DataColumn dcX803_CompNoAffNoAmm;
            private global::System.Data.DataColumn dcX803_FondiPrev;
            private global::System.Data.DataColumn dcX803_AltreSpLavDip;
            private global::System.Data.DataColumn dcX803_SpeTrasCorr;
            private global::System.Data.DataColumn dcX803_DedComplessiva;
            private global::System.Data.DataColumn dcX803_G15DiCuiProf;
            private global::System.Data.DataColumn dcX803_Filler01;
            private global::System.Data.DataColumn dcX803_G15CoCoCo;
            private global::System.Data.DataColumn dcX803_UtiliAssociati;
            private global::System.Data.DataColumn dcX803_QuoteAmmortamento;
            private global::System.Data.DataColumn dcX803_AmmBeniMobili;
            private global::System.Data.DataColumn dcX803_BeniNoSupEuro516;
            private global::System.Data.DataColumn dcX803_CanoniLocFinanziaria;
            private global::System.Data.DataColumn dcX803_NumAutoMoto;
            private global::System.Data.DataColumn dcX803_DedForfAut;
            private global::System.Data.DataColumn dcX803_DedAutoRegione;
            private global::System.Data.DataColumn dcX803_CostiGodiTerzi;
            private global::System.Data.DataColumn dcX803_CanoniImmobili;
            private global::System.Data.DataColumn dcX803_BeniLocNoFin;
            private global::System.Data.DataColumn dcX803_Filler02;
            private global::System.Data.DataColumn dcX803_MinusvOrd;
            private global::System.Data.DataColumn dcX803_MinusvCessPart;
            private global::System.Data.DataColumn dcX803_AltreSpPiuEsDed;
            private global::System.Data.DataColumn dcX803_SpeRappDed100;
            private global::System.Data.DataColumn dcX803_SpeDedParziale;
            private global::System.Data.DataColumn dcX803_Filler03;
            private global::System.Data.DataColumn dcX803_SpeAlb;
            private global::System.Data.DataColumn dcX803_AltreSpDedRicavi;
            private global::System.Data.DataColumn dcX803_SpManutDedEs;
            private global::System.Data.DataColumn dcX803_CompNegDivAltriPF;
            private global::System.Data.DataColumn dcX803_ManFabImmob;
            private global::System.Data.DataColumn dcX803_SpAcqServizi;
            private global::System.Data.DataColumn dcX803_AltriCostiServ;
            private global::System.Data.DataColumn dcX803_CostiGodBeniTerzi;
            private global::System.Data.DataColumn dcX803_ContributiSoloLav;
            private global::System.Data.DataColumn dcX803_AmmCostiPlur;
            private global::System.Data.DataColumn dcX803_AccOneriDiv;
            private global::System.Data.DataColumn dcX803_UtiPerdCambiDed;
            private global::System.Data.DataColumn dcX803_PerdCreditiDed;
            private global::System.Data.DataColumn dcX803_RivGiornaliCanc;
            private global::System.Data.DataColumn dcX803_SpPromozionali;
            private global::System.Data.DataColumn dcX803_CompNegTrasf;
            private global::System.Data.DataColumn dcX803_MinConvProd;
            private global::System.Data.DataColumn dcX803_ImposteTasse;
            private global::System.Data.DataColumn dcX803_OneriDivGest;
            private global::System.Data.DataColumn dcX803_AltriCompNeg;
            /// <summary>
            /// The VarDimVal suffixes are also sparse and unsorted: 30 is declared after 38, beside
            /// VarAumVal22 to 25, and 41 to 45, 47, 49, 50 and 53 to 57 come later still, so a
            /// search by suffix has to cover the whole list.
            /// </summary>
            private global::System.Data.DataColumn dcX803_VarDimVal02;
            private global::System.Data.DataColumn dcX803_VarDimVal04;
            private global::System.Data.DataColumn dcX803_Filler23;
            private global::System.Data.DataColumn dcX803_VarDimVal12;
            private global::System.Data.DataColumn dcX803_VarDimVal20;
            private global::System.Data.DataColumn dcX803_VarDimVal22;
            private global::System.Data.DataColumn dcX803_ImuDed;
            private global::System.Data.DataColumn dcX803_VarDimVal26;
            private global::System.Data.DataColumn dcX803_VarDimVal27;
            private global::System.Data.DataColumn dcX803_VarDimVal28;
            private global::System.Data.DataColumn dcX803_VarDimVal29;
            private global::System.Data.DataColumn dcX803_Filler15;
            private global::System.Data.DataColumn dcX803_Filler16;
            private global::System.Data.DataColumn dcX803_VarDimVal34;
            private global::System.Data.DataColumn dcX803_Filler19;
            private global::System.Data.DataColumn dcX803_VarDimVal36;
            private global::System.Data.DataColumn dcX803_VarDimVal37;
            private global::System.Data.DataColumn dcX803_VarDimVal38;
            private global::System.Data.DataColumn dcX803_BonusCap;
            private global::System.Data.DataColumn dcX803_PatentBox_c2;
            private global::System.Data.DataColumn dcX803_EsNaviPescaC3;
            private global::System.Data.DataColumn dcX803_ReddPart_c1;
            private global::System.Data.DataColumn dcX803_PerdPart_c1;
            private global::System.Data.DataColumn dcX803_ProvEse_c1;
            private global::System.Data.DataColumn dcX803_Filler21;
            private global::System.Data.DataColumn dcX803_AV_CreFondC1;
            private global::System.Data.DataColumn dcX803_AV_CreEsteroC1;
            private global::System.Data.DataColumn dcX803_AV_CreAltriC1;
            private global::System.Data.DataColumn dcX803_G35c5Man;
            private global::System.Data.DataColumn dcX803_AV_RitC1;
            private global::System.Data.DataColumn dcX803_AV_EccTrasC1;
            private global::System.Data.DataColumn dcX803_AV_AccTrasC1;
            private global::System.Data.DataColumn dcX803_AV_ImpEstereC1;
            private global::System.Data.DataColumn dcX803_InsusRimanenze;
            private global::System.Data.DataColumn dcX803_RimFinaliArt92;
            private global::System.Data.DataColumn dcX803_RimFinaliArt93;
            private global::System.Data.DataColumn dcX803_RimFinaliArt94;
            private global::System.Data.DataColumn dcX803_RimFinAggi;
            private global::System.Data.DataColumn dcX803_Filler04;
            /// <summary>
            /// S25 and S26 each have four fields with the same suffix layout (c1Num, c2Imp, c3Num
            /// and c4Imp). A change to the naming of one group has a matching field to check in the
            /// other.
            /// </summary>
            private global::System.Data.DataColumn dcX803_S25_c1Num;
            private global::System.Data.DataColumn dcX803_S25_c2Imp;
            private global::System.Data.DataColumn dcX803_S25_c3Num;
            private global::System.Data.DataColumn dcX803_S25_c4Imp;
            private global::System.Data.DataColumn dcX803_S26_c1Num;
            private global::System.Data.DataColumn dcX803_S26_c2Imp;
            private global::System.Data.DataColumn dcX803_S26_c3Num;
            private global::System.Data.DataColumn dcX803_S26_c4Imp;
            private global::System.Data.DataColumn dcX803_SpNewCostEsPrec;
            private global::System.Data.DataColumn dcX803_SpNewCostEsCorr;
            private global::System.Data.DataColumn dcX803_S32PossessoDoc;
            private global::System.Data.DataColumn dcX803_S32CompPositivi;
            private global::System.Data.DataColumn dcX803_S32CompNegativi;
            private global::System.Data.DataColumn dcX803_S40TotRit;
            private global::System.Data.DataColumn dcX803_S118_c2Minusv;
            private global::System.Data.DataColumn dcX803_S119_c2Minusv;
            private global::System.Data.DataColumn dcX803_S119_c4Minusv;
            private global::System.Data.DataColumn dcX803_S119_c5Divid;
            private global::System.Data.DataColumn dcX803_TraVariazione;
            private global::System.Data.DataColumn dcX803_S120VarCritVal;
            private global::System.Data.DataColumn dcX803_TotaleErog;
            /// <summary>
            /// The ErogLibLett suffixes run A, B, D, G, H, O, O_ter and Ded, and the letters in
            /// between have no field.
            /// </summary>
            private global::System.Data.DataColumn dcX803_ErogLibLettA;
            private global::System.Data.DataColumn dcX803_ErogLibLettB;
            private global::System.Data.DataColumn dcX803_ErogLibLettD;
            private global::System.Data.DataColumn dcX803_ErogLibLettG;
            private global::System.Data.DataColumn dcX803_ErogLibLettH;
            private global::System.Data.DataColumn dcX803_ErogLibLettO;
            private global::System.Data.DataColumn dcX803_ErogLibLettO_ter;
            private global::System.Data.DataColumn dcX803_ErogLibLettDed;
            private global::System.Data.DataColumn dcX803_Filler05;
            private global::System.Data.DataColumn dcX803_Filler06;
            private global::System.Data.DataColumn dcX803_EsIniOpere;
            private global::System.Data.DataColumn dcX803_EsistenzeIniAggi;
            private global::System.Data.DataColumn dcX803_EsIniMerci_Tot;
            private global::System.Data.DataColumn dcX803_Filler07;
            private global::System.Data.DataColumn dcX803_BeniLocFin;
            private global::System.Data.DataColumn dcX803_AltriBeniStrum;
            private global::System.Data.DataColumn dcX803_EsenteIva;
            private global::System.Data.DataColumn dcX803_VolAff;
            private global::System.Data.DataColumn dcX803_F32_StudiB;
            private global::System.Data.DataColumn dcX803_AltreOp;
            private global::System.Data.DataColumn dcX803_Iva;
            private global::System.Data.DataColumn dcX803_SplitPayment;
            private global::System.Data.DataColumn dcX803_IvaDiCuiAnniPrec;
            private global::System.Data.DataColumn dcX803_IvaDiCuiAnnoCorr;
            private global::System.Data.DataColumn dcX803_IvaIntrattenimento;
            private global::System.Data.DataColumn dcX803_F35_StudiC;
            private global::System.Data.DataColumn dcX803_AltraIva;
            private global::System.Data.DataColumn dcX803_Filler08;
            private global::System.Data.DataColumn dcX803_FlagComp;
            private global::System.Data.DataColumn dcX803_CompPosZ901;
            private global::System.Data.DataColumn dcX803_CompPosZ902;
            private global::System.Data.DataColumn dcX803_CompPosZ903;
            private global::System.Data.DataColumn dcX803_CompPosZ904;
            private global::System.Data.DataColumn dcX803_VarAumVal22;
            private global::System.Data.DataColumn dcX803_VarAumVal24;
            private global::System.Data.DataColumn dcX803_VarAumVal25;
            private global::System.Data.DataColumn dcX803_VarDimVal30;
            private global::System.Data.DataColumn dcX803_VarDimVal41;
            private global::System.Data.DataColumn dcX803_VarDimVal42;
            private global::System.Data.DataColumn dcX803_VarDimVal43;
            private global::System.Data.DataColumn dcX803_VarDimVal44;
            private global::System.Data.DataColumn dcX803_VarDimVal45;
            private global::System.Data.DataColumn dcX803_Documentazione;
            private global::System.Data.DataColumn dcX803_NaviRegrInt;
            private global::System.Data.DataColumn dcX803_RicVendPrest;
            private global::System.Data.DataColumn dcX803_AltriRicProv;
            private global::System.Data.DataColumn dcX803_Filler09;
            private global::System.Data.DataColumn dcX803_Filler10;
            private global::System.Data.DataColumn dcX803_Filler20;
            private global::System.Data.DataColumn dcX803_VarDimVal47;
            private global::System.Data.DataColumn dcX803_Filler11;
            private global::System.Data.DataColumn dcX803_Filler12;
            private global::System.Data.DataColumn dcX803_Filler13;
            private global::System.Data.DataColumn dcX803_Filler17;
            private global::System.Data.DataColumn dcX803_Filler18;
            private global::System.Data.DataColumn dcX803_VarDimVal49;
            private global::System.Data.DataColumn dcX803_VarDimVal50;
            private global::System.Data.DataColumn dcX803_VarDimVal53;
            private global::System.Data.DataColumn dcX803_VarDimVal54;
            private global::System.Data.DataColumn dcX803_VarDimVal55;
            private global::System.Data.DataColumn dcX803_VarDimVal56;
            private global::System.Data.DataColumn dcX803_VarDimVal57;
            private global::System.Data.DataColumn dcX803_NaviCrociera;
            private global::System.Data.DataColumn dcX803_ReddAttTrasf;
            private global::System.Data.DataColumn dcX803_ImpTassDed;
            private global::System.Data.DataColumn dcX803_ContrQuotDed;
            #endregion
            /// <summary>
            /// Builds the table under the fixed name "X803RG" and runs InitClass before assigning
            /// NomeDatabase and OrdineAggiornamento, so the values set here replace any values
            /// InitClass might give those two properties. Table names must be unique within a
            /// DataSet's Tables collection, so adding a second instance with this name to the same
            /// DataSet throws DuplicateNameException.
            /// </summary>
            internal X803RGDataTable() : base("X803RG") {
                this.InitClass();
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Takes only the TableName of the given table, because the base receives just that
            /// string. This constructor body copies none of the source table's columns, rows or
            /// constraints, and it does not call InitClass. A null table throws
            /// NullReferenceException when TableName is read, before the base constructor runs. If
            /// the source table has a name other than "X803RG", the new table keeps that other
            /// name.
            /// </summary>
            internal X803RGDataTable(global::System.Data.DataTable table) : base(table.TableName) {
                // Sets the same values as the parameterless constructor, so a table built either
                // way starts with identical NomeDatabase and OrdineAggiornamento until other code
                // assigns different ones.
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }
        }
        #endregion
    }
    #endregion
}
