// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_062 : DataSetBase
    {
        /// <summary>
        /// Holds one typed table, 760_062, inside a ds760_062 data set and exposes its ten columns
        /// as typed properties on _760_062Row. The constructor builds the table and registers it in
        /// Tables, and this field keeps the reference that the _760_062 property returns. A
        /// property read passes the raw cell and column name to a DataRowBase GetField helper. A
        /// write sends the current cell by ref through SetField and stores the result back. After
        /// Clone, the data set and the table each look up their cached table or columns again by
        /// name in InitVars, so names used at creation and at lookup must agree.
        /// </summary>
        private _760_062DataTable dt760_062;

        /// <summary>
        /// Because InitClass runs here, a new instance already holds the 760_062 table with its
        /// columns and no rows.
        /// </summary>
        public ds760_062() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// The table is registered under the name its own constructor passes to DataTableBase, and
        /// InitVars searches for that name. Running this twice on one instance would add a second
        /// table named 760_062, which DataTableCollection rejects with DuplicateNameException.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_062";
            this.dt760_062 = new _760_062DataTable();
            base.Tables.Add(this.dt760_062);
        }

        /// <summary>
        /// The string indexer on Tables returns null when no table has that name. The field then
        /// becomes null, the column rebinding is skipped and _760_062 returns null.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_062 = (_760_062DataTable)base.Tables["760_062"];
            if (this.dt760_062 != null) this.dt760_062.InitVars();
        }

        /// <summary>
        /// The cast expects base.Clone to return a ds760_062. The clone's Tables hold new table
        /// objects built from the schema, so InitVars points the field and that table's column
        /// fields at them before the clone is returned.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_062 cln = (ds760_062)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_062DataTable _760_062
        {
            get { return this.dt760_062; }
        }

        public partial class _760_062DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Cached column references spare the row properties a by-name lookup on each access.
            /// InitClass sets them when the table is built, and InitVars sets them again after a
            /// Clone.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcForzaDati;
            private DataColumn dcM10EccComp;
            private DataColumn dcM10IAccDov;
            private DataColumn dcM10IAccVer;
            private DataColumn dcM10IIAccDov;
            private DataColumn dcM10IIAccVer;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// ds760_062.InitVars finds this table by the name passed to the base constructor.
            /// Renaming it here alone leaves the data set's field null after a Clone.
            /// </summary>
            internal _760_062DataTable() : base("760_062")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// The Add order fixes the column ordinals, which ItemArray also follows: ChiaveCustom
            /// is at index 0, M10EccComp at 3 and Sys_NumDic at 9. The null third argument is the
            /// column expression, so none of these columns is computed. M10EccComp is Int64 while
            /// the four M10I/M10II amounts are Decimal.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcM10EccComp = new DataColumn("M10EccComp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcM10EccComp);
                this.dcM10IAccDov = new DataColumn("M10IAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcM10IAccDov);
                this.dcM10IAccVer = new DataColumn("M10IAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcM10IAccVer);
                this.dcM10IIAccDov = new DataColumn("M10IIAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcM10IIAccDov);
                this.dcM10IIAccVer = new DataColumn("M10IIAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcM10IIAccVer);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Each lookup must use the exact name given in InitClass. DataColumnCollection's
            /// string indexer returns null for an unknown name, so renaming a column in only one
            /// method leaves that field null.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcM10EccComp = base.Columns["M10EccComp"];
                this.dcM10IAccDov = base.Columns["M10IAccDov"];
                this.dcM10IAccVer = base.Columns["M10IAccVer"];
                this.dcM10IIAccDov = base.Columns["M10IIAccDov"];
                this.dcM10IIAccVer = base.Columns["M10IIAccVer"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
            }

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

            public DataColumn M10EccCompColumn
            {
                get { return this.dcM10EccComp; }
            }

            public DataColumn M10IAccDovColumn
            {
                get { return this.dcM10IAccDov; }
            }

            public DataColumn M10IAccVerColumn
            {
                get { return this.dcM10IAccVer; }
            }

            public DataColumn M10IIAccDovColumn
            {
                get { return this.dcM10IIAccDov; }
            }

            public DataColumn M10IIAccVerColumn
            {
                get { return this.dcM10IIAccVer; }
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
            /// With two rows added, Count is 2. Rows marked Deleted still count until their changes
            /// are accepted, because they stay in Rows.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Valid indexes run from 0 to Count - 1. With two rows, this[1] is the second row and
            /// this[2] throws IndexOutOfRangeException. The cast holds because NewRowFromBuilder
            /// builds this table's rows as _760_062Row.
            /// </summary>
            public _760_062Row this[int index]
            {
                get { return (_760_062Row)this.Rows[index]; }
            }

            /// <summary>
            /// The cloned table has its own column objects, and InitVars points the cached fields
            /// at them. Without this, rows of the clone would index cells with the source table's
            /// columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_062DataTable cln = (_760_062DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The row has this table's schema but is detached. Count doesn't change until the row
            /// goes through Add_760_062Row.
            /// </summary>
            public _760_062Row New_760_062Row()
            {
                return (_760_062Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws ArgumentException if the row already belongs to this or another
            /// table.
            /// </summary>
            public void Add_760_062Row(_760_062Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Rows come back typed as object, so a foreach needs a _760_062Row loop variable to
            /// reach the typed properties.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_062Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_062Row);
            }
        }

        public partial class _760_062Row : DataRowBase
        {
            private _760_062DataTable dt760_062;

            /// <summary>
            /// The base DataRow constructor sets Table from the builder, so the cast succeeds for
            /// rows made by _760_062DataTable.
            /// </summary>
            internal _760_062Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_062 = (_760_062DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // An unassigned cell holds DBNull.Value, since these columns have no default
                // value. GetFieldString gets that raw value plus the column name and decides what
                // string to return.
                get { return this.GetFieldString(this[this.dt760_062.ChiaveCustomColumn], this.dt760_062.ChiaveCustomColumn.ColumnName); }
                // Every setter in this class follows the same steps: read the current cell, hand
                // it by ref to SetField with the new value and column name, then write back
                // whatever objValue holds afterwards.
                set
                {
                    object objValue = this[this.dt760_062.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_062.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_062.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_062.ChiavePadreColumn], this.dt760_062.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_062.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_062.ChiavePadreColumn.ColumnName);
                    this[this.dt760_062.ChiavePadreColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_062.ForzaDatiColumn], this.dt760_062.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_062.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_062.ForzaDatiColumn.ColumnName);
                    this[this.dt760_062.ForzaDatiColumn] = objValue;
                }
            }

            public long M10EccComp
            {
                // M10EccComp is the only Int64 column in this table. Like the decimal getters, its
                // getter passes false as the third argument.
                get { return this.GetFieldlong(this[this.dt760_062.M10EccCompColumn], this.dt760_062.M10EccCompColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_062.M10EccCompColumn];
                    this.SetField(ref objValue, value, this.dt760_062.M10EccCompColumn.ColumnName);
                    this[this.dt760_062.M10EccCompColumn] = objValue;
                }
            }

            public decimal M10IAccDov
            {
                // Decimal keeps fractions, so setting 1234.56 leaves the cents intact. This
                // differs from the long amount properties of the 760_063 table.
                get { return this.GetFieldDec(this[this.dt760_062.M10IAccDovColumn], this.dt760_062.M10IAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_062.M10IAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_062.M10IAccDovColumn.ColumnName);
                    this[this.dt760_062.M10IAccDovColumn] = objValue;
                }
            }

            public decimal M10IAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_062.M10IAccVerColumn], this.dt760_062.M10IAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_062.M10IAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_062.M10IAccVerColumn.ColumnName);
                    this[this.dt760_062.M10IAccVerColumn] = objValue;
                }
            }

            public decimal M10IIAccDov
            {
                get { return this.GetFieldDec(this[this.dt760_062.M10IIAccDovColumn], this.dt760_062.M10IIAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_062.M10IIAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_062.M10IIAccDovColumn.ColumnName);
                    this[this.dt760_062.M10IIAccDovColumn] = objValue;
                }
            }

            public decimal M10IIAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_062.M10IIAccVerColumn], this.dt760_062.M10IIAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_062.M10IIAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_062.M10IIAccVerColumn.ColumnName);
                    this[this.dt760_062.M10IIAccVerColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_062.Sys_NumArcColumn], this.dt760_062.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_062.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_062.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_062.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // GetFieldInt, like GetFieldString, takes only the cell and the column name, with
                // no third argument.
                get { return this.GetFieldInt(this[this.dt760_062.Sys_NumDicColumn], this.dt760_062.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_062.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_062.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_062.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
