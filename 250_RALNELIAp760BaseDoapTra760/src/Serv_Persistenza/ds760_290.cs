// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_290 : DataSetBase
    {
        /// <summary>
        /// Cached typed reference to the single 760_290 table. InitClass assigns it for a new set,
        /// and InitVars refreshes it in a clone.
        /// </summary>
        private _760_290DataTable dt760_290;

        /// <summary>
        /// After construction, the set holds an empty 760_290 table whose nine columns are ready to
        /// accept rows.
        /// </summary>
        public ds760_290() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// Creates the table and registers it in Tables. A second call would fail, because the
        /// collection would already hold a table with that name.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_290";
            this.dt760_290 = new _760_290DataTable();
            base.Tables.Add(this.dt760_290);
        }

        /// <summary>
        /// Called from Clone to point the field at the clone's own table and let that table rebind
        /// its columns. If the clone holds no table named 760_290, the field becomes null, the
        /// column step is skipped and the property returns null.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_290 = (_760_290DataTable)base.Tables["760_290"];
            if (this.dt760_290 != null) this.dt760_290.InitVars();
        }

        /// <summary>
        /// Returns a schema-only copy, with no rows, whose typed members InitVars rewires before
        /// the copy is handed back.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_290 cln = (ds760_290)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_290DataTable _760_290
        {
            get { return this.dt760_290; }
        }

        public partial class _760_290DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Nine cached column objects, one per column, which let each row property index the
            /// row by column reference.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiaveMov;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcCodFis;
            private DataColumn dcGEIE;
            private DataColumn dcProvenienza;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// Same setup order as the other two tables here: columns first, then the two
            /// DataTableBase settings.
            /// </summary>
            internal _760_290DataTable() : base("760_290")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds nine stored columns with no expression and no default, so a fresh row has
            /// DBNull in all nine until they are set. The add order fixes the ordinals and the XML
            /// element order.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiaveMov = new DataColumn("ChiaveMov", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveMov);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                this.dcCodFis = new DataColumn("CodFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFis);
                // GEIE is this table's only Int64 column and is read back as long.
                this.dcGEIE = new DataColumn("GEIE", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcGEIE);
                // Provenienza is an Int16 column, so it holds -32,768 to 32,767; its row property
                // is typed short to match.
                this.dcProvenienza = new DataColumn("Provenienza", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvenienza);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is Int32 here, as in the other two tables, and is read back through
                // GetFieldInt.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Replaces each cached column with the column of the same name in Columns. A missing
            /// name yields null, and the matching row property then fails with
            /// NullReferenceException.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiaveMov = base.Columns["ChiaveMov"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcCodFis = base.Columns["CodFis"];
                this.dcGEIE = base.Columns["GEIE"];
                this.dcProvenienza = base.Columns["Provenienza"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
            }

            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiaveMovColumn
            {
                get { return this.dcChiaveMov; }
            }

            public DataColumn ChiavePadreCustomColumn
            {
                get { return this.dcChiavePadreCustom; }
            }

            public DataColumn ChiavePadreDicColumn
            {
                get { return this.dcChiavePadreDic; }
            }

            public DataColumn CodFisColumn
            {
                get { return this.dcCodFis; }
            }

            public DataColumn GEIEColumn
            {
                get { return this.dcGEIE; }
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
            /// Includes rows in the Deleted state until AcceptChanges removes them, so a loop from
            /// 0 to Count - 1 can meet deleted rows. Reading a typed property of such a row throws
            /// DeletedRowInaccessibleException.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Valid for 0 to Count - 1. The cast holds because NewRowFromBuilder below creates
            /// every row as _760_290Row.
            /// </summary>
            public _760_290Row this[int index]
            {
                get { return (_760_290Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies the columns but not the rows, then calls InitVars so the copy's column
            /// properties return its own columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_290DataTable cln = (_760_290DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Returns a detached row built for this schema. It stays outside Rows, and so outside
            /// Count and the enumerator, until Add_760_290Row is called.
            /// </summary>
            public _760_290Row New_760_290Row()
            {
                return (_760_290Row)this.NewRow();
            }

            /// <summary>
            /// Attaches the row with state Added. DataRowCollection throws ArgumentException for a
            /// row already in a table or made by another table.
            /// </summary>
            public void Add_760_290Row(_760_290Row row)
            {
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// The hook DataTable uses to build each row, so every row of this table is a
            /// _760_290Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_290Row(builder);
            }

            /// <summary>
            /// Reports the same type NewRowFromBuilder creates, so the typed row arrays DataTable
            /// allocates match the stored rows.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_290Row);
            }
        }

        public partial class _760_290Row : DataRowBase
        {
            /// <summary>
            /// The owning table, cast once in the constructor and used by every property to reach
            /// its column.
            /// </summary>
            private _760_290DataTable dt760_290;

            /// <summary>
            /// The cast holds when the row is built by this table's NewRowFromBuilder, since the
            /// builder has already set Table.
            /// </summary>
            internal _760_290Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_290 = (_760_290DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_290.ChiaveCustomColumn], this.dt760_290.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_290.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_290.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_290.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// ChiaveMov, like the other string properties, hands both the raw value and the column
            /// name to GetFieldString, so the conversion and its DBNull handling live in
            /// DataRowBase.
            /// </summary>
            public string ChiaveMov
            {
                get { return this.GetFieldString(this[this.dt760_290.ChiaveMovColumn], this.dt760_290.ChiaveMovColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_290.ChiaveMovColumn];
                    this.SetField(ref objValue, value, this.dt760_290.ChiaveMovColumn.ColumnName);
                    this[this.dt760_290.ChiaveMovColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_290.ChiavePadreCustomColumn], this.dt760_290.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_290.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_290.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_290.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_290.ChiavePadreDicColumn], this.dt760_290.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_290.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_290.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_290.ChiavePadreDicColumn] = objValue;
                }
            }

            public string CodFis
            {
                get { return this.GetFieldString(this[this.dt760_290.CodFisColumn], this.dt760_290.CodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_290.CodFisColumn];
                    this.SetField(ref objValue, value, this.dt760_290.CodFisColumn.ColumnName);
                    this[this.dt760_290.CodFisColumn] = objValue;
                }
            }

            /// <summary>
            /// GEIE reads through GetFieldlong with false as the third argument, as every long
            /// property in this namespace does. The setter stores into the Int64 column.
            /// </summary>
            public long GEIE
            {
                get { return this.GetFieldlong(this[this.dt760_290.GEIEColumn], this.dt760_290.GEIEColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_290.GEIEColumn];
                    this.SetField(ref objValue, value, this.dt760_290.GEIEColumn.ColumnName);
                    this[this.dt760_290.GEIEColumn] = objValue;
                }
            }

            /// <summary>
            /// Reads through GetFieldShort to match the Int16 column.
            /// </summary>
            public short Provenienza
            {
                get { return this.GetFieldShort(this[this.dt760_290.ProvenienzaColumn], this.dt760_290.ProvenienzaColumn.ColumnName); }
                set
                {
                    // Same read-modify-write as the other setters: the current value goes by
                    // reference to SetField with the new short, and the result is written back
                    // through the indexer. That write raises the column-change events and marks an
                    // unchanged attached row Modified.
                    object objValue = this[this.dt760_290.ProvenienzaColumn];
                    this.SetField(ref objValue, value, this.dt760_290.ProvenienzaColumn.ColumnName);
                    this[this.dt760_290.ProvenienzaColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_290.Sys_NumArcColumn], this.dt760_290.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_290.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_290.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_290.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_290.Sys_NumDicColumn], this.dt760_290.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_290.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_290.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_290.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
