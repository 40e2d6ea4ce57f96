// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_005 : DataSetBase
    {
        /// <summary>
        /// The data set's only table. InitClass creates it, InitVars re-reads it after a clone, and
        /// the _760_005 property hands it out.
        /// </summary>
        private _760_005DataTable dt760_005;

        /// <summary>
        /// Runs InitClass at once, so a new ds760_005 starts with an empty 760_005 table that
        /// already holds its four columns.
        /// </summary>
        public ds760_005() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_005";
            this.dt760_005 = new _760_005DataTable();
            // Adding the table to base.Tables makes it part of this data set. This is also the
            // collection InitVars later searches by name.
            base.Tables.Add(this.dt760_005);
        }

        internal void InitVars()
        {
            // Tables[name] yields null when no table has that name. The check below then skips the
            // column rebinding, and the _760_005 property returns null.
            this.dt760_005 = (_760_005DataTable)base.Tables["760_005"];
            if (this.dt760_005 != null) this.dt760_005.InitVars();
        }

        public override DataSet Clone()
        {
            // base.Clone copies the schema but no rows and builds the copy's table itself.
            // InitVars therefore has to point the clone's field at that table before the clone is
            // handed out.
            ds760_005 cln = (ds760_005)base.Clone();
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
            /// Column fields read by the Column properties. The row accessors use them both to
            /// index each row and to get the column name they pass on.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The data set's InitVars finds this table by the key passed here, so the two strings
            /// change together. ds760_005_tmp uses the same key for its own table type.
            /// </summary>
            internal _760_005DataTable() : base("760_005")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // There are three String columns, and Sys_NumDic is Int32 to match the int row
                // property. A null expression means no column is computed. No DefaultValue is set,
                // so a new row starts with DBNull in each column.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            internal void InitVars()
            {
                // Rebinds each field by name after a clone. A name not found in Columns leaves its
                // field null, and the row accessor that indexes with it then throws.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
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

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The cast holds because NewRowFromBuilder builds every row of this table as
            /// _760_005Row. An index outside 0 to Count - 1 throws from Rows.
            /// </summary>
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

            /// <summary>
            /// The new row is detached, with DBNull in each column, and it is not in Rows until
            /// Add_760_005Row adds it.
            /// </summary>
            public _760_005Row New_760_005Row()
            {
                return (_760_005Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws for a null row and for a row that already belongs to this table or
            /// to another one.
            /// </summary>
            public void Add_760_005Row(_760_005Row row)
            {
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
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
                // The row keeps its own table so each accessor indexes with that table's columns.
                // A column of another table, such as the original of a clone, would be rejected by
                // the row indexer.
                this.dt760_005 = (_760_005DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_005.ChiaveCustomColumn], this.dt760_005.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Reads the current item, lets SetField rework it by reference given the new
                    // value and the column name, then writes back whatever objValue holds.
                    object objValue = this[this.dt760_005.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_005.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_005.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_005.ChiavePadreColumn], this.dt760_005.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_005.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_005.ChiavePadreColumn.ColumnName);
                    this[this.dt760_005.ChiavePadreColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_005.Sys_NumArcColumn], this.dt760_005.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_005.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_005.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_005.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // GetFieldInt receives the raw item, which is DBNull on a row never written,
                // together with the column name, and decides what to return.
                get { return this.GetFieldInt(this[this.dt760_005.Sys_NumDicColumn], this.dt760_005.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_005.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_005.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_005.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
