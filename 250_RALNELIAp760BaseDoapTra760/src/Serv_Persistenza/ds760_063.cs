// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_063 : DataSetBase
    {
        /// <summary>
        /// Wraps one typed table, 760_063, in a ds760_063 data set and exposes its forty-nine
        /// columns as typed properties on _760_063Row. Construction builds the table with all its
        /// columns and registers it in Tables, and this field keeps the reference the _760_063
        /// property returns. A property read hands the raw cell and column name to a DataRowBase
        /// GetField helper. A write passes the current cell by ref to SetField and stores the
        /// result back. Clone on the data set or the table re-fetches cached references by name
        /// through InitVars, which ties the names in the InitClass methods to those lookups.
        /// </summary>
        private _760_063DataTable dt760_063;

        /// <summary>
        /// InitClass runs inside the constructor, so the instance holds the 760_063 table and its
        /// columns, with no rows, before any caller uses it.
        /// </summary>
        public ds760_063() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// DataSetName is separate from the table name. The table is registered under 760_063, the
        /// name its constructor passes to DataTableBase, and InitVars searches for that name.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_063";
            this.dt760_063 = new _760_063DataTable();
            base.Tables.Add(this.dt760_063);
        }

        /// <summary>
        /// If Tables has no table named 760_063, the indexer yields null. The field becomes null,
        /// the column rebinding is skipped, and _760_063 returns null from then on.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_063 = (_760_063DataTable)base.Tables["760_063"];
            if (this.dt760_063 != null) this.dt760_063.InitVars();
        }

        /// <summary>
        /// base.Clone must produce a ds760_063 for the cast to succeed. The clone's Tables hold new
        /// table objects copied from the schema. InitVars points the field, and through it that
        /// table's column fields, at them before the clone is handed out.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_063 cln = (ds760_063)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Callers create, add, count and enumerate rows through this table. After InitVars it
        /// reflects the by-name lookup rather than the table built in the constructor.
        /// </summary>
        public _760_063DataTable _760_063
        {
            get { return this.dt760_063; }
        }

        public partial class _760_063DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Each field caches one DataColumn so the row properties use a column object instead
            /// of a name lookup on every access. InitClass assigns them when the table is built,
            /// and InitVars assigns them again after a Clone.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcForzaDati;
            /// <summary>
            /// PNDaContab and the S100 to S112 fields below it all refer to Int64 columns.
            /// </summary>
            private DataColumn dcPNDaContab;
            private DataColumn dcS100RatRiscAtt;
            private DataColumn dcS103FdoRisc;
            private DataColumn dcS104TFR;
            private DataColumn dcS105DebEntro12;
            private DataColumn dcS106DebOltre12;
            private DataColumn dcS107DebFor;
            private DataColumn dcS108AltriDeb;
            private DataColumn dcS109RatRiscPass;
            private DataColumn dcS111Ric;
            private DataColumn dcS112_c1CostiDip;
            private DataColumn dcS112_c2Costi;
            /// <summary>
            /// S12BarA, S12BarB, S12BarC and S12Doc refer to String columns. S12CompNeg and
            /// S12CompPos, listed between them, refer to Int64 columns.
            /// </summary>
            private DataColumn dcS12BarA;
            private DataColumn dcS12BarB;
            private DataColumn dcS12BarC;
            private DataColumn dcS12CompNeg;
            private DataColumn dcS12CompPos;
            private DataColumn dcS12Doc;
            private DataColumn dcS142_c2Imp;
            private DataColumn dcS143_c2Imp;
            private DataColumn dcS143_c4Imp;
            private DataColumn dcS143_c5Imp;
            /// <summary>
            /// S144VarCritVal is a String column placed among Int64 amount columns. Its row
            /// property goes through GetFieldString, not GetFieldlong.
            /// </summary>
            private DataColumn dcS144VarCritVal;
            /// <summary>
            /// The four S14/S15 Num fields are the only Int16 columns in this table. The Imp fields
            /// next to them are Int64.
            /// </summary>
            private DataColumn dcS14_c1Num;
            private DataColumn dcS14_c2Imp;
            private DataColumn dcS14_c3Num;
            private DataColumn dcS14_c4Imp;
            private DataColumn dcS15_c1Num;
            private DataColumn dcS15_c2Imp;
            private DataColumn dcS15_c3Num;
            private DataColumn dcS15_c4Imp;
            private DataColumn dcS16AccRid;
            private DataColumn dcS16ImpRid;
            private DataColumn dcS16Reddcompl;
            private DataColumn dcS290PerPres;
            private DataColumn dcS92ImmImmat;
            private DataColumn dcS93_c1FdoAmmort;
            private DataColumn dcS93_c2ImmMat;
            private DataColumn dcS94ImmFin;
            private DataColumn dcS95Rimanenze;
            private DataColumn dcS96CrClienti;
            private DataColumn dcS97AltriCred;
            private DataColumn dcS98AttFinNoImm;
            private DataColumn dcS99DispLiq;
            /// <summary>
            /// The two Sys_ fields come last, matching their Add order in InitClass, where they get
            /// ordinals 47 and 48.
            /// </summary>
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// ds760_063.InitVars finds this table by the name passed to the base constructor, so
            /// renaming it here alone leaves the data set's field null after a Clone. NomeDatabase
            /// and OrdineAggiornamento get the same values as the 760_062 table's.
            /// </summary>
            internal _760_063DataTable() : base("760_063")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Add order sets the ordinals that ItemArray and index-based access use. ChiaveCustom
            /// is 0, PNDaContab 3, S100RatRiscAtt 4, S290PerPres 37, S92ImmImmat 38 and Sys_NumDic
            /// 48. The names are in text order, so S100 comes before S12 and S92 after S290. The
            /// null third argument of each DataColumn is the expression, so no column is computed.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                // PNDaContab is Int64, so it holds whole numbers only. A decimal such as 1234.56
                // must be cast before it reaches the long property, and (long)1234.56m gives 1234
                // because the C# conversion truncates toward zero.
                this.dcPNDaContab = new DataColumn("PNDaContab", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPNDaContab);
                this.dcS100RatRiscAtt = new DataColumn("S100RatRiscAtt", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS100RatRiscAtt);
                this.dcS103FdoRisc = new DataColumn("S103FdoRisc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS103FdoRisc);
                this.dcS104TFR = new DataColumn("S104TFR", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS104TFR);
                this.dcS105DebEntro12 = new DataColumn("S105DebEntro12", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS105DebEntro12);
                this.dcS106DebOltre12 = new DataColumn("S106DebOltre12", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS106DebOltre12);
                this.dcS107DebFor = new DataColumn("S107DebFor", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS107DebFor);
                this.dcS108AltriDeb = new DataColumn("S108AltriDeb", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS108AltriDeb);
                this.dcS109RatRiscPass = new DataColumn("S109RatRiscPass", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS109RatRiscPass);
                this.dcS111Ric = new DataColumn("S111Ric", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS111Ric);
                this.dcS112_c1CostiDip = new DataColumn("S112_c1CostiDip", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS112_c1CostiDip);
                this.dcS112_c2Costi = new DataColumn("S112_c2Costi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS112_c2Costi);
                // The S12 Bar and Doc columns are typed String. A value meant for them reaches the
                // cell only after passing through SetField in the row setter.
                this.dcS12BarA = new DataColumn("S12BarA", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS12BarA);
                this.dcS12BarB = new DataColumn("S12BarB", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS12BarB);
                this.dcS12BarC = new DataColumn("S12BarC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS12BarC);
                this.dcS12CompNeg = new DataColumn("S12CompNeg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS12CompNeg);
                this.dcS12CompPos = new DataColumn("S12CompPos", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS12CompPos);
                this.dcS12Doc = new DataColumn("S12Doc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS12Doc);
                this.dcS142_c2Imp = new DataColumn("S142_c2Imp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS142_c2Imp);
                this.dcS143_c2Imp = new DataColumn("S143_c2Imp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS143_c2Imp);
                this.dcS143_c4Imp = new DataColumn("S143_c4Imp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS143_c4Imp);
                this.dcS143_c5Imp = new DataColumn("S143_c5Imp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS143_c5Imp);
                this.dcS144VarCritVal = new DataColumn("S144VarCritVal", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS144VarCritVal);
                // An Int16 column fits values from -32768 to 32767. The matching short property
                // makes callers convert explicitly: (short)40000 in an unchecked context gives
                // -25536, because 40000 - 65536 = -25536.
                this.dcS14_c1Num = new DataColumn("S14_c1Num", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS14_c1Num);
                this.dcS14_c2Imp = new DataColumn("S14_c2Imp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS14_c2Imp);
                this.dcS14_c3Num = new DataColumn("S14_c3Num", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS14_c3Num);
                this.dcS14_c4Imp = new DataColumn("S14_c4Imp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS14_c4Imp);
                this.dcS15_c1Num = new DataColumn("S15_c1Num", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS15_c1Num);
                this.dcS15_c2Imp = new DataColumn("S15_c2Imp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS15_c2Imp);
                this.dcS15_c3Num = new DataColumn("S15_c3Num", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcS15_c3Num);
                this.dcS15_c4Imp = new DataColumn("S15_c4Imp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS15_c4Imp);
                // The S16 trio ends the Int64 run that started at S142_c2Imp, apart from the
                // String column S144VarCritVal and the four Int16 Num columns.
                this.dcS16AccRid = new DataColumn("S16AccRid", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS16AccRid);
                this.dcS16ImpRid = new DataColumn("S16ImpRid", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS16ImpRid);
                this.dcS16Reddcompl = new DataColumn("S16Reddcompl", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS16Reddcompl);
                this.dcS290PerPres = new DataColumn("S290PerPres", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS290PerPres);
                this.dcS92ImmImmat = new DataColumn("S92ImmImmat", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS92ImmImmat);
                this.dcS93_c1FdoAmmort = new DataColumn("S93_c1FdoAmmort", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS93_c1FdoAmmort);
                this.dcS93_c2ImmMat = new DataColumn("S93_c2ImmMat", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS93_c2ImmMat);
                this.dcS94ImmFin = new DataColumn("S94ImmFin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS94ImmFin);
                this.dcS95Rimanenze = new DataColumn("S95Rimanenze", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS95Rimanenze);
                this.dcS96CrClienti = new DataColumn("S96CrClienti", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS96CrClienti);
                this.dcS97AltriCred = new DataColumn("S97AltriCred", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS97AltriCred);
                this.dcS98AttFinNoImm = new DataColumn("S98AttFinNoImm", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS98AttFinNoImm);
                this.dcS99DispLiq = new DataColumn("S99DispLiq", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcS99DispLiq);
                // Sys_NumArc is a String column and Sys_NumDic an Int32 column, the only Int32
                // column here.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Each lookup must use the exact name given in InitClass. DataColumnCollection's
            /// string indexer returns null for an unknown name, so renaming a column in only one of
            /// the two methods leaves its field null, and the row property using it then indexes
            /// with a null column.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcPNDaContab = base.Columns["PNDaContab"];
                this.dcS100RatRiscAtt = base.Columns["S100RatRiscAtt"];
                this.dcS103FdoRisc = base.Columns["S103FdoRisc"];
                this.dcS104TFR = base.Columns["S104TFR"];
                this.dcS105DebEntro12 = base.Columns["S105DebEntro12"];
                this.dcS106DebOltre12 = base.Columns["S106DebOltre12"];
                this.dcS107DebFor = base.Columns["S107DebFor"];
                this.dcS108AltriDeb = base.Columns["S108AltriDeb"];
                this.dcS109RatRiscPass = base.Columns["S109RatRiscPass"];
                this.dcS111Ric = base.Columns["S111Ric"];
                this.dcS112_c1CostiDip = base.Columns["S112_c1CostiDip"];
                this.dcS112_c2Costi = base.Columns["S112_c2Costi"];
                this.dcS12BarA = base.Columns["S12BarA"];
                this.dcS12BarB = base.Columns["S12BarB"];
                this.dcS12BarC = base.Columns["S12BarC"];
                this.dcS12CompNeg = base.Columns["S12CompNeg"];
                this.dcS12CompPos = base.Columns["S12CompPos"];
                this.dcS12Doc = base.Columns["S12Doc"];
                this.dcS142_c2Imp = base.Columns["S142_c2Imp"];
                this.dcS143_c2Imp = base.Columns["S143_c2Imp"];
                this.dcS143_c4Imp = base.Columns["S143_c4Imp"];
                this.dcS143_c5Imp = base.Columns["S143_c5Imp"];
                this.dcS144VarCritVal = base.Columns["S144VarCritVal"];
                this.dcS14_c1Num = base.Columns["S14_c1Num"];
                this.dcS14_c2Imp = base.Columns["S14_c2Imp"];
                this.dcS14_c3Num = base.Columns["S14_c3Num"];
                this.dcS14_c4Imp = base.Columns["S14_c4Imp"];
                this.dcS15_c1Num = base.Columns["S15_c1Num"];
                this.dcS15_c2Imp = base.Columns["S15_c2Imp"];
                this.dcS15_c3Num = base.Columns["S15_c3Num"];
                this.dcS15_c4Imp = base.Columns["S15_c4Imp"];
                this.dcS16AccRid = base.Columns["S16AccRid"];
                this.dcS16ImpRid = base.Columns["S16ImpRid"];
                this.dcS16Reddcompl = base.Columns["S16Reddcompl"];
                this.dcS290PerPres = base.Columns["S290PerPres"];
                this.dcS92ImmImmat = base.Columns["S92ImmImmat"];
                this.dcS93_c1FdoAmmort = base.Columns["S93_c1FdoAmmort"];
                this.dcS93_c2ImmMat = base.Columns["S93_c2ImmMat"];
                this.dcS94ImmFin = base.Columns["S94ImmFin"];
                this.dcS95Rimanenze = base.Columns["S95Rimanenze"];
                this.dcS96CrClienti = base.Columns["S96CrClienti"];
                this.dcS97AltriCred = base.Columns["S97AltriCred"];
                this.dcS98AttFinNoImm = base.Columns["S98AttFinNoImm"];
                this.dcS99DispLiq = base.Columns["S99DispLiq"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
            }

            /// <summary>
            /// These column properties return the cached fields unchanged, so they are null for any
            /// name InitVars failed to find.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

            /// <summary>
            /// Callers can use the column objects for DataView filters, Compute or Select, besides
            /// the typed row properties.
            /// </summary>
            public DataColumn PNDaContabColumn
            {
                get { return this.dcPNDaContab; }
            }

            public DataColumn S100RatRiscAttColumn
            {
                get { return this.dcS100RatRiscAtt; }
            }

            public DataColumn S103FdoRiscColumn
            {
                get { return this.dcS103FdoRisc; }
            }

            public DataColumn S104TFRColumn
            {
                get { return this.dcS104TFR; }
            }

            public DataColumn S105DebEntro12Column
            {
                get { return this.dcS105DebEntro12; }
            }

            public DataColumn S106DebOltre12Column
            {
                get { return this.dcS106DebOltre12; }
            }

            public DataColumn S107DebForColumn
            {
                get { return this.dcS107DebFor; }
            }

            public DataColumn S108AltriDebColumn
            {
                get { return this.dcS108AltriDeb; }
            }

            public DataColumn S109RatRiscPassColumn
            {
                get { return this.dcS109RatRiscPass; }
            }

            public DataColumn S111RicColumn
            {
                get { return this.dcS111Ric; }
            }

            public DataColumn S112_c1CostiDipColumn
            {
                get { return this.dcS112_c1CostiDip; }
            }

            public DataColumn S112_c2CostiColumn
            {
                get { return this.dcS112_c2Costi; }
            }

            public DataColumn S12BarAColumn
            {
                get { return this.dcS12BarA; }
            }

            public DataColumn S12BarBColumn
            {
                get { return this.dcS12BarB; }
            }

            public DataColumn S12BarCColumn
            {
                get { return this.dcS12BarC; }
            }

            public DataColumn S12CompNegColumn
            {
                get { return this.dcS12CompNeg; }
            }

            public DataColumn S12CompPosColumn
            {
                get { return this.dcS12CompPos; }
            }

            public DataColumn S12DocColumn
            {
                get { return this.dcS12Doc; }
            }

            public DataColumn S142_c2ImpColumn
            {
                get { return this.dcS142_c2Imp; }
            }

            public DataColumn S143_c2ImpColumn
            {
                get { return this.dcS143_c2Imp; }
            }

            public DataColumn S143_c4ImpColumn
            {
                get { return this.dcS143_c4Imp; }
            }

            public DataColumn S143_c5ImpColumn
            {
                get { return this.dcS143_c5Imp; }
            }

            public DataColumn S144VarCritValColumn
            {
                get { return this.dcS144VarCritVal; }
            }

            /// <summary>
            /// The Int16 column objects report DataType Int16. Code that builds values for them
            /// from the column type should produce short values.
            /// </summary>
            public DataColumn S14_c1NumColumn
            {
                get { return this.dcS14_c1Num; }
            }

            public DataColumn S14_c2ImpColumn
            {
                get { return this.dcS14_c2Imp; }
            }

            public DataColumn S14_c3NumColumn
            {
                get { return this.dcS14_c3Num; }
            }

            public DataColumn S14_c4ImpColumn
            {
                get { return this.dcS14_c4Imp; }
            }

            public DataColumn S15_c1NumColumn
            {
                get { return this.dcS15_c1Num; }
            }

            public DataColumn S15_c2ImpColumn
            {
                get { return this.dcS15_c2Imp; }
            }

            public DataColumn S15_c3NumColumn
            {
                get { return this.dcS15_c3Num; }
            }

            public DataColumn S15_c4ImpColumn
            {
                get { return this.dcS15_c4Imp; }
            }

            public DataColumn S16AccRidColumn
            {
                get { return this.dcS16AccRid; }
            }

            public DataColumn S16ImpRidColumn
            {
                get { return this.dcS16ImpRid; }
            }

            public DataColumn S16ReddcomplColumn
            {
                get { return this.dcS16Reddcompl; }
            }

            public DataColumn S290PerPresColumn
            {
                get { return this.dcS290PerPres; }
            }

            public DataColumn S92ImmImmatColumn
            {
                get { return this.dcS92ImmImmat; }
            }

            public DataColumn S93_c1FdoAmmortColumn
            {
                get { return this.dcS93_c1FdoAmmort; }
            }

            public DataColumn S93_c2ImmMatColumn
            {
                get { return this.dcS93_c2ImmMat; }
            }

            public DataColumn S94ImmFinColumn
            {
                get { return this.dcS94ImmFin; }
            }

            public DataColumn S95RimanenzeColumn
            {
                get { return this.dcS95Rimanenze; }
            }

            public DataColumn S96CrClientiColumn
            {
                get { return this.dcS96CrClienti; }
            }

            public DataColumn S97AltriCredColumn
            {
                get { return this.dcS97AltriCred; }
            }

            public DataColumn S98AttFinNoImmColumn
            {
                get { return this.dcS98AttFinNoImm; }
            }

            public DataColumn S99DispLiqColumn
            {
                get { return this.dcS99DispLiq; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Sys_NumDicColumn is the last column property. Its column sits at ordinal 48.
            /// </summary>
            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            /// <summary>
            /// Count is Rows.Count. With three rows added it is 3, and a row marked Deleted still
            /// counts until its change is accepted, because it stays in Rows.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Valid indexes run from 0 to Count - 1. With three rows, this[2] is the last and
            /// this[3] throws IndexOutOfRangeException. The cast holds because rows of this table
            /// are created by NewRowFromBuilder.
            /// </summary>
            public _760_063Row this[int index]
            {
                get { return (_760_063Row)this.Rows[index]; }
            }

            /// <summary>
            /// The cloned table has its own column objects. InitVars points the cached fields at
            /// them; without it, rows of the clone would read and write through the source table's
            /// columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_063DataTable cln = (_760_063DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The row carries this table's schema but is detached. It is not in Rows, and Count is
            /// unchanged until Add_760_063Row is called.
            /// </summary>
            public _760_063Row New_760_063Row()
            {
                return (_760_063Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws ArgumentException if the row already belongs to this or another
            /// table, so a new row can be added once.
            /// </summary>
            public void Add_760_063Row(_760_063Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Rows come back typed as object, so a foreach needs a _760_063Row loop variable to
            /// reach the typed properties. Adding or removing rows during the loop makes the
            /// enumerator throw InvalidOperationException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this each time it creates a row, which makes the casts in the
            /// indexer and New_760_063Row valid.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_063Row(builder);
            }

            /// <summary>
            /// Reports the row class that NewRowFromBuilder creates, so DataTable and the class
            /// agree on the row type.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_063Row);
            }
        }

        public partial class _760_063Row : DataRowBase
        {
            /// <summary>
            /// The owning table is cast once in the constructor, so each property reaches the
            /// cached column objects without casting again.
            /// </summary>
            private _760_063DataTable dt760_063;

            /// <summary>
            /// The base DataRow constructor sets Table from the builder, so the cast succeeds for
            /// rows made by _760_063DataTable.
            /// </summary>
            internal _760_063Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_063 = (_760_063DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // A cell never assigned holds DBNull.Value, since these columns have no default
                // value. GetFieldString gets that raw value plus the column name and decides the
                // string returned.
                get { return this.GetFieldString(this[this.dt760_063.ChiaveCustomColumn], this.dt760_063.ChiaveCustomColumn.ColumnName); }
                // Every setter in this class reads the current cell first and hands it by ref to
                // SetField with the new value and the column name. Whatever objValue holds
                // afterwards is what the indexer stores.
                set
                {
                    object objValue = this[this.dt760_063.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_063.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_063.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_063.ChiavePadreColumn], this.dt760_063.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_063.ChiavePadreColumn.ColumnName);
                    this[this.dt760_063.ChiavePadreColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_063.ForzaDatiColumn], this.dt760_063.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_063.ForzaDatiColumn.ColumnName);
                    this[this.dt760_063.ForzaDatiColumn] = objValue;
                }
            }

            public long PNDaContab
            {
                // The long getters in this class pass false as the third argument to GetFieldlong.
                get { return this.GetFieldlong(this[this.dt760_063.PNDaContabColumn], this.dt760_063.PNDaContabColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.PNDaContabColumn];
                    this.SetField(ref objValue, value, this.dt760_063.PNDaContabColumn.ColumnName);
                    this[this.dt760_063.PNDaContabColumn] = objValue;
                }
            }

            public long S100RatRiscAtt
            {
                // Reading a row marked Deleted through the column indexer throws
                // DeletedRowInaccessibleException before GetFieldlong runs. The same holds for
                // every property of this row class.
                get { return this.GetFieldlong(this[this.dt760_063.S100RatRiscAttColumn], this.dt760_063.S100RatRiscAttColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S100RatRiscAttColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S100RatRiscAttColumn.ColumnName);
                    this[this.dt760_063.S100RatRiscAttColumn] = objValue;
                }
            }

            public long S103FdoRisc
            {
                get { return this.GetFieldlong(this[this.dt760_063.S103FdoRiscColumn], this.dt760_063.S103FdoRiscColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S103FdoRiscColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S103FdoRiscColumn.ColumnName);
                    this[this.dt760_063.S103FdoRiscColumn] = objValue;
                }
            }

            public long S104TFR
            {
                get { return this.GetFieldlong(this[this.dt760_063.S104TFRColumn], this.dt760_063.S104TFRColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S104TFRColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S104TFRColumn.ColumnName);
                    this[this.dt760_063.S104TFRColumn] = objValue;
                }
            }

            public long S105DebEntro12
            {
                get { return this.GetFieldlong(this[this.dt760_063.S105DebEntro12Column], this.dt760_063.S105DebEntro12Column.ColumnName, false); }
                set
                {
                    // An assignment on a row that belongs to the table and is Unchanged moves its
                    // RowState to Modified. On a detached row the value is stored without changing
                    // Count.
                    object objValue = this[this.dt760_063.S105DebEntro12Column];
                    this.SetField(ref objValue, value, this.dt760_063.S105DebEntro12Column.ColumnName);
                    this[this.dt760_063.S105DebEntro12Column] = objValue;
                }
            }

            public long S106DebOltre12
            {
                get { return this.GetFieldlong(this[this.dt760_063.S106DebOltre12Column], this.dt760_063.S106DebOltre12Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S106DebOltre12Column];
                    this.SetField(ref objValue, value, this.dt760_063.S106DebOltre12Column.ColumnName);
                    this[this.dt760_063.S106DebOltre12Column] = objValue;
                }
            }

            public long S107DebFor
            {
                get { return this.GetFieldlong(this[this.dt760_063.S107DebForColumn], this.dt760_063.S107DebForColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S107DebForColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S107DebForColumn.ColumnName);
                    this[this.dt760_063.S107DebForColumn] = objValue;
                }
            }

            public long S108AltriDeb
            {
                get { return this.GetFieldlong(this[this.dt760_063.S108AltriDebColumn], this.dt760_063.S108AltriDebColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S108AltriDebColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S108AltriDebColumn.ColumnName);
                    this[this.dt760_063.S108AltriDebColumn] = objValue;
                }
            }

            public long S109RatRiscPass
            {
                get { return this.GetFieldlong(this[this.dt760_063.S109RatRiscPassColumn], this.dt760_063.S109RatRiscPassColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S109RatRiscPassColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S109RatRiscPassColumn.ColumnName);
                    this[this.dt760_063.S109RatRiscPassColumn] = objValue;
                }
            }

            public long S111Ric
            {
                // Inside BeginEdit the indexer write is held as a proposed value. It becomes
                // current only on EndEdit, and CancelEdit discards it.
                get { return this.GetFieldlong(this[this.dt760_063.S111RicColumn], this.dt760_063.S111RicColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S111RicColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S111RicColumn.ColumnName);
                    this[this.dt760_063.S111RicColumn] = objValue;
                }
            }

            public long S112_c1CostiDip
            {
                get { return this.GetFieldlong(this[this.dt760_063.S112_c1CostiDipColumn], this.dt760_063.S112_c1CostiDipColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S112_c1CostiDipColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S112_c1CostiDipColumn.ColumnName);
                    this[this.dt760_063.S112_c1CostiDipColumn] = objValue;
                }
            }

            public long S112_c2Costi
            {
                get { return this.GetFieldlong(this[this.dt760_063.S112_c2CostiColumn], this.dt760_063.S112_c2CostiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S112_c2CostiColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S112_c2CostiColumn.ColumnName);
                    this[this.dt760_063.S112_c2CostiColumn] = objValue;
                }
            }

            public string S12BarA
            {
                // The String getters pass no third argument to GetFieldString, unlike the long
                // getters.
                get { return this.GetFieldString(this[this.dt760_063.S12BarAColumn], this.dt760_063.S12BarAColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S12BarAColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S12BarAColumn.ColumnName);
                    this[this.dt760_063.S12BarAColumn] = objValue;
                }
            }

            public string S12BarB
            {
                get { return this.GetFieldString(this[this.dt760_063.S12BarBColumn], this.dt760_063.S12BarBColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S12BarBColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S12BarBColumn.ColumnName);
                    this[this.dt760_063.S12BarBColumn] = objValue;
                }
            }

            public string S12BarC
            {
                get { return this.GetFieldString(this[this.dt760_063.S12BarCColumn], this.dt760_063.S12BarCColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S12BarCColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S12BarCColumn.ColumnName);
                    this[this.dt760_063.S12BarCColumn] = objValue;
                }
            }

            public long S12CompNeg
            {
                // Int64 fits values from -9,223,372,036,854,775,808 to 9,223,372,036,854,775,807.
                // The column itself sets no sign rule, so a negative or positive long is accepted
                // on its way through SetField.
                get { return this.GetFieldlong(this[this.dt760_063.S12CompNegColumn], this.dt760_063.S12CompNegColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S12CompNegColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S12CompNegColumn.ColumnName);
                    this[this.dt760_063.S12CompNegColumn] = objValue;
                }
            }

            public long S12CompPos
            {
                get { return this.GetFieldlong(this[this.dt760_063.S12CompPosColumn], this.dt760_063.S12CompPosColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S12CompPosColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S12CompPosColumn.ColumnName);
                    this[this.dt760_063.S12CompPosColumn] = objValue;
                }
            }

            public string S12Doc
            {
                get { return this.GetFieldString(this[this.dt760_063.S12DocColumn], this.dt760_063.S12DocColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S12DocColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S12DocColumn.ColumnName);
                    this[this.dt760_063.S12DocColumn] = objValue;
                }
            }

            public long S142_c2Imp
            {
                get { return this.GetFieldlong(this[this.dt760_063.S142_c2ImpColumn], this.dt760_063.S142_c2ImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S142_c2ImpColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S142_c2ImpColumn.ColumnName);
                    this[this.dt760_063.S142_c2ImpColumn] = objValue;
                }
            }

            public long S143_c2Imp
            {
                get { return this.GetFieldlong(this[this.dt760_063.S143_c2ImpColumn], this.dt760_063.S143_c2ImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S143_c2ImpColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S143_c2ImpColumn.ColumnName);
                    this[this.dt760_063.S143_c2ImpColumn] = objValue;
                }
            }

            public long S143_c4Imp
            {
                get { return this.GetFieldlong(this[this.dt760_063.S143_c4ImpColumn], this.dt760_063.S143_c4ImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S143_c4ImpColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S143_c4ImpColumn.ColumnName);
                    this[this.dt760_063.S143_c4ImpColumn] = objValue;
                }
            }

            public long S143_c5Imp
            {
                get { return this.GetFieldlong(this[this.dt760_063.S143_c5ImpColumn], this.dt760_063.S143_c5ImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S143_c5ImpColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S143_c5ImpColumn.ColumnName);
                    this[this.dt760_063.S143_c5ImpColumn] = objValue;
                }
            }

            public string S144VarCritVal
            {
                // Unlike its Int64 neighbours, this property reads through GetFieldString.
                get { return this.GetFieldString(this[this.dt760_063.S144VarCritValColumn], this.dt760_063.S144VarCritValColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S144VarCritValColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S144VarCritValColumn.ColumnName);
                    this[this.dt760_063.S144VarCritValColumn] = objValue;
                }
            }

            public short S14_c1Num
            {
                // GetFieldShort takes just the cell and the column name, with no third argument.
                get { return this.GetFieldShort(this[this.dt760_063.S14_c1NumColumn], this.dt760_063.S14_c1NumColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S14_c1NumColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S14_c1NumColumn.ColumnName);
                    this[this.dt760_063.S14_c1NumColumn] = objValue;
                }
            }

            public long S14_c2Imp
            {
                get { return this.GetFieldlong(this[this.dt760_063.S14_c2ImpColumn], this.dt760_063.S14_c2ImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S14_c2ImpColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S14_c2ImpColumn.ColumnName);
                    this[this.dt760_063.S14_c2ImpColumn] = objValue;
                }
            }

            public short S14_c3Num
            {
                get { return this.GetFieldShort(this[this.dt760_063.S14_c3NumColumn], this.dt760_063.S14_c3NumColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S14_c3NumColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S14_c3NumColumn.ColumnName);
                    this[this.dt760_063.S14_c3NumColumn] = objValue;
                }
            }

            public long S14_c4Imp
            {
                get { return this.GetFieldlong(this[this.dt760_063.S14_c4ImpColumn], this.dt760_063.S14_c4ImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S14_c4ImpColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S14_c4ImpColumn.ColumnName);
                    this[this.dt760_063.S14_c4ImpColumn] = objValue;
                }
            }

            public short S15_c1Num
            {
                // Same Int16 handling as S14_c1Num: the setter takes a short, so any int must be
                // cast by the caller and wraps if it is outside -32768 to 32767.
                get { return this.GetFieldShort(this[this.dt760_063.S15_c1NumColumn], this.dt760_063.S15_c1NumColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S15_c1NumColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S15_c1NumColumn.ColumnName);
                    this[this.dt760_063.S15_c1NumColumn] = objValue;
                }
            }

            public long S15_c2Imp
            {
                get { return this.GetFieldlong(this[this.dt760_063.S15_c2ImpColumn], this.dt760_063.S15_c2ImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S15_c2ImpColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S15_c2ImpColumn.ColumnName);
                    this[this.dt760_063.S15_c2ImpColumn] = objValue;
                }
            }

            public short S15_c3Num
            {
                get { return this.GetFieldShort(this[this.dt760_063.S15_c3NumColumn], this.dt760_063.S15_c3NumColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.S15_c3NumColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S15_c3NumColumn.ColumnName);
                    this[this.dt760_063.S15_c3NumColumn] = objValue;
                }
            }

            public long S15_c4Imp
            {
                get { return this.GetFieldlong(this[this.dt760_063.S15_c4ImpColumn], this.dt760_063.S15_c4ImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S15_c4ImpColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S15_c4ImpColumn.ColumnName);
                    this[this.dt760_063.S15_c4ImpColumn] = objValue;
                }
            }

            public long S16AccRid
            {
                // The three S16 properties read and write separate cells. Changing one leaves the
                // other two as they were.
                get { return this.GetFieldlong(this[this.dt760_063.S16AccRidColumn], this.dt760_063.S16AccRidColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S16AccRidColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S16AccRidColumn.ColumnName);
                    this[this.dt760_063.S16AccRidColumn] = objValue;
                }
            }

            public long S16ImpRid
            {
                get { return this.GetFieldlong(this[this.dt760_063.S16ImpRidColumn], this.dt760_063.S16ImpRidColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S16ImpRidColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S16ImpRidColumn.ColumnName);
                    this[this.dt760_063.S16ImpRidColumn] = objValue;
                }
            }

            public long S16Reddcompl
            {
                get { return this.GetFieldlong(this[this.dt760_063.S16ReddcomplColumn], this.dt760_063.S16ReddcomplColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S16ReddcomplColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S16ReddcomplColumn.ColumnName);
                    this[this.dt760_063.S16ReddcomplColumn] = objValue;
                }
            }

            public long S290PerPres
            {
                // S290PerPres sits at ordinal 37, before S92ImmImmat at 38, because the columns
                // were added in text order.
                get { return this.GetFieldlong(this[this.dt760_063.S290PerPresColumn], this.dt760_063.S290PerPresColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S290PerPresColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S290PerPresColumn.ColumnName);
                    this[this.dt760_063.S290PerPresColumn] = objValue;
                }
            }

            public long S92ImmImmat
            {
                get { return this.GetFieldlong(this[this.dt760_063.S92ImmImmatColumn], this.dt760_063.S92ImmImmatColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S92ImmImmatColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S92ImmImmatColumn.ColumnName);
                    this[this.dt760_063.S92ImmImmatColumn] = objValue;
                }
            }

            public long S93_c1FdoAmmort
            {
                // S93_c1FdoAmmort and S93_c2ImmMat are separate Int64 cells at ordinals 39 and 40.
                get { return this.GetFieldlong(this[this.dt760_063.S93_c1FdoAmmortColumn], this.dt760_063.S93_c1FdoAmmortColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S93_c1FdoAmmortColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S93_c1FdoAmmortColumn.ColumnName);
                    this[this.dt760_063.S93_c1FdoAmmortColumn] = objValue;
                }
            }

            public long S93_c2ImmMat
            {
                get { return this.GetFieldlong(this[this.dt760_063.S93_c2ImmMatColumn], this.dt760_063.S93_c2ImmMatColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S93_c2ImmMatColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S93_c2ImmMatColumn.ColumnName);
                    this[this.dt760_063.S93_c2ImmMatColumn] = objValue;
                }
            }

            public long S94ImmFin
            {
                get { return this.GetFieldlong(this[this.dt760_063.S94ImmFinColumn], this.dt760_063.S94ImmFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S94ImmFinColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S94ImmFinColumn.ColumnName);
                    this[this.dt760_063.S94ImmFinColumn] = objValue;
                }
            }

            public long S95Rimanenze
            {
                get { return this.GetFieldlong(this[this.dt760_063.S95RimanenzeColumn], this.dt760_063.S95RimanenzeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S95RimanenzeColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S95RimanenzeColumn.ColumnName);
                    this[this.dt760_063.S95RimanenzeColumn] = objValue;
                }
            }

            public long S96CrClienti
            {
                get { return this.GetFieldlong(this[this.dt760_063.S96CrClientiColumn], this.dt760_063.S96CrClientiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S96CrClientiColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S96CrClientiColumn.ColumnName);
                    this[this.dt760_063.S96CrClientiColumn] = objValue;
                }
            }

            public long S97AltriCred
            {
                get { return this.GetFieldlong(this[this.dt760_063.S97AltriCredColumn], this.dt760_063.S97AltriCredColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S97AltriCredColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S97AltriCredColumn.ColumnName);
                    this[this.dt760_063.S97AltriCredColumn] = objValue;
                }
            }

            public long S98AttFinNoImm
            {
                get { return this.GetFieldlong(this[this.dt760_063.S98AttFinNoImmColumn], this.dt760_063.S98AttFinNoImmColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S98AttFinNoImmColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S98AttFinNoImmColumn.ColumnName);
                    this[this.dt760_063.S98AttFinNoImmColumn] = objValue;
                }
            }

            public long S99DispLiq
            {
                // S99DispLiq, at ordinal 46, is the last of the Int64 columns in Add order.
                get { return this.GetFieldlong(this[this.dt760_063.S99DispLiqColumn], this.dt760_063.S99DispLiqColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_063.S99DispLiqColumn];
                    this.SetField(ref objValue, value, this.dt760_063.S99DispLiqColumn.ColumnName);
                    this[this.dt760_063.S99DispLiqColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                // Sys_NumArc is read like the other String columns. A never-assigned cell reaches
                // GetFieldString as DBNull.Value.
                get { return this.GetFieldString(this[this.dt760_063.Sys_NumArcColumn], this.dt760_063.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_063.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_063.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_063.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // GetFieldInt reads the table's one Int32 column and, like GetFieldShort, takes no
                // third argument.
                get { return this.GetFieldInt(this[this.dt760_063.Sys_NumDicColumn], this.dt760_063.Sys_NumDicColumn.ColumnName); }
                set
                {
                    // The int passed in is the value SetField compares or merges with the current
                    // cell. The indexer then stores whatever objValue holds, as in every other
                    // setter of this row.
                    object objValue = this[this.dt760_063.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_063.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_063.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
