// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_032_tmp : DataSetBase
    {
        /// <summary>
        /// Holds the data set's table. The nested type has the same name as the one in ds760_032
        /// but is a distinct class, so tables and rows of the two data sets cannot be cast to each
        /// other.
        /// </summary>
        private _760_032DataTable dt760_032;

        public ds760_032_tmp() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // The data set name differs from ds760_032's, while the table inside keeps the same
            // name, 760_032.
            this.DataSetName = "ds760_032_tmp";
            this.dt760_032 = new _760_032DataTable();
            base.Tables.Add(this.dt760_032);
        }

        internal void InitVars()
        {
            // Looks the table up by the literal passed to its base constructor. Without a match
            // the field stays null and the table step is skipped.
            this.dt760_032 = (_760_032DataTable)base.Tables["760_032"];
            if (this.dt760_032 != null) this.dt760_032.InitVars();
        }

        public override DataSet Clone()
        {
            ds760_032_tmp cln = (ds760_032_tmp)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_032DataTable _760_032
        {
            get { return this.dt760_032; }
        }

        public partial class _760_032DataTable : DataTableBase, System.Collections.IEnumerable
        {

            internal _760_032DataTable() : base("760_032")
            {
                // InitClass adds no columns, so a fresh table has Columns.Count 0 and a new row
                // holds no cells.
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
                // Includes rows marked Deleted until AcceptChanges removes them.
                get { return this.Rows.Count; }
            }

            public _760_032Row this[int index]
            {
                get { return (_760_032Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                // DataTable.Clone copies whatever columns the table holds at that moment, but no
                // rows.
                _760_032DataTable cln = (_760_032DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_032Row New_760_032Row()
            {
                return (_760_032Row)this.NewRow();
            }

            public void Add_760_032Row(_760_032Row row)
            {
                // Rows.Add throws ArgumentException for a row that already belongs to this table
                // or to another one.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // Every row this table creates is built here, so the cast in the indexer and in
                // New_760_032Row succeeds.
                return new _760_032Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_032Row);
            }
        }

        public partial class _760_032Row : DataRowBase
        {
            private _760_032DataTable dt760_032;

            /// <summary>
            /// This row type defines no typed properties, so any cell values are reached only
            /// through the DataRow indexers.
            /// </summary>
            internal _760_032Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_032 = (_760_032DataTable)this.Table;
            }
        }
    }
}
