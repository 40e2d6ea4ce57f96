// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_122 : DataSetBase
    {
        /// <summary>
        /// Holds one typed table named 760_122 with seven columns: four text, one 32-bit and two
        /// 64-bit integer, each read and written through a typed row property. The data set builds
        /// the table and caches a reference to it. The table builds its columns and caches them.
        /// Each row caches its table so its properties can reach those columns. After any Clone,
        /// InitVars refreshes these caches by name, so the table name and the column names are the
        /// keys that tie the three levels together.
        /// </summary>
        private _760_122DataTable dt760_122;

        /// <summary>
        /// Runs InitClass right after the base constructor, so every new instance already carries
        /// the table, with no rows.
        /// </summary>
        public ds760_122() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_122";
            // The table's name comes from its own constructor, and that name is what InitVars
            // later searches Tables for. Adding the table here makes it reachable both through the
            // field and through base.Tables.
            this.dt760_122 = new _760_122DataTable();
            base.Tables.Add(this.dt760_122);
        }

        /// <summary>
        /// Rebinds the field to whichever table named 760_122 the collection now holds, and then
        /// asks that table to rebind its columns. The null check leaves the field null instead of
        /// throwing when no table has that name.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_122 = (_760_122DataTable)base.Tables["760_122"];
            if (this.dt760_122 != null) this.dt760_122.InitVars();
        }

        public override DataSet Clone()
        {
            // DataSet.Clone copies the schema but no rows into a new object of this same type, so
            // the cast holds. The copy's tables are built by the base class, so InitVars must
            // refresh the copy's cached field before it is handed out.
            ds760_122 cln = (ds760_122)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Returns the cached reference, not a lookup, so it is only as current as the last
        /// InitClass or InitVars.
        /// </summary>
        public _760_122DataTable _760_122
        {
            get { return this.dt760_122; }
        }

        public partial class _760_122DataTable : DataTableBase, System.Collections.IEnumerable
        {
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcForzaDati;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcTN16AltriAcc;
            private DataColumn dcTN6;

            /// <summary>
            /// The name passed to the base constructor must match the key used in the data set's
            /// InitVars; otherwise a cloned data set loses its table reference.
            /// </summary>
            internal _760_122DataTable() : base("760_122")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // This order fixes the column ordinals and so the order of ItemArray. No column
                // gets a DefaultValue, so every cell of a new row starts as DBNull.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the only Int32 column. TN16AltriAcc and TN6 below are Int64,
                // matching the int and long row properties that read them.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcTN16AltriAcc = new DataColumn("TN16AltriAcc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTN16AltriAcc);
                this.dcTN6 = new DataColumn("TN6", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTN6);
            }

            /// <summary>
            /// Looks each column up again by name. DataColumnCollection returns null for an unknown
            /// name, so a column renamed in InitClass but not here leaves its field and its typed
            /// accessors null on a clone.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTN16AltriAcc = base.Columns["TN16AltriAcc"];
                this.dcTN6 = base.Columns["TN6"];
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

            public DataColumn TN16AltriAccColumn
            {
                get { return this.dcTN16AltriAcc; }
            }

            public DataColumn TN6Column
            {
                get { return this.dcTN6; }
            }

            /// <summary>
            /// Counts all of Rows, including rows marked Deleted, which stay in the collection
            /// until AcceptChanges.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The cast always succeeds because NewRowFromBuilder makes each row of this table a
            /// _760_122Row. An index outside 0 to Count-1 throws from the Rows indexer.
            /// </summary>
            public _760_122Row this[int index]
            {
                get { return (_760_122Row)this.Rows[index]; }
            }

            /// <summary>
            /// Repeats the data set's rebinding for a table cloned on its own, so the copy's column
            /// fields point at its own columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_122DataTable cln = (_760_122DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The row comes back typed but detached. Setting its properties does not add it; only
            /// Add_760_122Row puts it in Rows.
            /// </summary>
            public _760_122Row New_760_122Row()
            {
                return (_760_122Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws for a row that already belongs to this or another table, so each new
            /// row can be added only once.
            /// </summary>
            public void Add_760_122Row(_760_122Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Yields the rows as plain objects; a foreach typed as _760_122Row casts each one.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this for every row it creates, from NewRow and from loading alike,
            /// which is how all rows get the typed class.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_122Row(builder);
            }

            /// <summary>
            /// Must name the same type that NewRowFromBuilder builds, because DataTable uses it to
            /// allocate its row arrays.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_122Row);
            }
        }

        public partial class _760_122Row : DataRowBase
        {
            private _760_122DataTable dt760_122;

            internal _760_122Row(DataRowBuilder rb) : base(rb)
            {
                // Caches the owning table once, so the properties need no cast on each access. The
                // builder always comes from this table type, so the cast cannot fail.
                this.dt760_122 = (_760_122DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // The raw cell, which is DBNull on a row never written, is handed to
                // GetFieldString together with the column name, and its result becomes the
                // property value.
                get { return this.GetFieldString(this[this.dt760_122.ChiaveCustomColumn], this.dt760_122.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The current cell is read first and passed by reference to SetField with the
                    // new value. Whatever SetField leaves in objValue is then stored back. Reading
                    // the cell first throws on a deleted row.
                    object objValue = this[this.dt760_122.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_122.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_122.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_122.ChiavePadreColumn], this.dt760_122.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_122.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_122.ChiavePadreColumn.ColumnName);
                    this[this.dt760_122.ChiavePadreColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_122.ForzaDatiColumn], this.dt760_122.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_122.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_122.ForzaDatiColumn.ColumnName);
                    this[this.dt760_122.ForzaDatiColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_122.Sys_NumArcColumn], this.dt760_122.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_122.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_122.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_122.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_122.Sys_NumDicColumn], this.dt760_122.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_122.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_122.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_122.Sys_NumDicColumn] = objValue;
                }
            }

            public long TN16AltriAcc
            {
                // Reads the Int64 cell through GetFieldlong, which also takes a false flag that
                // the string and int getters do not have.
                get { return this.GetFieldlong(this[this.dt760_122.TN16AltriAccColumn], this.dt760_122.TN16AltriAccColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_122.TN16AltriAccColumn];
                    // A long stored into an Int64 column needs no conversion when the indexer
                    // assigns it.
                    this.SetField(ref objValue, value, this.dt760_122.TN16AltriAccColumn.ColumnName);
                    this[this.dt760_122.TN16AltriAccColumn] = objValue;
                }
            }

            public long TN6
            {
                get { return this.GetFieldlong(this[this.dt760_122.TN6Column], this.dt760_122.TN6Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_122.TN6Column];
                    this.SetField(ref objValue, value, this.dt760_122.TN6Column.ColumnName);
                    this[this.dt760_122.TN6Column] = objValue;
                }
            }
        }
    }
}
