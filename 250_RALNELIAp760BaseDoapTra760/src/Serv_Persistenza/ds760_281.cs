// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_281 : DataSetBase
    {
        /// <summary>
        /// Typed handle on the one table of this set. InitClass sets it when the set is built, and
        /// InitVars reads it again from Tables after a clone, so callers reach the table through
        /// the _760_281 property without a name lookup.
        /// </summary>
        private _760_281DataTable dt760_281;

        /// <summary>
        /// The constructor runs the base constructor first and then InitClass, so a new set already
        /// holds an empty 760_281 table with all its columns and no rows.
        /// </summary>
        public ds760_281() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// Builds the schema for a fresh instance. Running it on a set that already holds the table
        /// would fail, because DataTableCollection.Add throws on a second table with the same name
        /// and namespace.
        /// </summary>
        private void InitClass()
        {
            // DataSetName is the name DataSet XML output uses for its root element.
            this.DataSetName = "ds760_281";
            // The table's own constructor builds its columns, so the table is complete before it
            // joins the set.
            this.dt760_281 = new _760_281DataTable();
            // InitVars later finds this table as Tables["760_281"], the same string the table
            // passes to its base constructor. If the table is not registered under that name, the
            // lookup returns null and the typed property stops pointing at it.
            base.Tables.Add(this.dt760_281);
        }

        /// <summary>
        /// Points the cached table field at whatever table named 760_281 the set now holds, then
        /// lets that table rebind its column fields. Clone depends on this, because DataSet.Clone
        /// does not carry these typed fields over to the copy.
        /// </summary>
        internal void InitVars()
        {
            // The string indexer returns null when no table has that name, and casting null
            // succeeds, so a set without this table ends with a null field instead of throwing. A
            // table under that name that is not a _760_281DataTable throws InvalidCastException
            // here.
            this.dt760_281 = (_760_281DataTable)base.Tables["760_281"];
            if (this.dt760_281 != null) this.dt760_281.InitVars();
        }

        /// <summary>
        /// DataSet.Clone copies the schema only, without rows. The copy is then rewired with
        /// InitVars so that its _760_281 property and column properties refer to the clone's own
        /// table and columns.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_281 cln = (ds760_281)base.Clone();
            // Without this call, the clone's typed field could refer to a table other than the one
            // in the clone's Tables.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Returns null only when InitVars ran on a set that holds no 760_281 table.
        /// </summary>
        public _760_281DataTable _760_281
        {
            get { return this.dt760_281; }
        }

        public partial class _760_281DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One cached column object per column, used by every row property to index the row by
            /// column reference instead of by name. InitClass fills them for a new table and
            /// InitVars fills them for a cloned one.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcChiavePadreMov;
            private DataColumn dcCodReg;
            private DataColumn dcEcceVerSaldo;
            private DataColumn dcRegione;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcTotAcc;
            private DataColumn dcTotAccDiCui;
            private DataColumn dcTotAccDovuti;
            private DataColumn dcVersF24;
            private DataColumn dcVersInTeso;

            /// <summary>
            /// Builds the columns first and only then sets the two DataTableBase members, which
            /// hold the same values in all three tables of this namespace.
            /// </summary>
            internal _760_281DataTable() : base("760_281")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Defines the 14 columns in a fixed order; that order sets each column's ordinal and
            /// the element order when the table is written as XML. Each column is created with a
            /// null expression, so all are stored columns rather than computed ones. None sets a
            /// default value, so a new row starts with DBNull in every column.
            /// </summary>
            private void InitClass()
            {
                // MappingType.Element writes the column as a child element, not an attribute, in
                // DataSet XML.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                this.dcChiavePadreMov = new DataColumn("ChiavePadreMov", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreMov);
                this.dcCodReg = new DataColumn("CodReg", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodReg);
                // Int64 holds whole numbers up to about 9.2 × 10^18, so none of the six Int64
                // columns of this table can carry a fraction.
                this.dcEcceVerSaldo = new DataColumn("EcceVerSaldo", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEcceVerSaldo);
                this.dcRegione = new DataColumn("Regione", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcRegione);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the one Int32 column and its row property returns int, so it
                // cannot hold values above 2,147,483,647.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcTotAcc = new DataColumn("TotAcc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotAcc);
                this.dcTotAccDiCui = new DataColumn("TotAccDiCui", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotAccDiCui);
                this.dcTotAccDovuti = new DataColumn("TotAccDovuti", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotAccDovuti);
                this.dcVersF24 = new DataColumn("VersF24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVersF24);
                this.dcVersInTeso = new DataColumn("VersInTeso", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVersInTeso);
            }

            /// <summary>
            /// After DataTable.Clone, the cached fields could still hold column objects that do not
            /// belong to this table's Columns, and DataRow's indexer throws ArgumentException for a
            /// column of another table. Each field is therefore looked up again by name. A name not
            /// found leaves its field null, and the matching row property then throws
            /// NullReferenceException.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcChiavePadreMov = base.Columns["ChiavePadreMov"];
                this.dcCodReg = base.Columns["CodReg"];
                this.dcEcceVerSaldo = base.Columns["EcceVerSaldo"];
                this.dcRegione = base.Columns["Regione"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTotAcc = base.Columns["TotAcc"];
                this.dcTotAccDiCui = base.Columns["TotAccDiCui"];
                this.dcTotAccDovuti = base.Columns["TotAccDovuti"];
                this.dcVersF24 = base.Columns["VersF24"];
                this.dcVersInTeso = base.Columns["VersInTeso"];
            }

            /// <summary>
            /// These properties expose the cached column objects, so callers can build filters,
            /// sorts or relations against this table without repeating column names. They are also
            /// what every row property uses, so a wrong reference here breaks reads and writes of
            /// that column.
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

            public DataColumn ChiavePadreMovColumn
            {
                get { return this.dcChiavePadreMov; }
            }

            public DataColumn CodRegColumn
            {
                get { return this.dcCodReg; }
            }

            public DataColumn EcceVerSaldoColumn
            {
                get { return this.dcEcceVerSaldo; }
            }

            public DataColumn RegioneColumn
            {
                get { return this.dcRegione; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn TotAccColumn
            {
                get { return this.dcTotAcc; }
            }

            public DataColumn TotAccDiCuiColumn
            {
                get { return this.dcTotAccDiCui; }
            }

            public DataColumn TotAccDovutiColumn
            {
                get { return this.dcTotAccDovuti; }
            }

            public DataColumn VersF24Column
            {
                get { return this.dcVersF24; }
            }

            public DataColumn VersInTesoColumn
            {
                get { return this.dcVersInTeso; }
            }

            /// <summary>
            /// Rows.Count includes rows marked Deleted, which stay in the collection until
            /// AcceptChanges, so it can be higher than the number of live rows.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The index runs from 0 to Count - 1; any other value makes DataRowCollection throw.
            /// The cast holds because NewRowFromBuilder creates every row of this table as
            /// _760_281Row.
            /// </summary>
            public _760_281Row this[int index]
            {
                get { return (_760_281Row)this.Rows[index]; }
            }

            /// <summary>
            /// Same pattern as the set's Clone: the base copies the structure without rows, then
            /// InitVars rebinds the column fields to the copy's columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_281DataTable cln = (_760_281DataTable)base.Clone();
                // Without this call, the copy's Column properties could return columns that are
                // not in its Columns collection.
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// NewRow goes through NewRowFromBuilder, which is why the cast is valid. The returned
            /// row has the table's schema but is detached, so it is not counted or enumerated until
            /// it is passed to Add_760_281Row.
            /// </summary>
            public _760_281Row New_760_281Row()
            {
                return (_760_281Row)this.NewRow();
            }

            /// <summary>
            /// DataRowCollection.Add throws ArgumentException for a row that already belongs to a
            /// table or that came from another table's NewRow. On success the row's state becomes
            /// Added.
            /// </summary>
            public void Add_760_281Row(_760_281Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Enumerates Rows in collection order, including deleted rows. Items come out as
            /// object, so a foreach must declare _760_281Row as its variable type to use the typed
            /// properties. Adding or removing rows during the loop makes the enumerator throw
            /// InvalidOperationException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this for every new row, whether it comes from NewRow or from loading
            /// data. Returning the typed row here is what makes every row of this table a
            /// _760_281Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_281Row(builder);
            }

            /// <summary>
            /// Must name the same type that NewRowFromBuilder creates, because DataTable uses it to
            /// allocate typed row arrays for this table.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_281Row);
            }
        }

        public partial class _760_281Row : DataRowBase
        {
            /// <summary>
            /// The owning table, cached once so each property reaches its column without casting
            /// Table again.
            /// </summary>
            private _760_281DataTable dt760_281;

            /// <summary>
            /// Runs inside NewRowFromBuilder, after the table's InitClass has filled the column
            /// fields. The builder has already set Table, so the cast is valid for rows created by
            /// this table.
            /// </summary>
            internal _760_281Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_281 = (_760_281DataTable)this.Table;
            }

            /// <summary>
            /// String properties pass the raw cell value and the column name to
            /// DataRowBase.GetFieldString, which decides what an unset (DBNull) cell reads as.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_281.ChiaveCustomColumn], this.dt760_281.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Setters follow a read-modify-write order. The current cell value is read
                    // first because SetField takes it by reference together with the new value,
                    // and whatever SetField leaves in objValue is what gets stored.
                    object objValue = this[this.dt760_281.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_281.ChiaveCustomColumn.ColumnName);
                    // Writing through the indexer records the change on the row: an unchanged row
                    // attached to the table becomes Modified, and the table's column-change events
                    // fire.
                    this[this.dt760_281.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_281.ChiavePadreCustomColumn], this.dt760_281.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_281.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_281.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_281.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_281.ChiavePadreDicColumn], this.dt760_281.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_281.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_281.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_281.ChiavePadreDicColumn] = objValue;
                }
            }

            public string ChiavePadreMov
            {
                get { return this.GetFieldString(this[this.dt760_281.ChiavePadreMovColumn], this.dt760_281.ChiavePadreMovColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_281.ChiavePadreMovColumn];
                    this.SetField(ref objValue, value, this.dt760_281.ChiavePadreMovColumn.ColumnName);
                    this[this.dt760_281.ChiavePadreMovColumn] = objValue;
                }
            }

            public string CodReg
            {
                get { return this.GetFieldString(this[this.dt760_281.CodRegColumn], this.dt760_281.CodRegColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_281.CodRegColumn];
                    this.SetField(ref objValue, value, this.dt760_281.CodRegColumn.ColumnName);
                    this[this.dt760_281.CodRegColumn] = objValue;
                }
            }

            /// <summary>
            /// EcceVerSaldo is the first long property. Like every long property in these tables,
            /// it reads through GetFieldlong with false as the third argument.
            /// </summary>
            public long EcceVerSaldo
            {
                get { return this.GetFieldlong(this[this.dt760_281.EcceVerSaldoColumn], this.dt760_281.EcceVerSaldoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_281.EcceVerSaldoColumn];
                    this.SetField(ref objValue, value, this.dt760_281.EcceVerSaldoColumn.ColumnName);
                    this[this.dt760_281.EcceVerSaldoColumn] = objValue;
                }
            }

            public string Regione
            {
                get { return this.GetFieldString(this[this.dt760_281.RegioneColumn], this.dt760_281.RegioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_281.RegioneColumn];
                    this.SetField(ref objValue, value, this.dt760_281.RegioneColumn.ColumnName);
                    this[this.dt760_281.RegioneColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_281.Sys_NumArcColumn], this.dt760_281.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_281.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_281.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_281.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumDic reads through GetFieldInt, matching its Int32 column, so the int property
            /// and the stored type agree.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_281.Sys_NumDicColumn], this.dt760_281.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_281.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_281.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_281.Sys_NumDicColumn] = objValue;
                }
            }

            public long TotAcc
            {
                get { return this.GetFieldlong(this[this.dt760_281.TotAccColumn], this.dt760_281.TotAccColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_281.TotAccColumn];
                    this.SetField(ref objValue, value, this.dt760_281.TotAccColumn.ColumnName);
                    this[this.dt760_281.TotAccColumn] = objValue;
                }
            }

            public long TotAccDiCui
            {
                get { return this.GetFieldlong(this[this.dt760_281.TotAccDiCuiColumn], this.dt760_281.TotAccDiCuiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_281.TotAccDiCuiColumn];
                    this.SetField(ref objValue, value, this.dt760_281.TotAccDiCuiColumn.ColumnName);
                    this[this.dt760_281.TotAccDiCuiColumn] = objValue;
                }
            }

            public long TotAccDovuti
            {
                get { return this.GetFieldlong(this[this.dt760_281.TotAccDovutiColumn], this.dt760_281.TotAccDovutiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_281.TotAccDovutiColumn];
                    this.SetField(ref objValue, value, this.dt760_281.TotAccDovutiColumn.ColumnName);
                    this[this.dt760_281.TotAccDovutiColumn] = objValue;
                }
            }

            public long VersF24
            {
                get { return this.GetFieldlong(this[this.dt760_281.VersF24Column], this.dt760_281.VersF24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_281.VersF24Column];
                    this.SetField(ref objValue, value, this.dt760_281.VersF24Column.ColumnName);
                    this[this.dt760_281.VersF24Column] = objValue;
                }
            }

            public long VersInTeso
            {
                get { return this.GetFieldlong(this[this.dt760_281.VersInTesoColumn], this.dt760_281.VersInTesoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_281.VersInTesoColumn];
                    this.SetField(ref objValue, value, this.dt760_281.VersInTesoColumn.ColumnName);
                    this[this.dt760_281.VersInTesoColumn] = objValue;
                }
            }
        }
    }
}
