// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_244 : DataSetBase
    {
        /// <summary>
        /// The one typed table this set owns. InitClass fills it when the set is built, and
        /// InitVars refills it after a clone by reading it back from Tables under the name
        /// "760_244". It stays null only when InitVars finds no table under that name.
        /// </summary>
        private _760_244DataTable dt760_244;

        /// <summary>
        /// InitClass runs right after the DataSetBase constructor. So a set made with new already
        /// holds the "760_244" table with all 27 of its columns before any caller reads the
        /// _760_244 property.
        /// </summary>
        public ds760_244() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// The table is created through its internal constructor, which adds its own columns, and
        /// is then put into Tables. The name it carries, "760_244", is the key InitVars later looks
        /// up, so a rename must change both places.
        /// </summary>
        private void InitClass()
        {
            // The standard DataSet XML methods use DataSetName as the root element name, so this
            // value shapes any XML written from this set.
            this.DataSetName = "ds760_244";
            this.dt760_244 = new _760_244DataTable();
            // A DataTable can belong to one DataSet at a time, which is why a fresh table is built
            // for each instance instead of being shared between sets.
            base.Tables.Add(this.dt760_244);
        }

        /// <summary>
        /// Rebinds the typed field when the Tables collection may hold a different table object
        /// than the one InitClass built, as after a clone. Being internal, it can be reached only
        /// from code in the same assembly; here Clone calls it.
        /// </summary>
        internal void InitVars()
        {
            // The string indexer of Tables yields null when no table has that name, and the cast
            // lets null through. A table with that name but another type would make the cast throw
            // InvalidCastException.
            this.dt760_244 = (_760_244DataTable)base.Tables["760_244"];
            // Column fields are rebound only when the table was found. Otherwise the field stays
            // null and the _760_244 property returns null instead of throwing.
            if (this.dt760_244 != null) this.dt760_244.InitVars();
        }

        /// <summary>
        /// Returns a copy with the same schema and no rows, as DataSet.Clone copies structure but
        /// not data, with its typed table field pointing into the copy.
        /// </summary>
        public override DataSet Clone()
        {
            // The base Clone builds the copy as the runtime type of this instance, which is what
            // lets the cast to ds760_244 succeed.
            ds760_244 cln = (ds760_244)base.Clone();
            // InitVars runs on the copy, not on this instance. The original keeps its own table,
            // while the copy reads its field back from its own Tables collection.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Typed entry point for creating, adding and reading rows, in place of looking the table
        /// up in Tables by name and casting it.
        /// </summary>
        public _760_244DataTable _760_244
        {
            get { return this.dt760_244; }
        }

        public partial class _760_244DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One cached DataColumn per column, 27 in all, each paired with an XxxColumn property
            /// below. Row properties reach their cells through these objects rather than by name.
            /// InitClass fills them and InitVars refills them from Columns.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcAltraIva;
            private DataColumn dcAltreOp;
            private DataColumn dcAltriBeniStrum;
            private DataColumn dcBeniLocFin;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcCompPosZ901;
            private DataColumn dcCompPosZ902;
            private DataColumn dcCompPosZ903;
            private DataColumn dcCompPosZ904;
            private DataColumn dcEsIniMerci_Tot;
            private DataColumn dcEsIniOpere;
            private DataColumn dcEsenteIva;
            private DataColumn dcEsistenzeIniAggi;
            private DataColumn dcF32_StudiB;
            private DataColumn dcF35_StudiC;
            private DataColumn dcFlagComp;
            private DataColumn dcForzaDati;
            private DataColumn dcIva;
            private DataColumn dcIvaDiCuiAnniPrec;
            private DataColumn dcIvaDiCuiAnnoCorr;
            private DataColumn dcIvaIntrattenimento;
            private DataColumn dcSplitPayment;
            private DataColumn dcSys_NumArc;
            /// <summary>
            /// Sys_NumDic is the single Int32 column; 19 columns are Int64 and 7 are strings. Each
            /// row property uses the read helper that matches its column type.
            /// </summary>
            private DataColumn dcSys_NumDic;
            private DataColumn dcVolAff;

            /// <summary>
            /// The internal constructor keeps creation inside this assembly, where
            /// ds760_244.InitClass makes it. base("760_244") gives the table the TableName that
            /// ds760_244.InitVars looks up.
            /// </summary>
            internal _760_244DataTable() : base("760_244")
            {
                this.InitClass();
                // NomeDatabase and OrdineAggiornamento are members of DataTableBase; this table
                // only assigns them, after every column exists.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds the columns in a fixed order, which is also their ordinal order: ChiaveCustom
            /// is ordinal 0 and VolAff ordinal 26, so row.ItemArray[26] is the VolAff cell. No
            /// column has an expression, and each keeps the default AllowDBNull and a DBNull
            /// default value, so a new row starts with DBNull in every cell. MappingType.Element
            /// writes each value as its own XML element.
            /// </summary>
            private void InitClass()
            {
                // Each name string here is also the key InitVars looks up and the name the row
                // properties pass to their helpers through ColumnName, so a rename must be made in
                // all three places.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                // A value assigned to an Int64 column is converted to Int64 by the column. One it
                // cannot convert makes the assignment throw ArgumentException.
                this.dcAltraIva = new DataColumn("AltraIva", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltraIva);
                this.dcAltreOp = new DataColumn("AltreOp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreOp);
                this.dcAltriBeniStrum = new DataColumn("AltriBeniStrum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriBeniStrum);
                this.dcBeniLocFin = new DataColumn("BeniLocFin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcBeniLocFin);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                this.dcCompPosZ901 = new DataColumn("CompPosZ901", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompPosZ901);
                this.dcCompPosZ902 = new DataColumn("CompPosZ902", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompPosZ902);
                this.dcCompPosZ903 = new DataColumn("CompPosZ903", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompPosZ903);
                this.dcCompPosZ904 = new DataColumn("CompPosZ904", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompPosZ904);
                this.dcEsIniMerci_Tot = new DataColumn("EsIniMerci_Tot", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsIniMerci_Tot);
                this.dcEsIniOpere = new DataColumn("EsIniOpere", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsIniOpere);
                // EsenteIva, FlagComp and ForzaDati are text columns, so their row properties read
                // through GetFieldString rather than GetFieldlong.
                this.dcEsenteIva = new DataColumn("EsenteIva", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEsenteIva);
                this.dcEsistenzeIniAggi = new DataColumn("EsistenzeIniAggi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsistenzeIniAggi);
                this.dcF32_StudiB = new DataColumn("F32_StudiB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF32_StudiB);
                this.dcF35_StudiC = new DataColumn("F35_StudiC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF35_StudiC);
                this.dcFlagComp = new DataColumn("FlagComp", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcFlagComp);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcIva = new DataColumn("Iva", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIva);
                this.dcIvaDiCuiAnniPrec = new DataColumn("IvaDiCuiAnniPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIvaDiCuiAnniPrec);
                this.dcIvaDiCuiAnnoCorr = new DataColumn("IvaDiCuiAnnoCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIvaDiCuiAnnoCorr);
                this.dcIvaIntrattenimento = new DataColumn("IvaIntrattenimento", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIvaIntrattenimento);
                this.dcSplitPayment = new DataColumn("SplitPayment", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSplitPayment);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // The row property for Sys_NumDic is int and reads through GetFieldInt, so the
                // column type and the accessor have to be changed together.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcVolAff = new DataColumn("VolAff", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVolAff);
            }

            /// <summary>
            /// Points every field at the column of the same name in this table's Columns; Clone and
            /// ds760_244.InitVars call it. The string indexer of Columns returns null for an
            /// unknown name, which would leave that field and its XxxColumn property null.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcAltraIva = base.Columns["AltraIva"];
                this.dcAltreOp = base.Columns["AltreOp"];
                this.dcAltriBeniStrum = base.Columns["AltriBeniStrum"];
                this.dcBeniLocFin = base.Columns["BeniLocFin"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcCompPosZ901 = base.Columns["CompPosZ901"];
                this.dcCompPosZ902 = base.Columns["CompPosZ902"];
                this.dcCompPosZ903 = base.Columns["CompPosZ903"];
                this.dcCompPosZ904 = base.Columns["CompPosZ904"];
                this.dcEsIniMerci_Tot = base.Columns["EsIniMerci_Tot"];
                this.dcEsIniOpere = base.Columns["EsIniOpere"];
                this.dcEsenteIva = base.Columns["EsenteIva"];
                this.dcEsistenzeIniAggi = base.Columns["EsistenzeIniAggi"];
                this.dcF32_StudiB = base.Columns["F32_StudiB"];
                this.dcF35_StudiC = base.Columns["F35_StudiC"];
                this.dcFlagComp = base.Columns["FlagComp"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcIva = base.Columns["Iva"];
                this.dcIvaDiCuiAnniPrec = base.Columns["IvaDiCuiAnniPrec"];
                this.dcIvaDiCuiAnnoCorr = base.Columns["IvaDiCuiAnnoCorr"];
                this.dcIvaIntrattenimento = base.Columns["IvaIntrattenimento"];
                this.dcSplitPayment = base.Columns["SplitPayment"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcVolAff = base.Columns["VolAff"];
            }

            /// <summary>
            /// The XxxColumn properties hand out the cached column objects. The row accessors use
            /// them, and callers can use them for filters, sorting or Columns lookups; each returns
            /// whatever InitClass or InitVars last stored.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn AltraIvaColumn
            {
                get { return this.dcAltraIva; }
            }

            public DataColumn AltreOpColumn
            {
                get { return this.dcAltreOp; }
            }

            public DataColumn AltriBeniStrumColumn
            {
                get { return this.dcAltriBeniStrum; }
            }

            public DataColumn BeniLocFinColumn
            {
                get { return this.dcBeniLocFin; }
            }

            public DataColumn ChiavePadreCustomColumn
            {
                get { return this.dcChiavePadreCustom; }
            }

            public DataColumn ChiavePadreDicColumn
            {
                get { return this.dcChiavePadreDic; }
            }

            public DataColumn CompPosZ901Column
            {
                get { return this.dcCompPosZ901; }
            }

            public DataColumn CompPosZ902Column
            {
                get { return this.dcCompPosZ902; }
            }

            public DataColumn CompPosZ903Column
            {
                get { return this.dcCompPosZ903; }
            }

            public DataColumn CompPosZ904Column
            {
                get { return this.dcCompPosZ904; }
            }

            public DataColumn EsIniMerci_TotColumn
            {
                get { return this.dcEsIniMerci_Tot; }
            }

            public DataColumn EsIniOpereColumn
            {
                get { return this.dcEsIniOpere; }
            }

            public DataColumn EsenteIvaColumn
            {
                get { return this.dcEsenteIva; }
            }

            public DataColumn EsistenzeIniAggiColumn
            {
                get { return this.dcEsistenzeIniAggi; }
            }

            public DataColumn F32_StudiBColumn
            {
                get { return this.dcF32_StudiB; }
            }

            public DataColumn F35_StudiCColumn
            {
                get { return this.dcF35_StudiC; }
            }

            public DataColumn FlagCompColumn
            {
                get { return this.dcFlagComp; }
            }

            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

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

            public DataColumn IvaIntrattenimentoColumn
            {
                get { return this.dcIvaIntrattenimento; }
            }

            public DataColumn SplitPaymentColumn
            {
                get { return this.dcSplitPayment; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Returns the one Int32 column, at ordinal 25, just before VolAff.
            /// </summary>
            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn VolAffColumn
            {
                get { return this.dcVolAff; }
            }

            /// <summary>
            /// Rows.Count counts every row in the collection, including rows marked Deleted until
            /// AcceptChanges removes them, so Count can be higher than the number of rows still in
            /// use.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The index follows Rows order, and an index outside 0 to Count - 1 makes Rows throw
            /// IndexOutOfRangeException. The cast holds for rows the table builds through
            /// NewRowFromBuilder.
            /// </summary>
            public _760_244Row this[int index]
            {
                get { return (_760_244Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies the columns without rows. The cast relies on the base Clone creating an
            /// instance of this same type, and InitVars then points the clone's fields at the
            /// clone's own columns by name.
            /// </summary>
            public override DataTable Clone()
            {
                _760_244DataTable cln = (_760_244DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row carries this table's schema with DBNull in each cell but stays detached.
            /// It is not in Rows or Count until it is passed to Add_760_244Row.
            /// </summary>
            public _760_244Row New_760_244Row()
            {
                return (_760_244Row)this.NewRow();
            }

            /// <summary>
            /// Appends at the end of Rows. A row that already belongs to a table makes Rows.Add
            /// throw ArgumentException, so each new row is added once.
            /// </summary>
            public void Add_760_244Row(_760_244Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Lets foreach run over the table directly; items come back typed as object and are
            /// cast by callers to _760_244Row.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// The framework calls this hook when the table builds a row through NewRow, which is
            /// what makes the casts in the indexer and in New_760_244Row hold.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_244Row(builder);
            }

            /// <summary>
            /// Reports the row class to the framework, which uses it where it creates arrays of
            /// this table's rows.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_244Row);
            }
        }

        public partial class _760_244Row : DataRowBase
        {
            /// <summary>
            /// The parent table is cast and stored once, so each property reaches its column field
            /// without casting Table again.
            /// </summary>
            private _760_244DataTable dt760_244;

            /// <summary>
            /// NewRowFromBuilder passes its builder here, so for rows the table creates, Table is a
            /// _760_244DataTable and the cast holds.
            /// </summary>
            internal _760_244Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_244 = (_760_244DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // Reads the raw cell, which may be DBNull, and returns what GetFieldString makes
                // of it, passing the column name along. Reading any property of a row in the
                // Deleted state throws DeletedRowInaccessibleException from the indexer before the
                // helper runs.
                get { return this.GetFieldString(this[this.dt760_244.ChiaveCustomColumn], this.dt760_244.ChiaveCustomColumn.ColumnName); }
                // Read, hand over, write back: the current cell is read, passed by reference to
                // SetField with the new value, and whatever SetField leaves in objValue is stored.
                // The store goes through the DataRow indexer, so column type conversion and row
                // change tracking apply to it.
                set
                {
                    object objValue = this[this.dt760_244.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_244.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_244.ChiaveCustomColumn] = objValue;
                }
            }

            public long AltraIva
            {
                // Every Int64 cell in this row reads through GetFieldlong with false as its third
                // argument; all 19 long properties use the same call shape.
                get { return this.GetFieldlong(this[this.dt760_244.AltraIvaColumn], this.dt760_244.AltraIvaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.AltraIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_244.AltraIvaColumn.ColumnName);
                    this[this.dt760_244.AltraIvaColumn] = objValue;
                }
            }

            public long AltreOp
            {
                // AltreOp is ordinal 2 here but ordinal 5 in ds760_280, so copying between the two
                // tables has to go by name, not by position.
                get { return this.GetFieldlong(this[this.dt760_244.AltreOpColumn], this.dt760_244.AltreOpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.AltreOpColumn];
                    this.SetField(ref objValue, value, this.dt760_244.AltreOpColumn.ColumnName);
                    this[this.dt760_244.AltreOpColumn] = objValue;
                }
            }

            public long AltriBeniStrum
            {
                get { return this.GetFieldlong(this[this.dt760_244.AltriBeniStrumColumn], this.dt760_244.AltriBeniStrumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.AltriBeniStrumColumn];
                    this.SetField(ref objValue, value, this.dt760_244.AltriBeniStrumColumn.ColumnName);
                    this[this.dt760_244.AltriBeniStrumColumn] = objValue;
                }
            }

            public long BeniLocFin
            {
                get { return this.GetFieldlong(this[this.dt760_244.BeniLocFinColumn], this.dt760_244.BeniLocFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.BeniLocFinColumn];
                    this.SetField(ref objValue, value, this.dt760_244.BeniLocFinColumn.ColumnName);
                    this[this.dt760_244.BeniLocFinColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_244.ChiavePadreCustomColumn], this.dt760_244.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_244.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_244.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_244.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_244.ChiavePadreDicColumn], this.dt760_244.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_244.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_244.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_244.ChiavePadreDicColumn] = objValue;
                }
            }

            public long CompPosZ901
            {
                // CompPosZ901 through CompPosZ904 sit at ordinals 7 to 10. Each has its own column
                // field, so the four properties never share a cell.
                get { return this.GetFieldlong(this[this.dt760_244.CompPosZ901Column], this.dt760_244.CompPosZ901Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.CompPosZ901Column];
                    this.SetField(ref objValue, value, this.dt760_244.CompPosZ901Column.ColumnName);
                    this[this.dt760_244.CompPosZ901Column] = objValue;
                }
            }

            public long CompPosZ902
            {
                get { return this.GetFieldlong(this[this.dt760_244.CompPosZ902Column], this.dt760_244.CompPosZ902Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.CompPosZ902Column];
                    this.SetField(ref objValue, value, this.dt760_244.CompPosZ902Column.ColumnName);
                    this[this.dt760_244.CompPosZ902Column] = objValue;
                }
            }

            public long CompPosZ903
            {
                get { return this.GetFieldlong(this[this.dt760_244.CompPosZ903Column], this.dt760_244.CompPosZ903Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.CompPosZ903Column];
                    this.SetField(ref objValue, value, this.dt760_244.CompPosZ903Column.ColumnName);
                    this[this.dt760_244.CompPosZ903Column] = objValue;
                }
            }

            public long CompPosZ904
            {
                get { return this.GetFieldlong(this[this.dt760_244.CompPosZ904Column], this.dt760_244.CompPosZ904Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.CompPosZ904Column];
                    this.SetField(ref objValue, value, this.dt760_244.CompPosZ904Column.ColumnName);
                    this[this.dt760_244.CompPosZ904Column] = objValue;
                }
            }

            public long EsIniMerci_Tot
            {
                get { return this.GetFieldlong(this[this.dt760_244.EsIniMerci_TotColumn], this.dt760_244.EsIniMerci_TotColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.EsIniMerci_TotColumn];
                    this.SetField(ref objValue, value, this.dt760_244.EsIniMerci_TotColumn.ColumnName);
                    this[this.dt760_244.EsIniMerci_TotColumn] = objValue;
                }
            }

            public long EsIniOpere
            {
                get { return this.GetFieldlong(this[this.dt760_244.EsIniOpereColumn], this.dt760_244.EsIniOpereColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.EsIniOpereColumn];
                    this.SetField(ref objValue, value, this.dt760_244.EsIniOpereColumn.ColumnName);
                    this[this.dt760_244.EsIniOpereColumn] = objValue;
                }
            }

            public string EsenteIva
            {
                get { return this.GetFieldString(this[this.dt760_244.EsenteIvaColumn], this.dt760_244.EsenteIvaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_244.EsenteIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_244.EsenteIvaColumn.ColumnName);
                    this[this.dt760_244.EsenteIvaColumn] = objValue;
                }
            }

            public long EsistenzeIniAggi
            {
                // EsistenzeIniAggi, ordinal 14, is a column this table defines and ds760_280 does
                // not.
                get { return this.GetFieldlong(this[this.dt760_244.EsistenzeIniAggiColumn], this.dt760_244.EsistenzeIniAggiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.EsistenzeIniAggiColumn];
                    this.SetField(ref objValue, value, this.dt760_244.EsistenzeIniAggiColumn.ColumnName);
                    this[this.dt760_244.EsistenzeIniAggiColumn] = objValue;
                }
            }

            public long F32_StudiB
            {
                get { return this.GetFieldlong(this[this.dt760_244.F32_StudiBColumn], this.dt760_244.F32_StudiBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.F32_StudiBColumn];
                    this.SetField(ref objValue, value, this.dt760_244.F32_StudiBColumn.ColumnName);
                    this[this.dt760_244.F32_StudiBColumn] = objValue;
                }
            }

            public long F35_StudiC
            {
                get { return this.GetFieldlong(this[this.dt760_244.F35_StudiCColumn], this.dt760_244.F35_StudiCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.F35_StudiCColumn];
                    this.SetField(ref objValue, value, this.dt760_244.F35_StudiCColumn.ColumnName);
                    this[this.dt760_244.F35_StudiCColumn] = objValue;
                }
            }

            public string FlagComp
            {
                // FlagComp, ordinal 17, is a string cell found in this table only; ds760_280 has
                // FlagCassa instead and no FlagComp.
                get { return this.GetFieldString(this[this.dt760_244.FlagCompColumn], this.dt760_244.FlagCompColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_244.FlagCompColumn];
                    this.SetField(ref objValue, value, this.dt760_244.FlagCompColumn.ColumnName);
                    this[this.dt760_244.FlagCompColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_244.ForzaDatiColumn], this.dt760_244.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_244.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_244.ForzaDatiColumn.ColumnName);
                    this[this.dt760_244.ForzaDatiColumn] = objValue;
                }
            }

            public long Iva
            {
                get { return this.GetFieldlong(this[this.dt760_244.IvaColumn], this.dt760_244.IvaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.IvaColumn];
                    this.SetField(ref objValue, value, this.dt760_244.IvaColumn.ColumnName);
                    this[this.dt760_244.IvaColumn] = objValue;
                }
            }

            public long IvaDiCuiAnniPrec
            {
                get { return this.GetFieldlong(this[this.dt760_244.IvaDiCuiAnniPrecColumn], this.dt760_244.IvaDiCuiAnniPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.IvaDiCuiAnniPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_244.IvaDiCuiAnniPrecColumn.ColumnName);
                    this[this.dt760_244.IvaDiCuiAnniPrecColumn] = objValue;
                }
            }

            public long IvaDiCuiAnnoCorr
            {
                // IvaDiCuiAnnoCorr and IvaDiCuiAnniPrec are separate stored cells. Nothing in this
                // class derives one from the other or from Iva.
                get { return this.GetFieldlong(this[this.dt760_244.IvaDiCuiAnnoCorrColumn], this.dt760_244.IvaDiCuiAnnoCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.IvaDiCuiAnnoCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_244.IvaDiCuiAnnoCorrColumn.ColumnName);
                    this[this.dt760_244.IvaDiCuiAnnoCorrColumn] = objValue;
                }
            }

            public long IvaIntrattenimento
            {
                get { return this.GetFieldlong(this[this.dt760_244.IvaIntrattenimentoColumn], this.dt760_244.IvaIntrattenimentoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.IvaIntrattenimentoColumn];
                    this.SetField(ref objValue, value, this.dt760_244.IvaIntrattenimentoColumn.ColumnName);
                    this[this.dt760_244.IvaIntrattenimentoColumn] = objValue;
                }
            }

            public long SplitPayment
            {
                get { return this.GetFieldlong(this[this.dt760_244.SplitPaymentColumn], this.dt760_244.SplitPaymentColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.SplitPaymentColumn];
                    this.SetField(ref objValue, value, this.dt760_244.SplitPaymentColumn.ColumnName);
                    this[this.dt760_244.SplitPaymentColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                // Sys_NumArc, ordinal 24, is text even though Sys_NumDic beside it is numeric.
                get { return this.GetFieldString(this[this.dt760_244.Sys_NumArcColumn], this.dt760_244.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_244.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_244.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_244.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // The only property here that reads through GetFieldInt, matching the Int32 column
                // made in InitClass.
                get { return this.GetFieldInt(this[this.dt760_244.Sys_NumDicColumn], this.dt760_244.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_244.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_244.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_244.Sys_NumDicColumn] = objValue;
                }
            }

            public long VolAff
            {
                // VolAff is the last column, at ordinal 26. Its setter, like every other one,
                // writes the cell back whatever SetField did with objValue.
                get { return this.GetFieldlong(this[this.dt760_244.VolAffColumn], this.dt760_244.VolAffColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_244.VolAffColumn];
                    this.SetField(ref objValue, value, this.dt760_244.VolAffColumn.ColumnName);
                    this[this.dt760_244.VolAffColumn] = objValue;
                }
            }
        }
    }
}
