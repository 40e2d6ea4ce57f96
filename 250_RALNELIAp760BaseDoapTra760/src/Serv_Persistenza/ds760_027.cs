// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_027 : DataSetBase
    {
        private _760_027DataTable dt760_027;

        /// <summary>
        /// Builds the schema as soon as the object exists: after base construction InitClass runs,
        /// so a new instance already holds its table with all 48 columns and no rows.
        /// </summary>
        public ds760_027() : base()
        {
            // Must run before any caller reads _760_027. Without it the property would return null
            // and base.Tables would be empty.
            this.InitClass();
        }

        /// <summary>
        /// Creates the table object and registers it with the data set. The table's own constructor
        /// builds the columns, so after this call the whole schema is in place.
        /// </summary>
        private void InitClass()
        {
            // DataSet uses this name, for example, as the root element when the data set is
            // written as XML.
            this.DataSetName = "ds760_027";
            this.dt760_027 = new _760_027DataTable();
            // Adding the table to base.Tables is what makes it part of DataSet operations such as
            // Clone, Merge and XML writing; the field alone would not do that. InitVars later
            // finds the table again by the name "760_027", so the table must keep that TableName.
            base.Tables.Add(this.dt760_027);
        }

        /// <summary>
        /// Rebinds the cached table reference from the Tables collection by name, then lets the
        /// table rebind its own column fields. Clone calls this on the copy, whose fields must
        /// point at the copy's objects.
        /// </summary>
        internal void InitVars()
        {
            // The string indexer returns null when no table has this name, so a renamed table
            // leaves the field null instead of throwing here. A table found under this name that
            // is not a _760_027DataTable makes the cast throw InvalidCastException.
            this.dt760_027 = (_760_027DataTable)base.Tables["760_027"];
            // This step is skipped when the lookup found nothing. The data set's _760_027 property
            // then returns null and no column fields are refreshed.
            if (this.dt760_027 != null) this.dt760_027.InitVars();
        }

        /// <summary>
        /// Returns a copy that has the same schema but no rows, because DataSet.Clone copies
        /// structure and not data. Its typed fields are then rebound to the copy's own objects.
        /// </summary>
        public override DataSet Clone()
        {
            // The cast relies on base.Clone returning an object of this runtime class; any other
            // type would throw InvalidCastException.
            ds760_027 cln = (ds760_027)base.Clone();
            // Without this call the copy's dt760_027 is not re-read from the copy's own Tables
            // collection. _760_027 on the copy could then return a table that the copy does not
            // hold.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Typed access to the single table. It returns the cached field with no lookup by name, so
        /// it is only as current as the last InitClass or InitVars.
        /// </summary>
        public _760_027DataTable _760_027
        {
            get { return this.dt760_027; }
        }

        public partial class _760_027DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Each dc field caches one DataColumn of this table, so the typed row properties can
            /// reach a cell without looking up a name on every access. InitClass creates these
            /// fields and InitVars rebinds them by name.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            /// <summary>
            /// The A2020_, A2021_ and A2022_ groups each have ten suffixes in the same order:
            /// Altre, Beni, Comuni, GG, Imm, ImmA10, ImmAb, IncRim, Prov, Ricavi. In each group
            /// only GG is Int16; the other nine are Int64.
            /// </summary>
            private DataColumn dcA2020_Altre;
            private DataColumn dcA2020_Beni;
            private DataColumn dcA2020_Comuni;
            private DataColumn dcA2020_GG;
            private DataColumn dcA2020_Imm;
            private DataColumn dcA2020_ImmA10;
            private DataColumn dcA2020_ImmAb;
            private DataColumn dcA2020_IncRim;
            private DataColumn dcA2020_Prov;
            private DataColumn dcA2020_Ricavi;
            /// <summary>
            /// The second group keeps the A2020_ suffixes in the same order, so its ordinals run
            /// exactly ten above the first group's. For example, A2021_Altre is at 12 and
            /// A2020_Altre at 2.
            /// </summary>
            private DataColumn dcA2021_Altre;
            private DataColumn dcA2021_Beni;
            private DataColumn dcA2021_Comuni;
            private DataColumn dcA2021_GG;
            private DataColumn dcA2021_Imm;
            private DataColumn dcA2021_ImmA10;
            private DataColumn dcA2021_ImmAb;
            private DataColumn dcA2021_IncRim;
            private DataColumn dcA2021_Prov;
            private DataColumn dcA2021_Ricavi;
            /// <summary>
            /// The third group repeats the same ten suffixes and occupies ordinals 22 to 31.
            /// </summary>
            private DataColumn dcA2022_Altre;
            private DataColumn dcA2022_Beni;
            private DataColumn dcA2022_Comuni;
            private DataColumn dcA2022_GG;
            private DataColumn dcA2022_Imm;
            private DataColumn dcA2022_ImmA10;
            private DataColumn dcA2022_ImmAb;
            private DataColumn dcA2022_IncRim;
            private DataColumn dcA2022_Prov;
            private DataColumn dcA2022_Ricavi;
            /// <summary>
            /// The fields after the three groups are single columns rather than a repeated set.
            /// ForzaDati and ForzaQuadroSocNoOp are String columns.
            /// </summary>
            private DataColumn dcForzaDati;
            private DataColumn dcForzaQuadroSocNoOp;
            private DataColumn dcN31;
            /// <summary>
            /// The four N33 and four Q62 columns whose names end in AccDov or AccVer are the only
            /// Decimal columns in this table.
            /// </summary>
            private DataColumn dcN33IAccDov;
            private DataColumn dcN33IAccVer;
            private DataColumn dcN33IIAccDov;
            private DataColumn dcN33IIAccVer;
            private DataColumn dcProvenienza;
            private DataColumn dcQ62EccF24;
            private DataColumn dcQ62IAccDov;
            private DataColumn dcQ62IAccVer;
            private DataColumn dcQ62IIAccDov;
            private DataColumn dcQ62IIAccVer;
            /// <summary>
            /// Sys_NumArc is a String column. Sys_NumDic is the table's only Int32 column.
            /// </summary>
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcTipoIns;

            /// <summary>
            /// The constructor is internal, so code outside this assembly gets the table through
            /// ds760_027 rather than constructing it. The columns are built before NomeDatabase and
            /// OrdineAggiornamento are assigned.
            /// </summary>
            internal _760_027DataTable() : base("760_027")
            {
                this.InitClass();
                // These two base members are set to fixed values, so every table created by this
                // constructor carries the same NomeDatabase and OrdineAggiornamento.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Defines the schema as 48 stored columns added in a fixed order. The Add order sets
            /// the ordinals, from ChiaveCustom at 0 to TipoIns at 47. Code that reads ItemArray, or
            /// indexes cells by position, depends on that order.
            /// </summary>
            private void InitClass()
            {
                // A null expression makes this a stored column rather than a computed one.
                // MappingType.Element writes the column as a child element when the table is
                // serialized to XML.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                // ChiavePadre sits at ordinal 1, the second of the five String columns.
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                // The A2020_ group starts at ordinal 2. Int64 columns hold whole numbers, so a
                // value such as 12.5 must be converted before it can be stored, and an explicit
                // cast to long gives 12.
                this.dcA2020_Altre = new DataColumn("A2020_Altre", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_Altre);
                this.dcA2020_Beni = new DataColumn("A2020_Beni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_Beni);
                this.dcA2020_Comuni = new DataColumn("A2020_Comuni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_Comuni);
                // The GG columns are Int16, with a range of -32768 to 32767. The typed setter
                // takes a short, so an int such as 40000 needs an explicit cast, and in an
                // unchecked context (short)40000 becomes -25536.
                this.dcA2020_GG = new DataColumn("A2020_GG", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_GG);
                this.dcA2020_Imm = new DataColumn("A2020_Imm", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_Imm);
                this.dcA2020_ImmA10 = new DataColumn("A2020_ImmA10", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_ImmA10);
                this.dcA2020_ImmAb = new DataColumn("A2020_ImmAb", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_ImmAb);
                this.dcA2020_IncRim = new DataColumn("A2020_IncRim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_IncRim);
                this.dcA2020_Prov = new DataColumn("A2020_Prov", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_Prov);
                this.dcA2020_Ricavi = new DataColumn("A2020_Ricavi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2020_Ricavi);
                // The A2021_ group starts at ordinal 12 and uses the same suffix order as the
                // A2020_ group.
                this.dcA2021_Altre = new DataColumn("A2021_Altre", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_Altre);
                this.dcA2021_Beni = new DataColumn("A2021_Beni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_Beni);
                this.dcA2021_Comuni = new DataColumn("A2021_Comuni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_Comuni);
                // A2021_GG is at ordinal 15, three after the group start, just as A2020_GG is at
                // 5.
                this.dcA2021_GG = new DataColumn("A2021_GG", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_GG);
                this.dcA2021_Imm = new DataColumn("A2021_Imm", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_Imm);
                this.dcA2021_ImmA10 = new DataColumn("A2021_ImmA10", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_ImmA10);
                this.dcA2021_ImmAb = new DataColumn("A2021_ImmAb", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_ImmAb);
                this.dcA2021_IncRim = new DataColumn("A2021_IncRim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_IncRim);
                this.dcA2021_Prov = new DataColumn("A2021_Prov", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_Prov);
                this.dcA2021_Ricavi = new DataColumn("A2021_Ricavi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2021_Ricavi);
                // The A2022_ group fills ordinals 22 to 31. A2022_Ricavi at 31 is the last column
                // of the repeated groups.
                this.dcA2022_Altre = new DataColumn("A2022_Altre", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_Altre);
                this.dcA2022_Beni = new DataColumn("A2022_Beni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_Beni);
                this.dcA2022_Comuni = new DataColumn("A2022_Comuni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_Comuni);
                this.dcA2022_GG = new DataColumn("A2022_GG", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_GG);
                this.dcA2022_Imm = new DataColumn("A2022_Imm", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_Imm);
                this.dcA2022_ImmA10 = new DataColumn("A2022_ImmA10", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_ImmA10);
                this.dcA2022_ImmAb = new DataColumn("A2022_ImmAb", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_ImmAb);
                this.dcA2022_IncRim = new DataColumn("A2022_IncRim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_IncRim);
                this.dcA2022_Prov = new DataColumn("A2022_Prov", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_Prov);
                this.dcA2022_Ricavi = new DataColumn("A2022_Ricavi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcA2022_Ricavi);
                // ForzaDati at ordinal 32 and ForzaQuadroSocNoOp at 33 are String columns, so the
                // getters return them through the string helper.
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcForzaQuadroSocNoOp = new DataColumn("ForzaQuadroSocNoOp", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadroSocNoOp);
                // N31 at ordinal 34 is Int64, like the group columns, so it takes whole numbers
                // only.
                this.dcN31 = new DataColumn("N31", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcN31);
                // Decimal columns keep fractional parts exactly: writing 12.50m stores 12.50,
                // whereas a long column would first need 12.5 cast to 12. The four N33 columns
                // occupy ordinals 35 to 38.
                this.dcN33IAccDov = new DataColumn("N33IAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcN33IAccDov);
                this.dcN33IAccVer = new DataColumn("N33IAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcN33IAccVer);
                this.dcN33IIAccDov = new DataColumn("N33IIAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcN33IIAccDov);
                this.dcN33IIAccVer = new DataColumn("N33IIAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcN33IIAccVer);
                // Provenienza at ordinal 39 is Int16 and shares the short range of the GG columns.
                this.dcProvenienza = new DataColumn("Provenienza", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvenienza);
                // Q62EccF24 at ordinal 40 is Int64. The four Q62 columns after it, at ordinals 41
                // to 44, are Decimal.
                this.dcQ62EccF24 = new DataColumn("Q62EccF24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcQ62EccF24);
                this.dcQ62IAccDov = new DataColumn("Q62IAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ62IAccDov);
                this.dcQ62IAccVer = new DataColumn("Q62IAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ62IAccVer);
                this.dcQ62IIAccDov = new DataColumn("Q62IIAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ62IIAccDov);
                this.dcQ62IIAccVer = new DataColumn("Q62IIAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ62IIAccVer);
                // Sys_NumArc at ordinal 45 is a String, while Sys_NumDic at 46 is stored as Int32.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // TipoIns is added last, at ordinal 47. A column appended after it would get
                // ordinal 48 without shifting any existing column.
                this.dcTipoIns = new DataColumn("TipoIns", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoIns);
            }

            /// <summary>
            /// Rebinds every cached field by column name, and both Clone overrides call it on their
            /// copies. Each name here must equal the one used in InitClass; otherwise
            /// DataColumnCollection's string indexer returns null, and the matching row property
            /// passes a null column to the row indexer.
            /// </summary>
            internal void InitVars()
            {
                // Only the names matter here, not the order. Lookups by name are unaffected by the
                // ordinals that InitClass fixed.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                // The three group blocks below repeat the same ten suffixes, so a suffix added to
                // one group in InitClass must also be added here for each group.
                this.dcA2020_Altre = base.Columns["A2020_Altre"];
                this.dcA2020_Beni = base.Columns["A2020_Beni"];
                this.dcA2020_Comuni = base.Columns["A2020_Comuni"];
                this.dcA2020_GG = base.Columns["A2020_GG"];
                this.dcA2020_Imm = base.Columns["A2020_Imm"];
                this.dcA2020_ImmA10 = base.Columns["A2020_ImmA10"];
                this.dcA2020_ImmAb = base.Columns["A2020_ImmAb"];
                this.dcA2020_IncRim = base.Columns["A2020_IncRim"];
                this.dcA2020_Prov = base.Columns["A2020_Prov"];
                this.dcA2020_Ricavi = base.Columns["A2020_Ricavi"];
                this.dcA2021_Altre = base.Columns["A2021_Altre"];
                this.dcA2021_Beni = base.Columns["A2021_Beni"];
                this.dcA2021_Comuni = base.Columns["A2021_Comuni"];
                this.dcA2021_GG = base.Columns["A2021_GG"];
                this.dcA2021_Imm = base.Columns["A2021_Imm"];
                this.dcA2021_ImmA10 = base.Columns["A2021_ImmA10"];
                this.dcA2021_ImmAb = base.Columns["A2021_ImmAb"];
                this.dcA2021_IncRim = base.Columns["A2021_IncRim"];
                this.dcA2021_Prov = base.Columns["A2021_Prov"];
                this.dcA2021_Ricavi = base.Columns["A2021_Ricavi"];
                this.dcA2022_Altre = base.Columns["A2022_Altre"];
                this.dcA2022_Beni = base.Columns["A2022_Beni"];
                this.dcA2022_Comuni = base.Columns["A2022_Comuni"];
                this.dcA2022_GG = base.Columns["A2022_GG"];
                this.dcA2022_Imm = base.Columns["A2022_Imm"];
                this.dcA2022_ImmA10 = base.Columns["A2022_ImmA10"];
                this.dcA2022_ImmAb = base.Columns["A2022_ImmAb"];
                this.dcA2022_IncRim = base.Columns["A2022_IncRim"];
                this.dcA2022_Prov = base.Columns["A2022_Prov"];
                this.dcA2022_Ricavi = base.Columns["A2022_Ricavi"];
                // The single columns follow the groups. A column that exists in InitClass but is
                // missing here keeps its old reference after a Clone instead of pointing at the
                // copy's column.
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcForzaQuadroSocNoOp = base.Columns["ForzaQuadroSocNoOp"];
                this.dcN31 = base.Columns["N31"];
                this.dcN33IAccDov = base.Columns["N33IAccDov"];
                this.dcN33IAccVer = base.Columns["N33IAccVer"];
                this.dcN33IIAccDov = base.Columns["N33IIAccDov"];
                this.dcN33IIAccVer = base.Columns["N33IIAccVer"];
                this.dcProvenienza = base.Columns["Provenienza"];
                this.dcQ62EccF24 = base.Columns["Q62EccF24"];
                this.dcQ62IAccDov = base.Columns["Q62IAccDov"];
                this.dcQ62IAccVer = base.Columns["Q62IAccVer"];
                this.dcQ62IIAccDov = base.Columns["Q62IIAccDov"];
                this.dcQ62IIAccVer = base.Columns["Q62IIAccVer"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                // This is the last rebinding. Any new column added to InitClass needs a matching
                // line here.
                this.dcTipoIns = base.Columns["TipoIns"];
            }

            /// <summary>
            /// The Column properties expose the cached DataColumn objects, for example to read
            /// ColumnName or build sort and filter expressions. Every typed row property goes
            /// through them for each read and write.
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
            /// This property is the first of thirty group accessors, each returning the field that
            /// InitClass created for that name.
            /// </summary>
            public DataColumn A2020_AltreColumn
            {
                get { return this.dcA2020_Altre; }
            }

            public DataColumn A2020_BeniColumn
            {
                get { return this.dcA2020_Beni; }
            }

            public DataColumn A2020_ComuniColumn
            {
                get { return this.dcA2020_Comuni; }
            }

            public DataColumn A2020_GGColumn
            {
                get { return this.dcA2020_GG; }
            }

            public DataColumn A2020_ImmColumn
            {
                get { return this.dcA2020_Imm; }
            }

            public DataColumn A2020_ImmA10Column
            {
                get { return this.dcA2020_ImmA10; }
            }

            public DataColumn A2020_ImmAbColumn
            {
                get { return this.dcA2020_ImmAb; }
            }

            public DataColumn A2020_IncRimColumn
            {
                get { return this.dcA2020_IncRim; }
            }

            public DataColumn A2020_ProvColumn
            {
                get { return this.dcA2020_Prov; }
            }

            public DataColumn A2020_RicaviColumn
            {
                get { return this.dcA2020_Ricavi; }
            }

            /// <summary>
            /// These are the A2021_ accessors, in the same order as the A2020_ ones above.
            /// </summary>
            public DataColumn A2021_AltreColumn
            {
                get { return this.dcA2021_Altre; }
            }

            public DataColumn A2021_BeniColumn
            {
                get { return this.dcA2021_Beni; }
            }

            public DataColumn A2021_ComuniColumn
            {
                get { return this.dcA2021_Comuni; }
            }

            public DataColumn A2021_GGColumn
            {
                get { return this.dcA2021_GG; }
            }

            public DataColumn A2021_ImmColumn
            {
                get { return this.dcA2021_Imm; }
            }

            public DataColumn A2021_ImmA10Column
            {
                get { return this.dcA2021_ImmA10; }
            }

            public DataColumn A2021_ImmAbColumn
            {
                get { return this.dcA2021_ImmAb; }
            }

            public DataColumn A2021_IncRimColumn
            {
                get { return this.dcA2021_IncRim; }
            }

            public DataColumn A2021_ProvColumn
            {
                get { return this.dcA2021_Prov; }
            }

            public DataColumn A2021_RicaviColumn
            {
                get { return this.dcA2021_Ricavi; }
            }

            /// <summary>
            /// These are the A2022_ accessors, which complete the thirty group columns.
            /// </summary>
            public DataColumn A2022_AltreColumn
            {
                get { return this.dcA2022_Altre; }
            }

            public DataColumn A2022_BeniColumn
            {
                get { return this.dcA2022_Beni; }
            }

            public DataColumn A2022_ComuniColumn
            {
                get { return this.dcA2022_Comuni; }
            }

            public DataColumn A2022_GGColumn
            {
                get { return this.dcA2022_GG; }
            }

            public DataColumn A2022_ImmColumn
            {
                get { return this.dcA2022_Imm; }
            }

            public DataColumn A2022_ImmA10Column
            {
                get { return this.dcA2022_ImmA10; }
            }

            public DataColumn A2022_ImmAbColumn
            {
                get { return this.dcA2022_ImmAb; }
            }

            public DataColumn A2022_IncRimColumn
            {
                get { return this.dcA2022_IncRim; }
            }

            public DataColumn A2022_ProvColumn
            {
                get { return this.dcA2022_Prov; }
            }

            public DataColumn A2022_RicaviColumn
            {
                get { return this.dcA2022_Ricavi; }
            }

            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

            public DataColumn ForzaQuadroSocNoOpColumn
            {
                get { return this.dcForzaQuadroSocNoOp; }
            }

            /// <summary>
            /// N31Column returns the Int64 column at ordinal 34.
            /// </summary>
            public DataColumn N31Column
            {
                get { return this.dcN31; }
            }

            /// <summary>
            /// These four accessors return the N33 Decimal columns, which the row's decimal
            /// properties read with the decimal helper.
            /// </summary>
            public DataColumn N33IAccDovColumn
            {
                get { return this.dcN33IAccDov; }
            }

            public DataColumn N33IAccVerColumn
            {
                get { return this.dcN33IAccVer; }
            }

            public DataColumn N33IIAccDovColumn
            {
                get { return this.dcN33IIAccDov; }
            }

            public DataColumn N33IIAccVerColumn
            {
                get { return this.dcN33IIAccVer; }
            }

            public DataColumn ProvenienzaColumn
            {
                get { return this.dcProvenienza; }
            }

            /// <summary>
            /// Q62EccF24Column returns an Int64 column, although the Q62 accessors that follow
            /// return Decimal ones.
            /// </summary>
            public DataColumn Q62EccF24Column
            {
                get { return this.dcQ62EccF24; }
            }

            public DataColumn Q62IAccDovColumn
            {
                get { return this.dcQ62IAccDov; }
            }

            public DataColumn Q62IAccVerColumn
            {
                get { return this.dcQ62IAccVer; }
            }

            public DataColumn Q62IIAccDovColumn
            {
                get { return this.dcQ62IIAccDov; }
            }

            public DataColumn Q62IIAccVerColumn
            {
                get { return this.dcQ62IIAccVer; }
            }

            /// <summary>
            /// The last three accessors return the String, Int32 and Int16 columns at ordinals 45
            /// to 47.
            /// </summary>
            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn TipoInsColumn
            {
                get { return this.dcTipoIns; }
            }

            /// <summary>
            /// Counts every row in Rows, including rows marked Deleted until AcceptChanges removes
            /// them. For example, with three accepted rows and one then deleted, Count stays 3. A
            /// detached row from New_760_027Row is not counted until it is added.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Gives typed access to a row by position. An index outside 0 to Count-1 throws from
            /// the Rows collection. The cast holds because rows of this table are built through
            /// NewRowFromBuilder.
            /// </summary>
            public _760_027Row this[int index]
            {
                get { return (_760_027Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies the schema without any rows, as DataTable.Clone does, and then rebinds the dc
            /// fields to the copy's own columns.
            /// </summary>
            public override DataTable Clone()
            {
                // The cast requires base.Clone to return an instance of this class; any other type
                // would throw InvalidCastException.
                _760_027DataTable cln = (_760_027DataTable)base.Clone();
                // Without this call the copy's typed accessors would not be re-read from the
                // copy's Columns collection.
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Returns a detached row with this table's schema. The row is not in Rows, and is not
            /// counted, until it is passed to Add_760_027Row. The cast holds because NewRow builds
            /// the row through NewRowFromBuilder.
            /// </summary>
            public _760_027Row New_760_027Row()
            {
                return (_760_027Row)this.NewRow();
            }

            /// <summary>
            /// Attaches a row obtained from New_760_027Row. DataRowCollection.Add throws for a row
            /// that already belongs to a table, so the same row cannot be added twice.
            /// </summary>
            public void Add_760_027Row(_760_027Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Implements IEnumerable with the Rows enumerator, so foreach visits the same rows
            /// that Count counts, Deleted ones included. Reading a property of a Deleted row
            /// throws. A foreach variable declared as _760_027Row casts each item.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this hook whenever it builds a row, for example in NewRow or while
            /// loading, so rows of this table are _760_027Row instances. Without the override, the
            /// casts in the indexer and in New_760_027Row would fail.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_027Row(builder);
            }

            /// <summary>
            /// Reports the typed row class to DataTable, which uses it when it creates arrays of
            /// rows.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_027Row);
            }
        }

        public partial class _760_027Row : DataRowBase
        {
            /// <summary>
            /// Caches the owning table once, so each property reaches its DataColumn fields without
            /// casting Table again.
            /// </summary>
            private _760_027DataTable dt760_027;

            /// <summary>
            /// The builder ties the new row to the table that builds it, in this file through
            /// NewRowFromBuilder.
            /// </summary>
            internal _760_027Row(DataRowBuilder rb) : base(rb)
            {
                // The cast succeeds when the owning table is a _760_027DataTable. A row's Table
                // does not change, so this reference never needs refreshing.
                this.dt760_027 = (_760_027DataTable)this.Table;
            }

            /// <summary>
            /// Every row property follows one pattern. The getter passes the raw cell value and the
            /// column name to a base helper chosen by column type. The setter reads the current
            /// cell, lets SetField update it by reference, and writes the result back through the
            /// row indexer, which raises the table's column-change events.
            /// </summary>
            public string ChiaveCustom
            {
                // String columns use GetFieldString, which takes only the cell and the name; the
                // long and decimal helpers take a third argument.
                get { return this.GetFieldString(this[this.dt760_027.ChiaveCustomColumn], this.dt760_027.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // A cell of a new row that was never set holds DBNull.Value, and that is the
                    // value handed to SetField here.
                    object objValue = this[this.dt760_027.ChiaveCustomColumn];
                    // SetField receives the old cell, the new value and the column name. Whatever
                    // it leaves in objValue is what gets stored.
                    this.SetField(ref objValue, value, this.dt760_027.ChiaveCustomColumn.ColumnName);
                    // The write-back happens even when objValue comes back unchanged, so every
                    // setter call goes through the row indexer exactly once.
                    this[this.dt760_027.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// ChiavePadre uses the same String pattern as ChiaveCustom.
            /// </summary>
            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_027.ChiavePadreColumn], this.dt760_027.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_027.ChiavePadreColumn.ColumnName);
                    this[this.dt760_027.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// Int64 columns are read with GetFieldlong and a third argument of false. The same
            /// false is passed by every long and decimal getter in this class.
            /// </summary>
            public long A2020_Altre
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_AltreColumn], this.dt760_027.A2020_AltreColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_AltreColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_AltreColumn.ColumnName);
                    this[this.dt760_027.A2020_AltreColumn] = objValue;
                }
            }

            public long A2020_Beni
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_BeniColumn], this.dt760_027.A2020_BeniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_BeniColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_BeniColumn.ColumnName);
                    this[this.dt760_027.A2020_BeniColumn] = objValue;
                }
            }

            public long A2020_Comuni
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_ComuniColumn], this.dt760_027.A2020_ComuniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_ComuniColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_ComuniColumn.ColumnName);
                    this[this.dt760_027.A2020_ComuniColumn] = objValue;
                }
            }

            /// <summary>
            /// Int16 columns use GetFieldShort with only the cell and the name. The property type
            /// short matches the column, so the setter hands SetField a short.
            /// </summary>
            public short A2020_GG
            {
                get { return this.GetFieldShort(this[this.dt760_027.A2020_GGColumn], this.dt760_027.A2020_GGColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_GGColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_GGColumn.ColumnName);
                    this[this.dt760_027.A2020_GGColumn] = objValue;
                }
            }

            /// <summary>
            /// A2020_Imm, ImmA10 and ImmAb are three separate Int64 columns. Each property writes
            /// only its own column.
            /// </summary>
            public long A2020_Imm
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_ImmColumn], this.dt760_027.A2020_ImmColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_ImmColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_ImmColumn.ColumnName);
                    this[this.dt760_027.A2020_ImmColumn] = objValue;
                }
            }

            public long A2020_ImmA10
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_ImmA10Column], this.dt760_027.A2020_ImmA10Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_ImmA10Column];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_ImmA10Column.ColumnName);
                    this[this.dt760_027.A2020_ImmA10Column] = objValue;
                }
            }

            public long A2020_ImmAb
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_ImmAbColumn], this.dt760_027.A2020_ImmAbColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_ImmAbColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_ImmAbColumn.ColumnName);
                    this[this.dt760_027.A2020_ImmAbColumn] = objValue;
                }
            }

            public long A2020_IncRim
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_IncRimColumn], this.dt760_027.A2020_IncRimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_IncRimColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_IncRimColumn.ColumnName);
                    this[this.dt760_027.A2020_IncRimColumn] = objValue;
                }
            }

            public long A2020_Prov
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_ProvColumn], this.dt760_027.A2020_ProvColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_ProvColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_ProvColumn.ColumnName);
                    this[this.dt760_027.A2020_ProvColumn] = objValue;
                }
            }

            /// <summary>
            /// A2020_Ricavi ends the first group. Like its neighbours, it stores whatever long
            /// SetField leaves in objValue.
            /// </summary>
            public long A2020_Ricavi
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2020_RicaviColumn], this.dt760_027.A2020_RicaviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2020_RicaviColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2020_RicaviColumn.ColumnName);
                    this[this.dt760_027.A2020_RicaviColumn] = objValue;
                }
            }

            /// <summary>
            /// The A2021_ properties repeat the A2020_ pattern column for column, differing only in
            /// which cached DataColumn they use.
            /// </summary>
            public long A2021_Altre
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_AltreColumn], this.dt760_027.A2021_AltreColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_AltreColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_AltreColumn.ColumnName);
                    this[this.dt760_027.A2021_AltreColumn] = objValue;
                }
            }

            public long A2021_Beni
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_BeniColumn], this.dt760_027.A2021_BeniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_BeniColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_BeniColumn.ColumnName);
                    this[this.dt760_027.A2021_BeniColumn] = objValue;
                }
            }

            public long A2021_Comuni
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_ComuniColumn], this.dt760_027.A2021_ComuniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_ComuniColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_ComuniColumn.ColumnName);
                    this[this.dt760_027.A2021_ComuniColumn] = objValue;
                }
            }

            /// <summary>
            /// A2021_GG is the group's Int16 property and reads through GetFieldShort like the
            /// other GG properties.
            /// </summary>
            public short A2021_GG
            {
                get { return this.GetFieldShort(this[this.dt760_027.A2021_GGColumn], this.dt760_027.A2021_GGColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_GGColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_GGColumn.ColumnName);
                    this[this.dt760_027.A2021_GGColumn] = objValue;
                }
            }

            public long A2021_Imm
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_ImmColumn], this.dt760_027.A2021_ImmColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_ImmColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_ImmColumn.ColumnName);
                    this[this.dt760_027.A2021_ImmColumn] = objValue;
                }
            }

            public long A2021_ImmA10
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_ImmA10Column], this.dt760_027.A2021_ImmA10Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_ImmA10Column];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_ImmA10Column.ColumnName);
                    this[this.dt760_027.A2021_ImmA10Column] = objValue;
                }
            }

            public long A2021_ImmAb
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_ImmAbColumn], this.dt760_027.A2021_ImmAbColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_ImmAbColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_ImmAbColumn.ColumnName);
                    this[this.dt760_027.A2021_ImmAbColumn] = objValue;
                }
            }

            public long A2021_IncRim
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_IncRimColumn], this.dt760_027.A2021_IncRimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_IncRimColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_IncRimColumn.ColumnName);
                    this[this.dt760_027.A2021_IncRimColumn] = objValue;
                }
            }

            public long A2021_Prov
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_ProvColumn], this.dt760_027.A2021_ProvColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_ProvColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_ProvColumn.ColumnName);
                    this[this.dt760_027.A2021_ProvColumn] = objValue;
                }
            }

            public long A2021_Ricavi
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2021_RicaviColumn], this.dt760_027.A2021_RicaviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2021_RicaviColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2021_RicaviColumn.ColumnName);
                    this[this.dt760_027.A2021_RicaviColumn] = objValue;
                }
            }

            /// <summary>
            /// The A2022_ properties complete the three groups with the same long and short
            /// helpers.
            /// </summary>
            public long A2022_Altre
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_AltreColumn], this.dt760_027.A2022_AltreColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_AltreColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_AltreColumn.ColumnName);
                    this[this.dt760_027.A2022_AltreColumn] = objValue;
                }
            }

            public long A2022_Beni
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_BeniColumn], this.dt760_027.A2022_BeniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_BeniColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_BeniColumn.ColumnName);
                    this[this.dt760_027.A2022_BeniColumn] = objValue;
                }
            }

            public long A2022_Comuni
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_ComuniColumn], this.dt760_027.A2022_ComuniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_ComuniColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_ComuniColumn.ColumnName);
                    this[this.dt760_027.A2022_ComuniColumn] = objValue;
                }
            }

            /// <summary>
            /// A2022_GG is the last of the three GG properties. Values outside the short range
            /// cannot reach it without a cast at the caller.
            /// </summary>
            public short A2022_GG
            {
                get { return this.GetFieldShort(this[this.dt760_027.A2022_GGColumn], this.dt760_027.A2022_GGColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_GGColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_GGColumn.ColumnName);
                    this[this.dt760_027.A2022_GGColumn] = objValue;
                }
            }

            public long A2022_Imm
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_ImmColumn], this.dt760_027.A2022_ImmColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_ImmColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_ImmColumn.ColumnName);
                    this[this.dt760_027.A2022_ImmColumn] = objValue;
                }
            }

            public long A2022_ImmA10
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_ImmA10Column], this.dt760_027.A2022_ImmA10Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_ImmA10Column];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_ImmA10Column.ColumnName);
                    this[this.dt760_027.A2022_ImmA10Column] = objValue;
                }
            }

            public long A2022_ImmAb
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_ImmAbColumn], this.dt760_027.A2022_ImmAbColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_ImmAbColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_ImmAbColumn.ColumnName);
                    this[this.dt760_027.A2022_ImmAbColumn] = objValue;
                }
            }

            public long A2022_IncRim
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_IncRimColumn], this.dt760_027.A2022_IncRimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_IncRimColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_IncRimColumn.ColumnName);
                    this[this.dt760_027.A2022_IncRimColumn] = objValue;
                }
            }

            public long A2022_Prov
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_ProvColumn], this.dt760_027.A2022_ProvColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_ProvColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_ProvColumn.ColumnName);
                    this[this.dt760_027.A2022_ProvColumn] = objValue;
                }
            }

            public long A2022_Ricavi
            {
                get { return this.GetFieldlong(this[this.dt760_027.A2022_RicaviColumn], this.dt760_027.A2022_RicaviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.A2022_RicaviColumn];
                    this.SetField(ref objValue, value, this.dt760_027.A2022_RicaviColumn.ColumnName);
                    this[this.dt760_027.A2022_RicaviColumn] = objValue;
                }
            }

            /// <summary>
            /// ForzaDati and ForzaQuadroSocNoOp are String properties and use the same pattern as
            /// ChiaveCustom.
            /// </summary>
            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_027.ForzaDatiColumn], this.dt760_027.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_027.ForzaDatiColumn.ColumnName);
                    this[this.dt760_027.ForzaDatiColumn] = objValue;
                }
            }

            public string ForzaQuadroSocNoOp
            {
                get { return this.GetFieldString(this[this.dt760_027.ForzaQuadroSocNoOpColumn], this.dt760_027.ForzaQuadroSocNoOpColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.ForzaQuadroSocNoOpColumn];
                    this.SetField(ref objValue, value, this.dt760_027.ForzaQuadroSocNoOpColumn.ColumnName);
                    this[this.dt760_027.ForzaQuadroSocNoOpColumn] = objValue;
                }
            }

            /// <summary>
            /// N31 is an Int64 property, read with GetFieldlong and false, like the group columns.
            /// </summary>
            public long N31
            {
                get { return this.GetFieldlong(this[this.dt760_027.N31Column], this.dt760_027.N31Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.N31Column];
                    this.SetField(ref objValue, value, this.dt760_027.N31Column.ColumnName);
                    this[this.dt760_027.N31Column] = objValue;
                }
            }

            /// <summary>
            /// Decimal columns use GetFieldDec with false as the third argument. Fractional values
            /// such as 12.50m pass through SetField as decimals.
            /// </summary>
            public decimal N33IAccDov
            {
                get { return this.GetFieldDec(this[this.dt760_027.N33IAccDovColumn], this.dt760_027.N33IAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.N33IAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_027.N33IAccDovColumn.ColumnName);
                    this[this.dt760_027.N33IAccDovColumn] = objValue;
                }
            }

            public decimal N33IAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_027.N33IAccVerColumn], this.dt760_027.N33IAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.N33IAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_027.N33IAccVerColumn.ColumnName);
                    this[this.dt760_027.N33IAccVerColumn] = objValue;
                }
            }

            public decimal N33IIAccDov
            {
                get { return this.GetFieldDec(this[this.dt760_027.N33IIAccDovColumn], this.dt760_027.N33IIAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.N33IIAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_027.N33IIAccDovColumn.ColumnName);
                    this[this.dt760_027.N33IIAccDovColumn] = objValue;
                }
            }

            public decimal N33IIAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_027.N33IIAccVerColumn], this.dt760_027.N33IIAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.N33IIAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_027.N33IIAccVerColumn.ColumnName);
                    this[this.dt760_027.N33IIAccVerColumn] = objValue;
                }
            }

            /// <summary>
            /// Provenienza is a short property over the Int16 column at ordinal 39.
            /// </summary>
            public short Provenienza
            {
                get { return this.GetFieldShort(this[this.dt760_027.ProvenienzaColumn], this.dt760_027.ProvenienzaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.ProvenienzaColumn];
                    this.SetField(ref objValue, value, this.dt760_027.ProvenienzaColumn.ColumnName);
                    this[this.dt760_027.ProvenienzaColumn] = objValue;
                }
            }

            /// <summary>
            /// Q62EccF24 is read as a long, unlike the four decimal Q62 properties that follow it.
            /// </summary>
            public long Q62EccF24
            {
                get { return this.GetFieldlong(this[this.dt760_027.Q62EccF24Column], this.dt760_027.Q62EccF24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.Q62EccF24Column];
                    this.SetField(ref objValue, value, this.dt760_027.Q62EccF24Column.ColumnName);
                    this[this.dt760_027.Q62EccF24Column] = objValue;
                }
            }

            /// <summary>
            /// The Q62 AccDov and AccVer properties use the same decimal pattern as the N33 ones.
            /// </summary>
            public decimal Q62IAccDov
            {
                get { return this.GetFieldDec(this[this.dt760_027.Q62IAccDovColumn], this.dt760_027.Q62IAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.Q62IAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_027.Q62IAccDovColumn.ColumnName);
                    this[this.dt760_027.Q62IAccDovColumn] = objValue;
                }
            }

            public decimal Q62IAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_027.Q62IAccVerColumn], this.dt760_027.Q62IAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.Q62IAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_027.Q62IAccVerColumn.ColumnName);
                    this[this.dt760_027.Q62IAccVerColumn] = objValue;
                }
            }

            public decimal Q62IIAccDov
            {
                get { return this.GetFieldDec(this[this.dt760_027.Q62IIAccDovColumn], this.dt760_027.Q62IIAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.Q62IIAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_027.Q62IIAccDovColumn.ColumnName);
                    this[this.dt760_027.Q62IIAccDovColumn] = objValue;
                }
            }

            public decimal Q62IIAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_027.Q62IIAccVerColumn], this.dt760_027.Q62IIAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_027.Q62IIAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_027.Q62IIAccVerColumn.ColumnName);
                    this[this.dt760_027.Q62IIAccVerColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumArc is a String property; its companion Sys_NumDic below is an int.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_027.Sys_NumArcColumn], this.dt760_027.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_027.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_027.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumDic is the only property read with GetFieldInt, matching its Int32 column.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_027.Sys_NumDicColumn], this.dt760_027.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_027.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_027.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// TipoIns is the last property. It is a short over the Int16 column at ordinal 47,
            /// read with GetFieldShort.
            /// </summary>
            public short TipoIns
            {
                get { return this.GetFieldShort(this[this.dt760_027.TipoInsColumn], this.dt760_027.TipoInsColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_027.TipoInsColumn];
                    this.SetField(ref objValue, value, this.dt760_027.TipoInsColumn.ColumnName);
                    this[this.dt760_027.TipoInsColumn] = objValue;
                }
            }
        }
    }
}
