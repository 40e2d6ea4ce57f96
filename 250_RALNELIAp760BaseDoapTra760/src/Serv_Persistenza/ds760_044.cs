// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_044 : DataSetBase
    {
        /// <summary>
        /// Typed handle to the one table that InitClass creates. The _760_044 property returns it
        /// with no lookup, and InitVars resets it from Tables, so after InitVars it is null if no
        /// table named 760_044 was in Tables at that moment.
        /// </summary>
        private _760_044DataTable dt760_044;

        /// <summary>
        /// Runs base() and then InitClass, so every instance built here starts with one table,
        /// 760_044, which holds 150 columns and no rows. Rows are added afterwards through the
        /// table's New_760_044Row and Add_760_044Row.
        /// </summary>
        public ds760_044() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// Builds the schema of a fresh instance in three steps: name the data set, create the
        /// typed table (its own constructor adds every column), then register the table in Tables.
        /// DataTableCollection.Add throws DuplicateNameException when a table with the same name
        /// and namespace is already present, so this runs once per instance, from the constructor.
        /// </summary>
        private void InitClass()
        {
            // DataSetName becomes the root element name when the data set is written out with
            // WriteXml or GetXml.
            this.DataSetName = "ds760_044";
            // The table's internal constructor adds all columns before this line returns, so the
            // schema is complete before the table enters Tables. The order of those additions
            // fixes each column's Ordinal.
            this.dt760_044 = new _760_044DataTable();
            // Adding the table sets its DataSet property to this instance. Before this line the
            // field refers to a table that belongs to no data set.
            base.Tables.Add(this.dt760_044);
        }

        /// <summary>
        /// Re-reads the cached table from Tables by name, then asks that table to re-read its own
        /// column fields. Clone calls it on the copy. It is internal, so only code in the same
        /// assembly can call it.
        /// </summary>
        internal void InitVars()
        {
            // The string indexer of DataTableCollection returns null when no table has the name,
            // and a null result passes through the cast without error. A table of another type
            // under this name would make the cast throw InvalidCastException.
            this.dt760_044 = (_760_044DataTable)base.Tables["760_044"];
            // The null check stops InitVars from throwing when the table is absent. In that case
            // no column field is rebound and the _760_044 property returns null.
            if (this.dt760_044 != null) this.dt760_044.InitVars();
        }

        /// <summary>
        /// DataSet.Clone creates an instance of the runtime type and copies tables, columns,
        /// relations and constraints but no rows. The cast to ds760_044 therefore holds, and the
        /// copy has an empty 760_044 table with the same columns.
        /// </summary>
        public override DataSet Clone()
        {
            // The framework builds the copy by running the parameterless constructor and then
            // replacing that table with the copied schema. Until InitVars runs, the copy's field
            // may still refer to the table from its own InitClass rather than to the one now in
            // its Tables.
            ds760_044 cln = (ds760_044)base.Clone();
            // Rebinding here makes the copy's _760_044 property and every typed row property on
            // the copy use the copy's own table and columns, not objects left over from
            // construction.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Returns the cached field, which reflects Tables only as of the last InitClass or
        /// InitVars. Removing the table from Tables does not clear it.
        /// </summary>
        public _760_044DataTable _760_044
        {
            get { return this.dt760_044; }
        }

        public partial class _760_044DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One cached DataColumn per column, declared in the same order InitClass adds the
            /// columns. That order fixes each Ordinal: 0 for ChiaveCustom up to 149 for
            /// VarDimVal50. Code that reads cells by position depends on this order, and so does a
            /// row's ItemArray.
            /// </summary>
            private DataColumn dcChiaveCustom;
            /// <summary>
            /// ChiaveCustom and ChiavePadre come first at ordinals 0 and 1. Every later column
            /// follows the case-sensitive ordinal order of its name rather than plain alphabetical
            /// order.
            /// </summary>
            private DataColumn dcChiavePadre;
            /// <summary>
            /// The sorted run starts here at ordinal 2. Ordinal comparison puts uppercase before
            /// lowercase and digits before letters, which is why G15CoCoCo (47) precedes G1Codif
            /// (49), RicVendPrest (90) precedes RicaviAggio (91), and SpPromozionali (108) precedes
            /// SpeAlb (109).
            /// </summary>
            private DataColumn dcAccOneriDiv;
            private DataColumn dcAltreSpDedRicavi;
            private DataColumn dcAltreSpLavDip;
            private DataColumn dcAltreSpPiuEsDed;
            private DataColumn dcAltriCompNeg;
            private DataColumn dcAltriCompPos;
            private DataColumn dcAltriCostiServ;
            /// <summary>
            /// AltriProvFin (ordinal 9) is a String column between Int64 columns. Types are
            /// interleaved by name, not grouped, so the type of a neighbour says nothing about this
            /// one.
            /// </summary>
            private DataColumn dcAltriProvFin;
            private DataColumn dcAltriRicArt85c1;
            /// <summary>
            /// AltriRicProv (ordinal 11) is the second String column after the two key columns.
            /// </summary>
            private DataColumn dcAltriRicProv;
            private DataColumn dcAltriRicavi;
            private DataColumn dcAmmBeniMobili;
            private DataColumn dcAmmCostiPlur;
            private DataColumn dcBeniLocNoFin;
            private DataColumn dcBeniNoSupEuro516;
            private DataColumn dcBonusCap;
            private DataColumn dcCanoniImmobili;
            private DataColumn dcCanoniLocFinanziaria;
            /// <summary>
            /// CapAt (20), CodCom (22) and ComAt (23) are String columns. CausaEsclStudi (21)
            /// between them is the first Int16 column.
            /// </summary>
            private DataColumn dcCapAt;
            private DataColumn dcCausaEsclStudi;
            private DataColumn dcCodCom;
            private DataColumn dcComAt;
            private DataColumn dcCompNegTrasf;
            private DataColumn dcCompNoAff;
            private DataColumn dcCompNoAffNoAmm;
            private DataColumn dcContrAmmSoci;
            private DataColumn dcContributiSoloLav;
            private DataColumn dcCostiAggDistr;
            private DataColumn dcCostiAggFisso;
            private DataColumn dcCostiDistr;
            private DataColumn dcCostiGodBeniTerzi;
            private DataColumn dcCostiGodiTerzi;
            private DataColumn dcCostiMatPrime;
            private DataColumn dcDedAutoRegione;
            private DataColumn dcDedForfAut;
            private DataColumn dcDocumentazione_c3;
            private DataColumn dcEsenteImpSocC3;
            private DataColumn dcEsenteImpSocC4;
            private DataColumn dcEsistInizialiArt92;
            private DataColumn dcEsistInizialiArt93;
            private DataColumn dcEsistInizialiArt94;
            /// <summary>
            /// FlagDedArt66c5 (43) and FlagDedRegione (44) are adjacent Int16 columns. Int16
            /// columns are read through GetFieldShort and not GetFieldlong.
            /// </summary>
            private DataColumn dcFlagDedArt66c5;
            private DataColumn dcFlagDedRegione;
            private DataColumn dcFondiPrev;
            /// <summary>
            /// ForzaQuadro (46) is a String column. It is followed by G15CoCoCo and G15DiCuiProf
            /// (Int64) and then by G1Codif and G1DesAt (String, 49 and 50).
            /// </summary>
            private DataColumn dcForzaQuadro;
            private DataColumn dcG15CoCoCo;
            private DataColumn dcG15DiCuiProf;
            private DataColumn dcG1Codif;
            private DataColumn dcG1DesAt;
            private DataColumn dcImposteTasse;
            private DataColumn dcImuDed;
            private DataColumn dcIncrLavInterni;
            /// <summary>
            /// IndAt (54) and InsusRimanenze (55) are consecutive String columns.
            /// </summary>
            private DataColumn dcIndAt;
            private DataColumn dcInsusRimanenze;
            private DataColumn dcManFabImmob;
            private DataColumn dcMinConvProd;
            private DataColumn dcMinusvCessPart;
            private DataColumn dcMinusvOrd;
            /// <summary>
            /// NumAutoMoto (60) is an Int16 column, the fourth of the seven Int16 columns in the
            /// table.
            /// </summary>
            private DataColumn dcNumAutoMoto;
            private DataColumn dcOneriDivGest;
            private DataColumn dcPatentBox_c2;
            private DataColumn dcPerdCreditiDed;
            private DataColumn dcPerdPart_TOT;
            private DataColumn dcPlusvCessPartecip;
            private DataColumn dcPlusvPartImp;
            private DataColumn dcPlusvRamoAz_c1;
            private DataColumn dcPlusvResidenzaEstero;
            /// <summary>
            /// ProAt (69), ProvPart (71) and QuadroChiuso (73) are String columns, and Provenienza
            /// (72) is Int16. Only ProvEse_c1 at 70 is Int64 in this stretch.
            /// </summary>
            private DataColumn dcProAt;
            private DataColumn dcProvEse_c1;
            private DataColumn dcProvPart;
            private DataColumn dcProvenienza;
            private DataColumn dcQuadroChiuso;
            private DataColumn dcQuoteAmmortamento;
            private DataColumn dcRecRetiImprese;
            private DataColumn dcReddPart_TOT;
            private DataColumn dcRicAltreAtt_Forf;
            private DataColumn dcRicAltro;
            private DataColumn dcRicArt145;
            /// <summary>
            /// RicArt145_FlagDed (80) and RicArt85_FlagDed (82) are Int16, while RicArt145 (79) and
            /// RicArt85_DedForf (81) next to them are Int64.
            /// </summary>
            private DataColumn dcRicArt145_FlagDed;
            private DataColumn dcRicArt85_DedForf;
            private DataColumn dcRicArt85_FlagDed;
            private DataColumn dcRicArt85_c1;
            private DataColumn dcRicArt85_c2;
            private DataColumn dcRicAttSin_Forf;
            private DataColumn dcRicEno_Oleo;
            private DataColumn dcRicFontiRinno_Forf;
            private DataColumn dcRicProvAttIst_S25;
            private DataColumn dcRicProv_S24;
            /// <summary>
            /// RicVendPrest (90) is the first of the four Decimal columns. The other three are
            /// RitAtt, RitBonifici and RitPrec at 99 to 101.
            /// </summary>
            private DataColumn dcRicVendPrest;
            private DataColumn dcRicaviAggio;
            private DataColumn dcRimFinAggi;
            private DataColumn dcRimFinaliArt92;
            private DataColumn dcRimFinaliArt93;
            private DataColumn dcRimFinaliArt94;
            private DataColumn dcRisAnteTrasf_S44;
            private DataColumn dcRisDivCopPerd_S45;
            private DataColumn dcRisSenzaOrigine_S46;
            private DataColumn dcRitAtt;
            private DataColumn dcRitBonifici;
            private DataColumn dcRitPrec;
            /// <summary>
            /// RitProv (102) is a String column directly after the three Decimal ones.
            /// </summary>
            private DataColumn dcRitProv;
            private DataColumn dcRivGiornaliCanc;
            private DataColumn dcSpAcqServizi;
            private DataColumn dcSpManutDedEs;
            private DataColumn dcSpNewCostEsCorr;
            private DataColumn dcSpNewCostEsPrec;
            private DataColumn dcSpPromozionali;
            private DataColumn dcSpeAlb;
            private DataColumn dcSpeDedParziale;
            private DataColumn dcSpeRappDed100;
            private DataColumn dcSpeTrasCorr;
            private DataColumn dcSpeseCompNeg_S26;
            /// <summary>
            /// Sys_NumArc (114) is String and Sys_NumDic (115) is the only Int32 column. Across the
            /// 150 columns there are 121 Int64, 17 String, 7 Int16, 4 Decimal and 1 Int32.
            /// </summary>
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcUtPerdLeaseBack;
            private DataColumn dcUtiPerdCambiDed;
            private DataColumn dcUtiliAssociati;
            /// <summary>
            /// The eight VarAumVal fields take ordinals 119 to 126. Their suffixes skip numbers
            /// (01, 04, 06, 12, 13, 15, 20, 21), so a name such as VarAumVal02 has no column and
            /// Columns["VarAumVal02"] returns null.
            /// </summary>
            private DataColumn dcVarAumVal01;
            private DataColumn dcVarAumVal04;
            private DataColumn dcVarAumVal06;
            private DataColumn dcVarAumVal12;
            private DataColumn dcVarAumVal13;
            private DataColumn dcVarAumVal15;
            private DataColumn dcVarAumVal20;
            private DataColumn dcVarAumVal21;
            /// <summary>
            /// The twenty-three VarDimVal fields take ordinals 127 to 149, again with gaps in the
            /// suffixes. Only the names declared here exist in the schema.
            /// </summary>
            private DataColumn dcVarDimVal02;
            private DataColumn dcVarDimVal04;
            private DataColumn dcVarDimVal06;
            private DataColumn dcVarDimVal12;
            private DataColumn dcVarDimVal20;
            private DataColumn dcVarDimVal22;
            private DataColumn dcVarDimVal26;
            private DataColumn dcVarDimVal27;
            private DataColumn dcVarDimVal28;
            private DataColumn dcVarDimVal29;
            private DataColumn dcVarDimVal34;
            private DataColumn dcVarDimVal35;
            private DataColumn dcVarDimVal36;
            private DataColumn dcVarDimVal37;
            private DataColumn dcVarDimVal38;
            private DataColumn dcVarDimVal42;
            private DataColumn dcVarDimVal43;
            private DataColumn dcVarDimVal44;
            private DataColumn dcVarDimVal45;
            private DataColumn dcVarDimVal47;
            private DataColumn dcVarDimVal48;
            private DataColumn dcVarDimVal49;
            private DataColumn dcVarDimVal50;

            /// <summary>
            /// Passes the table name to the base. The data set's InitVars looks the table up under
            /// this same string, so a change here must also be made there. The constructor is
            /// internal, so code outside the assembly gets tables only through a ds760_044 or
            /// through Clone.
            /// </summary>
            internal _760_044DataTable() : base("760_044")
            {
                // Columns are created before NomeDatabase and OrdineAggiornamento are assigned, so
                // the schema is already complete when those base members are set.
                this.InitClass();
                // Every instance built through this constructor gets the same NomeDatabase value.
                // The value is a literal here and no caller can change it through the constructor.
                this.NomeDatabase = "BNSTUDIO-2024";
                // OrdineAggiornamento is fixed at 0 for this table type. The code shown never
                // reads it.
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds the 150 columns in a fixed sequence. Each one is built with a null expression,
            /// so none is computed, and with MappingType.Element, so XML output writes each value
            /// as a child element. No DefaultValue, MaxLength, AllowDBNull change or primary key is
            /// set, so every cell of a new row holds DBNull.Value until it is assigned.
            /// </summary>
            private void InitClass()
            {
                // ChiaveCustom gets ordinal 0. Columns.Add throws DuplicateNameException if a name
                // repeats, so each name in this method must be unique.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                // ChiavePadre, ordinal 1, is a String column like ChiaveCustom. No relation or
                // constraint links it to any other column or table here.
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                // AccOneriDiv is the first Int64 column. An Int64 column stores whole numbers in
                // the long range, from -9,223,372,036,854,775,808 to 9,223,372,036,854,775,807.
                this.dcAccOneriDiv = new DataColumn("AccOneriDiv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAccOneriDiv);
                this.dcAltreSpDedRicavi = new DataColumn("AltreSpDedRicavi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpDedRicavi);
                this.dcAltreSpLavDip = new DataColumn("AltreSpLavDip", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpLavDip);
                this.dcAltreSpPiuEsDed = new DataColumn("AltreSpPiuEsDed", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpPiuEsDed);
                this.dcAltriCompNeg = new DataColumn("AltriCompNeg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriCompNeg);
                this.dcAltriCompPos = new DataColumn("AltriCompPos", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriCompPos);
                this.dcAltriCostiServ = new DataColumn("AltriCostiServ", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriCostiServ);
                // AltriProvFin is typed String, so its row property takes and returns string while
                // the Int64 columns around it use long.
                this.dcAltriProvFin = new DataColumn("AltriProvFin", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcAltriProvFin);
                this.dcAltriRicArt85c1 = new DataColumn("AltriRicArt85c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriRicArt85c1);
                this.dcAltriRicProv = new DataColumn("AltriRicProv", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcAltriRicProv);
                this.dcAltriRicavi = new DataColumn("AltriRicavi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriRicavi);
                this.dcAmmBeniMobili = new DataColumn("AmmBeniMobili", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmBeniMobili);
                this.dcAmmCostiPlur = new DataColumn("AmmCostiPlur", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmCostiPlur);
                this.dcBeniLocNoFin = new DataColumn("BeniLocNoFin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcBeniLocNoFin);
                this.dcBeniNoSupEuro516 = new DataColumn("BeniNoSupEuro516", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcBeniNoSupEuro516);
                this.dcBonusCap = new DataColumn("BonusCap", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcBonusCap);
                this.dcCanoniImmobili = new DataColumn("CanoniImmobili", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCanoniImmobili);
                this.dcCanoniLocFinanziaria = new DataColumn("CanoniLocFinanziaria", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCanoniLocFinanziaria);
                this.dcCapAt = new DataColumn("CapAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapAt);
                // CausaEsclStudi is Int16, so it accepts values from -32,768 to 32,767. The
                // matching row property is short, which keeps out-of-range numbers from reaching
                // the column through that property.
                this.dcCausaEsclStudi = new DataColumn("CausaEsclStudi", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCausaEsclStudi);
                this.dcCodCom = new DataColumn("CodCom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodCom);
                this.dcComAt = new DataColumn("ComAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcComAt);
                this.dcCompNegTrasf = new DataColumn("CompNegTrasf", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompNegTrasf);
                this.dcCompNoAff = new DataColumn("CompNoAff", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompNoAff);
                this.dcCompNoAffNoAmm = new DataColumn("CompNoAffNoAmm", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompNoAffNoAmm);
                this.dcContrAmmSoci = new DataColumn("ContrAmmSoci", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcContrAmmSoci);
                this.dcContributiSoloLav = new DataColumn("ContributiSoloLav", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcContributiSoloLav);
                this.dcCostiAggDistr = new DataColumn("CostiAggDistr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiAggDistr);
                this.dcCostiAggFisso = new DataColumn("CostiAggFisso", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiAggFisso);
                this.dcCostiDistr = new DataColumn("CostiDistr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiDistr);
                this.dcCostiGodBeniTerzi = new DataColumn("CostiGodBeniTerzi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiGodBeniTerzi);
                this.dcCostiGodiTerzi = new DataColumn("CostiGodiTerzi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiGodiTerzi);
                this.dcCostiMatPrime = new DataColumn("CostiMatPrime", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiMatPrime);
                this.dcDedAutoRegione = new DataColumn("DedAutoRegione", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAutoRegione);
                this.dcDedForfAut = new DataColumn("DedForfAut", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedForfAut);
                this.dcDocumentazione_c3 = new DataColumn("Documentazione_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDocumentazione_c3);
                this.dcEsenteImpSocC3 = new DataColumn("EsenteImpSocC3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsenteImpSocC3);
                this.dcEsenteImpSocC4 = new DataColumn("EsenteImpSocC4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsenteImpSocC4);
                this.dcEsistInizialiArt92 = new DataColumn("EsistInizialiArt92", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsistInizialiArt92);
                this.dcEsistInizialiArt93 = new DataColumn("EsistInizialiArt93", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsistInizialiArt93);
                this.dcEsistInizialiArt94 = new DataColumn("EsistInizialiArt94", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsistInizialiArt94);
                // The two FlagDed columns are Int16 and are created consecutively, at ordinals 43
                // and 44.
                this.dcFlagDedArt66c5 = new DataColumn("FlagDedArt66c5", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcFlagDedArt66c5);
                this.dcFlagDedRegione = new DataColumn("FlagDedRegione", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcFlagDedRegione);
                this.dcFondiPrev = new DataColumn("FondiPrev", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcFondiPrev);
                // ForzaQuadro is a String column. With MaxLength left at its default of -1,
                // ADO.NET enforces no length limit on it.
                this.dcForzaQuadro = new DataColumn("ForzaQuadro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadro);
                this.dcG15CoCoCo = new DataColumn("G15CoCoCo", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcG15CoCoCo);
                this.dcG15DiCuiProf = new DataColumn("G15DiCuiProf", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcG15DiCuiProf);
                this.dcG1Codif = new DataColumn("G1Codif", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcG1Codif);
                this.dcG1DesAt = new DataColumn("G1DesAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcG1DesAt);
                this.dcImposteTasse = new DataColumn("ImposteTasse", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImposteTasse);
                this.dcImuDed = new DataColumn("ImuDed", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImuDed);
                this.dcIncrLavInterni = new DataColumn("IncrLavInterni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIncrLavInterni);
                this.dcIndAt = new DataColumn("IndAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndAt);
                this.dcInsusRimanenze = new DataColumn("InsusRimanenze", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcInsusRimanenze);
                this.dcManFabImmob = new DataColumn("ManFabImmob", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcManFabImmob);
                this.dcMinConvProd = new DataColumn("MinConvProd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcMinConvProd);
                this.dcMinusvCessPart = new DataColumn("MinusvCessPart", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcMinusvCessPart);
                this.dcMinusvOrd = new DataColumn("MinusvOrd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcMinusvOrd);
                // NumAutoMoto is Int16, like the other six Int16 columns created in this method.
                this.dcNumAutoMoto = new DataColumn("NumAutoMoto", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcNumAutoMoto);
                this.dcOneriDivGest = new DataColumn("OneriDivGest", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcOneriDivGest);
                this.dcPatentBox_c2 = new DataColumn("PatentBox_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPatentBox_c2);
                this.dcPerdCreditiDed = new DataColumn("PerdCreditiDed", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerdCreditiDed);
                this.dcPerdPart_TOT = new DataColumn("PerdPart_TOT", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerdPart_TOT);
                this.dcPlusvCessPartecip = new DataColumn("PlusvCessPartecip", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvCessPartecip);
                this.dcPlusvPartImp = new DataColumn("PlusvPartImp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvPartImp);
                this.dcPlusvRamoAz_c1 = new DataColumn("PlusvRamoAz_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvRamoAz_c1);
                this.dcPlusvResidenzaEstero = new DataColumn("PlusvResidenzaEstero", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvResidenzaEstero);
                this.dcProAt = new DataColumn("ProAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcProAt);
                this.dcProvEse_c1 = new DataColumn("ProvEse_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcProvEse_c1);
                this.dcProvPart = new DataColumn("ProvPart", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcProvPart);
                // Provenienza is Int16 and sits at ordinal 72 between the String columns ProvPart
                // and QuadroChiuso.
                this.dcProvenienza = new DataColumn("Provenienza", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvenienza);
                this.dcQuadroChiuso = new DataColumn("QuadroChiuso", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcQuadroChiuso);
                this.dcQuoteAmmortamento = new DataColumn("QuoteAmmortamento", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcQuoteAmmortamento);
                this.dcRecRetiImprese = new DataColumn("RecRetiImprese", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRecRetiImprese);
                this.dcReddPart_TOT = new DataColumn("ReddPart_TOT", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcReddPart_TOT);
                this.dcRicAltreAtt_Forf = new DataColumn("RicAltreAtt_Forf", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicAltreAtt_Forf);
                this.dcRicAltro = new DataColumn("RicAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicAltro);
                this.dcRicArt145 = new DataColumn("RicArt145", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicArt145);
                // RicArt145_FlagDed is Int16, whereas RicArt145 created just before it is Int64.
                // Each is a separate cell, so writing one never changes the other.
                this.dcRicArt145_FlagDed = new DataColumn("RicArt145_FlagDed", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcRicArt145_FlagDed);
                this.dcRicArt85_DedForf = new DataColumn("RicArt85_DedForf", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicArt85_DedForf);
                this.dcRicArt85_FlagDed = new DataColumn("RicArt85_FlagDed", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcRicArt85_FlagDed);
                this.dcRicArt85_c1 = new DataColumn("RicArt85_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicArt85_c1);
                this.dcRicArt85_c2 = new DataColumn("RicArt85_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicArt85_c2);
                this.dcRicAttSin_Forf = new DataColumn("RicAttSin_Forf", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicAttSin_Forf);
                this.dcRicEno_Oleo = new DataColumn("RicEno_Oleo", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicEno_Oleo);
                this.dcRicFontiRinno_Forf = new DataColumn("RicFontiRinno_Forf", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicFontiRinno_Forf);
                this.dcRicProvAttIst_S25 = new DataColumn("RicProvAttIst_S25", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicProvAttIst_S25);
                this.dcRicProv_S24 = new DataColumn("RicProv_S24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicProv_S24);
                // RicVendPrest is Decimal and keeps fractional digits exactly. For example,
                // 1234.56 is stored and read back as 1234.56, whereas the Int64 columns hold only
                // whole numbers.
                this.dcRicVendPrest = new DataColumn("RicVendPrest", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRicVendPrest);
                this.dcRicaviAggio = new DataColumn("RicaviAggio", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicaviAggio);
                this.dcRimFinAggi = new DataColumn("RimFinAggi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimFinAggi);
                this.dcRimFinaliArt92 = new DataColumn("RimFinaliArt92", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimFinaliArt92);
                this.dcRimFinaliArt93 = new DataColumn("RimFinaliArt93", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimFinaliArt93);
                this.dcRimFinaliArt94 = new DataColumn("RimFinaliArt94", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimFinaliArt94);
                this.dcRisAnteTrasf_S44 = new DataColumn("RisAnteTrasf_S44", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisAnteTrasf_S44);
                this.dcRisDivCopPerd_S45 = new DataColumn("RisDivCopPerd_S45", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisDivCopPerd_S45);
                this.dcRisSenzaOrigine_S46 = new DataColumn("RisSenzaOrigine_S46", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisSenzaOrigine_S46);
                // RitAtt, RitBonifici and RitPrec are the three Decimal columns created in a row
                // at ordinals 99 to 101. RitProv after them is String.
                this.dcRitAtt = new DataColumn("RitAtt", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRitAtt);
                this.dcRitBonifici = new DataColumn("RitBonifici", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRitBonifici);
                this.dcRitPrec = new DataColumn("RitPrec", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRitPrec);
                this.dcRitProv = new DataColumn("RitProv", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcRitProv);
                this.dcRivGiornaliCanc = new DataColumn("RivGiornaliCanc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRivGiornaliCanc);
                this.dcSpAcqServizi = new DataColumn("SpAcqServizi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpAcqServizi);
                this.dcSpManutDedEs = new DataColumn("SpManutDedEs", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpManutDedEs);
                this.dcSpNewCostEsCorr = new DataColumn("SpNewCostEsCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpNewCostEsCorr);
                this.dcSpNewCostEsPrec = new DataColumn("SpNewCostEsPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpNewCostEsPrec);
                this.dcSpPromozionali = new DataColumn("SpPromozionali", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpPromozionali);
                this.dcSpeAlb = new DataColumn("SpeAlb", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeAlb);
                this.dcSpeDedParziale = new DataColumn("SpeDedParziale", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeDedParziale);
                this.dcSpeRappDed100 = new DataColumn("SpeRappDed100", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeRappDed100);
                this.dcSpeTrasCorr = new DataColumn("SpeTrasCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeTrasCorr);
                this.dcSpeseCompNeg_S26 = new DataColumn("SpeseCompNeg_S26", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeseCompNeg_S26);
                // Sys_NumArc is String and Sys_NumDic is Int32, the only Int32 column. Its row
                // property uses int and reads through GetFieldInt.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcUtPerdLeaseBack = new DataColumn("UtPerdLeaseBack", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtPerdLeaseBack);
                this.dcUtiPerdCambiDed = new DataColumn("UtiPerdCambiDed", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerdCambiDed);
                this.dcUtiliAssociati = new DataColumn("UtiliAssociati", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiliAssociati);
                // The VarAumVal columns start here at ordinal 119. All of them are Int64.
                this.dcVarAumVal01 = new DataColumn("VarAumVal01", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal01);
                this.dcVarAumVal04 = new DataColumn("VarAumVal04", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal04);
                this.dcVarAumVal06 = new DataColumn("VarAumVal06", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal06);
                this.dcVarAumVal12 = new DataColumn("VarAumVal12", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal12);
                this.dcVarAumVal13 = new DataColumn("VarAumVal13", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal13);
                this.dcVarAumVal15 = new DataColumn("VarAumVal15", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal15);
                this.dcVarAumVal20 = new DataColumn("VarAumVal20", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal20);
                this.dcVarAumVal21 = new DataColumn("VarAumVal21", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal21);
                // The VarDimVal columns start here at ordinal 127 and run to the end of the
                // method. All of them are Int64.
                this.dcVarDimVal02 = new DataColumn("VarDimVal02", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal02);
                this.dcVarDimVal04 = new DataColumn("VarDimVal04", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal04);
                this.dcVarDimVal06 = new DataColumn("VarDimVal06", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal06);
                this.dcVarDimVal12 = new DataColumn("VarDimVal12", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal12);
                this.dcVarDimVal20 = new DataColumn("VarDimVal20", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal20);
                this.dcVarDimVal22 = new DataColumn("VarDimVal22", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal22);
                this.dcVarDimVal26 = new DataColumn("VarDimVal26", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal26);
                this.dcVarDimVal27 = new DataColumn("VarDimVal27", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal27);
                this.dcVarDimVal28 = new DataColumn("VarDimVal28", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal28);
                this.dcVarDimVal29 = new DataColumn("VarDimVal29", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal29);
                this.dcVarDimVal34 = new DataColumn("VarDimVal34", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal34);
                this.dcVarDimVal35 = new DataColumn("VarDimVal35", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal35);
                this.dcVarDimVal36 = new DataColumn("VarDimVal36", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal36);
                this.dcVarDimVal37 = new DataColumn("VarDimVal37", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal37);
                this.dcVarDimVal38 = new DataColumn("VarDimVal38", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal38);
                this.dcVarDimVal42 = new DataColumn("VarDimVal42", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal42);
                this.dcVarDimVal43 = new DataColumn("VarDimVal43", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal43);
                this.dcVarDimVal44 = new DataColumn("VarDimVal44", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal44);
                this.dcVarDimVal45 = new DataColumn("VarDimVal45", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal45);
                this.dcVarDimVal47 = new DataColumn("VarDimVal47", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal47);
                this.dcVarDimVal48 = new DataColumn("VarDimVal48", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal48);
                this.dcVarDimVal49 = new DataColumn("VarDimVal49", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal49);
                // VarDimVal50 is added last and gets ordinal 149, so Columns.Count is 150 when
                // InitClass returns.
                this.dcVarDimVal50 = new DataColumn("VarDimVal50", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal50);
            }

            /// <summary>
            /// Reassigns every cached column field from Columns by name. This is needed after
            /// DataTable.Clone, where the framework rebuilds the columns, and ds760_044.InitVars
            /// also calls it. The string indexer of DataColumnCollection returns null for an
            /// unknown name, so any name here that differs from InitClass leaves that field, and
            /// the row property using it, null.
            /// </summary>
            internal void InitVars()
            {
                // The DataColumnCollection lookup tries an exact match first and then a unique
                // case-insensitive match, so only a real spelling difference from InitClass yields
                // null.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                // The assignments follow the InitClass order for readability only. Lookups go by
                // name, so reordering these lines would not change any Ordinal.
                this.dcAccOneriDiv = base.Columns["AccOneriDiv"];
                this.dcAltreSpDedRicavi = base.Columns["AltreSpDedRicavi"];
                this.dcAltreSpLavDip = base.Columns["AltreSpLavDip"];
                this.dcAltreSpPiuEsDed = base.Columns["AltreSpPiuEsDed"];
                this.dcAltriCompNeg = base.Columns["AltriCompNeg"];
                this.dcAltriCompPos = base.Columns["AltriCompPos"];
                this.dcAltriCostiServ = base.Columns["AltriCostiServ"];
                this.dcAltriProvFin = base.Columns["AltriProvFin"];
                this.dcAltriRicArt85c1 = base.Columns["AltriRicArt85c1"];
                this.dcAltriRicProv = base.Columns["AltriRicProv"];
                this.dcAltriRicavi = base.Columns["AltriRicavi"];
                this.dcAmmBeniMobili = base.Columns["AmmBeniMobili"];
                this.dcAmmCostiPlur = base.Columns["AmmCostiPlur"];
                this.dcBeniLocNoFin = base.Columns["BeniLocNoFin"];
                this.dcBeniNoSupEuro516 = base.Columns["BeniNoSupEuro516"];
                this.dcBonusCap = base.Columns["BonusCap"];
                this.dcCanoniImmobili = base.Columns["CanoniImmobili"];
                this.dcCanoniLocFinanziaria = base.Columns["CanoniLocFinanziaria"];
                this.dcCapAt = base.Columns["CapAt"];
                this.dcCausaEsclStudi = base.Columns["CausaEsclStudi"];
                this.dcCodCom = base.Columns["CodCom"];
                this.dcComAt = base.Columns["ComAt"];
                this.dcCompNegTrasf = base.Columns["CompNegTrasf"];
                this.dcCompNoAff = base.Columns["CompNoAff"];
                this.dcCompNoAffNoAmm = base.Columns["CompNoAffNoAmm"];
                this.dcContrAmmSoci = base.Columns["ContrAmmSoci"];
                this.dcContributiSoloLav = base.Columns["ContributiSoloLav"];
                this.dcCostiAggDistr = base.Columns["CostiAggDistr"];
                this.dcCostiAggFisso = base.Columns["CostiAggFisso"];
                this.dcCostiDistr = base.Columns["CostiDistr"];
                this.dcCostiGodBeniTerzi = base.Columns["CostiGodBeniTerzi"];
                this.dcCostiGodiTerzi = base.Columns["CostiGodiTerzi"];
                this.dcCostiMatPrime = base.Columns["CostiMatPrime"];
                this.dcDedAutoRegione = base.Columns["DedAutoRegione"];
                this.dcDedForfAut = base.Columns["DedForfAut"];
                this.dcDocumentazione_c3 = base.Columns["Documentazione_c3"];
                this.dcEsenteImpSocC3 = base.Columns["EsenteImpSocC3"];
                this.dcEsenteImpSocC4 = base.Columns["EsenteImpSocC4"];
                this.dcEsistInizialiArt92 = base.Columns["EsistInizialiArt92"];
                this.dcEsistInizialiArt93 = base.Columns["EsistInizialiArt93"];
                this.dcEsistInizialiArt94 = base.Columns["EsistInizialiArt94"];
                this.dcFlagDedArt66c5 = base.Columns["FlagDedArt66c5"];
                this.dcFlagDedRegione = base.Columns["FlagDedRegione"];
                this.dcFondiPrev = base.Columns["FondiPrev"];
                this.dcForzaQuadro = base.Columns["ForzaQuadro"];
                this.dcG15CoCoCo = base.Columns["G15CoCoCo"];
                this.dcG15DiCuiProf = base.Columns["G15DiCuiProf"];
                this.dcG1Codif = base.Columns["G1Codif"];
                this.dcG1DesAt = base.Columns["G1DesAt"];
                this.dcImposteTasse = base.Columns["ImposteTasse"];
                this.dcImuDed = base.Columns["ImuDed"];
                this.dcIncrLavInterni = base.Columns["IncrLavInterni"];
                this.dcIndAt = base.Columns["IndAt"];
                this.dcInsusRimanenze = base.Columns["InsusRimanenze"];
                this.dcManFabImmob = base.Columns["ManFabImmob"];
                this.dcMinConvProd = base.Columns["MinConvProd"];
                this.dcMinusvCessPart = base.Columns["MinusvCessPart"];
                this.dcMinusvOrd = base.Columns["MinusvOrd"];
                this.dcNumAutoMoto = base.Columns["NumAutoMoto"];
                this.dcOneriDivGest = base.Columns["OneriDivGest"];
                this.dcPatentBox_c2 = base.Columns["PatentBox_c2"];
                this.dcPerdCreditiDed = base.Columns["PerdCreditiDed"];
                this.dcPerdPart_TOT = base.Columns["PerdPart_TOT"];
                this.dcPlusvCessPartecip = base.Columns["PlusvCessPartecip"];
                this.dcPlusvPartImp = base.Columns["PlusvPartImp"];
                this.dcPlusvRamoAz_c1 = base.Columns["PlusvRamoAz_c1"];
                this.dcPlusvResidenzaEstero = base.Columns["PlusvResidenzaEstero"];
                this.dcProAt = base.Columns["ProAt"];
                this.dcProvEse_c1 = base.Columns["ProvEse_c1"];
                this.dcProvPart = base.Columns["ProvPart"];
                this.dcProvenienza = base.Columns["Provenienza"];
                this.dcQuadroChiuso = base.Columns["QuadroChiuso"];
                this.dcQuoteAmmortamento = base.Columns["QuoteAmmortamento"];
                this.dcRecRetiImprese = base.Columns["RecRetiImprese"];
                this.dcReddPart_TOT = base.Columns["ReddPart_TOT"];
                this.dcRicAltreAtt_Forf = base.Columns["RicAltreAtt_Forf"];
                this.dcRicAltro = base.Columns["RicAltro"];
                this.dcRicArt145 = base.Columns["RicArt145"];
                this.dcRicArt145_FlagDed = base.Columns["RicArt145_FlagDed"];
                this.dcRicArt85_DedForf = base.Columns["RicArt85_DedForf"];
                this.dcRicArt85_FlagDed = base.Columns["RicArt85_FlagDed"];
                this.dcRicArt85_c1 = base.Columns["RicArt85_c1"];
                this.dcRicArt85_c2 = base.Columns["RicArt85_c2"];
                this.dcRicAttSin_Forf = base.Columns["RicAttSin_Forf"];
                this.dcRicEno_Oleo = base.Columns["RicEno_Oleo"];
                this.dcRicFontiRinno_Forf = base.Columns["RicFontiRinno_Forf"];
                this.dcRicProvAttIst_S25 = base.Columns["RicProvAttIst_S25"];
                this.dcRicProv_S24 = base.Columns["RicProv_S24"];
                // RicVendPrest is rebound like every other column. Its Decimal type comes from the
                // column object found in the collection, not from this line.
                this.dcRicVendPrest = base.Columns["RicVendPrest"];
                this.dcRicaviAggio = base.Columns["RicaviAggio"];
                this.dcRimFinAggi = base.Columns["RimFinAggi"];
                this.dcRimFinaliArt92 = base.Columns["RimFinaliArt92"];
                this.dcRimFinaliArt93 = base.Columns["RimFinaliArt93"];
                this.dcRimFinaliArt94 = base.Columns["RimFinaliArt94"];
                this.dcRisAnteTrasf_S44 = base.Columns["RisAnteTrasf_S44"];
                this.dcRisDivCopPerd_S45 = base.Columns["RisDivCopPerd_S45"];
                this.dcRisSenzaOrigine_S46 = base.Columns["RisSenzaOrigine_S46"];
                this.dcRitAtt = base.Columns["RitAtt"];
                this.dcRitBonifici = base.Columns["RitBonifici"];
                this.dcRitPrec = base.Columns["RitPrec"];
                this.dcRitProv = base.Columns["RitProv"];
                this.dcRivGiornaliCanc = base.Columns["RivGiornaliCanc"];
                this.dcSpAcqServizi = base.Columns["SpAcqServizi"];
                this.dcSpManutDedEs = base.Columns["SpManutDedEs"];
                this.dcSpNewCostEsCorr = base.Columns["SpNewCostEsCorr"];
                this.dcSpNewCostEsPrec = base.Columns["SpNewCostEsPrec"];
                this.dcSpPromozionali = base.Columns["SpPromozionali"];
                this.dcSpeAlb = base.Columns["SpeAlb"];
                this.dcSpeDedParziale = base.Columns["SpeDedParziale"];
                this.dcSpeRappDed100 = base.Columns["SpeRappDed100"];
                this.dcSpeTrasCorr = base.Columns["SpeTrasCorr"];
                this.dcSpeseCompNeg_S26 = base.Columns["SpeseCompNeg_S26"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                // Sys_NumDic is rebound to the Int32 column copied by Clone. The row property
                // reading it relies on this field being the column of the same table as the row.
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcUtPerdLeaseBack = base.Columns["UtPerdLeaseBack"];
                this.dcUtiPerdCambiDed = base.Columns["UtiPerdCambiDed"];
                this.dcUtiliAssociati = base.Columns["UtiliAssociati"];
                // The eight VarAumVal lookups rebind ordinals 119 to 126.
                this.dcVarAumVal01 = base.Columns["VarAumVal01"];
                this.dcVarAumVal04 = base.Columns["VarAumVal04"];
                this.dcVarAumVal06 = base.Columns["VarAumVal06"];
                this.dcVarAumVal12 = base.Columns["VarAumVal12"];
                this.dcVarAumVal13 = base.Columns["VarAumVal13"];
                this.dcVarAumVal15 = base.Columns["VarAumVal15"];
                this.dcVarAumVal20 = base.Columns["VarAumVal20"];
                this.dcVarAumVal21 = base.Columns["VarAumVal21"];
                // The twenty-three VarDimVal lookups below rebind ordinals 127 to 149.
                this.dcVarDimVal02 = base.Columns["VarDimVal02"];
                this.dcVarDimVal04 = base.Columns["VarDimVal04"];
                this.dcVarDimVal06 = base.Columns["VarDimVal06"];
                this.dcVarDimVal12 = base.Columns["VarDimVal12"];
                this.dcVarDimVal20 = base.Columns["VarDimVal20"];
                this.dcVarDimVal22 = base.Columns["VarDimVal22"];
                this.dcVarDimVal26 = base.Columns["VarDimVal26"];
                this.dcVarDimVal27 = base.Columns["VarDimVal27"];
                this.dcVarDimVal28 = base.Columns["VarDimVal28"];
                this.dcVarDimVal29 = base.Columns["VarDimVal29"];
                this.dcVarDimVal34 = base.Columns["VarDimVal34"];
                this.dcVarDimVal35 = base.Columns["VarDimVal35"];
                this.dcVarDimVal36 = base.Columns["VarDimVal36"];
                this.dcVarDimVal37 = base.Columns["VarDimVal37"];
                this.dcVarDimVal38 = base.Columns["VarDimVal38"];
                this.dcVarDimVal42 = base.Columns["VarDimVal42"];
                this.dcVarDimVal43 = base.Columns["VarDimVal43"];
                this.dcVarDimVal44 = base.Columns["VarDimVal44"];
                this.dcVarDimVal45 = base.Columns["VarDimVal45"];
                this.dcVarDimVal47 = base.Columns["VarDimVal47"];
                this.dcVarDimVal48 = base.Columns["VarDimVal48"];
                this.dcVarDimVal49 = base.Columns["VarDimVal49"];
                // This is the last of the 150 lookups. After it, every cached field refers to a
                // column of this table, provided all names matched.
                this.dcVarDimVal50 = base.Columns["VarDimVal50"];
            }

            /// <summary>
            /// Each Column property returns the cached field with no lookup. The row accessors use
            /// these properties both as the indexer key and as the source of the column name passed
            /// to the helpers, so a null field makes the matching row property throw when used.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            /// <summary>
            /// ChiavePadreColumn returns the String column at ordinal 1.
            /// </summary>
            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            /// <summary>
            /// AccOneriDivColumn returns the first Int64 column, at ordinal 2. The same holds for
            /// the Int64 Column properties that follow unless noted.
            /// </summary>
            public DataColumn AccOneriDivColumn
            {
                get { return this.dcAccOneriDiv; }
            }

            public DataColumn AltreSpDedRicaviColumn
            {
                get { return this.dcAltreSpDedRicavi; }
            }

            public DataColumn AltreSpLavDipColumn
            {
                get { return this.dcAltreSpLavDip; }
            }

            public DataColumn AltreSpPiuEsDedColumn
            {
                get { return this.dcAltreSpPiuEsDed; }
            }

            public DataColumn AltriCompNegColumn
            {
                get { return this.dcAltriCompNeg; }
            }

            public DataColumn AltriCompPosColumn
            {
                get { return this.dcAltriCompPos; }
            }

            public DataColumn AltriCostiServColumn
            {
                get { return this.dcAltriCostiServ; }
            }

            /// <summary>
            /// AltriProvFinColumn returns a String column (ordinal 9), unlike the Int64 properties
            /// next to it.
            /// </summary>
            public DataColumn AltriProvFinColumn
            {
                get { return this.dcAltriProvFin; }
            }

            public DataColumn AltriRicArt85c1Column
            {
                get { return this.dcAltriRicArt85c1; }
            }

            public DataColumn AltriRicProvColumn
            {
                get { return this.dcAltriRicProv; }
            }

            public DataColumn AltriRicaviColumn
            {
                get { return this.dcAltriRicavi; }
            }

            public DataColumn AmmBeniMobiliColumn
            {
                get { return this.dcAmmBeniMobili; }
            }

            public DataColumn AmmCostiPlurColumn
            {
                get { return this.dcAmmCostiPlur; }
            }

            public DataColumn BeniLocNoFinColumn
            {
                get { return this.dcBeniLocNoFin; }
            }

            public DataColumn BeniNoSupEuro516Column
            {
                get { return this.dcBeniNoSupEuro516; }
            }

            public DataColumn BonusCapColumn
            {
                get { return this.dcBonusCap; }
            }

            public DataColumn CanoniImmobiliColumn
            {
                get { return this.dcCanoniImmobili; }
            }

            public DataColumn CanoniLocFinanziariaColumn
            {
                get { return this.dcCanoniLocFinanziaria; }
            }

            public DataColumn CapAtColumn
            {
                get { return this.dcCapAt; }
            }

            /// <summary>
            /// CausaEsclStudiColumn returns an Int16 column (ordinal 21).
            /// </summary>
            public DataColumn CausaEsclStudiColumn
            {
                get { return this.dcCausaEsclStudi; }
            }

            public DataColumn CodComColumn
            {
                get { return this.dcCodCom; }
            }

            public DataColumn ComAtColumn
            {
                get { return this.dcComAt; }
            }

            public DataColumn CompNegTrasfColumn
            {
                get { return this.dcCompNegTrasf; }
            }

            public DataColumn CompNoAffColumn
            {
                get { return this.dcCompNoAff; }
            }

            public DataColumn CompNoAffNoAmmColumn
            {
                get { return this.dcCompNoAffNoAmm; }
            }

            public DataColumn ContrAmmSociColumn
            {
                get { return this.dcContrAmmSoci; }
            }

            public DataColumn ContributiSoloLavColumn
            {
                get { return this.dcContributiSoloLav; }
            }

            public DataColumn CostiAggDistrColumn
            {
                get { return this.dcCostiAggDistr; }
            }

            public DataColumn CostiAggFissoColumn
            {
                get { return this.dcCostiAggFisso; }
            }

            public DataColumn CostiDistrColumn
            {
                get { return this.dcCostiDistr; }
            }

            public DataColumn CostiGodBeniTerziColumn
            {
                get { return this.dcCostiGodBeniTerzi; }
            }

            public DataColumn CostiGodiTerziColumn
            {
                get { return this.dcCostiGodiTerzi; }
            }

            public DataColumn CostiMatPrimeColumn
            {
                get { return this.dcCostiMatPrime; }
            }

            public DataColumn DedAutoRegioneColumn
            {
                get { return this.dcDedAutoRegione; }
            }

            public DataColumn DedForfAutColumn
            {
                get { return this.dcDedForfAut; }
            }

            public DataColumn Documentazione_c3Column
            {
                get { return this.dcDocumentazione_c3; }
            }

            public DataColumn EsenteImpSocC3Column
            {
                get { return this.dcEsenteImpSocC3; }
            }

            public DataColumn EsenteImpSocC4Column
            {
                get { return this.dcEsenteImpSocC4; }
            }

            public DataColumn EsistInizialiArt92Column
            {
                get { return this.dcEsistInizialiArt92; }
            }

            public DataColumn EsistInizialiArt93Column
            {
                get { return this.dcEsistInizialiArt93; }
            }

            public DataColumn EsistInizialiArt94Column
            {
                get { return this.dcEsistInizialiArt94; }
            }

            /// <summary>
            /// FlagDedArt66c5Column and FlagDedRegioneColumn below it return Int16 columns
            /// (ordinals 43 and 44).
            /// </summary>
            public DataColumn FlagDedArt66c5Column
            {
                get { return this.dcFlagDedArt66c5; }
            }

            public DataColumn FlagDedRegioneColumn
            {
                get { return this.dcFlagDedRegione; }
            }

            public DataColumn FondiPrevColumn
            {
                get { return this.dcFondiPrev; }
            }

            public DataColumn ForzaQuadroColumn
            {
                get { return this.dcForzaQuadro; }
            }

            public DataColumn G15CoCoCoColumn
            {
                get { return this.dcG15CoCoCo; }
            }

            public DataColumn G15DiCuiProfColumn
            {
                get { return this.dcG15DiCuiProf; }
            }

            public DataColumn G1CodifColumn
            {
                get { return this.dcG1Codif; }
            }

            public DataColumn G1DesAtColumn
            {
                get { return this.dcG1DesAt; }
            }

            public DataColumn ImposteTasseColumn
            {
                get { return this.dcImposteTasse; }
            }

            public DataColumn ImuDedColumn
            {
                get { return this.dcImuDed; }
            }

            public DataColumn IncrLavInterniColumn
            {
                get { return this.dcIncrLavInterni; }
            }

            public DataColumn IndAtColumn
            {
                get { return this.dcIndAt; }
            }

            public DataColumn InsusRimanenzeColumn
            {
                get { return this.dcInsusRimanenze; }
            }

            public DataColumn ManFabImmobColumn
            {
                get { return this.dcManFabImmob; }
            }

            public DataColumn MinConvProdColumn
            {
                get { return this.dcMinConvProd; }
            }

            public DataColumn MinusvCessPartColumn
            {
                get { return this.dcMinusvCessPart; }
            }

            public DataColumn MinusvOrdColumn
            {
                get { return this.dcMinusvOrd; }
            }

            /// <summary>
            /// NumAutoMotoColumn returns an Int16 column (ordinal 60).
            /// </summary>
            public DataColumn NumAutoMotoColumn
            {
                get { return this.dcNumAutoMoto; }
            }

            public DataColumn OneriDivGestColumn
            {
                get { return this.dcOneriDivGest; }
            }

            public DataColumn PatentBox_c2Column
            {
                get { return this.dcPatentBox_c2; }
            }

            public DataColumn PerdCreditiDedColumn
            {
                get { return this.dcPerdCreditiDed; }
            }

            public DataColumn PerdPart_TOTColumn
            {
                get { return this.dcPerdPart_TOT; }
            }

            public DataColumn PlusvCessPartecipColumn
            {
                get { return this.dcPlusvCessPartecip; }
            }

            public DataColumn PlusvPartImpColumn
            {
                get { return this.dcPlusvPartImp; }
            }

            public DataColumn PlusvRamoAz_c1Column
            {
                get { return this.dcPlusvRamoAz_c1; }
            }

            public DataColumn PlusvResidenzaEsteroColumn
            {
                get { return this.dcPlusvResidenzaEstero; }
            }

            public DataColumn ProAtColumn
            {
                get { return this.dcProAt; }
            }

            public DataColumn ProvEse_c1Column
            {
                get { return this.dcProvEse_c1; }
            }

            public DataColumn ProvPartColumn
            {
                get { return this.dcProvPart; }
            }

            /// <summary>
            /// ProvenienzaColumn returns an Int16 column (ordinal 72).
            /// </summary>
            public DataColumn ProvenienzaColumn
            {
                get { return this.dcProvenienza; }
            }

            public DataColumn QuadroChiusoColumn
            {
                get { return this.dcQuadroChiuso; }
            }

            public DataColumn QuoteAmmortamentoColumn
            {
                get { return this.dcQuoteAmmortamento; }
            }

            public DataColumn RecRetiImpreseColumn
            {
                get { return this.dcRecRetiImprese; }
            }

            public DataColumn ReddPart_TOTColumn
            {
                get { return this.dcReddPart_TOT; }
            }

            public DataColumn RicAltreAtt_ForfColumn
            {
                get { return this.dcRicAltreAtt_Forf; }
            }

            public DataColumn RicAltroColumn
            {
                get { return this.dcRicAltro; }
            }

            public DataColumn RicArt145Column
            {
                get { return this.dcRicArt145; }
            }

            public DataColumn RicArt145_FlagDedColumn
            {
                get { return this.dcRicArt145_FlagDed; }
            }

            public DataColumn RicArt85_DedForfColumn
            {
                get { return this.dcRicArt85_DedForf; }
            }

            public DataColumn RicArt85_FlagDedColumn
            {
                get { return this.dcRicArt85_FlagDed; }
            }

            public DataColumn RicArt85_c1Column
            {
                get { return this.dcRicArt85_c1; }
            }

            public DataColumn RicArt85_c2Column
            {
                get { return this.dcRicArt85_c2; }
            }

            public DataColumn RicAttSin_ForfColumn
            {
                get { return this.dcRicAttSin_Forf; }
            }

            public DataColumn RicEno_OleoColumn
            {
                get { return this.dcRicEno_Oleo; }
            }

            public DataColumn RicFontiRinno_ForfColumn
            {
                get { return this.dcRicFontiRinno_Forf; }
            }

            public DataColumn RicProvAttIst_S25Column
            {
                get { return this.dcRicProvAttIst_S25; }
            }

            public DataColumn RicProv_S24Column
            {
                get { return this.dcRicProv_S24; }
            }

            /// <summary>
            /// RicVendPrestColumn returns a Decimal column (ordinal 90). DataType on the returned
            /// object reports System.Decimal.
            /// </summary>
            public DataColumn RicVendPrestColumn
            {
                get { return this.dcRicVendPrest; }
            }

            public DataColumn RicaviAggioColumn
            {
                get { return this.dcRicaviAggio; }
            }

            public DataColumn RimFinAggiColumn
            {
                get { return this.dcRimFinAggi; }
            }

            public DataColumn RimFinaliArt92Column
            {
                get { return this.dcRimFinaliArt92; }
            }

            public DataColumn RimFinaliArt93Column
            {
                get { return this.dcRimFinaliArt93; }
            }

            public DataColumn RimFinaliArt94Column
            {
                get { return this.dcRimFinaliArt94; }
            }

            public DataColumn RisAnteTrasf_S44Column
            {
                get { return this.dcRisAnteTrasf_S44; }
            }

            public DataColumn RisDivCopPerd_S45Column
            {
                get { return this.dcRisDivCopPerd_S45; }
            }

            public DataColumn RisSenzaOrigine_S46Column
            {
                get { return this.dcRisSenzaOrigine_S46; }
            }

            /// <summary>
            /// RitAttColumn, RitBonificiColumn and RitPrecColumn return the three Decimal columns
            /// at ordinals 99 to 101.
            /// </summary>
            public DataColumn RitAttColumn
            {
                get { return this.dcRitAtt; }
            }

            public DataColumn RitBonificiColumn
            {
                get { return this.dcRitBonifici; }
            }

            public DataColumn RitPrecColumn
            {
                get { return this.dcRitPrec; }
            }

            public DataColumn RitProvColumn
            {
                get { return this.dcRitProv; }
            }

            public DataColumn RivGiornaliCancColumn
            {
                get { return this.dcRivGiornaliCanc; }
            }

            public DataColumn SpAcqServiziColumn
            {
                get { return this.dcSpAcqServizi; }
            }

            public DataColumn SpManutDedEsColumn
            {
                get { return this.dcSpManutDedEs; }
            }

            public DataColumn SpNewCostEsCorrColumn
            {
                get { return this.dcSpNewCostEsCorr; }
            }

            public DataColumn SpNewCostEsPrecColumn
            {
                get { return this.dcSpNewCostEsPrec; }
            }

            public DataColumn SpPromozionaliColumn
            {
                get { return this.dcSpPromozionali; }
            }

            public DataColumn SpeAlbColumn
            {
                get { return this.dcSpeAlb; }
            }

            public DataColumn SpeDedParzialeColumn
            {
                get { return this.dcSpeDedParziale; }
            }

            public DataColumn SpeRappDed100Column
            {
                get { return this.dcSpeRappDed100; }
            }

            public DataColumn SpeTrasCorrColumn
            {
                get { return this.dcSpeTrasCorr; }
            }

            public DataColumn SpeseCompNeg_S26Column
            {
                get { return this.dcSpeseCompNeg_S26; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Sys_NumDicColumn returns the only Int32 column (ordinal 115).
            /// </summary>
            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn UtPerdLeaseBackColumn
            {
                get { return this.dcUtPerdLeaseBack; }
            }

            public DataColumn UtiPerdCambiDedColumn
            {
                get { return this.dcUtiPerdCambiDed; }
            }

            public DataColumn UtiliAssociatiColumn
            {
                get { return this.dcUtiliAssociati; }
            }

            /// <summary>
            /// The VarAumVal Column properties return the Int64 columns at ordinals 119 to 126.
            /// </summary>
            public DataColumn VarAumVal01Column
            {
                get { return this.dcVarAumVal01; }
            }

            public DataColumn VarAumVal04Column
            {
                get { return this.dcVarAumVal04; }
            }

            public DataColumn VarAumVal06Column
            {
                get { return this.dcVarAumVal06; }
            }

            public DataColumn VarAumVal12Column
            {
                get { return this.dcVarAumVal12; }
            }

            public DataColumn VarAumVal13Column
            {
                get { return this.dcVarAumVal13; }
            }

            public DataColumn VarAumVal15Column
            {
                get { return this.dcVarAumVal15; }
            }

            public DataColumn VarAumVal20Column
            {
                get { return this.dcVarAumVal20; }
            }

            public DataColumn VarAumVal21Column
            {
                get { return this.dcVarAumVal21; }
            }

            /// <summary>
            /// The VarDimVal Column properties return the Int64 columns at ordinals 127 to 149.
            /// </summary>
            public DataColumn VarDimVal02Column
            {
                get { return this.dcVarDimVal02; }
            }

            public DataColumn VarDimVal04Column
            {
                get { return this.dcVarDimVal04; }
            }

            public DataColumn VarDimVal06Column
            {
                get { return this.dcVarDimVal06; }
            }

            public DataColumn VarDimVal12Column
            {
                get { return this.dcVarDimVal12; }
            }

            public DataColumn VarDimVal20Column
            {
                get { return this.dcVarDimVal20; }
            }

            public DataColumn VarDimVal22Column
            {
                get { return this.dcVarDimVal22; }
            }

            public DataColumn VarDimVal26Column
            {
                get { return this.dcVarDimVal26; }
            }

            public DataColumn VarDimVal27Column
            {
                get { return this.dcVarDimVal27; }
            }

            public DataColumn VarDimVal28Column
            {
                get { return this.dcVarDimVal28; }
            }

            public DataColumn VarDimVal29Column
            {
                get { return this.dcVarDimVal29; }
            }

            public DataColumn VarDimVal34Column
            {
                get { return this.dcVarDimVal34; }
            }

            public DataColumn VarDimVal35Column
            {
                get { return this.dcVarDimVal35; }
            }

            public DataColumn VarDimVal36Column
            {
                get { return this.dcVarDimVal36; }
            }

            public DataColumn VarDimVal37Column
            {
                get { return this.dcVarDimVal37; }
            }

            public DataColumn VarDimVal38Column
            {
                get { return this.dcVarDimVal38; }
            }

            public DataColumn VarDimVal42Column
            {
                get { return this.dcVarDimVal42; }
            }

            public DataColumn VarDimVal43Column
            {
                get { return this.dcVarDimVal43; }
            }

            public DataColumn VarDimVal44Column
            {
                get { return this.dcVarDimVal44; }
            }

            public DataColumn VarDimVal45Column
            {
                get { return this.dcVarDimVal45; }
            }

            public DataColumn VarDimVal47Column
            {
                get { return this.dcVarDimVal47; }
            }

            public DataColumn VarDimVal48Column
            {
                get { return this.dcVarDimVal48; }
            }

            public DataColumn VarDimVal49Column
            {
                get { return this.dcVarDimVal49; }
            }

            /// <summary>
            /// VarDimVal50Column returns the column at ordinal 149, the last in the table.
            /// </summary>
            public DataColumn VarDimVal50Column
            {
                get { return this.dcVarDimVal50; }
            }

            /// <summary>
            /// Counts every DataRow in Rows. This includes rows marked Deleted that AcceptChanges
            /// has not yet removed, and excludes rows made by New_760_044Row but never added.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Casts Rows[index]. Valid indexes run from 0 to Count - 1, and any other index throws
            /// IndexOutOfRangeException. The cast holds because NewRowFromBuilder is the only way
            /// this table creates rows, so every row in Rows is a _760_044Row.
            /// </summary>
            public _760_044Row this[int index]
            {
                get { return (_760_044Row)this.Rows[index]; }
            }

            /// <summary>
            /// DataTable.Clone copies the columns and constraints but not the rows. The copy is
            /// built through this type's internal constructor, and its columns are then rebuilt by
            /// the framework.
            /// </summary>
            public override DataTable Clone()
            {
                _760_044DataTable cln = (_760_044DataTable)base.Clone();
                // Rebinds the copy's column fields to the copy's own columns. Without it, the
                // copy's typed row properties would use fields that may refer to columns not in
                // the copy's Columns.
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Returns a detached row: it has this table's schema, RowState Detached and
            /// DBNull.Value in every cell. It does not enter Rows, and Count stays the same until
            /// it is passed to Add_760_044Row.
            /// </summary>
            public _760_044Row New_760_044Row()
            {
                return (_760_044Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws ArgumentNullException for null and ArgumentException when the row
            /// already belongs to this or another table. On success the row's RowState is Added and
            /// Count grows by one.
            /// </summary>
            public void Add_760_044Row(_760_044Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Enumerates the live Rows collection, including rows in Deleted state, whose fields
            /// throw DeletedRowInaccessibleException when read. Adding or removing rows during the
            /// enumeration throws InvalidOperationException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this whenever it creates a row, whether through NewRow, Rows.Add
            /// with values, ImportRow or loading. Returning _760_044Row here makes every row of the
            /// table carry the typed properties.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_044Row(builder);
            }

            /// <summary>
            /// Tells DataTable which element type to use when it builds row arrays, such as the
            /// results of Select or GetChanges. This keeps those arrays castable to _760_044Row[].
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_044Row);
            }
        }

        public partial class _760_044Row : DataRowBase
        {
            /// <summary>
            /// Typed reference to the owning table, taken once in the constructor. A DataRow never
            /// changes tables, so this stays valid for the row's whole life.
            /// </summary>
            private _760_044DataTable dt760_044;

            /// <summary>
            /// Internal and reached only through NewRowFromBuilder, so every _760_044Row belongs to
            /// a _760_044DataTable from the start.
            /// </summary>
            internal _760_044Row(DataRowBuilder rb) : base(rb)
            {
                // Table is already set by the base DataRow constructor from the builder, so the
                // cast to the typed table holds.
                this.dt760_044 = (_760_044DataTable)this.Table;
            }

            /// <summary>
            /// ChiaveCustom, ordinal 0, String. The getter passes the raw cell and the column name
            /// to GetFieldString, and the cell is DBNull.Value until first set. The setter follows
            /// the three-step pattern below, used by every property in this class.
            /// </summary>
            public string ChiaveCustom
            {
                // Reads the Default version of the cell through the DataRow indexer. On a row in
                // Deleted state this throws DeletedRowInaccessibleException before any helper
                // runs.
                get { return this.GetFieldString(this[this.dt760_044.ChiaveCustomColumn], this.dt760_044.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The current cell value is fetched first so that SetField can see both the
                    // old value and the new one.
                    object objValue = this[this.dt760_044.ChiaveCustomColumn];
                    // SetField takes the old value by ref. Whatever it leaves in objValue is what
                    // the next line stores, so if it leaves objValue unchanged the old value is
                    // written back.
                    this.SetField(ref objValue, value, this.dt760_044.ChiaveCustomColumn.ColumnName);
                    // Writing through the DataRow indexer raises ColumnChanging and ColumnChanged
                    // on the table. Inside BeginEdit the value stays as the Proposed version until
                    // EndEdit, and CancelEdit discards it.
                    this[this.dt760_044.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// ChiavePadre, ordinal 1, String. It reads through GetFieldString like ChiaveCustom,
            /// and nothing in this class keeps the two keys consistent with each other.
            /// </summary>
            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_044.ChiavePadreColumn], this.dt760_044.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ChiavePadreColumn.ColumnName);
                    this[this.dt760_044.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// AccOneriDiv, ordinal 2, is the first long property. The getter calls GetFieldlong
            /// with the raw cell, the column name and the flag false, and every Int64 property in
            /// this class passes the same false.
            /// </summary>
            public long AccOneriDiv
            {
                // The flag false is a fixed argument here. A property that needs another behaviour
                // would have to pass a different value to GetFieldlong.
                get { return this.GetFieldlong(this[this.dt760_044.AccOneriDivColumn], this.dt760_044.AccOneriDivColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AccOneriDivColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AccOneriDivColumn.ColumnName);
                    this[this.dt760_044.AccOneriDivColumn] = objValue;
                }
            }

            /// <summary>
            /// AltreSpDedRicavi, ordinal 3, Int64. Setting 1500 stores the boxed Int64 1500, which
            /// the next read passes to GetFieldlong unchanged.
            /// </summary>
            public long AltreSpDedRicavi
            {
                get { return this.GetFieldlong(this[this.dt760_044.AltreSpDedRicaviColumn], this.dt760_044.AltreSpDedRicaviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AltreSpDedRicaviColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltreSpDedRicaviColumn.ColumnName);
                    this[this.dt760_044.AltreSpDedRicaviColumn] = objValue;
                }
            }

            /// <summary>
            /// AltreSpLavDip, ordinal 4, Int64. The value is whole-number only, so a caller holding
            /// a fractional amount must round it before assigning it, because the property type is
            /// long.
            /// </summary>
            public long AltreSpLavDip
            {
                get { return this.GetFieldlong(this[this.dt760_044.AltreSpLavDipColumn], this.dt760_044.AltreSpLavDipColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AltreSpLavDipColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltreSpLavDipColumn.ColumnName);
                    this[this.dt760_044.AltreSpLavDipColumn] = objValue;
                }
            }

            /// <summary>
            /// AltreSpPiuEsDed, ordinal 5, Int64. Before this row is added, writes change only the
            /// detached row and do not raise events seen by other rows.
            /// </summary>
            public long AltreSpPiuEsDed
            {
                get { return this.GetFieldlong(this[this.dt760_044.AltreSpPiuEsDedColumn], this.dt760_044.AltreSpPiuEsDedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AltreSpPiuEsDedColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltreSpPiuEsDedColumn.ColumnName);
                    this[this.dt760_044.AltreSpPiuEsDedColumn] = objValue;
                }
            }

            /// <summary>
            /// AltriCompNeg, ordinal 6, Int64. A negative long such as -200 is stored as given,
            /// because nothing here checks sign.
            /// </summary>
            public long AltriCompNeg
            {
                get { return this.GetFieldlong(this[this.dt760_044.AltriCompNegColumn], this.dt760_044.AltriCompNegColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AltriCompNegColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltriCompNegColumn.ColumnName);
                    this[this.dt760_044.AltriCompNegColumn] = objValue;
                }
            }

            /// <summary>
            /// AltriCompPos, ordinal 7, Int64. It is a separate cell from AltriCompNeg, so writing
            /// one leaves the other as it was.
            /// </summary>
            public long AltriCompPos
            {
                get { return this.GetFieldlong(this[this.dt760_044.AltriCompPosColumn], this.dt760_044.AltriCompPosColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AltriCompPosColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltriCompPosColumn.ColumnName);
                    this[this.dt760_044.AltriCompPosColumn] = objValue;
                }
            }

            /// <summary>
            /// AltriCostiServ, ordinal 8, Int64. The column name handed to both helpers comes from
            /// AltriCostiServColumn, so it always matches the column actually indexed.
            /// </summary>
            public long AltriCostiServ
            {
                get { return this.GetFieldlong(this[this.dt760_044.AltriCostiServColumn], this.dt760_044.AltriCostiServColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AltriCostiServColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltriCostiServColumn.ColumnName);
                    this[this.dt760_044.AltriCostiServColumn] = objValue;
                }
            }

            /// <summary>
            /// AltriProvFin, ordinal 9, String, read through GetFieldString. No MaxLength is set,
            /// so ADO.NET accepts a string of any length here.
            /// </summary>
            public string AltriProvFin
            {
                get { return this.GetFieldString(this[this.dt760_044.AltriProvFinColumn], this.dt760_044.AltriProvFinColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.AltriProvFinColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltriProvFinColumn.ColumnName);
                    this[this.dt760_044.AltriProvFinColumn] = objValue;
                }
            }

            /// <summary>
            /// AltriRicArt85c1, ordinal 10, Int64. Its name differs from RicArt85_c1 at ordinal 83,
            /// and the two are separate columns.
            /// </summary>
            public long AltriRicArt85c1
            {
                get { return this.GetFieldlong(this[this.dt760_044.AltriRicArt85c1Column], this.dt760_044.AltriRicArt85c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AltriRicArt85c1Column];
                    this.SetField(ref objValue, value, this.dt760_044.AltriRicArt85c1Column.ColumnName);
                    this[this.dt760_044.AltriRicArt85c1Column] = objValue;
                }
            }

            /// <summary>
            /// AltriRicProv, ordinal 11, String. The setter takes a string, so numeric data for
            /// this column must be converted by the caller first.
            /// </summary>
            public string AltriRicProv
            {
                get { return this.GetFieldString(this[this.dt760_044.AltriRicProvColumn], this.dt760_044.AltriRicProvColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.AltriRicProvColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltriRicProvColumn.ColumnName);
                    this[this.dt760_044.AltriRicProvColumn] = objValue;
                }
            }

            /// <summary>
            /// AltriRicavi, ordinal 12, Int64. After AcceptChanges, a later write makes the
            /// Original version hold the previous value until the next AcceptChanges.
            /// </summary>
            public long AltriRicavi
            {
                get { return this.GetFieldlong(this[this.dt760_044.AltriRicaviColumn], this.dt760_044.AltriRicaviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AltriRicaviColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AltriRicaviColumn.ColumnName);
                    this[this.dt760_044.AltriRicaviColumn] = objValue;
                }
            }

            /// <summary>
            /// AmmBeniMobili, ordinal 13, Int64, with GetFieldlong and the flag false.
            /// </summary>
            public long AmmBeniMobili
            {
                get { return this.GetFieldlong(this[this.dt760_044.AmmBeniMobiliColumn], this.dt760_044.AmmBeniMobiliColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AmmBeniMobiliColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AmmBeniMobiliColumn.ColumnName);
                    this[this.dt760_044.AmmBeniMobiliColumn] = objValue;
                }
            }

            /// <summary>
            /// AmmCostiPlur, ordinal 14, Int64. Writing the value it already holds still runs
            /// SetField and the indexer write.
            /// </summary>
            public long AmmCostiPlur
            {
                get { return this.GetFieldlong(this[this.dt760_044.AmmCostiPlurColumn], this.dt760_044.AmmCostiPlurColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.AmmCostiPlurColumn];
                    this.SetField(ref objValue, value, this.dt760_044.AmmCostiPlurColumn.ColumnName);
                    this[this.dt760_044.AmmCostiPlurColumn] = objValue;
                }
            }

            /// <summary>
            /// BeniLocNoFin, ordinal 15, Int64. A row marked Deleted cannot be read here until
            /// RejectChanges restores it.
            /// </summary>
            public long BeniLocNoFin
            {
                get { return this.GetFieldlong(this[this.dt760_044.BeniLocNoFinColumn], this.dt760_044.BeniLocNoFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.BeniLocNoFinColumn];
                    this.SetField(ref objValue, value, this.dt760_044.BeniLocNoFinColumn.ColumnName);
                    this[this.dt760_044.BeniLocNoFinColumn] = objValue;
                }
            }

            /// <summary>
            /// BeniNoSupEuro516, ordinal 16, Int64. The number inside the name is part of the
            /// column name only and plays no role in the code.
            /// </summary>
            public long BeniNoSupEuro516
            {
                get { return this.GetFieldlong(this[this.dt760_044.BeniNoSupEuro516Column], this.dt760_044.BeniNoSupEuro516Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.BeniNoSupEuro516Column];
                    this.SetField(ref objValue, value, this.dt760_044.BeniNoSupEuro516Column.ColumnName);
                    this[this.dt760_044.BeniNoSupEuro516Column] = objValue;
                }
            }

            /// <summary>
            /// BonusCap, ordinal 17, Int64. The largest value the setter can store is
            /// 9,223,372,036,854,775,807.
            /// </summary>
            public long BonusCap
            {
                get { return this.GetFieldlong(this[this.dt760_044.BonusCapColumn], this.dt760_044.BonusCapColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.BonusCapColumn];
                    this.SetField(ref objValue, value, this.dt760_044.BonusCapColumn.ColumnName);
                    this[this.dt760_044.BonusCapColumn] = objValue;
                }
            }

            /// <summary>
            /// CanoniImmobili, ordinal 18, Int64. The cell is DBNull.Value until it is first
            /// assigned, and that is what the getter hands to GetFieldlong for a fresh row.
            /// </summary>
            public long CanoniImmobili
            {
                get { return this.GetFieldlong(this[this.dt760_044.CanoniImmobiliColumn], this.dt760_044.CanoniImmobiliColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CanoniImmobiliColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CanoniImmobiliColumn.ColumnName);
                    this[this.dt760_044.CanoniImmobiliColumn] = objValue;
                }
            }

            /// <summary>
            /// CanoniLocFinanziaria, ordinal 19, Int64. It is read and written only through
            /// CanoniLocFinanziariaColumn, not by ordinal.
            /// </summary>
            public long CanoniLocFinanziaria
            {
                get { return this.GetFieldlong(this[this.dt760_044.CanoniLocFinanziariaColumn], this.dt760_044.CanoniLocFinanziariaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CanoniLocFinanziariaColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CanoniLocFinanziariaColumn.ColumnName);
                    this[this.dt760_044.CanoniLocFinanziariaColumn] = objValue;
                }
            }

            /// <summary>
            /// CapAt, ordinal 20, String, read with GetFieldString.
            /// </summary>
            public string CapAt
            {
                get { return this.GetFieldString(this[this.dt760_044.CapAtColumn], this.dt760_044.CapAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.CapAtColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CapAtColumn.ColumnName);
                    this[this.dt760_044.CapAtColumn] = objValue;
                }
            }

            /// <summary>
            /// CausaEsclStudi, ordinal 21, is the first short property. The getter calls
            /// GetFieldShort with the raw cell and the column name and no flag. The short type
            /// limits values to -32,768 through 32,767.
            /// </summary>
            public short CausaEsclStudi
            {
                get { return this.GetFieldShort(this[this.dt760_044.CausaEsclStudiColumn], this.dt760_044.CausaEsclStudiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.CausaEsclStudiColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CausaEsclStudiColumn.ColumnName);
                    this[this.dt760_044.CausaEsclStudiColumn] = objValue;
                }
            }

            /// <summary>
            /// CodCom, ordinal 22, String. Nothing here validates its content.
            /// </summary>
            public string CodCom
            {
                get { return this.GetFieldString(this[this.dt760_044.CodComColumn], this.dt760_044.CodComColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.CodComColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CodComColumn.ColumnName);
                    this[this.dt760_044.CodComColumn] = objValue;
                }
            }

            /// <summary>
            /// ComAt, ordinal 23, String. It is written independently of CodCom just before it and
            /// of CapAt at ordinal 20.
            /// </summary>
            public string ComAt
            {
                get { return this.GetFieldString(this[this.dt760_044.ComAtColumn], this.dt760_044.ComAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.ComAtColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ComAtColumn.ColumnName);
                    this[this.dt760_044.ComAtColumn] = objValue;
                }
            }

            /// <summary>
            /// CompNegTrasf, ordinal 24, Int64, read through GetFieldlong with false.
            /// </summary>
            public long CompNegTrasf
            {
                get { return this.GetFieldlong(this[this.dt760_044.CompNegTrasfColumn], this.dt760_044.CompNegTrasfColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CompNegTrasfColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CompNegTrasfColumn.ColumnName);
                    this[this.dt760_044.CompNegTrasfColumn] = objValue;
                }
            }

            /// <summary>
            /// CompNoAff, ordinal 25, Int64. It and CompNoAffNoAmm below are separate cells.
            /// </summary>
            public long CompNoAff
            {
                get { return this.GetFieldlong(this[this.dt760_044.CompNoAffColumn], this.dt760_044.CompNoAffColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CompNoAffColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CompNoAffColumn.ColumnName);
                    this[this.dt760_044.CompNoAffColumn] = objValue;
                }
            }

            /// <summary>
            /// CompNoAffNoAmm, ordinal 26, Int64. Nothing here derives it from CompNoAff; each
            /// holds only what was written to it.
            /// </summary>
            public long CompNoAffNoAmm
            {
                get { return this.GetFieldlong(this[this.dt760_044.CompNoAffNoAmmColumn], this.dt760_044.CompNoAffNoAmmColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CompNoAffNoAmmColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CompNoAffNoAmmColumn.ColumnName);
                    this[this.dt760_044.CompNoAffNoAmmColumn] = objValue;
                }
            }

            /// <summary>
            /// ContrAmmSoci, ordinal 27, Int64.
            /// </summary>
            public long ContrAmmSoci
            {
                get { return this.GetFieldlong(this[this.dt760_044.ContrAmmSociColumn], this.dt760_044.ContrAmmSociColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.ContrAmmSociColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ContrAmmSociColumn.ColumnName);
                    this[this.dt760_044.ContrAmmSociColumn] = objValue;
                }
            }

            /// <summary>
            /// ContributiSoloLav, ordinal 28, Int64. Inside BeginEdit, reading returns the proposed
            /// value just written.
            /// </summary>
            public long ContributiSoloLav
            {
                get { return this.GetFieldlong(this[this.dt760_044.ContributiSoloLavColumn], this.dt760_044.ContributiSoloLavColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.ContributiSoloLavColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ContributiSoloLavColumn.ColumnName);
                    this[this.dt760_044.ContributiSoloLavColumn] = objValue;
                }
            }

            /// <summary>
            /// CostiAggDistr, ordinal 29, Int64.
            /// </summary>
            public long CostiAggDistr
            {
                get { return this.GetFieldlong(this[this.dt760_044.CostiAggDistrColumn], this.dt760_044.CostiAggDistrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CostiAggDistrColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CostiAggDistrColumn.ColumnName);
                    this[this.dt760_044.CostiAggDistrColumn] = objValue;
                }
            }

            /// <summary>
            /// CostiAggFisso, ordinal 30, Int64. Assigning 0 stores Int64 0, which is a value
            /// distinct from the DBNull.Value of a cell never set.
            /// </summary>
            public long CostiAggFisso
            {
                get { return this.GetFieldlong(this[this.dt760_044.CostiAggFissoColumn], this.dt760_044.CostiAggFissoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CostiAggFissoColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CostiAggFissoColumn.ColumnName);
                    this[this.dt760_044.CostiAggFissoColumn] = objValue;
                }
            }

            /// <summary>
            /// CostiDistr, ordinal 31, Int64.
            /// </summary>
            public long CostiDistr
            {
                get { return this.GetFieldlong(this[this.dt760_044.CostiDistrColumn], this.dt760_044.CostiDistrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CostiDistrColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CostiDistrColumn.ColumnName);
                    this[this.dt760_044.CostiDistrColumn] = objValue;
                }
            }

            /// <summary>
            /// CostiGodBeniTerzi, ordinal 32, Int64. Its name differs by a few letters from
            /// CostiGodiTerzi at 33, and the two are separate columns.
            /// </summary>
            public long CostiGodBeniTerzi
            {
                get { return this.GetFieldlong(this[this.dt760_044.CostiGodBeniTerziColumn], this.dt760_044.CostiGodBeniTerziColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CostiGodBeniTerziColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CostiGodBeniTerziColumn.ColumnName);
                    this[this.dt760_044.CostiGodBeniTerziColumn] = objValue;
                }
            }

            /// <summary>
            /// CostiGodiTerzi, ordinal 33, Int64. Each of the two similar names has its own Column
            /// property, so mixing them up compiles and silently writes the wrong cell.
            /// </summary>
            public long CostiGodiTerzi
            {
                get { return this.GetFieldlong(this[this.dt760_044.CostiGodiTerziColumn], this.dt760_044.CostiGodiTerziColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CostiGodiTerziColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CostiGodiTerziColumn.ColumnName);
                    this[this.dt760_044.CostiGodiTerziColumn] = objValue;
                }
            }

            /// <summary>
            /// CostiMatPrime, ordinal 34, Int64.
            /// </summary>
            public long CostiMatPrime
            {
                get { return this.GetFieldlong(this[this.dt760_044.CostiMatPrimeColumn], this.dt760_044.CostiMatPrimeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.CostiMatPrimeColumn];
                    this.SetField(ref objValue, value, this.dt760_044.CostiMatPrimeColumn.ColumnName);
                    this[this.dt760_044.CostiMatPrimeColumn] = objValue;
                }
            }

            /// <summary>
            /// DedAutoRegione, ordinal 35, Int64. It is a separate column from FlagDedRegione, the
            /// Int16 column at 44.
            /// </summary>
            public long DedAutoRegione
            {
                get { return this.GetFieldlong(this[this.dt760_044.DedAutoRegioneColumn], this.dt760_044.DedAutoRegioneColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.DedAutoRegioneColumn];
                    this.SetField(ref objValue, value, this.dt760_044.DedAutoRegioneColumn.ColumnName);
                    this[this.dt760_044.DedAutoRegioneColumn] = objValue;
                }
            }

            /// <summary>
            /// DedForfAut, ordinal 36, Int64.
            /// </summary>
            public long DedForfAut
            {
                get { return this.GetFieldlong(this[this.dt760_044.DedForfAutColumn], this.dt760_044.DedForfAutColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.DedForfAutColumn];
                    this.SetField(ref objValue, value, this.dt760_044.DedForfAutColumn.ColumnName);
                    this[this.dt760_044.DedForfAutColumn] = objValue;
                }
            }

            /// <summary>
            /// Documentazione_c3, ordinal 37, Int64. The suffix is only part of the name.
            /// </summary>
            public long Documentazione_c3
            {
                get { return this.GetFieldlong(this[this.dt760_044.Documentazione_c3Column], this.dt760_044.Documentazione_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.Documentazione_c3Column];
                    this.SetField(ref objValue, value, this.dt760_044.Documentazione_c3Column.ColumnName);
                    this[this.dt760_044.Documentazione_c3Column] = objValue;
                }
            }

            /// <summary>
            /// EsenteImpSocC3, ordinal 38, Int64.
            /// </summary>
            public long EsenteImpSocC3
            {
                get { return this.GetFieldlong(this[this.dt760_044.EsenteImpSocC3Column], this.dt760_044.EsenteImpSocC3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.EsenteImpSocC3Column];
                    this.SetField(ref objValue, value, this.dt760_044.EsenteImpSocC3Column.ColumnName);
                    this[this.dt760_044.EsenteImpSocC3Column] = objValue;
                }
            }

            /// <summary>
            /// EsenteImpSocC4, ordinal 39, Int64. It is independent of EsenteImpSocC3.
            /// </summary>
            public long EsenteImpSocC4
            {
                get { return this.GetFieldlong(this[this.dt760_044.EsenteImpSocC4Column], this.dt760_044.EsenteImpSocC4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.EsenteImpSocC4Column];
                    this.SetField(ref objValue, value, this.dt760_044.EsenteImpSocC4Column.ColumnName);
                    this[this.dt760_044.EsenteImpSocC4Column] = objValue;
                }
            }

            /// <summary>
            /// EsistInizialiArt92, ordinal 40, Int64. It shares its suffix with RimFinaliArt92 at
            /// 93, but nothing here links the two columns.
            /// </summary>
            public long EsistInizialiArt92
            {
                get { return this.GetFieldlong(this[this.dt760_044.EsistInizialiArt92Column], this.dt760_044.EsistInizialiArt92Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.EsistInizialiArt92Column];
                    this.SetField(ref objValue, value, this.dt760_044.EsistInizialiArt92Column.ColumnName);
                    this[this.dt760_044.EsistInizialiArt92Column] = objValue;
                }
            }

            /// <summary>
            /// EsistInizialiArt93, ordinal 41, Int64.
            /// </summary>
            public long EsistInizialiArt93
            {
                get { return this.GetFieldlong(this[this.dt760_044.EsistInizialiArt93Column], this.dt760_044.EsistInizialiArt93Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.EsistInizialiArt93Column];
                    this.SetField(ref objValue, value, this.dt760_044.EsistInizialiArt93Column.ColumnName);
                    this[this.dt760_044.EsistInizialiArt93Column] = objValue;
                }
            }

            /// <summary>
            /// EsistInizialiArt94, ordinal 42, Int64.
            /// </summary>
            public long EsistInizialiArt94
            {
                get { return this.GetFieldlong(this[this.dt760_044.EsistInizialiArt94Column], this.dt760_044.EsistInizialiArt94Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.EsistInizialiArt94Column];
                    this.SetField(ref objValue, value, this.dt760_044.EsistInizialiArt94Column.ColumnName);
                    this[this.dt760_044.EsistInizialiArt94Column] = objValue;
                }
            }

            /// <summary>
            /// FlagDedArt66c5, ordinal 43, short, read through GetFieldShort. Setting 1 stores
            /// Int16 1.
            /// </summary>
            public short FlagDedArt66c5
            {
                get { return this.GetFieldShort(this[this.dt760_044.FlagDedArt66c5Column], this.dt760_044.FlagDedArt66c5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.FlagDedArt66c5Column];
                    this.SetField(ref objValue, value, this.dt760_044.FlagDedArt66c5Column.ColumnName);
                    this[this.dt760_044.FlagDedArt66c5Column] = objValue;
                }
            }

            /// <summary>
            /// FlagDedRegione, ordinal 44, short. Like every Int16 property, it passes no flag to
            /// GetFieldShort.
            /// </summary>
            public short FlagDedRegione
            {
                get { return this.GetFieldShort(this[this.dt760_044.FlagDedRegioneColumn], this.dt760_044.FlagDedRegioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.FlagDedRegioneColumn];
                    this.SetField(ref objValue, value, this.dt760_044.FlagDedRegioneColumn.ColumnName);
                    this[this.dt760_044.FlagDedRegioneColumn] = objValue;
                }
            }

            /// <summary>
            /// FondiPrev, ordinal 45, Int64.
            /// </summary>
            public long FondiPrev
            {
                get { return this.GetFieldlong(this[this.dt760_044.FondiPrevColumn], this.dt760_044.FondiPrevColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.FondiPrevColumn];
                    this.SetField(ref objValue, value, this.dt760_044.FondiPrevColumn.ColumnName);
                    this[this.dt760_044.FondiPrevColumn] = objValue;
                }
            }

            /// <summary>
            /// ForzaQuadro, ordinal 46, String. It is the only String column between FondiPrev and
            /// G1Codif.
            /// </summary>
            public string ForzaQuadro
            {
                get { return this.GetFieldString(this[this.dt760_044.ForzaQuadroColumn], this.dt760_044.ForzaQuadroColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.ForzaQuadroColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ForzaQuadroColumn.ColumnName);
                    this[this.dt760_044.ForzaQuadroColumn] = objValue;
                }
            }

            /// <summary>
            /// G15CoCoCo, ordinal 47, Int64. Ordinal sorting places it before G1Codif, because '5'
            /// sorts before 'C'.
            /// </summary>
            public long G15CoCoCo
            {
                get { return this.GetFieldlong(this[this.dt760_044.G15CoCoCoColumn], this.dt760_044.G15CoCoCoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.G15CoCoCoColumn];
                    this.SetField(ref objValue, value, this.dt760_044.G15CoCoCoColumn.ColumnName);
                    this[this.dt760_044.G15CoCoCoColumn] = objValue;
                }
            }

            /// <summary>
            /// G15DiCuiProf, ordinal 48, Int64. It is stored separately from G15CoCoCo, and nothing
            /// here compares the two.
            /// </summary>
            public long G15DiCuiProf
            {
                get { return this.GetFieldlong(this[this.dt760_044.G15DiCuiProfColumn], this.dt760_044.G15DiCuiProfColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.G15DiCuiProfColumn];
                    this.SetField(ref objValue, value, this.dt760_044.G15DiCuiProfColumn.ColumnName);
                    this[this.dt760_044.G15DiCuiProfColumn] = objValue;
                }
            }

            /// <summary>
            /// G1Codif, ordinal 49, String.
            /// </summary>
            public string G1Codif
            {
                get { return this.GetFieldString(this[this.dt760_044.G1CodifColumn], this.dt760_044.G1CodifColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.G1CodifColumn];
                    this.SetField(ref objValue, value, this.dt760_044.G1CodifColumn.ColumnName);
                    this[this.dt760_044.G1CodifColumn] = objValue;
                }
            }

            /// <summary>
            /// G1DesAt, ordinal 50, String.
            /// </summary>
            public string G1DesAt
            {
                get { return this.GetFieldString(this[this.dt760_044.G1DesAtColumn], this.dt760_044.G1DesAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.G1DesAtColumn];
                    this.SetField(ref objValue, value, this.dt760_044.G1DesAtColumn.ColumnName);
                    this[this.dt760_044.G1DesAtColumn] = objValue;
                }
            }

            /// <summary>
            /// ImposteTasse, ordinal 51, Int64.
            /// </summary>
            public long ImposteTasse
            {
                get { return this.GetFieldlong(this[this.dt760_044.ImposteTasseColumn], this.dt760_044.ImposteTasseColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.ImposteTasseColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ImposteTasseColumn.ColumnName);
                    this[this.dt760_044.ImposteTasseColumn] = objValue;
                }
            }

            /// <summary>
            /// ImuDed, ordinal 52, Int64.
            /// </summary>
            public long ImuDed
            {
                get { return this.GetFieldlong(this[this.dt760_044.ImuDedColumn], this.dt760_044.ImuDedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.ImuDedColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ImuDedColumn.ColumnName);
                    this[this.dt760_044.ImuDedColumn] = objValue;
                }
            }

            /// <summary>
            /// IncrLavInterni, ordinal 53, Int64.
            /// </summary>
            public long IncrLavInterni
            {
                get { return this.GetFieldlong(this[this.dt760_044.IncrLavInterniColumn], this.dt760_044.IncrLavInterniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.IncrLavInterniColumn];
                    this.SetField(ref objValue, value, this.dt760_044.IncrLavInterniColumn.ColumnName);
                    this[this.dt760_044.IncrLavInterniColumn] = objValue;
                }
            }

            /// <summary>
            /// IndAt, ordinal 54, String.
            /// </summary>
            public string IndAt
            {
                get { return this.GetFieldString(this[this.dt760_044.IndAtColumn], this.dt760_044.IndAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.IndAtColumn];
                    this.SetField(ref objValue, value, this.dt760_044.IndAtColumn.ColumnName);
                    this[this.dt760_044.IndAtColumn] = objValue;
                }
            }

            /// <summary>
            /// InsusRimanenze, ordinal 55, is a String column despite its neighbours being numeric,
            /// so callers pass text rather than a number.
            /// </summary>
            public string InsusRimanenze
            {
                get { return this.GetFieldString(this[this.dt760_044.InsusRimanenzeColumn], this.dt760_044.InsusRimanenzeColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.InsusRimanenzeColumn];
                    this.SetField(ref objValue, value, this.dt760_044.InsusRimanenzeColumn.ColumnName);
                    this[this.dt760_044.InsusRimanenzeColumn] = objValue;
                }
            }

            /// <summary>
            /// ManFabImmob, ordinal 56, Int64.
            /// </summary>
            public long ManFabImmob
            {
                get { return this.GetFieldlong(this[this.dt760_044.ManFabImmobColumn], this.dt760_044.ManFabImmobColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.ManFabImmobColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ManFabImmobColumn.ColumnName);
                    this[this.dt760_044.ManFabImmobColumn] = objValue;
                }
            }

            /// <summary>
            /// MinConvProd, ordinal 57, Int64.
            /// </summary>
            public long MinConvProd
            {
                get { return this.GetFieldlong(this[this.dt760_044.MinConvProdColumn], this.dt760_044.MinConvProdColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.MinConvProdColumn];
                    this.SetField(ref objValue, value, this.dt760_044.MinConvProdColumn.ColumnName);
                    this[this.dt760_044.MinConvProdColumn] = objValue;
                }
            }

            /// <summary>
            /// MinusvCessPart, ordinal 58, Int64. It is separate from PlusvCessPartecip at 65.
            /// </summary>
            public long MinusvCessPart
            {
                get { return this.GetFieldlong(this[this.dt760_044.MinusvCessPartColumn], this.dt760_044.MinusvCessPartColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.MinusvCessPartColumn];
                    this.SetField(ref objValue, value, this.dt760_044.MinusvCessPartColumn.ColumnName);
                    this[this.dt760_044.MinusvCessPartColumn] = objValue;
                }
            }

            /// <summary>
            /// MinusvOrd, ordinal 59, Int64.
            /// </summary>
            public long MinusvOrd
            {
                get { return this.GetFieldlong(this[this.dt760_044.MinusvOrdColumn], this.dt760_044.MinusvOrdColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.MinusvOrdColumn];
                    this.SetField(ref objValue, value, this.dt760_044.MinusvOrdColumn.ColumnName);
                    this[this.dt760_044.MinusvOrdColumn] = objValue;
                }
            }

            /// <summary>
            /// NumAutoMoto, ordinal 60, short. A count above 32,767 cannot be assigned, because the
            /// property type is short.
            /// </summary>
            public short NumAutoMoto
            {
                get { return this.GetFieldShort(this[this.dt760_044.NumAutoMotoColumn], this.dt760_044.NumAutoMotoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.NumAutoMotoColumn];
                    this.SetField(ref objValue, value, this.dt760_044.NumAutoMotoColumn.ColumnName);
                    this[this.dt760_044.NumAutoMotoColumn] = objValue;
                }
            }

            /// <summary>
            /// OneriDivGest, ordinal 61, Int64. It is independent of AccOneriDiv at ordinal 2.
            /// </summary>
            public long OneriDivGest
            {
                get { return this.GetFieldlong(this[this.dt760_044.OneriDivGestColumn], this.dt760_044.OneriDivGestColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.OneriDivGestColumn];
                    this.SetField(ref objValue, value, this.dt760_044.OneriDivGestColumn.ColumnName);
                    this[this.dt760_044.OneriDivGestColumn] = objValue;
                }
            }

            /// <summary>
            /// PatentBox_c2, ordinal 62, Int64.
            /// </summary>
            public long PatentBox_c2
            {
                get { return this.GetFieldlong(this[this.dt760_044.PatentBox_c2Column], this.dt760_044.PatentBox_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.PatentBox_c2Column];
                    this.SetField(ref objValue, value, this.dt760_044.PatentBox_c2Column.ColumnName);
                    this[this.dt760_044.PatentBox_c2Column] = objValue;
                }
            }

            /// <summary>
            /// PerdCreditiDed, ordinal 63, Int64.
            /// </summary>
            public long PerdCreditiDed
            {
                get { return this.GetFieldlong(this[this.dt760_044.PerdCreditiDedColumn], this.dt760_044.PerdCreditiDedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.PerdCreditiDedColumn];
                    this.SetField(ref objValue, value, this.dt760_044.PerdCreditiDedColumn.ColumnName);
                    this[this.dt760_044.PerdCreditiDedColumn] = objValue;
                }
            }

            /// <summary>
            /// PerdPart_TOT, ordinal 64, Int64. Despite the suffix, nothing here sums other columns
            /// into it; it holds only what is assigned.
            /// </summary>
            public long PerdPart_TOT
            {
                get { return this.GetFieldlong(this[this.dt760_044.PerdPart_TOTColumn], this.dt760_044.PerdPart_TOTColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.PerdPart_TOTColumn];
                    this.SetField(ref objValue, value, this.dt760_044.PerdPart_TOTColumn.ColumnName);
                    this[this.dt760_044.PerdPart_TOTColumn] = objValue;
                }
            }

            /// <summary>
            /// PlusvCessPartecip, ordinal 65, Int64.
            /// </summary>
            public long PlusvCessPartecip
            {
                get { return this.GetFieldlong(this[this.dt760_044.PlusvCessPartecipColumn], this.dt760_044.PlusvCessPartecipColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.PlusvCessPartecipColumn];
                    this.SetField(ref objValue, value, this.dt760_044.PlusvCessPartecipColumn.ColumnName);
                    this[this.dt760_044.PlusvCessPartecipColumn] = objValue;
                }
            }

            /// <summary>
            /// PlusvPartImp, ordinal 66, Int64.
            /// </summary>
            public long PlusvPartImp
            {
                get { return this.GetFieldlong(this[this.dt760_044.PlusvPartImpColumn], this.dt760_044.PlusvPartImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.PlusvPartImpColumn];
                    this.SetField(ref objValue, value, this.dt760_044.PlusvPartImpColumn.ColumnName);
                    this[this.dt760_044.PlusvPartImpColumn] = objValue;
                }
            }

            /// <summary>
            /// PlusvRamoAz_c1, ordinal 67, Int64.
            /// </summary>
            public long PlusvRamoAz_c1
            {
                get { return this.GetFieldlong(this[this.dt760_044.PlusvRamoAz_c1Column], this.dt760_044.PlusvRamoAz_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.PlusvRamoAz_c1Column];
                    this.SetField(ref objValue, value, this.dt760_044.PlusvRamoAz_c1Column.ColumnName);
                    this[this.dt760_044.PlusvRamoAz_c1Column] = objValue;
                }
            }

            /// <summary>
            /// PlusvResidenzaEstero, ordinal 68, Int64.
            /// </summary>
            public long PlusvResidenzaEstero
            {
                get { return this.GetFieldlong(this[this.dt760_044.PlusvResidenzaEsteroColumn], this.dt760_044.PlusvResidenzaEsteroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.PlusvResidenzaEsteroColumn];
                    this.SetField(ref objValue, value, this.dt760_044.PlusvResidenzaEsteroColumn.ColumnName);
                    this[this.dt760_044.PlusvResidenzaEsteroColumn] = objValue;
                }
            }

            /// <summary>
            /// ProAt, ordinal 69, String.
            /// </summary>
            public string ProAt
            {
                get { return this.GetFieldString(this[this.dt760_044.ProAtColumn], this.dt760_044.ProAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.ProAtColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ProAtColumn.ColumnName);
                    this[this.dt760_044.ProAtColumn] = objValue;
                }
            }

            /// <summary>
            /// ProvEse_c1, ordinal 70, Int64, the only numeric column between the String columns
            /// ProAt and ProvPart.
            /// </summary>
            public long ProvEse_c1
            {
                get { return this.GetFieldlong(this[this.dt760_044.ProvEse_c1Column], this.dt760_044.ProvEse_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.ProvEse_c1Column];
                    this.SetField(ref objValue, value, this.dt760_044.ProvEse_c1Column.ColumnName);
                    this[this.dt760_044.ProvEse_c1Column] = objValue;
                }
            }

            /// <summary>
            /// ProvPart, ordinal 71, String.
            /// </summary>
            public string ProvPart
            {
                get { return this.GetFieldString(this[this.dt760_044.ProvPartColumn], this.dt760_044.ProvPartColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.ProvPartColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ProvPartColumn.ColumnName);
                    this[this.dt760_044.ProvPartColumn] = objValue;
                }
            }

            /// <summary>
            /// Provenienza, ordinal 72, short, read through GetFieldShort.
            /// </summary>
            public short Provenienza
            {
                get { return this.GetFieldShort(this[this.dt760_044.ProvenienzaColumn], this.dt760_044.ProvenienzaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.ProvenienzaColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ProvenienzaColumn.ColumnName);
                    this[this.dt760_044.ProvenienzaColumn] = objValue;
                }
            }

            /// <summary>
            /// QuadroChiuso, ordinal 73, String. The setter takes any string, and nothing in this
            /// class restricts its values.
            /// </summary>
            public string QuadroChiuso
            {
                get { return this.GetFieldString(this[this.dt760_044.QuadroChiusoColumn], this.dt760_044.QuadroChiusoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.QuadroChiusoColumn];
                    this.SetField(ref objValue, value, this.dt760_044.QuadroChiusoColumn.ColumnName);
                    this[this.dt760_044.QuadroChiusoColumn] = objValue;
                }
            }

            /// <summary>
            /// QuoteAmmortamento, ordinal 74, Int64.
            /// </summary>
            public long QuoteAmmortamento
            {
                get { return this.GetFieldlong(this[this.dt760_044.QuoteAmmortamentoColumn], this.dt760_044.QuoteAmmortamentoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.QuoteAmmortamentoColumn];
                    this.SetField(ref objValue, value, this.dt760_044.QuoteAmmortamentoColumn.ColumnName);
                    this[this.dt760_044.QuoteAmmortamentoColumn] = objValue;
                }
            }

            /// <summary>
            /// RecRetiImprese, ordinal 75, Int64.
            /// </summary>
            public long RecRetiImprese
            {
                get { return this.GetFieldlong(this[this.dt760_044.RecRetiImpreseColumn], this.dt760_044.RecRetiImpreseColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RecRetiImpreseColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RecRetiImpreseColumn.ColumnName);
                    this[this.dt760_044.RecRetiImpreseColumn] = objValue;
                }
            }

            /// <summary>
            /// ReddPart_TOT, ordinal 76, Int64. Like PerdPart_TOT, it is a plain stored value with
            /// no computation.
            /// </summary>
            public long ReddPart_TOT
            {
                get { return this.GetFieldlong(this[this.dt760_044.ReddPart_TOTColumn], this.dt760_044.ReddPart_TOTColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.ReddPart_TOTColumn];
                    this.SetField(ref objValue, value, this.dt760_044.ReddPart_TOTColumn.ColumnName);
                    this[this.dt760_044.ReddPart_TOTColumn] = objValue;
                }
            }

            /// <summary>
            /// RicAltreAtt_Forf, ordinal 77, Int64.
            /// </summary>
            public long RicAltreAtt_Forf
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicAltreAtt_ForfColumn], this.dt760_044.RicAltreAtt_ForfColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicAltreAtt_ForfColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicAltreAtt_ForfColumn.ColumnName);
                    this[this.dt760_044.RicAltreAtt_ForfColumn] = objValue;
                }
            }

            /// <summary>
            /// RicAltro, ordinal 78, Int64.
            /// </summary>
            public long RicAltro
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicAltroColumn], this.dt760_044.RicAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicAltroColumn.ColumnName);
                    this[this.dt760_044.RicAltroColumn] = objValue;
                }
            }

            /// <summary>
            /// RicArt145, ordinal 79, Int64. Its companion RicArt145_FlagDed is a short column at
            /// 80.
            /// </summary>
            public long RicArt145
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicArt145Column], this.dt760_044.RicArt145Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicArt145Column];
                    this.SetField(ref objValue, value, this.dt760_044.RicArt145Column.ColumnName);
                    this[this.dt760_044.RicArt145Column] = objValue;
                }
            }

            /// <summary>
            /// RicArt145_FlagDed, ordinal 80, short. Setting it leaves RicArt145 untouched.
            /// </summary>
            public short RicArt145_FlagDed
            {
                get { return this.GetFieldShort(this[this.dt760_044.RicArt145_FlagDedColumn], this.dt760_044.RicArt145_FlagDedColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.RicArt145_FlagDedColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicArt145_FlagDedColumn.ColumnName);
                    this[this.dt760_044.RicArt145_FlagDedColumn] = objValue;
                }
            }

            /// <summary>
            /// RicArt85_DedForf, ordinal 81, Int64.
            /// </summary>
            public long RicArt85_DedForf
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicArt85_DedForfColumn], this.dt760_044.RicArt85_DedForfColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicArt85_DedForfColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicArt85_DedForfColumn.ColumnName);
                    this[this.dt760_044.RicArt85_DedForfColumn] = objValue;
                }
            }

            /// <summary>
            /// RicArt85_FlagDed, ordinal 82, short, read through GetFieldShort.
            /// </summary>
            public short RicArt85_FlagDed
            {
                get { return this.GetFieldShort(this[this.dt760_044.RicArt85_FlagDedColumn], this.dt760_044.RicArt85_FlagDedColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.RicArt85_FlagDedColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicArt85_FlagDedColumn.ColumnName);
                    this[this.dt760_044.RicArt85_FlagDedColumn] = objValue;
                }
            }

            /// <summary>
            /// RicArt85_c1, ordinal 83, Int64.
            /// </summary>
            public long RicArt85_c1
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicArt85_c1Column], this.dt760_044.RicArt85_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicArt85_c1Column];
                    this.SetField(ref objValue, value, this.dt760_044.RicArt85_c1Column.ColumnName);
                    this[this.dt760_044.RicArt85_c1Column] = objValue;
                }
            }

            /// <summary>
            /// RicArt85_c2, ordinal 84, Int64.
            /// </summary>
            public long RicArt85_c2
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicArt85_c2Column], this.dt760_044.RicArt85_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicArt85_c2Column];
                    this.SetField(ref objValue, value, this.dt760_044.RicArt85_c2Column.ColumnName);
                    this[this.dt760_044.RicArt85_c2Column] = objValue;
                }
            }

            /// <summary>
            /// RicAttSin_Forf, ordinal 85, Int64.
            /// </summary>
            public long RicAttSin_Forf
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicAttSin_ForfColumn], this.dt760_044.RicAttSin_ForfColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicAttSin_ForfColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicAttSin_ForfColumn.ColumnName);
                    this[this.dt760_044.RicAttSin_ForfColumn] = objValue;
                }
            }

            /// <summary>
            /// RicEno_Oleo, ordinal 86, Int64.
            /// </summary>
            public long RicEno_Oleo
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicEno_OleoColumn], this.dt760_044.RicEno_OleoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicEno_OleoColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicEno_OleoColumn.ColumnName);
                    this[this.dt760_044.RicEno_OleoColumn] = objValue;
                }
            }

            /// <summary>
            /// RicFontiRinno_Forf, ordinal 87, Int64.
            /// </summary>
            public long RicFontiRinno_Forf
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicFontiRinno_ForfColumn], this.dt760_044.RicFontiRinno_ForfColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicFontiRinno_ForfColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicFontiRinno_ForfColumn.ColumnName);
                    this[this.dt760_044.RicFontiRinno_ForfColumn] = objValue;
                }
            }

            /// <summary>
            /// RicProvAttIst_S25, ordinal 88, Int64.
            /// </summary>
            public long RicProvAttIst_S25
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicProvAttIst_S25Column], this.dt760_044.RicProvAttIst_S25Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicProvAttIst_S25Column];
                    this.SetField(ref objValue, value, this.dt760_044.RicProvAttIst_S25Column.ColumnName);
                    this[this.dt760_044.RicProvAttIst_S25Column] = objValue;
                }
            }

            /// <summary>
            /// RicProv_S24, ordinal 89, Int64.
            /// </summary>
            public long RicProv_S24
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicProv_S24Column], this.dt760_044.RicProv_S24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicProv_S24Column];
                    this.SetField(ref objValue, value, this.dt760_044.RicProv_S24Column.ColumnName);
                    this[this.dt760_044.RicProv_S24Column] = objValue;
                }
            }

            /// <summary>
            /// RicVendPrest, ordinal 90, is the first decimal property. The getter calls
            /// GetFieldDec with the raw cell, the column name and the flag false. Assigning
            /// 1000.25m stores Decimal 1000.25 exactly.
            /// </summary>
            public decimal RicVendPrest
            {
                // GetFieldDec receives the same false flag that GetFieldlong gets in the Int64
                // properties. All four Decimal properties pass it.
                get { return this.GetFieldDec(this[this.dt760_044.RicVendPrestColumn], this.dt760_044.RicVendPrestColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicVendPrestColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicVendPrestColumn.ColumnName);
                    this[this.dt760_044.RicVendPrestColumn] = objValue;
                }
            }

            /// <summary>
            /// RicaviAggio, ordinal 91, Int64. It sorts after RicVendPrest because 'a' follows 'V'
            /// in ordinal order.
            /// </summary>
            public long RicaviAggio
            {
                get { return this.GetFieldlong(this[this.dt760_044.RicaviAggioColumn], this.dt760_044.RicaviAggioColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RicaviAggioColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RicaviAggioColumn.ColumnName);
                    this[this.dt760_044.RicaviAggioColumn] = objValue;
                }
            }

            /// <summary>
            /// RimFinAggi, ordinal 92, Int64.
            /// </summary>
            public long RimFinAggi
            {
                get { return this.GetFieldlong(this[this.dt760_044.RimFinAggiColumn], this.dt760_044.RimFinAggiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RimFinAggiColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RimFinAggiColumn.ColumnName);
                    this[this.dt760_044.RimFinAggiColumn] = objValue;
                }
            }

            /// <summary>
            /// RimFinaliArt92, ordinal 93, Int64.
            /// </summary>
            public long RimFinaliArt92
            {
                get { return this.GetFieldlong(this[this.dt760_044.RimFinaliArt92Column], this.dt760_044.RimFinaliArt92Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RimFinaliArt92Column];
                    this.SetField(ref objValue, value, this.dt760_044.RimFinaliArt92Column.ColumnName);
                    this[this.dt760_044.RimFinaliArt92Column] = objValue;
                }
            }

            /// <summary>
            /// RimFinaliArt93, ordinal 94, Int64.
            /// </summary>
            public long RimFinaliArt93
            {
                get { return this.GetFieldlong(this[this.dt760_044.RimFinaliArt93Column], this.dt760_044.RimFinaliArt93Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RimFinaliArt93Column];
                    this.SetField(ref objValue, value, this.dt760_044.RimFinaliArt93Column.ColumnName);
                    this[this.dt760_044.RimFinaliArt93Column] = objValue;
                }
            }

            /// <summary>
            /// RimFinaliArt94, ordinal 95, Int64.
            /// </summary>
            public long RimFinaliArt94
            {
                get { return this.GetFieldlong(this[this.dt760_044.RimFinaliArt94Column], this.dt760_044.RimFinaliArt94Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RimFinaliArt94Column];
                    this.SetField(ref objValue, value, this.dt760_044.RimFinaliArt94Column.ColumnName);
                    this[this.dt760_044.RimFinaliArt94Column] = objValue;
                }
            }

            /// <summary>
            /// RisAnteTrasf_S44, ordinal 96, Int64.
            /// </summary>
            public long RisAnteTrasf_S44
            {
                get { return this.GetFieldlong(this[this.dt760_044.RisAnteTrasf_S44Column], this.dt760_044.RisAnteTrasf_S44Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RisAnteTrasf_S44Column];
                    this.SetField(ref objValue, value, this.dt760_044.RisAnteTrasf_S44Column.ColumnName);
                    this[this.dt760_044.RisAnteTrasf_S44Column] = objValue;
                }
            }

            /// <summary>
            /// RisDivCopPerd_S45, ordinal 97, Int64.
            /// </summary>
            public long RisDivCopPerd_S45
            {
                get { return this.GetFieldlong(this[this.dt760_044.RisDivCopPerd_S45Column], this.dt760_044.RisDivCopPerd_S45Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RisDivCopPerd_S45Column];
                    this.SetField(ref objValue, value, this.dt760_044.RisDivCopPerd_S45Column.ColumnName);
                    this[this.dt760_044.RisDivCopPerd_S45Column] = objValue;
                }
            }

            /// <summary>
            /// RisSenzaOrigine_S46, ordinal 98, Int64.
            /// </summary>
            public long RisSenzaOrigine_S46
            {
                get { return this.GetFieldlong(this[this.dt760_044.RisSenzaOrigine_S46Column], this.dt760_044.RisSenzaOrigine_S46Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RisSenzaOrigine_S46Column];
                    this.SetField(ref objValue, value, this.dt760_044.RisSenzaOrigine_S46Column.ColumnName);
                    this[this.dt760_044.RisSenzaOrigine_S46Column] = objValue;
                }
            }

            /// <summary>
            /// RitAtt, ordinal 99, decimal, read with GetFieldDec and false. Fractional values such
            /// as 12.34m are kept as given.
            /// </summary>
            public decimal RitAtt
            {
                get { return this.GetFieldDec(this[this.dt760_044.RitAttColumn], this.dt760_044.RitAttColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RitAttColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RitAttColumn.ColumnName);
                    this[this.dt760_044.RitAttColumn] = objValue;
                }
            }

            /// <summary>
            /// RitBonifici, ordinal 100, decimal.
            /// </summary>
            public decimal RitBonifici
            {
                get { return this.GetFieldDec(this[this.dt760_044.RitBonificiColumn], this.dt760_044.RitBonificiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RitBonificiColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RitBonificiColumn.ColumnName);
                    this[this.dt760_044.RitBonificiColumn] = objValue;
                }
            }

            /// <summary>
            /// RitPrec, ordinal 101, decimal. Decimal holds up to 28 to 29 significant digits, so
            /// 0.1m + 0.2m stored here reads back as exactly 0.3.
            /// </summary>
            public decimal RitPrec
            {
                get { return this.GetFieldDec(this[this.dt760_044.RitPrecColumn], this.dt760_044.RitPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RitPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RitPrecColumn.ColumnName);
                    this[this.dt760_044.RitPrecColumn] = objValue;
                }
            }

            /// <summary>
            /// RitProv, ordinal 102, String, directly after the Decimal Rit columns.
            /// </summary>
            public string RitProv
            {
                get { return this.GetFieldString(this[this.dt760_044.RitProvColumn], this.dt760_044.RitProvColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.RitProvColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RitProvColumn.ColumnName);
                    this[this.dt760_044.RitProvColumn] = objValue;
                }
            }

            /// <summary>
            /// RivGiornaliCanc, ordinal 103, Int64.
            /// </summary>
            public long RivGiornaliCanc
            {
                get { return this.GetFieldlong(this[this.dt760_044.RivGiornaliCancColumn], this.dt760_044.RivGiornaliCancColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.RivGiornaliCancColumn];
                    this.SetField(ref objValue, value, this.dt760_044.RivGiornaliCancColumn.ColumnName);
                    this[this.dt760_044.RivGiornaliCancColumn] = objValue;
                }
            }

            /// <summary>
            /// SpAcqServizi, ordinal 104, Int64. The Sp names with an uppercase letter after Sp
            /// come before SpeAlb at 109.
            /// </summary>
            public long SpAcqServizi
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpAcqServiziColumn], this.dt760_044.SpAcqServiziColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpAcqServiziColumn];
                    this.SetField(ref objValue, value, this.dt760_044.SpAcqServiziColumn.ColumnName);
                    this[this.dt760_044.SpAcqServiziColumn] = objValue;
                }
            }

            /// <summary>
            /// SpManutDedEs, ordinal 105, Int64.
            /// </summary>
            public long SpManutDedEs
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpManutDedEsColumn], this.dt760_044.SpManutDedEsColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpManutDedEsColumn];
                    this.SetField(ref objValue, value, this.dt760_044.SpManutDedEsColumn.ColumnName);
                    this[this.dt760_044.SpManutDedEsColumn] = objValue;
                }
            }

            /// <summary>
            /// SpNewCostEsCorr, ordinal 106, Int64.
            /// </summary>
            public long SpNewCostEsCorr
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpNewCostEsCorrColumn], this.dt760_044.SpNewCostEsCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpNewCostEsCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_044.SpNewCostEsCorrColumn.ColumnName);
                    this[this.dt760_044.SpNewCostEsCorrColumn] = objValue;
                }
            }

            /// <summary>
            /// SpNewCostEsPrec, ordinal 107, Int64. It is separate from SpNewCostEsCorr, and
            /// nothing here moves a value between the two.
            /// </summary>
            public long SpNewCostEsPrec
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpNewCostEsPrecColumn], this.dt760_044.SpNewCostEsPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpNewCostEsPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_044.SpNewCostEsPrecColumn.ColumnName);
                    this[this.dt760_044.SpNewCostEsPrecColumn] = objValue;
                }
            }

            /// <summary>
            /// SpPromozionali, ordinal 108, Int64.
            /// </summary>
            public long SpPromozionali
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpPromozionaliColumn], this.dt760_044.SpPromozionaliColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpPromozionaliColumn];
                    this.SetField(ref objValue, value, this.dt760_044.SpPromozionaliColumn.ColumnName);
                    this[this.dt760_044.SpPromozionaliColumn] = objValue;
                }
            }

            /// <summary>
            /// SpeAlb, ordinal 109, Int64.
            /// </summary>
            public long SpeAlb
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpeAlbColumn], this.dt760_044.SpeAlbColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpeAlbColumn];
                    this.SetField(ref objValue, value, this.dt760_044.SpeAlbColumn.ColumnName);
                    this[this.dt760_044.SpeAlbColumn] = objValue;
                }
            }

            /// <summary>
            /// SpeDedParziale, ordinal 110, Int64.
            /// </summary>
            public long SpeDedParziale
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpeDedParzialeColumn], this.dt760_044.SpeDedParzialeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpeDedParzialeColumn];
                    this.SetField(ref objValue, value, this.dt760_044.SpeDedParzialeColumn.ColumnName);
                    this[this.dt760_044.SpeDedParzialeColumn] = objValue;
                }
            }

            /// <summary>
            /// SpeRappDed100, ordinal 111, Int64.
            /// </summary>
            public long SpeRappDed100
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpeRappDed100Column], this.dt760_044.SpeRappDed100Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpeRappDed100Column];
                    this.SetField(ref objValue, value, this.dt760_044.SpeRappDed100Column.ColumnName);
                    this[this.dt760_044.SpeRappDed100Column] = objValue;
                }
            }

            /// <summary>
            /// SpeTrasCorr, ordinal 112, Int64.
            /// </summary>
            public long SpeTrasCorr
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpeTrasCorrColumn], this.dt760_044.SpeTrasCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpeTrasCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_044.SpeTrasCorrColumn.ColumnName);
                    this[this.dt760_044.SpeTrasCorrColumn] = objValue;
                }
            }

            /// <summary>
            /// SpeseCompNeg_S26, ordinal 113, Int64.
            /// </summary>
            public long SpeseCompNeg_S26
            {
                get { return this.GetFieldlong(this[this.dt760_044.SpeseCompNeg_S26Column], this.dt760_044.SpeseCompNeg_S26Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.SpeseCompNeg_S26Column];
                    this.SetField(ref objValue, value, this.dt760_044.SpeseCompNeg_S26Column.ColumnName);
                    this[this.dt760_044.SpeseCompNeg_S26Column] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumArc, ordinal 114, String.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_044.Sys_NumArcColumn], this.dt760_044.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_044.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_044.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumDic, ordinal 115, is the only int property. The getter calls GetFieldInt with
            /// the raw cell and the column name, and its range is -2,147,483,648 through
            /// 2,147,483,647.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_044.Sys_NumDicColumn], this.dt760_044.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_044.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_044.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_044.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// UtPerdLeaseBack, ordinal 116, Int64. It sorts before UtiPerdCambiDed because 'P'
            /// precedes 'i'.
            /// </summary>
            public long UtPerdLeaseBack
            {
                get { return this.GetFieldlong(this[this.dt760_044.UtPerdLeaseBackColumn], this.dt760_044.UtPerdLeaseBackColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.UtPerdLeaseBackColumn];
                    this.SetField(ref objValue, value, this.dt760_044.UtPerdLeaseBackColumn.ColumnName);
                    this[this.dt760_044.UtPerdLeaseBackColumn] = objValue;
                }
            }

            /// <summary>
            /// UtiPerdCambiDed, ordinal 117, Int64.
            /// </summary>
            public long UtiPerdCambiDed
            {
                get { return this.GetFieldlong(this[this.dt760_044.UtiPerdCambiDedColumn], this.dt760_044.UtiPerdCambiDedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.UtiPerdCambiDedColumn];
                    this.SetField(ref objValue, value, this.dt760_044.UtiPerdCambiDedColumn.ColumnName);
                    this[this.dt760_044.UtiPerdCambiDedColumn] = objValue;
                }
            }

            /// <summary>
            /// UtiliAssociati, ordinal 118, Int64.
            /// </summary>
            public long UtiliAssociati
            {
                get { return this.GetFieldlong(this[this.dt760_044.UtiliAssociatiColumn], this.dt760_044.UtiliAssociatiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.UtiliAssociatiColumn];
                    this.SetField(ref objValue, value, this.dt760_044.UtiliAssociatiColumn.ColumnName);
                    this[this.dt760_044.UtiliAssociatiColumn] = objValue;
                }
            }

            /// <summary>
            /// VarAumVal01, ordinal 119, Int64, the first of the eight VarAumVal properties.
            /// </summary>
            public long VarAumVal01
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarAumVal01Column], this.dt760_044.VarAumVal01Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarAumVal01Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarAumVal01Column.ColumnName);
                    this[this.dt760_044.VarAumVal01Column] = objValue;
                }
            }

            /// <summary>
            /// VarAumVal04, ordinal 120, Int64.
            /// </summary>
            public long VarAumVal04
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarAumVal04Column], this.dt760_044.VarAumVal04Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarAumVal04Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarAumVal04Column.ColumnName);
                    this[this.dt760_044.VarAumVal04Column] = objValue;
                }
            }

            /// <summary>
            /// VarAumVal06, ordinal 121, Int64.
            /// </summary>
            public long VarAumVal06
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarAumVal06Column], this.dt760_044.VarAumVal06Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarAumVal06Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarAumVal06Column.ColumnName);
                    this[this.dt760_044.VarAumVal06Column] = objValue;
                }
            }

            /// <summary>
            /// VarAumVal12, ordinal 122, Int64.
            /// </summary>
            public long VarAumVal12
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarAumVal12Column], this.dt760_044.VarAumVal12Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarAumVal12Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarAumVal12Column.ColumnName);
                    this[this.dt760_044.VarAumVal12Column] = objValue;
                }
            }

            /// <summary>
            /// VarAumVal13, ordinal 123, Int64.
            /// </summary>
            public long VarAumVal13
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarAumVal13Column], this.dt760_044.VarAumVal13Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarAumVal13Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarAumVal13Column.ColumnName);
                    this[this.dt760_044.VarAumVal13Column] = objValue;
                }
            }

            /// <summary>
            /// VarAumVal15, ordinal 124, Int64.
            /// </summary>
            public long VarAumVal15
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarAumVal15Column], this.dt760_044.VarAumVal15Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarAumVal15Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarAumVal15Column.ColumnName);
                    this[this.dt760_044.VarAumVal15Column] = objValue;
                }
            }

            /// <summary>
            /// VarAumVal20, ordinal 125, Int64.
            /// </summary>
            public long VarAumVal20
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarAumVal20Column], this.dt760_044.VarAumVal20Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarAumVal20Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarAumVal20Column.ColumnName);
                    this[this.dt760_044.VarAumVal20Column] = objValue;
                }
            }

            /// <summary>
            /// VarAumVal21, ordinal 126, Int64, the last VarAumVal property.
            /// </summary>
            public long VarAumVal21
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarAumVal21Column], this.dt760_044.VarAumVal21Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarAumVal21Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarAumVal21Column.ColumnName);
                    this[this.dt760_044.VarAumVal21Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal02, ordinal 127, Int64, the first of the twenty-three VarDimVal properties.
            /// </summary>
            public long VarDimVal02
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal02Column], this.dt760_044.VarDimVal02Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal02Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal02Column.ColumnName);
                    this[this.dt760_044.VarDimVal02Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal04, ordinal 128, Int64. It is a different column from VarAumVal04 at 120.
            /// </summary>
            public long VarDimVal04
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal04Column], this.dt760_044.VarDimVal04Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal04Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal04Column.ColumnName);
                    this[this.dt760_044.VarDimVal04Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal06, ordinal 129, Int64.
            /// </summary>
            public long VarDimVal06
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal06Column], this.dt760_044.VarDimVal06Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal06Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal06Column.ColumnName);
                    this[this.dt760_044.VarDimVal06Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal12, ordinal 130, Int64.
            /// </summary>
            public long VarDimVal12
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal12Column], this.dt760_044.VarDimVal12Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal12Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal12Column.ColumnName);
                    this[this.dt760_044.VarDimVal12Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal20, ordinal 131, Int64.
            /// </summary>
            public long VarDimVal20
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal20Column], this.dt760_044.VarDimVal20Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal20Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal20Column.ColumnName);
                    this[this.dt760_044.VarDimVal20Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal22, ordinal 132, Int64.
            /// </summary>
            public long VarDimVal22
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal22Column], this.dt760_044.VarDimVal22Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal22Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal22Column.ColumnName);
                    this[this.dt760_044.VarDimVal22Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal26, ordinal 133, Int64.
            /// </summary>
            public long VarDimVal26
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal26Column], this.dt760_044.VarDimVal26Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal26Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal26Column.ColumnName);
                    this[this.dt760_044.VarDimVal26Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal27, ordinal 134, Int64.
            /// </summary>
            public long VarDimVal27
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal27Column], this.dt760_044.VarDimVal27Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal27Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal27Column.ColumnName);
                    this[this.dt760_044.VarDimVal27Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal28, ordinal 135, Int64.
            /// </summary>
            public long VarDimVal28
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal28Column], this.dt760_044.VarDimVal28Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal28Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal28Column.ColumnName);
                    this[this.dt760_044.VarDimVal28Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal29, ordinal 136, Int64.
            /// </summary>
            public long VarDimVal29
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal29Column], this.dt760_044.VarDimVal29Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal29Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal29Column.ColumnName);
                    this[this.dt760_044.VarDimVal29Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal34, ordinal 137, Int64.
            /// </summary>
            public long VarDimVal34
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal34Column], this.dt760_044.VarDimVal34Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal34Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal34Column.ColumnName);
                    this[this.dt760_044.VarDimVal34Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal35, ordinal 138, Int64.
            /// </summary>
            public long VarDimVal35
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal35Column], this.dt760_044.VarDimVal35Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal35Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal35Column.ColumnName);
                    this[this.dt760_044.VarDimVal35Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal36, ordinal 139, Int64.
            /// </summary>
            public long VarDimVal36
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal36Column], this.dt760_044.VarDimVal36Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal36Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal36Column.ColumnName);
                    this[this.dt760_044.VarDimVal36Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal37, ordinal 140, Int64.
            /// </summary>
            public long VarDimVal37
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal37Column], this.dt760_044.VarDimVal37Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal37Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal37Column.ColumnName);
                    this[this.dt760_044.VarDimVal37Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal38, ordinal 141, Int64.
            /// </summary>
            public long VarDimVal38
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal38Column], this.dt760_044.VarDimVal38Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal38Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal38Column.ColumnName);
                    this[this.dt760_044.VarDimVal38Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal42, ordinal 142, Int64.
            /// </summary>
            public long VarDimVal42
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal42Column], this.dt760_044.VarDimVal42Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal42Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal42Column.ColumnName);
                    this[this.dt760_044.VarDimVal42Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal43, ordinal 143, Int64.
            /// </summary>
            public long VarDimVal43
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal43Column], this.dt760_044.VarDimVal43Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal43Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal43Column.ColumnName);
                    this[this.dt760_044.VarDimVal43Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal44, ordinal 144, Int64.
            /// </summary>
            public long VarDimVal44
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal44Column], this.dt760_044.VarDimVal44Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal44Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal44Column.ColumnName);
                    this[this.dt760_044.VarDimVal44Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal45, ordinal 145, Int64.
            /// </summary>
            public long VarDimVal45
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal45Column], this.dt760_044.VarDimVal45Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal45Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal45Column.ColumnName);
                    this[this.dt760_044.VarDimVal45Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal47, ordinal 146, Int64.
            /// </summary>
            public long VarDimVal47
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal47Column], this.dt760_044.VarDimVal47Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal47Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal47Column.ColumnName);
                    this[this.dt760_044.VarDimVal47Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal48, ordinal 147, Int64.
            /// </summary>
            public long VarDimVal48
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal48Column], this.dt760_044.VarDimVal48Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal48Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal48Column.ColumnName);
                    this[this.dt760_044.VarDimVal48Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal49, ordinal 148, Int64.
            /// </summary>
            public long VarDimVal49
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal49Column], this.dt760_044.VarDimVal49Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal49Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal49Column.ColumnName);
                    this[this.dt760_044.VarDimVal49Column] = objValue;
                }
            }

            /// <summary>
            /// VarDimVal50, ordinal 149, Int64, the last column of the row. Its getter and setter
            /// follow the same pattern as ChiaveCustom's.
            /// </summary>
            public long VarDimVal50
            {
                get { return this.GetFieldlong(this[this.dt760_044.VarDimVal50Column], this.dt760_044.VarDimVal50Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_044.VarDimVal50Column];
                    this.SetField(ref objValue, value, this.dt760_044.VarDimVal50Column.ColumnName);
                    this[this.dt760_044.VarDimVal50Column] = objValue;
                }
            }
        }
    }
}
