// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_029_tmp : DataSetBase
    {
        /// <summary>
        /// Cached reference to the set's only table. InitClass sets it at construction, and
        /// InitVars sets it again by name after a clone.
        /// </summary>
        private _760_029DataTable dt760_029;

        public ds760_029_tmp() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// Builds the schema. It names the set and adds a single table, which its constructor names
        /// "760_029" and which has no columns.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_029_tmp";
            this.dt760_029 = new _760_029DataTable();
            base.Tables.Add(this.dt760_029);
        }

        internal void InitVars()
        {
            // Finds the table by name in Tables, so a clone's field points at the clone's own
            // table. A table of another type under that name makes the cast throw. If no table has
            // the name, the table's InitVars is not called.
            this.dt760_029 = (_760_029DataTable)base.Tables["760_029"];
            if (this.dt760_029 != null) this.dt760_029.InitVars();
        }

        public override DataSet Clone()
        {
            // base.Clone copies the schema but no rows, and InitVars then realigns the cached
            // table field with the copy.
            ds760_029_tmp cln = (ds760_029_tmp)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_029DataTable _760_029
        {
            get { return this.dt760_029; }
        }

        public partial class _760_029DataTable : DataTableBase, System.Collections.IEnumerable
        {

            internal _760_029DataTable() : base("760_029")
            {
                this.InitClass();
                // NomeDatabase and OrdineAggiornamento are set after InitClass, with the same two
                // values that ds760_031's table uses.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Empty because the table defines no columns, so its rows carry no fields and the row
            /// class adds no accessors.
            /// </summary>
            private void InitClass()
            {
            }

            internal void InitVars()
            {
            }

            public int Count
            {
                get { return this.Rows.Count; }
            }

            public _760_029Row this[int index]
            {
                get { return (_760_029Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                _760_029DataTable cln = (_760_029DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_029Row New_760_029Row()
            {
                // The cast holds because NewRowFromBuilder returns a _760_029Row for every new
                // row. The row stays detached until Add_760_029Row.
                return (_760_029Row)this.NewRow();
            }

            public void Add_760_029Row(_760_029Row row)
            {
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // DataTable.NewRow calls this, so every row the table creates is the typed row
                // class.
                return new _760_029Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_029Row);
            }
        }

        public partial class _760_029Row : DataRowBase
        {
            private _760_029DataTable dt760_029;

            internal _760_029Row(DataRowBuilder rb) : base(rb)
            {
                // Caches the owning table, cast to the typed class.
                this.dt760_029 = (_760_029DataTable)this.Table;
            }
        }
    }
}
