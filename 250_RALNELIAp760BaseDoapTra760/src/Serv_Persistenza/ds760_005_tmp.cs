// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_005_tmp : DataSetBase
    {
        /// <summary>
        /// This table type is nested in ds760_005_tmp. Despite the same names, it is a different
        /// type from the table in ds760_005, and neither can be cast to the other.
        /// </summary>
        private _760_005DataTable dt760_005;

        public ds760_005_tmp() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_005_tmp";
            this.dt760_005 = new _760_005DataTable();
            base.Tables.Add(this.dt760_005);
        }

        internal void InitVars()
        {
            this.dt760_005 = (_760_005DataTable)base.Tables["760_005"];
            if (this.dt760_005 != null) this.dt760_005.InitVars();
        }

        public override DataSet Clone()
        {
            // Points the clone's field at the table base.Clone built. The table's own InitVars has
            // nothing to rebind.
            ds760_005_tmp cln = (ds760_005_tmp)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_005DataTable _760_005
        {
            get { return this.dt760_005; }
        }

        public partial class _760_005DataTable : DataTableBase, System.Collections.IEnumerable
        {

            /// <summary>
            /// Uses the same key "760_005", and the same NomeDatabase and OrdineAggiornamento
            /// values, as the table in ds760_005. The data set's InitVars finds it under that name.
            /// </summary>
            internal _760_005DataTable() : base("760_005")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds no columns, so rows of this table have an empty ItemArray, and the row type
            /// declares no field properties.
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

            public _760_005Row this[int index]
            {
                get { return (_760_005Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                _760_005DataTable cln = (_760_005DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_005Row New_760_005Row()
            {
                // With no columns, NewRow still builds a _760_005Row through NewRowFromBuilder, so
                // the cast holds.
                return (_760_005Row)this.NewRow();
            }

            public void Add_760_005Row(_760_005Row row)
            {
                // Rows.Add throws for a null row, or for a row that already belongs to this table
                // or another.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                // foreach over the table yields _760_005Row items, including rows marked deleted.
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_005Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_005Row);
            }
        }

        public partial class _760_005Row : DataRowBase
        {
            private _760_005DataTable dt760_005;

            internal _760_005Row(DataRowBuilder rb) : base(rb)
            {
                // The cast holds because this table's NewRowFromBuilder is what builds this row
                // type.
                this.dt760_005 = (_760_005DataTable)this.Table;
            }
        }
    }
}
