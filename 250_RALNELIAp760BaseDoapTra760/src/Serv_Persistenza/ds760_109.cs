// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_109 : DataSetBase
    {
        /// <summary>
        /// The set's single typed table. InitClass creates it and InitVars replaces it after a
        /// clone, so callers should reach it through the _760_109 property.
        /// </summary>
        private _760_109DataTable dt760_109;

        public ds760_109() : base()
        {
            // InitClass runs on every construction, so each new set starts with one empty 760_109
            // table holding its six columns.
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_109";
            this.dt760_109 = new _760_109DataTable();
            // The table is registered under the name passed to its own base constructor,
            // "760_109", and InitVars finds it again by that name. If the two strings differ, the
            // field is left null after a clone.
            base.Tables.Add(this.dt760_109);
        }

        internal void InitVars()
        {
            // The Tables indexer gives null when no table has this name, and the next line allows
            // for that. A table with this name but of another class makes the cast throw
            // InvalidCastException.
            this.dt760_109 = (_760_109DataTable)base.Tables["760_109"];
            if (this.dt760_109 != null) this.dt760_109.InitVars();
        }

        public override DataSet Clone()
        {
            // base.Clone copies the schema but no rows. The clone's field need not refer to the
            // table that ends up in its Tables, so InitVars re-points it before the clone is
            // returned.
            ds760_109 cln = (ds760_109)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_109DataTable _760_109
        {
            get { return this.dt760_109; }
        }

        public partial class _760_109DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// These are cached column objects that the row properties index with. They must belong
            /// to this very table instance, which is why Clone re-binds them through InitVars.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcForzaDati;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcT103c1;

            internal _760_109DataTable() : base("760_109")
            {
                this.InitClass();
                // The columns are built first, then a fixed database name and update order 0 are
                // stored on the base table. Every instance gets the same two values.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // The order of these adds fixes the ordinals: ChiaveCustom is 0, ChiavePadre 1,
                // ForzaDati 2, Sys_NumArc 3, Sys_NumDic 4 and T103c1 5. The row properties use the
                // column objects rather than ordinals, so reordering leaves them working.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is Int32 and T103c1 is Int64, while the other four columns are
                // strings. Each row property uses the getter helper that matches its column's
                // type.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcT103c1 = new DataColumn("T103c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcT103c1);
            }

            internal void InitVars()
            {
                // Columns are looked up by name, so any table carrying these six names works. An
                // absent name leaves the field null, and the row property that uses it then throws
                // when called.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcT103c1 = base.Columns["T103c1"];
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

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn T103c1Column
            {
                get { return this.dcT103c1; }
            }

            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Rows made by this table come from NewRowFromBuilder, so the cast matches them. An
            /// index outside 0 to Count-1 throws IndexOutOfRangeException.
            /// </summary>
            public _760_109Row this[int index]
            {
                get { return (_760_109Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                _760_109DataTable cln = (_760_109DataTable)base.Clone();
                // The schema is copied without rows, and InitVars then re-points the cached
                // columns to the clone's own columns.
                cln.InitVars();
                return cln;
            }

            public _760_109Row New_760_109Row()
            {
                // The returned row is detached. It is neither counted in Count nor enumerated
                // until it is passed to Add_760_109Row.
                return (_760_109Row)this.NewRow();
            }

            public void Add_760_109Row(_760_109Row row)
            {
                // Rows.Add throws if the row is already in a collection or was created by another
                // table.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                // Rows are yielded as object in collection order. Changing Rows during the loop
                // makes the enumerator throw.
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // NewRow goes through this override, so every row the table creates is a
                // _760_109Row, which the casts in the indexer and New_760_109Row rely on.
                return new _760_109Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_109Row);
            }
        }

        public partial class _760_109Row : DataRowBase
        {
            private _760_109DataTable dt760_109;

            /// <summary>
            /// The builder has already tied the row to its table, so the typed table is cached once
            /// here for all property accessors.
            /// </summary>
            internal _760_109Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_109 = (_760_109DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // The cell holds DBNull while unset. It is handed with the column name to
                // GetFieldString, whose result is what the property returns.
                get { return this.GetFieldString(this[this.dt760_109.ChiaveCustomColumn], this.dt760_109.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The setter reads the current cell into objValue, lets SetField update it by
                    // ref with the new value, then writes back whatever SetField left. If SetField
                    // changes nothing, the old value is simply re-assigned.
                    object objValue = this[this.dt760_109.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_109.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_109.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_109.ChiavePadreColumn], this.dt760_109.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_109.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_109.ChiavePadreColumn.ColumnName);
                    this[this.dt760_109.ChiavePadreColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_109.ForzaDatiColumn], this.dt760_109.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_109.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_109.ForzaDatiColumn.ColumnName);
                    this[this.dt760_109.ForzaDatiColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_109.Sys_NumArcColumn], this.dt760_109.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_109.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_109.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_109.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_109.Sys_NumDicColumn], this.dt760_109.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_109.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_109.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_109.Sys_NumDicColumn] = objValue;
                }
            }

            public long T103c1
            {
                // Unlike the string and int getters, GetFieldlong takes a third argument, and this
                // property passes false.
                get { return this.GetFieldlong(this[this.dt760_109.T103c1Column], this.dt760_109.T103c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_109.T103c1Column];
                    this.SetField(ref objValue, value, this.dt760_109.T103c1Column.ColumnName);
                    this[this.dt760_109.T103c1Column] = objValue;
                }
            }
        }
    }
}
