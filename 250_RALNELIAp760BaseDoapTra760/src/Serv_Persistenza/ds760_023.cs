// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_023 : DataSetBase
    {
        /// <summary>
        /// Cached reference to the set's only table, assigned by InitClass, re-read by InitVars
        /// after a clone, and returned unchanged by the _760_023 property.
        /// </summary>
        private _760_023DataTable dt760_023;

        /// <summary>
        /// Constructing the set calls InitClass, so a new instance holds exactly one table,
        /// "760_023", with no rows.
        /// </summary>
        public ds760_023() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// The table constructor names the table "760_023" and InitVars searches for that same
        /// string; changing either alone makes a cloned set's _760_023 property return null.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_023";
            this.dt760_023 = new _760_023DataTable();
            base.Tables.Add(this.dt760_023);
        }

        /// <summary>
        /// Looks the table up by name in this set's Tables, casts it and asks it to refresh its
        /// column fields; when the lookup finds nothing the field becomes null and the guard skips
        /// the refresh.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_023 = (_760_023DataTable)base.Tables["760_023"];
            if (this.dt760_023 != null) this.dt760_023.InitVars();
        }

        /// <summary>
        /// The set produced by base.Clone has the structure but no rows, and InitVars makes its
        /// cached fields name the table and columns that are actually inside the clone.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_023 cln = (ds760_023)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Returns null only after InitVars finds no table named "760_023"; right after
        /// construction it always returns the table.
        /// </summary>
        public _760_023DataTable _760_023
        {
            get { return this.dt760_023; }
        }

        public partial class _760_023DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One cached column per column created in InitClass, fifteen in all; the row
            /// properties go through these, so none may be null when a row property runs.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcForzaQuadro;
            /// <summary>
            /// The Q48 and Q49 fields form two groups with the same five members each: an Int64
            /// EccF24 value and four Decimal amounts named IAccdovuto, IAccver, IIAccdovuto and
            /// IIAccver.
            /// </summary>
            private DataColumn dcQ48EccF24;
            private DataColumn dcQ48IAccdovuto;
            private DataColumn dcQ48IAccver;
            private DataColumn dcQ48IIAccdovuto;
            private DataColumn dcQ48IIAccver;
            private DataColumn dcQ49EccF24;
            private DataColumn dcQ49IAccdovuto;
            private DataColumn dcQ49IAccver;
            private DataColumn dcQ49IIAccdovuto;
            private DataColumn dcQ49IIAccver;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// Internal constructor, so callers outside the assembly get the table from a
            /// ds760_023; all fifteen columns exist before the two members below are set.
            /// </summary>
            internal _760_023DataTable() : base("760_023")
            {
                this.InitClass();
                // The 760_017 table sets these two members to the same values.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // Columns take a null expression, so each holds stored values rather than a
                // computed one, and MappingType.Element makes each a child element in the set's
                // XML form.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcForzaQuadro = new DataColumn("ForzaQuadro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadro);
                // Int64 here matches the long that Q48EccF24 returns and accepts; the Q49
                // counterpart uses the same type.
                this.dcQ48EccF24 = new DataColumn("Q48EccF24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcQ48EccF24);
                // The column names given here are the keys InitVars uses later, so each string
                // must be identical in both places.
                this.dcQ48IAccdovuto = new DataColumn("Q48IAccdovuto", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ48IAccdovuto);
                this.dcQ48IAccver = new DataColumn("Q48IAccver", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ48IAccver);
                this.dcQ48IIAccdovuto = new DataColumn("Q48IIAccdovuto", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ48IIAccdovuto);
                this.dcQ48IIAccver = new DataColumn("Q48IIAccver", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ48IIAccver);
                this.dcQ49EccF24 = new DataColumn("Q49EccF24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcQ49EccF24);
                this.dcQ49IAccdovuto = new DataColumn("Q49IAccdovuto", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ49IAccdovuto);
                this.dcQ49IAccver = new DataColumn("Q49IAccver", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ49IAccver);
                this.dcQ49IIAccdovuto = new DataColumn("Q49IIAccdovuto", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ49IIAccdovuto);
                this.dcQ49IIAccver = new DataColumn("Q49IIAccver", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcQ49IIAccver);
                // Sys_NumArc is a String column and Sys_NumDic an Int32, read through different
                // helpers in the row class.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Re-reads all fifteen fields by name; a name not in Columns gives null, and the row
            /// property built on that field then throws a NullReferenceException as soon as it asks
            /// for ColumnName.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcForzaQuadro = base.Columns["ForzaQuadro"];
                this.dcQ48EccF24 = base.Columns["Q48EccF24"];
                this.dcQ48IAccdovuto = base.Columns["Q48IAccdovuto"];
                this.dcQ48IAccver = base.Columns["Q48IAccver"];
                this.dcQ48IIAccdovuto = base.Columns["Q48IIAccdovuto"];
                this.dcQ48IIAccver = base.Columns["Q48IIAccver"];
                this.dcQ49EccF24 = base.Columns["Q49EccF24"];
                this.dcQ49IAccdovuto = base.Columns["Q49IAccdovuto"];
                this.dcQ49IAccver = base.Columns["Q49IAccver"];
                this.dcQ49IIAccdovuto = base.Columns["Q49IIAccdovuto"];
                this.dcQ49IIAccver = base.Columns["Q49IIAccver"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
            }

            /// <summary>
            /// These properties hand out the cached columns unchanged; on a cloned table they name
            /// the clone's columns only because InitVars has run.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn ForzaQuadroColumn
            {
                get { return this.dcForzaQuadro; }
            }

            public DataColumn Q48EccF24Column
            {
                get { return this.dcQ48EccF24; }
            }

            public DataColumn Q48IAccdovutoColumn
            {
                get { return this.dcQ48IAccdovuto; }
            }

            public DataColumn Q48IAccverColumn
            {
                get { return this.dcQ48IAccver; }
            }

            public DataColumn Q48IIAccdovutoColumn
            {
                get { return this.dcQ48IIAccdovuto; }
            }

            public DataColumn Q48IIAccverColumn
            {
                get { return this.dcQ48IIAccver; }
            }

            public DataColumn Q49EccF24Column
            {
                get { return this.dcQ49EccF24; }
            }

            public DataColumn Q49IAccdovutoColumn
            {
                get { return this.dcQ49IAccdovuto; }
            }

            public DataColumn Q49IAccverColumn
            {
                get { return this.dcQ49IAccver; }
            }

            public DataColumn Q49IIAccdovutoColumn
            {
                get { return this.dcQ49IIAccdovuto; }
            }

            public DataColumn Q49IIAccverColumn
            {
                get { return this.dcQ49IIAccver; }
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
            /// Counts Rows directly, so rows in the Deleted state are included until changes are
            /// accepted.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The index must lie in 0 to Count - 1 or Rows throws; every stored row is a
            /// _760_023Row, so the cast does not fail.
            /// </summary>
            public _760_023Row this[int index]
            {
                get { return (_760_023Row)this.Rows[index]; }
            }

            /// <summary>
            /// Refreshes the clone's column fields from its own Columns by name, for the same
            /// reason as the set's Clone.
            /// </summary>
            public override DataTable Clone()
            {
                _760_023DataTable cln = (_760_023DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Gives back a detached row whose cells are all DBNull, as no column defines a
            /// default; the row is in the table only after Add_760_023Row.
            /// </summary>
            public _760_023Row New_760_023Row()
            {
                return (_760_023Row)this.NewRow();
            }

            /// <summary>
            /// Adding a row that is already in this or another table throws, so a row goes in once.
            /// </summary>
            public void Add_760_023Row(_760_023Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// The enumerator returns untyped objects; declare the foreach variable as _760_023Row
            /// to use the typed properties.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Every row the table creates, by NewRow or while loading, comes from here, which
            /// keeps the indexer's cast valid.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_023Row(builder);
            }

            /// <summary>
            /// DataTable uses this to create arrays of this row type.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_023Row);
            }
        }

        public partial class _760_023Row : DataRowBase
        {
            /// <summary>
            /// Owning table cast once, giving the properties direct access to the typed column
            /// fields.
            /// </summary>
            private _760_023DataTable dt760_023;

            /// <summary>
            /// Rows reach this constructor through NewRowFromBuilder, so this.Table is a
            /// _760_023DataTable and the cast succeeds.
            /// </summary>
            internal _760_023Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_023 = (_760_023DataTable)this.Table;
            }

            /// <summary>
            /// Getter and setter pattern shared by all fifteen properties: reading passes the cell
            /// and column name to a helper; writing loads the current cell, lets SetField update it
            /// by ref from the new value, then stores the result, so what lands in the cell is what
            /// SetField produced.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_023.ChiaveCustomColumn], this.dt760_023.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_023.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_023.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_023.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_023.ChiavePadreColumn], this.dt760_023.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_023.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_023.ChiavePadreColumn.ColumnName);
                    this[this.dt760_023.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// ForzaQuadro is a string column like the two keys and is read with GetFieldString.
            /// </summary>
            public string ForzaQuadro
            {
                get { return this.GetFieldString(this[this.dt760_023.ForzaQuadroColumn], this.dt760_023.ForzaQuadroColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_023.ForzaQuadroColumn];
                    this.SetField(ref objValue, value, this.dt760_023.ForzaQuadroColumn.ColumnName);
                    this[this.dt760_023.ForzaQuadroColumn] = objValue;
                }
            }

            /// <summary>
            /// GetFieldlong receives false as a third argument, as do the decimal getters below.
            /// </summary>
            public long Q48EccF24
            {
                get { return this.GetFieldlong(this[this.dt760_023.Q48EccF24Column], this.dt760_023.Q48EccF24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q48EccF24Column];
                    this.SetField(ref objValue, value, this.dt760_023.Q48EccF24Column.ColumnName);
                    this[this.dt760_023.Q48EccF24Column] = objValue;
                }
            }

            /// <summary>
            /// The four Q48 amounts share GetFieldDec and the same write steps; only the column
            /// differs.
            /// </summary>
            public decimal Q48IAccdovuto
            {
                get { return this.GetFieldDec(this[this.dt760_023.Q48IAccdovutoColumn], this.dt760_023.Q48IAccdovutoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q48IAccdovutoColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Q48IAccdovutoColumn.ColumnName);
                    this[this.dt760_023.Q48IAccdovutoColumn] = objValue;
                }
            }

            public decimal Q48IAccver
            {
                get { return this.GetFieldDec(this[this.dt760_023.Q48IAccverColumn], this.dt760_023.Q48IAccverColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q48IAccverColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Q48IAccverColumn.ColumnName);
                    this[this.dt760_023.Q48IAccverColumn] = objValue;
                }
            }

            public decimal Q48IIAccdovuto
            {
                get { return this.GetFieldDec(this[this.dt760_023.Q48IIAccdovutoColumn], this.dt760_023.Q48IIAccdovutoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q48IIAccdovutoColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Q48IIAccdovutoColumn.ColumnName);
                    this[this.dt760_023.Q48IIAccdovutoColumn] = objValue;
                }
            }

            public decimal Q48IIAccver
            {
                get { return this.GetFieldDec(this[this.dt760_023.Q48IIAccverColumn], this.dt760_023.Q48IIAccverColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q48IIAccverColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Q48IIAccverColumn.ColumnName);
                    this[this.dt760_023.Q48IIAccverColumn] = objValue;
                }
            }

            /// <summary>
            /// Q49EccF24 mirrors Q48EccF24 in type and helper, so the two groups read and write
            /// alike.
            /// </summary>
            public long Q49EccF24
            {
                get { return this.GetFieldlong(this[this.dt760_023.Q49EccF24Column], this.dt760_023.Q49EccF24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q49EccF24Column];
                    this.SetField(ref objValue, value, this.dt760_023.Q49EccF24Column.ColumnName);
                    this[this.dt760_023.Q49EccF24Column] = objValue;
                }
            }

            /// <summary>
            /// Each Q49 property must name its own Q49 column in all three places of its getter and
            /// setter, since the compiler cannot tell the Q48 and Q49 columns apart.
            /// </summary>
            public decimal Q49IAccdovuto
            {
                get { return this.GetFieldDec(this[this.dt760_023.Q49IAccdovutoColumn], this.dt760_023.Q49IAccdovutoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q49IAccdovutoColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Q49IAccdovutoColumn.ColumnName);
                    this[this.dt760_023.Q49IAccdovutoColumn] = objValue;
                }
            }

            public decimal Q49IAccver
            {
                get { return this.GetFieldDec(this[this.dt760_023.Q49IAccverColumn], this.dt760_023.Q49IAccverColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q49IAccverColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Q49IAccverColumn.ColumnName);
                    this[this.dt760_023.Q49IAccverColumn] = objValue;
                }
            }

            public decimal Q49IIAccdovuto
            {
                get { return this.GetFieldDec(this[this.dt760_023.Q49IIAccdovutoColumn], this.dt760_023.Q49IIAccdovutoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q49IIAccdovutoColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Q49IIAccdovutoColumn.ColumnName);
                    this[this.dt760_023.Q49IIAccdovutoColumn] = objValue;
                }
            }

            public decimal Q49IIAccver
            {
                get { return this.GetFieldDec(this[this.dt760_023.Q49IIAccverColumn], this.dt760_023.Q49IIAccverColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_023.Q49IIAccverColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Q49IIAccverColumn.ColumnName);
                    this[this.dt760_023.Q49IIAccverColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumArc is read as a string with GetFieldString.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_023.Sys_NumArcColumn], this.dt760_023.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_023.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_023.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Int32 cell read by GetFieldInt, which takes no third argument, unlike the long and
            /// decimal readers.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_023.Sys_NumDicColumn], this.dt760_023.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_023.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_023.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_023.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
