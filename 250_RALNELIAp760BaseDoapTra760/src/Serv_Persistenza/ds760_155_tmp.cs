// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_155_tmp : DataSetBase
    {
        /// <summary>
        /// Although its type name matches the one in ds760_155, this field uses the nested type
        /// declared in ds760_155_tmp. The two table classes are unrelated types, so a table or row
        /// from one cannot be cast to the other.
        /// </summary>
        private _760_155DataTable dt760_155;

        public ds760_155_tmp() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // The table added here is also named "760_155", the same as in ds760_155, while the
            // data set itself is named ds760_155_tmp.
            this.DataSetName = "ds760_155_tmp";
            this.dt760_155 = new _760_155DataTable();
            base.Tables.Add(this.dt760_155);
        }

        internal void InitVars()
        {
            // The lookup uses the same name as the table constructor. The table's InitVars has an
            // empty body here, so this call only re-points the table field.
            this.dt760_155 = (_760_155DataTable)base.Tables["760_155"];
            if (this.dt760_155 != null) this.dt760_155.InitVars();
        }

        public override DataSet Clone()
        {
            ds760_155_tmp cln = (ds760_155_tmp)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_155DataTable _760_155
        {
            get { return this.dt760_155; }
        }

        public partial class _760_155DataTable : DataTableBase, System.Collections.IEnumerable
        {

            internal _760_155DataTable() : base("760_155")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// InitClass adds no columns, so a new table starts with an empty Columns collection,
            /// and the Clone below has no column fields to rebind.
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

            public _760_155Row this[int index]
            {
                get { return (_760_155Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                _760_155DataTable cln = (_760_155DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// NewRow still goes through NewRowFromBuilder, so the cast to this file's _760_155Row
            /// holds.
            /// </summary>
            public _760_155Row New_760_155Row()
            {
                return (_760_155Row)this.NewRow();
            }

            public void Add_760_155Row(_760_155Row row)
            {
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_155Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_155Row);
            }
        }

        public partial class _760_155Row : DataRowBase
        {
            private _760_155DataTable dt760_155;

            internal _760_155Row(DataRowBuilder rb) : base(rb)
            {
                // Caches the owning table, as the row classes in the other data sets do.
                this.dt760_155 = (_760_155DataTable)this.Table;
            }
        }
    }
}
