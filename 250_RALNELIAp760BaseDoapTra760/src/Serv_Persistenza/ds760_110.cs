// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_110 : DataSetBase
    {
        /// <summary>
        /// The set's single 760_110 table. InitClass creates it and InitVars swaps it for the table
        /// found by name after a clone, so callers should go through the _760_110 property.
        /// </summary>
        private _760_110DataTable dt760_110;

        public ds760_110() : base()
        {
            // Each construction builds a fresh, empty 760_110 table with its thirteen columns.
            this.InitClass();
        }

        private void InitClass()
        {
            // The set name and the table name differ: the set is "ds760_110", while the table
            // inside is "760_110". Only the table name is used for lookup.
            this.DataSetName = "ds760_110";
            this.dt760_110 = new _760_110DataTable();
            // Registering the table under "760_110" is what lets InitVars find it again. That
            // string and the one passed to the table's base constructor must match.
            base.Tables.Add(this.dt760_110);
        }

        internal void InitVars()
        {
            // A missing table yields null here, which the next line tolerates. A table with this
            // name but of another class throws on the cast.
            this.dt760_110 = (_760_110DataTable)base.Tables["760_110"];
            if (this.dt760_110 != null) this.dt760_110.InitVars();
        }

        public override DataSet Clone()
        {
            // The clone gets the schema but no rows. InitVars must run before it is returned, or
            // its cached table and column fields may refer to objects that are not in the clone's
            // Tables.
            ds760_110 cln = (ds760_110)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_110DataTable _760_110
        {
            get { return this.dt760_110; }
        }

        public partial class _760_110DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// These thirteen cached columns are what the row properties index with. After Clone,
            /// InitVars re-binds them so they point into this table and not into the one it was
            /// copied from.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcCodifNew;
            private DataColumn dcD10Agri;
            private DataColumn dcD10CommPiante;
            private DataColumn dcD10EnergiaRinnov;
            private DataColumn dcD10EnoOleo;
            private DataColumn dcD10Forn;
            private DataColumn dcD10Prod;
            private DataColumn dcDesAtNew;
            private DataColumn dcForza;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            internal _760_110DataTable() : base("760_110")
            {
                // The columns are added first. The same fixed database name and update order 0
                // used by the 760_109 table are then stored on the base table.
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // The ordinals follow this order: ChiaveCustom 0, ChiavePadre 1, CodifNew 2, the
                // six D10 columns 3 to 8, DesAtNew 9, Forza 10, Sys_NumArc 11 and Sys_NumDic 12.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcCodifNew = new DataColumn("CodifNew", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodifNew);
                // The six D10 columns are Int64 and are exposed as long properties, so values up
                // to 9,223,372,036,854,775,807 fit without overflow.
                this.dcD10Agri = new DataColumn("D10Agri", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcD10Agri);
                this.dcD10CommPiante = new DataColumn("D10CommPiante", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcD10CommPiante);
                this.dcD10EnergiaRinnov = new DataColumn("D10EnergiaRinnov", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcD10EnergiaRinnov);
                this.dcD10EnoOleo = new DataColumn("D10EnoOleo", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcD10EnoOleo);
                this.dcD10Forn = new DataColumn("D10Forn", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcD10Forn);
                this.dcD10Prod = new DataColumn("D10Prod", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcD10Prod);
                this.dcDesAtNew = new DataColumn("DesAtNew", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDesAtNew);
                // This column is named Forza, whereas the 760_109 table has ForzaDati. Code that
                // addresses columns by name has to use each table's own name.
                this.dcForza = new DataColumn("Forza", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForza);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the only Int32 column here, matched by an int property that reads
                // through GetFieldInt.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            internal void InitVars()
            {
                // Columns are re-bound by name, so a clone or any table carrying these thirteen
                // names works. A name absent from Columns leaves its field null, and the row
                // property using it then throws ArgumentNullException from the row indexer.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcCodifNew = base.Columns["CodifNew"];
                this.dcD10Agri = base.Columns["D10Agri"];
                this.dcD10CommPiante = base.Columns["D10CommPiante"];
                this.dcD10EnergiaRinnov = base.Columns["D10EnergiaRinnov"];
                this.dcD10EnoOleo = base.Columns["D10EnoOleo"];
                this.dcD10Forn = base.Columns["D10Forn"];
                this.dcD10Prod = base.Columns["D10Prod"];
                this.dcDesAtNew = base.Columns["DesAtNew"];
                this.dcForza = base.Columns["Forza"];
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

            public DataColumn CodifNewColumn
            {
                get { return this.dcCodifNew; }
            }

            public DataColumn D10AgriColumn
            {
                get { return this.dcD10Agri; }
            }

            public DataColumn D10CommPianteColumn
            {
                get { return this.dcD10CommPiante; }
            }

            public DataColumn D10EnergiaRinnovColumn
            {
                get { return this.dcD10EnergiaRinnov; }
            }

            public DataColumn D10EnoOleoColumn
            {
                get { return this.dcD10EnoOleo; }
            }

            public DataColumn D10FornColumn
            {
                get { return this.dcD10Forn; }
            }

            public DataColumn D10ProdColumn
            {
                get { return this.dcD10Prod; }
            }

            public DataColumn DesAtNewColumn
            {
                get { return this.dcDesAtNew; }
            }

            public DataColumn ForzaColumn
            {
                get { return this.dcForza; }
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
            /// The count includes rows marked Deleted that have not yet been accepted. Detached
            /// rows returned by New_760_110Row are not counted.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            public _760_110Row this[int index]
            {
                // The cast relies on NewRowFromBuilder, which makes every row of this table a
                // _760_110Row. An index outside 0 to Count-1 throws IndexOutOfRangeException.
                get { return (_760_110Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                // As with the set's Clone, the schema is copied without rows, and InitVars then
                // re-points the thirteen column fields to the clone's columns.
                _760_110DataTable cln = (_760_110DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_110Row New_760_110Row()
            {
                // The row comes back detached, with DBNull in every column because none has a
                // default. Fill it, then pass it to Add_760_110Row.
                return (_760_110Row)this.NewRow();
            }

            public void Add_760_110Row(_760_110Row row)
            {
                // The row is appended at the end. Adding a row that is already in a table, or one
                // created by another table, throws.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                // All rows are enumerated as objects in collection order, and callers cast each
                // one to _760_110Row. Changing Rows during the loop makes the enumerator throw.
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // NewRow is routed through this override, which is why every row the table creates
                // is a _760_110Row.
                return new _760_110Row(builder);
            }

            protected override Type GetRowType()
            {
                // This tells the DataTable which row class to use when it allocates arrays of
                // rows.
                return typeof(_760_110Row);
            }
        }

        public partial class _760_110Row : DataRowBase
        {
            private _760_110DataTable dt760_110;

            internal _760_110Row(DataRowBuilder rb) : base(rb)
            {
                // The builder has already linked the row to its table, so Table can be read here.
                // The typed table is cached once for all thirteen properties.
                this.dt760_110 = (_760_110DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // The cell value, DBNull on a fresh row, is passed with the column name to
                // GetFieldString. The property returns whatever that helper produces.
                get { return this.GetFieldString(this[this.dt760_110.ChiaveCustomColumn], this.dt760_110.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // This is a read-modify-write: the current cell is boxed into objValue,
                    // SetField receives it by ref together with the new value, and the cell is
                    // then assigned objValue as SetField left it.
                    object objValue = this[this.dt760_110.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_110.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_110.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_110.ChiavePadreColumn], this.dt760_110.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_110.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_110.ChiavePadreColumn.ColumnName);
                    this[this.dt760_110.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// CodifNew is a string column read and written through the same helpers as the key
            /// columns.
            /// </summary>
            public string CodifNew
            {
                get { return this.GetFieldString(this[this.dt760_110.CodifNewColumn], this.dt760_110.CodifNewColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_110.CodifNewColumn];
                    this.SetField(ref objValue, value, this.dt760_110.CodifNewColumn.ColumnName);
                    this[this.dt760_110.CodifNewColumn] = objValue;
                }
            }

            public long D10Agri
            {
                // The long getters pass a third argument, false, to GetFieldlong, which the string
                // and int getters do not take.
                get { return this.GetFieldlong(this[this.dt760_110.D10AgriColumn], this.dt760_110.D10AgriColumn.ColumnName, false); }
                set
                {
                    // All six D10 setters follow the same read, SetField and write-back sequence,
                    // and the result is stored in an Int64 column.
                    object objValue = this[this.dt760_110.D10AgriColumn];
                    this.SetField(ref objValue, value, this.dt760_110.D10AgriColumn.ColumnName);
                    this[this.dt760_110.D10AgriColumn] = objValue;
                }
            }

            public long D10CommPiante
            {
                get { return this.GetFieldlong(this[this.dt760_110.D10CommPianteColumn], this.dt760_110.D10CommPianteColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_110.D10CommPianteColumn];
                    this.SetField(ref objValue, value, this.dt760_110.D10CommPianteColumn.ColumnName);
                    this[this.dt760_110.D10CommPianteColumn] = objValue;
                }
            }

            public long D10EnergiaRinnov
            {
                get { return this.GetFieldlong(this[this.dt760_110.D10EnergiaRinnovColumn], this.dt760_110.D10EnergiaRinnovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_110.D10EnergiaRinnovColumn];
                    this.SetField(ref objValue, value, this.dt760_110.D10EnergiaRinnovColumn.ColumnName);
                    this[this.dt760_110.D10EnergiaRinnovColumn] = objValue;
                }
            }

            public long D10EnoOleo
            {
                get { return this.GetFieldlong(this[this.dt760_110.D10EnoOleoColumn], this.dt760_110.D10EnoOleoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_110.D10EnoOleoColumn];
                    this.SetField(ref objValue, value, this.dt760_110.D10EnoOleoColumn.ColumnName);
                    this[this.dt760_110.D10EnoOleoColumn] = objValue;
                }
            }

            public long D10Forn
            {
                get { return this.GetFieldlong(this[this.dt760_110.D10FornColumn], this.dt760_110.D10FornColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_110.D10FornColumn];
                    this.SetField(ref objValue, value, this.dt760_110.D10FornColumn.ColumnName);
                    this[this.dt760_110.D10FornColumn] = objValue;
                }
            }

            public long D10Prod
            {
                // D10Prod is the last of the six long columns and is read like the other five,
                // with false as the third argument.
                get { return this.GetFieldlong(this[this.dt760_110.D10ProdColumn], this.dt760_110.D10ProdColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_110.D10ProdColumn];
                    this.SetField(ref objValue, value, this.dt760_110.D10ProdColumn.ColumnName);
                    this[this.dt760_110.D10ProdColumn] = objValue;
                }
            }

            public string DesAtNew
            {
                // DesAtNew is read as a string through GetFieldString, using its column name.
                get { return this.GetFieldString(this[this.dt760_110.DesAtNewColumn], this.dt760_110.DesAtNewColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_110.DesAtNewColumn];
                    this.SetField(ref objValue, value, this.dt760_110.DesAtNewColumn.ColumnName);
                    this[this.dt760_110.DesAtNewColumn] = objValue;
                }
            }

            public string Forza
            {
                // Forza is read through GetFieldString in the same way as the other string
                // columns.
                get { return this.GetFieldString(this[this.dt760_110.ForzaColumn], this.dt760_110.ForzaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_110.ForzaColumn];
                    this.SetField(ref objValue, value, this.dt760_110.ForzaColumn.ColumnName);
                    this[this.dt760_110.ForzaColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_110.Sys_NumArcColumn], this.dt760_110.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_110.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_110.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_110.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // The Int32 column is read through GetFieldInt, and an int written to it goes
                // through SetField before being stored.
                get { return this.GetFieldInt(this[this.dt760_110.Sys_NumDicColumn], this.dt760_110.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_110.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_110.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_110.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
