// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_470 : DataSetBase
    {
        /// <summary>
        /// Cached reference to the only table in this set. InitClass creates it, and InitVars
        /// fetches it again by the name "760_470", so a copy made by Clone points at its own table
        /// rather than at the original's.
        /// </summary>
        private _760_470DataTable dt760_470;

        /// <summary>
        /// Building the set also builds its table, so _760_470 is non-null as soon as the
        /// constructor returns.
        /// </summary>
        public ds760_470() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // DataSetName becomes the root element name when the set is written with WriteXml or
            // ReadXml.
            this.DataSetName = "ds760_470";
            // The table's constructor adds all its columns, so the table is complete before it
            // joins the set.
            this.dt760_470 = new _760_470DataTable();
            // Adding the table to Tables makes this set its owner. A DataTable can belong to only
            // one DataSet, so this instance cannot be added to another set as well.
            base.Tables.Add(this.dt760_470);
        }

        /// <summary>
        /// Binds the cached field again after the Tables collection has been filled by other means,
        /// as happens inside Clone. The lookup is by name. If no table is named "760_470", the
        /// indexer yields null, the null check skips the nested InitVars, and the _760_470 property
        /// then returns null.
        /// </summary>
        internal void InitVars()
        {
            // The cast throws InvalidCastException if a table with this name exists but is a plain
            // DataTable rather than a _760_470DataTable.
            this.dt760_470 = (_760_470DataTable)base.Tables["760_470"];
            if (this.dt760_470 != null) this.dt760_470.InitVars();
        }

        public override DataSet Clone()
        {
            // base.Clone copies the schema only, with no rows. The cast holds because the runtime
            // builds the copy as an instance of this derived type.
            ds760_470 cln = (ds760_470)base.Clone();
            // Without this call, the copy's cached field would still refer to a table that is not
            // in the copy's Tables collection.
            cln.InitVars();
            return cln;
        }

        public _760_470DataTable _760_470
        {
            get { return this.dt760_470; }
        }

        public partial class _760_470DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// None of these nine columns is declared as a key. The table has no unique constraint
            /// and no primary key, so identical rows may coexist, and Rows.Find on this table
            /// throws MissingPrimaryKeyException.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcProvenienza;
            private DataColumn dcS74CodEst1;
            private DataColumn dcS74CodEst2;
            private DataColumn dcS74CodEst3;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The constructor is internal, so only code in this assembly creates the table. The
            /// name passed to the base is the one that InitVars looks up.
            /// </summary>
            internal _760_470DataTable() : base("760_470")
            {
                this.InitClass();
                // The table carries a fixed database name and an update order of 0. The three
                // tables in dsAnagrafica760 are given the same pair of values.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // No DefaultValue is set on any column, so every cell of a freshly created row
                // holds DBNull until it is assigned. MappingType.Element writes each column as a
                // child element in XML.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                // Provenienza is the only Int16 column here and is read back through
                // GetFieldShort. Storing 40000 through the untyped indexer throws
                // ArgumentException, because the value does not fit an Int16.
                this.dcProvenienza = new DataColumn("Provenienza", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvenienza);
                this.dcS74CodEst1 = new DataColumn("S74CodEst1", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS74CodEst1);
                this.dcS74CodEst2 = new DataColumn("S74CodEst2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS74CodEst2);
                this.dcS74CodEst3 = new DataColumn("S74CodEst3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS74CodEst3);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is Int32, the only such column in the table, and its row property
                // uses GetFieldInt.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Re-reads each column by name from Columns. The name-based lookup means the column
            /// order in InitClass can change without affecting this method, but a renamed column
            /// leaves its field null.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcProvenienza = base.Columns["Provenienza"];
                this.dcS74CodEst1 = base.Columns["S74CodEst1"];
                this.dcS74CodEst2 = base.Columns["S74CodEst2"];
                this.dcS74CodEst3 = base.Columns["S74CodEst3"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
            }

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

            public DataColumn ProvenienzaColumn
            {
                get { return this.dcProvenienza; }
            }

            public DataColumn S74CodEst1Column
            {
                get { return this.dcS74CodEst1; }
            }

            public DataColumn S74CodEst2Column
            {
                get { return this.dcS74CodEst2; }
            }

            public DataColumn S74CodEst3Column
            {
                get { return this.dcS74CodEst3; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            /// <summary>
            /// Rows.Count includes rows whose state is Deleted until AcceptChanges removes them. It
            /// can therefore be larger than the number of rows a caller can read.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Uses the same positions as Rows. An index equal to or above Count throws
            /// IndexOutOfRangeException, and reading a property of a row marked Deleted throws
            /// DeletedRowInaccessibleException.
            /// </summary>
            public _760_470Row this[int index]
            {
                get { return (_760_470Row)this.Rows[index]; }
            }

            /// <summary>
            /// Calls InitVars after the base copy so the copy's column fields refer to its own
            /// columns and not to those of the table it was cloned from.
            /// </summary>
            public override DataTable Clone()
            {
                _760_470DataTable cln = (_760_470DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The cast holds because NewRow builds rows through the NewRowFromBuilder override
            /// below. The row is detached: it is not in Rows until it is passed to Add_760_470Row.
            /// </summary>
            public _760_470Row New_760_470Row()
            {
                return (_760_470Row)this.NewRow();
            }

            /// <summary>
            /// Throws ArgumentException if the row already belongs to this or another table. With
            /// no constraints on this table, no key check happens.
            /// </summary>
            public void Add_760_470Row(_760_470Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Yields the rows as object, including Deleted ones. Adding or removing rows while
            /// enumerating throws InvalidOperationException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this for every new row. This is what makes the casts in the indexer
            /// and in New_760_470Row safe.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_470Row(builder);
            }

            /// <summary>
            /// Tells DataTable which row type it stores, matching the type that NewRowFromBuilder
            /// creates.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_470Row);
            }
        }

        public partial class _760_470Row : DataRowBase
        {
            /// <summary>
            /// Typed reference to the owning table, used by every property to reach its column
            /// objects without a name lookup.
            /// </summary>
            private _760_470DataTable dt760_470;

            internal _760_470Row(DataRowBuilder rb) : base(rb)
            {
                // The base constructor sets Table from the builder before this body runs. The cast
                // succeeds because only this table's NewRowFromBuilder constructs these rows.
                this.dt760_470 = (_760_470DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // Passes the raw stored object (DBNull on a fresh row) and the column name to the
                // base helper, which returns the string.
                get { return this.GetFieldString(this[this.dt760_470.ChiaveCustomColumn], this.dt760_470.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Reads the current cell first, because SetField takes it by reference and may
                    // rewrite it. The result is then written back through the indexer, which
                    // applies the column's type conversion.
                    object objValue = this[this.dt760_470.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_470.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_470.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_470.ChiavePadreCustomColumn], this.dt760_470.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_470.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_470.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_470.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_470.ChiavePadreDicColumn], this.dt760_470.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_470.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_470.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_470.ChiavePadreDicColumn] = objValue;
                }
            }

            public short Provenienza
            {
                // Reads the Int16 cell through GetFieldShort, matching the column type set in
                // InitClass.
                get { return this.GetFieldShort(this[this.dt760_470.ProvenienzaColumn], this.dt760_470.ProvenienzaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_470.ProvenienzaColumn];
                    this.SetField(ref objValue, value, this.dt760_470.ProvenienzaColumn.ColumnName);
                    this[this.dt760_470.ProvenienzaColumn] = objValue;
                }
            }

            public string S74CodEst1
            {
                get { return this.GetFieldString(this[this.dt760_470.S74CodEst1Column], this.dt760_470.S74CodEst1Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_470.S74CodEst1Column];
                    this.SetField(ref objValue, value, this.dt760_470.S74CodEst1Column.ColumnName);
                    this[this.dt760_470.S74CodEst1Column] = objValue;
                }
            }

            public string S74CodEst2
            {
                get { return this.GetFieldString(this[this.dt760_470.S74CodEst2Column], this.dt760_470.S74CodEst2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_470.S74CodEst2Column];
                    this.SetField(ref objValue, value, this.dt760_470.S74CodEst2Column.ColumnName);
                    this[this.dt760_470.S74CodEst2Column] = objValue;
                }
            }

            public string S74CodEst3
            {
                get { return this.GetFieldString(this[this.dt760_470.S74CodEst3Column], this.dt760_470.S74CodEst3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_470.S74CodEst3Column];
                    this.SetField(ref objValue, value, this.dt760_470.S74CodEst3Column.ColumnName);
                    this[this.dt760_470.S74CodEst3Column] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_470.Sys_NumArcColumn], this.dt760_470.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_470.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_470.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_470.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // Sys_NumDic is read with GetFieldInt because its column is Int32, unlike the
                // other string or short fields of this row.
                get { return this.GetFieldInt(this[this.dt760_470.Sys_NumDicColumn], this.dt760_470.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_470.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_470.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_470.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
