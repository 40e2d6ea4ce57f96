// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_027_tmp : DataSetBase
    {
        private _760_027DataTable dt760_027;

        /// <summary>
        /// Each new instance gets its single 760_027 table through InitClass, so the typed accessor
        /// is set from construction on.
        /// </summary>
        public ds760_027_tmp() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_027_tmp";
            this.dt760_027 = new _760_027DataTable();
            // Registering the table under its name "760_027" lets InitVars find it again by that
            // name, for example on a cloned instance.
            base.Tables.Add(this.dt760_027);
        }

        internal void InitVars()
        {
            // Points the field at whatever table this instance holds under "760_027"; if none is
            // there the field becomes null and the table-level InitVars is skipped, while a table
            // of another type under that name makes the cast throw.
            this.dt760_027 = (_760_027DataTable)base.Tables["760_027"];
            if (this.dt760_027 != null) this.dt760_027.InitVars();
        }

        public override DataSet Clone()
        {
            // DataSet.Clone copies structure without rows, so the copy gets its typed field
            // re-bound by InitVars before it is returned.
            ds760_027_tmp cln = (ds760_027_tmp)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_027DataTable _760_027
        {
            get { return this.dt760_027; }
        }

        public partial class _760_027DataTable : DataTableBase, System.Collections.IEnumerable
        {

            internal _760_027DataTable() : base("760_027")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Declares no columns, so a fresh table starts with an empty schema.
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

            /// <summary>
            /// Casts the row at that position; an index outside 0 to Count minus 1 throws from
            /// Rows.
            /// </summary>
            public _760_027Row this[int index]
            {
                get { return (_760_027Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                _760_027DataTable cln = (_760_027DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row is detached and stays out of Count and the enumerator until passed to
            /// Add_760_027Row.
            /// </summary>
            public _760_027Row New_760_027Row()
            {
                return (_760_027Row)this.NewRow();
            }

            public void Add_760_027Row(_760_027Row row)
            {
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Makes NewRow build _760_027Row objects, which the casts in the indexer and
            /// New_760_027Row depend on.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_027Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_027Row);
            }
        }

        public partial class _760_027Row : DataRowBase
        {
            private _760_027DataTable dt760_027;

            internal _760_027Row(DataRowBuilder rb) : base(rb)
            {
                // Each row keeps a typed reference to the table that created it.
                this.dt760_027 = (_760_027DataTable)this.Table;
            }
        }
    }
}
