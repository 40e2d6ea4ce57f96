// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_015 : DataSetBase
    {
        /// <summary>
        /// The data set's only table, named 760_015. The constructor creates it, InitVars re-reads
        /// it after a clone, and the _760_015 property hands it out. It shares its field name with
        /// ds760_005, but its type is this file's nested table class, so the two tables can't be
        /// cast to each other.
        /// </summary>
        private _760_015DataTable dt760_015;

        /// <summary>
        /// Runs InitClass at once, so every new ds760_015 starts with one empty 760_015 table that
        /// already holds all its columns and no rows. Callers add rows through the table, not
        /// through the data set.
        /// </summary>
        public ds760_015() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_015";
            this.dt760_015 = new _760_015DataTable();
            // Adding the table to base.Tables makes it part of this data set, and this is the
            // collection InitVars searches by name. A table that was created but never added would
            // not be found there.
            base.Tables.Add(this.dt760_015);
        }

        internal void InitVars()
        {
            // Tables["760_015"] yields null when the data set holds no table of that name, and the
            // cast keeps null. The field then stays null, the check below skips the column
            // rebinding, and the _760_015 property returns null.
            this.dt760_015 = (_760_015DataTable)base.Tables["760_015"];
            if (this.dt760_015 != null) this.dt760_015.InitVars();
        }

        public override DataSet Clone()
        {
            // DataSet.Clone copies the schema without any rows and builds the copy's tables
            // itself, so the field set by the copy's constructor can't be relied on. InitVars
            // points it at the table the clone really holds and rebinds that table's column
            // fields. A caller who clones and then adds rows gets an empty 760_015 table with the
            // same columns, and its typed accessors index with the clone's own columns.
            ds760_015 cln = (ds760_015)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_015DataTable _760_015
        {
            // Returns null only after an InitVars that found no table named 760_015. Otherwise it
            // is the table built in InitClass or, in a clone, the one base.Clone produced.
            get { return this.dt760_015; }
        }

        public partial class _760_015DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One field per column, 76 in all. Each field matches a pair of lines in InitClass, a
            /// line in InitVars, a Column property and a row property. Adding, removing or renaming
            /// a column means changing all five places together; otherwise an accessor ends up
            /// pointing at a column the table lacks, or a lookup returns null.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            /// <summary>
            /// AltraIva and AltreOp open the name-ordered columns. Like most numeric columns here,
            /// they are Int64 and surface on the row as long.
            /// </summary>
            private DataColumn dcAltraIva;
            private DataColumn dcAltreOp;
            /// <summary>
            /// C_Cos5 has six columns, suffixes 17 to 22, and C_Spe5 below has the same six.
            /// C_GGPeriodo between them runs only from 17 to 21, five columns, so there is no
            /// C_GGPeriodo_22 beside C_Cos5_22.
            /// </summary>
            private DataColumn dcC_Cos5_17;
            private DataColumn dcC_Cos5_18;
            private DataColumn dcC_Cos5_19;
            private DataColumn dcC_Cos5_20;
            private DataColumn dcC_Cos5_21;
            private DataColumn dcC_Cos5_22;
            /// <summary>
            /// The C_GGPeriodo fields hold Int16 columns read and written as short, the narrowest
            /// numeric type in this table.
            /// </summary>
            private DataColumn dcC_GGPeriodo_17;
            private DataColumn dcC_GGPeriodo_18;
            private DataColumn dcC_GGPeriodo_19;
            private DataColumn dcC_GGPeriodo_20;
            private DataColumn dcC_GGPeriodo_21;
            private DataColumn dcC_Spe5_17;
            private DataColumn dcC_Spe5_18;
            private DataColumn dcC_Spe5_19;
            private DataColumn dcC_Spe5_20;
            private DataColumn dcC_Spe5_21;
            private DataColumn dcC_Spe5_22;
            /// <summary>
            /// CapAt is a String column. Like every String column here, its MaxLength stays at the
            /// default -1, so the table puts no limit on text length.
            /// </summary>
            private DataColumn dcCapAt;
            /// <summary>
            /// CausaEsclStudi is the one Int16 column outside the C_GGPeriodo group.
            /// </summary>
            private DataColumn dcCausaEsclStudi;
            private DataColumn dcCodCom;
            private DataColumn dcCodifNew;
            private DataColumn dcComAt;
            private DataColumn dcDesAtNew;
            /// <summary>
            /// The fields named E followed by digits all hold Int64 columns and follow ordinal name
            /// order. So E10 to E19 come first, E19IMU is followed by E2, and E24 sits between E2
            /// and E3.
            /// </summary>
            private DataColumn dcE10AltreSpe;
            private DataColumn dcE10DiCuiBeni;
            private DataColumn dcE11;
            private DataColumn dcE11CoCoCo;
            private DataColumn dcE12;
            private DataColumn dcE12DiCui;
            private DataColumn dcE13;
            private DataColumn dcE14;
            private DataColumn dcE15Altre;
            private DataColumn dcE15SpeseAdd;
            private DataColumn dcE16Altre;
            private DataColumn dcE16Man;
            private DataColumn dcE17AltreSpe;
            private DataColumn dcE17SpeAlbMan;
            private DataColumn dcE17SpeServizi;
            private DataColumn dcE18;
            private DataColumn dcE19Altro;
            private DataColumn dcE19Costi;
            private DataColumn dcE19IMU;
            private DataColumn dcE2;
            private DataColumn dcE24;
            private DataColumn dcE3;
            private DataColumn dcE4;
            private DataColumn dcE5Perd;
            private DataColumn dcE7Magg;
            /// <summary>
            /// E7Magg_29 and E8Magg_29 are columns of their own beside E7Magg and E8Magg. Nothing
            /// in this class derives one from the other.
            /// </summary>
            private DataColumn dcE7Magg_29;
            private DataColumn dcE7Quote;
            private DataColumn dcE8Magg;
            private DataColumn dcE8Magg_29;
            private DataColumn dcE8Oneri;
            private DataColumn dcE9;
            /// <summary>
            /// EsenteIva and ForzaDati are String columns, not Boolean. The table stores whatever
            /// text is written, "S" and "true" alike, and leaves the reading of it to the callers.
            /// </summary>
            private DataColumn dcEsenteIva;
            private DataColumn dcForzaDati;
            /// <summary>
            /// G17_StudiB, G19_StudiC and H_ValBeniStr are Int64, like the fields named E plus
            /// digits.
            /// </summary>
            private DataColumn dcG17_StudiB;
            private DataColumn dcG19_StudiC;
            private DataColumn dcH_ValBeniStr;
            private DataColumn dcIndAt;
            /// <summary>
            /// Iva and the two IvaDiCui fields are three independent Int64 columns. No expression
            /// column computes one from the others, so any consistency between them rests on the
            /// code that writes them.
            /// </summary>
            private DataColumn dcIva;
            private DataColumn dcIvaDiCuiAnniPrec;
            private DataColumn dcIvaDiCuiAnnoCorr;
            private DataColumn dcProAt;
            private DataColumn dcQuadroChiuso;
            /// <summary>
            /// S44, S45 and S46 come before SplitPayment because digits sort before letters in
            /// ordinal order.
            /// </summary>
            private DataColumn dcS44;
            private DataColumn dcS45;
            private DataColumn dcS46;
            private DataColumn dcSplitPayment;
            /// <summary>
            /// Sys_NumArc is a String and Sys_NumDic an Int32, the same types as the columns of the
            /// same names in ds760_005's table.
            /// </summary>
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// VolAff is the last column, at index 75.
            /// </summary>
            private DataColumn dcVolAff;

            /// <summary>
            /// The key 760_015 is the string the data set's InitVars searches Tables for, so the
            /// two change together. NomeDatabase and OrdineAggiornamento get the same values as in
            /// the 760_005 tables of ds760_005 and ds760_005_tmp.
            /// </summary>
            internal _760_015DataTable() : base("760_015")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Columns are added in this exact order, which fixes each index: ChiaveCustom 0,
            /// ChiavePadre 1, AltraIva 2, C_Cos5_17 4, C_GGPeriodo_17 10, C_Spe5_17 15, CapAt 21,
            /// E10AltreSpe 27, E2 46, EsenteIva 58, Iva 64, Sys_NumDic 74, VolAff 75. ItemArray and
            /// any access by position follow these indices. InitVars looks columns up by name and
            /// does not depend on them.
            /// </summary>
            private void InitClass()
            {
                // Each column gets a null expression, so none is computed, and
                // MappingType.Element, so XML output writes it as a child element. No DefaultValue
                // is set and AllowDBNull keeps its default, so a new row holds DBNull in every
                // column until a setter writes it.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                // After the two key columns, the rest follow in ordinal name order. Inserting a
                // column shifts the index of every column after it. For example, a new column
                // whose name sorted before AltraIva would move AltraIva from 2 to 3 and VolAff
                // from 75 to 76, and any code reading ItemArray by position would then read a
                // different column.
                this.dcAltraIva = new DataColumn("AltraIva", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltraIva);
                this.dcAltreOp = new DataColumn("AltreOp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreOp);
                // Decimal columns store the value exactly as given; the column applies no scale or
                // rounding. So 1234.565m stays 1234.565 and is not cut to two decimals.
                this.dcC_Cos5_17 = new DataColumn("C_Cos5_17", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Cos5_17);
                this.dcC_Cos5_18 = new DataColumn("C_Cos5_18", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Cos5_18);
                this.dcC_Cos5_19 = new DataColumn("C_Cos5_19", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Cos5_19);
                this.dcC_Cos5_20 = new DataColumn("C_Cos5_20", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Cos5_20);
                this.dcC_Cos5_21 = new DataColumn("C_Cos5_21", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Cos5_21);
                this.dcC_Cos5_22 = new DataColumn("C_Cos5_22", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Cos5_22);
                // Int16 columns take -32768 to 32767. A larger number written through the row
                // indexer, such as the int 40000, fails the column's conversion with
                // ArgumentException.
                this.dcC_GGPeriodo_17 = new DataColumn("C_GGPeriodo_17", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcC_GGPeriodo_17);
                this.dcC_GGPeriodo_18 = new DataColumn("C_GGPeriodo_18", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcC_GGPeriodo_18);
                this.dcC_GGPeriodo_19 = new DataColumn("C_GGPeriodo_19", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcC_GGPeriodo_19);
                this.dcC_GGPeriodo_20 = new DataColumn("C_GGPeriodo_20", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcC_GGPeriodo_20);
                this.dcC_GGPeriodo_21 = new DataColumn("C_GGPeriodo_21", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcC_GGPeriodo_21);
                // The C_Spe5 group repeats the C_Cos5 layout: six Decimal columns, suffixes 17 to
                // 22, at indices 15 to 20.
                this.dcC_Spe5_17 = new DataColumn("C_Spe5_17", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Spe5_17);
                this.dcC_Spe5_18 = new DataColumn("C_Spe5_18", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Spe5_18);
                this.dcC_Spe5_19 = new DataColumn("C_Spe5_19", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Spe5_19);
                this.dcC_Spe5_20 = new DataColumn("C_Spe5_20", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Spe5_20);
                this.dcC_Spe5_21 = new DataColumn("C_Spe5_21", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Spe5_21);
                this.dcC_Spe5_22 = new DataColumn("C_Spe5_22", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcC_Spe5_22);
                this.dcCapAt = new DataColumn("CapAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapAt);
                // CausaEsclStudi sits between CapAt and CodCom by ordinal comparison. It differs
                // from CapAt at the third letter, p before u, and both differ from CodCom at the
                // second letter, a before o.
                this.dcCausaEsclStudi = new DataColumn("CausaEsclStudi", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCausaEsclStudi);
                // CodCom, at index 23, is a String column like CapAt, with no length limit.
                this.dcCodCom = new DataColumn("CodCom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodCom);
                this.dcCodifNew = new DataColumn("CodifNew", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodifNew);
                this.dcComAt = new DataColumn("ComAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcComAt);
                this.dcDesAtNew = new DataColumn("DesAtNew", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDesAtNew);
                // E10AltreSpe opens the columns named E plus digits. Ordinal order compares "E1"
                // before "E2" whatever follows, so every E10 to E19 column comes ahead of E2 at
                // index 46.
                this.dcE10AltreSpe = new DataColumn("E10AltreSpe", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE10AltreSpe);
                this.dcE10DiCuiBeni = new DataColumn("E10DiCuiBeni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE10DiCuiBeni);
                this.dcE11 = new DataColumn("E11", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE11);
                this.dcE11CoCoCo = new DataColumn("E11CoCoCo", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE11CoCoCo);
                this.dcE12 = new DataColumn("E12", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE12);
                this.dcE12DiCui = new DataColumn("E12DiCui", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE12DiCui);
                this.dcE13 = new DataColumn("E13", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE13);
                this.dcE14 = new DataColumn("E14", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE14);
                this.dcE15Altre = new DataColumn("E15Altre", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE15Altre);
                this.dcE15SpeseAdd = new DataColumn("E15SpeseAdd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE15SpeseAdd);
                this.dcE16Altre = new DataColumn("E16Altre", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE16Altre);
                this.dcE16Man = new DataColumn("E16Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE16Man);
                this.dcE17AltreSpe = new DataColumn("E17AltreSpe", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE17AltreSpe);
                this.dcE17SpeAlbMan = new DataColumn("E17SpeAlbMan", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE17SpeAlbMan);
                this.dcE17SpeServizi = new DataColumn("E17SpeServizi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE17SpeServizi);
                // E18 is Int64 like its neighbours. From E10AltreSpe to E9, every column is added
                // with typeof(Int64).
                this.dcE18 = new DataColumn("E18", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE18);
                this.dcE19Altro = new DataColumn("E19Altro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE19Altro);
                this.dcE19Costi = new DataColumn("E19Costi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE19Costi);
                this.dcE19IMU = new DataColumn("E19IMU", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE19IMU);
                // E2, E24, E3 and E4 show the same rule on numbers: "E24" sorts after "E2" and
                // before "E3", not after E19 as its numeric value would suggest.
                this.dcE2 = new DataColumn("E2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE2);
                this.dcE24 = new DataColumn("E24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE24);
                this.dcE3 = new DataColumn("E3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE3);
                this.dcE4 = new DataColumn("E4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE4);
                this.dcE5Perd = new DataColumn("E5Perd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE5Perd);
                this.dcE7Magg = new DataColumn("E7Magg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE7Magg);
                // E7Magg_29 follows E7Magg because a longer name sorts after its own prefix. It
                // precedes E7Quote because M sorts before Q.
                this.dcE7Magg_29 = new DataColumn("E7Magg_29", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE7Magg_29);
                this.dcE7Quote = new DataColumn("E7Quote", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE7Quote);
                this.dcE8Magg = new DataColumn("E8Magg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE8Magg);
                this.dcE8Magg_29 = new DataColumn("E8Magg_29", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE8Magg_29);
                this.dcE8Oneri = new DataColumn("E8Oneri", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE8Oneri);
                this.dcE9 = new DataColumn("E9", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcE9);
                // EsenteIva comes after E9 because the letter s sorts after every digit.
                this.dcEsenteIva = new DataColumn("EsenteIva", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEsenteIva);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcG17_StudiB = new DataColumn("G17_StudiB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcG17_StudiB);
                this.dcG19_StudiC = new DataColumn("G19_StudiC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcG19_StudiC);
                this.dcH_ValBeniStr = new DataColumn("H_ValBeniStr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcH_ValBeniStr);
                this.dcIndAt = new DataColumn("IndAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndAt);
                this.dcIva = new DataColumn("Iva", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIva);
                this.dcIvaDiCuiAnniPrec = new DataColumn("IvaDiCuiAnniPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIvaDiCuiAnniPrec);
                this.dcIvaDiCuiAnnoCorr = new DataColumn("IvaDiCuiAnnoCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIvaDiCuiAnnoCorr);
                this.dcProAt = new DataColumn("ProAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcProAt);
                this.dcQuadroChiuso = new DataColumn("QuadroChiuso", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcQuadroChiuso);
                this.dcS44 = new DataColumn("S44", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS44);
                this.dcS45 = new DataColumn("S45", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS45);
                this.dcS46 = new DataColumn("S46", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS46);
                // SplitPayment is an Int64 column, read as long rather than as a String or
                // Boolean.
                this.dcSplitPayment = new DataColumn("SplitPayment", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSplitPayment);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the only Int32 column, and its row property is int, so the types
                // match exactly.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // VolAff is added last, so it gets index 75, which is Columns.Count - 1 for the 76
                // columns InitClass adds.
                this.dcVolAff = new DataColumn("VolAff", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVolAff);
            }

            /// <summary>
            /// Used after a clone; each line re-reads a field from Columns by name. A name missing
            /// from Columns leaves its field null. Its Column property then returns null, and the
            /// row property that indexes with it throws ArgumentNullException.
            /// </summary>
            internal void InitVars()
            {
                // Every column InitClass adds has a line here. A column left out would keep, in a
                // clone, the reference made by the clone's constructor instead of the column
                // base.Clone placed in Columns. Rows of the clone would then index with a column
                // they do not own, and the row indexer would reject it.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcAltraIva = base.Columns["AltraIva"];
                this.dcAltreOp = base.Columns["AltreOp"];
                this.dcC_Cos5_17 = base.Columns["C_Cos5_17"];
                this.dcC_Cos5_18 = base.Columns["C_Cos5_18"];
                this.dcC_Cos5_19 = base.Columns["C_Cos5_19"];
                this.dcC_Cos5_20 = base.Columns["C_Cos5_20"];
                this.dcC_Cos5_21 = base.Columns["C_Cos5_21"];
                this.dcC_Cos5_22 = base.Columns["C_Cos5_22"];
                // The C_GGPeriodo lookups use the same names as InitClass. A column renamed in one
                // place but not the other makes this lookup return null.
                this.dcC_GGPeriodo_17 = base.Columns["C_GGPeriodo_17"];
                this.dcC_GGPeriodo_18 = base.Columns["C_GGPeriodo_18"];
                this.dcC_GGPeriodo_19 = base.Columns["C_GGPeriodo_19"];
                this.dcC_GGPeriodo_20 = base.Columns["C_GGPeriodo_20"];
                this.dcC_GGPeriodo_21 = base.Columns["C_GGPeriodo_21"];
                this.dcC_Spe5_17 = base.Columns["C_Spe5_17"];
                this.dcC_Spe5_18 = base.Columns["C_Spe5_18"];
                this.dcC_Spe5_19 = base.Columns["C_Spe5_19"];
                this.dcC_Spe5_20 = base.Columns["C_Spe5_20"];
                this.dcC_Spe5_21 = base.Columns["C_Spe5_21"];
                this.dcC_Spe5_22 = base.Columns["C_Spe5_22"];
                this.dcCapAt = base.Columns["CapAt"];
                this.dcCausaEsclStudi = base.Columns["CausaEsclStudi"];
                this.dcCodCom = base.Columns["CodCom"];
                this.dcCodifNew = base.Columns["CodifNew"];
                this.dcComAt = base.Columns["ComAt"];
                this.dcDesAtNew = base.Columns["DesAtNew"];
                this.dcE10AltreSpe = base.Columns["E10AltreSpe"];
                this.dcE10DiCuiBeni = base.Columns["E10DiCuiBeni"];
                this.dcE11 = base.Columns["E11"];
                this.dcE11CoCoCo = base.Columns["E11CoCoCo"];
                this.dcE12 = base.Columns["E12"];
                this.dcE12DiCui = base.Columns["E12DiCui"];
                this.dcE13 = base.Columns["E13"];
                this.dcE14 = base.Columns["E14"];
                this.dcE15Altre = base.Columns["E15Altre"];
                this.dcE15SpeseAdd = base.Columns["E15SpeseAdd"];
                this.dcE16Altre = base.Columns["E16Altre"];
                this.dcE16Man = base.Columns["E16Man"];
                this.dcE17AltreSpe = base.Columns["E17AltreSpe"];
                this.dcE17SpeAlbMan = base.Columns["E17SpeAlbMan"];
                this.dcE17SpeServizi = base.Columns["E17SpeServizi"];
                this.dcE18 = base.Columns["E18"];
                this.dcE19Altro = base.Columns["E19Altro"];
                this.dcE19Costi = base.Columns["E19Costi"];
                this.dcE19IMU = base.Columns["E19IMU"];
                // E2 is re-read here by name, so its position, 46, plays no part.
                this.dcE2 = base.Columns["E2"];
                this.dcE24 = base.Columns["E24"];
                this.dcE3 = base.Columns["E3"];
                this.dcE4 = base.Columns["E4"];
                this.dcE5Perd = base.Columns["E5Perd"];
                this.dcE7Magg = base.Columns["E7Magg"];
                this.dcE7Magg_29 = base.Columns["E7Magg_29"];
                this.dcE7Quote = base.Columns["E7Quote"];
                this.dcE8Magg = base.Columns["E8Magg"];
                this.dcE8Magg_29 = base.Columns["E8Magg_29"];
                this.dcE8Oneri = base.Columns["E8Oneri"];
                this.dcE9 = base.Columns["E9"];
                this.dcEsenteIva = base.Columns["EsenteIva"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcG17_StudiB = base.Columns["G17_StudiB"];
                this.dcG19_StudiC = base.Columns["G19_StudiC"];
                this.dcH_ValBeniStr = base.Columns["H_ValBeniStr"];
                this.dcIndAt = base.Columns["IndAt"];
                this.dcIva = base.Columns["Iva"];
                this.dcIvaDiCuiAnniPrec = base.Columns["IvaDiCuiAnniPrec"];
                this.dcIvaDiCuiAnnoCorr = base.Columns["IvaDiCuiAnnoCorr"];
                this.dcProAt = base.Columns["ProAt"];
                this.dcQuadroChiuso = base.Columns["QuadroChiuso"];
                this.dcS44 = base.Columns["S44"];
                this.dcS45 = base.Columns["S45"];
                this.dcS46 = base.Columns["S46"];
                this.dcSplitPayment = base.Columns["SplitPayment"];
                // Sys_NumArc and Sys_NumDic are looked up by the same names as in ds760_005's
                // InitVars.
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcVolAff = base.Columns["VolAff"];
            }

            /// <summary>
            /// The Column properties hand out the fields. Each row accessor below indexes its row
            /// with one of them and passes that column's ColumnName to the helper it calls.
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
            /// AltraIvaColumn is the first column of the name-ordered stretch, at index 2. The
            /// AltraIva row property uses this same object, so replacing the field changes what
            /// AltraIva reads and writes.
            /// </summary>
            public DataColumn AltraIvaColumn
            {
                get { return this.dcAltraIva; }
            }

            public DataColumn AltreOpColumn
            {
                get { return this.dcAltreOp; }
            }

            public DataColumn C_Cos5_17Column
            {
                get { return this.dcC_Cos5_17; }
            }

            public DataColumn C_Cos5_18Column
            {
                get { return this.dcC_Cos5_18; }
            }

            public DataColumn C_Cos5_19Column
            {
                get { return this.dcC_Cos5_19; }
            }

            public DataColumn C_Cos5_20Column
            {
                get { return this.dcC_Cos5_20; }
            }

            public DataColumn C_Cos5_21Column
            {
                get { return this.dcC_Cos5_21; }
            }

            public DataColumn C_Cos5_22Column
            {
                get { return this.dcC_Cos5_22; }
            }

            /// <summary>
            /// Returns the first Int16 column of the C_GGPeriodo group, at index 10. The group has
            /// no suffix 22, so there is no C_GGPeriodo_22Column.
            /// </summary>
            public DataColumn C_GGPeriodo_17Column
            {
                get { return this.dcC_GGPeriodo_17; }
            }

            public DataColumn C_GGPeriodo_18Column
            {
                get { return this.dcC_GGPeriodo_18; }
            }

            public DataColumn C_GGPeriodo_19Column
            {
                get { return this.dcC_GGPeriodo_19; }
            }

            public DataColumn C_GGPeriodo_20Column
            {
                get { return this.dcC_GGPeriodo_20; }
            }

            public DataColumn C_GGPeriodo_21Column
            {
                get { return this.dcC_GGPeriodo_21; }
            }

            /// <summary>
            /// Returns the first C_Spe5 column, at index 15. The six C_Spe5 Column properties
            /// mirror the six C_Cos5 ones at indices 4 to 9.
            /// </summary>
            public DataColumn C_Spe5_17Column
            {
                get { return this.dcC_Spe5_17; }
            }

            public DataColumn C_Spe5_18Column
            {
                get { return this.dcC_Spe5_18; }
            }

            public DataColumn C_Spe5_19Column
            {
                get { return this.dcC_Spe5_19; }
            }

            public DataColumn C_Spe5_20Column
            {
                get { return this.dcC_Spe5_20; }
            }

            public DataColumn C_Spe5_21Column
            {
                get { return this.dcC_Spe5_21; }
            }

            public DataColumn C_Spe5_22Column
            {
                get { return this.dcC_Spe5_22; }
            }

            public DataColumn CapAtColumn
            {
                get { return this.dcCapAt; }
            }

            /// <summary>
            /// CausaEsclStudiColumn returns an Int16 column, so a row filter comparing it with 1000
            /// compares numbers, not text.
            /// </summary>
            public DataColumn CausaEsclStudiColumn
            {
                get { return this.dcCausaEsclStudi; }
            }

            public DataColumn CodComColumn
            {
                get { return this.dcCodCom; }
            }

            public DataColumn CodifNewColumn
            {
                get { return this.dcCodifNew; }
            }

            public DataColumn ComAtColumn
            {
                get { return this.dcComAt; }
            }

            public DataColumn DesAtNewColumn
            {
                get { return this.dcDesAtNew; }
            }

            /// <summary>
            /// E10AltreSpeColumn returns the column at index 27. It starts the run of Column
            /// properties for names of E plus digits, which ends with E9Column at 57.
            /// </summary>
            public DataColumn E10AltreSpeColumn
            {
                get { return this.dcE10AltreSpe; }
            }

            public DataColumn E10DiCuiBeniColumn
            {
                get { return this.dcE10DiCuiBeni; }
            }

            public DataColumn E11Column
            {
                get { return this.dcE11; }
            }

            public DataColumn E11CoCoCoColumn
            {
                get { return this.dcE11CoCoCo; }
            }

            public DataColumn E12Column
            {
                get { return this.dcE12; }
            }

            public DataColumn E12DiCuiColumn
            {
                get { return this.dcE12DiCui; }
            }

            public DataColumn E13Column
            {
                get { return this.dcE13; }
            }

            public DataColumn E14Column
            {
                get { return this.dcE14; }
            }

            public DataColumn E15AltreColumn
            {
                get { return this.dcE15Altre; }
            }

            public DataColumn E15SpeseAddColumn
            {
                get { return this.dcE15SpeseAdd; }
            }

            public DataColumn E16AltreColumn
            {
                get { return this.dcE16Altre; }
            }

            public DataColumn E16ManColumn
            {
                get { return this.dcE16Man; }
            }

            public DataColumn E17AltreSpeColumn
            {
                get { return this.dcE17AltreSpe; }
            }

            public DataColumn E17SpeAlbManColumn
            {
                get { return this.dcE17SpeAlbMan; }
            }

            public DataColumn E17SpeServiziColumn
            {
                get { return this.dcE17SpeServizi; }
            }

            public DataColumn E18Column
            {
                get { return this.dcE18; }
            }

            public DataColumn E19AltroColumn
            {
                get { return this.dcE19Altro; }
            }

            public DataColumn E19CostiColumn
            {
                get { return this.dcE19Costi; }
            }

            public DataColumn E19IMUColumn
            {
                get { return this.dcE19IMU; }
            }

            public DataColumn E2Column
            {
                get { return this.dcE2; }
            }

            /// <summary>
            /// E24Column returns the column at index 47, between E2 at 46 and E3 at 48.
            /// </summary>
            public DataColumn E24Column
            {
                get { return this.dcE24; }
            }

            public DataColumn E3Column
            {
                get { return this.dcE3; }
            }

            public DataColumn E4Column
            {
                get { return this.dcE4; }
            }

            public DataColumn E5PerdColumn
            {
                get { return this.dcE5Perd; }
            }

            public DataColumn E7MaggColumn
            {
                get { return this.dcE7Magg; }
            }

            public DataColumn E7Magg_29Column
            {
                get { return this.dcE7Magg_29; }
            }

            public DataColumn E7QuoteColumn
            {
                get { return this.dcE7Quote; }
            }

            public DataColumn E8MaggColumn
            {
                get { return this.dcE8Magg; }
            }

            public DataColumn E8Magg_29Column
            {
                get { return this.dcE8Magg_29; }
            }

            public DataColumn E8OneriColumn
            {
                get { return this.dcE8Oneri; }
            }

            public DataColumn E9Column
            {
                get { return this.dcE9; }
            }

            /// <summary>
            /// EsenteIvaColumn returns a String column, so a row filter on it compares text, for
            /// example EsenteIva = 'S'.
            /// </summary>
            public DataColumn EsenteIvaColumn
            {
                get { return this.dcEsenteIva; }
            }

            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

            public DataColumn G17_StudiBColumn
            {
                get { return this.dcG17_StudiB; }
            }

            public DataColumn G19_StudiCColumn
            {
                get { return this.dcG19_StudiC; }
            }

            public DataColumn H_ValBeniStrColumn
            {
                get { return this.dcH_ValBeniStr; }
            }

            public DataColumn IndAtColumn
            {
                get { return this.dcIndAt; }
            }

            /// <summary>
            /// IvaColumn and the two IvaDiCui Column properties return three separate Int64
            /// columns, at indices 64 to 66.
            /// </summary>
            public DataColumn IvaColumn
            {
                get { return this.dcIva; }
            }

            public DataColumn IvaDiCuiAnniPrecColumn
            {
                get { return this.dcIvaDiCuiAnniPrec; }
            }

            public DataColumn IvaDiCuiAnnoCorrColumn
            {
                get { return this.dcIvaDiCuiAnnoCorr; }
            }

            public DataColumn ProAtColumn
            {
                get { return this.dcProAt; }
            }

            public DataColumn QuadroChiusoColumn
            {
                get { return this.dcQuadroChiuso; }
            }

            /// <summary>
            /// S44Column to S46Column return the Int64 columns at indices 69 to 71.
            /// </summary>
            public DataColumn S44Column
            {
                get { return this.dcS44; }
            }

            public DataColumn S45Column
            {
                get { return this.dcS45; }
            }

            public DataColumn S46Column
            {
                get { return this.dcS46; }
            }

            /// <summary>
            /// SplitPaymentColumn returns an Int64 column, so a row filter such as SplitPayment
            /// &gt; 0 compares numbers.
            /// </summary>
            public DataColumn SplitPaymentColumn
            {
                get { return this.dcSplitPayment; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            /// <summary>
            /// VolAffColumn returns the last column, index 75, the same index Columns.Count - 1
            /// gives while the table holds exactly the columns InitClass added.
            /// </summary>
            public DataColumn VolAffColumn
            {
                get { return this.dcVolAff; }
            }

            /// <summary>
            /// Rows.Count includes rows marked deleted until their changes are accepted. After
            /// Delete on one of three rows, Count still returns 3.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The cast holds because NewRowFromBuilder builds every row of this table as
            /// _760_015Row. An index outside 0 to Count - 1 throws IndexOutOfRangeException from
            /// Rows.
            /// </summary>
            public _760_015Row this[int index]
            {
                get { return (_760_015Row)this.Rows[index]; }
            }

            /// <summary>
            /// base.Clone copies the columns but no rows and builds them itself. InitVars then
            /// rebinds every column field to the clone's own columns before the clone is returned,
            /// so rows later added to the clone index with columns it owns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_015DataTable cln = (_760_015DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row has every column set to DBNull and is detached. It is not counted by
            /// Count or returned by the enumerator until Add_760_015Row puts it in Rows.
            /// </summary>
            public _760_015Row New_760_015Row()
            {
                return (_760_015Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws ArgumentNullException for null, and ArgumentException for a row that
            /// already belongs to this table or another one. So a row can be added once, and only
            /// to the table that created it.
            /// </summary>
            public void Add_760_015Row(_760_015Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Lets foreach walk the table directly, with each item a _760_015Row. Rows marked
            /// deleted are included, and reading a field of one through its current version throws
            /// DeletedRowInaccessibleException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Each row this table builds comes from here, whether through NewRow or while loading
            /// or importing data. The casts in the indexer and in New_760_015Row rely on this.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_015Row(builder);
            }

            /// <summary>
            /// Names the same row class that NewRowFromBuilder builds, so typed row arrays the
            /// table creates use it.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_015Row);
            }
        }

        public partial class _760_015Row : DataRowBase
        {
            /// <summary>
            /// The row's own table, cached once so each accessor reaches the column fields without
            /// casting Table every time.
            /// </summary>
            private _760_015DataTable dt760_015;

            internal _760_015Row(DataRowBuilder rb) : base(rb)
            {
                // The builder belongs to the table creating the row, so Table is that table. The
                // cast holds for every row NewRowFromBuilder makes.
                this.dt760_015 = (_760_015DataTable)this.Table;
            }

            /// <summary>
            /// InitClass sets no primary key or unique constraint, so two rows may carry the same
            /// ChiaveCustom, and the same goes for ChiavePadre.
            /// </summary>
            public string ChiaveCustom
            {
                // Getters pass the raw item, which is DBNull on a row not yet written, together
                // with the column name. Turning that into a string is left to GetFieldString.
                get { return this.GetFieldString(this[this.dt760_015.ChiaveCustomColumn], this.dt760_015.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Setters read the current item first and let SetField update it by reference,
                    // given the new value and the column name. They then write back whatever
                    // objValue holds, whether SetField changed it or not. Every property setter in
                    // this class follows these three steps.
                    object objValue = this[this.dt760_015.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_015.ChiaveCustomColumn.ColumnName);
                    // The write-back goes through the row indexer, which converts to the column's
                    // type and raises the table's ColumnChanging and ColumnChanged events.
                    // Handlers therefore see each property assignment that reaches this line.
                    this[this.dt760_015.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_015.ChiavePadreColumn], this.dt760_015.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_015.ChiavePadreColumn.ColumnName);
                    this[this.dt760_015.ChiavePadreColumn] = objValue;
                }
            }

            public long AltraIva
            {
                // Long getters pass a third argument, false, to GetFieldlong. The String, short
                // and int getters in this class call their helpers with two arguments only.
                get { return this.GetFieldlong(this[this.dt760_015.AltraIvaColumn], this.dt760_015.AltraIvaColumn.ColumnName, false); }
                set
                {
                    // AltraIva's column is Int64, so the value SetField leaves in objValue must
                    // convert to Int64. Otherwise the indexer below throws ArgumentException and
                    // the column keeps its old value.
                    object objValue = this[this.dt760_015.AltraIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_015.AltraIvaColumn.ColumnName);
                    this[this.dt760_015.AltraIvaColumn] = objValue;
                }
            }

            public long AltreOp
            {
                get { return this.GetFieldlong(this[this.dt760_015.AltreOpColumn], this.dt760_015.AltreOpColumn.ColumnName, false); }
                set
                {
                    // A long property accepts values beyond the Int32 range. AltreOp = 3000000000
                    // fits its Int64 column, while the same number is past the 2147483647 limit of
                    // Sys_NumDic.
                    object objValue = this[this.dt760_015.AltreOpColumn];
                    this.SetField(ref objValue, value, this.dt760_015.AltreOpColumn.ColumnName);
                    this[this.dt760_015.AltreOpColumn] = objValue;
                }
            }

            public decimal C_Cos5_17
            {
                // Decimal getters likewise pass false as a third argument, here to GetFieldDec.
                get { return this.GetFieldDec(this[this.dt760_015.C_Cos5_17Column], this.dt760_015.C_Cos5_17Column.ColumnName, false); }
                set
                {
                    // The value reaches a Decimal column, so 1234.56m is stored as 1234.56, with
                    // no conversion through double.
                    object objValue = this[this.dt760_015.C_Cos5_17Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Cos5_17Column.ColumnName);
                    this[this.dt760_015.C_Cos5_17Column] = objValue;
                }
            }

            public decimal C_Cos5_18
            {
                get { return this.GetFieldDec(this[this.dt760_015.C_Cos5_18Column], this.dt760_015.C_Cos5_18Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Cos5_18Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Cos5_18Column.ColumnName);
                    this[this.dt760_015.C_Cos5_18Column] = objValue;
                }
            }

            public decimal C_Cos5_19
            {
                // Reads the Decimal column at index 6 through GetFieldDec with false, as every
                // decimal getter in this class does.
                get { return this.GetFieldDec(this[this.dt760_015.C_Cos5_19Column], this.dt760_015.C_Cos5_19Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Cos5_19Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Cos5_19Column.ColumnName);
                    this[this.dt760_015.C_Cos5_19Column] = objValue;
                }
            }

            public decimal C_Cos5_20
            {
                get { return this.GetFieldDec(this[this.dt760_015.C_Cos5_20Column], this.dt760_015.C_Cos5_20Column.ColumnName, false); }
                set
                {
                    // Writes a decimal into one of the six C_Cos5 columns. Setting C_Cos5_20 = 0m
                    // stores zero, a value distinct from the DBNull a new row starts with.
                    object objValue = this[this.dt760_015.C_Cos5_20Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Cos5_20Column.ColumnName);
                    this[this.dt760_015.C_Cos5_20Column] = objValue;
                }
            }

            public decimal C_Cos5_21
            {
                get { return this.GetFieldDec(this[this.dt760_015.C_Cos5_21Column], this.dt760_015.C_Cos5_21Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Cos5_21Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Cos5_21Column.ColumnName);
                    this[this.dt760_015.C_Cos5_21Column] = objValue;
                }
            }

            public decimal C_Cos5_22
            {
                // C_Cos5_22 has a C_Spe5_22 counterpart further down, but no C_GGPeriodo_22 one.
                get { return this.GetFieldDec(this[this.dt760_015.C_Cos5_22Column], this.dt760_015.C_Cos5_22Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Cos5_22Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Cos5_22Column.ColumnName);
                    this[this.dt760_015.C_Cos5_22Column] = objValue;
                }
            }

            public short C_GGPeriodo_17
            {
                // GetFieldShort takes two arguments, like GetFieldString, without the false passed
                // to the long and decimal helpers.
                get { return this.GetFieldShort(this[this.dt760_015.C_GGPeriodo_17Column], this.dt760_015.C_GGPeriodo_17Column.ColumnName); }
                set
                {
                    // The short property type bounds the value before SetField sees it. 366 fits,
                    // while (short)40000 in an unchecked context wraps to -25536, since 40000 -
                    // 65536 = -25536, and that is the value passed on.
                    object objValue = this[this.dt760_015.C_GGPeriodo_17Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_GGPeriodo_17Column.ColumnName);
                    this[this.dt760_015.C_GGPeriodo_17Column] = objValue;
                }
            }

            public short C_GGPeriodo_18
            {
                get { return this.GetFieldShort(this[this.dt760_015.C_GGPeriodo_18Column], this.dt760_015.C_GGPeriodo_18Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.C_GGPeriodo_18Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_GGPeriodo_18Column.ColumnName);
                    this[this.dt760_015.C_GGPeriodo_18Column] = objValue;
                }
            }

            public short C_GGPeriodo_19
            {
                // C_GGPeriodo_19 reads index 12 as short. Each of the five C_GGPeriodo getters
                // passes only the item and the column name.
                get { return this.GetFieldShort(this[this.dt760_015.C_GGPeriodo_19Column], this.dt760_015.C_GGPeriodo_19Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.C_GGPeriodo_19Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_GGPeriodo_19Column.ColumnName);
                    this[this.dt760_015.C_GGPeriodo_19Column] = objValue;
                }
            }

            public short C_GGPeriodo_20
            {
                get { return this.GetFieldShort(this[this.dt760_015.C_GGPeriodo_20Column], this.dt760_015.C_GGPeriodo_20Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.C_GGPeriodo_20Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_GGPeriodo_20Column.ColumnName);
                    this[this.dt760_015.C_GGPeriodo_20Column] = objValue;
                }
            }

            public short C_GGPeriodo_21
            {
                // The last of the C_GGPeriodo properties, at column index 14; C_Spe5_17 follows at
                // 15.
                get { return this.GetFieldShort(this[this.dt760_015.C_GGPeriodo_21Column], this.dt760_015.C_GGPeriodo_21Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.C_GGPeriodo_21Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_GGPeriodo_21Column.ColumnName);
                    this[this.dt760_015.C_GGPeriodo_21Column] = objValue;
                }
            }

            public decimal C_Spe5_17
            {
                // Follows the same pattern as the C_Cos5 properties, over the six C_Spe5 Decimal
                // columns. A row can hold a value in C_Spe5_17 while C_Cos5_17 stays DBNull, since
                // each setter writes only its own column.
                get { return this.GetFieldDec(this[this.dt760_015.C_Spe5_17Column], this.dt760_015.C_Spe5_17Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Spe5_17Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Spe5_17Column.ColumnName);
                    this[this.dt760_015.C_Spe5_17Column] = objValue;
                }
            }

            public decimal C_Spe5_18
            {
                get { return this.GetFieldDec(this[this.dt760_015.C_Spe5_18Column], this.dt760_015.C_Spe5_18Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Spe5_18Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Spe5_18Column.ColumnName);
                    this[this.dt760_015.C_Spe5_18Column] = objValue;
                }
            }

            public decimal C_Spe5_19
            {
                // C_Spe5_19 reads index 17. The C_Spe5 getters differ from the C_Cos5 ones only in
                // the column they pass.
                get { return this.GetFieldDec(this[this.dt760_015.C_Spe5_19Column], this.dt760_015.C_Spe5_19Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Spe5_19Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Spe5_19Column.ColumnName);
                    this[this.dt760_015.C_Spe5_19Column] = objValue;
                }
            }

            public decimal C_Spe5_20
            {
                get { return this.GetFieldDec(this[this.dt760_015.C_Spe5_20Column], this.dt760_015.C_Spe5_20Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Spe5_20Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Spe5_20Column.ColumnName);
                    this[this.dt760_015.C_Spe5_20Column] = objValue;
                }
            }

            public decimal C_Spe5_21
            {
                get { return this.GetFieldDec(this[this.dt760_015.C_Spe5_21Column], this.dt760_015.C_Spe5_21Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Spe5_21Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Spe5_21Column.ColumnName);
                    this[this.dt760_015.C_Spe5_21Column] = objValue;
                }
            }

            public decimal C_Spe5_22
            {
                // C_Spe5_22 is the last Decimal property, at column index 20. CapAt at 21 starts
                // the String columns of this stretch.
                get { return this.GetFieldDec(this[this.dt760_015.C_Spe5_22Column], this.dt760_015.C_Spe5_22Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.C_Spe5_22Column];
                    this.SetField(ref objValue, value, this.dt760_015.C_Spe5_22Column.ColumnName);
                    this[this.dt760_015.C_Spe5_22Column] = objValue;
                }
            }

            public string CapAt
            {
                // CapAt, like every String property here, reads through GetFieldString and writes
                // text of any length, since MaxLength stays -1.
                get { return this.GetFieldString(this[this.dt760_015.CapAtColumn], this.dt760_015.CapAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.CapAtColumn];
                    this.SetField(ref objValue, value, this.dt760_015.CapAtColumn.ColumnName);
                    this[this.dt760_015.CapAtColumn] = objValue;
                }
            }

            public short CausaEsclStudi
            {
                // Read through GetFieldShort like the C_GGPeriodo group, since CausaEsclStudi's
                // column is Int16.
                get { return this.GetFieldShort(this[this.dt760_015.CausaEsclStudiColumn], this.dt760_015.CausaEsclStudiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.CausaEsclStudiColumn];
                    this.SetField(ref objValue, value, this.dt760_015.CausaEsclStudiColumn.ColumnName);
                    this[this.dt760_015.CausaEsclStudiColumn] = objValue;
                }
            }

            public string CodCom
            {
                // CodCom, CodifNew, ComAt and DesAtNew are consecutive String columns at indices
                // 23 to 26, with the same getter and setter pattern.
                get { return this.GetFieldString(this[this.dt760_015.CodComColumn], this.dt760_015.CodComColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.CodComColumn];
                    this.SetField(ref objValue, value, this.dt760_015.CodComColumn.ColumnName);
                    this[this.dt760_015.CodComColumn] = objValue;
                }
            }

            public string CodifNew
            {
                // CodifNew is a plain String column like CodCom. Nothing here relates it to any
                // other column.
                get { return this.GetFieldString(this[this.dt760_015.CodifNewColumn], this.dt760_015.CodifNewColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.CodifNewColumn];
                    this.SetField(ref objValue, value, this.dt760_015.CodifNewColumn.ColumnName);
                    this[this.dt760_015.CodifNewColumn] = objValue;
                }
            }

            public string ComAt
            {
                get { return this.GetFieldString(this[this.dt760_015.ComAtColumn], this.dt760_015.ComAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.ComAtColumn];
                    this.SetField(ref objValue, value, this.dt760_015.ComAtColumn.ColumnName);
                    this[this.dt760_015.ComAtColumn] = objValue;
                }
            }

            public string DesAtNew
            {
                get { return this.GetFieldString(this[this.dt760_015.DesAtNewColumn], this.dt760_015.DesAtNewColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.DesAtNewColumn];
                    this.SetField(ref objValue, value, this.dt760_015.DesAtNewColumn.ColumnName);
                    this[this.dt760_015.DesAtNewColumn] = objValue;
                }
            }

            public long E10AltreSpe
            {
                // The first of the long properties over the columns named E plus digits, indices
                // 27 to 57, each read through GetFieldlong with false.
                get { return this.GetFieldlong(this[this.dt760_015.E10AltreSpeColumn], this.dt760_015.E10AltreSpeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E10AltreSpeColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E10AltreSpeColumn.ColumnName);
                    this[this.dt760_015.E10AltreSpeColumn] = objValue;
                }
            }

            public long E10DiCuiBeni
            {
                // E10DiCuiBeni, at index 28, follows E10AltreSpe at 27 because A sorts before D.
                get { return this.GetFieldlong(this[this.dt760_015.E10DiCuiBeniColumn], this.dt760_015.E10DiCuiBeniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E10DiCuiBeniColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E10DiCuiBeniColumn.ColumnName);
                    this[this.dt760_015.E10DiCuiBeniColumn] = objValue;
                }
            }

            public long E11
            {
                get { return this.GetFieldlong(this[this.dt760_015.E11Column], this.dt760_015.E11Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E11Column];
                    this.SetField(ref objValue, value, this.dt760_015.E11Column.ColumnName);
                    this[this.dt760_015.E11Column] = objValue;
                }
            }

            public long E11CoCoCo
            {
                // E11CoCoCo sorts after E11, its prefix, and before E12.
                get { return this.GetFieldlong(this[this.dt760_015.E11CoCoCoColumn], this.dt760_015.E11CoCoCoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E11CoCoCoColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E11CoCoCoColumn.ColumnName);
                    this[this.dt760_015.E11CoCoCoColumn] = objValue;
                }
            }

            public long E12
            {
                // E12, at index 31, comes before E12DiCui at 32, since a name sorts before any
                // longer name it prefixes.
                get { return this.GetFieldlong(this[this.dt760_015.E12Column], this.dt760_015.E12Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E12Column];
                    this.SetField(ref objValue, value, this.dt760_015.E12Column.ColumnName);
                    this[this.dt760_015.E12Column] = objValue;
                }
            }

            public long E12DiCui
            {
                get { return this.GetFieldlong(this[this.dt760_015.E12DiCuiColumn], this.dt760_015.E12DiCuiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E12DiCuiColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E12DiCuiColumn.ColumnName);
                    this[this.dt760_015.E12DiCuiColumn] = objValue;
                }
            }

            public long E13
            {
                // E13, at index 33, reads its Int64 column through GetFieldlong and returns the
                // long that helper gives back.
                get { return this.GetFieldlong(this[this.dt760_015.E13Column], this.dt760_015.E13Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E13Column];
                    this.SetField(ref objValue, value, this.dt760_015.E13Column.ColumnName);
                    this[this.dt760_015.E13Column] = objValue;
                }
            }

            public long E14
            {
                get { return this.GetFieldlong(this[this.dt760_015.E14Column], this.dt760_015.E14Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E14Column];
                    this.SetField(ref objValue, value, this.dt760_015.E14Column.ColumnName);
                    this[this.dt760_015.E14Column] = objValue;
                }
            }

            public long E15Altre
            {
                get { return this.GetFieldlong(this[this.dt760_015.E15AltreColumn], this.dt760_015.E15AltreColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E15AltreColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E15AltreColumn.ColumnName);
                    this[this.dt760_015.E15AltreColumn] = objValue;
                }
            }

            public long E15SpeseAdd
            {
                // Each setter writes only its own column. E15SpeseAdd and E15Altre, for example,
                // are never summed or compared in this class.
                get { return this.GetFieldlong(this[this.dt760_015.E15SpeseAddColumn], this.dt760_015.E15SpeseAddColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E15SpeseAddColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E15SpeseAddColumn.ColumnName);
                    this[this.dt760_015.E15SpeseAddColumn] = objValue;
                }
            }

            public long E16Altre
            {
                get { return this.GetFieldlong(this[this.dt760_015.E16AltreColumn], this.dt760_015.E16AltreColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E16AltreColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E16AltreColumn.ColumnName);
                    this[this.dt760_015.E16AltreColumn] = objValue;
                }
            }

            public long E16Man
            {
                get { return this.GetFieldlong(this[this.dt760_015.E16ManColumn], this.dt760_015.E16ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E16ManColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E16ManColumn.ColumnName);
                    this[this.dt760_015.E16ManColumn] = objValue;
                }
            }

            public long E17AltreSpe
            {
                // E17 has three columns, E17AltreSpe, E17SpeAlbMan and E17SpeServizi, at indices
                // 39 to 41.
                get { return this.GetFieldlong(this[this.dt760_015.E17AltreSpeColumn], this.dt760_015.E17AltreSpeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E17AltreSpeColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E17AltreSpeColumn.ColumnName);
                    this[this.dt760_015.E17AltreSpeColumn] = objValue;
                }
            }

            public long E17SpeAlbMan
            {
                get { return this.GetFieldlong(this[this.dt760_015.E17SpeAlbManColumn], this.dt760_015.E17SpeAlbManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E17SpeAlbManColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E17SpeAlbManColumn.ColumnName);
                    this[this.dt760_015.E17SpeAlbManColumn] = objValue;
                }
            }

            public long E17SpeServizi
            {
                // E17SpeServizi follows E17SpeAlbMan because, after the common E17Spe, A sorts
                // before S.
                get { return this.GetFieldlong(this[this.dt760_015.E17SpeServiziColumn], this.dt760_015.E17SpeServiziColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E17SpeServiziColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E17SpeServiziColumn.ColumnName);
                    this[this.dt760_015.E17SpeServiziColumn] = objValue;
                }
            }

            public long E18
            {
                get { return this.GetFieldlong(this[this.dt760_015.E18Column], this.dt760_015.E18Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E18Column];
                    this.SetField(ref objValue, value, this.dt760_015.E18Column.ColumnName);
                    this[this.dt760_015.E18Column] = objValue;
                }
            }

            public long E19Altro
            {
                // E19Altro, at index 43, opens the three E19 columns, which ordinal order places
                // as Altro, Costi, IMU.
                get { return this.GetFieldlong(this[this.dt760_015.E19AltroColumn], this.dt760_015.E19AltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E19AltroColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E19AltroColumn.ColumnName);
                    this[this.dt760_015.E19AltroColumn] = objValue;
                }
            }

            public long E19Costi
            {
                // E19Costi sits between E19Altro and E19IMU, at index 44.
                get { return this.GetFieldlong(this[this.dt760_015.E19CostiColumn], this.dt760_015.E19CostiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E19CostiColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E19CostiColumn.ColumnName);
                    this[this.dt760_015.E19CostiColumn] = objValue;
                }
            }

            public long E19IMU
            {
                // E19IMU is at index 45, directly before E2 at 46, a result of ordinal ordering.
                get { return this.GetFieldlong(this[this.dt760_015.E19IMUColumn], this.dt760_015.E19IMUColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E19IMUColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E19IMUColumn.ColumnName);
                    this[this.dt760_015.E19IMUColumn] = objValue;
                }
            }

            public long E2
            {
                get { return this.GetFieldlong(this[this.dt760_015.E2Column], this.dt760_015.E2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E2Column];
                    this.SetField(ref objValue, value, this.dt760_015.E2Column.ColumnName);
                    this[this.dt760_015.E2Column] = objValue;
                }
            }

            public long E24
            {
                // E24 is at index 47 and E3 at index 48. Code that reads ItemArray by position
                // follows this order, not the numeric order of the suffixes.
                get { return this.GetFieldlong(this[this.dt760_015.E24Column], this.dt760_015.E24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E24Column];
                    this.SetField(ref objValue, value, this.dt760_015.E24Column.ColumnName);
                    this[this.dt760_015.E24Column] = objValue;
                }
            }

            public long E3
            {
                // E3, at index 48, follows E24 because the second characters compare 2 before 3,
                // whatever comes after.
                get { return this.GetFieldlong(this[this.dt760_015.E3Column], this.dt760_015.E3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E3Column];
                    this.SetField(ref objValue, value, this.dt760_015.E3Column.ColumnName);
                    this[this.dt760_015.E3Column] = objValue;
                }
            }

            public long E4
            {
                get { return this.GetFieldlong(this[this.dt760_015.E4Column], this.dt760_015.E4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E4Column];
                    this.SetField(ref objValue, value, this.dt760_015.E4Column.ColumnName);
                    this[this.dt760_015.E4Column] = objValue;
                }
            }

            public long E5Perd
            {
                get { return this.GetFieldlong(this[this.dt760_015.E5PerdColumn], this.dt760_015.E5PerdColumn.ColumnName, false); }
                set
                {
                    // Neither the Int64 column nor this setter's write-back limits the sign, so a
                    // value such as -2500 can be stored. Any further check is up to SetField.
                    object objValue = this[this.dt760_015.E5PerdColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E5PerdColumn.ColumnName);
                    this[this.dt760_015.E5PerdColumn] = objValue;
                }
            }

            public long E7Magg
            {
                get { return this.GetFieldlong(this[this.dt760_015.E7MaggColumn], this.dt760_015.E7MaggColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E7MaggColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E7MaggColumn.ColumnName);
                    this[this.dt760_015.E7MaggColumn] = objValue;
                }
            }

            public long E7Magg_29
            {
                // E7Magg_29 has its own column beside E7Magg, so setting one never changes the
                // other.
                get { return this.GetFieldlong(this[this.dt760_015.E7Magg_29Column], this.dt760_015.E7Magg_29Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E7Magg_29Column];
                    this.SetField(ref objValue, value, this.dt760_015.E7Magg_29Column.ColumnName);
                    this[this.dt760_015.E7Magg_29Column] = objValue;
                }
            }

            public long E7Quote
            {
                // E7Quote, at index 53, follows both E7Magg and E7Magg_29.
                get { return this.GetFieldlong(this[this.dt760_015.E7QuoteColumn], this.dt760_015.E7QuoteColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E7QuoteColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E7QuoteColumn.ColumnName);
                    this[this.dt760_015.E7QuoteColumn] = objValue;
                }
            }

            public long E8Magg
            {
                // E8Magg, at index 54, is followed by E8Magg_29 at 55, and the two share no value.
                get { return this.GetFieldlong(this[this.dt760_015.E8MaggColumn], this.dt760_015.E8MaggColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E8MaggColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E8MaggColumn.ColumnName);
                    this[this.dt760_015.E8MaggColumn] = objValue;
                }
            }

            public long E8Magg_29
            {
                get { return this.GetFieldlong(this[this.dt760_015.E8Magg_29Column], this.dt760_015.E8Magg_29Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E8Magg_29Column];
                    this.SetField(ref objValue, value, this.dt760_015.E8Magg_29Column.ColumnName);
                    this[this.dt760_015.E8Magg_29Column] = objValue;
                }
            }

            public long E8Oneri
            {
                // E8Oneri, at index 56, follows E8Magg_29 since M sorts before O.
                get { return this.GetFieldlong(this[this.dt760_015.E8OneriColumn], this.dt760_015.E8OneriColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E8OneriColumn];
                    this.SetField(ref objValue, value, this.dt760_015.E8OneriColumn.ColumnName);
                    this[this.dt760_015.E8OneriColumn] = objValue;
                }
            }

            public long E9
            {
                // E9 is the last property for names of E plus digits, at index 57. EsenteIva at 58
                // is a String.
                get { return this.GetFieldlong(this[this.dt760_015.E9Column], this.dt760_015.E9Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.E9Column];
                    this.SetField(ref objValue, value, this.dt760_015.E9Column.ColumnName);
                    this[this.dt760_015.E9Column] = objValue;
                }
            }

            public string EsenteIva
            {
                // A String getter: callers get text back and compare it as text, not as a Boolean.
                get { return this.GetFieldString(this[this.dt760_015.EsenteIvaColumn], this.dt760_015.EsenteIvaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.EsenteIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_015.EsenteIvaColumn.ColumnName);
                    this[this.dt760_015.EsenteIvaColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_015.ForzaDatiColumn], this.dt760_015.ForzaDatiColumn.ColumnName); }
                set
                {
                    // An empty string and DBNull are different values in a String column. Which
                    // one ends up stored when an empty value is written is up to SetField.
                    object objValue = this[this.dt760_015.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_015.ForzaDatiColumn.ColumnName);
                    this[this.dt760_015.ForzaDatiColumn] = objValue;
                }
            }

            public long G17_StudiB
            {
                // G17_StudiB, G19_StudiC and H_ValBeniStr, at indices 60 to 62, are long
                // properties over Int64 columns.
                get { return this.GetFieldlong(this[this.dt760_015.G17_StudiBColumn], this.dt760_015.G17_StudiBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.G17_StudiBColumn];
                    this.SetField(ref objValue, value, this.dt760_015.G17_StudiBColumn.ColumnName);
                    this[this.dt760_015.G17_StudiBColumn] = objValue;
                }
            }

            public long G19_StudiC
            {
                // G19_StudiC, at index 61, follows G17_StudiB at 60 by its second digit.
                get { return this.GetFieldlong(this[this.dt760_015.G19_StudiCColumn], this.dt760_015.G19_StudiCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.G19_StudiCColumn];
                    this.SetField(ref objValue, value, this.dt760_015.G19_StudiCColumn.ColumnName);
                    this[this.dt760_015.G19_StudiCColumn] = objValue;
                }
            }

            public long H_ValBeniStr
            {
                // H_ValBeniStr, at index 62, is the only column whose name starts with H.
                get { return this.GetFieldlong(this[this.dt760_015.H_ValBeniStrColumn], this.dt760_015.H_ValBeniStrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.H_ValBeniStrColumn];
                    this.SetField(ref objValue, value, this.dt760_015.H_ValBeniStrColumn.ColumnName);
                    this[this.dt760_015.H_ValBeniStrColumn] = objValue;
                }
            }

            public string IndAt
            {
                // IndAt, at index 63, is a String column, while Iva right after it is Int64.
                get { return this.GetFieldString(this[this.dt760_015.IndAtColumn], this.dt760_015.IndAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.IndAtColumn];
                    this.SetField(ref objValue, value, this.dt760_015.IndAtColumn.ColumnName);
                    this[this.dt760_015.IndAtColumn] = objValue;
                }
            }

            public long Iva
            {
                // Iva, IvaDiCuiAnniPrec and IvaDiCuiAnnoCorr are written independently, and this
                // class keeps no relation between their values.
                get { return this.GetFieldlong(this[this.dt760_015.IvaColumn], this.dt760_015.IvaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.IvaColumn];
                    this.SetField(ref objValue, value, this.dt760_015.IvaColumn.ColumnName);
                    this[this.dt760_015.IvaColumn] = objValue;
                }
            }

            public long IvaDiCuiAnniPrec
            {
                // IvaDiCuiAnniPrec precedes IvaDiCuiAnnoCorr, index 65 against 66, because i sorts
                // before o after the shared IvaDiCuiAnn.
                get { return this.GetFieldlong(this[this.dt760_015.IvaDiCuiAnniPrecColumn], this.dt760_015.IvaDiCuiAnniPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.IvaDiCuiAnniPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_015.IvaDiCuiAnniPrecColumn.ColumnName);
                    this[this.dt760_015.IvaDiCuiAnniPrecColumn] = objValue;
                }
            }

            public long IvaDiCuiAnnoCorr
            {
                // IvaDiCuiAnnoCorr, at index 66, is written only by its own setter; assigning Iva
                // does not touch it.
                get { return this.GetFieldlong(this[this.dt760_015.IvaDiCuiAnnoCorrColumn], this.dt760_015.IvaDiCuiAnnoCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.IvaDiCuiAnnoCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_015.IvaDiCuiAnnoCorrColumn.ColumnName);
                    this[this.dt760_015.IvaDiCuiAnnoCorrColumn] = objValue;
                }
            }

            public string ProAt
            {
                // ProAt, at index 67, is a String column like CapAt, ComAt and IndAt, and reads
                // through GetFieldString as they do.
                get { return this.GetFieldString(this[this.dt760_015.ProAtColumn], this.dt760_015.ProAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.ProAtColumn];
                    this.SetField(ref objValue, value, this.dt760_015.ProAtColumn.ColumnName);
                    this[this.dt760_015.ProAtColumn] = objValue;
                }
            }

            public string QuadroChiuso
            {
                // The String column keeps the text as given, spaces and case included, so "S " and
                // "S" are different stored values.
                get { return this.GetFieldString(this[this.dt760_015.QuadroChiusoColumn], this.dt760_015.QuadroChiusoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.QuadroChiusoColumn];
                    this.SetField(ref objValue, value, this.dt760_015.QuadroChiusoColumn.ColumnName);
                    this[this.dt760_015.QuadroChiusoColumn] = objValue;
                }
            }

            public long S44
            {
                // S44, S45 and S46 are at indices 69 to 71 and read as long.
                get { return this.GetFieldlong(this[this.dt760_015.S44Column], this.dt760_015.S44Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.S44Column];
                    this.SetField(ref objValue, value, this.dt760_015.S44Column.ColumnName);
                    this[this.dt760_015.S44Column] = objValue;
                }
            }

            public long S45
            {
                get { return this.GetFieldlong(this[this.dt760_015.S45Column], this.dt760_015.S45Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.S45Column];
                    this.SetField(ref objValue, value, this.dt760_015.S45Column.ColumnName);
                    this[this.dt760_015.S45Column] = objValue;
                }
            }

            public long S46
            {
                // S46, at index 71, is the last of the three long properties whose names are S
                // plus digits.
                get { return this.GetFieldlong(this[this.dt760_015.S46Column], this.dt760_015.S46Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.S46Column];
                    this.SetField(ref objValue, value, this.dt760_015.S46Column.ColumnName);
                    this[this.dt760_015.S46Column] = objValue;
                }
            }

            public long SplitPayment
            {
                // SplitPayment is read through GetFieldlong, so its stored value is a number
                // rather than text.
                get { return this.GetFieldlong(this[this.dt760_015.SplitPaymentColumn], this.dt760_015.SplitPaymentColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_015.SplitPaymentColumn];
                    this.SetField(ref objValue, value, this.dt760_015.SplitPaymentColumn.ColumnName);
                    this[this.dt760_015.SplitPaymentColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                // Sys_NumArc is a String here, as in ds760_005, so a value read from a row of one
                // table can be assigned to a row of the other without conversion.
                get { return this.GetFieldString(this[this.dt760_015.Sys_NumArcColumn], this.dt760_015.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_015.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_015.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // The only int property, read through GetFieldInt. Its Int32 column can't hold
                // anything beyond 2147483647.
                get { return this.GetFieldInt(this[this.dt760_015.Sys_NumDicColumn], this.dt760_015.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_015.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_015.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_015.Sys_NumDicColumn] = objValue;
                }
            }

            public long VolAff
            {
                // VolAff, at index 75, is the last column and the last long property.
                get { return this.GetFieldlong(this[this.dt760_015.VolAffColumn], this.dt760_015.VolAffColumn.ColumnName, false); }
                set
                {
                    // As in every setter, the current item is read first so SetField gets it by
                    // reference together with the new value.
                    object objValue = this[this.dt760_015.VolAffColumn];
                    this.SetField(ref objValue, value, this.dt760_015.VolAffColumn.ColumnName);
                    this[this.dt760_015.VolAffColumn] = objValue;
                }
            }
        }
    }
}
