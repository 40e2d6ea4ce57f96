// Pieces of the 740 temporary data set that the given files call and no file held: the data
// set itself (its tables, built and bound), the missing parts of its tables (columns, binding,
// enumeration, typed rows) and the typed EC row that the EC transfer reads.
// Where a table's column definitions were not held (X803RG, X804RF, X808AC2, X813Acc), the
// columns are built from the fields and typed rows of the given files, with the types those rows
// read and the string lengths their setters cut to; their record layout (ExtLenCampoOrg) is
// not known from these files, so those tables carry no RetLenTab.
namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    using System;
    using System.Data;

    public partial class dsTmpTraPF : Bridator.Framework.Base.Serv_DefBase.DataSetBase {

        /// <summary>
        /// Typed references to the six tables of the data set, one per table. InitClass sets them
        /// to the tables it creates, and InitVars sets them again from Tables by name. The
        /// read-only properties below only return these fields, so code that adds or removes a
        /// table through Tables directly leaves them out of step until InitVars runs again.
        /// </summary>
        private X802REDataTable dtX802RE;
        /// <summary>
        /// Points to the X803RG table. After InitVars it is null when the data set holds no table
        /// of that name, and the X803RG property then returns null.
        /// </summary>
        private X803RGDataTable dtX803RG;
        /// <summary>
        /// Points to the X804RF table, whose own InitVars rebinds its column references whenever
        /// the data set's InitVars finds the table.
        /// </summary>
        private X804RFDataTable dtX804RF;
        /// <summary>
        /// Points to the X808AC2 table, which has ten columns built in its InitClass: eight strings
        /// with a MaxLength, one DateTime and one decimal.
        /// </summary>
        private X808AC2DataTable dtX808AC2;
        /// <summary>
        /// Points to the X810EC table; the X810ECRow typed rows reach their columns through this
        /// table's Column properties.
        /// </summary>
        private X810ECDataTable dtX810EC;
        /// <summary>
        /// Points to the X813Acc table, whose InitClass builds only decimal columns.
        /// </summary>
        private X813AccDataTable dtX813Acc;

        /// <summary>
        /// Builds a complete empty data set. Because InitClass is called here, every instance
        /// starts with all six tables already in Tables and with no row in any of them.
        /// </summary>
        public dsTmpTraPF() : base() {
            this.InitClass();
        }

        /// <summary>
        /// Rebinds the six typed references to the tables the data set holds now, looking each one
        /// up by name, and asks each table found to rebind its column references the same way. It
        /// creates nothing, so it suits a data set whose tables already exist, as after Clone. A
        /// name not found sets the matching field to null and skips that table.
        /// </summary>
        internal void InitVars() {
            // The Tables indexer returns null for a name it does not hold, and the cast lets null
            // through. A table of that name that is not an X802REDataTable makes the cast throw
            // InvalidCastException, which stops InitVars before the tables after it are bound.
            this.dtX802RE = ((X802REDataTable)(base.Tables["X802RE"]));
            // The null check keeps a missing table from throwing at the InitVars call; the tables
            // after it are still looked up and bound.
            if ((this.dtX802RE != null)) {
                this.dtX802RE.InitVars();
            }
            // Same lookup for X803RG; its InitVars reassigns one column reference for each X803
            // column name it lists.
            this.dtX803RG = ((X803RGDataTable)(base.Tables["X803RG"]));
            if ((this.dtX803RG != null)) {
                this.dtX803RG.InitVars();
            }
            // Same lookup for X804RF. A name that its InitVars lists but the table lacks leaves
            // that column reference null, and the matching Column property then returns null.
            this.dtX804RF = ((X804RFDataTable)(base.Tables["X804RF"]));
            if ((this.dtX804RF != null)) {
                this.dtX804RF.InitVars();
            }
            // Same lookup for X808AC2, whose InitVars rebinds its ten column references.
            this.dtX808AC2 = ((X808AC2DataTable)(base.Tables["X808AC2"]));
            if ((this.dtX808AC2 != null)) {
                this.dtX808AC2.InitVars();
            }
            // Same lookup for X810EC; the typed X810ECRow properties read and write through the
            // column references that this rebinding refreshes.
            this.dtX810EC = ((X810ECDataTable)(base.Tables["X810EC"]));
            if ((this.dtX810EC != null)) {
                this.dtX810EC.InitVars();
            }
            // Last lookup, for X813Acc. The order of these six blocks does not matter, since each
            // block finds its table by name on its own.
            this.dtX813Acc = ((X813AccDataTable)(base.Tables["X813Acc"]));
            if ((this.dtX813Acc != null)) {
                this.dtX813Acc.InitVars();
            }
        }

        /// <summary>
        /// Creates each of the six tables with its parameterless constructor and adds it to the
        /// data set in a fixed order, so Tables[0] is X802RE and Tables[5] is X813Acc. It runs
        /// once, from the constructor. Calling it again would add tables with names already
        /// present, which DataTableCollection rejects with a DuplicateNameException.
        /// </summary>
        private void InitClass() {
            // DataSet uses this name as the root element when it writes or reads the data set as
            // XML.
            this.DataSetName = "dsTmpTraPF";
            // With constraints off, rows can be added and changed without the data set checking
            // unique or foreign-key constraints. Setting EnforceConstraints back to true checks
            // all rows at that moment and throws ConstraintException if any row breaks a
            // constraint.
            this.EnforceConstraints = false;
            // Storing the new table in the field before adding it makes the field and the Tables
            // entry the same object, so the X802RE property and Tables["X802RE"] return one table.
            this.dtX802RE = new X802REDataTable();
            // Adding the table makes this data set its DataSet. DataTableCollection refuses a
            // table that already belongs to another data set, so each instance needs tables of its
            // own.
            base.Tables.Add(this.dtX802RE);
            this.dtX803RG = new X803RGDataTable();
            base.Tables.Add(this.dtX803RG);
            this.dtX804RF = new X804RFDataTable();
            // X804RF is third in Tables, after X802RE and X803RG.
            base.Tables.Add(this.dtX804RF);
            this.dtX808AC2 = new X808AC2DataTable();
            base.Tables.Add(this.dtX808AC2);
            this.dtX810EC = new X810ECDataTable();
            // X810EC is fifth in Tables; the X810ECRow properties work on rows of this table.
            base.Tables.Add(this.dtX810EC);
            this.dtX813Acc = new X813AccDataTable();
            // X813Acc is added last, so it is the table at index 5.
            base.Tables.Add(this.dtX813Acc);
        }

        /// <summary>
        /// Copies the structure of the data set, its six tables and their columns without any rows,
        /// through DataSet.Clone, then points the typed references at the copy's own tables. The
        /// override keeps the DataSet return type, so callers cast the result to dsTmpTraPF to use
        /// the typed properties.
        /// </summary>
        public override DataSet Clone() {
            // DataSet.Clone creates an instance of the same runtime type, which is why this cast
            // holds. The tables in the new instance are the copies that the base clone put there,
            // so the instance's fields are refreshed next.
            dsTmpTraPF cln = ((dsTmpTraPF)(base.Clone()));
            // InitVars reads all six tables of the copy by name and rebinds their column
            // references, so each typed property of the copy returns a table held in that copy's
            // Tables.
            cln.InitVars();
            // The copy has the same table names and column types as the source, and its tables
            // start with no rows.
            return cln;
        }

        /// <summary>
        /// Returns the table that InitClass created or InitVars last found. The property is
        /// read-only, so a different table can be swapped in only by changing Tables and running
        /// InitVars.
        /// </summary>
        public X802REDataTable X802RE {
            get {
                return this.dtX802RE;
            }
        }

        /// <summary>
        /// Typed access to X803RG; it is the same object as Tables["X803RG"] as long as InitClass
        /// or InitVars set the field last.
        /// </summary>
        public X803RGDataTable X803RG {
            get {
                return this.dtX803RG;
            }
        }

        /// <summary>
        /// Typed access to X804RF, whose Column properties return the column references that its
        /// InitVars refreshes.
        /// </summary>
        public X804RFDataTable X804RF {
            get {
                return this.dtX804RF;
            }
        }

        /// <summary>
        /// Typed access to X808AC2; null only after an InitVars on a data set that has no table of
        /// that name.
        /// </summary>
        public X808AC2DataTable X808AC2 {
            get {
                return this.dtX808AC2;
            }
        }

        /// <summary>
        /// Typed access to X810EC, the table whose rows are X810ECRow objects with typed
        /// properties.
        /// </summary>
        public X810ECDataTable X810EC {
            get {
                return this.dtX810EC;
            }
        }

        /// <summary>
        /// Typed access to X813Acc, whose columns are all decimal.
        /// </summary>
        public X813AccDataTable X813Acc {
            get {
                return this.dtX813Acc;
            }
        }

        public partial class X802REDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, System.Collections.IEnumerable {
            /// <summary>
            /// Builds the table with its columns through InitClass, then sets the two base
            /// properties that every table constructor in this data set sets to the same values.
            /// </summary>
            internal X802REDataTable() : base("X802RE") {
                this.InitClass();
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Takes only the TableName of the given table. Its columns and rows are not copied,
            /// and InitClass is not called, so this constructor adds no columns of its own.
            /// </summary>
            internal X802REDataTable(DataTable table) : base(table.TableName) {
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Lets the table be used in foreach by returning the enumerator of its Rows, so rows
            /// come out in Rows order. Adding or removing rows inside such a loop changes the
            /// collection being enumerated and makes the enumerator throw
            /// InvalidOperationException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }

        }

        public partial class X803RGDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, System.Collections.IEnumerable {
            /// <summary>
            /// Sets each X803 column reference from Columns by name. The names have to match those
            /// given in InitClass: the Columns indexer returns null for a name it does not hold,
            /// which leaves that reference null here instead of failing.
            /// </summary>
            internal void InitVars() {
                // The first nine names, X803_DB7402025TCO to X803_TipoDich, have counterparts with
                // the same suffixes at the head of X804RF and X810EC.
                this.dcX803_DB7402025TCO = base.Columns["X803_DB7402025TCO"];
                this.dcX803_FLAG = base.Columns["X803_FLAG"];
                this.dcX803_Chiave = base.Columns["X803_Chiave"];
                this.dcX803_CodFis = base.Columns["X803_CodFis"];
                this.dcX803_SubIns = base.Columns["X803_SubIns"];
                this.dcX803_ImpDal = base.Columns["X803_ImpDal"];
                this.dcX803_ImpAl = base.Columns["X803_ImpAl"];
                this.dcX803_Simulazione = base.Columns["X803_Simulazione"];
                this.dcX803_TipoDich = base.Columns["X803_TipoDich"];
                this.dcX803_RipCodif = base.Columns["X803_RipCodif"];
                // X803RG uses X803_G1DesAt, X803_G1Codif and X803_VarAttG here, where X804RF has
                // X804_F1DesAt, X804_F1Codif and X804_VarAttF.
                this.dcX803_G1DesAt = base.Columns["X803_G1DesAt"];
                this.dcX803_G1Codif = base.Columns["X803_G1Codif"];
                this.dcX803_TraStudi = base.Columns["X803_TraStudi"];
                this.dcX803_CausaEsclStudi = base.Columns["X803_CausaEsclStudi"];
                this.dcX803_VarAttG = base.Columns["X803_VarAttG"];
                this.dcX803_CodCom = base.Columns["X803_CodCom"];
                this.dcX803_ComAt = base.Columns["X803_ComAt"];
                this.dcX803_IndAt = base.Columns["X803_IndAt"];
                this.dcX803_CapAt = base.Columns["X803_CapAt"];
                this.dcX803_ProAt = base.Columns["X803_ProAt"];
                this.dcX803_DatCessAtt = base.Columns["X803_DatCessAtt"];
                this.dcX803_BarArt = base.Columns["X803_BarArt"];
                this.dcX803_RegForfSucc = base.Columns["X803_RegForfSucc"];
                this.dcX803_AzCong = base.Columns["X803_AzCong"];
                this.dcX803_ImpFam = base.Columns["X803_ImpFam"];
                this.dcX803_RicArt85_DedForf = base.Columns["X803_RicArt85_DedForf"];
                this.dcX803_RicArt85_FlagDed = base.Columns["X803_RicArt85_FlagDed"];
                this.dcX803_RicaviAggio = base.Columns["X803_RicaviAggio"];
                this.dcX803_RicArt85_c2 = base.Columns["X803_RicArt85_c2"];
                this.dcX803_RicArt85_c1 = base.Columns["X803_RicArt85_c1"];
                this.dcX803_AltriRicavi = base.Columns["X803_AltriRicavi"];
                this.dcX803_PlusvCessPartecip = base.Columns["X803_PlusvCessPartecip"];
                this.dcX803_AltriRicArt85c1 = base.Columns["X803_AltriRicArt85c1"];
                this.dcX803_RicAltro = base.Columns["X803_RicAltro"];
                this.dcX803_PlusvRamoAz_c1 = base.Columns["X803_PlusvRamoAz_c1"];
                this.dcX803_IncrLavInterni = base.Columns["X803_IncrLavInterni"];
                this.dcX803_UtPerdLeaseBack = base.Columns["X803_UtPerdLeaseBack"];
                this.dcX803_PlusvPartImp = base.Columns["X803_PlusvPartImp"];
                this.dcX803_AltriCompPos = base.Columns["X803_AltriCompPos"];
                this.dcX803_CompPosDivAltriPF = base.Columns["X803_CompPosDivAltriPF"];
                this.dcX803_VarAumVal01 = base.Columns["X803_VarAumVal01"];
                this.dcX803_VarAumVal04 = base.Columns["X803_VarAumVal04"];
                this.dcX803_VarAumVal06 = base.Columns["X803_VarAumVal06"];
                this.dcX803_RedditoDaTrust = base.Columns["X803_RedditoDaTrust"];
                this.dcX803_RecRetiImprese = base.Columns["X803_RecRetiImprese"];
                this.dcX803_TraPlusv = base.Columns["X803_TraPlusv"];
                this.dcX803_PlusvResidenzaEstero = base.Columns["X803_PlusvResidenzaEstero"];
                this.dcX803_VarAumVal12 = base.Columns["X803_VarAumVal12"];
                this.dcX803_VarAumVal13 = base.Columns["X803_VarAumVal13"];
                this.dcX803_VarAumVal14 = base.Columns["X803_VarAumVal14"];
                this.dcX803_VarAumVal15 = base.Columns["X803_VarAumVal15"];
                // Filler columns are bound and built in the same way as the named ones, so every
                // column built in InitClass has a reference whatever its name.
                this.dcX803_Filler14 = base.Columns["X803_Filler14"];
                this.dcX803_Filler22 = base.Columns["X803_Filler22"];
                this.dcX803_VarAumVal21 = base.Columns["X803_VarAumVal21"];
                this.dcX803_EsistInizialiArt92 = base.Columns["X803_EsistInizialiArt92"];
                this.dcX803_EsistInizialiArt93 = base.Columns["X803_EsistInizialiArt93"];
                this.dcX803_EsistInizialiArt94 = base.Columns["X803_EsistInizialiArt94"];
                this.dcX803_CostiMatPrime = base.Columns["X803_CostiMatPrime"];
                this.dcX803_CostiAggFisso = base.Columns["X803_CostiAggFisso"];
                this.dcX803_CostiAggDistr = base.Columns["X803_CostiAggDistr"];
                this.dcX803_CostiDistr = base.Columns["X803_CostiDistr"];
                this.dcX803_CompNoAff = base.Columns["X803_CompNoAff"];
                this.dcX803_CompNoAffNoAmm = base.Columns["X803_CompNoAffNoAmm"];
                this.dcX803_FondiPrev = base.Columns["X803_FondiPrev"];
                this.dcX803_AltreSpLavDip = base.Columns["X803_AltreSpLavDip"];
                this.dcX803_SpeTrasCorr = base.Columns["X803_SpeTrasCorr"];
                this.dcX803_DedComplessiva = base.Columns["X803_DedComplessiva"];
                this.dcX803_G15DiCuiProf = base.Columns["X803_G15DiCuiProf"];
                this.dcX803_Filler01 = base.Columns["X803_Filler01"];
                this.dcX803_G15CoCoCo = base.Columns["X803_G15CoCoCo"];
                this.dcX803_UtiliAssociati = base.Columns["X803_UtiliAssociati"];
                this.dcX803_QuoteAmmortamento = base.Columns["X803_QuoteAmmortamento"];
                this.dcX803_AmmBeniMobili = base.Columns["X803_AmmBeniMobili"];
                this.dcX803_BeniNoSupEuro516 = base.Columns["X803_BeniNoSupEuro516"];
                this.dcX803_CanoniLocFinanziaria = base.Columns["X803_CanoniLocFinanziaria"];
                this.dcX803_NumAutoMoto = base.Columns["X803_NumAutoMoto"];
                this.dcX803_DedForfAut = base.Columns["X803_DedForfAut"];
                this.dcX803_DedAutoRegione = base.Columns["X803_DedAutoRegione"];
                this.dcX803_CostiGodiTerzi = base.Columns["X803_CostiGodiTerzi"];
                this.dcX803_CanoniImmobili = base.Columns["X803_CanoniImmobili"];
                this.dcX803_BeniLocNoFin = base.Columns["X803_BeniLocNoFin"];
                this.dcX803_Filler02 = base.Columns["X803_Filler02"];
                this.dcX803_MinusvOrd = base.Columns["X803_MinusvOrd"];
                this.dcX803_MinusvCessPart = base.Columns["X803_MinusvCessPart"];
                this.dcX803_AltreSpPiuEsDed = base.Columns["X803_AltreSpPiuEsDed"];
                this.dcX803_SpeRappDed100 = base.Columns["X803_SpeRappDed100"];
                this.dcX803_SpeDedParziale = base.Columns["X803_SpeDedParziale"];
                this.dcX803_Filler03 = base.Columns["X803_Filler03"];
                this.dcX803_SpeAlb = base.Columns["X803_SpeAlb"];
                this.dcX803_AltreSpDedRicavi = base.Columns["X803_AltreSpDedRicavi"];
                this.dcX803_SpManutDedEs = base.Columns["X803_SpManutDedEs"];
                this.dcX803_CompNegDivAltriPF = base.Columns["X803_CompNegDivAltriPF"];
                this.dcX803_ManFabImmob = base.Columns["X803_ManFabImmob"];
                this.dcX803_SpAcqServizi = base.Columns["X803_SpAcqServizi"];
                this.dcX803_AltriCostiServ = base.Columns["X803_AltriCostiServ"];
                this.dcX803_CostiGodBeniTerzi = base.Columns["X803_CostiGodBeniTerzi"];
                this.dcX803_ContributiSoloLav = base.Columns["X803_ContributiSoloLav"];
                this.dcX803_AmmCostiPlur = base.Columns["X803_AmmCostiPlur"];
                this.dcX803_AccOneriDiv = base.Columns["X803_AccOneriDiv"];
                this.dcX803_UtiPerdCambiDed = base.Columns["X803_UtiPerdCambiDed"];
                // This reference and the ones down to X803_AV_CreEsteroC1 point at decimal
                // columns, and those around them at string columns. The binding looks only at
                // names; column types are decided in InitClass alone.
                this.dcX803_PerdCreditiDed = base.Columns["X803_PerdCreditiDed"];
                this.dcX803_RivGiornaliCanc = base.Columns["X803_RivGiornaliCanc"];
                this.dcX803_SpPromozionali = base.Columns["X803_SpPromozionali"];
                this.dcX803_CompNegTrasf = base.Columns["X803_CompNegTrasf"];
                this.dcX803_MinConvProd = base.Columns["X803_MinConvProd"];
                this.dcX803_ImposteTasse = base.Columns["X803_ImposteTasse"];
                this.dcX803_OneriDivGest = base.Columns["X803_OneriDivGest"];
                this.dcX803_AltriCompNeg = base.Columns["X803_AltriCompNeg"];
                this.dcX803_VarDimVal02 = base.Columns["X803_VarDimVal02"];
                this.dcX803_VarDimVal04 = base.Columns["X803_VarDimVal04"];
                this.dcX803_Filler23 = base.Columns["X803_Filler23"];
                this.dcX803_VarDimVal12 = base.Columns["X803_VarDimVal12"];
                this.dcX803_VarDimVal20 = base.Columns["X803_VarDimVal20"];
                this.dcX803_VarDimVal22 = base.Columns["X803_VarDimVal22"];
                this.dcX803_ImuDed = base.Columns["X803_ImuDed"];
                this.dcX803_VarDimVal26 = base.Columns["X803_VarDimVal26"];
                this.dcX803_VarDimVal27 = base.Columns["X803_VarDimVal27"];
                this.dcX803_VarDimVal28 = base.Columns["X803_VarDimVal28"];
                this.dcX803_VarDimVal29 = base.Columns["X803_VarDimVal29"];
                this.dcX803_Filler15 = base.Columns["X803_Filler15"];
                this.dcX803_Filler16 = base.Columns["X803_Filler16"];
                this.dcX803_VarDimVal34 = base.Columns["X803_VarDimVal34"];
                this.dcX803_Filler19 = base.Columns["X803_Filler19"];
                this.dcX803_VarDimVal36 = base.Columns["X803_VarDimVal36"];
                this.dcX803_VarDimVal37 = base.Columns["X803_VarDimVal37"];
                this.dcX803_VarDimVal38 = base.Columns["X803_VarDimVal38"];
                this.dcX803_BonusCap = base.Columns["X803_BonusCap"];
                this.dcX803_PatentBox_c2 = base.Columns["X803_PatentBox_c2"];
                this.dcX803_EsNaviPescaC3 = base.Columns["X803_EsNaviPescaC3"];
                this.dcX803_ReddPart_c1 = base.Columns["X803_ReddPart_c1"];
                this.dcX803_PerdPart_c1 = base.Columns["X803_PerdPart_c1"];
                this.dcX803_ProvEse_c1 = base.Columns["X803_ProvEse_c1"];
                this.dcX803_Filler21 = base.Columns["X803_Filler21"];
                // The X803_AV_ names start here; X803_AV_CreFondC1 and X803_AV_CreEsteroC1 are
                // decimal, and the X803_AV_ names from X803_AV_CreAltriC1 on are strings.
                this.dcX803_AV_CreFondC1 = base.Columns["X803_AV_CreFondC1"];
                this.dcX803_AV_CreEsteroC1 = base.Columns["X803_AV_CreEsteroC1"];
                this.dcX803_AV_CreAltriC1 = base.Columns["X803_AV_CreAltriC1"];
                this.dcX803_G35c5Man = base.Columns["X803_G35c5Man"];
                this.dcX803_AV_RitC1 = base.Columns["X803_AV_RitC1"];
                this.dcX803_AV_EccTrasC1 = base.Columns["X803_AV_EccTrasC1"];
                this.dcX803_AV_AccTrasC1 = base.Columns["X803_AV_AccTrasC1"];
                this.dcX803_AV_ImpEstereC1 = base.Columns["X803_AV_ImpEstereC1"];
                this.dcX803_InsusRimanenze = base.Columns["X803_InsusRimanenze"];
                this.dcX803_RimFinaliArt92 = base.Columns["X803_RimFinaliArt92"];
                this.dcX803_RimFinaliArt93 = base.Columns["X803_RimFinaliArt93"];
                this.dcX803_RimFinaliArt94 = base.Columns["X803_RimFinaliArt94"];
                this.dcX803_RimFinAggi = base.Columns["X803_RimFinAggi"];
                this.dcX803_Filler04 = base.Columns["X803_Filler04"];
                // The X803_S25_ and X803_S26_ names come in Num and Imp pairs, and all eight are
                // string columns in InitClass.
                this.dcX803_S25_c1Num = base.Columns["X803_S25_c1Num"];
                this.dcX803_S25_c2Imp = base.Columns["X803_S25_c2Imp"];
                this.dcX803_S25_c3Num = base.Columns["X803_S25_c3Num"];
                this.dcX803_S25_c4Imp = base.Columns["X803_S25_c4Imp"];
                this.dcX803_S26_c1Num = base.Columns["X803_S26_c1Num"];
                this.dcX803_S26_c2Imp = base.Columns["X803_S26_c2Imp"];
                this.dcX803_S26_c3Num = base.Columns["X803_S26_c3Num"];
                this.dcX803_S26_c4Imp = base.Columns["X803_S26_c4Imp"];
                this.dcX803_SpNewCostEsPrec = base.Columns["X803_SpNewCostEsPrec"];
                this.dcX803_SpNewCostEsCorr = base.Columns["X803_SpNewCostEsCorr"];
                this.dcX803_S32PossessoDoc = base.Columns["X803_S32PossessoDoc"];
                this.dcX803_S32CompPositivi = base.Columns["X803_S32CompPositivi"];
                this.dcX803_S32CompNegativi = base.Columns["X803_S32CompNegativi"];
                this.dcX803_S40TotRit = base.Columns["X803_S40TotRit"];
                this.dcX803_S118_c2Minusv = base.Columns["X803_S118_c2Minusv"];
                this.dcX803_S119_c2Minusv = base.Columns["X803_S119_c2Minusv"];
                this.dcX803_S119_c4Minusv = base.Columns["X803_S119_c4Minusv"];
                this.dcX803_S119_c5Divid = base.Columns["X803_S119_c5Divid"];
                this.dcX803_TraVariazione = base.Columns["X803_TraVariazione"];
                this.dcX803_S120VarCritVal = base.Columns["X803_S120VarCritVal"];
                this.dcX803_TotaleErog = base.Columns["X803_TotaleErog"];
                // The X803_ErogLibLett names run from A to Ded; like X803_TotaleErog before them,
                // they are all string columns.
                this.dcX803_ErogLibLettA = base.Columns["X803_ErogLibLettA"];
                this.dcX803_ErogLibLettB = base.Columns["X803_ErogLibLettB"];
                this.dcX803_ErogLibLettD = base.Columns["X803_ErogLibLettD"];
                this.dcX803_ErogLibLettG = base.Columns["X803_ErogLibLettG"];
                this.dcX803_ErogLibLettH = base.Columns["X803_ErogLibLettH"];
                this.dcX803_ErogLibLettO = base.Columns["X803_ErogLibLettO"];
                this.dcX803_ErogLibLettO_ter = base.Columns["X803_ErogLibLettO_ter"];
                this.dcX803_ErogLibLettDed = base.Columns["X803_ErogLibLettDed"];
                this.dcX803_Filler05 = base.Columns["X803_Filler05"];
                this.dcX803_Filler06 = base.Columns["X803_Filler06"];
                this.dcX803_EsIniOpere = base.Columns["X803_EsIniOpere"];
                this.dcX803_EsistenzeIniAggi = base.Columns["X803_EsistenzeIniAggi"];
                this.dcX803_EsIniMerci_Tot = base.Columns["X803_EsIniMerci_Tot"];
                this.dcX803_Filler07 = base.Columns["X803_Filler07"];
                this.dcX803_BeniLocFin = base.Columns["X803_BeniLocFin"];
                this.dcX803_AltriBeniStrum = base.Columns["X803_AltriBeniStrum"];
                this.dcX803_EsenteIva = base.Columns["X803_EsenteIva"];
                this.dcX803_VolAff = base.Columns["X803_VolAff"];
                this.dcX803_F32_StudiB = base.Columns["X803_F32_StudiB"];
                this.dcX803_AltreOp = base.Columns["X803_AltreOp"];
                this.dcX803_Iva = base.Columns["X803_Iva"];
                this.dcX803_SplitPayment = base.Columns["X803_SplitPayment"];
                this.dcX803_IvaDiCuiAnniPrec = base.Columns["X803_IvaDiCuiAnniPrec"];
                this.dcX803_IvaDiCuiAnnoCorr = base.Columns["X803_IvaDiCuiAnnoCorr"];
                this.dcX803_IvaIntrattenimento = base.Columns["X803_IvaIntrattenimento"];
                this.dcX803_F35_StudiC = base.Columns["X803_F35_StudiC"];
                this.dcX803_AltraIva = base.Columns["X803_AltraIva"];
                this.dcX803_Filler08 = base.Columns["X803_Filler08"];
                this.dcX803_FlagComp = base.Columns["X803_FlagComp"];
                this.dcX803_CompPosZ901 = base.Columns["X803_CompPosZ901"];
                this.dcX803_CompPosZ902 = base.Columns["X803_CompPosZ902"];
                this.dcX803_CompPosZ903 = base.Columns["X803_CompPosZ903"];
                this.dcX803_CompPosZ904 = base.Columns["X803_CompPosZ904"];
                // X803_VarAumVal22 and X803_VarAumVal24 are the last string columns; from
                // X803_VarAumVal25 on every reference points at a decimal column.
                this.dcX803_VarAumVal22 = base.Columns["X803_VarAumVal22"];
                this.dcX803_VarAumVal24 = base.Columns["X803_VarAumVal24"];
                this.dcX803_VarAumVal25 = base.Columns["X803_VarAumVal25"];
                this.dcX803_VarDimVal30 = base.Columns["X803_VarDimVal30"];
                this.dcX803_VarDimVal41 = base.Columns["X803_VarDimVal41"];
                this.dcX803_VarDimVal42 = base.Columns["X803_VarDimVal42"];
                this.dcX803_VarDimVal43 = base.Columns["X803_VarDimVal43"];
                this.dcX803_VarDimVal44 = base.Columns["X803_VarDimVal44"];
                this.dcX803_VarDimVal45 = base.Columns["X803_VarDimVal45"];
                this.dcX803_Documentazione = base.Columns["X803_Documentazione"];
                this.dcX803_NaviRegrInt = base.Columns["X803_NaviRegrInt"];
                this.dcX803_RicVendPrest = base.Columns["X803_RicVendPrest"];
                this.dcX803_AltriRicProv = base.Columns["X803_AltriRicProv"];
                this.dcX803_Filler09 = base.Columns["X803_Filler09"];
                this.dcX803_Filler10 = base.Columns["X803_Filler10"];
                this.dcX803_Filler20 = base.Columns["X803_Filler20"];
                this.dcX803_VarDimVal47 = base.Columns["X803_VarDimVal47"];
                this.dcX803_Filler11 = base.Columns["X803_Filler11"];
                this.dcX803_Filler12 = base.Columns["X803_Filler12"];
                this.dcX803_Filler13 = base.Columns["X803_Filler13"];
                this.dcX803_Filler17 = base.Columns["X803_Filler17"];
                this.dcX803_Filler18 = base.Columns["X803_Filler18"];
                this.dcX803_VarDimVal49 = base.Columns["X803_VarDimVal49"];
                this.dcX803_VarDimVal50 = base.Columns["X803_VarDimVal50"];
                this.dcX803_VarDimVal53 = base.Columns["X803_VarDimVal53"];
                this.dcX803_VarDimVal54 = base.Columns["X803_VarDimVal54"];
                this.dcX803_VarDimVal55 = base.Columns["X803_VarDimVal55"];
                this.dcX803_VarDimVal56 = base.Columns["X803_VarDimVal56"];
                this.dcX803_VarDimVal57 = base.Columns["X803_VarDimVal57"];
                this.dcX803_NaviCrociera = base.Columns["X803_NaviCrociera"];
                this.dcX803_ReddAttTrasf = base.Columns["X803_ReddAttTrasf"];
                this.dcX803_ImpTassDed = base.Columns["X803_ImpTassDed"];
                // Last reference bound. A column added to InitClass needs a matching line here, or
                // its reference is not refreshed when InitVars runs.
                this.dcX803_ContrQuotDed = base.Columns["X803_ContrQuotDed"];
            }

            /// <summary>
            /// Builds every X803 column in one fixed order: strings first, then decimal columns
            /// from X803_PerdCreditiDed to X803_AV_CreEsteroC1, strings again from
            /// X803_AV_CreAltriC1 to X803_VarAumVal24, and decimal from X803_VarAumVal25 to the
            /// end. Each column has no expression and maps to an XML element. The order of the Add
            /// calls fixes the column ordinals.
            /// </summary>
            private void InitClass() {
                // A null expression makes a stored column rather than a computed one, and
                // MappingType.Element writes the value as a child element when the table is saved
                // as XML.
                this.dcX803_DB7402025TCO = new DataColumn("X803_DB7402025TCO", typeof(string), null, MappingType.Element);
                // Adding each column right after creating it keeps the ordinals in creation order:
                // X803_DB7402025TCO is ordinal 0, X803_FLAG ordinal 1 and X803_Chiave ordinal 2.
                base.Columns.Add(this.dcX803_DB7402025TCO);
                // No MaxLength is set on these string columns, so DataColumn leaves their length
                // unlimited, unlike the string columns of X808AC2.
                this.dcX803_FLAG = new DataColumn("X803_FLAG", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_FLAG);
                this.dcX803_Chiave = new DataColumn("X803_Chiave", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Chiave);
                this.dcX803_CodFis = new DataColumn("X803_CodFis", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CodFis);
                this.dcX803_SubIns = new DataColumn("X803_SubIns", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SubIns);
                // X803_ImpDal and X803_ImpAl are built as string columns, while the X810ECRow
                // properties with the same suffixes read DateTime values.
                this.dcX803_ImpDal = new DataColumn("X803_ImpDal", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ImpDal);
                this.dcX803_ImpAl = new DataColumn("X803_ImpAl", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ImpAl);
                // X803_Simulazione is a string column, while the X810ECRow property with that
                // suffix reads a bool.
                this.dcX803_Simulazione = new DataColumn("X803_Simulazione", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Simulazione);
                this.dcX803_TipoDich = new DataColumn("X803_TipoDich", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_TipoDich);
                this.dcX803_RipCodif = new DataColumn("X803_RipCodif", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RipCodif);
                this.dcX803_G1DesAt = new DataColumn("X803_G1DesAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_G1DesAt);
                this.dcX803_G1Codif = new DataColumn("X803_G1Codif", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_G1Codif);
                this.dcX803_TraStudi = new DataColumn("X803_TraStudi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_TraStudi);
                this.dcX803_CausaEsclStudi = new DataColumn("X803_CausaEsclStudi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CausaEsclStudi);
                this.dcX803_VarAttG = new DataColumn("X803_VarAttG", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAttG);
                this.dcX803_CodCom = new DataColumn("X803_CodCom", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CodCom);
                this.dcX803_ComAt = new DataColumn("X803_ComAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ComAt);
                this.dcX803_IndAt = new DataColumn("X803_IndAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_IndAt);
                this.dcX803_CapAt = new DataColumn("X803_CapAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CapAt);
                this.dcX803_ProAt = new DataColumn("X803_ProAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ProAt);
                this.dcX803_DatCessAtt = new DataColumn("X803_DatCessAtt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_DatCessAtt);
                this.dcX803_BarArt = new DataColumn("X803_BarArt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_BarArt);
                this.dcX803_RegForfSucc = new DataColumn("X803_RegForfSucc", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RegForfSucc);
                this.dcX803_AzCong = new DataColumn("X803_AzCong", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AzCong);
                this.dcX803_ImpFam = new DataColumn("X803_ImpFam", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ImpFam);
                this.dcX803_RicArt85_DedForf = new DataColumn("X803_RicArt85_DedForf", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RicArt85_DedForf);
                this.dcX803_RicArt85_FlagDed = new DataColumn("X803_RicArt85_FlagDed", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RicArt85_FlagDed);
                this.dcX803_RicaviAggio = new DataColumn("X803_RicaviAggio", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RicaviAggio);
                this.dcX803_RicArt85_c2 = new DataColumn("X803_RicArt85_c2", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RicArt85_c2);
                this.dcX803_RicArt85_c1 = new DataColumn("X803_RicArt85_c1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RicArt85_c1);
                this.dcX803_AltriRicavi = new DataColumn("X803_AltriRicavi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltriRicavi);
                this.dcX803_PlusvCessPartecip = new DataColumn("X803_PlusvCessPartecip", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_PlusvCessPartecip);
                this.dcX803_AltriRicArt85c1 = new DataColumn("X803_AltriRicArt85c1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltriRicArt85c1);
                this.dcX803_RicAltro = new DataColumn("X803_RicAltro", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RicAltro);
                this.dcX803_PlusvRamoAz_c1 = new DataColumn("X803_PlusvRamoAz_c1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_PlusvRamoAz_c1);
                this.dcX803_IncrLavInterni = new DataColumn("X803_IncrLavInterni", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_IncrLavInterni);
                this.dcX803_UtPerdLeaseBack = new DataColumn("X803_UtPerdLeaseBack", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_UtPerdLeaseBack);
                this.dcX803_PlusvPartImp = new DataColumn("X803_PlusvPartImp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_PlusvPartImp);
                this.dcX803_AltriCompPos = new DataColumn("X803_AltriCompPos", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltriCompPos);
                this.dcX803_CompPosDivAltriPF = new DataColumn("X803_CompPosDivAltriPF", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompPosDivAltriPF);
                // X803_VarAumVal01 to X803_VarAumVal21 are all string columns, even though several
                // X803_VarDimVal columns later are decimal; the type follows the position in this
                // list, not the name pattern.
                this.dcX803_VarAumVal01 = new DataColumn("X803_VarAumVal01", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal01);
                this.dcX803_VarAumVal04 = new DataColumn("X803_VarAumVal04", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal04);
                this.dcX803_VarAumVal06 = new DataColumn("X803_VarAumVal06", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal06);
                this.dcX803_RedditoDaTrust = new DataColumn("X803_RedditoDaTrust", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RedditoDaTrust);
                this.dcX803_RecRetiImprese = new DataColumn("X803_RecRetiImprese", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RecRetiImprese);
                this.dcX803_TraPlusv = new DataColumn("X803_TraPlusv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_TraPlusv);
                this.dcX803_PlusvResidenzaEstero = new DataColumn("X803_PlusvResidenzaEstero", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_PlusvResidenzaEstero);
                this.dcX803_VarAumVal12 = new DataColumn("X803_VarAumVal12", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal12);
                this.dcX803_VarAumVal13 = new DataColumn("X803_VarAumVal13", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal13);
                this.dcX803_VarAumVal14 = new DataColumn("X803_VarAumVal14", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal14);
                this.dcX803_VarAumVal15 = new DataColumn("X803_VarAumVal15", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal15);
                // X803_Filler14 and X803_Filler22 sit among the named string columns and are
                // strings too.
                this.dcX803_Filler14 = new DataColumn("X803_Filler14", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler14);
                this.dcX803_Filler22 = new DataColumn("X803_Filler22", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler22);
                this.dcX803_VarAumVal21 = new DataColumn("X803_VarAumVal21", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal21);
                this.dcX803_EsistInizialiArt92 = new DataColumn("X803_EsistInizialiArt92", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_EsistInizialiArt92);
                this.dcX803_EsistInizialiArt93 = new DataColumn("X803_EsistInizialiArt93", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_EsistInizialiArt93);
                this.dcX803_EsistInizialiArt94 = new DataColumn("X803_EsistInizialiArt94", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_EsistInizialiArt94);
                // X803_CostiMatPrime is a string column, while X804_CostiMatPrime in X804RF is
                // decimal.
                this.dcX803_CostiMatPrime = new DataColumn("X803_CostiMatPrime", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CostiMatPrime);
                this.dcX803_CostiAggFisso = new DataColumn("X803_CostiAggFisso", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CostiAggFisso);
                this.dcX803_CostiAggDistr = new DataColumn("X803_CostiAggDistr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CostiAggDistr);
                this.dcX803_CostiDistr = new DataColumn("X803_CostiDistr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CostiDistr);
                this.dcX803_CompNoAff = new DataColumn("X803_CompNoAff", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompNoAff);
                this.dcX803_CompNoAffNoAmm = new DataColumn("X803_CompNoAffNoAmm", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompNoAffNoAmm);
                this.dcX803_FondiPrev = new DataColumn("X803_FondiPrev", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_FondiPrev);
                // X803_AltreSpLavDip is a string column, while X804_AltreSpLavDip in X804RF is
                // decimal.
                this.dcX803_AltreSpLavDip = new DataColumn("X803_AltreSpLavDip", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltreSpLavDip);
                this.dcX803_SpeTrasCorr = new DataColumn("X803_SpeTrasCorr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpeTrasCorr);
                this.dcX803_DedComplessiva = new DataColumn("X803_DedComplessiva", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_DedComplessiva);
                this.dcX803_G15DiCuiProf = new DataColumn("X803_G15DiCuiProf", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_G15DiCuiProf);
                this.dcX803_Filler01 = new DataColumn("X803_Filler01", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler01);
                this.dcX803_G15CoCoCo = new DataColumn("X803_G15CoCoCo", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_G15CoCoCo);
                this.dcX803_UtiliAssociati = new DataColumn("X803_UtiliAssociati", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_UtiliAssociati);
                this.dcX803_QuoteAmmortamento = new DataColumn("X803_QuoteAmmortamento", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_QuoteAmmortamento);
                this.dcX803_AmmBeniMobili = new DataColumn("X803_AmmBeniMobili", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AmmBeniMobili);
                this.dcX803_BeniNoSupEuro516 = new DataColumn("X803_BeniNoSupEuro516", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_BeniNoSupEuro516);
                this.dcX803_CanoniLocFinanziaria = new DataColumn("X803_CanoniLocFinanziaria", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CanoniLocFinanziaria);
                this.dcX803_NumAutoMoto = new DataColumn("X803_NumAutoMoto", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_NumAutoMoto);
                // X803_DedForfAut and X803_DedAutoRegione are strings, and so are the columns with
                // the same suffixes in X804RF.
                this.dcX803_DedForfAut = new DataColumn("X803_DedForfAut", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_DedForfAut);
                this.dcX803_DedAutoRegione = new DataColumn("X803_DedAutoRegione", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_DedAutoRegione);
                this.dcX803_CostiGodiTerzi = new DataColumn("X803_CostiGodiTerzi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CostiGodiTerzi);
                this.dcX803_CanoniImmobili = new DataColumn("X803_CanoniImmobili", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CanoniImmobili);
                this.dcX803_BeniLocNoFin = new DataColumn("X803_BeniLocNoFin", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_BeniLocNoFin);
                this.dcX803_Filler02 = new DataColumn("X803_Filler02", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler02);
                this.dcX803_MinusvOrd = new DataColumn("X803_MinusvOrd", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_MinusvOrd);
                this.dcX803_MinusvCessPart = new DataColumn("X803_MinusvCessPart", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_MinusvCessPart);
                this.dcX803_AltreSpPiuEsDed = new DataColumn("X803_AltreSpPiuEsDed", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltreSpPiuEsDed);
                this.dcX803_SpeRappDed100 = new DataColumn("X803_SpeRappDed100", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpeRappDed100);
                this.dcX803_SpeDedParziale = new DataColumn("X803_SpeDedParziale", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpeDedParziale);
                this.dcX803_Filler03 = new DataColumn("X803_Filler03", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler03);
                this.dcX803_SpeAlb = new DataColumn("X803_SpeAlb", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpeAlb);
                this.dcX803_AltreSpDedRicavi = new DataColumn("X803_AltreSpDedRicavi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltreSpDedRicavi);
                this.dcX803_SpManutDedEs = new DataColumn("X803_SpManutDedEs", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpManutDedEs);
                this.dcX803_CompNegDivAltriPF = new DataColumn("X803_CompNegDivAltriPF", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompNegDivAltriPF);
                this.dcX803_ManFabImmob = new DataColumn("X803_ManFabImmob", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ManFabImmob);
                this.dcX803_SpAcqServizi = new DataColumn("X803_SpAcqServizi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpAcqServizi);
                // X803_AltriCostiServ is a string column, while X804_AltriCostiServ is decimal.
                this.dcX803_AltriCostiServ = new DataColumn("X803_AltriCostiServ", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltriCostiServ);
                this.dcX803_CostiGodBeniTerzi = new DataColumn("X803_CostiGodBeniTerzi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CostiGodBeniTerzi);
                this.dcX803_ContributiSoloLav = new DataColumn("X803_ContributiSoloLav", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ContributiSoloLav);
                this.dcX803_AmmCostiPlur = new DataColumn("X803_AmmCostiPlur", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AmmCostiPlur);
                this.dcX803_AccOneriDiv = new DataColumn("X803_AccOneriDiv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AccOneriDiv);
                this.dcX803_UtiPerdCambiDed = new DataColumn("X803_UtiPerdCambiDed", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_UtiPerdCambiDed);
                // From here to X803_AV_CreEsteroC1 the columns are decimal. No DefaultValue is
                // given, so a cell of a new row holds DBNull, not zero, until it is set.
                this.dcX803_PerdCreditiDed = new DataColumn("X803_PerdCreditiDed", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_PerdCreditiDed);
                this.dcX803_RivGiornaliCanc = new DataColumn("X803_RivGiornaliCanc", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RivGiornaliCanc);
                this.dcX803_SpPromozionali = new DataColumn("X803_SpPromozionali", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpPromozionali);
                this.dcX803_CompNegTrasf = new DataColumn("X803_CompNegTrasf", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompNegTrasf);
                this.dcX803_MinConvProd = new DataColumn("X803_MinConvProd", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_MinConvProd);
                this.dcX803_ImposteTasse = new DataColumn("X803_ImposteTasse", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ImposteTasse);
                this.dcX803_OneriDivGest = new DataColumn("X803_OneriDivGest", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_OneriDivGest);
                this.dcX803_AltriCompNeg = new DataColumn("X803_AltriCompNeg", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltriCompNeg);
                // X803_VarDimVal02 and X803_VarDimVal04 fall inside the decimal run, so a value
                // read from them is either a decimal or DBNull.
                this.dcX803_VarDimVal02 = new DataColumn("X803_VarDimVal02", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal02);
                this.dcX803_VarDimVal04 = new DataColumn("X803_VarDimVal04", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal04);
                // X803_Filler23 sits inside the decimal run and is built as decimal, like the
                // named columns around it.
                this.dcX803_Filler23 = new DataColumn("X803_Filler23", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler23);
                this.dcX803_VarDimVal12 = new DataColumn("X803_VarDimVal12", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal12);
                this.dcX803_VarDimVal20 = new DataColumn("X803_VarDimVal20", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal20);
                this.dcX803_VarDimVal22 = new DataColumn("X803_VarDimVal22", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal22);
                // X803_ImuDed is a decimal column.
                this.dcX803_ImuDed = new DataColumn("X803_ImuDed", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ImuDed);
                this.dcX803_VarDimVal26 = new DataColumn("X803_VarDimVal26", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal26);
                this.dcX803_VarDimVal27 = new DataColumn("X803_VarDimVal27", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal27);
                this.dcX803_VarDimVal28 = new DataColumn("X803_VarDimVal28", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal28);
                this.dcX803_VarDimVal29 = new DataColumn("X803_VarDimVal29", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal29);
                this.dcX803_Filler15 = new DataColumn("X803_Filler15", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler15);
                this.dcX803_Filler16 = new DataColumn("X803_Filler16", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler16);
                this.dcX803_VarDimVal34 = new DataColumn("X803_VarDimVal34", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal34);
                this.dcX803_Filler19 = new DataColumn("X803_Filler19", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler19);
                this.dcX803_VarDimVal36 = new DataColumn("X803_VarDimVal36", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal36);
                this.dcX803_VarDimVal37 = new DataColumn("X803_VarDimVal37", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal37);
                this.dcX803_VarDimVal38 = new DataColumn("X803_VarDimVal38", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal38);
                // X803_BonusCap, X803_PatentBox_c2 and X803_EsNaviPescaC3 are decimal columns,
                // while the X804RF columns X804_BonusCapEsente, X804_PatentBox_c2 and
                // X804_EsNaviPescaC5 are strings.
                this.dcX803_BonusCap = new DataColumn("X803_BonusCap", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_BonusCap);
                this.dcX803_PatentBox_c2 = new DataColumn("X803_PatentBox_c2", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_PatentBox_c2);
                this.dcX803_EsNaviPescaC3 = new DataColumn("X803_EsNaviPescaC3", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_EsNaviPescaC3);
                this.dcX803_ReddPart_c1 = new DataColumn("X803_ReddPart_c1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ReddPart_c1);
                this.dcX803_PerdPart_c1 = new DataColumn("X803_PerdPart_c1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_PerdPart_c1);
                this.dcX803_ProvEse_c1 = new DataColumn("X803_ProvEse_c1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ProvEse_c1);
                this.dcX803_Filler21 = new DataColumn("X803_Filler21", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler21);
                this.dcX803_AV_CreFondC1 = new DataColumn("X803_AV_CreFondC1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AV_CreFondC1);
                // X803_AV_CreEsteroC1 is the last column of the first decimal run.
                this.dcX803_AV_CreEsteroC1 = new DataColumn("X803_AV_CreEsteroC1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AV_CreEsteroC1);
                // The string run starts again with X803_AV_CreAltriC1, right after the decimal
                // X803_AV_CreEsteroC1. In X804RF, the column with this suffix is decimal.
                this.dcX803_AV_CreAltriC1 = new DataColumn("X803_AV_CreAltriC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AV_CreAltriC1);
                this.dcX803_G35c5Man = new DataColumn("X803_G35c5Man", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_G35c5Man);
                this.dcX803_AV_RitC1 = new DataColumn("X803_AV_RitC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AV_RitC1);
                this.dcX803_AV_EccTrasC1 = new DataColumn("X803_AV_EccTrasC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AV_EccTrasC1);
                this.dcX803_AV_AccTrasC1 = new DataColumn("X803_AV_AccTrasC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AV_AccTrasC1);
                this.dcX803_AV_ImpEstereC1 = new DataColumn("X803_AV_ImpEstereC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AV_ImpEstereC1);
                this.dcX803_InsusRimanenze = new DataColumn("X803_InsusRimanenze", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_InsusRimanenze);
                this.dcX803_RimFinaliArt92 = new DataColumn("X803_RimFinaliArt92", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RimFinaliArt92);
                this.dcX803_RimFinaliArt93 = new DataColumn("X803_RimFinaliArt93", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RimFinaliArt93);
                this.dcX803_RimFinaliArt94 = new DataColumn("X803_RimFinaliArt94", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RimFinaliArt94);
                this.dcX803_RimFinAggi = new DataColumn("X803_RimFinAggi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RimFinAggi);
                this.dcX803_Filler04 = new DataColumn("X803_Filler04", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler04);
                // X803_S25_c1Num and X803_S25_c3Num are strings, just like the Imp columns beside
                // them.
                this.dcX803_S25_c1Num = new DataColumn("X803_S25_c1Num", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S25_c1Num);
                this.dcX803_S25_c2Imp = new DataColumn("X803_S25_c2Imp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S25_c2Imp);
                this.dcX803_S25_c3Num = new DataColumn("X803_S25_c3Num", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S25_c3Num);
                this.dcX803_S25_c4Imp = new DataColumn("X803_S25_c4Imp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S25_c4Imp);
                this.dcX803_S26_c1Num = new DataColumn("X803_S26_c1Num", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S26_c1Num);
                this.dcX803_S26_c2Imp = new DataColumn("X803_S26_c2Imp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S26_c2Imp);
                this.dcX803_S26_c3Num = new DataColumn("X803_S26_c3Num", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S26_c3Num);
                this.dcX803_S26_c4Imp = new DataColumn("X803_S26_c4Imp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S26_c4Imp);
                this.dcX803_SpNewCostEsPrec = new DataColumn("X803_SpNewCostEsPrec", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpNewCostEsPrec);
                this.dcX803_SpNewCostEsCorr = new DataColumn("X803_SpNewCostEsCorr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SpNewCostEsCorr);
                this.dcX803_S32PossessoDoc = new DataColumn("X803_S32PossessoDoc", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S32PossessoDoc);
                this.dcX803_S32CompPositivi = new DataColumn("X803_S32CompPositivi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S32CompPositivi);
                this.dcX803_S32CompNegativi = new DataColumn("X803_S32CompNegativi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S32CompNegativi);
                this.dcX803_S40TotRit = new DataColumn("X803_S40TotRit", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S40TotRit);
                this.dcX803_S118_c2Minusv = new DataColumn("X803_S118_c2Minusv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S118_c2Minusv);
                this.dcX803_S119_c2Minusv = new DataColumn("X803_S119_c2Minusv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S119_c2Minusv);
                this.dcX803_S119_c4Minusv = new DataColumn("X803_S119_c4Minusv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S119_c4Minusv);
                this.dcX803_S119_c5Divid = new DataColumn("X803_S119_c5Divid", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S119_c5Divid);
                this.dcX803_TraVariazione = new DataColumn("X803_TraVariazione", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_TraVariazione);
                this.dcX803_S120VarCritVal = new DataColumn("X803_S120VarCritVal", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_S120VarCritVal);
                this.dcX803_TotaleErog = new DataColumn("X803_TotaleErog", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_TotaleErog);
                // All of the X803_ErogLibLett columns are strings, and their X804RF counterparts
                // are strings too.
                this.dcX803_ErogLibLettA = new DataColumn("X803_ErogLibLettA", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ErogLibLettA);
                this.dcX803_ErogLibLettB = new DataColumn("X803_ErogLibLettB", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ErogLibLettB);
                this.dcX803_ErogLibLettD = new DataColumn("X803_ErogLibLettD", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ErogLibLettD);
                this.dcX803_ErogLibLettG = new DataColumn("X803_ErogLibLettG", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ErogLibLettG);
                this.dcX803_ErogLibLettH = new DataColumn("X803_ErogLibLettH", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ErogLibLettH);
                this.dcX803_ErogLibLettO = new DataColumn("X803_ErogLibLettO", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ErogLibLettO);
                this.dcX803_ErogLibLettO_ter = new DataColumn("X803_ErogLibLettO_ter", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ErogLibLettO_ter);
                this.dcX803_ErogLibLettDed = new DataColumn("X803_ErogLibLettDed", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ErogLibLettDed);
                this.dcX803_Filler05 = new DataColumn("X803_Filler05", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler05);
                this.dcX803_Filler06 = new DataColumn("X803_Filler06", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler06);
                this.dcX803_EsIniOpere = new DataColumn("X803_EsIniOpere", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_EsIniOpere);
                this.dcX803_EsistenzeIniAggi = new DataColumn("X803_EsistenzeIniAggi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_EsistenzeIniAggi);
                this.dcX803_EsIniMerci_Tot = new DataColumn("X803_EsIniMerci_Tot", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_EsIniMerci_Tot);
                this.dcX803_Filler07 = new DataColumn("X803_Filler07", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler07);
                this.dcX803_BeniLocFin = new DataColumn("X803_BeniLocFin", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_BeniLocFin);
                this.dcX803_AltriBeniStrum = new DataColumn("X803_AltriBeniStrum", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltriBeniStrum);
                this.dcX803_EsenteIva = new DataColumn("X803_EsenteIva", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_EsenteIva);
                this.dcX803_VolAff = new DataColumn("X803_VolAff", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VolAff);
                this.dcX803_F32_StudiB = new DataColumn("X803_F32_StudiB", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_F32_StudiB);
                this.dcX803_AltreOp = new DataColumn("X803_AltreOp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltreOp);
                // X803_Iva, X803_SplitPayment and the X803_IvaDiCui columns are strings, matching
                // the X804RF columns with the same suffixes.
                this.dcX803_Iva = new DataColumn("X803_Iva", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Iva);
                this.dcX803_SplitPayment = new DataColumn("X803_SplitPayment", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_SplitPayment);
                this.dcX803_IvaDiCuiAnniPrec = new DataColumn("X803_IvaDiCuiAnniPrec", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_IvaDiCuiAnniPrec);
                this.dcX803_IvaDiCuiAnnoCorr = new DataColumn("X803_IvaDiCuiAnnoCorr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_IvaDiCuiAnnoCorr);
                this.dcX803_IvaIntrattenimento = new DataColumn("X803_IvaIntrattenimento", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_IvaIntrattenimento);
                this.dcX803_F35_StudiC = new DataColumn("X803_F35_StudiC", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_F35_StudiC);
                this.dcX803_AltraIva = new DataColumn("X803_AltraIva", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltraIva);
                this.dcX803_Filler08 = new DataColumn("X803_Filler08", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler08);
                this.dcX803_FlagComp = new DataColumn("X803_FlagComp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_FlagComp);
                // The four X803_CompPosZ90 columns are strings, as are the four X804_CompPosZ90
                // columns in X804RF.
                this.dcX803_CompPosZ901 = new DataColumn("X803_CompPosZ901", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompPosZ901);
                this.dcX803_CompPosZ902 = new DataColumn("X803_CompPosZ902", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompPosZ902);
                this.dcX803_CompPosZ903 = new DataColumn("X803_CompPosZ903", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompPosZ903);
                this.dcX803_CompPosZ904 = new DataColumn("X803_CompPosZ904", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_CompPosZ904);
                this.dcX803_VarAumVal22 = new DataColumn("X803_VarAumVal22", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal22);
                this.dcX803_VarAumVal24 = new DataColumn("X803_VarAumVal24", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal24);
                // X803_VarAumVal25 opens the last run, which is decimal to the end of the table,
                // while X803_VarAumVal22 and X803_VarAumVal24 just before it are strings.
                this.dcX803_VarAumVal25 = new DataColumn("X803_VarAumVal25", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarAumVal25);
                this.dcX803_VarDimVal30 = new DataColumn("X803_VarDimVal30", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal30);
                this.dcX803_VarDimVal41 = new DataColumn("X803_VarDimVal41", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal41);
                this.dcX803_VarDimVal42 = new DataColumn("X803_VarDimVal42", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal42);
                this.dcX803_VarDimVal43 = new DataColumn("X803_VarDimVal43", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal43);
                this.dcX803_VarDimVal44 = new DataColumn("X803_VarDimVal44", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal44);
                this.dcX803_VarDimVal45 = new DataColumn("X803_VarDimVal45", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal45);
                // X803_Documentazione and X803_NaviRegrInt are decimal columns, while
                // X804_Documentazione and X804_NaviRegistroInt in X804RF are strings.
                this.dcX803_Documentazione = new DataColumn("X803_Documentazione", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Documentazione);
                this.dcX803_NaviRegrInt = new DataColumn("X803_NaviRegrInt", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_NaviRegrInt);
                // X803_RicVendPrest and X803_AltriRicProv are decimal columns, while the X804RF
                // columns with those suffixes are strings.
                this.dcX803_RicVendPrest = new DataColumn("X803_RicVendPrest", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_RicVendPrest);
                this.dcX803_AltriRicProv = new DataColumn("X803_AltriRicProv", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_AltriRicProv);
                // X803_Filler09 to X803_Filler18 in this run are built as decimal, like the named
                // columns around them.
                this.dcX803_Filler09 = new DataColumn("X803_Filler09", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler09);
                this.dcX803_Filler10 = new DataColumn("X803_Filler10", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler10);
                this.dcX803_Filler20 = new DataColumn("X803_Filler20", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler20);
                this.dcX803_VarDimVal47 = new DataColumn("X803_VarDimVal47", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal47);
                this.dcX803_Filler11 = new DataColumn("X803_Filler11", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler11);
                this.dcX803_Filler12 = new DataColumn("X803_Filler12", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler12);
                this.dcX803_Filler13 = new DataColumn("X803_Filler13", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler13);
                this.dcX803_Filler17 = new DataColumn("X803_Filler17", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler17);
                this.dcX803_Filler18 = new DataColumn("X803_Filler18", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_Filler18);
                this.dcX803_VarDimVal49 = new DataColumn("X803_VarDimVal49", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal49);
                this.dcX803_VarDimVal50 = new DataColumn("X803_VarDimVal50", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal50);
                this.dcX803_VarDimVal53 = new DataColumn("X803_VarDimVal53", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal53);
                this.dcX803_VarDimVal54 = new DataColumn("X803_VarDimVal54", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal54);
                this.dcX803_VarDimVal55 = new DataColumn("X803_VarDimVal55", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal55);
                this.dcX803_VarDimVal56 = new DataColumn("X803_VarDimVal56", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal56);
                this.dcX803_VarDimVal57 = new DataColumn("X803_VarDimVal57", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_VarDimVal57);
                // X803_NaviCrociera is decimal here, while X804_NaviCrociera is a string.
                this.dcX803_NaviCrociera = new DataColumn("X803_NaviCrociera", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_NaviCrociera);
                this.dcX803_ReddAttTrasf = new DataColumn("X803_ReddAttTrasf", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ReddAttTrasf);
                this.dcX803_ImpTassDed = new DataColumn("X803_ImpTassDed", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ImpTassDed);
                // Last column. Its ordinal is one less than the table's column count, because
                // ordinals count from zero in Add order.
                this.dcX803_ContrQuotDed = new DataColumn("X803_ContrQuotDed", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX803_ContrQuotDed);
            }

            /// <summary>
            /// DataTable calls this whenever it builds a row, as NewRow does and as loading rows
            /// does, so every row of this table is an X803RGRow and can be cast to one.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                // The builder carries the table and record that the new row is bound to, and only
                // DataTable creates builders, so rows for this table come only from the table
                // itself.
                return new X803RGRow(builder);
            }

            /// <summary>
            /// Reports X803RGRow as the row type. DataTable uses this type for the row arrays it
            /// creates, so such arrays can be cast to X803RGRow[].
            /// </summary>
            protected override Type GetRowType() {
                return typeof(X803RGRow);
            }
        }

        public partial class X803RGRow : DataRow {

            /// <summary>
            /// Called from NewRowFromBuilder. base(rb) attaches the row to its table before the
            /// body runs, so this.Table is already set.
            /// </summary>
            internal X803RGRow(DataRowBuilder rb) : base(rb) {
                // Keeps the table typed, so the row reaches the X803 column references without a
                // cast on each access. The cast succeeds for every row built by X803RGDataTable's
                // NewRowFromBuilder.
                this.dtX803RG = ((X803RGDataTable)(this.Table));
            }
        }

        public partial class X804RFDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, System.Collections.IEnumerable {
            /// <summary>
            /// Read-only access to the column references, for code that indexes a row by
            /// DataColumn. Each property returns the field that InitClass created and InitVars
            /// refreshes, so it returns null until one of them has set it. X804_RimFinMerci_Min is
            /// a decimal column.
            /// </summary>
            public DataColumn X804_RimFinMerci_MinColumn {
                get {
                    return this.dcX804_RimFinMerci_Min;
                }
            }

            /// <summary>
            /// X804_CostiMatPrime is decimal, while X803_CostiMatPrime in X803RG is a string
            /// column, so values read through the two columns are of different types.
            /// </summary>
            public DataColumn X804_CostiMatPrimeColumn {
                get {
                    return this.dcX804_CostiMatPrime;
                }
            }

            public DataColumn X804_CostiProdServColumn {
                get {
                    return this.dcX804_CostiProdServ;
                }
            }

            /// <summary>
            /// The X804 filler columns have Column properties like the named ones; X804_Filler05 is
            /// decimal because it sits inside the decimal run.
            /// </summary>
            public DataColumn X804_Filler05Column {
                get {
                    return this.dcX804_Filler05;
                }
            }

            /// <summary>
            /// X804_AltriCostiServ is decimal, while X803_AltriCostiServ is a string.
            /// </summary>
            public DataColumn X804_AltriCostiServColumn {
                get {
                    return this.dcX804_AltriCostiServ;
                }
            }

            public DataColumn X804_LeasingBeniMobColumn {
                get {
                    return this.dcX804_LeasingBeniMob;
                }
            }

            public DataColumn X804_GodBMobNoFinColumn {
                get {
                    return this.dcX804_GodBMobNoFin;
                }
            }

            public DataColumn X804_CanoniB_StrumColumn {
                get {
                    return this.dcX804_CanoniB_Strum;
                }
            }

            public DataColumn X804_Filler06Column {
                get {
                    return this.dcX804_Filler06;
                }
            }

            public DataColumn X804_AltriCostiGodBeniColumn {
                get {
                    return this.dcX804_AltriCostiGodBeni;
                }
            }

            /// <summary>
            /// X804_AltreSpProfEst is decimal; a row value read through this column is a decimal or
            /// DBNull.
            /// </summary>
            public DataColumn X804_AltreSpProfEstColumn {
                get {
                    return this.dcX804_AltreSpProfEst;
                }
            }

            public DataColumn X804_Filler07Column {
                get {
                    return this.dcX804_Filler07;
                }
            }

            public DataColumn X804_AltreSpCoCoCoColumn {
                get {
                    return this.dcX804_AltreSpCoCoCo;
                }
            }

            /// <summary>
            /// X804_AltreSpLavDip is decimal here and a string in X803RG.
            /// </summary>
            public DataColumn X804_AltreSpLavDipColumn {
                get {
                    return this.dcX804_AltreSpLavDip;
                }
            }

            public DataColumn X804_AmmBeniStrumColumn {
                get {
                    return this.dcX804_AmmBeniStrum;
                }
            }

            public DataColumn X804_SpBeni516EuroColumn {
                get {
                    return this.dcX804_SpBeni516Euro;
                }
            }

            /// <summary>
            /// X804_AltreQuoteAmm is the last column of the decimal run that starts at
            /// X804_RicaviLettF.
            /// </summary>
            public DataColumn X804_AltreQuoteAmmColumn {
                get {
                    return this.dcX804_AltreQuoteAmm;
                }
            }

            /// <summary>
            /// X804_Accantonamenti is the first of the string columns that follow that decimal run;
            /// every column from here to X804_VarDimVal98 holds a string or DBNull.
            /// </summary>
            public DataColumn X804_AccantonamentiColumn {
                get {
                    return this.dcX804_Accantonamenti;
                }
            }

            public DataColumn X804_Filler08Column {
                get {
                    return this.dcX804_Filler08;
                }
            }

            public DataColumn X804_AssSoloLavoroColumn {
                get {
                    return this.dcX804_AssSoloLavoro;
                }
            }

            public DataColumn X804_TrasferimentiColumn {
                get {
                    return this.dcX804_Trasferimenti;
                }
            }

            public DataColumn X804_MinusvalenzeF23Column {
                get {
                    return this.dcX804_MinusvalenzeF23;
                }
            }

            /// <summary>
            /// X804_AccTFRFondi is a string column, so any figure held in it is text, and code that
            /// sums it has to parse it first.
            /// </summary>
            public DataColumn X804_AccTFRFondiColumn {
                get {
                    return this.dcX804_AccTFRFondi;
                }
            }

            public DataColumn X804_ImpIndirEsCorrColumn {
                get {
                    return this.dcX804_ImpIndirEsCorr;
                }
            }

            public DataColumn X804_ErogLibDaContabColumn {
                get {
                    return this.dcX804_ErogLibDaContab;
                }
            }

            public DataColumn X804_CostiEsCorrColumn {
                get {
                    return this.dcX804_CostiEsCorr;
                }
            }

            public DataColumn X804_AltriCompNegColumn {
                get {
                    return this.dcX804_AltriCompNeg;
                }
            }

            public DataColumn X804_AltroGestFinColumn {
                get {
                    return this.dcX804_AltroGestFin;
                }
            }

            public DataColumn X804_AltriIntOneriFinColumn {
                get {
                    return this.dcX804_AltriIntOneriFin;
                }
            }

            public DataColumn X804_Filler09Column {
                get {
                    return this.dcX804_Filler09;
                }
            }

            public DataColumn X804_BeniLocFinColumn {
                get {
                    return this.dcX804_BeniLocFin;
                }
            }

            public DataColumn X804_AltriBeniStrumColumn {
                get {
                    return this.dcX804_AltriBeniStrum;
                }
            }

            /// <summary>
            /// X804_EsenteIva and X804_VolAff are strings, as are X803_EsenteIva and X803_VolAff in
            /// X803RG.
            /// </summary>
            public DataColumn X804_EsenteIvaColumn {
                get {
                    return this.dcX804_EsenteIva;
                }
            }

            public DataColumn X804_VolAffColumn {
                get {
                    return this.dcX804_VolAff;
                }
            }

            public DataColumn X804_F32_StudiBColumn {
                get {
                    return this.dcX804_F32_StudiB;
                }
            }

            public DataColumn X804_AltreOpColumn {
                get {
                    return this.dcX804_AltreOp;
                }
            }

            public DataColumn X804_IvaColumn {
                get {
                    return this.dcX804_Iva;
                }
            }

            public DataColumn X804_SplitPaymentColumn {
                get {
                    return this.dcX804_SplitPayment;
                }
            }

            public DataColumn X804_IvaDiCuiAnniPrecColumn {
                get {
                    return this.dcX804_IvaDiCuiAnniPrec;
                }
            }

            public DataColumn X804_IvaDiCuiAnnoCorrColumn {
                get {
                    return this.dcX804_IvaDiCuiAnnoCorr;
                }
            }

            public DataColumn X804_IvaIntrattenimentoColumn {
                get {
                    return this.dcX804_IvaIntrattenimento;
                }
            }

            public DataColumn X804_F35_StudiCColumn {
                get {
                    return this.dcX804_F35_StudiC;
                }
            }

            public DataColumn X804_AltraIvaColumn {
                get {
                    return this.dcX804_AltraIva;
                }
            }

            /// <summary>
            /// X804_VarAumVal41 is a string, like every X804_VarAumVal column in this table.
            /// </summary>
            public DataColumn X804_VarAumVal41Column {
                get {
                    return this.dcX804_VarAumVal41;
                }
            }

            public DataColumn X804_VarAumVal62Column {
                get {
                    return this.dcX804_VarAumVal62;
                }
            }

            public DataColumn X804_VarAumVal63Column {
                get {
                    return this.dcX804_VarAumVal63;
                }
            }

            public DataColumn X804_VarAumVal66Column {
                get {
                    return this.dcX804_VarAumVal66;
                }
            }

            /// <summary>
            /// X804_Documentazione is a string here and a decimal in X803RG.
            /// </summary>
            public DataColumn X804_DocumentazioneColumn {
                get {
                    return this.dcX804_Documentazione;
                }
            }

            public DataColumn X804_NaviRegistroIntColumn {
                get {
                    return this.dcX804_NaviRegistroInt;
                }
            }

            public DataColumn X804_VarDimVal21Column {
                get {
                    return this.dcX804_VarDimVal21;
                }
            }

            public DataColumn X804_VarDimVal71Column {
                get {
                    return this.dcX804_VarDimVal71;
                }
            }

            public DataColumn X804_VarDimVal75Column {
                get {
                    return this.dcX804_VarDimVal75;
                }
            }

            public DataColumn X804_VarDimVal76Column {
                get {
                    return this.dcX804_VarDimVal76;
                }
            }

            public DataColumn X804_VarDimVal77Column {
                get {
                    return this.dcX804_VarDimVal77;
                }
            }

            public DataColumn X804_VarDimVal79Column {
                get {
                    return this.dcX804_VarDimVal79;
                }
            }

            public DataColumn X804_VarDimVal80Column {
                get {
                    return this.dcX804_VarDimVal80;
                }
            }

            /// <summary>
            /// X804_RicVendPrest and X804_AltriRicProv are strings, while the X803RG columns with
            /// these suffixes are decimal.
            /// </summary>
            public DataColumn X804_RicVendPrestColumn {
                get {
                    return this.dcX804_RicVendPrest;
                }
            }

            public DataColumn X804_AltriRicProvColumn {
                get {
                    return this.dcX804_AltriRicProv;
                }
            }

            public DataColumn X804_VarAumVal68Column {
                get {
                    return this.dcX804_VarAumVal68;
                }
            }

            /// <summary>
            /// X804_FlagCassa is a string column.
            /// </summary>
            public DataColumn X804_FlagCassaColumn {
                get {
                    return this.dcX804_FlagCassa;
                }
            }

            public DataColumn X804_CompPosZ901Column {
                get {
                    return this.dcX804_CompPosZ901;
                }
            }

            public DataColumn X804_CompPosZ902Column {
                get {
                    return this.dcX804_CompPosZ902;
                }
            }

            public DataColumn X804_CompPosZ903Column {
                get {
                    return this.dcX804_CompPosZ903;
                }
            }

            public DataColumn X804_CompPosZ904Column {
                get {
                    return this.dcX804_CompPosZ904;
                }
            }

            /// <summary>
            /// X804_Filler21, X804_Filler17, X804_Filler10 and X804_Filler11 come in this order in
            /// both InitVars and InitClass, and all four are strings.
            /// </summary>
            public DataColumn X804_Filler21Column {
                get {
                    return this.dcX804_Filler21;
                }
            }

            public DataColumn X804_Filler17Column {
                get {
                    return this.dcX804_Filler17;
                }
            }

            public DataColumn X804_Filler10Column {
                get {
                    return this.dcX804_Filler10;
                }
            }

            public DataColumn X804_Filler11Column {
                get {
                    return this.dcX804_Filler11;
                }
            }

            public DataColumn X804_VarDimVal85Column {
                get {
                    return this.dcX804_VarDimVal85;
                }
            }

            public DataColumn X804_VarAumVal67Column {
                get {
                    return this.dcX804_VarAumVal67;
                }
            }

            public DataColumn X804_VarAumVal69Column {
                get {
                    return this.dcX804_VarAumVal69;
                }
            }

            public DataColumn X804_VarDimVal29Column {
                get {
                    return this.dcX804_VarDimVal29;
                }
            }

            public DataColumn X804_VarDimVal86Column {
                get {
                    return this.dcX804_VarDimVal86;
                }
            }

            public DataColumn X804_VarDimVal89Column {
                get {
                    return this.dcX804_VarDimVal89;
                }
            }

            /// <summary>
            /// X804_PlusvDedCessAz is a string column that sits among the last fillers.
            /// </summary>
            public DataColumn X804_PlusvDedCessAzColumn {
                get {
                    return this.dcX804_PlusvDedCessAz;
                }
            }

            public DataColumn X804_Filler14Column {
                get {
                    return this.dcX804_Filler14;
                }
            }

            public DataColumn X804_Filler15Column {
                get {
                    return this.dcX804_Filler15;
                }
            }

            public DataColumn X804_Filler16Column {
                get {
                    return this.dcX804_Filler16;
                }
            }

            public DataColumn X804_Filler19Column {
                get {
                    return this.dcX804_Filler19;
                }
            }

            public DataColumn X804_VarAumVal70Column {
                get {
                    return this.dcX804_VarAumVal70;
                }
            }

            public DataColumn X804_VarAumVal71Column {
                get {
                    return this.dcX804_VarAumVal71;
                }
            }

            public DataColumn X804_Filler20Column {
                get {
                    return this.dcX804_Filler20;
                }
            }

            /// <summary>
            /// X804_IMU_IMI_ILIA_Ded is a string column.
            /// </summary>
            public DataColumn X804_IMU_IMI_ILIA_DedColumn {
                get {
                    return this.dcX804_IMU_IMI_ILIA_Ded;
                }
            }

            /// <summary>
            /// X804_NaviCrociera is a string here and a decimal in X803RG.
            /// </summary>
            public DataColumn X804_NaviCrocieraColumn {
                get {
                    return this.dcX804_NaviCrociera;
                }
            }

            public DataColumn X804_AttTrasfTerrStatoColumn {
                get {
                    return this.dcX804_AttTrasfTerrStato;
                }
            }

            public DataColumn X804_VarDimVal66Column {
                get {
                    return this.dcX804_VarDimVal66;
                }
            }

            public DataColumn X804_VarDimVal82Column {
                get {
                    return this.dcX804_VarDimVal82;
                }
            }

            public DataColumn X804_VarDimVal83Column {
                get {
                    return this.dcX804_VarDimVal83;
                }
            }

            public DataColumn X804_VarDimVal91Column {
                get {
                    return this.dcX804_VarDimVal91;
                }
            }

            public DataColumn X804_VarDimVal92Column {
                get {
                    return this.dcX804_VarDimVal92;
                }
            }

            public DataColumn X804_VarDimVal93Column {
                get {
                    return this.dcX804_VarDimVal93;
                }
            }

            public DataColumn X804_VarDimVal94Column {
                get {
                    return this.dcX804_VarDimVal94;
                }
            }

            /// <summary>
            /// Returns the last column that InitClass builds, X804_VarDimVal98, a string.
            /// </summary>
            public DataColumn X804_VarDimVal98Column {
                get {
                    return this.dcX804_VarDimVal98;
                }
            }

            /// <summary>
            /// Refreshes every X804 column reference from Columns by name. The data set's InitVars
            /// calls it, and the Column properties above return the values it sets. A column built
            /// in InitClass but not listed here keeps a reference that this refresh never updates.
            /// </summary>
            internal void InitVars() {
                // The Columns indexer returns null for a name it does not hold, so a spelling that
                // differs from the one in InitClass leaves the reference null without any error at
                // this point.
                this.dcX804_DB7402025TCO = base.Columns["X804_DB7402025TCO"];
                this.dcX804_FLAG = base.Columns["X804_FLAG"];
                this.dcX804_Chiave = base.Columns["X804_Chiave"];
                this.dcX804_CodFis = base.Columns["X804_CodFis"];
                this.dcX804_SubIns = base.Columns["X804_SubIns"];
                this.dcX804_ImpDal = base.Columns["X804_ImpDal"];
                this.dcX804_ImpAl = base.Columns["X804_ImpAl"];
                this.dcX804_Simulazione = base.Columns["X804_Simulazione"];
                this.dcX804_TipoDich = base.Columns["X804_TipoDich"];
                this.dcX804_RipCodif = base.Columns["X804_RipCodif"];
                // X804RF uses X804_F1DesAt, X804_F1Codif and X804_VarAttF here, where X803RG has
                // the G1 and VarAttG names.
                this.dcX804_F1DesAt = base.Columns["X804_F1DesAt"];
                this.dcX804_F1Codif = base.Columns["X804_F1Codif"];
                this.dcX804_TraStudi = base.Columns["X804_TraStudi"];
                this.dcX804_CausaEsclStudi = base.Columns["X804_CausaEsclStudi"];
                this.dcX804_VarAttF = base.Columns["X804_VarAttF"];
                this.dcX804_CodCom = base.Columns["X804_CodCom"];
                this.dcX804_ComAt = base.Columns["X804_ComAt"];
                this.dcX804_IndAt = base.Columns["X804_IndAt"];
                this.dcX804_CapAt = base.Columns["X804_CapAt"];
                this.dcX804_ProAt = base.Columns["X804_ProAt"];
                this.dcX804_DatCessAtt = base.Columns["X804_DatCessAtt"];
                this.dcX804_BarArt = base.Columns["X804_BarArt"];
                this.dcX804_RegForfSucc = base.Columns["X804_RegForfSucc"];
                this.dcX804_AzCong = base.Columns["X804_AzCong"];
                this.dcX804_ImpFam = base.Columns["X804_ImpFam"];
                // X804_F4F5 and the names after it up to X804_Ricavi have no Column property among
                // those above; other code reaches them through these private references or by
                // name.
                this.dcX804_F4F5 = base.Columns["X804_F4F5"];
                this.dcX804_SpeImmobili = base.Columns["X804_SpeImmobili"];
                this.dcX804_RicAltro = base.Columns["X804_RicAltro"];
                this.dcX804_Rim92_92b_93_94 = base.Columns["X804_Rim92_92b_93_94"];
                this.dcX804_AltriInt = base.Columns["X804_AltriInt"];
                this.dcX804_TotOnPas = base.Columns["X804_TotOnPas"];
                this.dcX804_TotRicComp = base.Columns["X804_TotRicComp"];
                this.dcX804_TotRicNoTas = base.Columns["X804_TotRicNoTas"];
                this.dcX804_ImpIndedTOT = base.Columns["X804_ImpIndedTOT"];
                this.dcX804_OneriAltro = base.Columns["X804_OneriAltro"];
                this.dcX804_OneriInded = base.Columns["X804_OneriInded"];
                this.dcX804_SpeseArt164 = base.Columns["X804_SpeseArt164"];
                this.dcX804_MinusvNeg = base.Columns["X804_MinusvNeg"];
                this.dcX804_AltreMinusv = base.Columns["X804_AltreMinusv"];
                this.dcX804_MinusvEsenti = base.Columns["X804_MinusvEsenti"];
                this.dcX804_AmmNoDedBeniMat = base.Columns["X804_AmmNoDedBeniMat"];
                this.dcX804_BeniInf516Euro = base.Columns["X804_BeniInf516Euro"];
                this.dcX804_AmmNoDedBeniNoMat = base.Columns["X804_AmmNoDedBeniNoMat"];
                this.dcX804_AmmNoDed104 = base.Columns["X804_AmmNoDed104"];
                this.dcX804_AltriAmmoInded = base.Columns["X804_AltriAmmoInded"];
                this.dcX804_CostiInd = base.Columns["X804_CostiInd"];
                this.dcX804_AltreSpese = base.Columns["X804_AltreSpese"];
                this.dcX804_AltreSpSost = base.Columns["X804_AltreSpSost"];
                this.dcX804_SpeRappInded = base.Columns["X804_SpeRappInded"];
                this.dcX804_SpeRappDed100 = base.Columns["X804_SpeRappDed100"];
                this.dcX804_SpeDedParziale = base.Columns["X804_SpeDedParziale"];
                this.dcX804_Filler01 = base.Columns["X804_Filler01"];
                this.dcX804_SpeAlb = base.Columns["X804_SpeAlb"];
                this.dcX804_Art105_c1 = base.Columns["X804_Art105_c1"];
                this.dcX804_AltriAccSval = base.Columns["X804_AltriAccSval"];
                this.dcX804_SpEccQuotaDed = base.Columns["X804_SpEccQuotaDed"];
                this.dcX804_DiffCambiAum = base.Columns["X804_DiffCambiAum"];
                this.dcX804_CompPosDivAltri = base.Columns["X804_CompPosDivAltri"];
                this.dcX804_VarDivAum = base.Columns["X804_VarDivAum"];
                this.dcX804_QuoLeaseBk_03 = base.Columns["X804_QuoLeaseBk_03"];
                this.dcX804_QuoPlusvCess = base.Columns["X804_QuoPlusvCess"];
                this.dcX804_AltriEsPrec = base.Columns["X804_AltriEsPrec"];
                this.dcX804_SpeTrasfContab = base.Columns["X804_SpeTrasfContab"];
                // The X804_VarAumVal numbers skip values, for example 07, 10, 13; each listed name
                // has one column in InitClass.
                this.dcX804_VarAumVal01 = base.Columns["X804_VarAumVal01"];
                this.dcX804_VarAumVal03 = base.Columns["X804_VarAumVal03"];
                this.dcX804_VarAumVal04 = base.Columns["X804_VarAumVal04"];
                this.dcX804_VarAumVal05 = base.Columns["X804_VarAumVal05"];
                this.dcX804_VarAumVal06 = base.Columns["X804_VarAumVal06"];
                this.dcX804_VarAumVal07 = base.Columns["X804_VarAumVal07"];
                this.dcX804_VarAumVal10 = base.Columns["X804_VarAumVal10"];
                this.dcX804_VarAumVal13 = base.Columns["X804_VarAumVal13"];
                this.dcX804_VarAumVal15 = base.Columns["X804_VarAumVal15"];
                this.dcX804_VarAumVal17 = base.Columns["X804_VarAumVal17"];
                this.dcX804_VarAumVal18 = base.Columns["X804_VarAumVal18"];
                this.dcX804_VarAumVal29 = base.Columns["X804_VarAumVal29"];
                this.dcX804_VarAumVal30 = base.Columns["X804_VarAumVal30"];
                this.dcX804_VarAumVal33 = base.Columns["X804_VarAumVal33"];
                this.dcX804_VarAumVal34 = base.Columns["X804_VarAumVal34"];
                this.dcX804_VarAumVal35 = base.Columns["X804_VarAumVal35"];
                this.dcX804_TraVal39 = base.Columns["X804_TraVal39"];
                this.dcX804_VarAumVal39 = base.Columns["X804_VarAumVal39"];
                this.dcX804_VarAumVal43 = base.Columns["X804_VarAumVal43"];
                this.dcX804_VarAumVal44 = base.Columns["X804_VarAumVal44"];
                this.dcX804_VarAumVal47 = base.Columns["X804_VarAumVal47"];
                this.dcX804_VarAumVal53 = base.Columns["X804_VarAumVal53"];
                this.dcX804_VarAumVal54 = base.Columns["X804_VarAumVal54"];
                this.dcX804_VarAumVal56 = base.Columns["X804_VarAumVal56"];
                this.dcX804_VarAumVal57 = base.Columns["X804_VarAumVal57"];
                this.dcX804_VarAumVal58 = base.Columns["X804_VarAumVal58"];
                this.dcX804_VarAumVal59 = base.Columns["X804_VarAumVal59"];
                // X804_UtiPar to X804_DivEscl_BlackList are string columns, bound here in
                // InitClass order.
                this.dcX804_UtiPar = base.Columns["X804_UtiPar"];
                this.dcX804_UtiTraspUnico = base.Columns["X804_UtiTraspUnico"];
                this.dcX804_ProvImmNoStrum = base.Columns["X804_ProvImmNoStrum"];
                this.dcX804_Util95c6 = base.Columns["X804_Util95c6"];
                this.dcX804_AltreSpeseDim = base.Columns["X804_AltreSpeseDim"];
                this.dcX804_ProvNoCompAltro = base.Columns["X804_ProvNoCompAltro"];
                this.dcX804_DiffCambiDim = base.Columns["X804_DiffCambiDim"];
                this.dcX804_PlusvPartEs_DivSucc = base.Columns["X804_PlusvPartEs_DivSucc"];
                this.dcX804_PlusvPartEs_BlackLis = base.Columns["X804_PlusvPartEs_BlackLis"];
                this.dcX804_DivIncassati = base.Columns["X804_DivIncassati"];
                this.dcX804_DivEsclusi_DivSucc = base.Columns["X804_DivEsclusi_DivSucc"];
                this.dcX804_DivInc_BlackList = base.Columns["X804_DivInc_BlackList"];
                this.dcX804_DivEscl_BlackList = base.Columns["X804_DivEscl_BlackList"];
                this.dcX804_BonusCapEsente = base.Columns["X804_BonusCapEsente"];
                this.dcX804_PatentBox_c2 = base.Columns["X804_PatentBox_c2"];
                this.dcX804_EsNaviPescaC5 = base.Columns["X804_EsNaviPescaC5"];
                this.dcX804_C10AltriCompNeg_PF = base.Columns["X804_C10AltriCompNeg_PF"];
                this.dcX804_BILANCI_Ric85 = base.Columns["X804_BILANCI_Ric85"];
                this.dcX804_Filler18 = base.Columns["X804_Filler18"];
                this.dcX804_DedForfAut = base.Columns["X804_DedForfAut"];
                this.dcX804_DedAutoRegione = base.Columns["X804_DedAutoRegione"];
                this.dcX804_VarDivSucc99 = base.Columns["X804_VarDivSucc99"];
                this.dcX804_CreImp99 = base.Columns["X804_CreImp99"];
                this.dcX804_ImpIndirEsPrec = base.Columns["X804_ImpIndirEsPrec"];
                this.dcX804_CostiEsPrec = base.Columns["X804_CostiEsPrec"];
                this.dcX804_QuoLeaseBk_04 = base.Columns["X804_QuoLeaseBk_04"];
                // X804_VarDimVal01 to X804_VarDimVal05 are strings, and from X804_VarDimVal14 on
                // the columns turn decimal up to X804_AV_EccTrasC1.
                this.dcX804_VarDimVal01 = base.Columns["X804_VarDimVal01"];
                this.dcX804_VarDimVal03 = base.Columns["X804_VarDimVal03"];
                this.dcX804_VarDimVal04 = base.Columns["X804_VarDimVal04"];
                this.dcX804_VarDimVal05 = base.Columns["X804_VarDimVal05"];
                this.dcX804_VarDimVal14 = base.Columns["X804_VarDimVal14"];
                this.dcX804_VarDimVal15 = base.Columns["X804_VarDimVal15"];
                this.dcX804_VarDimVal24 = base.Columns["X804_VarDimVal24"];
                this.dcX804_VarDimVal25 = base.Columns["X804_VarDimVal25"];
                this.dcX804_VarDimVal31 = base.Columns["X804_VarDimVal31"];
                this.dcX804_VarDimVal32 = base.Columns["X804_VarDimVal32"];
                this.dcX804_VarDimVal34 = base.Columns["X804_VarDimVal34"];
                this.dcX804_VarDimVal40 = base.Columns["X804_VarDimVal40"];
                this.dcX804_VarDimVal47 = base.Columns["X804_VarDimVal47"];
                this.dcX804_VarDimVal50 = base.Columns["X804_VarDimVal50"];
                this.dcX804_VarDimVal53 = base.Columns["X804_VarDimVal53"];
                this.dcX804_Filler12 = base.Columns["X804_Filler12"];
                this.dcX804_VarDimVal55 = base.Columns["X804_VarDimVal55"];
                this.dcX804_VarDimVal56 = base.Columns["X804_VarDimVal56"];
                this.dcX804_VarDimVal57 = base.Columns["X804_VarDimVal57"];
                this.dcX804_VarDimVal58 = base.Columns["X804_VarDimVal58"];
                this.dcX804_VarDimVal59 = base.Columns["X804_VarDimVal59"];
                this.dcX804_VarDimVal60 = base.Columns["X804_VarDimVal60"];
                this.dcX804_VarDimVal61 = base.Columns["X804_VarDimVal61"];
                this.dcX804_VarDimVal62 = base.Columns["X804_VarDimVal62"];
                this.dcX804_VarDimVal63 = base.Columns["X804_VarDimVal63"];
                this.dcX804_Filler13 = base.Columns["X804_Filler13"];
                this.dcX804_VarDimVal67 = base.Columns["X804_VarDimVal67"];
                this.dcX804_VarDimVal68 = base.Columns["X804_VarDimVal68"];
                this.dcX804_VarDimVal69 = base.Columns["X804_VarDimVal69"];
                // X804_ReddPart_c1, X804_PerdPart_c1 and X804_ProvEse_c1 are decimal here, as they
                // are in X803RG.
                this.dcX804_ReddPart_c1 = base.Columns["X804_ReddPart_c1"];
                this.dcX804_PerdPart_c1 = base.Columns["X804_PerdPart_c1"];
                this.dcX804_ProvEse_c1 = base.Columns["X804_ProvEse_c1"];
                this.dcX804_AV_CreFondC1 = base.Columns["X804_AV_CreFondC1"];
                this.dcX804_AV_CreEsteroC1 = base.Columns["X804_AV_CreEsteroC1"];
                this.dcX804_AV_CreAltriC1 = base.Columns["X804_AV_CreAltriC1"];
                this.dcX804_F52c5Man = base.Columns["X804_F52c5Man"];
                this.dcX804_AV_RitC1 = base.Columns["X804_AV_RitC1"];
                this.dcX804_AV_EccTrasC1 = base.Columns["X804_AV_EccTrasC1"];
                this.dcX804_AV_AccTrasC1 = base.Columns["X804_AV_AccTrasC1"];
                this.dcX804_AV_ImpEstereC1 = base.Columns["X804_AV_ImpEstereC1"];
                // The X804_S25_ and X804_S26_ Num and Imp columns are strings, as in X803RG.
                this.dcX804_S25_c1Num = base.Columns["X804_S25_c1Num"];
                this.dcX804_S25_c2Imp = base.Columns["X804_S25_c2Imp"];
                this.dcX804_S25_c3Num = base.Columns["X804_S25_c3Num"];
                this.dcX804_S25_c4Imp = base.Columns["X804_S25_c4Imp"];
                this.dcX804_S26_c1Num = base.Columns["X804_S26_c1Num"];
                this.dcX804_S26_c2Imp = base.Columns["X804_S26_c2Imp"];
                this.dcX804_S26_c3Num = base.Columns["X804_S26_c3Num"];
                this.dcX804_S26_c4Imp = base.Columns["X804_S26_c4Imp"];
                this.dcX804_SpNewCostEsPrec = base.Columns["X804_SpNewCostEsPrec"];
                this.dcX804_SpNewCostEsCorr = base.Columns["X804_SpNewCostEsCorr"];
                this.dcX804_S32PossessoDoc = base.Columns["X804_S32PossessoDoc"];
                this.dcX804_S32CompPositivi = base.Columns["X804_S32CompPositivi"];
                this.dcX804_S32CompNegativi = base.Columns["X804_S32CompNegativi"];
                this.dcX804_S40TotRit = base.Columns["X804_S40TotRit"];
                this.dcX804_RipSvalEsPrec = base.Columns["X804_RipSvalEsPrec"];
                this.dcX804_CR_AmmCompC1 = base.Columns["X804_CR_AmmCompC1"];
                this.dcX804_CR_SvalC1 = base.Columns["X804_CR_SvalC1"];
                this.dcX804_CR_RivCreC1 = base.Columns["X804_CR_RivCreC1"];
                this.dcX804_CR_RisFinC1 = base.Columns["X804_CR_RisFinC1"];
                this.dcX804_CR_ValoreC1 = base.Columns["X804_CR_ValoreC1"];
                this.dcX804_CR_AmmCompC2 = base.Columns["X804_CR_AmmCompC2"];
                this.dcX804_CR_ValoreC2 = base.Columns["X804_CR_ValoreC2"];
                // The X804_PerditaCrediti and X804_PerdNoRil columns come in Bil and Fis pairs,
                // all of them strings.
                this.dcX804_PerditaCrediti_Bil = base.Columns["X804_PerditaCrediti_Bil"];
                this.dcX804_UtilFondo_Bil = base.Columns["X804_UtilFondo_Bil"];
                this.dcX804_PerdNoRil_Bil = base.Columns["X804_PerdNoRil_Bil"];
                this.dcX804_PerditaCrediti_Fis = base.Columns["X804_PerditaCrediti_Fis"];
                this.dcX804_PerdNoRil_Fis = base.Columns["X804_PerdNoRil_Fis"];
                // X804_S97ImmImmat to X804_S120VarCritVal are all strings; the S numbers run in
                // ascending order with gaps.
                this.dcX804_S97ImmImmat = base.Columns["X804_S97ImmImmat"];
                this.dcX804_S98_c1FdoAmmort = base.Columns["X804_S98_c1FdoAmmort"];
                this.dcX804_S98_c2ImmMat = base.Columns["X804_S98_c2ImmMat"];
                this.dcX804_S99ImmFin = base.Columns["X804_S99ImmFin"];
                this.dcX804_S100Rimanenze = base.Columns["X804_S100Rimanenze"];
                this.dcX804_S101CrClienti = base.Columns["X804_S101CrClienti"];
                this.dcX804_S102AltriCred = base.Columns["X804_S102AltriCred"];
                this.dcX804_S103AttFinNoImm = base.Columns["X804_S103AttFinNoImm"];
                this.dcX804_S104DispLiq = base.Columns["X804_S104DispLiq"];
                this.dcX804_S105RatRiscAtt = base.Columns["X804_S105RatRiscAtt"];
                this.dcX804_RipSalIni = base.Columns["X804_RipSalIni"];
                this.dcX804_S107_c1PNIniz = base.Columns["X804_S107_c1PNIniz"];
                this.dcX804_PNDaContab = base.Columns["X804_PNDaContab"];
                this.dcX804_S108FdoRisc = base.Columns["X804_S108FdoRisc"];
                this.dcX804_S109TFR = base.Columns["X804_S109TFR"];
                this.dcX804_S110DebEntro12 = base.Columns["X804_S110DebEntro12"];
                this.dcX804_S111DebOltre12 = base.Columns["X804_S111DebOltre12"];
                this.dcX804_S112DebFor = base.Columns["X804_S112DebFor"];
                this.dcX804_S113AltriDeb = base.Columns["X804_S113AltriDeb"];
                this.dcX804_S114RatRiscPass = base.Columns["X804_S114RatRiscPass"];
                this.dcX804_S116Ric = base.Columns["X804_S116Ric"];
                this.dcX804_S117_c1CostiDip = base.Columns["X804_S117_c1CostiDip"];
                this.dcX804_S117_c2Costi = base.Columns["X804_S117_c2Costi"];
                this.dcX804_S118_c2Minusv = base.Columns["X804_S118_c2Minusv"];
                this.dcX804_S119_c2Minusv = base.Columns["X804_S119_c2Minusv"];
                this.dcX804_S119_c4Minusv = base.Columns["X804_S119_c4Minusv"];
                this.dcX804_S119_c5Divid = base.Columns["X804_S119_c5Divid"];
                this.dcX804_TraVariazione = base.Columns["X804_TraVariazione"];
                this.dcX804_S120VarCritVal = base.Columns["X804_S120VarCritVal"];
                this.dcX804_TotaleErog = base.Columns["X804_TotaleErog"];
                this.dcX804_ErogLibLettA = base.Columns["X804_ErogLibLettA"];
                this.dcX804_ErogLibLettB = base.Columns["X804_ErogLibLettB"];
                this.dcX804_ErogLibLettD = base.Columns["X804_ErogLibLettD"];
                this.dcX804_ErogLibLettG = base.Columns["X804_ErogLibLettG"];
                this.dcX804_ErogLibLettH = base.Columns["X804_ErogLibLettH"];
                this.dcX804_ErogLibLettO = base.Columns["X804_ErogLibLettO"];
                this.dcX804_ErogLibLettO_ter = base.Columns["X804_ErogLibLettO_ter"];
                this.dcX804_ErogLibLettDed = base.Columns["X804_ErogLibLettDed"];
                // X804_Ricavi is the last string column before the second decimal run, which
                // starts with X804_RicaviLettF.
                this.dcX804_Ricavi = base.Columns["X804_Ricavi"];
                this.dcX804_RicaviLettF = base.Columns["X804_RicaviLettF"];
                this.dcX804_AltriProvRic = base.Columns["X804_AltriProvRic"];
                this.dcX804_IncrLavInt = base.Columns["X804_IncrLavInt"];
                this.dcX804_AltriCompPosImp = base.Columns["X804_AltriCompPosImp"];
                this.dcX804_Filler02 = base.Columns["X804_Filler02"];
                this.dcX804_Filler03 = base.Columns["X804_Filler03"];
                this.dcX804_EsIniOpere = base.Columns["X804_EsIniOpere"];
                this.dcX804_Filler04 = base.Columns["X804_Filler04"];
                this.dcX804_RimFinOpere = base.Columns["X804_RimFinOpere"];
                this.dcX804_RicAggioFisso = base.Columns["X804_RicAggioFisso"];
                this.dcX804_EsIniAggFisso = base.Columns["X804_EsIniAggFisso"];
                this.dcX804_RimFinAggFisso = base.Columns["X804_RimFinAggFisso"];
                this.dcX804_CostiAggFisso = base.Columns["X804_CostiAggFisso"];
                this.dcX804_BeniDistrAggio = base.Columns["X804_BeniDistrAggio"];
                this.dcX804_EsIniMerci_Tot = base.Columns["X804_EsIniMerci_Tot"];
                this.dcX804_EsIniMerci_Min = base.Columns["X804_EsIniMerci_Min"];
                this.dcX804_RimFinMerci_Tot = base.Columns["X804_RimFinMerci_Tot"];
                // X804_RimFinMerci_Min is the first name here that also has a public Column
                // property above; the properties follow the rest of this list to the end.
                this.dcX804_RimFinMerci_Min = base.Columns["X804_RimFinMerci_Min"];
                this.dcX804_CostiMatPrime = base.Columns["X804_CostiMatPrime"];
                this.dcX804_CostiProdServ = base.Columns["X804_CostiProdServ"];
                this.dcX804_Filler05 = base.Columns["X804_Filler05"];
                this.dcX804_AltriCostiServ = base.Columns["X804_AltriCostiServ"];
                this.dcX804_LeasingBeniMob = base.Columns["X804_LeasingBeniMob"];
                this.dcX804_GodBMobNoFin = base.Columns["X804_GodBMobNoFin"];
                this.dcX804_CanoniB_Strum = base.Columns["X804_CanoniB_Strum"];
                this.dcX804_Filler06 = base.Columns["X804_Filler06"];
                this.dcX804_AltriCostiGodBeni = base.Columns["X804_AltriCostiGodBeni"];
                this.dcX804_AltreSpProfEst = base.Columns["X804_AltreSpProfEst"];
                this.dcX804_Filler07 = base.Columns["X804_Filler07"];
                this.dcX804_AltreSpCoCoCo = base.Columns["X804_AltreSpCoCoCo"];
                this.dcX804_AltreSpLavDip = base.Columns["X804_AltreSpLavDip"];
                this.dcX804_AmmBeniStrum = base.Columns["X804_AmmBeniStrum"];
                this.dcX804_SpBeni516Euro = base.Columns["X804_SpBeni516Euro"];
                this.dcX804_AltreQuoteAmm = base.Columns["X804_AltreQuoteAmm"];
                this.dcX804_Accantonamenti = base.Columns["X804_Accantonamenti"];
                this.dcX804_Filler08 = base.Columns["X804_Filler08"];
                this.dcX804_AssSoloLavoro = base.Columns["X804_AssSoloLavoro"];
                this.dcX804_Trasferimenti = base.Columns["X804_Trasferimenti"];
                this.dcX804_MinusvalenzeF23 = base.Columns["X804_MinusvalenzeF23"];
                this.dcX804_AccTFRFondi = base.Columns["X804_AccTFRFondi"];
                this.dcX804_ImpIndirEsCorr = base.Columns["X804_ImpIndirEsCorr"];
                this.dcX804_ErogLibDaContab = base.Columns["X804_ErogLibDaContab"];
                this.dcX804_CostiEsCorr = base.Columns["X804_CostiEsCorr"];
                this.dcX804_AltriCompNeg = base.Columns["X804_AltriCompNeg"];
                this.dcX804_AltroGestFin = base.Columns["X804_AltroGestFin"];
                this.dcX804_AltriIntOneriFin = base.Columns["X804_AltriIntOneriFin"];
                this.dcX804_Filler09 = base.Columns["X804_Filler09"];
                this.dcX804_BeniLocFin = base.Columns["X804_BeniLocFin"];
                this.dcX804_AltriBeniStrum = base.Columns["X804_AltriBeniStrum"];
                this.dcX804_EsenteIva = base.Columns["X804_EsenteIva"];
                this.dcX804_VolAff = base.Columns["X804_VolAff"];
                this.dcX804_F32_StudiB = base.Columns["X804_F32_StudiB"];
                this.dcX804_AltreOp = base.Columns["X804_AltreOp"];
                this.dcX804_Iva = base.Columns["X804_Iva"];
                this.dcX804_SplitPayment = base.Columns["X804_SplitPayment"];
                this.dcX804_IvaDiCuiAnniPrec = base.Columns["X804_IvaDiCuiAnniPrec"];
                this.dcX804_IvaDiCuiAnnoCorr = base.Columns["X804_IvaDiCuiAnnoCorr"];
                this.dcX804_IvaIntrattenimento = base.Columns["X804_IvaIntrattenimento"];
                this.dcX804_F35_StudiC = base.Columns["X804_F35_StudiC"];
                this.dcX804_AltraIva = base.Columns["X804_AltraIva"];
                this.dcX804_VarAumVal41 = base.Columns["X804_VarAumVal41"];
                this.dcX804_VarAumVal62 = base.Columns["X804_VarAumVal62"];
                this.dcX804_VarAumVal63 = base.Columns["X804_VarAumVal63"];
                this.dcX804_VarAumVal66 = base.Columns["X804_VarAumVal66"];
                this.dcX804_Documentazione = base.Columns["X804_Documentazione"];
                this.dcX804_NaviRegistroInt = base.Columns["X804_NaviRegistroInt"];
                this.dcX804_VarDimVal21 = base.Columns["X804_VarDimVal21"];
                this.dcX804_VarDimVal71 = base.Columns["X804_VarDimVal71"];
                this.dcX804_VarDimVal75 = base.Columns["X804_VarDimVal75"];
                this.dcX804_VarDimVal76 = base.Columns["X804_VarDimVal76"];
                this.dcX804_VarDimVal77 = base.Columns["X804_VarDimVal77"];
                this.dcX804_VarDimVal79 = base.Columns["X804_VarDimVal79"];
                this.dcX804_VarDimVal80 = base.Columns["X804_VarDimVal80"];
                this.dcX804_RicVendPrest = base.Columns["X804_RicVendPrest"];
                this.dcX804_AltriRicProv = base.Columns["X804_AltriRicProv"];
                this.dcX804_VarAumVal68 = base.Columns["X804_VarAumVal68"];
                this.dcX804_FlagCassa = base.Columns["X804_FlagCassa"];
                this.dcX804_CompPosZ901 = base.Columns["X804_CompPosZ901"];
                this.dcX804_CompPosZ902 = base.Columns["X804_CompPosZ902"];
                this.dcX804_CompPosZ903 = base.Columns["X804_CompPosZ903"];
                this.dcX804_CompPosZ904 = base.Columns["X804_CompPosZ904"];
                this.dcX804_Filler21 = base.Columns["X804_Filler21"];
                this.dcX804_Filler17 = base.Columns["X804_Filler17"];
                this.dcX804_Filler10 = base.Columns["X804_Filler10"];
                this.dcX804_Filler11 = base.Columns["X804_Filler11"];
                this.dcX804_VarDimVal85 = base.Columns["X804_VarDimVal85"];
                this.dcX804_VarAumVal67 = base.Columns["X804_VarAumVal67"];
                this.dcX804_VarAumVal69 = base.Columns["X804_VarAumVal69"];
                this.dcX804_VarDimVal29 = base.Columns["X804_VarDimVal29"];
                this.dcX804_VarDimVal86 = base.Columns["X804_VarDimVal86"];
                this.dcX804_VarDimVal89 = base.Columns["X804_VarDimVal89"];
                this.dcX804_PlusvDedCessAz = base.Columns["X804_PlusvDedCessAz"];
                this.dcX804_Filler14 = base.Columns["X804_Filler14"];
                this.dcX804_Filler15 = base.Columns["X804_Filler15"];
                this.dcX804_Filler16 = base.Columns["X804_Filler16"];
                this.dcX804_Filler19 = base.Columns["X804_Filler19"];
                this.dcX804_VarAumVal70 = base.Columns["X804_VarAumVal70"];
                this.dcX804_VarAumVal71 = base.Columns["X804_VarAumVal71"];
                this.dcX804_Filler20 = base.Columns["X804_Filler20"];
                this.dcX804_IMU_IMI_ILIA_Ded = base.Columns["X804_IMU_IMI_ILIA_Ded"];
                this.dcX804_NaviCrociera = base.Columns["X804_NaviCrociera"];
                this.dcX804_AttTrasfTerrStato = base.Columns["X804_AttTrasfTerrStato"];
                this.dcX804_VarDimVal66 = base.Columns["X804_VarDimVal66"];
                this.dcX804_VarDimVal82 = base.Columns["X804_VarDimVal82"];
                this.dcX804_VarDimVal83 = base.Columns["X804_VarDimVal83"];
                this.dcX804_VarDimVal91 = base.Columns["X804_VarDimVal91"];
                this.dcX804_VarDimVal92 = base.Columns["X804_VarDimVal92"];
                this.dcX804_VarDimVal93 = base.Columns["X804_VarDimVal93"];
                this.dcX804_VarDimVal94 = base.Columns["X804_VarDimVal94"];
                // Last reference refreshed, for X804_VarDimVal98, which is also the last column
                // built in InitClass.
                this.dcX804_VarDimVal98 = base.Columns["X804_VarDimVal98"];
            }

            /// <summary>
            /// Builds every X804 column in a fixed order: strings from X804_DB7402025TCO to
            /// X804_VarDimVal05, decimal from X804_VarDimVal14 to X804_AV_EccTrasC1, strings from
            /// X804_AV_AccTrasC1 to X804_Ricavi, decimal from X804_RicaviLettF to
            /// X804_AltreQuoteAmm, and strings from X804_Accantonamenti to the end. The order of
            /// the Add calls fixes the ordinals.
            /// </summary>
            private void InitClass() {
                // As in X803RG, each column is stored rather than computed and maps to an XML
                // element. X804_DB7402025TCO is ordinal 0.
                this.dcX804_DB7402025TCO = new DataColumn("X804_DB7402025TCO", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DB7402025TCO);
                this.dcX804_FLAG = new DataColumn("X804_FLAG", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_FLAG);
                this.dcX804_Chiave = new DataColumn("X804_Chiave", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Chiave);
                this.dcX804_CodFis = new DataColumn("X804_CodFis", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CodFis);
                this.dcX804_SubIns = new DataColumn("X804_SubIns", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SubIns);
                this.dcX804_ImpDal = new DataColumn("X804_ImpDal", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ImpDal);
                this.dcX804_ImpAl = new DataColumn("X804_ImpAl", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ImpAl);
                this.dcX804_Simulazione = new DataColumn("X804_Simulazione", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Simulazione);
                this.dcX804_TipoDich = new DataColumn("X804_TipoDich", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_TipoDich);
                this.dcX804_RipCodif = new DataColumn("X804_RipCodif", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RipCodif);
                // X804_F1DesAt is ordinal 10 and X804_F1Codif ordinal 11, the same places that
                // X803_G1DesAt and X803_G1Codif hold in X803RG.
                this.dcX804_F1DesAt = new DataColumn("X804_F1DesAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_F1DesAt);
                this.dcX804_F1Codif = new DataColumn("X804_F1Codif", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_F1Codif);
                this.dcX804_TraStudi = new DataColumn("X804_TraStudi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_TraStudi);
                this.dcX804_CausaEsclStudi = new DataColumn("X804_CausaEsclStudi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CausaEsclStudi);
                this.dcX804_VarAttF = new DataColumn("X804_VarAttF", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAttF);
                this.dcX804_CodCom = new DataColumn("X804_CodCom", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CodCom);
                this.dcX804_ComAt = new DataColumn("X804_ComAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ComAt);
                this.dcX804_IndAt = new DataColumn("X804_IndAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_IndAt);
                this.dcX804_CapAt = new DataColumn("X804_CapAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CapAt);
                this.dcX804_ProAt = new DataColumn("X804_ProAt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ProAt);
                this.dcX804_DatCessAtt = new DataColumn("X804_DatCessAtt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DatCessAtt);
                this.dcX804_BarArt = new DataColumn("X804_BarArt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_BarArt);
                this.dcX804_RegForfSucc = new DataColumn("X804_RegForfSucc", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RegForfSucc);
                this.dcX804_AzCong = new DataColumn("X804_AzCong", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AzCong);
                this.dcX804_ImpFam = new DataColumn("X804_ImpFam", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ImpFam);
                // From X804_F4F5 on, the names no longer follow X803RG; the tables share suffixes
                // only here and there.
                this.dcX804_F4F5 = new DataColumn("X804_F4F5", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_F4F5);
                this.dcX804_SpeImmobili = new DataColumn("X804_SpeImmobili", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpeImmobili);
                this.dcX804_RicAltro = new DataColumn("X804_RicAltro", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RicAltro);
                this.dcX804_Rim92_92b_93_94 = new DataColumn("X804_Rim92_92b_93_94", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Rim92_92b_93_94);
                this.dcX804_AltriInt = new DataColumn("X804_AltriInt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriInt);
                this.dcX804_TotOnPas = new DataColumn("X804_TotOnPas", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_TotOnPas);
                this.dcX804_TotRicComp = new DataColumn("X804_TotRicComp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_TotRicComp);
                this.dcX804_TotRicNoTas = new DataColumn("X804_TotRicNoTas", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_TotRicNoTas);
                this.dcX804_ImpIndedTOT = new DataColumn("X804_ImpIndedTOT", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ImpIndedTOT);
                this.dcX804_OneriAltro = new DataColumn("X804_OneriAltro", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_OneriAltro);
                this.dcX804_OneriInded = new DataColumn("X804_OneriInded", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_OneriInded);
                this.dcX804_SpeseArt164 = new DataColumn("X804_SpeseArt164", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpeseArt164);
                this.dcX804_MinusvNeg = new DataColumn("X804_MinusvNeg", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_MinusvNeg);
                this.dcX804_AltreMinusv = new DataColumn("X804_AltreMinusv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreMinusv);
                this.dcX804_MinusvEsenti = new DataColumn("X804_MinusvEsenti", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_MinusvEsenti);
                this.dcX804_AmmNoDedBeniMat = new DataColumn("X804_AmmNoDedBeniMat", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AmmNoDedBeniMat);
                this.dcX804_BeniInf516Euro = new DataColumn("X804_BeniInf516Euro", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_BeniInf516Euro);
                this.dcX804_AmmNoDedBeniNoMat = new DataColumn("X804_AmmNoDedBeniNoMat", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AmmNoDedBeniNoMat);
                this.dcX804_AmmNoDed104 = new DataColumn("X804_AmmNoDed104", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AmmNoDed104);
                this.dcX804_AltriAmmoInded = new DataColumn("X804_AltriAmmoInded", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriAmmoInded);
                this.dcX804_CostiInd = new DataColumn("X804_CostiInd", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CostiInd);
                this.dcX804_AltreSpese = new DataColumn("X804_AltreSpese", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreSpese);
                this.dcX804_AltreSpSost = new DataColumn("X804_AltreSpSost", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreSpSost);
                this.dcX804_SpeRappInded = new DataColumn("X804_SpeRappInded", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpeRappInded);
                this.dcX804_SpeRappDed100 = new DataColumn("X804_SpeRappDed100", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpeRappDed100);
                this.dcX804_SpeDedParziale = new DataColumn("X804_SpeDedParziale", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpeDedParziale);
                this.dcX804_Filler01 = new DataColumn("X804_Filler01", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler01);
                this.dcX804_SpeAlb = new DataColumn("X804_SpeAlb", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpeAlb);
                this.dcX804_Art105_c1 = new DataColumn("X804_Art105_c1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Art105_c1);
                this.dcX804_AltriAccSval = new DataColumn("X804_AltriAccSval", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriAccSval);
                this.dcX804_SpEccQuotaDed = new DataColumn("X804_SpEccQuotaDed", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpEccQuotaDed);
                this.dcX804_DiffCambiAum = new DataColumn("X804_DiffCambiAum", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DiffCambiAum);
                this.dcX804_CompPosDivAltri = new DataColumn("X804_CompPosDivAltri", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CompPosDivAltri);
                this.dcX804_VarDivAum = new DataColumn("X804_VarDivAum", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDivAum);
                this.dcX804_QuoLeaseBk_03 = new DataColumn("X804_QuoLeaseBk_03", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_QuoLeaseBk_03);
                this.dcX804_QuoPlusvCess = new DataColumn("X804_QuoPlusvCess", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_QuoPlusvCess);
                this.dcX804_AltriEsPrec = new DataColumn("X804_AltriEsPrec", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriEsPrec);
                this.dcX804_SpeTrasfContab = new DataColumn("X804_SpeTrasfContab", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpeTrasfContab);
                // X804_VarAumVal01 to X804_VarAumVal59 are all built as strings, with no
                // MaxLength, so their length is unlimited.
                this.dcX804_VarAumVal01 = new DataColumn("X804_VarAumVal01", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal01);
                this.dcX804_VarAumVal03 = new DataColumn("X804_VarAumVal03", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal03);
                this.dcX804_VarAumVal04 = new DataColumn("X804_VarAumVal04", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal04);
                this.dcX804_VarAumVal05 = new DataColumn("X804_VarAumVal05", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal05);
                this.dcX804_VarAumVal06 = new DataColumn("X804_VarAumVal06", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal06);
                this.dcX804_VarAumVal07 = new DataColumn("X804_VarAumVal07", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal07);
                this.dcX804_VarAumVal10 = new DataColumn("X804_VarAumVal10", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal10);
                this.dcX804_VarAumVal13 = new DataColumn("X804_VarAumVal13", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal13);
                this.dcX804_VarAumVal15 = new DataColumn("X804_VarAumVal15", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal15);
                this.dcX804_VarAumVal17 = new DataColumn("X804_VarAumVal17", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal17);
                this.dcX804_VarAumVal18 = new DataColumn("X804_VarAumVal18", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal18);
                this.dcX804_VarAumVal29 = new DataColumn("X804_VarAumVal29", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal29);
                this.dcX804_VarAumVal30 = new DataColumn("X804_VarAumVal30", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal30);
                this.dcX804_VarAumVal33 = new DataColumn("X804_VarAumVal33", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal33);
                this.dcX804_VarAumVal34 = new DataColumn("X804_VarAumVal34", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal34);
                this.dcX804_VarAumVal35 = new DataColumn("X804_VarAumVal35", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal35);
                this.dcX804_TraVal39 = new DataColumn("X804_TraVal39", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_TraVal39);
                this.dcX804_VarAumVal39 = new DataColumn("X804_VarAumVal39", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal39);
                this.dcX804_VarAumVal43 = new DataColumn("X804_VarAumVal43", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal43);
                this.dcX804_VarAumVal44 = new DataColumn("X804_VarAumVal44", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal44);
                this.dcX804_VarAumVal47 = new DataColumn("X804_VarAumVal47", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal47);
                this.dcX804_VarAumVal53 = new DataColumn("X804_VarAumVal53", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal53);
                this.dcX804_VarAumVal54 = new DataColumn("X804_VarAumVal54", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal54);
                this.dcX804_VarAumVal56 = new DataColumn("X804_VarAumVal56", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal56);
                this.dcX804_VarAumVal57 = new DataColumn("X804_VarAumVal57", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal57);
                this.dcX804_VarAumVal58 = new DataColumn("X804_VarAumVal58", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal58);
                this.dcX804_VarAumVal59 = new DataColumn("X804_VarAumVal59", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal59);
                // X804_UtiPar opens a block of strings that runs through the dividend and
                // black-list names to X804_DivEscl_BlackList.
                this.dcX804_UtiPar = new DataColumn("X804_UtiPar", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_UtiPar);
                this.dcX804_UtiTraspUnico = new DataColumn("X804_UtiTraspUnico", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_UtiTraspUnico);
                this.dcX804_ProvImmNoStrum = new DataColumn("X804_ProvImmNoStrum", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ProvImmNoStrum);
                this.dcX804_Util95c6 = new DataColumn("X804_Util95c6", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Util95c6);
                this.dcX804_AltreSpeseDim = new DataColumn("X804_AltreSpeseDim", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreSpeseDim);
                this.dcX804_ProvNoCompAltro = new DataColumn("X804_ProvNoCompAltro", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ProvNoCompAltro);
                this.dcX804_DiffCambiDim = new DataColumn("X804_DiffCambiDim", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DiffCambiDim);
                this.dcX804_PlusvPartEs_DivSucc = new DataColumn("X804_PlusvPartEs_DivSucc", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PlusvPartEs_DivSucc);
                this.dcX804_PlusvPartEs_BlackLis = new DataColumn("X804_PlusvPartEs_BlackLis", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PlusvPartEs_BlackLis);
                this.dcX804_DivIncassati = new DataColumn("X804_DivIncassati", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DivIncassati);
                this.dcX804_DivEsclusi_DivSucc = new DataColumn("X804_DivEsclusi_DivSucc", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DivEsclusi_DivSucc);
                this.dcX804_DivInc_BlackList = new DataColumn("X804_DivInc_BlackList", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DivInc_BlackList);
                this.dcX804_DivEscl_BlackList = new DataColumn("X804_DivEscl_BlackList", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DivEscl_BlackList);
                // X804_BonusCapEsente, X804_PatentBox_c2 and X804_EsNaviPescaC5 are strings, while
                // the X803RG columns X803_BonusCap, X803_PatentBox_c2 and X803_EsNaviPescaC3 are
                // decimal.
                this.dcX804_BonusCapEsente = new DataColumn("X804_BonusCapEsente", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_BonusCapEsente);
                this.dcX804_PatentBox_c2 = new DataColumn("X804_PatentBox_c2", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PatentBox_c2);
                this.dcX804_EsNaviPescaC5 = new DataColumn("X804_EsNaviPescaC5", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_EsNaviPescaC5);
                this.dcX804_C10AltriCompNeg_PF = new DataColumn("X804_C10AltriCompNeg_PF", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_C10AltriCompNeg_PF);
                this.dcX804_BILANCI_Ric85 = new DataColumn("X804_BILANCI_Ric85", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_BILANCI_Ric85);
                this.dcX804_Filler18 = new DataColumn("X804_Filler18", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler18);
                this.dcX804_DedForfAut = new DataColumn("X804_DedForfAut", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DedForfAut);
                this.dcX804_DedAutoRegione = new DataColumn("X804_DedAutoRegione", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_DedAutoRegione);
                this.dcX804_VarDivSucc99 = new DataColumn("X804_VarDivSucc99", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDivSucc99);
                this.dcX804_CreImp99 = new DataColumn("X804_CreImp99", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CreImp99);
                this.dcX804_ImpIndirEsPrec = new DataColumn("X804_ImpIndirEsPrec", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ImpIndirEsPrec);
                this.dcX804_CostiEsPrec = new DataColumn("X804_CostiEsPrec", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CostiEsPrec);
                this.dcX804_QuoLeaseBk_04 = new DataColumn("X804_QuoLeaseBk_04", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_QuoLeaseBk_04);
                // X804_VarDimVal01 to X804_VarDimVal05 are the last strings before the first
                // decimal run.
                this.dcX804_VarDimVal01 = new DataColumn("X804_VarDimVal01", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal01);
                this.dcX804_VarDimVal03 = new DataColumn("X804_VarDimVal03", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal03);
                this.dcX804_VarDimVal04 = new DataColumn("X804_VarDimVal04", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal04);
                this.dcX804_VarDimVal05 = new DataColumn("X804_VarDimVal05", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal05);
                // The first decimal run starts here and ends at X804_AV_EccTrasC1. No DefaultValue
                // is set, so a cell of a new row holds DBNull until it is given a value.
                this.dcX804_VarDimVal14 = new DataColumn("X804_VarDimVal14", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal14);
                this.dcX804_VarDimVal15 = new DataColumn("X804_VarDimVal15", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal15);
                this.dcX804_VarDimVal24 = new DataColumn("X804_VarDimVal24", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal24);
                this.dcX804_VarDimVal25 = new DataColumn("X804_VarDimVal25", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal25);
                this.dcX804_VarDimVal31 = new DataColumn("X804_VarDimVal31", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal31);
                this.dcX804_VarDimVal32 = new DataColumn("X804_VarDimVal32", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal32);
                this.dcX804_VarDimVal34 = new DataColumn("X804_VarDimVal34", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal34);
                this.dcX804_VarDimVal40 = new DataColumn("X804_VarDimVal40", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal40);
                this.dcX804_VarDimVal47 = new DataColumn("X804_VarDimVal47", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal47);
                this.dcX804_VarDimVal50 = new DataColumn("X804_VarDimVal50", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal50);
                this.dcX804_VarDimVal53 = new DataColumn("X804_VarDimVal53", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal53);
                // X804_Filler12 and X804_Filler13 sit inside the decimal run and are built as
                // decimal.
                this.dcX804_Filler12 = new DataColumn("X804_Filler12", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler12);
                this.dcX804_VarDimVal55 = new DataColumn("X804_VarDimVal55", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal55);
                this.dcX804_VarDimVal56 = new DataColumn("X804_VarDimVal56", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal56);
                this.dcX804_VarDimVal57 = new DataColumn("X804_VarDimVal57", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal57);
                this.dcX804_VarDimVal58 = new DataColumn("X804_VarDimVal58", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal58);
                this.dcX804_VarDimVal59 = new DataColumn("X804_VarDimVal59", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal59);
                this.dcX804_VarDimVal60 = new DataColumn("X804_VarDimVal60", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal60);
                this.dcX804_VarDimVal61 = new DataColumn("X804_VarDimVal61", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal61);
                this.dcX804_VarDimVal62 = new DataColumn("X804_VarDimVal62", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal62);
                this.dcX804_VarDimVal63 = new DataColumn("X804_VarDimVal63", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal63);
                this.dcX804_Filler13 = new DataColumn("X804_Filler13", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler13);
                this.dcX804_VarDimVal67 = new DataColumn("X804_VarDimVal67", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal67);
                this.dcX804_VarDimVal68 = new DataColumn("X804_VarDimVal68", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal68);
                this.dcX804_VarDimVal69 = new DataColumn("X804_VarDimVal69", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal69);
                // X804_ReddPart_c1, X804_PerdPart_c1 and X804_ProvEse_c1 are decimal, like their
                // X803RG counterparts.
                this.dcX804_ReddPart_c1 = new DataColumn("X804_ReddPart_c1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ReddPart_c1);
                this.dcX804_PerdPart_c1 = new DataColumn("X804_PerdPart_c1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PerdPart_c1);
                this.dcX804_ProvEse_c1 = new DataColumn("X804_ProvEse_c1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ProvEse_c1);
                this.dcX804_AV_CreFondC1 = new DataColumn("X804_AV_CreFondC1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AV_CreFondC1);
                this.dcX804_AV_CreEsteroC1 = new DataColumn("X804_AV_CreEsteroC1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AV_CreEsteroC1);
                // X804_AV_CreAltriC1 is decimal here, while X803_AV_CreAltriC1 in X803RG is a
                // string.
                this.dcX804_AV_CreAltriC1 = new DataColumn("X804_AV_CreAltriC1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AV_CreAltriC1);
                // X804_F52c5Man is decimal, while X803_G35c5Man in the matching place of X803RG is
                // a string.
                this.dcX804_F52c5Man = new DataColumn("X804_F52c5Man", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_F52c5Man);
                this.dcX804_AV_RitC1 = new DataColumn("X804_AV_RitC1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AV_RitC1);
                // X804_AV_EccTrasC1 is the last column of the first decimal run.
                this.dcX804_AV_EccTrasC1 = new DataColumn("X804_AV_EccTrasC1", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AV_EccTrasC1);
                // X804_AV_AccTrasC1 returns to strings; from here to X804_Ricavi each column holds
                // a string or DBNull.
                this.dcX804_AV_AccTrasC1 = new DataColumn("X804_AV_AccTrasC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AV_AccTrasC1);
                this.dcX804_AV_ImpEstereC1 = new DataColumn("X804_AV_ImpEstereC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AV_ImpEstereC1);
                this.dcX804_S25_c1Num = new DataColumn("X804_S25_c1Num", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S25_c1Num);
                this.dcX804_S25_c2Imp = new DataColumn("X804_S25_c2Imp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S25_c2Imp);
                this.dcX804_S25_c3Num = new DataColumn("X804_S25_c3Num", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S25_c3Num);
                this.dcX804_S25_c4Imp = new DataColumn("X804_S25_c4Imp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S25_c4Imp);
                this.dcX804_S26_c1Num = new DataColumn("X804_S26_c1Num", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S26_c1Num);
                this.dcX804_S26_c2Imp = new DataColumn("X804_S26_c2Imp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S26_c2Imp);
                this.dcX804_S26_c3Num = new DataColumn("X804_S26_c3Num", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S26_c3Num);
                this.dcX804_S26_c4Imp = new DataColumn("X804_S26_c4Imp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S26_c4Imp);
                this.dcX804_SpNewCostEsPrec = new DataColumn("X804_SpNewCostEsPrec", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpNewCostEsPrec);
                this.dcX804_SpNewCostEsCorr = new DataColumn("X804_SpNewCostEsCorr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpNewCostEsCorr);
                this.dcX804_S32PossessoDoc = new DataColumn("X804_S32PossessoDoc", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S32PossessoDoc);
                this.dcX804_S32CompPositivi = new DataColumn("X804_S32CompPositivi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S32CompPositivi);
                this.dcX804_S32CompNegativi = new DataColumn("X804_S32CompNegativi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S32CompNegativi);
                this.dcX804_S40TotRit = new DataColumn("X804_S40TotRit", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S40TotRit);
                // X804_RipSvalEsPrec and the X804_CR_ columns after it are strings.
                this.dcX804_RipSvalEsPrec = new DataColumn("X804_RipSvalEsPrec", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RipSvalEsPrec);
                this.dcX804_CR_AmmCompC1 = new DataColumn("X804_CR_AmmCompC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CR_AmmCompC1);
                this.dcX804_CR_SvalC1 = new DataColumn("X804_CR_SvalC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CR_SvalC1);
                this.dcX804_CR_RivCreC1 = new DataColumn("X804_CR_RivCreC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CR_RivCreC1);
                this.dcX804_CR_RisFinC1 = new DataColumn("X804_CR_RisFinC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CR_RisFinC1);
                this.dcX804_CR_ValoreC1 = new DataColumn("X804_CR_ValoreC1", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CR_ValoreC1);
                this.dcX804_CR_AmmCompC2 = new DataColumn("X804_CR_AmmCompC2", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CR_AmmCompC2);
                this.dcX804_CR_ValoreC2 = new DataColumn("X804_CR_ValoreC2", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CR_ValoreC2);
                this.dcX804_PerditaCrediti_Bil = new DataColumn("X804_PerditaCrediti_Bil", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PerditaCrediti_Bil);
                this.dcX804_UtilFondo_Bil = new DataColumn("X804_UtilFondo_Bil", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_UtilFondo_Bil);
                this.dcX804_PerdNoRil_Bil = new DataColumn("X804_PerdNoRil_Bil", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PerdNoRil_Bil);
                this.dcX804_PerditaCrediti_Fis = new DataColumn("X804_PerditaCrediti_Fis", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PerditaCrediti_Fis);
                this.dcX804_PerdNoRil_Fis = new DataColumn("X804_PerdNoRil_Fis", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PerdNoRil_Fis);
                // The X804_S97 to X804_S114 columns are strings, built in ascending S order.
                this.dcX804_S97ImmImmat = new DataColumn("X804_S97ImmImmat", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S97ImmImmat);
                this.dcX804_S98_c1FdoAmmort = new DataColumn("X804_S98_c1FdoAmmort", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S98_c1FdoAmmort);
                this.dcX804_S98_c2ImmMat = new DataColumn("X804_S98_c2ImmMat", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S98_c2ImmMat);
                this.dcX804_S99ImmFin = new DataColumn("X804_S99ImmFin", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S99ImmFin);
                this.dcX804_S100Rimanenze = new DataColumn("X804_S100Rimanenze", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S100Rimanenze);
                this.dcX804_S101CrClienti = new DataColumn("X804_S101CrClienti", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S101CrClienti);
                this.dcX804_S102AltriCred = new DataColumn("X804_S102AltriCred", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S102AltriCred);
                this.dcX804_S103AttFinNoImm = new DataColumn("X804_S103AttFinNoImm", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S103AttFinNoImm);
                this.dcX804_S104DispLiq = new DataColumn("X804_S104DispLiq", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S104DispLiq);
                this.dcX804_S105RatRiscAtt = new DataColumn("X804_S105RatRiscAtt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S105RatRiscAtt);
                // X804_RipSalIni and X804_PNDaContab sit among the S columns and are strings too.
                this.dcX804_RipSalIni = new DataColumn("X804_RipSalIni", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RipSalIni);
                this.dcX804_S107_c1PNIniz = new DataColumn("X804_S107_c1PNIniz", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S107_c1PNIniz);
                this.dcX804_PNDaContab = new DataColumn("X804_PNDaContab", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PNDaContab);
                this.dcX804_S108FdoRisc = new DataColumn("X804_S108FdoRisc", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S108FdoRisc);
                this.dcX804_S109TFR = new DataColumn("X804_S109TFR", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S109TFR);
                this.dcX804_S110DebEntro12 = new DataColumn("X804_S110DebEntro12", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S110DebEntro12);
                this.dcX804_S111DebOltre12 = new DataColumn("X804_S111DebOltre12", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S111DebOltre12);
                this.dcX804_S112DebFor = new DataColumn("X804_S112DebFor", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S112DebFor);
                this.dcX804_S113AltriDeb = new DataColumn("X804_S113AltriDeb", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S113AltriDeb);
                this.dcX804_S114RatRiscPass = new DataColumn("X804_S114RatRiscPass", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S114RatRiscPass);
                // X804_S116Ric and the two X804_S117 columns are strings.
                this.dcX804_S116Ric = new DataColumn("X804_S116Ric", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S116Ric);
                this.dcX804_S117_c1CostiDip = new DataColumn("X804_S117_c1CostiDip", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S117_c1CostiDip);
                this.dcX804_S117_c2Costi = new DataColumn("X804_S117_c2Costi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S117_c2Costi);
                this.dcX804_S118_c2Minusv = new DataColumn("X804_S118_c2Minusv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S118_c2Minusv);
                this.dcX804_S119_c2Minusv = new DataColumn("X804_S119_c2Minusv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S119_c2Minusv);
                this.dcX804_S119_c4Minusv = new DataColumn("X804_S119_c4Minusv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S119_c4Minusv);
                this.dcX804_S119_c5Divid = new DataColumn("X804_S119_c5Divid", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S119_c5Divid);
                this.dcX804_TraVariazione = new DataColumn("X804_TraVariazione", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_TraVariazione);
                this.dcX804_S120VarCritVal = new DataColumn("X804_S120VarCritVal", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_S120VarCritVal);
                // X804_TotaleErog and the X804_ErogLibLett columns are strings, as in X803RG.
                this.dcX804_TotaleErog = new DataColumn("X804_TotaleErog", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_TotaleErog);
                this.dcX804_ErogLibLettA = new DataColumn("X804_ErogLibLettA", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibLettA);
                this.dcX804_ErogLibLettB = new DataColumn("X804_ErogLibLettB", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibLettB);
                this.dcX804_ErogLibLettD = new DataColumn("X804_ErogLibLettD", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibLettD);
                this.dcX804_ErogLibLettG = new DataColumn("X804_ErogLibLettG", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibLettG);
                this.dcX804_ErogLibLettH = new DataColumn("X804_ErogLibLettH", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibLettH);
                this.dcX804_ErogLibLettO = new DataColumn("X804_ErogLibLettO", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibLettO);
                this.dcX804_ErogLibLettO_ter = new DataColumn("X804_ErogLibLettO_ter", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibLettO_ter);
                this.dcX804_ErogLibLettDed = new DataColumn("X804_ErogLibLettDed", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibLettDed);
                // X804_Ricavi is the last string before the second decimal run.
                this.dcX804_Ricavi = new DataColumn("X804_Ricavi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Ricavi);
                // The second decimal run starts with X804_RicaviLettF and ends with
                // X804_AltreQuoteAmm, so every column with a public Column property from
                // X804_RimFinMerci_Min to X804_AltreQuoteAmm is decimal.
                this.dcX804_RicaviLettF = new DataColumn("X804_RicaviLettF", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RicaviLettF);
                this.dcX804_AltriProvRic = new DataColumn("X804_AltriProvRic", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriProvRic);
                this.dcX804_IncrLavInt = new DataColumn("X804_IncrLavInt", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_IncrLavInt);
                this.dcX804_AltriCompPosImp = new DataColumn("X804_AltriCompPosImp", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriCompPosImp);
                // X804_Filler02, X804_Filler03 and X804_Filler04 are decimal because they sit in
                // this run.
                this.dcX804_Filler02 = new DataColumn("X804_Filler02", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler02);
                this.dcX804_Filler03 = new DataColumn("X804_Filler03", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler03);
                this.dcX804_EsIniOpere = new DataColumn("X804_EsIniOpere", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_EsIniOpere);
                this.dcX804_Filler04 = new DataColumn("X804_Filler04", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler04);
                this.dcX804_RimFinOpere = new DataColumn("X804_RimFinOpere", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RimFinOpere);
                this.dcX804_RicAggioFisso = new DataColumn("X804_RicAggioFisso", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RicAggioFisso);
                this.dcX804_EsIniAggFisso = new DataColumn("X804_EsIniAggFisso", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_EsIniAggFisso);
                this.dcX804_RimFinAggFisso = new DataColumn("X804_RimFinAggFisso", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RimFinAggFisso);
                this.dcX804_CostiAggFisso = new DataColumn("X804_CostiAggFisso", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CostiAggFisso);
                this.dcX804_BeniDistrAggio = new DataColumn("X804_BeniDistrAggio", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_BeniDistrAggio);
                // The X804_EsIniMerci and X804_RimFinMerci Tot and Min columns are decimal.
                this.dcX804_EsIniMerci_Tot = new DataColumn("X804_EsIniMerci_Tot", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_EsIniMerci_Tot);
                this.dcX804_EsIniMerci_Min = new DataColumn("X804_EsIniMerci_Min", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_EsIniMerci_Min);
                this.dcX804_RimFinMerci_Tot = new DataColumn("X804_RimFinMerci_Tot", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RimFinMerci_Tot);
                this.dcX804_RimFinMerci_Min = new DataColumn("X804_RimFinMerci_Min", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RimFinMerci_Min);
                // X804_CostiMatPrime is decimal here and a string in X803RG.
                this.dcX804_CostiMatPrime = new DataColumn("X804_CostiMatPrime", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CostiMatPrime);
                this.dcX804_CostiProdServ = new DataColumn("X804_CostiProdServ", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CostiProdServ);
                this.dcX804_Filler05 = new DataColumn("X804_Filler05", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler05);
                this.dcX804_AltriCostiServ = new DataColumn("X804_AltriCostiServ", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriCostiServ);
                this.dcX804_LeasingBeniMob = new DataColumn("X804_LeasingBeniMob", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_LeasingBeniMob);
                this.dcX804_GodBMobNoFin = new DataColumn("X804_GodBMobNoFin", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_GodBMobNoFin);
                this.dcX804_CanoniB_Strum = new DataColumn("X804_CanoniB_Strum", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CanoniB_Strum);
                this.dcX804_Filler06 = new DataColumn("X804_Filler06", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler06);
                this.dcX804_AltriCostiGodBeni = new DataColumn("X804_AltriCostiGodBeni", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriCostiGodBeni);
                this.dcX804_AltreSpProfEst = new DataColumn("X804_AltreSpProfEst", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreSpProfEst);
                this.dcX804_Filler07 = new DataColumn("X804_Filler07", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler07);
                this.dcX804_AltreSpCoCoCo = new DataColumn("X804_AltreSpCoCoCo", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreSpCoCoCo);
                this.dcX804_AltreSpLavDip = new DataColumn("X804_AltreSpLavDip", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreSpLavDip);
                this.dcX804_AmmBeniStrum = new DataColumn("X804_AmmBeniStrum", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AmmBeniStrum);
                this.dcX804_SpBeni516Euro = new DataColumn("X804_SpBeni516Euro", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SpBeni516Euro);
                // X804_AltreQuoteAmm ends the second decimal run.
                this.dcX804_AltreQuoteAmm = new DataColumn("X804_AltreQuoteAmm", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreQuoteAmm);
                // X804_Accantonamenti opens the final string run, which lasts to X804_VarDimVal98.
                this.dcX804_Accantonamenti = new DataColumn("X804_Accantonamenti", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Accantonamenti);
                this.dcX804_Filler08 = new DataColumn("X804_Filler08", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler08);
                this.dcX804_AssSoloLavoro = new DataColumn("X804_AssSoloLavoro", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AssSoloLavoro);
                this.dcX804_Trasferimenti = new DataColumn("X804_Trasferimenti", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Trasferimenti);
                this.dcX804_MinusvalenzeF23 = new DataColumn("X804_MinusvalenzeF23", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_MinusvalenzeF23);
                this.dcX804_AccTFRFondi = new DataColumn("X804_AccTFRFondi", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AccTFRFondi);
                this.dcX804_ImpIndirEsCorr = new DataColumn("X804_ImpIndirEsCorr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ImpIndirEsCorr);
                this.dcX804_ErogLibDaContab = new DataColumn("X804_ErogLibDaContab", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_ErogLibDaContab);
                this.dcX804_CostiEsCorr = new DataColumn("X804_CostiEsCorr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CostiEsCorr);
                this.dcX804_AltriCompNeg = new DataColumn("X804_AltriCompNeg", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriCompNeg);
                this.dcX804_AltroGestFin = new DataColumn("X804_AltroGestFin", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltroGestFin);
                this.dcX804_AltriIntOneriFin = new DataColumn("X804_AltriIntOneriFin", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriIntOneriFin);
                this.dcX804_Filler09 = new DataColumn("X804_Filler09", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler09);
                this.dcX804_BeniLocFin = new DataColumn("X804_BeniLocFin", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_BeniLocFin);
                this.dcX804_AltriBeniStrum = new DataColumn("X804_AltriBeniStrum", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriBeniStrum);
                // X804_EsenteIva and X804_VolAff are strings, as in X803RG.
                this.dcX804_EsenteIva = new DataColumn("X804_EsenteIva", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_EsenteIva);
                this.dcX804_VolAff = new DataColumn("X804_VolAff", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VolAff);
                this.dcX804_F32_StudiB = new DataColumn("X804_F32_StudiB", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_F32_StudiB);
                this.dcX804_AltreOp = new DataColumn("X804_AltreOp", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltreOp);
                this.dcX804_Iva = new DataColumn("X804_Iva", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Iva);
                this.dcX804_SplitPayment = new DataColumn("X804_SplitPayment", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_SplitPayment);
                this.dcX804_IvaDiCuiAnniPrec = new DataColumn("X804_IvaDiCuiAnniPrec", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_IvaDiCuiAnniPrec);
                this.dcX804_IvaDiCuiAnnoCorr = new DataColumn("X804_IvaDiCuiAnnoCorr", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_IvaDiCuiAnnoCorr);
                this.dcX804_IvaIntrattenimento = new DataColumn("X804_IvaIntrattenimento", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_IvaIntrattenimento);
                this.dcX804_F35_StudiC = new DataColumn("X804_F35_StudiC", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_F35_StudiC);
                this.dcX804_AltraIva = new DataColumn("X804_AltraIva", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltraIva);
                this.dcX804_VarAumVal41 = new DataColumn("X804_VarAumVal41", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal41);
                this.dcX804_VarAumVal62 = new DataColumn("X804_VarAumVal62", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal62);
                this.dcX804_VarAumVal63 = new DataColumn("X804_VarAumVal63", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal63);
                this.dcX804_VarAumVal66 = new DataColumn("X804_VarAumVal66", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal66);
                // X804_Documentazione and X804_NaviRegistroInt are strings here and decimal in
                // X803RG.
                this.dcX804_Documentazione = new DataColumn("X804_Documentazione", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Documentazione);
                this.dcX804_NaviRegistroInt = new DataColumn("X804_NaviRegistroInt", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_NaviRegistroInt);
                this.dcX804_VarDimVal21 = new DataColumn("X804_VarDimVal21", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal21);
                this.dcX804_VarDimVal71 = new DataColumn("X804_VarDimVal71", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal71);
                this.dcX804_VarDimVal75 = new DataColumn("X804_VarDimVal75", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal75);
                this.dcX804_VarDimVal76 = new DataColumn("X804_VarDimVal76", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal76);
                this.dcX804_VarDimVal77 = new DataColumn("X804_VarDimVal77", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal77);
                this.dcX804_VarDimVal79 = new DataColumn("X804_VarDimVal79", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal79);
                this.dcX804_VarDimVal80 = new DataColumn("X804_VarDimVal80", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal80);
                // X804_RicVendPrest and X804_AltriRicProv are strings here and decimal in X803RG.
                this.dcX804_RicVendPrest = new DataColumn("X804_RicVendPrest", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_RicVendPrest);
                this.dcX804_AltriRicProv = new DataColumn("X804_AltriRicProv", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AltriRicProv);
                this.dcX804_VarAumVal68 = new DataColumn("X804_VarAumVal68", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal68);
                this.dcX804_FlagCassa = new DataColumn("X804_FlagCassa", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_FlagCassa);
                this.dcX804_CompPosZ901 = new DataColumn("X804_CompPosZ901", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CompPosZ901);
                this.dcX804_CompPosZ902 = new DataColumn("X804_CompPosZ902", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CompPosZ902);
                this.dcX804_CompPosZ903 = new DataColumn("X804_CompPosZ903", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CompPosZ903);
                this.dcX804_CompPosZ904 = new DataColumn("X804_CompPosZ904", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_CompPosZ904);
                // The last fillers, X804_Filler21, X804_Filler17, X804_Filler10 and X804_Filler11,
                // are added in this order, which fixes their ordinals whatever their numbers say.
                this.dcX804_Filler21 = new DataColumn("X804_Filler21", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler21);
                this.dcX804_Filler17 = new DataColumn("X804_Filler17", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler17);
                this.dcX804_Filler10 = new DataColumn("X804_Filler10", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler10);
                this.dcX804_Filler11 = new DataColumn("X804_Filler11", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler11);
                this.dcX804_VarDimVal85 = new DataColumn("X804_VarDimVal85", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal85);
                this.dcX804_VarAumVal67 = new DataColumn("X804_VarAumVal67", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal67);
                this.dcX804_VarAumVal69 = new DataColumn("X804_VarAumVal69", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal69);
                this.dcX804_VarDimVal29 = new DataColumn("X804_VarDimVal29", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal29);
                this.dcX804_VarDimVal86 = new DataColumn("X804_VarDimVal86", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal86);
                this.dcX804_VarDimVal89 = new DataColumn("X804_VarDimVal89", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal89);
                this.dcX804_PlusvDedCessAz = new DataColumn("X804_PlusvDedCessAz", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_PlusvDedCessAz);
                this.dcX804_Filler14 = new DataColumn("X804_Filler14", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler14);
                this.dcX804_Filler15 = new DataColumn("X804_Filler15", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler15);
                this.dcX804_Filler16 = new DataColumn("X804_Filler16", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler16);
                this.dcX804_Filler19 = new DataColumn("X804_Filler19", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler19);
                this.dcX804_VarAumVal70 = new DataColumn("X804_VarAumVal70", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal70);
                this.dcX804_VarAumVal71 = new DataColumn("X804_VarAumVal71", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarAumVal71);
                this.dcX804_Filler20 = new DataColumn("X804_Filler20", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_Filler20);
                // X804_IMU_IMI_ILIA_Ded is a string here.
                this.dcX804_IMU_IMI_ILIA_Ded = new DataColumn("X804_IMU_IMI_ILIA_Ded", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_IMU_IMI_ILIA_Ded);
                this.dcX804_NaviCrociera = new DataColumn("X804_NaviCrociera", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_NaviCrociera);
                this.dcX804_AttTrasfTerrStato = new DataColumn("X804_AttTrasfTerrStato", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_AttTrasfTerrStato);
                this.dcX804_VarDimVal66 = new DataColumn("X804_VarDimVal66", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal66);
                this.dcX804_VarDimVal82 = new DataColumn("X804_VarDimVal82", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal82);
                this.dcX804_VarDimVal83 = new DataColumn("X804_VarDimVal83", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal83);
                this.dcX804_VarDimVal91 = new DataColumn("X804_VarDimVal91", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal91);
                this.dcX804_VarDimVal92 = new DataColumn("X804_VarDimVal92", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal92);
                this.dcX804_VarDimVal93 = new DataColumn("X804_VarDimVal93", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal93);
                this.dcX804_VarDimVal94 = new DataColumn("X804_VarDimVal94", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal94);
                // X804_VarDimVal98 is the last column added, so its ordinal is one less than the
                // table's column count.
                this.dcX804_VarDimVal98 = new DataColumn("X804_VarDimVal98", typeof(string), null, MappingType.Element);
                base.Columns.Add(this.dcX804_VarDimVal98);
            }

            /// <summary>
            /// Lets foreach run over the rows of this table in Rows order; each item is an
            /// X804RFRow, since the table builds its rows through NewRowFromBuilder.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this for each row it builds, so every row of X804RF can be cast to
            /// X804RFRow.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                return new X804RFRow(builder);
            }

            /// <summary>
            /// Reports X804RFRow as the row type, which DataTable uses for the row arrays it
            /// creates.
            /// </summary>
            protected override Type GetRowType() {
                return typeof(X804RFRow);
            }
        }

        public partial class X804RFRow : DataRow {

            /// <summary>
            /// The owning table, kept typed so the row can use the X804 column references without
            /// casting this.Table each time.
            /// </summary>
            private X804RFDataTable dtX804RF;

            /// <summary>
            /// base(rb) attaches the row to the table that builds it, so this.Table is already set
            /// when the body runs.
            /// </summary>
            internal X804RFRow(DataRowBuilder rb) : base(rb) {
                // The cast succeeds for rows made by X804RFDataTable's NewRowFromBuilder.
                this.dtX804RF = ((X804RFDataTable)(this.Table));
            }
        }

        public partial class X808AC2DataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, System.Collections.IEnumerable {
            /// <summary>
            /// References to the ten X808AC2 columns. InitClass creates them, InitVars refreshes
            /// them by name, and the Column properties below return them.
            /// </summary>
            private DataColumn dcX808_CodFisF;
            private DataColumn dcX808_Cognome;
            private DataColumn dcX808_Nome;
            private DataColumn dcX808_Sesso;
            /// <summary>
            /// X808_DatNas is the only DateTime column of the table.
            /// </summary>
            private DataColumn dcX808_DatNas;
            private DataColumn dcX808_CodComNas;
            private DataColumn dcX808_ComNas;
            private DataColumn dcX808_ProNas;
            /// <summary>
            /// X808_ImpAcq is the only decimal column of the table.
            /// </summary>
            private DataColumn dcX808_ImpAcq;
            /// <summary>
            /// X808_CodEst is the last column, declared with a MaxLength of 3.
            /// </summary>
            private DataColumn dcX808_CodEst;

            /// <summary>
            /// Builds the ten columns through InitClass, then sets the same two base properties
            /// that the other tables of this data set set.
            /// </summary>
            internal X808AC2DataTable() : base("X808AC2") {
                this.InitClass();
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Takes only the TableName of the given table and calls no InitClass, so this
            /// constructor adds no columns of its own.
            /// </summary>
            internal X808AC2DataTable(DataTable table) : base(table.TableName) {
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Returns the X808_CodFisF column, declared with a MaxLength of 16.
            /// </summary>
            public DataColumn X808_CodFisFColumn {
                get {
                    return this.dcX808_CodFisF;
                }
            }

            /// <summary>
            /// Returns the X808_Cognome column, declared with a MaxLength of 40.
            /// </summary>
            public DataColumn X808_CognomeColumn {
                get {
                    return this.dcX808_Cognome;
                }
            }

            /// <summary>
            /// Returns the X808_Nome column, declared with a MaxLength of 18.
            /// </summary>
            public DataColumn X808_NomeColumn {
                get {
                    return this.dcX808_Nome;
                }
            }

            /// <summary>
            /// Returns the X808_Sesso column, declared with a MaxLength of 1.
            /// </summary>
            public DataColumn X808_SessoColumn {
                get {
                    return this.dcX808_Sesso;
                }
            }

            /// <summary>
            /// Returns the X808_DatNas column, whose values are DateTime or DBNull.
            /// </summary>
            public DataColumn X808_DatNasColumn {
                get {
                    return this.dcX808_DatNas;
                }
            }

            /// <summary>
            /// Returns the X808_CodComNas column, declared with a MaxLength of 4.
            /// </summary>
            public DataColumn X808_CodComNasColumn {
                get {
                    return this.dcX808_CodComNas;
                }
            }

            /// <summary>
            /// Returns the X808_ComNas column, declared with a MaxLength of 28.
            /// </summary>
            public DataColumn X808_ComNasColumn {
                get {
                    return this.dcX808_ComNas;
                }
            }

            /// <summary>
            /// Returns the X808_ProNas column, declared with a MaxLength of 2.
            /// </summary>
            public DataColumn X808_ProNasColumn {
                get {
                    return this.dcX808_ProNas;
                }
            }

            /// <summary>
            /// Returns the X808_ImpAcq column, whose values are decimal or DBNull.
            /// </summary>
            public DataColumn X808_ImpAcqColumn {
                get {
                    return this.dcX808_ImpAcq;
                }
            }

            /// <summary>
            /// Returns the X808_CodEst column, declared with a MaxLength of 3.
            /// </summary>
            public DataColumn X808_CodEstColumn {
                get {
                    return this.dcX808_CodEst;
                }
            }

            /// <summary>
            /// Refreshes the ten column references by name, as the data set's InitVars requires; a
            /// name that is not found leaves that reference and its Column property null.
            /// </summary>
            internal void InitVars() {
                this.dcX808_CodFisF = base.Columns["X808_CodFisF"];
                this.dcX808_Cognome = base.Columns["X808_Cognome"];
                this.dcX808_Nome = base.Columns["X808_Nome"];
                this.dcX808_Sesso = base.Columns["X808_Sesso"];
                this.dcX808_DatNas = base.Columns["X808_DatNas"];
                this.dcX808_CodComNas = base.Columns["X808_CodComNas"];
                this.dcX808_ComNas = base.Columns["X808_ComNas"];
                this.dcX808_ProNas = base.Columns["X808_ProNas"];
                this.dcX808_ImpAcq = base.Columns["X808_ImpAcq"];
                this.dcX808_CodEst = base.Columns["X808_CodEst"];
            }

            /// <summary>
            /// Builds the ten columns in a fixed order: eight strings, each with a declared
            /// MaxLength, one DateTime and one decimal. The order of the Add calls fixes their
            /// ordinals, with X808_CodFisF at 0 and X808_CodEst at 9.
            /// </summary>
            private void InitClass() {
                this.dcX808_CodFisF = new DataColumn("X808_CodFisF", typeof(string), null, MappingType.Element);
                // Setting MaxLength before the column is added declares X808_CodFisF as at most 16
                // characters. MaxLength applies to string columns, so X808_DatNas and X808_ImpAcq
                // carry none.
                this.dcX808_CodFisF.MaxLength = 16;
                base.Columns.Add(this.dcX808_CodFisF);
                this.dcX808_Cognome = new DataColumn("X808_Cognome", typeof(string), null, MappingType.Element);
                // X808_Cognome is declared as at most 40 characters.
                this.dcX808_Cognome.MaxLength = 40;
                base.Columns.Add(this.dcX808_Cognome);
                this.dcX808_Nome = new DataColumn("X808_Nome", typeof(string), null, MappingType.Element);
                // X808_Nome is declared as at most 18 characters.
                this.dcX808_Nome.MaxLength = 18;
                base.Columns.Add(this.dcX808_Nome);
                this.dcX808_Sesso = new DataColumn("X808_Sesso", typeof(string), null, MappingType.Element);
                // X808_Sesso is declared as a single character.
                this.dcX808_Sesso.MaxLength = 1;
                base.Columns.Add(this.dcX808_Sesso);
                // A DateTime column with no MaxLength; a new row holds DBNull here until a date is
                // set.
                this.dcX808_DatNas = new DataColumn("X808_DatNas", typeof(DateTime), null, MappingType.Element);
                base.Columns.Add(this.dcX808_DatNas);
                this.dcX808_CodComNas = new DataColumn("X808_CodComNas", typeof(string), null, MappingType.Element);
                // X808_CodComNas is declared as at most 4 characters.
                this.dcX808_CodComNas.MaxLength = 4;
                base.Columns.Add(this.dcX808_CodComNas);
                this.dcX808_ComNas = new DataColumn("X808_ComNas", typeof(string), null, MappingType.Element);
                // X808_ComNas is declared as at most 28 characters.
                this.dcX808_ComNas.MaxLength = 28;
                base.Columns.Add(this.dcX808_ComNas);
                this.dcX808_ProNas = new DataColumn("X808_ProNas", typeof(string), null, MappingType.Element);
                // X808_ProNas is declared as at most 2 characters.
                this.dcX808_ProNas.MaxLength = 2;
                base.Columns.Add(this.dcX808_ProNas);
                // A decimal column with no MaxLength, the only numeric column of the table.
                this.dcX808_ImpAcq = new DataColumn("X808_ImpAcq", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX808_ImpAcq);
                this.dcX808_CodEst = new DataColumn("X808_CodEst", typeof(string), null, MappingType.Element);
                // X808_CodEst is declared as at most 3 characters and is the last column added.
                this.dcX808_CodEst.MaxLength = 3;
                base.Columns.Add(this.dcX808_CodEst);
            }

            /// <summary>
            /// Lets foreach run over the rows in Rows order; each item is an X808AC2Row.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this for each row it builds, so every row of the table is an
            /// X808AC2Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                return new X808AC2Row(builder);
            }

            /// <summary>
            /// Reports X808AC2Row as the row type, which DataTable uses for the row arrays it
            /// creates.
            /// </summary>
            protected override Type GetRowType() {
                return typeof(X808AC2Row);
            }
        }

        public partial class X808AC2Row : DataRow {

            /// <summary>
            /// The owning table, kept typed so that row code can use the X808 Column properties
            /// directly.
            /// </summary>
            private X808AC2DataTable dtX808AC2;

            /// <summary>
            /// Called from NewRowFromBuilder; base(rb) attaches the row before the cast reads
            /// this.Table.
            /// </summary>
            internal X808AC2Row(DataRowBuilder rb) : base(rb) {
                this.dtX808AC2 = ((X808AC2DataTable)(this.Table));
            }
        }

        public partial class X810ECDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, System.Collections.IEnumerable {
            /// <summary>
            /// Column properties of X810EC. They return the references that X810ECRow uses for
            /// every read and write, so a null reference makes the indexer in the matching row
            /// property throw rather than fall back to a default.
            /// </summary>
            public DataColumn X810_DB7402025TCOColumn {
                get {
                    return this.dcX810_DB7402025TCO;
                }
            }

            public DataColumn X810_FLAGColumn {
                get {
                    return this.dcX810_FLAG;
                }
            }

            public DataColumn X810_ChiaveColumn {
                get {
                    return this.dcX810_Chiave;
                }
            }

            public DataColumn X810_CodFisColumn {
                get {
                    return this.dcX810_CodFis;
                }
            }

            public DataColumn X810_SubInsColumn {
                get {
                    return this.dcX810_SubIns;
                }
            }

            /// <summary>
            /// X810_ImpDal and X810_ImpAl are the columns that X810ECRow reads and writes as
            /// DateTime.
            /// </summary>
            public DataColumn X810_ImpDalColumn {
                get {
                    return this.dcX810_ImpDal;
                }
            }

            public DataColumn X810_ImpAlColumn {
                get {
                    return this.dcX810_ImpAl;
                }
            }

            /// <summary>
            /// X810_Simulazione is the column that X810ECRow reads and writes as bool.
            /// </summary>
            public DataColumn X810_SimulazioneColumn {
                get {
                    return this.dcX810_Simulazione;
                }
            }

            public DataColumn X810_TipoDichColumn {
                get {
                    return this.dcX810_TipoDich;
                }
            }

            /// <summary>
            /// X810_Filler01 to X810_Filler06 come between X810_TipoDich and the first EC quartet;
            /// X810ECRow has no typed property for them.
            /// </summary>
            public DataColumn X810_Filler01Column {
                get {
                    return this.dcX810_Filler01;
                }
            }

            public DataColumn X810_Filler02Column {
                get {
                    return this.dcX810_Filler02;
                }
            }

            public DataColumn X810_Filler03Column {
                get {
                    return this.dcX810_Filler03;
                }
            }

            public DataColumn X810_Filler04Column {
                get {
                    return this.dcX810_Filler04;
                }
            }

            public DataColumn X810_Filler05Column {
                get {
                    return this.dcX810_Filler05;
                }
            }

            public DataColumn X810_Filler06Column {
                get {
                    return this.dcX810_Filler06;
                }
            }

            /// <summary>
            /// EC1 to EC6 each have four columns in the order EccPreg, Dec, ValCiv, ValFis, and
            /// each of them is read and written as decimal by X810ECRow.
            /// </summary>
            public DataColumn X810_EC1_EccPregColumn {
                get {
                    return this.dcX810_EC1_EccPreg;
                }
            }

            public DataColumn X810_EC1_DecColumn {
                get {
                    return this.dcX810_EC1_Dec;
                }
            }

            public DataColumn X810_EC1_ValCivColumn {
                get {
                    return this.dcX810_EC1_ValCiv;
                }
            }

            public DataColumn X810_EC1_ValFisColumn {
                get {
                    return this.dcX810_EC1_ValFis;
                }
            }

            public DataColumn X810_EC2_EccPregColumn {
                get {
                    return this.dcX810_EC2_EccPreg;
                }
            }

            public DataColumn X810_EC2_DecColumn {
                get {
                    return this.dcX810_EC2_Dec;
                }
            }

            public DataColumn X810_EC2_ValCivColumn {
                get {
                    return this.dcX810_EC2_ValCiv;
                }
            }

            public DataColumn X810_EC2_ValFisColumn {
                get {
                    return this.dcX810_EC2_ValFis;
                }
            }

            public DataColumn X810_EC3_EccPregColumn {
                get {
                    return this.dcX810_EC3_EccPreg;
                }
            }

            public DataColumn X810_EC3_DecColumn {
                get {
                    return this.dcX810_EC3_Dec;
                }
            }

            public DataColumn X810_EC3_ValCivColumn {
                get {
                    return this.dcX810_EC3_ValCiv;
                }
            }

            public DataColumn X810_EC3_ValFisColumn {
                get {
                    return this.dcX810_EC3_ValFis;
                }
            }

            public DataColumn X810_EC4_EccPregColumn {
                get {
                    return this.dcX810_EC4_EccPreg;
                }
            }

            public DataColumn X810_EC4_DecColumn {
                get {
                    return this.dcX810_EC4_Dec;
                }
            }

            public DataColumn X810_EC4_ValCivColumn {
                get {
                    return this.dcX810_EC4_ValCiv;
                }
            }

            public DataColumn X810_EC4_ValFisColumn {
                get {
                    return this.dcX810_EC4_ValFis;
                }
            }

            public DataColumn X810_EC5_EccPregColumn {
                get {
                    return this.dcX810_EC5_EccPreg;
                }
            }

            public DataColumn X810_EC5_DecColumn {
                get {
                    return this.dcX810_EC5_Dec;
                }
            }

            public DataColumn X810_EC5_ValCivColumn {
                get {
                    return this.dcX810_EC5_ValCiv;
                }
            }

            public DataColumn X810_EC5_ValFisColumn {
                get {
                    return this.dcX810_EC5_ValFis;
                }
            }

            public DataColumn X810_EC6_EccPregColumn {
                get {
                    return this.dcX810_EC6_EccPreg;
                }
            }

            public DataColumn X810_EC6_DecColumn {
                get {
                    return this.dcX810_EC6_Dec;
                }
            }

            public DataColumn X810_EC6_ValCivColumn {
                get {
                    return this.dcX810_EC6_ValCiv;
                }
            }

            public DataColumn X810_EC6_ValFisColumn {
                get {
                    return this.dcX810_EC6_ValFis;
                }
            }

            /// <summary>
            /// X810_Filler07 to X810_Filler10 separate the EC6 quartet from the EC8 quartet.
            /// </summary>
            public DataColumn X810_Filler07Column {
                get {
                    return this.dcX810_Filler07;
                }
            }

            public DataColumn X810_Filler08Column {
                get {
                    return this.dcX810_Filler08;
                }
            }

            public DataColumn X810_Filler09Column {
                get {
                    return this.dcX810_Filler09;
                }
            }

            public DataColumn X810_Filler10Column {
                get {
                    return this.dcX810_Filler10;
                }
            }

            /// <summary>
            /// From EC8 on, each quartet has a Man column where EC1 to EC6 have ValCiv, giving the
            /// order EccPreg, Dec, Man, ValFis.
            /// </summary>
            public DataColumn X810_EC8_EccPregColumn {
                get {
                    return this.dcX810_EC8_EccPreg;
                }
            }

            public DataColumn X810_EC8_DecColumn {
                get {
                    return this.dcX810_EC8_Dec;
                }
            }

            public DataColumn X810_EC8_ManColumn {
                get {
                    return this.dcX810_EC8_Man;
                }
            }

            public DataColumn X810_EC8_ValFisColumn {
                get {
                    return this.dcX810_EC8_ValFis;
                }
            }

            public DataColumn X810_EC9_EccPregColumn {
                get {
                    return this.dcX810_EC9_EccPreg;
                }
            }

            public DataColumn X810_EC9_DecColumn {
                get {
                    return this.dcX810_EC9_Dec;
                }
            }

            public DataColumn X810_EC9_ManColumn {
                get {
                    return this.dcX810_EC9_Man;
                }
            }

            public DataColumn X810_EC9_ValFisColumn {
                get {
                    return this.dcX810_EC9_ValFis;
                }
            }

            public DataColumn X810_EC10_EccPregColumn {
                get {
                    return this.dcX810_EC10_EccPreg;
                }
            }

            public DataColumn X810_EC10_DecColumn {
                get {
                    return this.dcX810_EC10_Dec;
                }
            }

            public DataColumn X810_EC10_ManColumn {
                get {
                    return this.dcX810_EC10_Man;
                }
            }

            public DataColumn X810_EC10_ValFisColumn {
                get {
                    return this.dcX810_EC10_ValFis;
                }
            }

            public DataColumn X810_EC11_EccPregColumn {
                get {
                    return this.dcX810_EC11_EccPreg;
                }
            }

            public DataColumn X810_EC11_DecColumn {
                get {
                    return this.dcX810_EC11_Dec;
                }
            }

            public DataColumn X810_EC11_ManColumn {
                get {
                    return this.dcX810_EC11_Man;
                }
            }

            public DataColumn X810_EC11_ValFisColumn {
                get {
                    return this.dcX810_EC11_ValFis;
                }
            }

            /// <summary>
            /// X810_Filler11 to X810_Filler15 separate the EC11 quartet from the EC13 quartet.
            /// </summary>
            public DataColumn X810_Filler11Column {
                get {
                    return this.dcX810_Filler11;
                }
            }

            public DataColumn X810_Filler12Column {
                get {
                    return this.dcX810_Filler12;
                }
            }

            public DataColumn X810_Filler13Column {
                get {
                    return this.dcX810_Filler13;
                }
            }

            public DataColumn X810_Filler14Column {
                get {
                    return this.dcX810_Filler14;
                }
            }

            public DataColumn X810_Filler15Column {
                get {
                    return this.dcX810_Filler15;
                }
            }

            /// <summary>
            /// EC13 to EC17 follow the same four-column order as EC8 to EC11, ending with
            /// X810_EC17_ValFis.
            /// </summary>
            public DataColumn X810_EC13_EccPregColumn {
                get {
                    return this.dcX810_EC13_EccPreg;
                }
            }

            public DataColumn X810_EC13_DecColumn {
                get {
                    return this.dcX810_EC13_Dec;
                }
            }

            public DataColumn X810_EC13_ManColumn {
                get {
                    return this.dcX810_EC13_Man;
                }
            }

            public DataColumn X810_EC13_ValFisColumn {
                get {
                    return this.dcX810_EC13_ValFis;
                }
            }

            public DataColumn X810_EC14_EccPregColumn {
                get {
                    return this.dcX810_EC14_EccPreg;
                }
            }

            public DataColumn X810_EC14_DecColumn {
                get {
                    return this.dcX810_EC14_Dec;
                }
            }

            public DataColumn X810_EC14_ManColumn {
                get {
                    return this.dcX810_EC14_Man;
                }
            }

            public DataColumn X810_EC14_ValFisColumn {
                get {
                    return this.dcX810_EC14_ValFis;
                }
            }

            public DataColumn X810_EC15_EccPregColumn {
                get {
                    return this.dcX810_EC15_EccPreg;
                }
            }

            public DataColumn X810_EC15_DecColumn {
                get {
                    return this.dcX810_EC15_Dec;
                }
            }

            public DataColumn X810_EC15_ManColumn {
                get {
                    return this.dcX810_EC15_Man;
                }
            }

            public DataColumn X810_EC15_ValFisColumn {
                get {
                    return this.dcX810_EC15_ValFis;
                }
            }

            public DataColumn X810_EC16_EccPregColumn {
                get {
                    return this.dcX810_EC16_EccPreg;
                }
            }

            public DataColumn X810_EC16_DecColumn {
                get {
                    return this.dcX810_EC16_Dec;
                }
            }

            public DataColumn X810_EC16_ManColumn {
                get {
                    return this.dcX810_EC16_Man;
                }
            }

            public DataColumn X810_EC16_ValFisColumn {
                get {
                    return this.dcX810_EC16_ValFis;
                }
            }

            public DataColumn X810_EC17_EccPregColumn {
                get {
                    return this.dcX810_EC17_EccPreg;
                }
            }

            public DataColumn X810_EC17_DecColumn {
                get {
                    return this.dcX810_EC17_Dec;
                }
            }

            public DataColumn X810_EC17_ManColumn {
                get {
                    return this.dcX810_EC17_Man;
                }
            }

            public DataColumn X810_EC17_ValFisColumn {
                get {
                    return this.dcX810_EC17_ValFis;
                }
            }

            /// <summary>
            /// Length of one record of the file, the sum of the ExtLenCampoOrg of the columns
            /// built in InitClass.
            /// </summary>
            public int RetLenTab {
                // The value is fixed, not computed from the columns, so it has to be changed by
                // hand whenever a column of this table or its ExtLenCampoOrg changes.
                get {
                    return 773;
                }
            }

            /// <summary>
            /// Lets foreach run over the rows of X810EC in Rows order; each item can be cast to
            /// X810ECRow.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Every row that the table builds is an X810ECRow, so the typed properties below are
            /// available on any row of X810EC.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                return new X810ECRow(builder);
            }

            /// <summary>
            /// Reports X810ECRow as the row type, which DataTable uses for the row arrays it
            /// creates.
            /// </summary>
            protected override Type GetRowType() {
                return typeof(X810ECRow);
            }
        }

        public partial class X810ECRow : DataRow {

            /// <summary>
            /// The owning table, kept typed so each property reaches its column through the table's
            /// Column properties without casting this.Table.
            /// </summary>
            private X810ECDataTable dtX810EC;

            /// <summary>
            /// Called from NewRowFromBuilder; base(rb) attaches the row to X810EC before the body
            /// reads this.Table.
            /// </summary>
            internal X810ECRow(DataRowBuilder rb) : base(rb) {
                this.dtX810EC = ((X810ECDataTable)(this.Table));
            }

            /// <summary>
            /// Reads X810_CodFis as a string, with a null cell read as "". Setting null or ""
            /// stores DBNull, so after either one the getter returns "", never null.
            /// </summary>
            public string X810_CodFis {
                get {
                    try {
                        // Casting DBNull to string throws InvalidCastException, which the catch
                        // turns into "". Other failures of the indexer, such as a null column
                        // reference or a deleted row, are not caught and reach the caller.
                        return ((string)(this[this.dtX810EC.X810_CodFisColumn]));
                    }
                    catch (InvalidCastException) {
                        // Returned for a null cell and for a stored value of any type other than
                        // string.
                        return "";
                    }
                }
                set {
                    // IsNullOrEmpty sends both null and "" to DBNull, so the column never holds an
                    // empty string set through this property.
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX810EC.X810_CodFisColumn] = Convert.DBNull;
                    }
                    else {
                        // Any other string, including one made only of spaces, is stored as given:
                        // " " stays " " and reads back as " ".
                        this[this.dtX810EC.X810_CodFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// Same rule as X810_CodFis: null and "" are stored as DBNull and read back as "".
            /// </summary>
            public string X810_SubIns {
                get {
                    try {
                        return ((string)(this[this.dtX810EC.X810_SubInsColumn]));
                    }
                    catch (InvalidCastException) {
                        // A null X810_SubIns cell reads as "", the same as one set to "".
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        // A value set to null here reads back as "", not as null.
                        this[this.dtX810EC.X810_SubInsColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_SubInsColumn] = value;
                    }
                }
            }

            /// <summary>
            /// Reads X810_ImpDal as a DateTime, with a null cell read as new DateTime(), which is
            /// DateTime.MinValue. Setting exactly that value stores DBNull, so DateTime.MinValue
            /// acts as the no-date value in both directions.
            /// </summary>
            public DateTime X810_ImpDal {
                get {
                    try {
                        // Unboxing works only when the stored value is a DateTime; a null cell, or
                        // a value stored as any other type, fails the cast and ends in the catch.
                        return ((DateTime)(this[this.dtX810EC.X810_ImpDalColumn]));
                    }
                    catch (InvalidCastException) {
                        // new DateTime() has zero ticks, the same value as DateTime.MinValue.
                        return new DateTime();
                    }
                }
                set {
                    // Only a value equal to new DateTime() counts as empty, and DateTime equality
                    // compares ticks alone: a value one tick later is stored as a real date.
                    if ((value == new DateTime())) {
                        this[this.dtX810EC.X810_ImpDalColumn] = Convert.DBNull;
                    }
                    else {
                        // Any other DateTime is stored as given, whatever its Kind.
                        this[this.dtX810EC.X810_ImpDalColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_ImpAl follows the same rule as X810_ImpDal: an unset X810_ImpAl reads as
            /// DateTime.MinValue, so code that compares the two dates sees it as earlier than any
            /// real X810_ImpDal.
            /// </summary>
            public DateTime X810_ImpAl {
                get {
                    try {
                        return ((DateTime)(this[this.dtX810EC.X810_ImpAlColumn]));
                    }
                    catch (InvalidCastException) {
                        // The value returned here is the same DateTime.MinValue that the setter
                        // turns back into DBNull.
                        return new DateTime();
                    }
                }
                set {
                    // Setting DateTime.MinValue clears the cell to DBNull rather than storing a
                    // date.
                    if ((value == new DateTime())) {
                        this[this.dtX810EC.X810_ImpAlColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_ImpAlColumn] = value;
                    }
                }
            }

            /// <summary>
            /// Reads X810_Simulazione as a bool. false is stored as DBNull and DBNull reads back as
            /// false, so the cell only ever holds true, and a false read cannot tell a cleared
            /// value from one never set.
            /// </summary>
            public bool X810_Simulazione {
                get {
                    try {
                        // A null cell, or a value stored as a type other than bool, fails the
                        // unboxing and ends in the catch.
                        return ((bool)(this[this.dtX810EC.X810_SimulazioneColumn]));
                    }
                    catch (InvalidCastException) {
                        // false is the value returned for a null cell, matching what the setter
                        // stores as DBNull.
                        return false;
                    }
                }
                set {
                    // Setting false clears the cell instead of storing false.
                    if ((value == false)) {
                        this[this.dtX810EC.X810_SimulazioneColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_SimulazioneColumn] = value;
                    }
                }
            }

            /// <summary>
            /// Same rule as the other string properties: null and "" are stored as DBNull and read
            /// back as "".
            /// </summary>
            public string X810_TipoDich {
                get {
                    try {
                        return ((string)(this[this.dtX810EC.X810_TipoDichColumn]));
                    }
                    catch (InvalidCastException) {
                        return "";
                    }
                }
                set {
                    // A value of "" or null set here clears X810_TipoDich to DBNull.
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX810EC.X810_TipoDichColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_TipoDichColumn] = value;
                    }
                }
            }

            /// <summary>
            /// Reads X810_EC1_EccPreg as a decimal, with a null cell read as zero. Setting zero
            /// stores DBNull, so 0 and never set read the same, and row.IsNull on this column is
            /// true after setting 0.
            /// </summary>
            public decimal X810_EC1_EccPreg {
                get {
                    try {
                        // Unboxing needs a stored decimal; a value stored as any other numeric
                        // type fails the cast too and reads as zero.
                        return ((decimal)(this[this.dtX810EC.X810_EC1_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        // Zero is returned for a null cell and for any stored value that is not a
                        // decimal.
                        return decimal.Zero;
                    }
                }
                set {
                    // Decimal equality ignores scale, so 0.00m and 0m both match here and are
                    // stored as DBNull, while 0.01m is stored.
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC1_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        // Any nonzero value, negative ones included, is stored as given: -12.5
                        // reads back as -12.5.
                        this[this.dtX810EC.X810_EC1_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC1_Dec follows the zero-as-null rule. Setting 150.25 stores 150.25; setting 0
            /// afterwards clears the cell, and the getter returns 0 again, as for a row where the
            /// value was never set.
            /// </summary>
            public decimal X810_EC1_Dec {
                get {
                    try {
                        // Inside BeginEdit the indexer reads the proposed value, so a value set
                        // earlier in the same edit is what this getter returns.
                        return ((decimal)(this[this.dtX810EC.X810_EC1_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    // Zero, -0m and 0.000m are all equal to decimal.Zero, so each of them clears
                    // X810_EC1_Dec to DBNull.
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC1_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC1_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC1_ValCiv uses the same rule: with X810_EC1_ValCiv set to 1000 and
            /// X810_EC1_ValFis never set, X810_EC1_ValCiv minus X810_EC1_ValFis gives 1000, because
            /// the unset value reads as 0.
            /// </summary>
            public decimal X810_EC1_ValCiv {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC1_ValCivColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    // A ColumnChanging handler on the table sees DBNull as the proposed value when
                    // zero is set here, not 0.
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC1_ValCivColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC1_ValCivColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC1_ValFis ends the EC1 quartet and follows the same rule, so a quartet whose
            /// four values are all zero holds four null cells.
            /// </summary>
            public decimal X810_EC1_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC1_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    // Writing zero straight through the row indexer would store 0; only this
                    // property turns zero into DBNull, yet the getter returns 0 for either.
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC1_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC1_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC2_EccPreg opens the EC2 quartet. Setting 75 stores 75 and reads back as 75;
            /// setting 0 clears it.
            /// </summary>
            public decimal X810_EC2_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC2_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    // Zero in any scale is turned into DBNull before it reaches the row.
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC2_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC2_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC2_Dec: a value of 0.5 is stored, while 0.0 is cleared to DBNull.
            /// </summary>
            public decimal X810_EC2_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC2_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC2_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC2_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC2_ValCiv: because the getter never returns null, summing the four EC2
            /// properties of a row with none of them set gives 0.
            /// </summary>
            public decimal X810_EC2_ValCiv {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC2_ValCivColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC2_ValCivColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC2_ValCivColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC2_ValFis ends the EC2 quartet; like every decimal property here, only
            /// InvalidCastException is caught on reading.
            /// </summary>
            public decimal X810_EC2_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC2_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC2_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC2_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC3_EccPreg opens the EC3 quartet under the same zero-as-null rule.
            /// </summary>
            public decimal X810_EC3_EccPreg {
                get {
                    try {
                        // When X810_EC3_EccPregColumn is null, the indexer throws
                        // ArgumentNullException, which is not caught here.
                        return ((decimal)(this[this.dtX810EC.X810_EC3_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC3_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC3_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC3_Dec: setting -3.40 stores -3.40, since only values equal to zero are
            /// cleared.
            /// </summary>
            public decimal X810_EC3_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC3_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC3_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC3_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC3_ValCiv: after RejectChanges on a row whose original value here was 20, the
            /// getter returns 20 again, even if 0 had been set in the meantime.
            /// </summary>
            public decimal X810_EC3_ValCiv {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC3_ValCivColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC3_ValCivColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC3_ValCivColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC3_ValFis ends the EC3 quartet.
            /// </summary>
            public decimal X810_EC3_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC3_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC3_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC3_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC4_EccPreg opens the EC4 quartet; setting 0 clears it, any other value is
            /// stored.
            /// </summary>
            public decimal X810_EC4_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC4_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC4_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC4_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC4_Dec: a row whose X810_EC4_Dec is set to 0.000 reports IsNull true for that
            /// column.
            /// </summary>
            public decimal X810_EC4_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC4_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC4_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC4_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC4_ValCiv reads 0 both for a null cell and for a stored value of a type other
            /// than decimal.
            /// </summary>
            public decimal X810_EC4_ValCiv {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC4_ValCivColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC4_ValCivColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC4_ValCivColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC4_ValFis ends the EC4 quartet.
            /// </summary>
            public decimal X810_EC4_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC4_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC4_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC4_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC5_EccPreg opens the EC5 quartet. With 300 stored, setting 300 - 300 clears
            /// the cell, because the result is zero.
            /// </summary>
            public decimal X810_EC5_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC5_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC5_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC5_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC5_Dec follows the same rule; decimal keeps 0.1 + 0.2 exact as 0.3, so sums of
            /// these values never come out as an almost-zero that would escape the check.
            /// </summary>
            public decimal X810_EC5_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC5_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC5_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC5_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC5_ValCiv is the last ValCiv column in this row class; from EC8 the third
            /// value of each quartet is a Man column instead.
            /// </summary>
            public decimal X810_EC5_ValCiv {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC5_ValCivColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC5_ValCivColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC5_ValCivColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC5_ValFis ends the EC5 quartet.
            /// </summary>
            public decimal X810_EC5_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC5_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC5_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC5_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC6_EccPreg opens the last quartet that has a ValCiv column.
            /// </summary>
            public decimal X810_EC6_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC6_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC6_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC6_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC6_Dec: a value set through this property and read back on the same row
            /// returns the same decimal, scale included, so 2.50 reads back as 2.50.
            /// </summary>
            public decimal X810_EC6_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC6_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC6_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC6_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC6_ValCiv is the last ValCiv property; it follows the same zero-as-null rule.
            /// </summary>
            public decimal X810_EC6_ValCiv {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC6_ValCivColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC6_ValCivColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC6_ValCivColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC6_ValFis ends the EC6 quartet and the first run of EC properties.
            /// </summary>
            public decimal X810_EC6_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC6_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC6_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC6_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC8_EccPreg opens the EC8 quartet, the first with a Man column in third place.
            /// </summary>
            public decimal X810_EC8_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC8_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC8_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC8_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC8_Dec: setting 0 clears the cell and setting 0.01 stores 0.01.
            /// </summary>
            public decimal X810_EC8_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC8_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC8_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC8_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC8_Man replaces the ValCiv of the earlier quartets and is read and written as
            /// a decimal with the same zero-as-null rule.
            /// </summary>
            public decimal X810_EC8_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC8_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC8_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC8_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC8_ValFis ends the EC8 quartet.
            /// </summary>
            public decimal X810_EC8_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC8_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC8_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC8_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC9_EccPreg opens the EC9 quartet.
            /// </summary>
            public decimal X810_EC9_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC9_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC9_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC9_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC9_Dec: with 40 set here and nothing set in X810_EC9_EccPreg, the two read as
            /// 40 and 0.
            /// </summary>
            public decimal X810_EC9_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC9_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC9_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC9_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC9_Man follows the same rule: a stored -1 reads back as -1, and 0 clears the
            /// cell.
            /// </summary>
            public decimal X810_EC9_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC9_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC9_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC9_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC9_ValFis ends the EC9 quartet.
            /// </summary>
            public decimal X810_EC9_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC9_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC9_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC9_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC10_EccPreg opens the EC10 quartet.
            /// </summary>
            public decimal X810_EC10_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC10_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC10_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC10_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC10_Dec: the setter raises the table's column change events for every
            /// assignment, including the one that stores DBNull for zero.
            /// </summary>
            public decimal X810_EC10_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC10_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC10_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC10_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC10_Man is the third value of the EC10 quartet.
            /// </summary>
            public decimal X810_EC10_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC10_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC10_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC10_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC10_ValFis ends the EC10 quartet.
            /// </summary>
            public decimal X810_EC10_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC10_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC10_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC10_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC11_EccPreg opens the EC11 quartet, the last before X810_Filler11 to
            /// X810_Filler15.
            /// </summary>
            public decimal X810_EC11_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC11_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC11_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC11_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC11_Dec: decimal is not nullable, so this property cannot report a missing
            /// value other than as 0.
            /// </summary>
            public decimal X810_EC11_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC11_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC11_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC11_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC11_Man follows the zero-as-null rule.
            /// </summary>
            public decimal X810_EC11_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC11_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC11_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC11_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC11_ValFis ends the EC11 quartet.
            /// </summary>
            public decimal X810_EC11_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC11_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC11_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC11_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC13_EccPreg opens the EC13 quartet, the first after the filler columns.
            /// </summary>
            public decimal X810_EC13_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC13_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC13_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC13_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC13_Dec: setting 12.000 stores 12.000, because it is not equal to zero.
            /// </summary>
            public decimal X810_EC13_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC13_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC13_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC13_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC13_Man follows the same rule as the other Man columns.
            /// </summary>
            public decimal X810_EC13_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC13_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC13_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC13_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC13_ValFis ends the EC13 quartet.
            /// </summary>
            public decimal X810_EC13_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC13_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC13_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC13_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC14_EccPreg opens the EC14 quartet.
            /// </summary>
            public decimal X810_EC14_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC14_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC14_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC14_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC14_Dec: a deleted row makes the indexer throw
            /// DeletedRowInaccessibleException, which is not caught, so this property cannot be
            /// read on a deleted row.
            /// </summary>
            public decimal X810_EC14_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC14_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC14_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC14_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC14_Man follows the zero-as-null rule.
            /// </summary>
            public decimal X810_EC14_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC14_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC14_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC14_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC14_ValFis ends the EC14 quartet.
            /// </summary>
            public decimal X810_EC14_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC14_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC14_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC14_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC15_EccPreg opens the EC15 quartet.
            /// </summary>
            public decimal X810_EC15_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC15_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC15_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC15_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC15_Dec: both 0 and -0.00 clear the cell, since both equal decimal.Zero.
            /// </summary>
            public decimal X810_EC15_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC15_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC15_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC15_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC15_Man is the third value of the EC15 quartet.
            /// </summary>
            public decimal X810_EC15_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC15_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC15_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC15_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC15_ValFis ends the EC15 quartet.
            /// </summary>
            public decimal X810_EC15_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC15_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC15_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC15_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC16_EccPreg opens the EC16 quartet.
            /// </summary>
            public decimal X810_EC16_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC16_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC16_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC16_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC16_Dec: to check whether a value was really entered, row.IsNull on
            /// X810_EC16_DecColumn is the only test, and it is also true after 0 has been set.
            /// </summary>
            public decimal X810_EC16_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC16_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC16_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC16_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC16_Man follows the zero-as-null rule.
            /// </summary>
            public decimal X810_EC16_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC16_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC16_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC16_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC16_ValFis ends the EC16 quartet.
            /// </summary>
            public decimal X810_EC16_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC16_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC16_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC16_ValFisColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC17_EccPreg opens the EC17 quartet, the last of the row.
            /// </summary>
            public decimal X810_EC17_EccPreg {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC17_EccPregColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC17_EccPregColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC17_EccPregColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC17_Dec: setting 9.99 stores 9.99; setting 0 later returns the cell to DBNull.
            /// </summary>
            public decimal X810_EC17_Dec {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC17_DecColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC17_DecColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC17_DecColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC17_Man is the last Man column.
            /// </summary>
            public decimal X810_EC17_Man {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC17_ManColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC17_ManColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC17_ManColumn] = value;
                    }
                }
            }

            /// <summary>
            /// X810_EC17_ValFis is the last typed property of X810ECRow and follows the same
            /// zero-as-null rule as every decimal property above.
            /// </summary>
            public decimal X810_EC17_ValFis {
                get {
                    try {
                        return ((decimal)(this[this.dtX810EC.X810_EC17_ValFisColumn]));
                    }
                    catch (InvalidCastException) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((value == decimal.Zero)) {
                        this[this.dtX810EC.X810_EC17_ValFisColumn] = Convert.DBNull;
                    }
                    else {
                        this[this.dtX810EC.X810_EC17_ValFisColumn] = value;
                    }
                }
            }
        }

        public partial class X813AccDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, System.Collections.IEnumerable {
            /// <summary>
            /// References to the 34 X813Acc columns, all of them decimal. InitClass creates them,
            /// InitVars refreshes them by name, and the Column properties below return them.
            /// </summary>
            private DataColumn dcX813_Filler05;
            private DataColumn dcX813_Filler06;
            private DataColumn dcX813_Filler07;
            private DataColumn dcX813_Filler08;
            private DataColumn dcX813_IVS_Old_IRata;
            private DataColumn dcX813_IVS_Old_IIRata;
            private DataColumn dcX813_CredAnnoPrecF24;
            private DataColumn dcX813_Old_CrePrecComp;
            private DataColumn dcX813_CLP_R1_IAcc;
            private DataColumn dcX813_CLP_R1_IIAcc;
            private DataColumn dcX813_EccVerF24;
            private DataColumn dcX813_IAcc_LM;
            private DataColumn dcX813_IIAcc_LM;
            private DataColumn dcX813_LM44;
            private DataColumn dcX813_Q49IAccdovuto;
            private DataColumn dcX813_Q49IIAccdovuto;
            private DataColumn dcX813_Q49EccF24;
            private DataColumn dcX813_M18IAccDov;
            private DataColumn dcX813_M18IIAccDov;
            private DataColumn dcX813_M18c3;
            private DataColumn dcX813_W6IAccDov;
            private DataColumn dcX813_W6IIAccDov;
            private DataColumn dcX813_W6EccComF24;
            private DataColumn dcX813_W7IAccDov;
            private DataColumn dcX813_W7IIAccDov;
            private DataColumn dcX813_W7EccComF24;
            private DataColumn dcX813_V5;
            private DataColumn dcX813_CR7DiCui;
            private DataColumn dcX813_CR9DiCui;
            private DataColumn dcX813_CR12DiCuiF24;
            /// <summary>
            /// X813_Filler01 and X813_Filler09 come near the end of the list even though
            /// X813_Filler05 to X813_Filler08 come first; the order of names here follows
            /// InitClass, not the filler numbers.
            /// </summary>
            private DataColumn dcX813_Filler01;
            private DataColumn dcX813_Filler09;
            private DataColumn dcX813_CR17DiCui;
            private DataColumn dcX813_CR30DiCui;

            /// <summary>
            /// Builds the 34 decimal columns through InitClass, then sets the same two base
            /// properties as every other table of this data set.
            /// </summary>
            internal X813AccDataTable() : base("X813Acc") {
                this.InitClass();
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Takes only the TableName of the given table and calls no InitClass, so this
            /// constructor adds no columns.
            /// </summary>
            internal X813AccDataTable(DataTable table) : base(table.TableName) {
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Column properties of X813Acc, one per column. Each returns the reference that
            /// InitClass or InitVars last set, so it returns null for a name that InitVars did not
            /// find.
            /// </summary>
            public DataColumn X813_Filler05Column {
                get {
                    return this.dcX813_Filler05;
                }
            }

            public DataColumn X813_Filler06Column {
                get {
                    return this.dcX813_Filler06;
                }
            }

            public DataColumn X813_Filler07Column {
                get {
                    return this.dcX813_Filler07;
                }
            }

            public DataColumn X813_Filler08Column {
                get {
                    return this.dcX813_Filler08;
                }
            }

            public DataColumn X813_IVS_Old_IRataColumn {
                get {
                    return this.dcX813_IVS_Old_IRata;
                }
            }

            public DataColumn X813_IVS_Old_IIRataColumn {
                get {
                    return this.dcX813_IVS_Old_IIRata;
                }
            }

            public DataColumn X813_CredAnnoPrecF24Column {
                get {
                    return this.dcX813_CredAnnoPrecF24;
                }
            }

            public DataColumn X813_Old_CrePrecCompColumn {
                get {
                    return this.dcX813_Old_CrePrecComp;
                }
            }

            /// <summary>
            /// X813_CLP_R1_IAcc and X813_CLP_R1_IIAcc are consecutive decimal columns.
            /// </summary>
            public DataColumn X813_CLP_R1_IAccColumn {
                get {
                    return this.dcX813_CLP_R1_IAcc;
                }
            }

            public DataColumn X813_CLP_R1_IIAccColumn {
                get {
                    return this.dcX813_CLP_R1_IIAcc;
                }
            }

            public DataColumn X813_EccVerF24Column {
                get {
                    return this.dcX813_EccVerF24;
                }
            }

            public DataColumn X813_IAcc_LMColumn {
                get {
                    return this.dcX813_IAcc_LM;
                }
            }

            public DataColumn X813_IIAcc_LMColumn {
                get {
                    return this.dcX813_IIAcc_LM;
                }
            }

            public DataColumn X813_LM44Column {
                get {
                    return this.dcX813_LM44;
                }
            }

            public DataColumn X813_Q49IAccdovutoColumn {
                get {
                    return this.dcX813_Q49IAccdovuto;
                }
            }

            public DataColumn X813_Q49IIAccdovutoColumn {
                get {
                    return this.dcX813_Q49IIAccdovuto;
                }
            }

            public DataColumn X813_Q49EccF24Column {
                get {
                    return this.dcX813_Q49EccF24;
                }
            }

            public DataColumn X813_M18IAccDovColumn {
                get {
                    return this.dcX813_M18IAccDov;
                }
            }

            public DataColumn X813_M18IIAccDovColumn {
                get {
                    return this.dcX813_M18IIAccDov;
                }
            }

            public DataColumn X813_M18c3Column {
                get {
                    return this.dcX813_M18c3;
                }
            }

            public DataColumn X813_W6IAccDovColumn {
                get {
                    return this.dcX813_W6IAccDov;
                }
            }

            public DataColumn X813_W6IIAccDovColumn {
                get {
                    return this.dcX813_W6IIAccDov;
                }
            }

            public DataColumn X813_W6EccComF24Column {
                get {
                    return this.dcX813_W6EccComF24;
                }
            }

            public DataColumn X813_W7IAccDovColumn {
                get {
                    return this.dcX813_W7IAccDov;
                }
            }

            public DataColumn X813_W7IIAccDovColumn {
                get {
                    return this.dcX813_W7IIAccDov;
                }
            }

            public DataColumn X813_W7EccComF24Column {
                get {
                    return this.dcX813_W7EccComF24;
                }
            }

            /// <summary>
            /// X813_V5 is a single decimal column between the W7 group and the CR columns.
            /// </summary>
            public DataColumn X813_V5Column {
                get {
                    return this.dcX813_V5;
                }
            }

            /// <summary>
            /// The X813_CR columns run in ascending CR number, with X813_Filler01 and X813_Filler09
            /// between X813_CR12DiCuiF24 and X813_CR17DiCui.
            /// </summary>
            public DataColumn X813_CR7DiCuiColumn {
                get {
                    return this.dcX813_CR7DiCui;
                }
            }

            public DataColumn X813_CR9DiCuiColumn {
                get {
                    return this.dcX813_CR9DiCui;
                }
            }

            public DataColumn X813_CR12DiCuiF24Column {
                get {
                    return this.dcX813_CR12DiCuiF24;
                }
            }

            public DataColumn X813_Filler01Column {
                get {
                    return this.dcX813_Filler01;
                }
            }

            public DataColumn X813_Filler09Column {
                get {
                    return this.dcX813_Filler09;
                }
            }

            public DataColumn X813_CR17DiCuiColumn {
                get {
                    return this.dcX813_CR17DiCui;
                }
            }

            /// <summary>
            /// Returns X813_CR30DiCui, the last column of the table.
            /// </summary>
            public DataColumn X813_CR30DiCuiColumn {
                get {
                    return this.dcX813_CR30DiCui;
                }
            }

            /// <summary>
            /// Refreshes the 34 column references by name, as the data set's InitVars requires
            /// after Clone. A name not found leaves that reference null.
            /// </summary>
            internal void InitVars() {
                this.dcX813_Filler05 = base.Columns["X813_Filler05"];
                this.dcX813_Filler06 = base.Columns["X813_Filler06"];
                this.dcX813_Filler07 = base.Columns["X813_Filler07"];
                this.dcX813_Filler08 = base.Columns["X813_Filler08"];
                this.dcX813_IVS_Old_IRata = base.Columns["X813_IVS_Old_IRata"];
                this.dcX813_IVS_Old_IIRata = base.Columns["X813_IVS_Old_IIRata"];
                this.dcX813_CredAnnoPrecF24 = base.Columns["X813_CredAnnoPrecF24"];
                this.dcX813_Old_CrePrecComp = base.Columns["X813_Old_CrePrecComp"];
                this.dcX813_CLP_R1_IAcc = base.Columns["X813_CLP_R1_IAcc"];
                this.dcX813_CLP_R1_IIAcc = base.Columns["X813_CLP_R1_IIAcc"];
                this.dcX813_EccVerF24 = base.Columns["X813_EccVerF24"];
                this.dcX813_IAcc_LM = base.Columns["X813_IAcc_LM"];
                this.dcX813_IIAcc_LM = base.Columns["X813_IIAcc_LM"];
                this.dcX813_LM44 = base.Columns["X813_LM44"];
                this.dcX813_Q49IAccdovuto = base.Columns["X813_Q49IAccdovuto"];
                this.dcX813_Q49IIAccdovuto = base.Columns["X813_Q49IIAccdovuto"];
                this.dcX813_Q49EccF24 = base.Columns["X813_Q49EccF24"];
                this.dcX813_M18IAccDov = base.Columns["X813_M18IAccDov"];
                this.dcX813_M18IIAccDov = base.Columns["X813_M18IIAccDov"];
                this.dcX813_M18c3 = base.Columns["X813_M18c3"];
                this.dcX813_W6IAccDov = base.Columns["X813_W6IAccDov"];
                this.dcX813_W6IIAccDov = base.Columns["X813_W6IIAccDov"];
                this.dcX813_W6EccComF24 = base.Columns["X813_W6EccComF24"];
                this.dcX813_W7IAccDov = base.Columns["X813_W7IAccDov"];
                this.dcX813_W7IIAccDov = base.Columns["X813_W7IIAccDov"];
                this.dcX813_W7EccComF24 = base.Columns["X813_W7EccComF24"];
                this.dcX813_V5 = base.Columns["X813_V5"];
                this.dcX813_CR7DiCui = base.Columns["X813_CR7DiCui"];
                this.dcX813_CR9DiCui = base.Columns["X813_CR9DiCui"];
                this.dcX813_CR12DiCuiF24 = base.Columns["X813_CR12DiCuiF24"];
                this.dcX813_Filler01 = base.Columns["X813_Filler01"];
                this.dcX813_Filler09 = base.Columns["X813_Filler09"];
                this.dcX813_CR17DiCui = base.Columns["X813_CR17DiCui"];
                this.dcX813_CR30DiCui = base.Columns["X813_CR30DiCui"];
            }

            /// <summary>
            /// Builds all 34 columns as decimal, with no MaxLength and no DefaultValue, so each
            /// cell of a new row holds DBNull until it is set. The order of the Add calls fixes the
            /// ordinals.
            /// </summary>
            private void InitClass() {
                // Ordinals do not follow the filler numbers: X813_Filler05 is ordinal 0 and
                // X813_Filler01 is ordinal 30.
                this.dcX813_Filler05 = new DataColumn("X813_Filler05", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Filler05);
                this.dcX813_Filler06 = new DataColumn("X813_Filler06", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Filler06);
                this.dcX813_Filler07 = new DataColumn("X813_Filler07", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Filler07);
                this.dcX813_Filler08 = new DataColumn("X813_Filler08", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Filler08);
                // X813_IVS_Old_IRata is ordinal 4, directly after the four leading fillers.
                this.dcX813_IVS_Old_IRata = new DataColumn("X813_IVS_Old_IRata", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_IVS_Old_IRata);
                this.dcX813_IVS_Old_IIRata = new DataColumn("X813_IVS_Old_IIRata", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_IVS_Old_IIRata);
                this.dcX813_CredAnnoPrecF24 = new DataColumn("X813_CredAnnoPrecF24", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_CredAnnoPrecF24);
                this.dcX813_Old_CrePrecComp = new DataColumn("X813_Old_CrePrecComp", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Old_CrePrecComp);
                this.dcX813_CLP_R1_IAcc = new DataColumn("X813_CLP_R1_IAcc", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_CLP_R1_IAcc);
                this.dcX813_CLP_R1_IIAcc = new DataColumn("X813_CLP_R1_IIAcc", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_CLP_R1_IIAcc);
                this.dcX813_EccVerF24 = new DataColumn("X813_EccVerF24", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_EccVerF24);
                this.dcX813_IAcc_LM = new DataColumn("X813_IAcc_LM", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_IAcc_LM);
                this.dcX813_IIAcc_LM = new DataColumn("X813_IIAcc_LM", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_IIAcc_LM);
                this.dcX813_LM44 = new DataColumn("X813_LM44", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_LM44);
                this.dcX813_Q49IAccdovuto = new DataColumn("X813_Q49IAccdovuto", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Q49IAccdovuto);
                this.dcX813_Q49IIAccdovuto = new DataColumn("X813_Q49IIAccdovuto", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Q49IIAccdovuto);
                this.dcX813_Q49EccF24 = new DataColumn("X813_Q49EccF24", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Q49EccF24);
                this.dcX813_M18IAccDov = new DataColumn("X813_M18IAccDov", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_M18IAccDov);
                this.dcX813_M18IIAccDov = new DataColumn("X813_M18IIAccDov", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_M18IIAccDov);
                this.dcX813_M18c3 = new DataColumn("X813_M18c3", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_M18c3);
                this.dcX813_W6IAccDov = new DataColumn("X813_W6IAccDov", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_W6IAccDov);
                this.dcX813_W6IIAccDov = new DataColumn("X813_W6IIAccDov", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_W6IIAccDov);
                this.dcX813_W6EccComF24 = new DataColumn("X813_W6EccComF24", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_W6EccComF24);
                this.dcX813_W7IAccDov = new DataColumn("X813_W7IAccDov", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_W7IAccDov);
                this.dcX813_W7IIAccDov = new DataColumn("X813_W7IIAccDov", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_W7IIAccDov);
                this.dcX813_W7EccComF24 = new DataColumn("X813_W7EccComF24", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_W7EccComF24);
                // X813_V5 is ordinal 26.
                this.dcX813_V5 = new DataColumn("X813_V5", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_V5);
                this.dcX813_CR7DiCui = new DataColumn("X813_CR7DiCui", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_CR7DiCui);
                this.dcX813_CR9DiCui = new DataColumn("X813_CR9DiCui", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_CR9DiCui);
                this.dcX813_CR12DiCuiF24 = new DataColumn("X813_CR12DiCuiF24", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_CR12DiCuiF24);
                // X813_Filler01 is ordinal 30 and X813_Filler09 ordinal 31.
                this.dcX813_Filler01 = new DataColumn("X813_Filler01", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Filler01);
                this.dcX813_Filler09 = new DataColumn("X813_Filler09", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_Filler09);
                this.dcX813_CR17DiCui = new DataColumn("X813_CR17DiCui", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_CR17DiCui);
                // X813_CR30DiCui is added last, as ordinal 33.
                this.dcX813_CR30DiCui = new DataColumn("X813_CR30DiCui", typeof(decimal), null, MappingType.Element);
                base.Columns.Add(this.dcX813_CR30DiCui);
            }

            /// <summary>
            /// Lets foreach run over the rows of X813Acc in Rows order; each item is an X813AccRow.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this for each row it builds, so every row of X813Acc is an
            /// X813AccRow.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                return new X813AccRow(builder);
            }

            /// <summary>
            /// Reports X813AccRow as the row type, which DataTable uses for the row arrays it
            /// creates.
            /// </summary>
            protected override Type GetRowType() {
                return typeof(X813AccRow);
            }
        }

        public partial class X813AccRow : DataRow {

            /// <summary>
            /// The owning table, kept typed so that row code can use the X813 Column properties
            /// without casting this.Table.
            /// </summary>
            private X813AccDataTable dtX813Acc;

            /// <summary>
            /// Called from NewRowFromBuilder; base(rb) attaches the row to its table before the
            /// body runs.
            /// </summary>
            internal X813AccRow(DataRowBuilder rb) : base(rb) {
                // The cast succeeds for rows made by X813AccDataTable's NewRowFromBuilder.
                this.dtX813Acc = ((X813AccDataTable)(this.Table));
            }
        }
    }
}
