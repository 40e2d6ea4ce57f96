// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class Form070DataSet : DataSetBase
    {
        /// <summary>
        /// Set by InitClass on construction and looked up again by name in InitVars after a clone,
        /// so it points at the table this data set holds.
        /// </summary>
        private _760_070DataTable dt760_070;

        /// <summary>
        /// Building the data set creates its only table, 760_070, and adds it to Tables.
        /// </summary>
        public Form070DataSet() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "Form070DataSet";
            this.dt760_070 = new _760_070DataTable();
            base.Tables.Add(this.dt760_070);
        }

        /// <summary>
        /// Rebinds the field by the table name, so a copy uses its own table. If no table has that
        /// name, the field is null and no columns are rebound.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_070 = (_760_070DataTable)base.Tables["760_070"];
            if (this.dt760_070 != null) this.dt760_070.InitVars();
        }

        /// <summary>
        /// base.Clone builds the copy; InitVars then points the copy's field at the copy's own
        /// table before it is returned.
        /// </summary>
        public override DataSet Clone()
        {
            Form070DataSet cln = (Form070DataSet)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_070DataTable _760_070
        {
            get { return this.dt760_070; }
        }

        public partial class _760_070DataTable : DataTableBase, System.Collections.IEnumerable
        {
            private DataColumn dcChiavePadre;
            private DataColumn dcF24SoloVers;

            /// <summary>
            /// The table is named 760_070; its two string columns come from InitClass, and the
            /// database name and an update order of 0 are set on the DataTableBase properties.
            /// </summary>
            internal _760_070DataTable() : base("760_070")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcF24SoloVers = new DataColumn("F24SoloVers", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF24SoloVers);
            }

            /// <summary>
            /// Like the data set's InitVars, this looks the column fields up again by name, so a
            /// cloned table reads and writes its own columns.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcF24SoloVers = base.Columns["F24SoloVers"];
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn F24SoloVersColumn
            {
                get { return this.dcF24SoloVers; }
            }

            /// <summary>
            /// Count and the indexer read Rows directly. The indexer's cast holds because
            /// NewRowFromBuilder makes every row of this table a _760_070Row.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            public _760_070Row this[int index]
            {
                get { return (_760_070Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                _760_070DataTable cln = (_760_070DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row is detached and only becomes part of Rows through Add_760_070Row.
            /// </summary>
            public _760_070Row New_760_070Row()
            {
                return (_760_070Row)this.NewRow();
            }

            public void Add_760_070Row(_760_070Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Yields the rows as untyped objects; each one can be cast to _760_070Row.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_070Row(builder);
            }

            /// <summary>
            /// Tells the DataTable which row class to expect; it must match the type
            /// NewRowFromBuilder creates.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_070Row);
            }
        }

        public partial class _760_070Row : DataRowBase
        {
            private _760_070DataTable dt760_070;

            /// <summary>
            /// Keeps the typed table so the properties can reach its column objects.
            /// </summary>
            internal _760_070Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_070 = (_760_070DataTable)this.Table;
            }

            public string ChiavePadre
            {
                // Reading passes the cell value and the column name to GetFieldString. Writing
                // copies the current cell into objValue, lets SetField update it by ref with the
                // new value, and then stores objValue back into the cell.
                get { return this.GetFieldString(this[this.dt760_070.ChiavePadreColumn], this.dt760_070.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_070.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_070.ChiavePadreColumn.ColumnName);
                    this[this.dt760_070.ChiavePadreColumn] = objValue;
                }
            }

            public string F24SoloVers
            {
                // Same read and write pattern as ChiavePadre, applied to the F24SoloVers column.
                get { return this.GetFieldString(this[this.dt760_070.F24SoloVersColumn], this.dt760_070.F24SoloVersColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_070.F24SoloVersColumn];
                    this.SetField(ref objValue, value, this.dt760_070.F24SoloVersColumn.ColumnName);
                    this[this.dt760_070.F24SoloVersColumn] = objValue;
                }
            }
        }
    }
}
