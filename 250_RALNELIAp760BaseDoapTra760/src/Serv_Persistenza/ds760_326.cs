// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_326 : DataSetBase
    {
        /// <summary>
        /// The one typed table of this data set. InitClass creates it and InitVars rebinds it. The
        /// _760_326 property returns this field as it is, so it is null after a rebind that finds
        /// no table named "760_326".
        /// </summary>
        private _760_326DataTable dt760_326;

        /// <summary>
        /// Runs InitClass at once, so a new ds760_326 already holds an empty "760_326" table with
        /// all ten columns and needs no further setup before rows are added.
        /// </summary>
        public ds760_326() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // DataSetName is the data set's own name, distinct from the table name "760_326" that
            // InitVars searches for. DataSet uses it, for example, as the root element name when
            // writing XML.
            this.DataSetName = "ds760_326";
            this.dt760_326 = new _760_326DataTable();
            // Here the field and the entry in Tables are the same object. Code that replaces the
            // table in the collection must call InitVars afterwards, or the field keeps pointing
            // at the old table.
            base.Tables.Add(this.dt760_326);
        }

        /// <summary>
        /// Reattaches the cached field to whatever table Tables now holds under "760_326", then
        /// lets that table rebind its own column fields. Clone calls it on the copy, whose table is
        /// a different object from the one InitClass built.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_326 = (_760_326DataTable)base.Tables["760_326"];
            // Looking up an absent name in Tables gives null. The guard then skips the nested
            // InitVars instead of throwing.
            if (this.dt760_326 != null) this.dt760_326.InitVars();
        }

        /// <summary>
        /// DataSet.Clone copies the schema but no rows. The cast relies on the base copy having
        /// this class's runtime type.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_326 cln = (ds760_326)base.Clone();
            // Rebinds the copy's field and column fields by name, so its typed accessors read the
            // copy's table and columns rather than whatever its constructor left there.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Named with a leading underscore because a C# identifier cannot start with a digit.
        /// Returns the cached field, not a fresh lookup in Tables.
        /// </summary>
        public _760_326DataTable _760_326
        {
            get { return this.dt760_326; }
        }

        public partial class _760_326DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One cached column per table column, which the row properties use to index cells.
            /// Each is assigned in InitClass and again, by name, in InitVars.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcConDatVer;
            private DataColumn dcConMan;
            private DataColumn dcIncDatVer;
            private DataColumn dcIncMan;
            private DataColumn dcProvenienza;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The name "760_326" passed to the base is the key ds760_326.InitVars looks up in
            /// Tables, so the two strings must stay equal.
            /// </summary>
            internal _760_326DataTable() : base("760_326")
            {
                this.InitClass();
                // Set after InitClass. The 760_327 and 760_361 tables get the same database name
                // and the same OrdineAggiornamento of 0.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds ten columns in a fixed order, which gives their ordinals: ChiaveCustom is 0 and
            /// Sys_NumDic is 9. A null expression makes each column a stored value rather than a
            /// computed one, and MappingType.Element writes each as a child element in XML.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                // ConDatVer and IncDatVer are typed String, so their row properties expose them as
                // string.
                this.dcConDatVer = new DataColumn("ConDatVer", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcConDatVer);
                // ConMan and IncMan are Int64 to match the long row properties, Provenienza below
                // is Int16 for a short, and Sys_NumDic is Int32 for an int. Changing a column type
                // means changing the matching property with it.
                this.dcConMan = new DataColumn("ConMan", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcConMan);
                this.dcIncDatVer = new DataColumn("IncDatVer", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIncDatVer);
                this.dcIncMan = new DataColumn("IncMan", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIncMan);
                this.dcProvenienza = new DataColumn("Provenienza", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvenienza);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Looks each column up by name, so the order here does not matter. A name that no
            /// longer exists leaves its field null, and the matching row property then throws on
            /// first use when it indexes the cell.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcConDatVer = base.Columns["ConDatVer"];
                this.dcConMan = base.Columns["ConMan"];
                this.dcIncDatVer = base.Columns["IncDatVer"];
                this.dcIncMan = base.Columns["IncMan"];
                this.dcProvenienza = base.Columns["Provenienza"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
            }

            /// <summary>
            /// The Column accessors hand out the cached fields. The row properties read them on
            /// every get and set, so they reflect the latest InitVars.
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

            public DataColumn ConDatVerColumn
            {
                get { return this.dcConDatVer; }
            }

            public DataColumn ConManColumn
            {
                get { return this.dcConMan; }
            }

            public DataColumn IncDatVerColumn
            {
                get { return this.dcIncDatVer; }
            }

            public DataColumn IncManColumn
            {
                get { return this.dcIncMan; }
            }

            public DataColumn ProvenienzaColumn
            {
                get { return this.dcProvenienza; }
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
            /// Counts every entry in Rows, including rows marked Deleted, which stay in the
            /// collection until AcceptChanges. Rows made by New_760_326Row but not yet added are
            /// not counted.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Valid indexes run from 0 to Count - 1; an index outside that range throws from the
            /// row collection. The cast holds because NewRowFromBuilder builds every row of this
            /// table.
            /// </summary>
            public _760_326Row this[int index]
            {
                get { return (_760_326Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies the columns without rows, then rebinds the copy's column fields by name so
            /// its accessors and rows use the copy's own columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_326DataTable cln = (_760_326DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row carries this table's columns but stays detached, outside Rows and Count,
            /// until it is passed to Add_760_326Row.
            /// </summary>
            public _760_326Row New_760_326Row()
            {
                return (_760_326Row)this.NewRow();
            }

            public void Add_760_326Row(_760_326Row row)
            {
                // Rows.Add throws if the row already belongs to this or another table, so each row
                // from New_760_326Row can be added only once.
                this.Rows.Add(row);
            }

            /// <summary>
            /// Walks Rows, so foreach over the table yields every row, deleted ones included, as
            /// object. A loop variable of type _760_326Row casts each one.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // NewRow calls this, which makes every row built by this table a _760_326Row.
                // New_760_326Row and the indexer rely on that for their casts.
                return new _760_326Row(builder);
            }

            protected override Type GetRowType()
            {
                // Tells DataTable which row class this table builds.
                return typeof(_760_326Row);
            }
        }

        public partial class _760_326Row : DataRowBase
        {
            /// <summary>
            /// The owning table, cached once so each property can reach its column without casting
            /// Table again.
            /// </summary>
            private _760_326DataTable dt760_326;

            internal _760_326Row(DataRowBuilder rb) : base(rb)
            {
                // The cast holds because only this table's NewRowFromBuilder constructs these
                // rows.
                this.dt760_326 = (_760_326DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // The getter reads the raw cell through the cached column and passes it, with the
                // column's name, to GetFieldString, whose result is returned.
                get { return this.GetFieldString(this[this.dt760_326.ChiaveCustomColumn], this.dt760_326.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The setter copies the current cell into a local and lets SetField update
                    // that local by reference from the new value. It then writes the local back
                    // through the row indexer. Only that final assignment changes the row, so
                    // whatever SetField leaves in the local is what gets stored.
                    object objValue = this[this.dt760_326.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_326.ChiaveCustomColumn.ColumnName);
                    // Writing through the row indexer applies the column's data type and marks an
                    // Unchanged row as Modified.
                    this[this.dt760_326.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_326.ChiavePadreCustomColumn], this.dt760_326.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_326.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_326.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_326.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_326.ChiavePadreDicColumn], this.dt760_326.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_326.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_326.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_326.ChiavePadreDicColumn] = objValue;
                }
            }

            public string ConDatVer
            {
                get { return this.GetFieldString(this[this.dt760_326.ConDatVerColumn], this.dt760_326.ConDatVerColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_326.ConDatVerColumn];
                    this.SetField(ref objValue, value, this.dt760_326.ConDatVerColumn.ColumnName);
                    this[this.dt760_326.ConDatVerColumn] = objValue;
                }
            }

            /// <summary>
            /// Same read-copy-write pattern as ChiaveCustom, but carrying a long stored in the
            /// Int64 ConMan column.
            /// </summary>
            public long ConMan
            {
                // The long getters pass a third argument, false, to GetFieldlong, which the
                // string, short and int getters do not take.
                get { return this.GetFieldlong(this[this.dt760_326.ConManColumn], this.dt760_326.ConManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_326.ConManColumn];
                    this.SetField(ref objValue, value, this.dt760_326.ConManColumn.ColumnName);
                    this[this.dt760_326.ConManColumn] = objValue;
                }
            }

            public string IncDatVer
            {
                get { return this.GetFieldString(this[this.dt760_326.IncDatVerColumn], this.dt760_326.IncDatVerColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_326.IncDatVerColumn];
                    this.SetField(ref objValue, value, this.dt760_326.IncDatVerColumn.ColumnName);
                    this[this.dt760_326.IncDatVerColumn] = objValue;
                }
            }

            public long IncMan
            {
                get { return this.GetFieldlong(this[this.dt760_326.IncManColumn], this.dt760_326.IncManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_326.IncManColumn];
                    this.SetField(ref objValue, value, this.dt760_326.IncManColumn.ColumnName);
                    this[this.dt760_326.IncManColumn] = objValue;
                }
            }

            /// <summary>
            /// The only short property in this row, read with GetFieldShort from the Int16
            /// Provenienza column.
            /// </summary>
            public short Provenienza
            {
                get { return this.GetFieldShort(this[this.dt760_326.ProvenienzaColumn], this.dt760_326.ProvenienzaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_326.ProvenienzaColumn];
                    this.SetField(ref objValue, value, this.dt760_326.ProvenienzaColumn.ColumnName);
                    this[this.dt760_326.ProvenienzaColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_326.Sys_NumArcColumn], this.dt760_326.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_326.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_326.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_326.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Read with GetFieldInt from Sys_NumDic, the row's only Int32 column.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_326.Sys_NumDicColumn], this.dt760_326.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_326.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_326.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_326.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
