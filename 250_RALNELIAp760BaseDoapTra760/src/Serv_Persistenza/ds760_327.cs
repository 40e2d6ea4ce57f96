// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_327 : DataSetBase
    {
        /// <summary>
        /// The single typed table. The _760_327 property returns this field, which InitVars sets to
        /// null when Tables holds no "760_327".
        /// </summary>
        private _760_327DataTable dt760_327;

        /// <summary>
        /// Building the schema in the constructor means a new ds760_327 holds an empty "760_327"
        /// table with its six columns at once.
        /// </summary>
        public ds760_327() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // "ds760_327" names the data set. The table itself is found under "760_327", without
            // the "ds" prefix.
            this.DataSetName = "ds760_327";
            this.dt760_327 = new _760_327DataTable();
            // After this, the field and the Tables entry are the same object until Clone or
            // InitVars rebinds the field.
            base.Tables.Add(this.dt760_327);
        }

        /// <summary>
        /// Rebinds after Tables holds tables that InitClass did not build, as in Clone. The nested
        /// call refreshes the six column fields.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_327 = (_760_327DataTable)base.Tables["760_327"];
            // A missing "760_327" leaves the field null and skips the nested rebind instead of
            // throwing.
            if (this.dt760_327 != null) this.dt760_327.InitVars();
        }

        /// <summary>
        /// Copies the structure only, no rows. The cast relies on the copy having this class's
        /// runtime type.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_327 cln = (ds760_327)base.Clone();
            // Without this rebind the copy's _760_327 would not be tied to the table in the copy's
            // own Tables collection.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// The leading underscore is needed because a C# identifier cannot begin with a digit.
        /// </summary>
        public _760_327DataTable _760_327
        {
            get { return this.dt760_327; }
        }

        public partial class _760_327DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Cached references for the six columns, set in InitClass and refreshed by name in
            /// InitVars. The row properties index cells through them.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcUtiliCorr;

            /// <summary>
            /// The base name "760_327" must match the name ds760_327.InitVars looks up, or the data
            /// set's accessor returns null after a clone.
            /// </summary>
            internal _760_327DataTable() : base("760_327")
            {
                this.InitClass();
                // The same database name and update order 0 as the other two tables here.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Column order sets ordinals 0 to 5. The four String columns and Sys_NumDic (Int32)
            /// come before UtiliCorr (Int64), the only Int64 column of this table.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // UtiliCorr is Int64 to match the long row property; change both together.
                this.dcUtiliCorr = new DataColumn("UtiliCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiliCorr);
            }

            /// <summary>
            /// A name missing from Columns leaves its field null, and the matching row property
            /// then throws when it indexes the cell.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcUtiliCorr = base.Columns["UtiliCorr"];
            }

            /// <summary>
            /// Each Column accessor returns its cached field; the row properties call them on every
            /// read and write.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiavePadreCustomColumn
            {
                get { return this.dcChiavePadreCustom; }
            }

            public DataColumn ChiavePadreDicColumn
            {
                get { return this.dcChiavePadreDic; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn UtiliCorrColumn
            {
                get { return this.dcUtiliCorr; }
            }

            /// <summary>
            /// Includes rows marked Deleted until AcceptChanges removes them, and excludes detached
            /// rows not yet added.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Indexes run from 0 to Count - 1. The cast relies on NewRowFromBuilder building every
            /// row of this table.
            /// </summary>
            public _760_327Row this[int index]
            {
                get { return (_760_327Row)this.Rows[index]; }
            }

            /// <summary>
            /// A schema-only copy. InitVars makes its column fields point at the copy's columns
            /// rather than this table's.
            /// </summary>
            public override DataTable Clone()
            {
                _760_327DataTable cln = (_760_327DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Returns a detached row with this table's columns; it appears in Rows only after
            /// Add_760_327Row.
            /// </summary>
            public _760_327Row New_760_327Row()
            {
                return (_760_327Row)this.NewRow();
            }

            /// <summary>
            /// A row that already belongs to a table is rejected with an exception, so each new row
            /// is added once.
            /// </summary>
            public void Add_760_327Row(_760_327Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Enumerates Rows as plain objects, deleted rows included. A typed foreach variable
            /// casts each row.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Called by NewRow, so every row this table makes is a _760_327Row; the casts
            /// elsewhere rely on this.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_327Row(builder);
            }

            /// <summary>
            /// Reports the typed row class to DataTable.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_327Row);
            }
        }

        public partial class _760_327Row : DataRowBase
        {
            /// <summary>
            /// The owner table, cached so the properties reach their columns without recasting
            /// Table.
            /// </summary>
            private _760_327DataTable dt760_327;

            /// <summary>
            /// The cast holds because this constructor runs only from this table's
            /// NewRowFromBuilder.
            /// </summary>
            internal _760_327Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_327 = (_760_327DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // Reads the raw cell and lets GetFieldString produce the returned string, passing
                // the column name along.
                get { return this.GetFieldString(this[this.dt760_327.ChiaveCustomColumn], this.dt760_327.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Copy, update by reference through SetField, write back. The last step is the
                    // only one that changes the row and marks it Modified.
                    object objValue = this[this.dt760_327.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_327.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_327.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_327.ChiavePadreCustomColumn], this.dt760_327.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_327.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_327.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_327.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_327.ChiavePadreDicColumn], this.dt760_327.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_327.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_327.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_327.ChiavePadreDicColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_327.Sys_NumArcColumn], this.dt760_327.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_327.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_327.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_327.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_327.Sys_NumDicColumn], this.dt760_327.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_327.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_327.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_327.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// UtiliCorr follows the same pattern with a long. As in every long getter of these
            /// tables, GetFieldlong receives false as a third argument.
            /// </summary>
            public long UtiliCorr
            {
                get { return this.GetFieldlong(this[this.dt760_327.UtiliCorrColumn], this.dt760_327.UtiliCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_327.UtiliCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_327.UtiliCorrColumn.ColumnName);
                    this[this.dt760_327.UtiliCorrColumn] = objValue;
                }
            }
        }
    }
}
