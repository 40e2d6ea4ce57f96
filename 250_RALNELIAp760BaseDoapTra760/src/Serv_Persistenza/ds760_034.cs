// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_034 : DataSetBase
    {
        /// <summary>
        /// Holds the data set's single table, created by the constructor and replaced by InitVars
        /// after a clone. Through it the _760_034 property gives typed access, or null when no
        /// table named 760_034 exists.
        /// </summary>
        private _760_034DataTable dt760_034;

        public ds760_034() : base()
        {
            // Construction runs InitClass exactly once, giving one empty table with four columns.
            this.InitClass();
        }

        private void InitClass()
        {
            // DataSetName is used as the root element when the data set is written to XML,
            // independently of the table name.
            this.DataSetName = "ds760_034";
            this.dt760_034 = new _760_034DataTable();
            // Adding the table registers it under 760_034; a second table with that name would
            // make Add throw DuplicateNameException.
            base.Tables.Add(this.dt760_034);
        }

        /// <summary>
        /// Needed after a clone, because the copy holds new table and column objects that the
        /// inherited field values do not reach. A missing table leaves the field null instead of
        /// throwing.
        /// </summary>
        internal void InitVars()
        {
            // The literal must match the string given to the table's base constructor.
            this.dt760_034 = (_760_034DataTable)base.Tables["760_034"];
            if (this.dt760_034 != null) this.dt760_034.InitVars();
        }

        public override DataSet Clone()
        {
            // The clone carries the schema but no rows; InitVars makes the typed field refer to
            // the clone's table.
            ds760_034 cln = (ds760_034)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_034DataTable _760_034
        {
            get { return this.dt760_034; }
        }

        public partial class _760_034DataTable : DataTableBase, System.Collections.IEnumerable
        {
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The table name given here is the one InitVars searches for. InitClass runs first,
            /// then the same database name and the value 0 used by every table in these data sets
            /// are set.
            /// </summary>
            internal _760_034DataTable() : base("760_034")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // ChiaveCustom takes ordinal 0, ChiavePadre 1, Sys_NumArc 2 and Sys_NumDic 3. Each
                // is a stored column, since the expression is null, and is written to XML as a
                // child element.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // The only numeric column here is Sys_NumDic, typed Int32. Its row property is
                // int, so it ranges from -2147483648 to 2147483647.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Rebinding by the same literal names as InitClass; a name not found sets its field to
            /// null.
            /// </summary>
            internal void InitVars()
            {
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
                // Rows marked Deleted but not yet accepted are still counted.
                get { return this.Rows.Count; }
            }

            public _760_034Row this[int index]
            {
                // An index outside 0 to Count - 1 throws IndexOutOfRangeException.
                get { return (_760_034Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                // The copy has this table's columns and no rows; InitVars points its fields at
                // those columns.
                _760_034DataTable cln = (_760_034DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_034Row New_760_034Row()
            {
                // The new row is Detached and all its cells start as DBNull until values are set
                // and the row is added.
                return (_760_034Row)this.NewRow();
            }

            public void Add_760_034Row(_760_034Row row)
            {
                // Adding a row that already belongs to a table throws ArgumentException. Duplicate
                // values in any column are accepted, since no constraint is set here.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                // Yields rows as object in Rows order.
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // All row creation in the table, including loading and merging, passes through
                // here, which makes every row a _760_034Row.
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

            internal _760_034Row(DataRowBuilder rb) : base(rb)
            {
                // The owning table never changes for a row, so one cast in the constructor
                // suffices.
                this.dt760_034 = (_760_034DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // The raw cell, which is DBNull until written, is passed with the column name to
                // GetFieldString, which decides what a DBNull cell yields.
                get { return this.GetFieldString(this[this.dt760_034.ChiaveCustomColumn], this.dt760_034.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Read-modify-write: the current cell goes into objValue, SetField may replace
                    // it through ref, and the result is written back.
                    object objValue = this[this.dt760_034.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_034.ChiaveCustomColumn.ColumnName);
                    // The write raises ColumnChanging and ColumnChanged. An exception thrown by a
                    // ColumnChanging handler aborts the assignment and surfaces from this setter.
                    this[this.dt760_034.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_034.ChiavePadreColumn], this.dt760_034.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_034.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_034.ChiavePadreColumn.ColumnName);
                    this[this.dt760_034.ChiavePadreColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_034.Sys_NumArcColumn], this.dt760_034.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_034.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_034.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_034.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // Read through GetFieldInt and written through the same SetField step as the
                // string properties.
                get { return this.GetFieldInt(this[this.dt760_034.Sys_NumDicColumn], this.dt760_034.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_034.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_034.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_034.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
