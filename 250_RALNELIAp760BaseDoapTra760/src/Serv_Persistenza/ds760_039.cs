// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_039 : DataSetBase
    {
        /// <summary>
        /// Holds the single table of this data set. The table has 270 columns: 248 store Int64, 15
        /// String, 6 Int16 and 1 Int32. The constructor sets the field and InitVars resets it after
        /// a clone, so _760_039 is null only when Tables has no table named 760_039.
        /// </summary>
        private _760_039DataTable dt760_039;

        /// <summary>
        /// A new instance runs InitClass once. That call builds the table with all 270 columns, so
        /// New_760_039Row can be used straight after construction.
        /// </summary>
        public ds760_039() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // DataSetName is written as the root element when the data set is serialised with
            // WriteXml. It is independent of the table name, which stays 760_039.
            this.DataSetName = "ds760_039";
            // The table's own constructor adds every column before the table is placed in Tables,
            // so this data set never exposes the table without its schema.
            this.dt760_039 = new _760_039DataTable();
            // Tables keys the table by its name, and adding a second table called 760_039 would
            // throw DuplicateNameException; this is why InitClass runs only from the constructor.
            base.Tables.Add(this.dt760_039);
        }

        /// <summary>
        /// Rebinds the typed fields after Clone, where the copy holds new table and column objects
        /// the fields would not otherwise reach. A copy without a 760_039 table keeps a null field
        /// and skips the column step instead of throwing.
        /// </summary>
        internal void InitVars()
        {
            // This literal must equal the name passed to the table's base constructor. If the two
            // differ, the lookup returns null and all typed access through _760_039 fails.
            this.dt760_039 = (_760_039DataTable)base.Tables["760_039"];
            if (this.dt760_039 != null) this.dt760_039.InitVars();
        }

        public override DataSet Clone()
        {
            // base.Clone yields a new ds760_039 with the same tables and columns but no rows. The
            // cast holds because the clone has the runtime type of this instance.
            ds760_039 cln = (ds760_039)base.Clone();
            // Calling InitVars before returning gives callers a copy whose typed members already
            // work. For example, cln._760_039.S01_c1Column is then the copy's own column rather
            // than the original's.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// All typed access starts here. For example, ds._760_039[0].S01_c1 reads the S01_c1 cell
        /// of the first row, and ds._760_039.Count gives the number of rows.
        /// </summary>
        public _760_039DataTable _760_039
        {
            get { return this.dt760_039; }
        }

        public partial class _760_039DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Each dc field caches the DataColumn whose name is the field name without the dc
            /// prefix, so row accessors reach a column without a name lookup on every call.
            /// ChiaveCustom and ChiavePadre are String columns at ordinals 0 and 1; after them the
            /// names run in ordinal character order.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            /// <summary>
            /// Nine CapSoc fields for Int64 columns at ordinals 2 to 10. Ordinal character order
            /// puts c10 and c11 right after c1, so CapSoc_c2 is not the third CapSoc column but the
            /// fourth.
            /// </summary>
            private DataColumn dcCapSoc_c1;
            private DataColumn dcCapSoc_c10;
            private DataColumn dcCapSoc_c11;
            private DataColumn dcCapSoc_c2;
            private DataColumn dcCapSoc_c3;
            private DataColumn dcCapSoc_c5;
            private DataColumn dcCapSoc_c6;
            private DataColumn dcCapSoc_c7;
            private DataColumn dcCapSoc_c9;
            /// <summary>
            /// Seven DedAce fields for Int64 columns, from DedAceAttribuito at ordinal 11 to
            /// DedAceTraspCons at 17. Ricevuto, Rimborso and Riversato are ordered by their third
            /// letters c, m and v.
            /// </summary>
            private DataColumn dcDedAceAttribuito;
            private DataColumn dcDedAceCeduto;
            private DataColumn dcDedAceRicevuto;
            private DataColumn dcDedAceRimborso;
            private DataColumn dcDedAceRiversato;
            private DataColumn dcDedAceSpettante;
            private DataColumn dcDedAceTraspCons;
            /// <summary>
            /// ForzaQuadro, IAS_PerDestinazione and IAS_PerNatura are String columns at ordinals 18
            /// to 20. Their MaxLength stays at the default -1, so no length limit applies.
            /// </summary>
            private DataColumn dcForzaQuadro;
            private DataColumn dcIAS_PerDestinazione;
            private DataColumn dcIAS_PerNatura;
            /// <summary>
            /// Provenienza is the first of the six Int16 columns, at ordinal 21. Its row property
            /// is short, so its values lie between -32768 and 32767.
            /// </summary>
            private DataColumn dcProvenienza;
            /// <summary>
            /// QuadroChiuso is a String column at ordinal 22; it comes before the Ris groups
            /// because Q sorts before R.
            /// </summary>
            private DataColumn dcQuadroChiuso;
            /// <summary>
            /// RisCap_c1 to RisCap_c3 are Int64 columns at ordinals 23 to 25.
            /// </summary>
            private DataColumn dcRisCap_c1;
            private DataColumn dcRisCap_c2;
            private DataColumn dcRisCap_c3;
            /// <summary>
            /// RisEx170 has two fields, c1 and c3, for Int64 columns at ordinals 26 and 27.
            /// </summary>
            private DataColumn dcRisEx170_c1;
            private DataColumn dcRisEx170_c3;
            /// <summary>
            /// RisLoc_c1 to RisLoc_c3 are Int64 columns at ordinals 28 to 30.
            /// </summary>
            private DataColumn dcRisLoc_c1;
            private DataColumn dcRisLoc_c2;
            private DataColumn dcRisLoc_c3;
            /// <summary>
            /// RisSosp_c1 to RisSosp_c3 are Int64 columns at ordinals 31 to 33.
            /// </summary>
            private DataColumn dcRisSosp_c1;
            private DataColumn dcRisSosp_c2;
            private DataColumn dcRisSosp_c3;
            /// <summary>
            /// RisUti2007, RisUti2016 and RisUti2017 each have a c1 and a c3 field, all Int64, in
            /// pairs: 2007 at 34 and 35, 2016 at 36 and 37, 2017 at 38 and 39.
            /// </summary>
            private DataColumn dcRisUti2007_c1;
            private DataColumn dcRisUti2007_c3;
            private DataColumn dcRisUti2016_c1;
            private DataColumn dcRisUti2016_c3;
            private DataColumn dcRisUti2017_c1;
            private DataColumn dcRisUti2017_c3;
            /// <summary>
            /// RisUtiAnteSIIQ_c1 and c3 take ordinals 40 and 41; the capital A sorts after the
            /// digits of the year groups, so this pair follows them.
            /// </summary>
            private DataColumn dcRisUtiAnteSIIQ_c1;
            private DataColumn dcRisUtiAnteSIIQ_c3;
            /// <summary>
            /// RisUtiSIIQ_c1 to c3 take ordinals 42 to 44, all Int64.
            /// </summary>
            private DataColumn dcRisUtiSIIQ_c1;
            private DataColumn dcRisUtiSIIQ_c2;
            private DataColumn dcRisUtiSIIQ_c3;
            /// <summary>
            /// RisUtiTrasp_c1 to c3 take ordinals 45 to 47, all Int64.
            /// </summary>
            private DataColumn dcRisUtiTrasp_c1;
            private DataColumn dcRisUtiTrasp_c2;
            private DataColumn dcRisUtiTrasp_c3;
            /// <summary>
            /// RisUti_c1 to c3 are at ordinals 48 to 50. They come last among the RisUti groups
            /// because the underscore sorts after letters and digits.
            /// </summary>
            private DataColumn dcRisUti_c1;
            private DataColumn dcRisUti_c2;
            private DataColumn dcRisUti_c3;
            /// <summary>
            /// S01 to S09 each have fields c1 to c4, all Int64. S01_c1 is at ordinal 51 and each
            /// block adds four, so S0n_ck sits at 51 + 4(n-1) + (k-1). For example, S05_c3 is at 51
            /// + 16 + 2 = 69.
            /// </summary>
            private DataColumn dcS01_c1;
            private DataColumn dcS01_c2;
            private DataColumn dcS01_c3;
            private DataColumn dcS01_c4;
            private DataColumn dcS02_c1;
            private DataColumn dcS02_c2;
            private DataColumn dcS02_c3;
            private DataColumn dcS02_c4;
            private DataColumn dcS03_c1;
            private DataColumn dcS03_c2;
            private DataColumn dcS03_c3;
            private DataColumn dcS03_c4;
            private DataColumn dcS04_c1;
            private DataColumn dcS04_c2;
            private DataColumn dcS04_c3;
            private DataColumn dcS04_c4;
            private DataColumn dcS05_c1;
            private DataColumn dcS05_c2;
            private DataColumn dcS05_c3;
            private DataColumn dcS05_c4;
            private DataColumn dcS06_c1;
            private DataColumn dcS06_c2;
            private DataColumn dcS06_c3;
            private DataColumn dcS06_c4;
            private DataColumn dcS07_c1;
            private DataColumn dcS07_c2;
            private DataColumn dcS07_c3;
            private DataColumn dcS07_c4;
            private DataColumn dcS08_c1;
            private DataColumn dcS08_c2;
            private DataColumn dcS08_c3;
            private DataColumn dcS08_c4;
            private DataColumn dcS09_c1;
            private DataColumn dcS09_c2;
            private DataColumn dcS09_c3;
            private DataColumn dcS09_c4;
            /// <summary>
            /// S101EsCorr and S101EsPrec are Int64 columns at 87 and 88. They follow S09_c4 because
            /// 1 sorts after 0 in the second character.
            /// </summary>
            private DataColumn dcS101EsCorr;
            private DataColumn dcS101EsPrec;
            /// <summary>
            /// S106BarA, S106BarB, S106BarC and S106c2 are String columns at 89 to 92, while the
            /// neighbouring S106c3 and S106c4 are Int64 at 93 and 94. The S106 fields therefore mix
            /// text and numbers.
            /// </summary>
            private DataColumn dcS106BarA;
            private DataColumn dcS106BarB;
            private DataColumn dcS106BarC;
            private DataColumn dcS106c2;
            private DataColumn dcS106c3;
            private DataColumn dcS106c4;
            /// <summary>
            /// S107 is a single Int64 column at ordinal 95.
            /// </summary>
            private DataColumn dcS107;
            /// <summary>
            /// S10_c1 to c4 are at 96 to 99. They follow S107 because the underscore sorts after
            /// every digit.
            /// </summary>
            private DataColumn dcS10_c1;
            private DataColumn dcS10_c2;
            private DataColumn dcS10_c3;
            private DataColumn dcS10_c4;
            /// <summary>
            /// Five S113_ fields for Int64 columns, from S113_EccNoAttr at 100 to S113_UtilePerd at
            /// 104.
            /// </summary>
            private DataColumn dcS113_EccNoAttr;
            private DataColumn dcS113_EccPreUnico;
            private DataColumn dcS113_PatrNetto;
            private DataColumn dcS113_RecACEInn;
            private DataColumn dcS113_UtilePerd;
            /// <summary>
            /// S115c1 is Int16 at ordinal 105, while S115c2 to S115c11 are Int64. Ordinal order
            /// puts c10 and c11 at 106 and 107, c2 at 108 and c9 last at 115.
            /// </summary>
            private DataColumn dcS115c1;
            private DataColumn dcS115c10;
            private DataColumn dcS115c11;
            private DataColumn dcS115c2;
            private DataColumn dcS115c3;
            private DataColumn dcS115c4;
            private DataColumn dcS115c5;
            private DataColumn dcS115c6;
            private DataColumn dcS115c7;
            private DataColumn dcS115c8;
            private DataColumn dcS115c9;
            /// <summary>
            /// S11_c1 to c4 are at 116 to 119, all Int64.
            /// </summary>
            private DataColumn dcS11_c1;
            private DataColumn dcS11_c2;
            private DataColumn dcS11_c3;
            private DataColumn dcS11_c4;
            /// <summary>
            /// S12_c1 to c4 are at 120 to 123, all Int64.
            /// </summary>
            private DataColumn dcS12_c1;
            private DataColumn dcS12_c2;
            private DataColumn dcS12_c3;
            private DataColumn dcS12_c4;
            /// <summary>
            /// S13 has six fields, c1 to c6, at ordinals 124 to 129, two more than most numbered
            /// groups.
            /// </summary>
            private DataColumn dcS13_c1;
            private DataColumn dcS13_c2;
            private DataColumn dcS13_c3;
            private DataColumn dcS13_c4;
            private DataColumn dcS13_c5;
            private DataColumn dcS13_c6;
            /// <summary>
            /// S143Minusvalenze (130), S144Dividendi2 (131), S144Minusvalenze1 (132) and
            /// S144Minusvalenze2 (133) are Int64. They sort before S14_ because digits come before
            /// the underscore.
            /// </summary>
            private DataColumn dcS143Minusvalenze;
            private DataColumn dcS144Dividendi2;
            private DataColumn dcS144Minusvalenze1;
            private DataColumn dcS144Minusvalenze2;
            /// <summary>
            /// S14 to S20 each have fields c1 to c4, all Int64, starting at 134. S1n_ck sits at 134
            /// + 4(n-14) + (k-1), so S18_c2 is at 134 + 16 + 1 = 151.
            /// </summary>
            private DataColumn dcS14_c1;
            private DataColumn dcS14_c2;
            private DataColumn dcS14_c3;
            private DataColumn dcS14_c4;
            private DataColumn dcS15_c1;
            private DataColumn dcS15_c2;
            private DataColumn dcS15_c3;
            private DataColumn dcS15_c4;
            private DataColumn dcS16_c1;
            private DataColumn dcS16_c2;
            private DataColumn dcS16_c3;
            private DataColumn dcS16_c4;
            private DataColumn dcS17_c1;
            private DataColumn dcS17_c2;
            private DataColumn dcS17_c3;
            private DataColumn dcS17_c4;
            private DataColumn dcS18_c1;
            private DataColumn dcS18_c2;
            private DataColumn dcS18_c3;
            private DataColumn dcS18_c4;
            private DataColumn dcS19_c1;
            private DataColumn dcS19_c2;
            private DataColumn dcS19_c3;
            private DataColumn dcS19_c4;
            private DataColumn dcS20_c1;
            private DataColumn dcS20_c2;
            private DataColumn dcS20_c3;
            private DataColumn dcS20_c4;
            /// <summary>
            /// S21 has six fields at ordinals 162 to 167.
            /// </summary>
            private DataColumn dcS21_c1;
            private DataColumn dcS21_c2;
            private DataColumn dcS21_c3;
            private DataColumn dcS21_c4;
            private DataColumn dcS21_c5;
            private DataColumn dcS21_c6;
            /// <summary>
            /// S22, S23 and S24 have four fields each, at 168 to 171, 172 to 175 and 176 to 179.
            /// </summary>
            private DataColumn dcS22_c1;
            private DataColumn dcS22_c2;
            private DataColumn dcS22_c3;
            private DataColumn dcS22_c4;
            private DataColumn dcS23_c1;
            private DataColumn dcS23_c2;
            private DataColumn dcS23_c3;
            private DataColumn dcS23_c4;
            private DataColumn dcS24_c1;
            private DataColumn dcS24_c2;
            private DataColumn dcS24_c3;
            private DataColumn dcS24_c4;
            /// <summary>
            /// S25A to S25E each have only c3 and c4, at ordinals 180 to 189 in pairs. S25_c1 to c4
            /// follow at 190 to 193 because letters sort before the underscore.
            /// </summary>
            private DataColumn dcS25A_c3;
            private DataColumn dcS25A_c4;
            private DataColumn dcS25B_c3;
            private DataColumn dcS25B_c4;
            private DataColumn dcS25C_c3;
            private DataColumn dcS25C_c4;
            private DataColumn dcS25D_c3;
            private DataColumn dcS25D_c4;
            private DataColumn dcS25E_c3;
            private DataColumn dcS25E_c4;
            private DataColumn dcS25_c1;
            private DataColumn dcS25_c2;
            private DataColumn dcS25_c3;
            private DataColumn dcS25_c4;
            /// <summary>
            /// S26 and S27 have c1 and c2 each, at 194 and 195 and at 196 and 197.
            /// </summary>
            private DataColumn dcS26_c1;
            private DataColumn dcS26_c2;
            private DataColumn dcS27_c1;
            private DataColumn dcS27_c2;
            /// <summary>
            /// S280Variazione is a String column at 198. It comes before S28_c1 at 199 because 0
            /// sorts before the underscore.
            /// </summary>
            private DataColumn dcS280Variazione;
            private DataColumn dcS28_c1;
            /// <summary>
            /// S290PerPres is an Int64 column at 200; S29_c1 and S29_c2 follow at 201 and 202.
            /// </summary>
            private DataColumn dcS290PerPres;
            private DataColumn dcS29_c1;
            private DataColumn dcS29_c2;
            /// <summary>
            /// S30, S31 and S32 have c1 and c2 each, at 203 to 208.
            /// </summary>
            private DataColumn dcS30_c1;
            private DataColumn dcS30_c2;
            private DataColumn dcS31_c1;
            private DataColumn dcS31_c2;
            private DataColumn dcS32_c1;
            private DataColumn dcS32_c2;
            /// <summary>
            /// S33 has only c1, at 209, and S34 only c2, at 210.
            /// </summary>
            private DataColumn dcS33_c1;
            private DataColumn dcS34_c2;
            /// <summary>
            /// S35 to S42 each have c1 and c2, starting at 211. Sn_ck sits at 211 + 2(n-35) +
            /// (k-1), so S40_c2 is at 211 + 10 + 1 = 222.
            /// </summary>
            private DataColumn dcS35_c1;
            private DataColumn dcS35_c2;
            private DataColumn dcS36_c1;
            private DataColumn dcS36_c2;
            private DataColumn dcS37_c1;
            private DataColumn dcS37_c2;
            private DataColumn dcS38_c1;
            private DataColumn dcS38_c2;
            private DataColumn dcS39_c1;
            private DataColumn dcS39_c2;
            private DataColumn dcS40_c1;
            private DataColumn dcS40_c2;
            private DataColumn dcS41_c1;
            private DataColumn dcS41_c2;
            private DataColumn dcS42_c1;
            private DataColumn dcS42_c2;
            /// <summary>
            /// S43A to S43F each have c1 and c2, at 227 to 238. S43_c1 and S43_c2 follow at 239 and
            /// 240.
            /// </summary>
            private DataColumn dcS43A_c1;
            private DataColumn dcS43A_c2;
            private DataColumn dcS43B_c1;
            private DataColumn dcS43B_c2;
            private DataColumn dcS43C_c1;
            private DataColumn dcS43C_c2;
            private DataColumn dcS43D_c1;
            private DataColumn dcS43D_c2;
            private DataColumn dcS43E_c1;
            private DataColumn dcS43E_c2;
            private DataColumn dcS43F_c1;
            private DataColumn dcS43F_c2;
            private DataColumn dcS43_c1;
            private DataColumn dcS43_c2;
            /// <summary>
            /// S51_c1 and c2 are at 241 and 242, S52_c2 alone at 243, and S53_c1 and c2 at 244 and
            /// 245.
            /// </summary>
            private DataColumn dcS51_c1;
            private DataColumn dcS51_c2;
            private DataColumn dcS52_c2;
            private DataColumn dcS53_c1;
            private DataColumn dcS53_c2;
            /// <summary>
            /// S74CodEst1 to S74CodEst3 are String columns at 246 to 248.
            /// </summary>
            private DataColumn dcS74CodEst1;
            private DataColumn dcS74CodEst2;
            private DataColumn dcS74CodEst3;
            private DataColumn dcS77Impc2;
            private DataColumn dcS77Impc4;
            private DataColumn dcS77Numc1;
            private DataColumn dcS77Numc3;
            /// <summary>
            /// S78 repeats the S77 layout at 253 to 256: two Int64 Imp columns, then two Int16 Num
            /// columns.
            /// </summary>
            private DataColumn dcS78Impc2;
            private DataColumn dcS78Impc4;
            private DataColumn dcS78Numc1;
            private DataColumn dcS78Numc3;
            /// <summary>
            /// S79c1 to S79c3 are Int64 columns at 257 to 259.
            /// </summary>
            private DataColumn dcS79c1;
            private DataColumn dcS79c2;
            private DataColumn dcS79c3;
            /// <summary>
            /// Sys_NumArc is a String column at 260 and Sys_NumDic an Int32 column at 261.
            /// Sys_NumDic is the only Int32 column in the table.
            /// </summary>
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// UtiPerdSIIQ_c1 to c4 are at 262 to 265. The S of SIIQ sorts before the underscore,
            /// so these come before UtiPerd_.
            /// </summary>
            private DataColumn dcUtiPerdSIIQ_c1;
            private DataColumn dcUtiPerdSIIQ_c2;
            private DataColumn dcUtiPerdSIIQ_c3;
            private DataColumn dcUtiPerdSIIQ_c4;
            /// <summary>
            /// UtiPerd_c1 to c4 end the table at 266 to 269, so Columns.Count is 270 once InitClass
            /// has run.
            /// </summary>
            private DataColumn dcUtiPerd_c1;
            private DataColumn dcUtiPerd_c2;
            private DataColumn dcUtiPerd_c3;
            private DataColumn dcUtiPerd_c4;

            /// <summary>
            /// Passes 760_039, the name the data set's InitVars looks for. InitClass runs before
            /// NomeDatabase and OrdineAggiornamento are set, and every table constructor in these
            /// data sets sets the same database name and 0.
            /// </summary>
            internal _760_039DataTable() : base("760_039")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Creates and adds the columns in one fixed sequence; the position of each Add call is
            /// the column's ordinal and also its place in a row's ItemArray. Nothing here sets
            /// AllowDBNull, DefaultValue, Unique or a primary key, so every cell of a new row
            /// starts as DBNull and duplicate rows are accepted.
            /// </summary>
            private void InitClass()
            {
                // After these two pairs Columns.Count is 2. Adding a column whose name is already
                // in the collection throws DuplicateNameException, so each name may appear only
                // once in this method.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                // The null expression makes CapSoc_c1 a stored column rather than a computed one,
                // and MappingType.Element writes it to XML as a child element named CapSoc_c1.
                // Every column below uses the same two settings.
                this.dcCapSoc_c1 = new DataColumn("CapSoc_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c1);
                // CapSoc_c10 and CapSoc_c11 are added right after CapSoc_c1, so they take ordinals
                // 3 and 4 and CapSoc_c2 takes 5. Code that reads by position must follow this
                // order, not the numeric suffix.
                this.dcCapSoc_c10 = new DataColumn("CapSoc_c10", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c10);
                this.dcCapSoc_c11 = new DataColumn("CapSoc_c11", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c11);
                this.dcCapSoc_c2 = new DataColumn("CapSoc_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c2);
                this.dcCapSoc_c3 = new DataColumn("CapSoc_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c3);
                this.dcCapSoc_c5 = new DataColumn("CapSoc_c5", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c5);
                this.dcCapSoc_c6 = new DataColumn("CapSoc_c6", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c6);
                this.dcCapSoc_c7 = new DataColumn("CapSoc_c7", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c7);
                // CapSoc_c9 closes the CapSoc group at ordinal 10.
                this.dcCapSoc_c9 = new DataColumn("CapSoc_c9", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCapSoc_c9);
                // The DedAce columns use typeof(Int64), so a value written into them is converted
                // to long on assignment. A value that cannot be converted makes the DataRow setter
                // throw ArgumentException.
                this.dcDedAceAttribuito = new DataColumn("DedAceAttribuito", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAceAttribuito);
                this.dcDedAceCeduto = new DataColumn("DedAceCeduto", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAceCeduto);
                this.dcDedAceRicevuto = new DataColumn("DedAceRicevuto", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAceRicevuto);
                this.dcDedAceRimborso = new DataColumn("DedAceRimborso", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAceRimborso);
                this.dcDedAceRiversato = new DataColumn("DedAceRiversato", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAceRiversato);
                this.dcDedAceSpettante = new DataColumn("DedAceSpettante", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAceSpettante);
                // DedAceTraspCons at ordinal 17 ends the first Int64 run, which began at
                // CapSoc_c1: 16 numeric columns at ordinals 2 to 17.
                this.dcDedAceTraspCons = new DataColumn("DedAceTraspCons", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAceTraspCons);
                // ForzaQuadro is a String column at ordinal 18. Its MaxLength stays -1, so strings
                // of any length are stored.
                this.dcForzaQuadro = new DataColumn("ForzaQuadro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadro);
                // The two IAS_ columns, at 19 and 20, are String too. WriteXml leaves out the
                // element for any of these cells while it holds DBNull.
                this.dcIAS_PerDestinazione = new DataColumn("IAS_PerDestinazione", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIAS_PerDestinazione);
                this.dcIAS_PerNatura = new DataColumn("IAS_PerNatura", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIAS_PerNatura);
                // Provenienza is created as Int16. A number outside -32768 to 32767 cannot be
                // converted into this column, though its short row property cannot carry such a
                // value anyway.
                this.dcProvenienza = new DataColumn("Provenienza", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvenienza);
                // QuadroChiuso is a String column at ordinal 22, the last non-numeric column
                // before the Ris groups.
                this.dcQuadroChiuso = new DataColumn("QuadroChiuso", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcQuadroChiuso);
                // The RisCap columns take ordinals 23 to 25; every Ris column added from here to
                // RisUti_c3 is Int64.
                this.dcRisCap_c1 = new DataColumn("RisCap_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisCap_c1);
                this.dcRisCap_c2 = new DataColumn("RisCap_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisCap_c2);
                this.dcRisCap_c3 = new DataColumn("RisCap_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisCap_c3);
                // RisEx170 gets only c1 and c3, so RisEx170_c3 lands at 27, directly after c1 at
                // 26.
                this.dcRisEx170_c1 = new DataColumn("RisEx170_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisEx170_c1);
                this.dcRisEx170_c3 = new DataColumn("RisEx170_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisEx170_c3);
                // RisLoc_c1 to c3 take 28 to 30.
                this.dcRisLoc_c1 = new DataColumn("RisLoc_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisLoc_c1);
                this.dcRisLoc_c2 = new DataColumn("RisLoc_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisLoc_c2);
                this.dcRisLoc_c3 = new DataColumn("RisLoc_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisLoc_c3);
                // RisSosp_c1 to c3 take 31 to 33.
                this.dcRisSosp_c1 = new DataColumn("RisSosp_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisSosp_c1);
                this.dcRisSosp_c2 = new DataColumn("RisSosp_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisSosp_c2);
                this.dcRisSosp_c3 = new DataColumn("RisSosp_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisSosp_c3);
                // The year groups RisUti2007, RisUti2016 and RisUti2017 add two columns each, c1
                // then c3, reaching ordinal 39.
                this.dcRisUti2007_c1 = new DataColumn("RisUti2007_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti2007_c1);
                this.dcRisUti2007_c3 = new DataColumn("RisUti2007_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti2007_c3);
                this.dcRisUti2016_c1 = new DataColumn("RisUti2016_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti2016_c1);
                this.dcRisUti2016_c3 = new DataColumn("RisUti2016_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti2016_c3);
                this.dcRisUti2017_c1 = new DataColumn("RisUti2017_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti2017_c1);
                this.dcRisUti2017_c3 = new DataColumn("RisUti2017_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti2017_c3);
                // RisUtiAnteSIIQ_c1 and c3 take 40 and 41.
                this.dcRisUtiAnteSIIQ_c1 = new DataColumn("RisUtiAnteSIIQ_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUtiAnteSIIQ_c1);
                this.dcRisUtiAnteSIIQ_c3 = new DataColumn("RisUtiAnteSIIQ_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUtiAnteSIIQ_c3);
                // RisUtiSIIQ takes 42 to 44, with all three of c1, c2 and c3.
                this.dcRisUtiSIIQ_c1 = new DataColumn("RisUtiSIIQ_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUtiSIIQ_c1);
                this.dcRisUtiSIIQ_c2 = new DataColumn("RisUtiSIIQ_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUtiSIIQ_c2);
                this.dcRisUtiSIIQ_c3 = new DataColumn("RisUtiSIIQ_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUtiSIIQ_c3);
                // RisUtiTrasp_c1 to c3 take 45 to 47.
                this.dcRisUtiTrasp_c1 = new DataColumn("RisUtiTrasp_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUtiTrasp_c1);
                this.dcRisUtiTrasp_c2 = new DataColumn("RisUtiTrasp_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUtiTrasp_c2);
                this.dcRisUtiTrasp_c3 = new DataColumn("RisUtiTrasp_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUtiTrasp_c3);
                // RisUti_c1 to c3 take 48 to 50 and finish the Ris columns. From here through
                // Sys_NumDic every column name starts with S.
                this.dcRisUti_c1 = new DataColumn("RisUti_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti_c1);
                this.dcRisUti_c2 = new DataColumn("RisUti_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti_c2);
                this.dcRisUti_c3 = new DataColumn("RisUti_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisUti_c3);
                // S01_c1 takes ordinal 51. Each S0n block of four adds 4, so S01 ends at 54 and
                // S02 starts at 55.
                this.dcS01_c1 = new DataColumn("S01_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS01_c1);
                this.dcS01_c2 = new DataColumn("S01_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS01_c2);
                this.dcS01_c3 = new DataColumn("S01_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS01_c3);
                this.dcS01_c4 = new DataColumn("S01_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS01_c4);
                this.dcS02_c1 = new DataColumn("S02_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS02_c1);
                this.dcS02_c2 = new DataColumn("S02_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS02_c2);
                this.dcS02_c3 = new DataColumn("S02_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS02_c3);
                this.dcS02_c4 = new DataColumn("S02_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS02_c4);
                // S03_c1 to c4 take 59 to 62.
                this.dcS03_c1 = new DataColumn("S03_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS03_c1);
                this.dcS03_c2 = new DataColumn("S03_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS03_c2);
                this.dcS03_c3 = new DataColumn("S03_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS03_c3);
                this.dcS03_c4 = new DataColumn("S03_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS03_c4);
                this.dcS04_c1 = new DataColumn("S04_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS04_c1);
                this.dcS04_c2 = new DataColumn("S04_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS04_c2);
                this.dcS04_c3 = new DataColumn("S04_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS04_c3);
                this.dcS04_c4 = new DataColumn("S04_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS04_c4);
                // S05_c1 to c4 take 67 to 70, that is from 51 + 4 × 4 onward.
                this.dcS05_c1 = new DataColumn("S05_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS05_c1);
                this.dcS05_c2 = new DataColumn("S05_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS05_c2);
                this.dcS05_c3 = new DataColumn("S05_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS05_c3);
                this.dcS05_c4 = new DataColumn("S05_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS05_c4);
                this.dcS06_c1 = new DataColumn("S06_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS06_c1);
                this.dcS06_c2 = new DataColumn("S06_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS06_c2);
                this.dcS06_c3 = new DataColumn("S06_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS06_c3);
                this.dcS06_c4 = new DataColumn("S06_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS06_c4);
                // S07_c1 to c4 take 75 to 78.
                this.dcS07_c1 = new DataColumn("S07_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS07_c1);
                this.dcS07_c2 = new DataColumn("S07_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS07_c2);
                this.dcS07_c3 = new DataColumn("S07_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS07_c3);
                this.dcS07_c4 = new DataColumn("S07_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS07_c4);
                this.dcS08_c1 = new DataColumn("S08_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS08_c1);
                this.dcS08_c2 = new DataColumn("S08_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS08_c2);
                this.dcS08_c3 = new DataColumn("S08_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS08_c3);
                this.dcS08_c4 = new DataColumn("S08_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS08_c4);
                // S09_c4 at 86 ends the run of nine four-column blocks: 36 columns from 51 to 86.
                this.dcS09_c1 = new DataColumn("S09_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS09_c1);
                this.dcS09_c2 = new DataColumn("S09_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS09_c2);
                this.dcS09_c3 = new DataColumn("S09_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS09_c3);
                this.dcS09_c4 = new DataColumn("S09_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS09_c4);
                // S101EsCorr and S101EsPrec are Int64 at 87 and 88.
                this.dcS101EsCorr = new DataColumn("S101EsCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS101EsCorr);
                this.dcS101EsPrec = new DataColumn("S101EsPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS101EsPrec);
                // The three S106Bar columns and S106c2 are created as String, unlike the Int64
                // S106c3 and S106c4 that follow. A number written into S106c2 is stored as its
                // string form.
                this.dcS106BarA = new DataColumn("S106BarA", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS106BarA);
                this.dcS106BarB = new DataColumn("S106BarB", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS106BarB);
                this.dcS106BarC = new DataColumn("S106BarC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS106BarC);
                this.dcS106c2 = new DataColumn("S106c2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS106c2);
                // S106c3 and S106c4, at 93 and 94, are Int64 again.
                this.dcS106c3 = new DataColumn("S106c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS106c3);
                this.dcS106c4 = new DataColumn("S106c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS106c4);
                // S107 at 95 is a group of one column.
                this.dcS107 = new DataColumn("S107", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS107);
                // S10_c1 to c4 take 96 to 99, after S107, because the columns are added in ordinal
                // name order rather than by group number.
                this.dcS10_c1 = new DataColumn("S10_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS10_c1);
                this.dcS10_c2 = new DataColumn("S10_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS10_c2);
                this.dcS10_c3 = new DataColumn("S10_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS10_c3);
                this.dcS10_c4 = new DataColumn("S10_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS10_c4);
                // The five S113_ columns take 100 to 104, all Int64.
                this.dcS113_EccNoAttr = new DataColumn("S113_EccNoAttr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS113_EccNoAttr);
                this.dcS113_EccPreUnico = new DataColumn("S113_EccPreUnico", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS113_EccPreUnico);
                this.dcS113_PatrNetto = new DataColumn("S113_PatrNetto", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS113_PatrNetto);
                this.dcS113_RecACEInn = new DataColumn("S113_RecACEInn", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS113_RecACEInn);
                this.dcS113_UtilePerd = new DataColumn("S113_UtilePerd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS113_UtilePerd);
                // S115c1 is the second Int16 column, at ordinal 105; its siblings S115c2 to
                // S115c11 are Int64.
                this.dcS115c1 = new DataColumn("S115c1", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS115c1);
                // S115c10 and S115c11 take 106 and 107, so S115c2 is at 108 and S115c9 at 115.
                this.dcS115c10 = new DataColumn("S115c10", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c10);
                this.dcS115c11 = new DataColumn("S115c11", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c11);
                this.dcS115c2 = new DataColumn("S115c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c2);
                this.dcS115c3 = new DataColumn("S115c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c3);
                this.dcS115c4 = new DataColumn("S115c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c4);
                this.dcS115c5 = new DataColumn("S115c5", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c5);
                this.dcS115c6 = new DataColumn("S115c6", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c6);
                this.dcS115c7 = new DataColumn("S115c7", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c7);
                this.dcS115c8 = new DataColumn("S115c8", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c8);
                this.dcS115c9 = new DataColumn("S115c9", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS115c9);
                // S11_c1 to c4 take 116 to 119.
                this.dcS11_c1 = new DataColumn("S11_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS11_c1);
                this.dcS11_c2 = new DataColumn("S11_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS11_c2);
                this.dcS11_c3 = new DataColumn("S11_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS11_c3);
                this.dcS11_c4 = new DataColumn("S11_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS11_c4);
                // S12_c1 to c4 take 120 to 123.
                this.dcS12_c1 = new DataColumn("S12_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS12_c1);
                this.dcS12_c2 = new DataColumn("S12_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS12_c2);
                this.dcS12_c3 = new DataColumn("S12_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS12_c3);
                this.dcS12_c4 = new DataColumn("S12_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS12_c4);
                // S13 adds six columns, c1 to c6, at 124 to 129.
                this.dcS13_c1 = new DataColumn("S13_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS13_c1);
                this.dcS13_c2 = new DataColumn("S13_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS13_c2);
                this.dcS13_c3 = new DataColumn("S13_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS13_c3);
                this.dcS13_c4 = new DataColumn("S13_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS13_c4);
                this.dcS13_c5 = new DataColumn("S13_c5", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS13_c5);
                this.dcS13_c6 = new DataColumn("S13_c6", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS13_c6);
                // S143Minusvalenze and the three S144 columns take 130 to 133, ahead of S14_c1 at
                // 134.
                this.dcS143Minusvalenze = new DataColumn("S143Minusvalenze", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS143Minusvalenze);
                this.dcS144Dividendi2 = new DataColumn("S144Dividendi2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS144Dividendi2);
                this.dcS144Minusvalenze1 = new DataColumn("S144Minusvalenze1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS144Minusvalenze1);
                this.dcS144Minusvalenze2 = new DataColumn("S144Minusvalenze2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS144Minusvalenze2);
                // S14_c1 at 134 starts seven four-column blocks, S14 to S20, which end at 161.
                this.dcS14_c1 = new DataColumn("S14_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS14_c1);
                this.dcS14_c2 = new DataColumn("S14_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS14_c2);
                this.dcS14_c3 = new DataColumn("S14_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS14_c3);
                this.dcS14_c4 = new DataColumn("S14_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS14_c4);
                this.dcS15_c1 = new DataColumn("S15_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS15_c1);
                this.dcS15_c2 = new DataColumn("S15_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS15_c2);
                this.dcS15_c3 = new DataColumn("S15_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS15_c3);
                this.dcS15_c4 = new DataColumn("S15_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS15_c4);
                this.dcS16_c1 = new DataColumn("S16_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS16_c1);
                this.dcS16_c2 = new DataColumn("S16_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS16_c2);
                this.dcS16_c3 = new DataColumn("S16_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS16_c3);
                this.dcS16_c4 = new DataColumn("S16_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS16_c4);
                this.dcS17_c1 = new DataColumn("S17_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS17_c1);
                this.dcS17_c2 = new DataColumn("S17_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS17_c2);
                this.dcS17_c3 = new DataColumn("S17_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS17_c3);
                this.dcS17_c4 = new DataColumn("S17_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS17_c4);
                // S18 takes 150 to 153, so S18_c2 is at 151.
                this.dcS18_c1 = new DataColumn("S18_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS18_c1);
                this.dcS18_c2 = new DataColumn("S18_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS18_c2);
                this.dcS18_c3 = new DataColumn("S18_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS18_c3);
                this.dcS18_c4 = new DataColumn("S18_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS18_c4);
                this.dcS19_c1 = new DataColumn("S19_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS19_c1);
                this.dcS19_c2 = new DataColumn("S19_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS19_c2);
                this.dcS19_c3 = new DataColumn("S19_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS19_c3);
                this.dcS19_c4 = new DataColumn("S19_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS19_c4);
                this.dcS20_c1 = new DataColumn("S20_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS20_c1);
                this.dcS20_c2 = new DataColumn("S20_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS20_c2);
                this.dcS20_c3 = new DataColumn("S20_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS20_c3);
                this.dcS20_c4 = new DataColumn("S20_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS20_c4);
                // S21 adds six columns, at 162 to 167.
                this.dcS21_c1 = new DataColumn("S21_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS21_c1);
                this.dcS21_c2 = new DataColumn("S21_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS21_c2);
                this.dcS21_c3 = new DataColumn("S21_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS21_c3);
                this.dcS21_c4 = new DataColumn("S21_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS21_c4);
                this.dcS21_c5 = new DataColumn("S21_c5", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS21_c5);
                this.dcS21_c6 = new DataColumn("S21_c6", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS21_c6);
                // S22 to S24 add four columns each, at 168 to 179.
                this.dcS22_c1 = new DataColumn("S22_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS22_c1);
                this.dcS22_c2 = new DataColumn("S22_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS22_c2);
                this.dcS22_c3 = new DataColumn("S22_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS22_c3);
                this.dcS22_c4 = new DataColumn("S22_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS22_c4);
                this.dcS23_c1 = new DataColumn("S23_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS23_c1);
                this.dcS23_c2 = new DataColumn("S23_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS23_c2);
                this.dcS23_c3 = new DataColumn("S23_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS23_c3);
                this.dcS23_c4 = new DataColumn("S23_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS23_c4);
                this.dcS24_c1 = new DataColumn("S24_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS24_c1);
                this.dcS24_c2 = new DataColumn("S24_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS24_c2);
                this.dcS24_c3 = new DataColumn("S24_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS24_c3);
                this.dcS24_c4 = new DataColumn("S24_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS24_c4);
                // The S25A to S25E columns have only c3 and c4: ten columns at 180 to 189.
                this.dcS25A_c3 = new DataColumn("S25A_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25A_c3);
                this.dcS25A_c4 = new DataColumn("S25A_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25A_c4);
                this.dcS25B_c3 = new DataColumn("S25B_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25B_c3);
                this.dcS25B_c4 = new DataColumn("S25B_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25B_c4);
                this.dcS25C_c3 = new DataColumn("S25C_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25C_c3);
                this.dcS25C_c4 = new DataColumn("S25C_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25C_c4);
                this.dcS25D_c3 = new DataColumn("S25D_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25D_c3);
                this.dcS25D_c4 = new DataColumn("S25D_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25D_c4);
                this.dcS25E_c3 = new DataColumn("S25E_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25E_c3);
                this.dcS25E_c4 = new DataColumn("S25E_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25E_c4);
                // S25_c1 to c4, at 190 to 193, come after the lettered S25 variants.
                this.dcS25_c1 = new DataColumn("S25_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25_c1);
                this.dcS25_c2 = new DataColumn("S25_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25_c2);
                this.dcS25_c3 = new DataColumn("S25_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25_c3);
                this.dcS25_c4 = new DataColumn("S25_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS25_c4);
                // S26 and S27 add two columns each, at 194 to 197.
                this.dcS26_c1 = new DataColumn("S26_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS26_c1);
                this.dcS26_c2 = new DataColumn("S26_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS26_c2);
                this.dcS27_c1 = new DataColumn("S27_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS27_c1);
                this.dcS27_c2 = new DataColumn("S27_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS27_c2);
                // S280Variazione is a String column at 198, between the Int64 columns S27_c2 and
                // S28_c1.
                this.dcS280Variazione = new DataColumn("S280Variazione", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS280Variazione);
                this.dcS28_c1 = new DataColumn("S28_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS28_c1);
                // S290PerPres is an Int64 column at 200, between S28_c1 at 199 and S29_c1 at 201.
                this.dcS290PerPres = new DataColumn("S290PerPres", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS290PerPres);
                this.dcS29_c1 = new DataColumn("S29_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS29_c1);
                this.dcS29_c2 = new DataColumn("S29_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS29_c2);
                // S30 to S32 add two columns each, at 203 to 208.
                this.dcS30_c1 = new DataColumn("S30_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS30_c1);
                this.dcS30_c2 = new DataColumn("S30_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS30_c2);
                this.dcS31_c1 = new DataColumn("S31_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS31_c1);
                this.dcS31_c2 = new DataColumn("S31_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS31_c2);
                this.dcS32_c1 = new DataColumn("S32_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS32_c1);
                this.dcS32_c2 = new DataColumn("S32_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS32_c2);
                // S33_c1 at 209 and S34_c2 at 210 are single columns.
                this.dcS33_c1 = new DataColumn("S33_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS33_c1);
                this.dcS34_c2 = new DataColumn("S34_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS34_c2);
                // S35_c1 at 211 starts eight two-column blocks, S35 to S42, which end at 226.
                this.dcS35_c1 = new DataColumn("S35_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS35_c1);
                this.dcS35_c2 = new DataColumn("S35_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS35_c2);
                this.dcS36_c1 = new DataColumn("S36_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS36_c1);
                this.dcS36_c2 = new DataColumn("S36_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS36_c2);
                this.dcS37_c1 = new DataColumn("S37_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS37_c1);
                this.dcS37_c2 = new DataColumn("S37_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS37_c2);
                this.dcS38_c1 = new DataColumn("S38_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS38_c1);
                this.dcS38_c2 = new DataColumn("S38_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS38_c2);
                this.dcS39_c1 = new DataColumn("S39_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS39_c1);
                this.dcS39_c2 = new DataColumn("S39_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS39_c2);
                // S40_c1 and S40_c2 take 221 and 222.
                this.dcS40_c1 = new DataColumn("S40_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS40_c1);
                this.dcS40_c2 = new DataColumn("S40_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS40_c2);
                this.dcS41_c1 = new DataColumn("S41_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS41_c1);
                this.dcS41_c2 = new DataColumn("S41_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS41_c2);
                this.dcS42_c1 = new DataColumn("S42_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS42_c1);
                this.dcS42_c2 = new DataColumn("S42_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS42_c2);
                // S43A to S43F add two columns each, at 227 to 238.
                this.dcS43A_c1 = new DataColumn("S43A_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43A_c1);
                this.dcS43A_c2 = new DataColumn("S43A_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43A_c2);
                this.dcS43B_c1 = new DataColumn("S43B_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43B_c1);
                this.dcS43B_c2 = new DataColumn("S43B_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43B_c2);
                this.dcS43C_c1 = new DataColumn("S43C_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43C_c1);
                this.dcS43C_c2 = new DataColumn("S43C_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43C_c2);
                this.dcS43D_c1 = new DataColumn("S43D_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43D_c1);
                this.dcS43D_c2 = new DataColumn("S43D_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43D_c2);
                this.dcS43E_c1 = new DataColumn("S43E_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43E_c1);
                this.dcS43E_c2 = new DataColumn("S43E_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43E_c2);
                this.dcS43F_c1 = new DataColumn("S43F_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43F_c1);
                this.dcS43F_c2 = new DataColumn("S43F_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43F_c2);
                // S43_c1 and S43_c2 take 239 and 240.
                this.dcS43_c1 = new DataColumn("S43_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43_c1);
                this.dcS43_c2 = new DataColumn("S43_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS43_c2);
                // S51, S52_c2 and S53 take 241 to 245.
                this.dcS51_c1 = new DataColumn("S51_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS51_c1);
                this.dcS51_c2 = new DataColumn("S51_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS51_c2);
                this.dcS52_c2 = new DataColumn("S52_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS52_c2);
                this.dcS53_c1 = new DataColumn("S53_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS53_c1);
                this.dcS53_c2 = new DataColumn("S53_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS53_c2);
                // S74CodEst1 to 3 are String columns at 246 to 248.
                this.dcS74CodEst1 = new DataColumn("S74CodEst1", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS74CodEst1);
                this.dcS74CodEst2 = new DataColumn("S74CodEst2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS74CodEst2);
                this.dcS74CodEst3 = new DataColumn("S74CodEst3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS74CodEst3);
                // S77Impc2 and S77Impc4 are Int64 at 249 and 250.
                this.dcS77Impc2 = new DataColumn("S77Impc2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS77Impc2);
                this.dcS77Impc4 = new DataColumn("S77Impc4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS77Impc4);
                // S77Numc1 and S77Numc3 are Int16 at 251 and 252.
                this.dcS77Numc1 = new DataColumn("S77Numc1", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS77Numc1);
                this.dcS77Numc3 = new DataColumn("S77Numc3", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS77Numc3);
                // S78 mirrors S77: Int64 Imp columns at 253 and 254, then Int16 Num columns at 255
                // and 256.
                this.dcS78Impc2 = new DataColumn("S78Impc2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS78Impc2);
                this.dcS78Impc4 = new DataColumn("S78Impc4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS78Impc4);
                this.dcS78Numc1 = new DataColumn("S78Numc1", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS78Numc1);
                this.dcS78Numc3 = new DataColumn("S78Numc3", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS78Numc3);
                // S79c1 to c3 are Int64 at 257 to 259.
                this.dcS79c1 = new DataColumn("S79c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS79c1);
                this.dcS79c2 = new DataColumn("S79c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS79c2);
                this.dcS79c3 = new DataColumn("S79c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS79c3);
                // Sys_NumArc is a String column at 260.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the single Int32 column, at 261.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // UtiPerdSIIQ_c1 to c4 take 262 to 265.
                this.dcUtiPerdSIIQ_c1 = new DataColumn("UtiPerdSIIQ_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerdSIIQ_c1);
                this.dcUtiPerdSIIQ_c2 = new DataColumn("UtiPerdSIIQ_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerdSIIQ_c2);
                this.dcUtiPerdSIIQ_c3 = new DataColumn("UtiPerdSIIQ_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerdSIIQ_c3);
                this.dcUtiPerdSIIQ_c4 = new DataColumn("UtiPerdSIIQ_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerdSIIQ_c4);
                // UtiPerd_c1 to c4 take 266 to 269.
                this.dcUtiPerd_c1 = new DataColumn("UtiPerd_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerd_c1);
                this.dcUtiPerd_c2 = new DataColumn("UtiPerd_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerd_c2);
                this.dcUtiPerd_c3 = new DataColumn("UtiPerd_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerd_c3);
                // UtiPerd_c4 is the last column added, at ordinal 269, giving 270 columns in
                // total.
                this.dcUtiPerd_c4 = new DataColumn("UtiPerd_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPerd_c4);
            }

            /// <summary>
            /// Re-reads every column field by name from Columns; this is used after Clone. Each
            /// literal here repeats the one in InitClass. A name that is not found leaves its field
            /// null, and the matching row property then throws ArgumentNullException when it
            /// indexes the row with that null column.
            /// </summary>
            internal void InitVars()
            {
                // ChiaveCustom and ChiavePadre are looked up first. Lookup by name does not depend
                // on order, so only the spelling has to match InitClass.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                // The nine CapSoc fields are rebound to the copy's columns at ordinals 2 to 10.
                // Renaming any CapSoc column in InitClass without renaming it here would null the
                // field only in clones.
                this.dcCapSoc_c1 = base.Columns["CapSoc_c1"];
                this.dcCapSoc_c10 = base.Columns["CapSoc_c10"];
                this.dcCapSoc_c11 = base.Columns["CapSoc_c11"];
                this.dcCapSoc_c2 = base.Columns["CapSoc_c2"];
                this.dcCapSoc_c3 = base.Columns["CapSoc_c3"];
                this.dcCapSoc_c5 = base.Columns["CapSoc_c5"];
                this.dcCapSoc_c6 = base.Columns["CapSoc_c6"];
                this.dcCapSoc_c7 = base.Columns["CapSoc_c7"];
                this.dcCapSoc_c9 = base.Columns["CapSoc_c9"];
                // The DedAce lookups rebind ordinals 11 to 17. A cloned data set relies on these
                // names to read DedAceSpettante and its neighbours.
                this.dcDedAceAttribuito = base.Columns["DedAceAttribuito"];
                this.dcDedAceCeduto = base.Columns["DedAceCeduto"];
                this.dcDedAceRicevuto = base.Columns["DedAceRicevuto"];
                this.dcDedAceRimborso = base.Columns["DedAceRimborso"];
                this.dcDedAceRiversato = base.Columns["DedAceRiversato"];
                this.dcDedAceSpettante = base.Columns["DedAceSpettante"];
                this.dcDedAceTraspCons = base.Columns["DedAceTraspCons"];
                // ForzaQuadro and the two IAS_ lookups rebind String columns.
                this.dcForzaQuadro = base.Columns["ForzaQuadro"];
                this.dcIAS_PerDestinazione = base.Columns["IAS_PerDestinazione"];
                this.dcIAS_PerNatura = base.Columns["IAS_PerNatura"];
                // Provenienza rebinds the first Int16 column, and QuadroChiuso the String column
                // at 22.
                this.dcProvenienza = base.Columns["Provenienza"];
                this.dcQuadroChiuso = base.Columns["QuadroChiuso"];
                // The Ris lookups rebind 28 columns, from RisCap_c1 to RisUti_c3, ordinals 23 to
                // 50.
                this.dcRisCap_c1 = base.Columns["RisCap_c1"];
                this.dcRisCap_c2 = base.Columns["RisCap_c2"];
                this.dcRisCap_c3 = base.Columns["RisCap_c3"];
                this.dcRisEx170_c1 = base.Columns["RisEx170_c1"];
                this.dcRisEx170_c3 = base.Columns["RisEx170_c3"];
                this.dcRisLoc_c1 = base.Columns["RisLoc_c1"];
                this.dcRisLoc_c2 = base.Columns["RisLoc_c2"];
                this.dcRisLoc_c3 = base.Columns["RisLoc_c3"];
                this.dcRisSosp_c1 = base.Columns["RisSosp_c1"];
                this.dcRisSosp_c2 = base.Columns["RisSosp_c2"];
                this.dcRisSosp_c3 = base.Columns["RisSosp_c3"];
                // The three year groups rebind six columns; each group has c1 and c3.
                this.dcRisUti2007_c1 = base.Columns["RisUti2007_c1"];
                this.dcRisUti2007_c3 = base.Columns["RisUti2007_c3"];
                this.dcRisUti2016_c1 = base.Columns["RisUti2016_c1"];
                this.dcRisUti2016_c3 = base.Columns["RisUti2016_c3"];
                this.dcRisUti2017_c1 = base.Columns["RisUti2017_c1"];
                this.dcRisUti2017_c3 = base.Columns["RisUti2017_c3"];
                this.dcRisUtiAnteSIIQ_c1 = base.Columns["RisUtiAnteSIIQ_c1"];
                this.dcRisUtiAnteSIIQ_c3 = base.Columns["RisUtiAnteSIIQ_c3"];
                this.dcRisUtiSIIQ_c1 = base.Columns["RisUtiSIIQ_c1"];
                this.dcRisUtiSIIQ_c2 = base.Columns["RisUtiSIIQ_c2"];
                this.dcRisUtiSIIQ_c3 = base.Columns["RisUtiSIIQ_c3"];
                // RisUtiTrasp and RisUti_ rebind ordinals 45 to 50.
                this.dcRisUtiTrasp_c1 = base.Columns["RisUtiTrasp_c1"];
                this.dcRisUtiTrasp_c2 = base.Columns["RisUtiTrasp_c2"];
                this.dcRisUtiTrasp_c3 = base.Columns["RisUtiTrasp_c3"];
                this.dcRisUti_c1 = base.Columns["RisUti_c1"];
                this.dcRisUti_c2 = base.Columns["RisUti_c2"];
                this.dcRisUti_c3 = base.Columns["RisUti_c3"];
                // The S01 to S09 lookups rebind 36 columns, ordinals 51 to 86.
                this.dcS01_c1 = base.Columns["S01_c1"];
                this.dcS01_c2 = base.Columns["S01_c2"];
                this.dcS01_c3 = base.Columns["S01_c3"];
                this.dcS01_c4 = base.Columns["S01_c4"];
                this.dcS02_c1 = base.Columns["S02_c1"];
                this.dcS02_c2 = base.Columns["S02_c2"];
                this.dcS02_c3 = base.Columns["S02_c3"];
                this.dcS02_c4 = base.Columns["S02_c4"];
                this.dcS03_c1 = base.Columns["S03_c1"];
                this.dcS03_c2 = base.Columns["S03_c2"];
                this.dcS03_c3 = base.Columns["S03_c3"];
                this.dcS03_c4 = base.Columns["S03_c4"];
                this.dcS04_c1 = base.Columns["S04_c1"];
                this.dcS04_c2 = base.Columns["S04_c2"];
                this.dcS04_c3 = base.Columns["S04_c3"];
                this.dcS04_c4 = base.Columns["S04_c4"];
                // After a clone, cln._760_039.S05_c3Column is the copy's column at ordinal 69.
                this.dcS05_c1 = base.Columns["S05_c1"];
                this.dcS05_c2 = base.Columns["S05_c2"];
                this.dcS05_c3 = base.Columns["S05_c3"];
                this.dcS05_c4 = base.Columns["S05_c4"];
                this.dcS06_c1 = base.Columns["S06_c1"];
                this.dcS06_c2 = base.Columns["S06_c2"];
                this.dcS06_c3 = base.Columns["S06_c3"];
                this.dcS06_c4 = base.Columns["S06_c4"];
                this.dcS07_c1 = base.Columns["S07_c1"];
                this.dcS07_c2 = base.Columns["S07_c2"];
                this.dcS07_c3 = base.Columns["S07_c3"];
                this.dcS07_c4 = base.Columns["S07_c4"];
                this.dcS08_c1 = base.Columns["S08_c1"];
                this.dcS08_c2 = base.Columns["S08_c2"];
                this.dcS08_c3 = base.Columns["S08_c3"];
                this.dcS08_c4 = base.Columns["S08_c4"];
                this.dcS09_c1 = base.Columns["S09_c1"];
                this.dcS09_c2 = base.Columns["S09_c2"];
                this.dcS09_c3 = base.Columns["S09_c3"];
                this.dcS09_c4 = base.Columns["S09_c4"];
                // The S101 pair rebinds ordinals 87 and 88.
                this.dcS101EsCorr = base.Columns["S101EsCorr"];
                this.dcS101EsPrec = base.Columns["S101EsPrec"];
                // The S106 lookups cover four String columns and two Int64 columns. The field type
                // DataColumn hides that difference, which shows only in each column's DataType.
                this.dcS106BarA = base.Columns["S106BarA"];
                this.dcS106BarB = base.Columns["S106BarB"];
                this.dcS106BarC = base.Columns["S106BarC"];
                this.dcS106c2 = base.Columns["S106c2"];
                this.dcS106c3 = base.Columns["S106c3"];
                this.dcS106c4 = base.Columns["S106c4"];
                // S107 rebinds the single column at 95, and the S10_ lookups that follow rebind 96
                // to 99.
                this.dcS107 = base.Columns["S107"];
                this.dcS10_c1 = base.Columns["S10_c1"];
                this.dcS10_c2 = base.Columns["S10_c2"];
                this.dcS10_c3 = base.Columns["S10_c3"];
                this.dcS10_c4 = base.Columns["S10_c4"];
                // The S113_ lookups rebind ordinals 100 to 104.
                this.dcS113_EccNoAttr = base.Columns["S113_EccNoAttr"];
                this.dcS113_EccPreUnico = base.Columns["S113_EccPreUnico"];
                this.dcS113_PatrNetto = base.Columns["S113_PatrNetto"];
                this.dcS113_RecACEInn = base.Columns["S113_RecACEInn"];
                this.dcS113_UtilePerd = base.Columns["S113_UtilePerd"];
                // S115c1 rebinds the Int16 column at 105, and the ten lookups after it rebind the
                // Int64 columns at 106 to 115.
                this.dcS115c1 = base.Columns["S115c1"];
                this.dcS115c10 = base.Columns["S115c10"];
                this.dcS115c11 = base.Columns["S115c11"];
                this.dcS115c2 = base.Columns["S115c2"];
                this.dcS115c3 = base.Columns["S115c3"];
                this.dcS115c4 = base.Columns["S115c4"];
                this.dcS115c5 = base.Columns["S115c5"];
                this.dcS115c6 = base.Columns["S115c6"];
                this.dcS115c7 = base.Columns["S115c7"];
                this.dcS115c8 = base.Columns["S115c8"];
                this.dcS115c9 = base.Columns["S115c9"];
                // The S11 and S12 lookups rebind 116 to 123.
                this.dcS11_c1 = base.Columns["S11_c1"];
                this.dcS11_c2 = base.Columns["S11_c2"];
                this.dcS11_c3 = base.Columns["S11_c3"];
                this.dcS11_c4 = base.Columns["S11_c4"];
                this.dcS12_c1 = base.Columns["S12_c1"];
                this.dcS12_c2 = base.Columns["S12_c2"];
                this.dcS12_c3 = base.Columns["S12_c3"];
                this.dcS12_c4 = base.Columns["S12_c4"];
                // S13 needs six lookups, for c1 to c6 at 124 to 129.
                this.dcS13_c1 = base.Columns["S13_c1"];
                this.dcS13_c2 = base.Columns["S13_c2"];
                this.dcS13_c3 = base.Columns["S13_c3"];
                this.dcS13_c4 = base.Columns["S13_c4"];
                this.dcS13_c5 = base.Columns["S13_c5"];
                this.dcS13_c6 = base.Columns["S13_c6"];
                // The S143 and S144 lookups rebind 130 to 133.
                this.dcS143Minusvalenze = base.Columns["S143Minusvalenze"];
                this.dcS144Dividendi2 = base.Columns["S144Dividendi2"];
                this.dcS144Minusvalenze1 = base.Columns["S144Minusvalenze1"];
                this.dcS144Minusvalenze2 = base.Columns["S144Minusvalenze2"];
                // The S14 to S20 lookups rebind 28 columns, 134 to 161.
                this.dcS14_c1 = base.Columns["S14_c1"];
                this.dcS14_c2 = base.Columns["S14_c2"];
                this.dcS14_c3 = base.Columns["S14_c3"];
                this.dcS14_c4 = base.Columns["S14_c4"];
                this.dcS15_c1 = base.Columns["S15_c1"];
                this.dcS15_c2 = base.Columns["S15_c2"];
                this.dcS15_c3 = base.Columns["S15_c3"];
                this.dcS15_c4 = base.Columns["S15_c4"];
                this.dcS16_c1 = base.Columns["S16_c1"];
                this.dcS16_c2 = base.Columns["S16_c2"];
                this.dcS16_c3 = base.Columns["S16_c3"];
                this.dcS16_c4 = base.Columns["S16_c4"];
                this.dcS17_c1 = base.Columns["S17_c1"];
                this.dcS17_c2 = base.Columns["S17_c2"];
                this.dcS17_c3 = base.Columns["S17_c3"];
                this.dcS17_c4 = base.Columns["S17_c4"];
                this.dcS18_c1 = base.Columns["S18_c1"];
                this.dcS18_c2 = base.Columns["S18_c2"];
                this.dcS18_c3 = base.Columns["S18_c3"];
                this.dcS18_c4 = base.Columns["S18_c4"];
                this.dcS19_c1 = base.Columns["S19_c1"];
                this.dcS19_c2 = base.Columns["S19_c2"];
                this.dcS19_c3 = base.Columns["S19_c3"];
                this.dcS19_c4 = base.Columns["S19_c4"];
                this.dcS20_c1 = base.Columns["S20_c1"];
                this.dcS20_c2 = base.Columns["S20_c2"];
                this.dcS20_c3 = base.Columns["S20_c3"];
                this.dcS20_c4 = base.Columns["S20_c4"];
                // S21 needs six lookups, for 162 to 167.
                this.dcS21_c1 = base.Columns["S21_c1"];
                this.dcS21_c2 = base.Columns["S21_c2"];
                this.dcS21_c3 = base.Columns["S21_c3"];
                this.dcS21_c4 = base.Columns["S21_c4"];
                this.dcS21_c5 = base.Columns["S21_c5"];
                this.dcS21_c6 = base.Columns["S21_c6"];
                this.dcS22_c1 = base.Columns["S22_c1"];
                this.dcS22_c2 = base.Columns["S22_c2"];
                this.dcS22_c3 = base.Columns["S22_c3"];
                this.dcS22_c4 = base.Columns["S22_c4"];
                this.dcS23_c1 = base.Columns["S23_c1"];
                this.dcS23_c2 = base.Columns["S23_c2"];
                this.dcS23_c3 = base.Columns["S23_c3"];
                this.dcS23_c4 = base.Columns["S23_c4"];
                this.dcS24_c1 = base.Columns["S24_c1"];
                this.dcS24_c2 = base.Columns["S24_c2"];
                this.dcS24_c3 = base.Columns["S24_c3"];
                this.dcS24_c4 = base.Columns["S24_c4"];
                // The lettered S25 lookups rebind ten columns, 180 to 189, each group having only
                // c3 and c4.
                this.dcS25A_c3 = base.Columns["S25A_c3"];
                this.dcS25A_c4 = base.Columns["S25A_c4"];
                this.dcS25B_c3 = base.Columns["S25B_c3"];
                this.dcS25B_c4 = base.Columns["S25B_c4"];
                this.dcS25C_c3 = base.Columns["S25C_c3"];
                this.dcS25C_c4 = base.Columns["S25C_c4"];
                this.dcS25D_c3 = base.Columns["S25D_c3"];
                this.dcS25D_c4 = base.Columns["S25D_c4"];
                this.dcS25E_c3 = base.Columns["S25E_c3"];
                this.dcS25E_c4 = base.Columns["S25E_c4"];
                // The S25_ lookups rebind 190 to 193.
                this.dcS25_c1 = base.Columns["S25_c1"];
                this.dcS25_c2 = base.Columns["S25_c2"];
                this.dcS25_c3 = base.Columns["S25_c3"];
                this.dcS25_c4 = base.Columns["S25_c4"];
                this.dcS26_c1 = base.Columns["S26_c1"];
                this.dcS26_c2 = base.Columns["S26_c2"];
                this.dcS27_c1 = base.Columns["S27_c1"];
                this.dcS27_c2 = base.Columns["S27_c2"];
                // S280Variazione rebinds a String column between Int64 neighbours.
                this.dcS280Variazione = base.Columns["S280Variazione"];
                this.dcS28_c1 = base.Columns["S28_c1"];
                // S290PerPres rebinds ordinal 200.
                this.dcS290PerPres = base.Columns["S290PerPres"];
                this.dcS29_c1 = base.Columns["S29_c1"];
                this.dcS29_c2 = base.Columns["S29_c2"];
                this.dcS30_c1 = base.Columns["S30_c1"];
                this.dcS30_c2 = base.Columns["S30_c2"];
                this.dcS31_c1 = base.Columns["S31_c1"];
                this.dcS31_c2 = base.Columns["S31_c2"];
                this.dcS32_c1 = base.Columns["S32_c1"];
                this.dcS32_c2 = base.Columns["S32_c2"];
                // S33_c1 and S34_c2 are single lookups, for 209 and 210.
                this.dcS33_c1 = base.Columns["S33_c1"];
                this.dcS34_c2 = base.Columns["S34_c2"];
                this.dcS35_c1 = base.Columns["S35_c1"];
                this.dcS35_c2 = base.Columns["S35_c2"];
                this.dcS36_c1 = base.Columns["S36_c1"];
                this.dcS36_c2 = base.Columns["S36_c2"];
                this.dcS37_c1 = base.Columns["S37_c1"];
                this.dcS37_c2 = base.Columns["S37_c2"];
                this.dcS38_c1 = base.Columns["S38_c1"];
                this.dcS38_c2 = base.Columns["S38_c2"];
                this.dcS39_c1 = base.Columns["S39_c1"];
                this.dcS39_c2 = base.Columns["S39_c2"];
                this.dcS40_c1 = base.Columns["S40_c1"];
                this.dcS40_c2 = base.Columns["S40_c2"];
                this.dcS41_c1 = base.Columns["S41_c1"];
                this.dcS41_c2 = base.Columns["S41_c2"];
                this.dcS42_c1 = base.Columns["S42_c1"];
                this.dcS42_c2 = base.Columns["S42_c2"];
                // The S43 lookups rebind 14 columns, 227 to 240.
                this.dcS43A_c1 = base.Columns["S43A_c1"];
                this.dcS43A_c2 = base.Columns["S43A_c2"];
                this.dcS43B_c1 = base.Columns["S43B_c1"];
                this.dcS43B_c2 = base.Columns["S43B_c2"];
                this.dcS43C_c1 = base.Columns["S43C_c1"];
                this.dcS43C_c2 = base.Columns["S43C_c2"];
                this.dcS43D_c1 = base.Columns["S43D_c1"];
                this.dcS43D_c2 = base.Columns["S43D_c2"];
                this.dcS43E_c1 = base.Columns["S43E_c1"];
                this.dcS43E_c2 = base.Columns["S43E_c2"];
                this.dcS43F_c1 = base.Columns["S43F_c1"];
                this.dcS43F_c2 = base.Columns["S43F_c2"];
                this.dcS43_c1 = base.Columns["S43_c1"];
                this.dcS43_c2 = base.Columns["S43_c2"];
                // The S51 to S53 lookups rebind 241 to 245.
                this.dcS51_c1 = base.Columns["S51_c1"];
                this.dcS51_c2 = base.Columns["S51_c2"];
                this.dcS52_c2 = base.Columns["S52_c2"];
                this.dcS53_c1 = base.Columns["S53_c1"];
                this.dcS53_c2 = base.Columns["S53_c2"];
                // The S74CodEst lookups rebind three String columns.
                this.dcS74CodEst1 = base.Columns["S74CodEst1"];
                this.dcS74CodEst2 = base.Columns["S74CodEst2"];
                this.dcS74CodEst3 = base.Columns["S74CodEst3"];
                // The S77 and S78 lookups mix Int64 Imp columns and Int16 Num columns, ordinals
                // 249 to 256.
                this.dcS77Impc2 = base.Columns["S77Impc2"];
                this.dcS77Impc4 = base.Columns["S77Impc4"];
                this.dcS77Numc1 = base.Columns["S77Numc1"];
                this.dcS77Numc3 = base.Columns["S77Numc3"];
                this.dcS78Impc2 = base.Columns["S78Impc2"];
                this.dcS78Impc4 = base.Columns["S78Impc4"];
                this.dcS78Numc1 = base.Columns["S78Numc1"];
                this.dcS78Numc3 = base.Columns["S78Numc3"];
                // The S79 lookups rebind 257 to 259.
                this.dcS79c1 = base.Columns["S79c1"];
                this.dcS79c2 = base.Columns["S79c2"];
                this.dcS79c3 = base.Columns["S79c3"];
                // Sys_NumArc and Sys_NumDic rebind ordinals 260 and 261.
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                // The UtiPerdSIIQ lookups rebind 262 to 265.
                this.dcUtiPerdSIIQ_c1 = base.Columns["UtiPerdSIIQ_c1"];
                this.dcUtiPerdSIIQ_c2 = base.Columns["UtiPerdSIIQ_c2"];
                this.dcUtiPerdSIIQ_c3 = base.Columns["UtiPerdSIIQ_c3"];
                this.dcUtiPerdSIIQ_c4 = base.Columns["UtiPerdSIIQ_c4"];
                this.dcUtiPerd_c1 = base.Columns["UtiPerd_c1"];
                this.dcUtiPerd_c2 = base.Columns["UtiPerd_c2"];
                this.dcUtiPerd_c3 = base.Columns["UtiPerd_c3"];
                // This is the last lookup. After it all 270 fields point into the current Columns
                // collection, provided each name was found.
                this.dcUtiPerd_c4 = base.Columns["UtiPerd_c4"];
            }

            /// <summary>
            /// Each Column property returns its cached field, so it is null only if InitVars could
            /// not find the name. The row properties call these properties on every access instead
            /// of keeping their own copies, so rebinding after a clone reaches them at once.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            /// <summary>
            /// CapSoc_c1Column.Ordinal is 2 and CapSoc_c10Column.Ordinal is 3, which follows from
            /// the order of the Add calls, not from the suffix.
            /// </summary>
            public DataColumn CapSoc_c1Column
            {
                get { return this.dcCapSoc_c1; }
            }

            public DataColumn CapSoc_c10Column
            {
                get { return this.dcCapSoc_c10; }
            }

            public DataColumn CapSoc_c11Column
            {
                get { return this.dcCapSoc_c11; }
            }

            public DataColumn CapSoc_c2Column
            {
                get { return this.dcCapSoc_c2; }
            }

            public DataColumn CapSoc_c3Column
            {
                get { return this.dcCapSoc_c3; }
            }

            public DataColumn CapSoc_c5Column
            {
                get { return this.dcCapSoc_c5; }
            }

            public DataColumn CapSoc_c6Column
            {
                get { return this.dcCapSoc_c6; }
            }

            public DataColumn CapSoc_c7Column
            {
                get { return this.dcCapSoc_c7; }
            }

            public DataColumn CapSoc_c9Column
            {
                get { return this.dcCapSoc_c9; }
            }

            /// <summary>
            /// DedAceAttribuitoColumn.DataType is typeof(long). Code that builds rows by position
            /// can check it against the Int64 columns at ordinals 11 to 17.
            /// </summary>
            public DataColumn DedAceAttribuitoColumn
            {
                get { return this.dcDedAceAttribuito; }
            }

            public DataColumn DedAceCedutoColumn
            {
                get { return this.dcDedAceCeduto; }
            }

            public DataColumn DedAceRicevutoColumn
            {
                get { return this.dcDedAceRicevuto; }
            }

            public DataColumn DedAceRimborsoColumn
            {
                get { return this.dcDedAceRimborso; }
            }

            public DataColumn DedAceRiversatoColumn
            {
                get { return this.dcDedAceRiversato; }
            }

            public DataColumn DedAceSpettanteColumn
            {
                get { return this.dcDedAceSpettante; }
            }

            public DataColumn DedAceTraspConsColumn
            {
                get { return this.dcDedAceTraspCons; }
            }

            /// <summary>
            /// ForzaQuadroColumn is the first String column after the two at ordinals 0 and 1.
            /// </summary>
            public DataColumn ForzaQuadroColumn
            {
                get { return this.dcForzaQuadro; }
            }

            public DataColumn IAS_PerDestinazioneColumn
            {
                get { return this.dcIAS_PerDestinazione; }
            }

            public DataColumn IAS_PerNaturaColumn
            {
                get { return this.dcIAS_PerNatura; }
            }

            /// <summary>
            /// ProvenienzaColumn.DataType is typeof(short), which matches the short row property.
            /// </summary>
            public DataColumn ProvenienzaColumn
            {
                get { return this.dcProvenienza; }
            }

            public DataColumn QuadroChiusoColumn
            {
                get { return this.dcQuadroChiuso; }
            }

            /// <summary>
            /// The Ris Column properties each return an Int64 column, from RisCap_c1Column at 23 to
            /// RisUti_c3Column at 50.
            /// </summary>
            public DataColumn RisCap_c1Column
            {
                get { return this.dcRisCap_c1; }
            }

            public DataColumn RisCap_c2Column
            {
                get { return this.dcRisCap_c2; }
            }

            public DataColumn RisCap_c3Column
            {
                get { return this.dcRisCap_c3; }
            }

            public DataColumn RisEx170_c1Column
            {
                get { return this.dcRisEx170_c1; }
            }

            public DataColumn RisEx170_c3Column
            {
                get { return this.dcRisEx170_c3; }
            }

            public DataColumn RisLoc_c1Column
            {
                get { return this.dcRisLoc_c1; }
            }

            public DataColumn RisLoc_c2Column
            {
                get { return this.dcRisLoc_c2; }
            }

            public DataColumn RisLoc_c3Column
            {
                get { return this.dcRisLoc_c3; }
            }

            public DataColumn RisSosp_c1Column
            {
                get { return this.dcRisSosp_c1; }
            }

            public DataColumn RisSosp_c2Column
            {
                get { return this.dcRisSosp_c2; }
            }

            public DataColumn RisSosp_c3Column
            {
                get { return this.dcRisSosp_c3; }
            }

            /// <summary>
            /// The year groups expose only c1 and c3 columns, consistent with their two fields.
            /// </summary>
            public DataColumn RisUti2007_c1Column
            {
                get { return this.dcRisUti2007_c1; }
            }

            public DataColumn RisUti2007_c3Column
            {
                get { return this.dcRisUti2007_c3; }
            }

            public DataColumn RisUti2016_c1Column
            {
                get { return this.dcRisUti2016_c1; }
            }

            public DataColumn RisUti2016_c3Column
            {
                get { return this.dcRisUti2016_c3; }
            }

            public DataColumn RisUti2017_c1Column
            {
                get { return this.dcRisUti2017_c1; }
            }

            public DataColumn RisUti2017_c3Column
            {
                get { return this.dcRisUti2017_c3; }
            }

            public DataColumn RisUtiAnteSIIQ_c1Column
            {
                get { return this.dcRisUtiAnteSIIQ_c1; }
            }

            public DataColumn RisUtiAnteSIIQ_c3Column
            {
                get { return this.dcRisUtiAnteSIIQ_c3; }
            }

            public DataColumn RisUtiSIIQ_c1Column
            {
                get { return this.dcRisUtiSIIQ_c1; }
            }

            public DataColumn RisUtiSIIQ_c2Column
            {
                get { return this.dcRisUtiSIIQ_c2; }
            }

            public DataColumn RisUtiSIIQ_c3Column
            {
                get { return this.dcRisUtiSIIQ_c3; }
            }

            public DataColumn RisUtiTrasp_c1Column
            {
                get { return this.dcRisUtiTrasp_c1; }
            }

            public DataColumn RisUtiTrasp_c2Column
            {
                get { return this.dcRisUtiTrasp_c2; }
            }

            public DataColumn RisUtiTrasp_c3Column
            {
                get { return this.dcRisUtiTrasp_c3; }
            }

            /// <summary>
            /// RisUti_c1Column is at 48, after RisUtiTrasp_c3Column at 47.
            /// </summary>
            public DataColumn RisUti_c1Column
            {
                get { return this.dcRisUti_c1; }
            }

            public DataColumn RisUti_c2Column
            {
                get { return this.dcRisUti_c2; }
            }

            public DataColumn RisUti_c3Column
            {
                get { return this.dcRisUti_c3; }
            }

            /// <summary>
            /// S01_c1Column.Ordinal is 51, the base from which every S01 to S09 ordinal is counted.
            /// </summary>
            public DataColumn S01_c1Column
            {
                get { return this.dcS01_c1; }
            }

            public DataColumn S01_c2Column
            {
                get { return this.dcS01_c2; }
            }

            public DataColumn S01_c3Column
            {
                get { return this.dcS01_c3; }
            }

            public DataColumn S01_c4Column
            {
                get { return this.dcS01_c4; }
            }

            public DataColumn S02_c1Column
            {
                get { return this.dcS02_c1; }
            }

            public DataColumn S02_c2Column
            {
                get { return this.dcS02_c2; }
            }

            public DataColumn S02_c3Column
            {
                get { return this.dcS02_c3; }
            }

            public DataColumn S02_c4Column
            {
                get { return this.dcS02_c4; }
            }

            public DataColumn S03_c1Column
            {
                get { return this.dcS03_c1; }
            }

            public DataColumn S03_c2Column
            {
                get { return this.dcS03_c2; }
            }

            public DataColumn S03_c3Column
            {
                get { return this.dcS03_c3; }
            }

            public DataColumn S03_c4Column
            {
                get { return this.dcS03_c4; }
            }

            public DataColumn S04_c1Column
            {
                get { return this.dcS04_c1; }
            }

            public DataColumn S04_c2Column
            {
                get { return this.dcS04_c2; }
            }

            public DataColumn S04_c3Column
            {
                get { return this.dcS04_c3; }
            }

            public DataColumn S04_c4Column
            {
                get { return this.dcS04_c4; }
            }

            public DataColumn S05_c1Column
            {
                get { return this.dcS05_c1; }
            }

            public DataColumn S05_c2Column
            {
                get { return this.dcS05_c2; }
            }

            public DataColumn S05_c3Column
            {
                get { return this.dcS05_c3; }
            }

            public DataColumn S05_c4Column
            {
                get { return this.dcS05_c4; }
            }

            public DataColumn S06_c1Column
            {
                get { return this.dcS06_c1; }
            }

            public DataColumn S06_c2Column
            {
                get { return this.dcS06_c2; }
            }

            public DataColumn S06_c3Column
            {
                get { return this.dcS06_c3; }
            }

            public DataColumn S06_c4Column
            {
                get { return this.dcS06_c4; }
            }

            public DataColumn S07_c1Column
            {
                get { return this.dcS07_c1; }
            }

            public DataColumn S07_c2Column
            {
                get { return this.dcS07_c2; }
            }

            public DataColumn S07_c3Column
            {
                get { return this.dcS07_c3; }
            }

            public DataColumn S07_c4Column
            {
                get { return this.dcS07_c4; }
            }

            public DataColumn S08_c1Column
            {
                get { return this.dcS08_c1; }
            }

            public DataColumn S08_c2Column
            {
                get { return this.dcS08_c2; }
            }

            public DataColumn S08_c3Column
            {
                get { return this.dcS08_c3; }
            }

            public DataColumn S08_c4Column
            {
                get { return this.dcS08_c4; }
            }

            public DataColumn S09_c1Column
            {
                get { return this.dcS09_c1; }
            }

            public DataColumn S09_c2Column
            {
                get { return this.dcS09_c2; }
            }

            public DataColumn S09_c3Column
            {
                get { return this.dcS09_c3; }
            }

            public DataColumn S09_c4Column
            {
                get { return this.dcS09_c4; }
            }

            /// <summary>
            /// S101EsCorrColumn and S101EsPrecColumn are Int64 columns at 87 and 88.
            /// </summary>
            public DataColumn S101EsCorrColumn
            {
                get { return this.dcS101EsCorr; }
            }

            public DataColumn S101EsPrecColumn
            {
                get { return this.dcS101EsPrec; }
            }

            /// <summary>
            /// S106BarAColumn.DataType is typeof(string), while S106c3Column.DataType is
            /// typeof(long). Callers that format S106 values must check each column separately.
            /// </summary>
            public DataColumn S106BarAColumn
            {
                get { return this.dcS106BarA; }
            }

            public DataColumn S106BarBColumn
            {
                get { return this.dcS106BarB; }
            }

            public DataColumn S106BarCColumn
            {
                get { return this.dcS106BarC; }
            }

            public DataColumn S106c2Column
            {
                get { return this.dcS106c2; }
            }

            public DataColumn S106c3Column
            {
                get { return this.dcS106c3; }
            }

            public DataColumn S106c4Column
            {
                get { return this.dcS106c4; }
            }

            /// <summary>
            /// S107Column is at 95 and S10_c1Column at 96.
            /// </summary>
            public DataColumn S107Column
            {
                get { return this.dcS107; }
            }

            /// <summary>
            /// S10_c4Column.Ordinal is 99, the last of the S10 group.
            /// </summary>
            public DataColumn S10_c1Column
            {
                get { return this.dcS10_c1; }
            }

            public DataColumn S10_c2Column
            {
                get { return this.dcS10_c2; }
            }

            public DataColumn S10_c3Column
            {
                get { return this.dcS10_c3; }
            }

            public DataColumn S10_c4Column
            {
                get { return this.dcS10_c4; }
            }

            /// <summary>
            /// The S113_ Column properties return the Int64 columns at 100 to 104.
            /// </summary>
            public DataColumn S113_EccNoAttrColumn
            {
                get { return this.dcS113_EccNoAttr; }
            }

            public DataColumn S113_EccPreUnicoColumn
            {
                get { return this.dcS113_EccPreUnico; }
            }

            public DataColumn S113_PatrNettoColumn
            {
                get { return this.dcS113_PatrNetto; }
            }

            public DataColumn S113_RecACEInnColumn
            {
                get { return this.dcS113_RecACEInn; }
            }

            public DataColumn S113_UtilePerdColumn
            {
                get { return this.dcS113_UtilePerd; }
            }

            /// <summary>
            /// S115c1Column is Int16, while S115c10Column to S115c9Column return Int64 columns at
            /// 106 to 115.
            /// </summary>
            public DataColumn S115c1Column
            {
                get { return this.dcS115c1; }
            }

            public DataColumn S115c10Column
            {
                get { return this.dcS115c10; }
            }

            public DataColumn S115c11Column
            {
                get { return this.dcS115c11; }
            }

            public DataColumn S115c2Column
            {
                get { return this.dcS115c2; }
            }

            public DataColumn S115c3Column
            {
                get { return this.dcS115c3; }
            }

            public DataColumn S115c4Column
            {
                get { return this.dcS115c4; }
            }

            public DataColumn S115c5Column
            {
                get { return this.dcS115c5; }
            }

            public DataColumn S115c6Column
            {
                get { return this.dcS115c6; }
            }

            public DataColumn S115c7Column
            {
                get { return this.dcS115c7; }
            }

            public DataColumn S115c8Column
            {
                get { return this.dcS115c8; }
            }

            public DataColumn S115c9Column
            {
                get { return this.dcS115c9; }
            }

            /// <summary>
            /// S11_c1Column is at 116, after every S115 column.
            /// </summary>
            public DataColumn S11_c1Column
            {
                get { return this.dcS11_c1; }
            }

            public DataColumn S11_c2Column
            {
                get { return this.dcS11_c2; }
            }

            public DataColumn S11_c3Column
            {
                get { return this.dcS11_c3; }
            }

            public DataColumn S11_c4Column
            {
                get { return this.dcS11_c4; }
            }

            public DataColumn S12_c1Column
            {
                get { return this.dcS12_c1; }
            }

            public DataColumn S12_c2Column
            {
                get { return this.dcS12_c2; }
            }

            public DataColumn S12_c3Column
            {
                get { return this.dcS12_c3; }
            }

            public DataColumn S12_c4Column
            {
                get { return this.dcS12_c4; }
            }

            /// <summary>
            /// S13_c1Column to S13_c6Column are at 124 to 129.
            /// </summary>
            public DataColumn S13_c1Column
            {
                get { return this.dcS13_c1; }
            }

            public DataColumn S13_c2Column
            {
                get { return this.dcS13_c2; }
            }

            public DataColumn S13_c3Column
            {
                get { return this.dcS13_c3; }
            }

            public DataColumn S13_c4Column
            {
                get { return this.dcS13_c4; }
            }

            public DataColumn S13_c5Column
            {
                get { return this.dcS13_c5; }
            }

            public DataColumn S13_c6Column
            {
                get { return this.dcS13_c6; }
            }

            /// <summary>
            /// S143MinusvalenzeColumn is at 130, ahead of S14_c1Column at 134.
            /// </summary>
            public DataColumn S143MinusvalenzeColumn
            {
                get { return this.dcS143Minusvalenze; }
            }

            public DataColumn S144Dividendi2Column
            {
                get { return this.dcS144Dividendi2; }
            }

            public DataColumn S144Minusvalenze1Column
            {
                get { return this.dcS144Minusvalenze1; }
            }

            public DataColumn S144Minusvalenze2Column
            {
                get { return this.dcS144Minusvalenze2; }
            }

            /// <summary>
            /// S14_c1Column starts the block whose ordinals follow 134 + 4(n-14) + (k-1).
            /// </summary>
            public DataColumn S14_c1Column
            {
                get { return this.dcS14_c1; }
            }

            public DataColumn S14_c2Column
            {
                get { return this.dcS14_c2; }
            }

            public DataColumn S14_c3Column
            {
                get { return this.dcS14_c3; }
            }

            public DataColumn S14_c4Column
            {
                get { return this.dcS14_c4; }
            }

            public DataColumn S15_c1Column
            {
                get { return this.dcS15_c1; }
            }

            public DataColumn S15_c2Column
            {
                get { return this.dcS15_c2; }
            }

            public DataColumn S15_c3Column
            {
                get { return this.dcS15_c3; }
            }

            public DataColumn S15_c4Column
            {
                get { return this.dcS15_c4; }
            }

            public DataColumn S16_c1Column
            {
                get { return this.dcS16_c1; }
            }

            public DataColumn S16_c2Column
            {
                get { return this.dcS16_c2; }
            }

            public DataColumn S16_c3Column
            {
                get { return this.dcS16_c3; }
            }

            public DataColumn S16_c4Column
            {
                get { return this.dcS16_c4; }
            }

            public DataColumn S17_c1Column
            {
                get { return this.dcS17_c1; }
            }

            public DataColumn S17_c2Column
            {
                get { return this.dcS17_c2; }
            }

            public DataColumn S17_c3Column
            {
                get { return this.dcS17_c3; }
            }

            public DataColumn S17_c4Column
            {
                get { return this.dcS17_c4; }
            }

            public DataColumn S18_c1Column
            {
                get { return this.dcS18_c1; }
            }

            public DataColumn S18_c2Column
            {
                get { return this.dcS18_c2; }
            }

            public DataColumn S18_c3Column
            {
                get { return this.dcS18_c3; }
            }

            public DataColumn S18_c4Column
            {
                get { return this.dcS18_c4; }
            }

            public DataColumn S19_c1Column
            {
                get { return this.dcS19_c1; }
            }

            public DataColumn S19_c2Column
            {
                get { return this.dcS19_c2; }
            }

            public DataColumn S19_c3Column
            {
                get { return this.dcS19_c3; }
            }

            public DataColumn S19_c4Column
            {
                get { return this.dcS19_c4; }
            }

            public DataColumn S20_c1Column
            {
                get { return this.dcS20_c1; }
            }

            public DataColumn S20_c2Column
            {
                get { return this.dcS20_c2; }
            }

            public DataColumn S20_c3Column
            {
                get { return this.dcS20_c3; }
            }

            public DataColumn S20_c4Column
            {
                get { return this.dcS20_c4; }
            }

            /// <summary>
            /// S21_c1Column to S21_c6Column cover 162 to 167.
            /// </summary>
            public DataColumn S21_c1Column
            {
                get { return this.dcS21_c1; }
            }

            public DataColumn S21_c2Column
            {
                get { return this.dcS21_c2; }
            }

            public DataColumn S21_c3Column
            {
                get { return this.dcS21_c3; }
            }

            public DataColumn S21_c4Column
            {
                get { return this.dcS21_c4; }
            }

            public DataColumn S21_c5Column
            {
                get { return this.dcS21_c5; }
            }

            public DataColumn S21_c6Column
            {
                get { return this.dcS21_c6; }
            }

            public DataColumn S22_c1Column
            {
                get { return this.dcS22_c1; }
            }

            public DataColumn S22_c2Column
            {
                get { return this.dcS22_c2; }
            }

            public DataColumn S22_c3Column
            {
                get { return this.dcS22_c3; }
            }

            public DataColumn S22_c4Column
            {
                get { return this.dcS22_c4; }
            }

            public DataColumn S23_c1Column
            {
                get { return this.dcS23_c1; }
            }

            public DataColumn S23_c2Column
            {
                get { return this.dcS23_c2; }
            }

            public DataColumn S23_c3Column
            {
                get { return this.dcS23_c3; }
            }

            public DataColumn S23_c4Column
            {
                get { return this.dcS23_c4; }
            }

            public DataColumn S24_c1Column
            {
                get { return this.dcS24_c1; }
            }

            public DataColumn S24_c2Column
            {
                get { return this.dcS24_c2; }
            }

            public DataColumn S24_c3Column
            {
                get { return this.dcS24_c3; }
            }

            public DataColumn S24_c4Column
            {
                get { return this.dcS24_c4; }
            }

            /// <summary>
            /// S25A_c3Column is at 180 and S25E_c4Column at 189.
            /// </summary>
            public DataColumn S25A_c3Column
            {
                get { return this.dcS25A_c3; }
            }

            public DataColumn S25A_c4Column
            {
                get { return this.dcS25A_c4; }
            }

            public DataColumn S25B_c3Column
            {
                get { return this.dcS25B_c3; }
            }

            public DataColumn S25B_c4Column
            {
                get { return this.dcS25B_c4; }
            }

            public DataColumn S25C_c3Column
            {
                get { return this.dcS25C_c3; }
            }

            public DataColumn S25C_c4Column
            {
                get { return this.dcS25C_c4; }
            }

            public DataColumn S25D_c3Column
            {
                get { return this.dcS25D_c3; }
            }

            public DataColumn S25D_c4Column
            {
                get { return this.dcS25D_c4; }
            }

            public DataColumn S25E_c3Column
            {
                get { return this.dcS25E_c3; }
            }

            public DataColumn S25E_c4Column
            {
                get { return this.dcS25E_c4; }
            }

            /// <summary>
            /// S25_c1Column is at 190, after all the lettered S25 columns.
            /// </summary>
            public DataColumn S25_c1Column
            {
                get { return this.dcS25_c1; }
            }

            public DataColumn S25_c2Column
            {
                get { return this.dcS25_c2; }
            }

            public DataColumn S25_c3Column
            {
                get { return this.dcS25_c3; }
            }

            public DataColumn S25_c4Column
            {
                get { return this.dcS25_c4; }
            }

            public DataColumn S26_c1Column
            {
                get { return this.dcS26_c1; }
            }

            public DataColumn S26_c2Column
            {
                get { return this.dcS26_c2; }
            }

            public DataColumn S27_c1Column
            {
                get { return this.dcS27_c1; }
            }

            public DataColumn S27_c2Column
            {
                get { return this.dcS27_c2; }
            }

            /// <summary>
            /// S280VariazioneColumn.DataType is typeof(string) and its ordinal is 198.
            /// </summary>
            public DataColumn S280VariazioneColumn
            {
                get { return this.dcS280Variazione; }
            }

            public DataColumn S28_c1Column
            {
                get { return this.dcS28_c1; }
            }

            /// <summary>
            /// S290PerPresColumn is at 200, between S28_c1Column and S29_c1Column.
            /// </summary>
            public DataColumn S290PerPresColumn
            {
                get { return this.dcS290PerPres; }
            }

            public DataColumn S29_c1Column
            {
                get { return this.dcS29_c1; }
            }

            public DataColumn S29_c2Column
            {
                get { return this.dcS29_c2; }
            }

            public DataColumn S30_c1Column
            {
                get { return this.dcS30_c1; }
            }

            public DataColumn S30_c2Column
            {
                get { return this.dcS30_c2; }
            }

            public DataColumn S31_c1Column
            {
                get { return this.dcS31_c1; }
            }

            public DataColumn S31_c2Column
            {
                get { return this.dcS31_c2; }
            }

            public DataColumn S32_c1Column
            {
                get { return this.dcS32_c1; }
            }

            public DataColumn S32_c2Column
            {
                get { return this.dcS32_c2; }
            }

            /// <summary>
            /// S33_c1Column is at 209 and has no c2 partner.
            /// </summary>
            public DataColumn S33_c1Column
            {
                get { return this.dcS33_c1; }
            }

            /// <summary>
            /// S34_c2Column is at 210 and has no c1 partner.
            /// </summary>
            public DataColumn S34_c2Column
            {
                get { return this.dcS34_c2; }
            }

            public DataColumn S35_c1Column
            {
                get { return this.dcS35_c1; }
            }

            public DataColumn S35_c2Column
            {
                get { return this.dcS35_c2; }
            }

            public DataColumn S36_c1Column
            {
                get { return this.dcS36_c1; }
            }

            public DataColumn S36_c2Column
            {
                get { return this.dcS36_c2; }
            }

            public DataColumn S37_c1Column
            {
                get { return this.dcS37_c1; }
            }

            public DataColumn S37_c2Column
            {
                get { return this.dcS37_c2; }
            }

            public DataColumn S38_c1Column
            {
                get { return this.dcS38_c1; }
            }

            public DataColumn S38_c2Column
            {
                get { return this.dcS38_c2; }
            }

            public DataColumn S39_c1Column
            {
                get { return this.dcS39_c1; }
            }

            public DataColumn S39_c2Column
            {
                get { return this.dcS39_c2; }
            }

            public DataColumn S40_c1Column
            {
                get { return this.dcS40_c1; }
            }

            public DataColumn S40_c2Column
            {
                get { return this.dcS40_c2; }
            }

            public DataColumn S41_c1Column
            {
                get { return this.dcS41_c1; }
            }

            public DataColumn S41_c2Column
            {
                get { return this.dcS41_c2; }
            }

            public DataColumn S42_c1Column
            {
                get { return this.dcS42_c1; }
            }

            public DataColumn S42_c2Column
            {
                get { return this.dcS42_c2; }
            }

            /// <summary>
            /// S43A_c1Column is at 227; S43F_c2Column ends the lettered S43 columns at 238.
            /// </summary>
            public DataColumn S43A_c1Column
            {
                get { return this.dcS43A_c1; }
            }

            public DataColumn S43A_c2Column
            {
                get { return this.dcS43A_c2; }
            }

            public DataColumn S43B_c1Column
            {
                get { return this.dcS43B_c1; }
            }

            public DataColumn S43B_c2Column
            {
                get { return this.dcS43B_c2; }
            }

            public DataColumn S43C_c1Column
            {
                get { return this.dcS43C_c1; }
            }

            public DataColumn S43C_c2Column
            {
                get { return this.dcS43C_c2; }
            }

            public DataColumn S43D_c1Column
            {
                get { return this.dcS43D_c1; }
            }

            public DataColumn S43D_c2Column
            {
                get { return this.dcS43D_c2; }
            }

            public DataColumn S43E_c1Column
            {
                get { return this.dcS43E_c1; }
            }

            public DataColumn S43E_c2Column
            {
                get { return this.dcS43E_c2; }
            }

            public DataColumn S43F_c1Column
            {
                get { return this.dcS43F_c1; }
            }

            public DataColumn S43F_c2Column
            {
                get { return this.dcS43F_c2; }
            }

            public DataColumn S43_c1Column
            {
                get { return this.dcS43_c1; }
            }

            public DataColumn S43_c2Column
            {
                get { return this.dcS43_c2; }
            }

            /// <summary>
            /// S51_c1Column is at 241 and S53_c2Column at 245.
            /// </summary>
            public DataColumn S51_c1Column
            {
                get { return this.dcS51_c1; }
            }

            public DataColumn S51_c2Column
            {
                get { return this.dcS51_c2; }
            }

            public DataColumn S52_c2Column
            {
                get { return this.dcS52_c2; }
            }

            public DataColumn S53_c1Column
            {
                get { return this.dcS53_c1; }
            }

            public DataColumn S53_c2Column
            {
                get { return this.dcS53_c2; }
            }

            /// <summary>
            /// The S74CodEst Column properties return the String columns at 246 to 248.
            /// </summary>
            public DataColumn S74CodEst1Column
            {
                get { return this.dcS74CodEst1; }
            }

            public DataColumn S74CodEst2Column
            {
                get { return this.dcS74CodEst2; }
            }

            public DataColumn S74CodEst3Column
            {
                get { return this.dcS74CodEst3; }
            }

            /// <summary>
            /// S77Impc2Column and S77Impc4Column are Int64 columns at 249 and 250.
            /// </summary>
            public DataColumn S77Impc2Column
            {
                get { return this.dcS77Impc2; }
            }

            public DataColumn S77Impc4Column
            {
                get { return this.dcS77Impc4; }
            }

            /// <summary>
            /// S77Numc1Column and S77Numc3Column are Int16 columns at 251 and 252; the S78 Num
            /// columns at 255 and 256 are Int16 as well.
            /// </summary>
            public DataColumn S77Numc1Column
            {
                get { return this.dcS77Numc1; }
            }

            public DataColumn S77Numc3Column
            {
                get { return this.dcS77Numc3; }
            }

            public DataColumn S78Impc2Column
            {
                get { return this.dcS78Impc2; }
            }

            public DataColumn S78Impc4Column
            {
                get { return this.dcS78Impc4; }
            }

            public DataColumn S78Numc1Column
            {
                get { return this.dcS78Numc1; }
            }

            public DataColumn S78Numc3Column
            {
                get { return this.dcS78Numc3; }
            }

            /// <summary>
            /// S79c1Column to S79c3Column cover 257 to 259.
            /// </summary>
            public DataColumn S79c1Column
            {
                get { return this.dcS79c1; }
            }

            public DataColumn S79c2Column
            {
                get { return this.dcS79c2; }
            }

            public DataColumn S79c3Column
            {
                get { return this.dcS79c3; }
            }

            /// <summary>
            /// Sys_NumArcColumn is a String column at 260.
            /// </summary>
            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Sys_NumDicColumn.DataType is typeof(int), the only such column in the table, at 261.
            /// </summary>
            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            /// <summary>
            /// UtiPerdSIIQ_c1Column to c4Column cover 262 to 265.
            /// </summary>
            public DataColumn UtiPerdSIIQ_c1Column
            {
                get { return this.dcUtiPerdSIIQ_c1; }
            }

            public DataColumn UtiPerdSIIQ_c2Column
            {
                get { return this.dcUtiPerdSIIQ_c2; }
            }

            public DataColumn UtiPerdSIIQ_c3Column
            {
                get { return this.dcUtiPerdSIIQ_c3; }
            }

            public DataColumn UtiPerdSIIQ_c4Column
            {
                get { return this.dcUtiPerdSIIQ_c4; }
            }

            public DataColumn UtiPerd_c1Column
            {
                get { return this.dcUtiPerd_c1; }
            }

            public DataColumn UtiPerd_c2Column
            {
                get { return this.dcUtiPerd_c2; }
            }

            public DataColumn UtiPerd_c3Column
            {
                get { return this.dcUtiPerd_c3; }
            }

            /// <summary>
            /// UtiPerd_c4Column.Ordinal is 269, which equals Columns.Count - 1.
            /// </summary>
            public DataColumn UtiPerd_c4Column
            {
                get { return this.dcUtiPerd_c4; }
            }

            public int Count
            {
                // Rows.Count includes rows marked Deleted until AcceptChanges, so 5 rows with 2 of
                // them deleted still report 5. Reading a field of a deleted row throws
                // DeletedRowInaccessibleException.
                get { return this.Rows.Count; }
            }

            public _760_039Row this[int index]
            {
                // Rows[index] throws IndexOutOfRangeException for an index below 0 or at Count and
                // above. The cast holds because this table builds every one of its rows as
                // _760_039Row.
                get { return (_760_039Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                // DataTable.Clone copies all 270 columns but no rows. The cast holds because the
                // copy is created with this table's runtime type.
                _760_039DataTable cln = (_760_039DataTable)base.Clone();
                // Without InitVars the copy's typed properties would refer to nothing in the
                // copy's Columns. After it, rows of the copy read and write the copy's own
                // columns.
                cln.InitVars();
                return cln;
            }

            public _760_039Row New_760_039Row()
            {
                // NewRow builds the row through NewRowFromBuilder. The row is Detached, all 270
                // cells are DBNull, and it joins the table only when passed to Add_760_039Row.
                return (_760_039Row)this.NewRow();
            }

            public void Add_760_039Row(_760_039Row row)
            {
                // Rows.Add throws ArgumentException if the row already belongs to this table or to
                // another one. No key or unique constraint is set, so rows with equal ChiaveCustom
                // values are accepted.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                // Enumeration follows Rows order and yields each row as object, including rows
                // marked Deleted, so a foreach loop must cast each item and may need to check
                // RowState.
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // DataTable calls this for every row it creates, including rows made by NewRow,
                // loading and merging, so every row in this table is a _760_039Row.
                return new _760_039Row(builder);
            }

            protected override Type GetRowType()
            {
                // DataTable builds the row arrays it returns, such as the result of Select, with
                // this element type, so those arrays can be cast to _760_039Row[].
                return typeof(_760_039Row);
            }
        }

        public partial class _760_039Row : DataRowBase
        {
            /// <summary>
            /// Caches the owning table so each property reaches its column through the table's
            /// Column properties.
            /// </summary>
            private _760_039DataTable dt760_039;

            /// <summary>
            /// A row never moves between tables, so the cast done once here stays valid for the
            /// row's lifetime.
            /// </summary>
            internal _760_039Row(DataRowBuilder rb) : base(rb)
            {
                // The cast succeeds because only the NewRowFromBuilder of _760_039DataTable builds
                // this row type.
                this.dt760_039 = (_760_039DataTable)this.Table;
            }

            /// <summary>
            /// ChiaveCustom reads and writes the String cell at ordinal 0.
            /// </summary>
            public string ChiaveCustom
            {
                // GetFieldString receives the raw cell together with the column name; the cell is
                // DBNull if it was never written. The string returned for DBNull is decided by
                // that helper.
                get { return this.GetFieldString(this[this.dt760_039.ChiaveCustomColumn], this.dt760_039.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The setter first reads the current cell. For a row fresh from New_760_039Row
                    // that is DBNull.
                    object objValue = this[this.dt760_039.ChiaveCustomColumn];
                    // SetField receives objValue by ref, the new value and the column name, and
                    // may replace objValue. Whatever objValue holds afterwards is what the next
                    // step stores.
                    this.SetField(ref objValue, value, this.dt760_039.ChiaveCustomColumn.ColumnName);
                    // Assigning through the indexer raises ColumnChanging and ColumnChanged. A
                    // changed value on an Unchanged row moves the row to Modified, and
                    // RejectChanges restores the earlier value.
                    this[this.dt760_039.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// ChiavePadre uses the same three-step setter on the String cell at ordinal 1.
            /// </summary>
            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_039.ChiavePadreColumn], this.dt760_039.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_039.ChiavePadreColumn.ColumnName);
                    this[this.dt760_039.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// CapSoc_c1 maps the Int64 cell at ordinal 2 to a long property.
            /// </summary>
            public long CapSoc_c1
            {
                // GetFieldlong receives the raw cell, the column name and false. Every long getter
                // in this class passes the same false, so they all treat a DBNull cell alike.
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c1Column], this.dt760_039.CapSoc_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c1Column];
                    // For example, setting CapSoc_c1 = 1500 on a new row starts with objValue
                    // DBNull, passes 1500 and CapSoc_c1 to SetField, and then stores the resulting
                    // objValue in the cell at ordinal 2.
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c1Column.ColumnName);
                    // The Int64 column converts the stored object to long. An object that cannot
                    // be converted makes this assignment throw ArgumentException.
                    this[this.dt760_039.CapSoc_c1Column] = objValue;
                }
            }

            /// <summary>
            /// CapSoc_c10 is the Int64 cell at ordinal 3, next to CapSoc_c1 rather than after
            /// CapSoc_c9.
            /// </summary>
            public long CapSoc_c10
            {
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c10Column], this.dt760_039.CapSoc_c10Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c10Column];
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c10Column.ColumnName);
                    this[this.dt760_039.CapSoc_c10Column] = objValue;
                }
            }

            public long CapSoc_c11
            {
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c11Column], this.dt760_039.CapSoc_c11Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c11Column];
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c11Column.ColumnName);
                    this[this.dt760_039.CapSoc_c11Column] = objValue;
                }
            }

            /// <summary>
            /// CapSoc_c2 is the Int64 cell at ordinal 5.
            /// </summary>
            public long CapSoc_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c2Column], this.dt760_039.CapSoc_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c2Column.ColumnName);
                    this[this.dt760_039.CapSoc_c2Column] = objValue;
                }
            }

            public long CapSoc_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c3Column], this.dt760_039.CapSoc_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c3Column.ColumnName);
                    this[this.dt760_039.CapSoc_c3Column] = objValue;
                }
            }

            public long CapSoc_c5
            {
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c5Column], this.dt760_039.CapSoc_c5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c5Column];
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c5Column.ColumnName);
                    this[this.dt760_039.CapSoc_c5Column] = objValue;
                }
            }

            public long CapSoc_c6
            {
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c6Column], this.dt760_039.CapSoc_c6Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c6Column];
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c6Column.ColumnName);
                    this[this.dt760_039.CapSoc_c6Column] = objValue;
                }
            }

            public long CapSoc_c7
            {
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c7Column], this.dt760_039.CapSoc_c7Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c7Column];
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c7Column.ColumnName);
                    this[this.dt760_039.CapSoc_c7Column] = objValue;
                }
            }

            /// <summary>
            /// CapSoc_c9 is the Int64 cell at ordinal 10. A long holds up to 9223372036854775807,
            /// so the cell cannot overflow from any value the property accepts.
            /// </summary>
            public long CapSoc_c9
            {
                get { return this.GetFieldlong(this[this.dt760_039.CapSoc_c9Column], this.dt760_039.CapSoc_c9Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.CapSoc_c9Column];
                    this.SetField(ref objValue, value, this.dt760_039.CapSoc_c9Column.ColumnName);
                    this[this.dt760_039.CapSoc_c9Column] = objValue;
                }
            }

            /// <summary>
            /// DedAceAttribuito is the Int64 cell at ordinal 11.
            /// </summary>
            public long DedAceAttribuito
            {
                get { return this.GetFieldlong(this[this.dt760_039.DedAceAttribuitoColumn], this.dt760_039.DedAceAttribuitoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.DedAceAttribuitoColumn];
                    this.SetField(ref objValue, value, this.dt760_039.DedAceAttribuitoColumn.ColumnName);
                    this[this.dt760_039.DedAceAttribuitoColumn] = objValue;
                }
            }

            /// <summary>
            /// DedAceCeduto is the Int64 cell at ordinal 12.
            /// </summary>
            public long DedAceCeduto
            {
                get { return this.GetFieldlong(this[this.dt760_039.DedAceCedutoColumn], this.dt760_039.DedAceCedutoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.DedAceCedutoColumn];
                    this.SetField(ref objValue, value, this.dt760_039.DedAceCedutoColumn.ColumnName);
                    this[this.dt760_039.DedAceCedutoColumn] = objValue;
                }
            }

            public long DedAceRicevuto
            {
                get { return this.GetFieldlong(this[this.dt760_039.DedAceRicevutoColumn], this.dt760_039.DedAceRicevutoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.DedAceRicevutoColumn];
                    this.SetField(ref objValue, value, this.dt760_039.DedAceRicevutoColumn.ColumnName);
                    this[this.dt760_039.DedAceRicevutoColumn] = objValue;
                }
            }

            public long DedAceRimborso
            {
                get { return this.GetFieldlong(this[this.dt760_039.DedAceRimborsoColumn], this.dt760_039.DedAceRimborsoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.DedAceRimborsoColumn];
                    this.SetField(ref objValue, value, this.dt760_039.DedAceRimborsoColumn.ColumnName);
                    this[this.dt760_039.DedAceRimborsoColumn] = objValue;
                }
            }

            public long DedAceRiversato
            {
                get { return this.GetFieldlong(this[this.dt760_039.DedAceRiversatoColumn], this.dt760_039.DedAceRiversatoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.DedAceRiversatoColumn];
                    this.SetField(ref objValue, value, this.dt760_039.DedAceRiversatoColumn.ColumnName);
                    this[this.dt760_039.DedAceRiversatoColumn] = objValue;
                }
            }

            public long DedAceSpettante
            {
                get { return this.GetFieldlong(this[this.dt760_039.DedAceSpettanteColumn], this.dt760_039.DedAceSpettanteColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.DedAceSpettanteColumn];
                    this.SetField(ref objValue, value, this.dt760_039.DedAceSpettanteColumn.ColumnName);
                    this[this.dt760_039.DedAceSpettanteColumn] = objValue;
                }
            }

            /// <summary>
            /// DedAceTraspCons is the Int64 cell at ordinal 17, the last DedAce column.
            /// </summary>
            public long DedAceTraspCons
            {
                get { return this.GetFieldlong(this[this.dt760_039.DedAceTraspConsColumn], this.dt760_039.DedAceTraspConsColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.DedAceTraspConsColumn];
                    this.SetField(ref objValue, value, this.dt760_039.DedAceTraspConsColumn.ColumnName);
                    this[this.dt760_039.DedAceTraspConsColumn] = objValue;
                }
            }

            /// <summary>
            /// ForzaQuadro is the String cell at ordinal 18. An empty string and DBNull are
            /// different cell values, and WriteXml writes an element only for the former.
            /// </summary>
            public string ForzaQuadro
            {
                // Like every string getter here, this one passes DBNull on to GetFieldString
                // unchanged.
                get { return this.GetFieldString(this[this.dt760_039.ForzaQuadroColumn], this.dt760_039.ForzaQuadroColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.ForzaQuadroColumn];
                    this.SetField(ref objValue, value, this.dt760_039.ForzaQuadroColumn.ColumnName);
                    this[this.dt760_039.ForzaQuadroColumn] = objValue;
                }
            }

            /// <summary>
            /// IAS_PerDestinazione is the String cell at ordinal 19, and IAS_PerNatura the one at
            /// 20.
            /// </summary>
            public string IAS_PerDestinazione
            {
                get { return this.GetFieldString(this[this.dt760_039.IAS_PerDestinazioneColumn], this.dt760_039.IAS_PerDestinazioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.IAS_PerDestinazioneColumn];
                    this.SetField(ref objValue, value, this.dt760_039.IAS_PerDestinazioneColumn.ColumnName);
                    this[this.dt760_039.IAS_PerDestinazioneColumn] = objValue;
                }
            }

            public string IAS_PerNatura
            {
                get { return this.GetFieldString(this[this.dt760_039.IAS_PerNaturaColumn], this.dt760_039.IAS_PerNaturaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.IAS_PerNaturaColumn];
                    this.SetField(ref objValue, value, this.dt760_039.IAS_PerNaturaColumn.ColumnName);
                    this[this.dt760_039.IAS_PerNaturaColumn] = objValue;
                }
            }

            /// <summary>
            /// Provenienza is the Int16 cell at ordinal 21. Because the property is short, a caller
            /// holding an int must cast, and an unchecked cast of 40000 yields 40000 - 65536 =
            /// -25536.
            /// </summary>
            public short Provenienza
            {
                // GetFieldShort takes only the cell and the column name, with no third flag,
                // unlike the long getters.
                get { return this.GetFieldShort(this[this.dt760_039.ProvenienzaColumn], this.dt760_039.ProvenienzaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.ProvenienzaColumn];
                    // A short value passed to SetField is stored in an Int16 column, so no
                    // narrowing happens on the store.
                    this.SetField(ref objValue, value, this.dt760_039.ProvenienzaColumn.ColumnName);
                    this[this.dt760_039.ProvenienzaColumn] = objValue;
                }
            }

            /// <summary>
            /// QuadroChiuso is the String cell at ordinal 22.
            /// </summary>
            public string QuadroChiuso
            {
                get { return this.GetFieldString(this[this.dt760_039.QuadroChiusoColumn], this.dt760_039.QuadroChiusoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.QuadroChiusoColumn];
                    this.SetField(ref objValue, value, this.dt760_039.QuadroChiusoColumn.ColumnName);
                    this[this.dt760_039.QuadroChiusoColumn] = objValue;
                }
            }

            /// <summary>
            /// RisCap_c1 is the Int64 cell at ordinal 23. RisCap_c2 and RisCap_c3 follow at 24 and
            /// 25.
            /// </summary>
            public long RisCap_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisCap_c1Column], this.dt760_039.RisCap_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisCap_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisCap_c1Column.ColumnName);
                    this[this.dt760_039.RisCap_c1Column] = objValue;
                }
            }

            public long RisCap_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisCap_c2Column], this.dt760_039.RisCap_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisCap_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisCap_c2Column.ColumnName);
                    this[this.dt760_039.RisCap_c2Column] = objValue;
                }
            }

            public long RisCap_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisCap_c3Column], this.dt760_039.RisCap_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisCap_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisCap_c3Column.ColumnName);
                    this[this.dt760_039.RisCap_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisEx170_c1 is at 26 and RisEx170_c3 at 27.
            /// </summary>
            public long RisEx170_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisEx170_c1Column], this.dt760_039.RisEx170_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisEx170_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisEx170_c1Column.ColumnName);
                    this[this.dt760_039.RisEx170_c1Column] = objValue;
                }
            }

            public long RisEx170_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisEx170_c3Column], this.dt760_039.RisEx170_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisEx170_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisEx170_c3Column.ColumnName);
                    this[this.dt760_039.RisEx170_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisLoc_c1 to c3 are the Int64 cells at 28 to 30.
            /// </summary>
            public long RisLoc_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisLoc_c1Column], this.dt760_039.RisLoc_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisLoc_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisLoc_c1Column.ColumnName);
                    this[this.dt760_039.RisLoc_c1Column] = objValue;
                }
            }

            public long RisLoc_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisLoc_c2Column], this.dt760_039.RisLoc_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisLoc_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisLoc_c2Column.ColumnName);
                    this[this.dt760_039.RisLoc_c2Column] = objValue;
                }
            }

            public long RisLoc_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisLoc_c3Column], this.dt760_039.RisLoc_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisLoc_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisLoc_c3Column.ColumnName);
                    this[this.dt760_039.RisLoc_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisSosp_c1 to c3 are the Int64 cells at 31 to 33.
            /// </summary>
            public long RisSosp_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisSosp_c1Column], this.dt760_039.RisSosp_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisSosp_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisSosp_c1Column.ColumnName);
                    this[this.dt760_039.RisSosp_c1Column] = objValue;
                }
            }

            public long RisSosp_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisSosp_c2Column], this.dt760_039.RisSosp_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisSosp_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisSosp_c2Column.ColumnName);
                    this[this.dt760_039.RisSosp_c2Column] = objValue;
                }
            }

            public long RisSosp_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisSosp_c3Column], this.dt760_039.RisSosp_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisSosp_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisSosp_c3Column.ColumnName);
                    this[this.dt760_039.RisSosp_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisUti2007_c1 is at 34 and RisUti2007_c3 at 35.
            /// </summary>
            public long RisUti2007_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti2007_c1Column], this.dt760_039.RisUti2007_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti2007_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti2007_c1Column.ColumnName);
                    this[this.dt760_039.RisUti2007_c1Column] = objValue;
                }
            }

            public long RisUti2007_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti2007_c3Column], this.dt760_039.RisUti2007_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti2007_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti2007_c3Column.ColumnName);
                    this[this.dt760_039.RisUti2007_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisUti2016_c1 is at 36 and RisUti2016_c3 at 37.
            /// </summary>
            public long RisUti2016_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti2016_c1Column], this.dt760_039.RisUti2016_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti2016_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti2016_c1Column.ColumnName);
                    this[this.dt760_039.RisUti2016_c1Column] = objValue;
                }
            }

            public long RisUti2016_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti2016_c3Column], this.dt760_039.RisUti2016_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti2016_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti2016_c3Column.ColumnName);
                    this[this.dt760_039.RisUti2016_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisUti2017_c1 is at 38 and RisUti2017_c3 at 39.
            /// </summary>
            public long RisUti2017_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti2017_c1Column], this.dt760_039.RisUti2017_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti2017_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti2017_c1Column.ColumnName);
                    this[this.dt760_039.RisUti2017_c1Column] = objValue;
                }
            }

            public long RisUti2017_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti2017_c3Column], this.dt760_039.RisUti2017_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti2017_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti2017_c3Column.ColumnName);
                    this[this.dt760_039.RisUti2017_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisUtiAnteSIIQ_c1 is at 40 and RisUtiAnteSIIQ_c3 at 41.
            /// </summary>
            public long RisUtiAnteSIIQ_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUtiAnteSIIQ_c1Column], this.dt760_039.RisUtiAnteSIIQ_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUtiAnteSIIQ_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUtiAnteSIIQ_c1Column.ColumnName);
                    this[this.dt760_039.RisUtiAnteSIIQ_c1Column] = objValue;
                }
            }

            public long RisUtiAnteSIIQ_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUtiAnteSIIQ_c3Column], this.dt760_039.RisUtiAnteSIIQ_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUtiAnteSIIQ_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUtiAnteSIIQ_c3Column.ColumnName);
                    this[this.dt760_039.RisUtiAnteSIIQ_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisUtiSIIQ_c1 to c3 are at 42 to 44.
            /// </summary>
            public long RisUtiSIIQ_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUtiSIIQ_c1Column], this.dt760_039.RisUtiSIIQ_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUtiSIIQ_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUtiSIIQ_c1Column.ColumnName);
                    this[this.dt760_039.RisUtiSIIQ_c1Column] = objValue;
                }
            }

            public long RisUtiSIIQ_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUtiSIIQ_c2Column], this.dt760_039.RisUtiSIIQ_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUtiSIIQ_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUtiSIIQ_c2Column.ColumnName);
                    this[this.dt760_039.RisUtiSIIQ_c2Column] = objValue;
                }
            }

            public long RisUtiSIIQ_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUtiSIIQ_c3Column], this.dt760_039.RisUtiSIIQ_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUtiSIIQ_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUtiSIIQ_c3Column.ColumnName);
                    this[this.dt760_039.RisUtiSIIQ_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisUtiTrasp_c1 to c3 are at 45 to 47.
            /// </summary>
            public long RisUtiTrasp_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUtiTrasp_c1Column], this.dt760_039.RisUtiTrasp_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUtiTrasp_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUtiTrasp_c1Column.ColumnName);
                    this[this.dt760_039.RisUtiTrasp_c1Column] = objValue;
                }
            }

            public long RisUtiTrasp_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUtiTrasp_c2Column], this.dt760_039.RisUtiTrasp_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUtiTrasp_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUtiTrasp_c2Column.ColumnName);
                    this[this.dt760_039.RisUtiTrasp_c2Column] = objValue;
                }
            }

            public long RisUtiTrasp_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUtiTrasp_c3Column], this.dt760_039.RisUtiTrasp_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUtiTrasp_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUtiTrasp_c3Column.ColumnName);
                    this[this.dt760_039.RisUtiTrasp_c3Column] = objValue;
                }
            }

            /// <summary>
            /// RisUti_c1 to c3 are at 48 to 50, the last Ris cells.
            /// </summary>
            public long RisUti_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti_c1Column], this.dt760_039.RisUti_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti_c1Column.ColumnName);
                    this[this.dt760_039.RisUti_c1Column] = objValue;
                }
            }

            public long RisUti_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti_c2Column], this.dt760_039.RisUti_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti_c2Column.ColumnName);
                    this[this.dt760_039.RisUti_c2Column] = objValue;
                }
            }

            public long RisUti_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.RisUti_c3Column], this.dt760_039.RisUti_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.RisUti_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.RisUti_c3Column.ColumnName);
                    this[this.dt760_039.RisUti_c3Column] = objValue;
                }
            }

            /// <summary>
            /// S01_c1 is the Int64 cell at ordinal 51. Every S0n_ck property reads ordinal 51 +
            /// 4(n-1) + (k-1).
            /// </summary>
            public long S01_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S01_c1Column], this.dt760_039.S01_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S01_c1Column];
                    // Inside BeginEdit and EndEdit this store is held as a pending change, and
                    // CancelEdit discards it.
                    this.SetField(ref objValue, value, this.dt760_039.S01_c1Column.ColumnName);
                    this[this.dt760_039.S01_c1Column] = objValue;
                }
            }

            public long S01_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S01_c2Column], this.dt760_039.S01_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S01_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S01_c2Column.ColumnName);
                    this[this.dt760_039.S01_c2Column] = objValue;
                }
            }

            public long S01_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S01_c3Column], this.dt760_039.S01_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S01_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S01_c3Column.ColumnName);
                    this[this.dt760_039.S01_c3Column] = objValue;
                }
            }

            public long S01_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S01_c4Column], this.dt760_039.S01_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S01_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S01_c4Column.ColumnName);
                    this[this.dt760_039.S01_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S02_c1 is at 55, four past S01_c1.
            /// </summary>
            public long S02_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S02_c1Column], this.dt760_039.S02_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S02_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S02_c1Column.ColumnName);
                    this[this.dt760_039.S02_c1Column] = objValue;
                }
            }

            public long S02_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S02_c2Column], this.dt760_039.S02_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S02_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S02_c2Column.ColumnName);
                    this[this.dt760_039.S02_c2Column] = objValue;
                }
            }

            public long S02_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S02_c3Column], this.dt760_039.S02_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S02_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S02_c3Column.ColumnName);
                    this[this.dt760_039.S02_c3Column] = objValue;
                }
            }

            public long S02_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S02_c4Column], this.dt760_039.S02_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S02_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S02_c4Column.ColumnName);
                    this[this.dt760_039.S02_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S03_c1 is at 59.
            /// </summary>
            public long S03_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S03_c1Column], this.dt760_039.S03_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S03_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S03_c1Column.ColumnName);
                    this[this.dt760_039.S03_c1Column] = objValue;
                }
            }

            public long S03_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S03_c2Column], this.dt760_039.S03_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S03_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S03_c2Column.ColumnName);
                    this[this.dt760_039.S03_c2Column] = objValue;
                }
            }

            public long S03_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S03_c3Column], this.dt760_039.S03_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S03_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S03_c3Column.ColumnName);
                    this[this.dt760_039.S03_c3Column] = objValue;
                }
            }

            public long S03_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S03_c4Column], this.dt760_039.S03_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S03_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S03_c4Column.ColumnName);
                    this[this.dt760_039.S03_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S04_c1 is at 63.
            /// </summary>
            public long S04_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S04_c1Column], this.dt760_039.S04_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S04_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S04_c1Column.ColumnName);
                    this[this.dt760_039.S04_c1Column] = objValue;
                }
            }

            public long S04_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S04_c2Column], this.dt760_039.S04_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S04_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S04_c2Column.ColumnName);
                    this[this.dt760_039.S04_c2Column] = objValue;
                }
            }

            public long S04_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S04_c3Column], this.dt760_039.S04_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S04_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S04_c3Column.ColumnName);
                    this[this.dt760_039.S04_c3Column] = objValue;
                }
            }

            public long S04_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S04_c4Column], this.dt760_039.S04_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S04_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S04_c4Column.ColumnName);
                    this[this.dt760_039.S04_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S05_c1 is at 67.
            /// </summary>
            public long S05_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S05_c1Column], this.dt760_039.S05_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S05_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S05_c1Column.ColumnName);
                    this[this.dt760_039.S05_c1Column] = objValue;
                }
            }

            public long S05_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S05_c2Column], this.dt760_039.S05_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S05_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S05_c2Column.ColumnName);
                    this[this.dt760_039.S05_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S05_c3 is at 51 + 16 + 2 = 69.
            /// </summary>
            public long S05_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S05_c3Column], this.dt760_039.S05_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S05_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S05_c3Column.ColumnName);
                    this[this.dt760_039.S05_c3Column] = objValue;
                }
            }

            public long S05_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S05_c4Column], this.dt760_039.S05_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S05_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S05_c4Column.ColumnName);
                    this[this.dt760_039.S05_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S06_c1 is at 71.
            /// </summary>
            public long S06_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S06_c1Column], this.dt760_039.S06_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S06_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S06_c1Column.ColumnName);
                    this[this.dt760_039.S06_c1Column] = objValue;
                }
            }

            public long S06_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S06_c2Column], this.dt760_039.S06_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S06_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S06_c2Column.ColumnName);
                    this[this.dt760_039.S06_c2Column] = objValue;
                }
            }

            public long S06_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S06_c3Column], this.dt760_039.S06_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S06_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S06_c3Column.ColumnName);
                    this[this.dt760_039.S06_c3Column] = objValue;
                }
            }

            public long S06_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S06_c4Column], this.dt760_039.S06_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S06_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S06_c4Column.ColumnName);
                    this[this.dt760_039.S06_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S07_c1 is at 75.
            /// </summary>
            public long S07_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S07_c1Column], this.dt760_039.S07_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S07_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S07_c1Column.ColumnName);
                    this[this.dt760_039.S07_c1Column] = objValue;
                }
            }

            public long S07_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S07_c2Column], this.dt760_039.S07_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S07_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S07_c2Column.ColumnName);
                    this[this.dt760_039.S07_c2Column] = objValue;
                }
            }

            public long S07_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S07_c3Column], this.dt760_039.S07_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S07_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S07_c3Column.ColumnName);
                    this[this.dt760_039.S07_c3Column] = objValue;
                }
            }

            public long S07_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S07_c4Column], this.dt760_039.S07_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S07_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S07_c4Column.ColumnName);
                    this[this.dt760_039.S07_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S08_c1 is at 79.
            /// </summary>
            public long S08_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S08_c1Column], this.dt760_039.S08_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S08_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S08_c1Column.ColumnName);
                    this[this.dt760_039.S08_c1Column] = objValue;
                }
            }

            public long S08_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S08_c2Column], this.dt760_039.S08_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S08_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S08_c2Column.ColumnName);
                    this[this.dt760_039.S08_c2Column] = objValue;
                }
            }

            public long S08_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S08_c3Column], this.dt760_039.S08_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S08_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S08_c3Column.ColumnName);
                    this[this.dt760_039.S08_c3Column] = objValue;
                }
            }

            public long S08_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S08_c4Column], this.dt760_039.S08_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S08_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S08_c4Column.ColumnName);
                    this[this.dt760_039.S08_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S09_c1 is at 83, and S09_c4 at 86 ends the run.
            /// </summary>
            public long S09_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S09_c1Column], this.dt760_039.S09_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S09_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S09_c1Column.ColumnName);
                    this[this.dt760_039.S09_c1Column] = objValue;
                }
            }

            public long S09_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S09_c2Column], this.dt760_039.S09_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S09_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S09_c2Column.ColumnName);
                    this[this.dt760_039.S09_c2Column] = objValue;
                }
            }

            public long S09_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S09_c3Column], this.dt760_039.S09_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S09_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S09_c3Column.ColumnName);
                    this[this.dt760_039.S09_c3Column] = objValue;
                }
            }

            public long S09_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S09_c4Column], this.dt760_039.S09_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S09_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S09_c4Column.ColumnName);
                    this[this.dt760_039.S09_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S101EsCorr is the Int64 cell at 87, and S101EsPrec at 88.
            /// </summary>
            public long S101EsCorr
            {
                get { return this.GetFieldlong(this[this.dt760_039.S101EsCorrColumn], this.dt760_039.S101EsCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S101EsCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S101EsCorrColumn.ColumnName);
                    this[this.dt760_039.S101EsCorrColumn] = objValue;
                }
            }

            public long S101EsPrec
            {
                get { return this.GetFieldlong(this[this.dt760_039.S101EsPrecColumn], this.dt760_039.S101EsPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S101EsPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S101EsPrecColumn.ColumnName);
                    this[this.dt760_039.S101EsPrecColumn] = objValue;
                }
            }

            /// <summary>
            /// S106BarA is a String cell at 89, like S106BarB at 90 and S106BarC at 91.
            /// </summary>
            public string S106BarA
            {
                get { return this.GetFieldString(this[this.dt760_039.S106BarAColumn], this.dt760_039.S106BarAColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S106BarAColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S106BarAColumn.ColumnName);
                    this[this.dt760_039.S106BarAColumn] = objValue;
                }
            }

            public string S106BarB
            {
                get { return this.GetFieldString(this[this.dt760_039.S106BarBColumn], this.dt760_039.S106BarBColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S106BarBColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S106BarBColumn.ColumnName);
                    this[this.dt760_039.S106BarBColumn] = objValue;
                }
            }

            public string S106BarC
            {
                get { return this.GetFieldString(this[this.dt760_039.S106BarCColumn], this.dt760_039.S106BarCColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S106BarCColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S106BarCColumn.ColumnName);
                    this[this.dt760_039.S106BarCColumn] = objValue;
                }
            }

            /// <summary>
            /// S106c2 is a String cell at 92 even though its neighbours S106c3 and S106c4 are long
            /// properties.
            /// </summary>
            public string S106c2
            {
                get { return this.GetFieldString(this[this.dt760_039.S106c2Column], this.dt760_039.S106c2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S106c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S106c2Column.ColumnName);
                    this[this.dt760_039.S106c2Column] = objValue;
                }
            }

            /// <summary>
            /// S106c3 is the Int64 cell at 93, and S106c4 at 94.
            /// </summary>
            public long S106c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S106c3Column], this.dt760_039.S106c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S106c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S106c3Column.ColumnName);
                    this[this.dt760_039.S106c3Column] = objValue;
                }
            }

            public long S106c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S106c4Column], this.dt760_039.S106c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S106c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S106c4Column.ColumnName);
                    this[this.dt760_039.S106c4Column] = objValue;
                }
            }

            /// <summary>
            /// S107 is the Int64 cell at 95.
            /// </summary>
            public long S107
            {
                get { return this.GetFieldlong(this[this.dt760_039.S107Column], this.dt760_039.S107Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S107Column];
                    this.SetField(ref objValue, value, this.dt760_039.S107Column.ColumnName);
                    this[this.dt760_039.S107Column] = objValue;
                }
            }

            /// <summary>
            /// S10_c1 is at 96, after S107, and S10_c4 at 99.
            /// </summary>
            public long S10_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S10_c1Column], this.dt760_039.S10_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S10_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S10_c1Column.ColumnName);
                    this[this.dt760_039.S10_c1Column] = objValue;
                }
            }

            public long S10_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S10_c2Column], this.dt760_039.S10_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S10_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S10_c2Column.ColumnName);
                    this[this.dt760_039.S10_c2Column] = objValue;
                }
            }

            public long S10_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S10_c3Column], this.dt760_039.S10_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S10_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S10_c3Column.ColumnName);
                    this[this.dt760_039.S10_c3Column] = objValue;
                }
            }

            public long S10_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S10_c4Column], this.dt760_039.S10_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S10_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S10_c4Column.ColumnName);
                    this[this.dt760_039.S10_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S113_EccNoAttr is at 100; the other S113_ cells run to S113_UtilePerd at 104.
            /// </summary>
            public long S113_EccNoAttr
            {
                get { return this.GetFieldlong(this[this.dt760_039.S113_EccNoAttrColumn], this.dt760_039.S113_EccNoAttrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S113_EccNoAttrColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S113_EccNoAttrColumn.ColumnName);
                    this[this.dt760_039.S113_EccNoAttrColumn] = objValue;
                }
            }

            public long S113_EccPreUnico
            {
                get { return this.GetFieldlong(this[this.dt760_039.S113_EccPreUnicoColumn], this.dt760_039.S113_EccPreUnicoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S113_EccPreUnicoColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S113_EccPreUnicoColumn.ColumnName);
                    this[this.dt760_039.S113_EccPreUnicoColumn] = objValue;
                }
            }

            public long S113_PatrNetto
            {
                get { return this.GetFieldlong(this[this.dt760_039.S113_PatrNettoColumn], this.dt760_039.S113_PatrNettoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S113_PatrNettoColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S113_PatrNettoColumn.ColumnName);
                    this[this.dt760_039.S113_PatrNettoColumn] = objValue;
                }
            }

            public long S113_RecACEInn
            {
                get { return this.GetFieldlong(this[this.dt760_039.S113_RecACEInnColumn], this.dt760_039.S113_RecACEInnColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S113_RecACEInnColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S113_RecACEInnColumn.ColumnName);
                    this[this.dt760_039.S113_RecACEInnColumn] = objValue;
                }
            }

            public long S113_UtilePerd
            {
                get { return this.GetFieldlong(this[this.dt760_039.S113_UtilePerdColumn], this.dt760_039.S113_UtilePerdColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S113_UtilePerdColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S113_UtilePerdColumn.ColumnName);
                    this[this.dt760_039.S113_UtilePerdColumn] = objValue;
                }
            }

            /// <summary>
            /// S115c1 is the Int16 cell at 105 and the only short property among the S115 cells.
            /// </summary>
            public short S115c1
            {
                // GetFieldShort gets the raw cell, so a DBNull cell reaches it unconverted.
                get { return this.GetFieldShort(this[this.dt760_039.S115c1Column], this.dt760_039.S115c1Column.ColumnName); }
                set
                {
                    // The store goes to an Int16 column, so the short value fits without
                    // conversion.
                    object objValue = this[this.dt760_039.S115c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c1Column.ColumnName);
                    this[this.dt760_039.S115c1Column] = objValue;
                }
            }

            /// <summary>
            /// S115c10 is the Int64 cell at 106, and S115c11 at 107.
            /// </summary>
            public long S115c10
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c10Column], this.dt760_039.S115c10Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c10Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c10Column.ColumnName);
                    this[this.dt760_039.S115c10Column] = objValue;
                }
            }

            public long S115c11
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c11Column], this.dt760_039.S115c11Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c11Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c11Column.ColumnName);
                    this[this.dt760_039.S115c11Column] = objValue;
                }
            }

            public long S115c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c2Column], this.dt760_039.S115c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c2Column.ColumnName);
                    this[this.dt760_039.S115c2Column] = objValue;
                }
            }

            public long S115c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c3Column], this.dt760_039.S115c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c3Column.ColumnName);
                    this[this.dt760_039.S115c3Column] = objValue;
                }
            }

            public long S115c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c4Column], this.dt760_039.S115c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c4Column.ColumnName);
                    this[this.dt760_039.S115c4Column] = objValue;
                }
            }

            public long S115c5
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c5Column], this.dt760_039.S115c5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c5Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c5Column.ColumnName);
                    this[this.dt760_039.S115c5Column] = objValue;
                }
            }

            public long S115c6
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c6Column], this.dt760_039.S115c6Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c6Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c6Column.ColumnName);
                    this[this.dt760_039.S115c6Column] = objValue;
                }
            }

            public long S115c7
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c7Column], this.dt760_039.S115c7Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c7Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c7Column.ColumnName);
                    this[this.dt760_039.S115c7Column] = objValue;
                }
            }

            public long S115c8
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c8Column], this.dt760_039.S115c8Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c8Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c8Column.ColumnName);
                    this[this.dt760_039.S115c8Column] = objValue;
                }
            }

            public long S115c9
            {
                get { return this.GetFieldlong(this[this.dt760_039.S115c9Column], this.dt760_039.S115c9Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S115c9Column];
                    this.SetField(ref objValue, value, this.dt760_039.S115c9Column.ColumnName);
                    this[this.dt760_039.S115c9Column] = objValue;
                }
            }

            /// <summary>
            /// S11_c1 is at 116, after S115c9 at 115.
            /// </summary>
            public long S11_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S11_c1Column], this.dt760_039.S11_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S11_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S11_c1Column.ColumnName);
                    this[this.dt760_039.S11_c1Column] = objValue;
                }
            }

            public long S11_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S11_c2Column], this.dt760_039.S11_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S11_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S11_c2Column.ColumnName);
                    this[this.dt760_039.S11_c2Column] = objValue;
                }
            }

            public long S11_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S11_c3Column], this.dt760_039.S11_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S11_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S11_c3Column.ColumnName);
                    this[this.dt760_039.S11_c3Column] = objValue;
                }
            }

            public long S11_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S11_c4Column], this.dt760_039.S11_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S11_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S11_c4Column.ColumnName);
                    this[this.dt760_039.S11_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S12_c1 is at 120.
            /// </summary>
            public long S12_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S12_c1Column], this.dt760_039.S12_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S12_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S12_c1Column.ColumnName);
                    this[this.dt760_039.S12_c1Column] = objValue;
                }
            }

            public long S12_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S12_c2Column], this.dt760_039.S12_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S12_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S12_c2Column.ColumnName);
                    this[this.dt760_039.S12_c2Column] = objValue;
                }
            }

            public long S12_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S12_c3Column], this.dt760_039.S12_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S12_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S12_c3Column.ColumnName);
                    this[this.dt760_039.S12_c3Column] = objValue;
                }
            }

            public long S12_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S12_c4Column], this.dt760_039.S12_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S12_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S12_c4Column.ColumnName);
                    this[this.dt760_039.S12_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S13_c1 is at 124. S13 runs to c6 at 129.
            /// </summary>
            public long S13_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S13_c1Column], this.dt760_039.S13_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S13_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S13_c1Column.ColumnName);
                    this[this.dt760_039.S13_c1Column] = objValue;
                }
            }

            public long S13_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S13_c2Column], this.dt760_039.S13_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S13_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S13_c2Column.ColumnName);
                    this[this.dt760_039.S13_c2Column] = objValue;
                }
            }

            public long S13_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S13_c3Column], this.dt760_039.S13_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S13_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S13_c3Column.ColumnName);
                    this[this.dt760_039.S13_c3Column] = objValue;
                }
            }

            public long S13_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S13_c4Column], this.dt760_039.S13_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S13_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S13_c4Column.ColumnName);
                    this[this.dt760_039.S13_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S13_c5 is at 128 and S13_c6 at 129.
            /// </summary>
            public long S13_c5
            {
                get { return this.GetFieldlong(this[this.dt760_039.S13_c5Column], this.dt760_039.S13_c5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S13_c5Column];
                    this.SetField(ref objValue, value, this.dt760_039.S13_c5Column.ColumnName);
                    this[this.dt760_039.S13_c5Column] = objValue;
                }
            }

            public long S13_c6
            {
                get { return this.GetFieldlong(this[this.dt760_039.S13_c6Column], this.dt760_039.S13_c6Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S13_c6Column];
                    this.SetField(ref objValue, value, this.dt760_039.S13_c6Column.ColumnName);
                    this[this.dt760_039.S13_c6Column] = objValue;
                }
            }

            /// <summary>
            /// S143Minusvalenze is the Int64 cell at 130.
            /// </summary>
            public long S143Minusvalenze
            {
                get { return this.GetFieldlong(this[this.dt760_039.S143MinusvalenzeColumn], this.dt760_039.S143MinusvalenzeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S143MinusvalenzeColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S143MinusvalenzeColumn.ColumnName);
                    this[this.dt760_039.S143MinusvalenzeColumn] = objValue;
                }
            }

            /// <summary>
            /// S144Dividendi2 is at 131, and S144Minusvalenze1 and 2 are at 132 and 133.
            /// </summary>
            public long S144Dividendi2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S144Dividendi2Column], this.dt760_039.S144Dividendi2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S144Dividendi2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S144Dividendi2Column.ColumnName);
                    this[this.dt760_039.S144Dividendi2Column] = objValue;
                }
            }

            public long S144Minusvalenze1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S144Minusvalenze1Column], this.dt760_039.S144Minusvalenze1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S144Minusvalenze1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S144Minusvalenze1Column.ColumnName);
                    this[this.dt760_039.S144Minusvalenze1Column] = objValue;
                }
            }

            public long S144Minusvalenze2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S144Minusvalenze2Column], this.dt760_039.S144Minusvalenze2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S144Minusvalenze2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S144Minusvalenze2Column.ColumnName);
                    this[this.dt760_039.S144Minusvalenze2Column] = objValue;
                }
            }

            /// <summary>
            /// S14_c1 is at 134. Every S1n_ck property from S14 to S20 reads 134 + 4(n-14) + (k-1).
            /// </summary>
            public long S14_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S14_c1Column], this.dt760_039.S14_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S14_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S14_c1Column.ColumnName);
                    this[this.dt760_039.S14_c1Column] = objValue;
                }
            }

            public long S14_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S14_c2Column], this.dt760_039.S14_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S14_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S14_c2Column.ColumnName);
                    this[this.dt760_039.S14_c2Column] = objValue;
                }
            }

            public long S14_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S14_c3Column], this.dt760_039.S14_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S14_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S14_c3Column.ColumnName);
                    this[this.dt760_039.S14_c3Column] = objValue;
                }
            }

            public long S14_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S14_c4Column], this.dt760_039.S14_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S14_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S14_c4Column.ColumnName);
                    this[this.dt760_039.S14_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S15_c1 is at 138.
            /// </summary>
            public long S15_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S15_c1Column], this.dt760_039.S15_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S15_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S15_c1Column.ColumnName);
                    this[this.dt760_039.S15_c1Column] = objValue;
                }
            }

            public long S15_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S15_c2Column], this.dt760_039.S15_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S15_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S15_c2Column.ColumnName);
                    this[this.dt760_039.S15_c2Column] = objValue;
                }
            }

            public long S15_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S15_c3Column], this.dt760_039.S15_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S15_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S15_c3Column.ColumnName);
                    this[this.dt760_039.S15_c3Column] = objValue;
                }
            }

            public long S15_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S15_c4Column], this.dt760_039.S15_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S15_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S15_c4Column.ColumnName);
                    this[this.dt760_039.S15_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S16_c1 is at 142.
            /// </summary>
            public long S16_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S16_c1Column], this.dt760_039.S16_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S16_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S16_c1Column.ColumnName);
                    this[this.dt760_039.S16_c1Column] = objValue;
                }
            }

            public long S16_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S16_c2Column], this.dt760_039.S16_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S16_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S16_c2Column.ColumnName);
                    this[this.dt760_039.S16_c2Column] = objValue;
                }
            }

            public long S16_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S16_c3Column], this.dt760_039.S16_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S16_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S16_c3Column.ColumnName);
                    this[this.dt760_039.S16_c3Column] = objValue;
                }
            }

            public long S16_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S16_c4Column], this.dt760_039.S16_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S16_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S16_c4Column.ColumnName);
                    this[this.dt760_039.S16_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S17_c1 is at 146.
            /// </summary>
            public long S17_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S17_c1Column], this.dt760_039.S17_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S17_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S17_c1Column.ColumnName);
                    this[this.dt760_039.S17_c1Column] = objValue;
                }
            }

            public long S17_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S17_c2Column], this.dt760_039.S17_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S17_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S17_c2Column.ColumnName);
                    this[this.dt760_039.S17_c2Column] = objValue;
                }
            }

            public long S17_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S17_c3Column], this.dt760_039.S17_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S17_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S17_c3Column.ColumnName);
                    this[this.dt760_039.S17_c3Column] = objValue;
                }
            }

            public long S17_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S17_c4Column], this.dt760_039.S17_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S17_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S17_c4Column.ColumnName);
                    this[this.dt760_039.S17_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S18_c1 is at 150.
            /// </summary>
            public long S18_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S18_c1Column], this.dt760_039.S18_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S18_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S18_c1Column.ColumnName);
                    this[this.dt760_039.S18_c1Column] = objValue;
                }
            }

            /// <summary>
            /// S18_c2 is at 134 + 16 + 1 = 151.
            /// </summary>
            public long S18_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S18_c2Column], this.dt760_039.S18_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S18_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S18_c2Column.ColumnName);
                    this[this.dt760_039.S18_c2Column] = objValue;
                }
            }

            public long S18_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S18_c3Column], this.dt760_039.S18_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S18_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S18_c3Column.ColumnName);
                    this[this.dt760_039.S18_c3Column] = objValue;
                }
            }

            public long S18_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S18_c4Column], this.dt760_039.S18_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S18_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S18_c4Column.ColumnName);
                    this[this.dt760_039.S18_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S19_c1 is at 154.
            /// </summary>
            public long S19_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S19_c1Column], this.dt760_039.S19_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S19_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S19_c1Column.ColumnName);
                    this[this.dt760_039.S19_c1Column] = objValue;
                }
            }

            public long S19_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S19_c2Column], this.dt760_039.S19_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S19_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S19_c2Column.ColumnName);
                    this[this.dt760_039.S19_c2Column] = objValue;
                }
            }

            public long S19_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S19_c3Column], this.dt760_039.S19_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S19_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S19_c3Column.ColumnName);
                    this[this.dt760_039.S19_c3Column] = objValue;
                }
            }

            public long S19_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S19_c4Column], this.dt760_039.S19_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S19_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S19_c4Column.ColumnName);
                    this[this.dt760_039.S19_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S20_c1 is at 158, and S20_c4 at 161.
            /// </summary>
            public long S20_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S20_c1Column], this.dt760_039.S20_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S20_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S20_c1Column.ColumnName);
                    this[this.dt760_039.S20_c1Column] = objValue;
                }
            }

            public long S20_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S20_c2Column], this.dt760_039.S20_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S20_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S20_c2Column.ColumnName);
                    this[this.dt760_039.S20_c2Column] = objValue;
                }
            }

            public long S20_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S20_c3Column], this.dt760_039.S20_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S20_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S20_c3Column.ColumnName);
                    this[this.dt760_039.S20_c3Column] = objValue;
                }
            }

            public long S20_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S20_c4Column], this.dt760_039.S20_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S20_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S20_c4Column.ColumnName);
                    this[this.dt760_039.S20_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S21_c1 is at 162; S21 runs to c6 at 167.
            /// </summary>
            public long S21_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S21_c1Column], this.dt760_039.S21_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S21_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S21_c1Column.ColumnName);
                    this[this.dt760_039.S21_c1Column] = objValue;
                }
            }

            public long S21_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S21_c2Column], this.dt760_039.S21_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S21_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S21_c2Column.ColumnName);
                    this[this.dt760_039.S21_c2Column] = objValue;
                }
            }

            public long S21_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S21_c3Column], this.dt760_039.S21_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S21_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S21_c3Column.ColumnName);
                    this[this.dt760_039.S21_c3Column] = objValue;
                }
            }

            public long S21_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S21_c4Column], this.dt760_039.S21_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S21_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S21_c4Column.ColumnName);
                    this[this.dt760_039.S21_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S21_c5 is at 166.
            /// </summary>
            public long S21_c5
            {
                get { return this.GetFieldlong(this[this.dt760_039.S21_c5Column], this.dt760_039.S21_c5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S21_c5Column];
                    this.SetField(ref objValue, value, this.dt760_039.S21_c5Column.ColumnName);
                    this[this.dt760_039.S21_c5Column] = objValue;
                }
            }

            public long S21_c6
            {
                get { return this.GetFieldlong(this[this.dt760_039.S21_c6Column], this.dt760_039.S21_c6Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S21_c6Column];
                    this.SetField(ref objValue, value, this.dt760_039.S21_c6Column.ColumnName);
                    this[this.dt760_039.S21_c6Column] = objValue;
                }
            }

            /// <summary>
            /// S22_c1 is at 168.
            /// </summary>
            public long S22_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S22_c1Column], this.dt760_039.S22_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S22_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S22_c1Column.ColumnName);
                    this[this.dt760_039.S22_c1Column] = objValue;
                }
            }

            public long S22_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S22_c2Column], this.dt760_039.S22_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S22_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S22_c2Column.ColumnName);
                    this[this.dt760_039.S22_c2Column] = objValue;
                }
            }

            public long S22_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S22_c3Column], this.dt760_039.S22_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S22_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S22_c3Column.ColumnName);
                    this[this.dt760_039.S22_c3Column] = objValue;
                }
            }

            public long S22_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S22_c4Column], this.dt760_039.S22_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S22_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S22_c4Column.ColumnName);
                    this[this.dt760_039.S22_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S23_c1 is at 172.
            /// </summary>
            public long S23_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S23_c1Column], this.dt760_039.S23_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S23_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S23_c1Column.ColumnName);
                    this[this.dt760_039.S23_c1Column] = objValue;
                }
            }

            public long S23_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S23_c2Column], this.dt760_039.S23_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S23_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S23_c2Column.ColumnName);
                    this[this.dt760_039.S23_c2Column] = objValue;
                }
            }

            public long S23_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S23_c3Column], this.dt760_039.S23_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S23_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S23_c3Column.ColumnName);
                    this[this.dt760_039.S23_c3Column] = objValue;
                }
            }

            public long S23_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S23_c4Column], this.dt760_039.S23_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S23_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S23_c4Column.ColumnName);
                    this[this.dt760_039.S23_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S24_c1 is at 176, and S24_c4 at 179.
            /// </summary>
            public long S24_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S24_c1Column], this.dt760_039.S24_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S24_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S24_c1Column.ColumnName);
                    this[this.dt760_039.S24_c1Column] = objValue;
                }
            }

            public long S24_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S24_c2Column], this.dt760_039.S24_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S24_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S24_c2Column.ColumnName);
                    this[this.dt760_039.S24_c2Column] = objValue;
                }
            }

            public long S24_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S24_c3Column], this.dt760_039.S24_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S24_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S24_c3Column.ColumnName);
                    this[this.dt760_039.S24_c3Column] = objValue;
                }
            }

            public long S24_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S24_c4Column], this.dt760_039.S24_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S24_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S24_c4Column.ColumnName);
                    this[this.dt760_039.S24_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S25A_c3 is at 180 and S25A_c4 at 181.
            /// </summary>
            public long S25A_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25A_c3Column], this.dt760_039.S25A_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25A_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25A_c3Column.ColumnName);
                    this[this.dt760_039.S25A_c3Column] = objValue;
                }
            }

            public long S25A_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25A_c4Column], this.dt760_039.S25A_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25A_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25A_c4Column.ColumnName);
                    this[this.dt760_039.S25A_c4Column] = objValue;
                }
            }

            public long S25B_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25B_c3Column], this.dt760_039.S25B_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25B_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25B_c3Column.ColumnName);
                    this[this.dt760_039.S25B_c3Column] = objValue;
                }
            }

            public long S25B_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25B_c4Column], this.dt760_039.S25B_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25B_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25B_c4Column.ColumnName);
                    this[this.dt760_039.S25B_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S25C_c3 is at 184.
            /// </summary>
            public long S25C_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25C_c3Column], this.dt760_039.S25C_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25C_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25C_c3Column.ColumnName);
                    this[this.dt760_039.S25C_c3Column] = objValue;
                }
            }

            public long S25C_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25C_c4Column], this.dt760_039.S25C_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25C_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25C_c4Column.ColumnName);
                    this[this.dt760_039.S25C_c4Column] = objValue;
                }
            }

            public long S25D_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25D_c3Column], this.dt760_039.S25D_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25D_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25D_c3Column.ColumnName);
                    this[this.dt760_039.S25D_c3Column] = objValue;
                }
            }

            public long S25D_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25D_c4Column], this.dt760_039.S25D_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25D_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25D_c4Column.ColumnName);
                    this[this.dt760_039.S25D_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S25E_c3 is at 188 and S25E_c4 at 189.
            /// </summary>
            public long S25E_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25E_c3Column], this.dt760_039.S25E_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25E_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25E_c3Column.ColumnName);
                    this[this.dt760_039.S25E_c3Column] = objValue;
                }
            }

            public long S25E_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25E_c4Column], this.dt760_039.S25E_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25E_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25E_c4Column.ColumnName);
                    this[this.dt760_039.S25E_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S25_c1 is at 190, after the lettered S25 cells, and S25_c4 at 193.
            /// </summary>
            public long S25_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25_c1Column], this.dt760_039.S25_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25_c1Column.ColumnName);
                    this[this.dt760_039.S25_c1Column] = objValue;
                }
            }

            public long S25_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25_c2Column], this.dt760_039.S25_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25_c2Column.ColumnName);
                    this[this.dt760_039.S25_c2Column] = objValue;
                }
            }

            public long S25_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25_c3Column], this.dt760_039.S25_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25_c3Column.ColumnName);
                    this[this.dt760_039.S25_c3Column] = objValue;
                }
            }

            public long S25_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S25_c4Column], this.dt760_039.S25_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S25_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S25_c4Column.ColumnName);
                    this[this.dt760_039.S25_c4Column] = objValue;
                }
            }

            /// <summary>
            /// S26_c1 and c2 are at 194 and 195.
            /// </summary>
            public long S26_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S26_c1Column], this.dt760_039.S26_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S26_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S26_c1Column.ColumnName);
                    this[this.dt760_039.S26_c1Column] = objValue;
                }
            }

            public long S26_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S26_c2Column], this.dt760_039.S26_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S26_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S26_c2Column.ColumnName);
                    this[this.dt760_039.S26_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S27_c1 and c2 are at 196 and 197.
            /// </summary>
            public long S27_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S27_c1Column], this.dt760_039.S27_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S27_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S27_c1Column.ColumnName);
                    this[this.dt760_039.S27_c1Column] = objValue;
                }
            }

            public long S27_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S27_c2Column], this.dt760_039.S27_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S27_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S27_c2Column.ColumnName);
                    this[this.dt760_039.S27_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S280Variazione is the String cell at 198.
            /// </summary>
            public string S280Variazione
            {
                get { return this.GetFieldString(this[this.dt760_039.S280VariazioneColumn], this.dt760_039.S280VariazioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S280VariazioneColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S280VariazioneColumn.ColumnName);
                    this[this.dt760_039.S280VariazioneColumn] = objValue;
                }
            }

            /// <summary>
            /// S28_c1 is the Int64 cell at 199.
            /// </summary>
            public long S28_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S28_c1Column], this.dt760_039.S28_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S28_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S28_c1Column.ColumnName);
                    this[this.dt760_039.S28_c1Column] = objValue;
                }
            }

            /// <summary>
            /// S290PerPres is the Int64 cell at 200.
            /// </summary>
            public long S290PerPres
            {
                get { return this.GetFieldlong(this[this.dt760_039.S290PerPresColumn], this.dt760_039.S290PerPresColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S290PerPresColumn];
                    this.SetField(ref objValue, value, this.dt760_039.S290PerPresColumn.ColumnName);
                    this[this.dt760_039.S290PerPresColumn] = objValue;
                }
            }

            /// <summary>
            /// S29_c1 and c2 are at 201 and 202.
            /// </summary>
            public long S29_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S29_c1Column], this.dt760_039.S29_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S29_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S29_c1Column.ColumnName);
                    this[this.dt760_039.S29_c1Column] = objValue;
                }
            }

            public long S29_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S29_c2Column], this.dt760_039.S29_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S29_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S29_c2Column.ColumnName);
                    this[this.dt760_039.S29_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S30_c1 and c2 are at 203 and 204.
            /// </summary>
            public long S30_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S30_c1Column], this.dt760_039.S30_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S30_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S30_c1Column.ColumnName);
                    this[this.dt760_039.S30_c1Column] = objValue;
                }
            }

            public long S30_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S30_c2Column], this.dt760_039.S30_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S30_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S30_c2Column.ColumnName);
                    this[this.dt760_039.S30_c2Column] = objValue;
                }
            }

            public long S31_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S31_c1Column], this.dt760_039.S31_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S31_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S31_c1Column.ColumnName);
                    this[this.dt760_039.S31_c1Column] = objValue;
                }
            }

            public long S31_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S31_c2Column], this.dt760_039.S31_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S31_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S31_c2Column.ColumnName);
                    this[this.dt760_039.S31_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S32_c1 and c2 are at 207 and 208.
            /// </summary>
            public long S32_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S32_c1Column], this.dt760_039.S32_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S32_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S32_c1Column.ColumnName);
                    this[this.dt760_039.S32_c1Column] = objValue;
                }
            }

            public long S32_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S32_c2Column], this.dt760_039.S32_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S32_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S32_c2Column.ColumnName);
                    this[this.dt760_039.S32_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S33_c1 is at 209.
            /// </summary>
            public long S33_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S33_c1Column], this.dt760_039.S33_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S33_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S33_c1Column.ColumnName);
                    this[this.dt760_039.S33_c1Column] = objValue;
                }
            }

            /// <summary>
            /// S34_c2 is at 210.
            /// </summary>
            public long S34_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S34_c2Column], this.dt760_039.S34_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S34_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S34_c2Column.ColumnName);
                    this[this.dt760_039.S34_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S35_c1 is at 211. Every Sn_ck property from S35 to S42 reads 211 + 2(n-35) + (k-1).
            /// </summary>
            public long S35_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S35_c1Column], this.dt760_039.S35_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S35_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S35_c1Column.ColumnName);
                    this[this.dt760_039.S35_c1Column] = objValue;
                }
            }

            public long S35_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S35_c2Column], this.dt760_039.S35_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S35_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S35_c2Column.ColumnName);
                    this[this.dt760_039.S35_c2Column] = objValue;
                }
            }

            public long S36_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S36_c1Column], this.dt760_039.S36_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S36_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S36_c1Column.ColumnName);
                    this[this.dt760_039.S36_c1Column] = objValue;
                }
            }

            public long S36_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S36_c2Column], this.dt760_039.S36_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S36_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S36_c2Column.ColumnName);
                    this[this.dt760_039.S36_c2Column] = objValue;
                }
            }

            public long S37_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S37_c1Column], this.dt760_039.S37_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S37_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S37_c1Column.ColumnName);
                    this[this.dt760_039.S37_c1Column] = objValue;
                }
            }

            public long S37_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S37_c2Column], this.dt760_039.S37_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S37_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S37_c2Column.ColumnName);
                    this[this.dt760_039.S37_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S38_c1 is at 217.
            /// </summary>
            public long S38_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S38_c1Column], this.dt760_039.S38_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S38_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S38_c1Column.ColumnName);
                    this[this.dt760_039.S38_c1Column] = objValue;
                }
            }

            public long S38_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S38_c2Column], this.dt760_039.S38_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S38_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S38_c2Column.ColumnName);
                    this[this.dt760_039.S38_c2Column] = objValue;
                }
            }

            public long S39_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S39_c1Column], this.dt760_039.S39_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S39_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S39_c1Column.ColumnName);
                    this[this.dt760_039.S39_c1Column] = objValue;
                }
            }

            public long S39_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S39_c2Column], this.dt760_039.S39_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S39_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S39_c2Column.ColumnName);
                    this[this.dt760_039.S39_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S40_c1 is at 221 and S40_c2 at 222.
            /// </summary>
            public long S40_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S40_c1Column], this.dt760_039.S40_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S40_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S40_c1Column.ColumnName);
                    this[this.dt760_039.S40_c1Column] = objValue;
                }
            }

            public long S40_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S40_c2Column], this.dt760_039.S40_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S40_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S40_c2Column.ColumnName);
                    this[this.dt760_039.S40_c2Column] = objValue;
                }
            }

            public long S41_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S41_c1Column], this.dt760_039.S41_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S41_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S41_c1Column.ColumnName);
                    this[this.dt760_039.S41_c1Column] = objValue;
                }
            }

            public long S41_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S41_c2Column], this.dt760_039.S41_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S41_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S41_c2Column.ColumnName);
                    this[this.dt760_039.S41_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S42_c1 is at 225 and S42_c2 at 226.
            /// </summary>
            public long S42_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S42_c1Column], this.dt760_039.S42_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S42_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S42_c1Column.ColumnName);
                    this[this.dt760_039.S42_c1Column] = objValue;
                }
            }

            public long S42_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S42_c2Column], this.dt760_039.S42_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S42_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S42_c2Column.ColumnName);
                    this[this.dt760_039.S42_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S43A_c1 is at 227.
            /// </summary>
            public long S43A_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43A_c1Column], this.dt760_039.S43A_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43A_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43A_c1Column.ColumnName);
                    this[this.dt760_039.S43A_c1Column] = objValue;
                }
            }

            public long S43A_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43A_c2Column], this.dt760_039.S43A_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43A_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43A_c2Column.ColumnName);
                    this[this.dt760_039.S43A_c2Column] = objValue;
                }
            }

            public long S43B_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43B_c1Column], this.dt760_039.S43B_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43B_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43B_c1Column.ColumnName);
                    this[this.dt760_039.S43B_c1Column] = objValue;
                }
            }

            public long S43B_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43B_c2Column], this.dt760_039.S43B_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43B_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43B_c2Column.ColumnName);
                    this[this.dt760_039.S43B_c2Column] = objValue;
                }
            }

            public long S43C_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43C_c1Column], this.dt760_039.S43C_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43C_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43C_c1Column.ColumnName);
                    this[this.dt760_039.S43C_c1Column] = objValue;
                }
            }

            public long S43C_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43C_c2Column], this.dt760_039.S43C_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43C_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43C_c2Column.ColumnName);
                    this[this.dt760_039.S43C_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S43D_c1 is at 233.
            /// </summary>
            public long S43D_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43D_c1Column], this.dt760_039.S43D_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43D_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43D_c1Column.ColumnName);
                    this[this.dt760_039.S43D_c1Column] = objValue;
                }
            }

            public long S43D_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43D_c2Column], this.dt760_039.S43D_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43D_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43D_c2Column.ColumnName);
                    this[this.dt760_039.S43D_c2Column] = objValue;
                }
            }

            public long S43E_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43E_c1Column], this.dt760_039.S43E_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43E_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43E_c1Column.ColumnName);
                    this[this.dt760_039.S43E_c1Column] = objValue;
                }
            }

            public long S43E_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43E_c2Column], this.dt760_039.S43E_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43E_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43E_c2Column.ColumnName);
                    this[this.dt760_039.S43E_c2Column] = objValue;
                }
            }

            public long S43F_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43F_c1Column], this.dt760_039.S43F_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43F_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43F_c1Column.ColumnName);
                    this[this.dt760_039.S43F_c1Column] = objValue;
                }
            }

            public long S43F_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43F_c2Column], this.dt760_039.S43F_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43F_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43F_c2Column.ColumnName);
                    this[this.dt760_039.S43F_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S43_c1 is at 239 and S43_c2 at 240.
            /// </summary>
            public long S43_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43_c1Column], this.dt760_039.S43_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43_c1Column.ColumnName);
                    this[this.dt760_039.S43_c1Column] = objValue;
                }
            }

            public long S43_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S43_c2Column], this.dt760_039.S43_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S43_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S43_c2Column.ColumnName);
                    this[this.dt760_039.S43_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S51_c1 is at 241.
            /// </summary>
            public long S51_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S51_c1Column], this.dt760_039.S51_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S51_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S51_c1Column.ColumnName);
                    this[this.dt760_039.S51_c1Column] = objValue;
                }
            }

            public long S51_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S51_c2Column], this.dt760_039.S51_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S51_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S51_c2Column.ColumnName);
                    this[this.dt760_039.S51_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S52_c2 is at 243.
            /// </summary>
            public long S52_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S52_c2Column], this.dt760_039.S52_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S52_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S52_c2Column.ColumnName);
                    this[this.dt760_039.S52_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S53_c1 and c2 are at 244 and 245.
            /// </summary>
            public long S53_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S53_c1Column], this.dt760_039.S53_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S53_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S53_c1Column.ColumnName);
                    this[this.dt760_039.S53_c1Column] = objValue;
                }
            }

            public long S53_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S53_c2Column], this.dt760_039.S53_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S53_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S53_c2Column.ColumnName);
                    this[this.dt760_039.S53_c2Column] = objValue;
                }
            }

            /// <summary>
            /// S74CodEst1 is the String cell at 246.
            /// </summary>
            public string S74CodEst1
            {
                get { return this.GetFieldString(this[this.dt760_039.S74CodEst1Column], this.dt760_039.S74CodEst1Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S74CodEst1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S74CodEst1Column.ColumnName);
                    this[this.dt760_039.S74CodEst1Column] = objValue;
                }
            }

            public string S74CodEst2
            {
                get { return this.GetFieldString(this[this.dt760_039.S74CodEst2Column], this.dt760_039.S74CodEst2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S74CodEst2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S74CodEst2Column.ColumnName);
                    this[this.dt760_039.S74CodEst2Column] = objValue;
                }
            }

            /// <summary>
            /// S74CodEst3 is the String cell at 248.
            /// </summary>
            public string S74CodEst3
            {
                get { return this.GetFieldString(this[this.dt760_039.S74CodEst3Column], this.dt760_039.S74CodEst3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S74CodEst3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S74CodEst3Column.ColumnName);
                    this[this.dt760_039.S74CodEst3Column] = objValue;
                }
            }

            /// <summary>
            /// S77Impc2 is the Int64 cell at 249, and S77Impc4 at 250.
            /// </summary>
            public long S77Impc2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S77Impc2Column], this.dt760_039.S77Impc2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S77Impc2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S77Impc2Column.ColumnName);
                    this[this.dt760_039.S77Impc2Column] = objValue;
                }
            }

            public long S77Impc4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S77Impc4Column], this.dt760_039.S77Impc4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S77Impc4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S77Impc4Column.ColumnName);
                    this[this.dt760_039.S77Impc4Column] = objValue;
                }
            }

            /// <summary>
            /// S77Numc1 is the Int16 cell at 251, and S77Numc3 at 252.
            /// </summary>
            public short S77Numc1
            {
                // Like the other short getters, this passes no third flag.
                get { return this.GetFieldShort(this[this.dt760_039.S77Numc1Column], this.dt760_039.S77Numc1Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S77Numc1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S77Numc1Column.ColumnName);
                    this[this.dt760_039.S77Numc1Column] = objValue;
                }
            }

            public short S77Numc3
            {
                get { return this.GetFieldShort(this[this.dt760_039.S77Numc3Column], this.dt760_039.S77Numc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S77Numc3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S77Numc3Column.ColumnName);
                    this[this.dt760_039.S77Numc3Column] = objValue;
                }
            }

            /// <summary>
            /// S78Impc2 is the Int64 cell at 253, and S78Impc4 at 254.
            /// </summary>
            public long S78Impc2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S78Impc2Column], this.dt760_039.S78Impc2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S78Impc2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S78Impc2Column.ColumnName);
                    this[this.dt760_039.S78Impc2Column] = objValue;
                }
            }

            public long S78Impc4
            {
                get { return this.GetFieldlong(this[this.dt760_039.S78Impc4Column], this.dt760_039.S78Impc4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S78Impc4Column];
                    this.SetField(ref objValue, value, this.dt760_039.S78Impc4Column.ColumnName);
                    this[this.dt760_039.S78Impc4Column] = objValue;
                }
            }

            /// <summary>
            /// S78Numc1 is the Int16 cell at 255.
            /// </summary>
            public short S78Numc1
            {
                get { return this.GetFieldShort(this[this.dt760_039.S78Numc1Column], this.dt760_039.S78Numc1Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S78Numc1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S78Numc1Column.ColumnName);
                    this[this.dt760_039.S78Numc1Column] = objValue;
                }
            }

            /// <summary>
            /// S78Numc3 is the Int16 cell at 256, the last of the six short properties.
            /// </summary>
            public short S78Numc3
            {
                get { return this.GetFieldShort(this[this.dt760_039.S78Numc3Column], this.dt760_039.S78Numc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.S78Numc3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S78Numc3Column.ColumnName);
                    this[this.dt760_039.S78Numc3Column] = objValue;
                }
            }

            /// <summary>
            /// S79c1 is the Int64 cell at 257.
            /// </summary>
            public long S79c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.S79c1Column], this.dt760_039.S79c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S79c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.S79c1Column.ColumnName);
                    this[this.dt760_039.S79c1Column] = objValue;
                }
            }

            public long S79c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.S79c2Column], this.dt760_039.S79c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S79c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.S79c2Column.ColumnName);
                    this[this.dt760_039.S79c2Column] = objValue;
                }
            }

            /// <summary>
            /// S79c3 is the Int64 cell at 259.
            /// </summary>
            public long S79c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.S79c3Column], this.dt760_039.S79c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.S79c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.S79c3Column.ColumnName);
                    this[this.dt760_039.S79c3Column] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumArc is the String cell at 260.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_039.Sys_NumArcColumn], this.dt760_039.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_039.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_039.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_039.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumDic is the Int32 cell at 261, the only int property, with a range from
            /// -2147483648 to 2147483647.
            /// </summary>
            public int Sys_NumDic
            {
                // GetFieldInt, like GetFieldShort, takes only the cell and the column name.
                get { return this.GetFieldInt(this[this.dt760_039.Sys_NumDicColumn], this.dt760_039.Sys_NumDicColumn.ColumnName); }
                set
                {
                    // The read-modify-write order matters here as well: SetField sees the old cell
                    // value before the new one replaces it.
                    object objValue = this[this.dt760_039.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_039.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_039.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// UtiPerdSIIQ_c1 is at 262.
            /// </summary>
            public long UtiPerdSIIQ_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.UtiPerdSIIQ_c1Column], this.dt760_039.UtiPerdSIIQ_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.UtiPerdSIIQ_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.UtiPerdSIIQ_c1Column.ColumnName);
                    this[this.dt760_039.UtiPerdSIIQ_c1Column] = objValue;
                }
            }

            public long UtiPerdSIIQ_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.UtiPerdSIIQ_c2Column], this.dt760_039.UtiPerdSIIQ_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.UtiPerdSIIQ_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.UtiPerdSIIQ_c2Column.ColumnName);
                    this[this.dt760_039.UtiPerdSIIQ_c2Column] = objValue;
                }
            }

            public long UtiPerdSIIQ_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.UtiPerdSIIQ_c3Column], this.dt760_039.UtiPerdSIIQ_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.UtiPerdSIIQ_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.UtiPerdSIIQ_c3Column.ColumnName);
                    this[this.dt760_039.UtiPerdSIIQ_c3Column] = objValue;
                }
            }

            /// <summary>
            /// UtiPerdSIIQ_c4 is at 265.
            /// </summary>
            public long UtiPerdSIIQ_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.UtiPerdSIIQ_c4Column], this.dt760_039.UtiPerdSIIQ_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.UtiPerdSIIQ_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.UtiPerdSIIQ_c4Column.ColumnName);
                    this[this.dt760_039.UtiPerdSIIQ_c4Column] = objValue;
                }
            }

            /// <summary>
            /// UtiPerd_c1 is at 266.
            /// </summary>
            public long UtiPerd_c1
            {
                get { return this.GetFieldlong(this[this.dt760_039.UtiPerd_c1Column], this.dt760_039.UtiPerd_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.UtiPerd_c1Column];
                    this.SetField(ref objValue, value, this.dt760_039.UtiPerd_c1Column.ColumnName);
                    this[this.dt760_039.UtiPerd_c1Column] = objValue;
                }
            }

            public long UtiPerd_c2
            {
                get { return this.GetFieldlong(this[this.dt760_039.UtiPerd_c2Column], this.dt760_039.UtiPerd_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.UtiPerd_c2Column];
                    this.SetField(ref objValue, value, this.dt760_039.UtiPerd_c2Column.ColumnName);
                    this[this.dt760_039.UtiPerd_c2Column] = objValue;
                }
            }

            public long UtiPerd_c3
            {
                get { return this.GetFieldlong(this[this.dt760_039.UtiPerd_c3Column], this.dt760_039.UtiPerd_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_039.UtiPerd_c3Column];
                    this.SetField(ref objValue, value, this.dt760_039.UtiPerd_c3Column.ColumnName);
                    this[this.dt760_039.UtiPerd_c3Column] = objValue;
                }
            }

            /// <summary>
            /// UtiPerd_c4 is the Int64 cell at 269, the last column of the table.
            /// </summary>
            public long UtiPerd_c4
            {
                get { return this.GetFieldlong(this[this.dt760_039.UtiPerd_c4Column], this.dt760_039.UtiPerd_c4Column.ColumnName, false); }
                set
                {
                    // Reading the cell of a row marked Deleted throws
                    // DeletedRowInaccessibleException, so this setter also fails on such a row.
                    object objValue = this[this.dt760_039.UtiPerd_c4Column];
                    this.SetField(ref objValue, value, this.dt760_039.UtiPerd_c4Column.ColumnName);
                    // After the store, the row's ItemArray holds the new value at index 269, and
                    // the ColumnChanged event has already fired for UtiPerd_c4.
                    this[this.dt760_039.UtiPerd_c4Column] = objValue;
                }
            }
        }
    }
}
