// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_034_tmp : DataSetBase
    {
        /// <summary>
        /// Holds this data set's table. Its nested type is separate from ds760_034's table type
        /// even though both tables are named 760_034.
        /// </summary>
        private _760_034DataTable dt760_034;

        public ds760_034_tmp() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // The data set name is the only name here that differs from ds760_034; the table name
            // inside is the same.
            this.DataSetName = "ds760_034_tmp";
            this.dt760_034 = new _760_034DataTable();
            base.Tables.Add(this.dt760_034);
        }

        internal void InitVars()
        {
            // If the name does not match, the field stays null and the column step is skipped.
            this.dt760_034 = (_760_034DataTable)base.Tables["760_034"];
            if (this.dt760_034 != null) this.dt760_034.InitVars();
        }

        public override DataSet Clone()
        {
            ds760_034_tmp cln = (ds760_034_tmp)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_034DataTable _760_034
        {
            get { return this.dt760_034; }
        }

        public partial class _760_034DataTable : DataTableBase, System.Collections.IEnumerable
        {

            internal _760_034DataTable() : base("760_034")
            {
                // The table starts with no columns, since its InitClass adds none.
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
            }

            internal void InitVars()
            {
            }

            public int Count
            {
                // Rows marked Deleted stay in this count until AcceptChanges.
                get { return this.Rows.Count; }
            }

            public _760_034Row this[int index]
            {
                get { return (_760_034Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                // The copy takes the current columns, if any, and no rows.
                _760_034DataTable cln = (_760_034DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_034Row New_760_034Row()
            {
                return (_760_034Row)this.NewRow();
            }

            public void Add_760_034Row(_760_034Row row)
            {
                // Throws ArgumentException for a row that already belongs to a table.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // Building every row here is what makes the indexer cast valid.
                return new _760_034Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_034Row);
            }
        }

        public partial class _760_034Row : DataRowBase
        {
            private _760_034DataTable dt760_034;

            /// <summary>
            /// Rows of this type expose no typed properties, only the DataRow indexers.
            /// </summary>
            internal _760_034Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_034 = (_760_034DataTable)this.Table;
            }
        }
    }
}
