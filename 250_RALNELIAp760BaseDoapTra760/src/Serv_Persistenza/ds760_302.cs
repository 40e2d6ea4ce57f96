// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_302 : DataSetBase
    {
        /// <summary>
        /// Cached typed reference to the 760_302 table, set in InitClass and refreshed in InitVars.
        /// The _760_302 property returns it without a lookup.
        /// </summary>
        private _760_302DataTable dt760_302;

        /// <summary>
        /// Runs the base constructor, then InitClass, so the set is usable at once with an empty
        /// table of sixteen columns.
        /// </summary>
        public ds760_302() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// The set is named ds760_302 but its table is named 760_302. Lookups in Tables, as in
        /// InitVars, must use the table's name.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_302";
            this.dt760_302 = new _760_302DataTable();
            base.Tables.Add(this.dt760_302);
        }

        /// <summary>
        /// Runs on a cloned set and casts the table found under 760_302 to the typed class. A plain
        /// DataTable under that name would throw InvalidCastException, and a missing one leaves the
        /// field null with no column rebinding.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_302 = (_760_302DataTable)base.Tables["760_302"];
            if (this.dt760_302 != null) this.dt760_302.InitVars();
        }

        /// <summary>
        /// Makes a schema-only copy through DataSet.Clone, then calls InitVars so the copy's typed
        /// table and columns are its own. Without that call, the clone's property could return a
        /// table outside its Tables.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_302 cln = (ds760_302)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_302DataTable _760_302
        {
            get { return this.dt760_302; }
        }

        public partial class _760_302DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Sixteen cached column objects, filled once by InitClass and again by InitVars in a
            /// cloned table. Every row property indexes the row through these references.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcErogLib17bis;
            private DataColumn dcErogLibLettA;
            private DataColumn dcErogLibLettB;
            private DataColumn dcErogLibLettD;
            private DataColumn dcErogLibLettDed;
            private DataColumn dcErogLibLettG;
            private DataColumn dcErogLibLettH;
            private DataColumn dcErogLibLettO;
            private DataColumn dcErogLibLettO_ter;
            private DataColumn dcForzaQuadro;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcTotaleErog;

            /// <summary>
            /// Mirrors the other tables: build the columns, then set the two DataTableBase members
            /// to the same values as in ds760_281 and ds760_290.
            /// </summary>
            internal _760_302DataTable() : base("760_302")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Builds sixteen columns: five String, ten Int64 and one Int32. None has an expression
            /// or a default value, so every cell of a new row is DBNull until written. The add
            /// order sets the ordinals and the XML element order.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                // The Int64 columns hold whole numbers only, from about -9.2 × 10^18 to 9.2 ×
                // 10^18, and their row properties return long.
                this.dcErogLib17bis = new DataColumn("ErogLib17bis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLib17bis);
                this.dcErogLibLettA = new DataColumn("ErogLibLettA", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettA);
                this.dcErogLibLettB = new DataColumn("ErogLibLettB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettB);
                this.dcErogLibLettD = new DataColumn("ErogLibLettD", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettD);
                this.dcErogLibLettDed = new DataColumn("ErogLibLettDed", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettDed);
                this.dcErogLibLettG = new DataColumn("ErogLibLettG", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettG);
                this.dcErogLibLettH = new DataColumn("ErogLibLettH", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettH);
                this.dcErogLibLettO = new DataColumn("ErogLibLettO", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettO);
                this.dcErogLibLettO_ter = new DataColumn("ErogLibLettO_ter", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettO_ter);
                // ForzaQuadro is stored as String, so its row property returns string like
                // Sys_NumArc. The column sets no length or content limit.
                this.dcForzaQuadro = new DataColumn("ForzaQuadro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadro);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // TotaleErog has no DataColumn expression, so it does not add up the ErogLib
                // columns by itself; any total must be written into it.
                this.dcTotaleErog = new DataColumn("TotaleErog", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotaleErog);
            }

            /// <summary>
            /// After DataTable.Clone, the copy owns new column objects, so each field is looked up
            /// again by name. A name not found gives null, and the row property for that column
            /// then throws NullReferenceException.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcErogLib17bis = base.Columns["ErogLib17bis"];
                this.dcErogLibLettA = base.Columns["ErogLibLettA"];
                this.dcErogLibLettB = base.Columns["ErogLibLettB"];
                this.dcErogLibLettD = base.Columns["ErogLibLettD"];
                this.dcErogLibLettDed = base.Columns["ErogLibLettDed"];
                this.dcErogLibLettG = base.Columns["ErogLibLettG"];
                this.dcErogLibLettH = base.Columns["ErogLibLettH"];
                this.dcErogLibLettO = base.Columns["ErogLibLettO"];
                this.dcErogLibLettO_ter = base.Columns["ErogLibLettO_ter"];
                this.dcForzaQuadro = base.Columns["ForzaQuadro"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTotaleErog = base.Columns["TotaleErog"];
            }

            /// <summary>
            /// Column accessors return whatever InitVars or InitClass last stored. Every row
            /// property of _760_302Row goes through them, so a wrong reference here breaks reads
            /// and writes of that column.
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

            public DataColumn ErogLib17bisColumn
            {
                get { return this.dcErogLib17bis; }
            }

            public DataColumn ErogLibLettAColumn
            {
                get { return this.dcErogLibLettA; }
            }

            public DataColumn ErogLibLettBColumn
            {
                get { return this.dcErogLibLettB; }
            }

            public DataColumn ErogLibLettDColumn
            {
                get { return this.dcErogLibLettD; }
            }

            public DataColumn ErogLibLettDedColumn
            {
                get { return this.dcErogLibLettDed; }
            }

            public DataColumn ErogLibLettGColumn
            {
                get { return this.dcErogLibLettG; }
            }

            public DataColumn ErogLibLettHColumn
            {
                get { return this.dcErogLibLettH; }
            }

            public DataColumn ErogLibLettOColumn
            {
                get { return this.dcErogLibLettO; }
            }

            public DataColumn ErogLibLettO_terColumn
            {
                get { return this.dcErogLibLettO_ter; }
            }

            public DataColumn ForzaQuadroColumn
            {
                get { return this.dcForzaQuadro; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn TotaleErogColumn
            {
                get { return this.dcTotaleErog; }
            }

            /// <summary>
            /// Counts every row in Rows, deleted ones included until AcceptChanges, not only rows
            /// with current values.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Throws for an index outside 0 to Count - 1. The typed cast holds because every row
            /// is created by NewRowFromBuilder.
            /// </summary>
            public _760_302Row this[int index]
            {
                get { return (_760_302Row)this.Rows[index]; }
            }

            /// <summary>
            /// As with the set, base.Clone gives a new table with columns and no rows, and InitVars
            /// rebinds its column fields before it is returned.
            /// </summary>
            public override DataTable Clone()
            {
                _760_302DataTable cln = (_760_302DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// NewRow builds the row through NewRowFromBuilder, so the cast matches. The row is
            /// detached and outside Count until Add_760_302Row adds it.
            /// </summary>
            public _760_302Row New_760_302Row()
            {
                return (_760_302Row)this.NewRow();
            }

            /// <summary>
            /// The row must come from this table's New_760_302Row and must not be in any table yet,
            /// or DataRowCollection throws ArgumentException. Afterwards its state is Added.
            /// </summary>
            public void Add_760_302Row(_760_302Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Enumerates Rows in collection order, yielding object. Adding or removing rows while
            /// a foreach runs makes the enumerator throw InvalidOperationException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable's row factory. Overriding it makes every row of this table a _760_302Row,
            /// which the indexer and New_760_302Row both rely on.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_302Row(builder);
            }

            /// <summary>
            /// Reports the same row type as NewRowFromBuilder, so DataTable's typed row arrays
            /// match the rows the table holds.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_302Row);
            }
        }

        public partial class _760_302Row : DataRowBase
        {
            /// <summary>
            /// Cached owning table, set once in the constructor; all properties go through it to
            /// reach their columns.
            /// </summary>
            private _760_302DataTable dt760_302;

            /// <summary>
            /// The builder has already set Table here, so the cast to the typed table is valid when
            /// this table created the row.
            /// </summary>
            internal _760_302Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_302 = (_760_302DataTable)this.Table;
            }

            /// <summary>
            /// Strings are read with GetFieldString, which gets the raw cell value and the column
            /// name; DataRowBase decides how DBNull becomes a string.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_302.ChiaveCustomColumn], this.dt760_302.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_302.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_302.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_302.ChiavePadreCustomColumn], this.dt760_302.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_302.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_302.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_302.ChiavePadreDicColumn], this.dt760_302.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_302.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_302.ChiavePadreDicColumn] = objValue;
                }
            }

            /// <summary>
            /// The long properties share one shape: on read, GetFieldlong with the cell, the column
            /// name and false; on write, the SetField read-modify-write.
            /// </summary>
            public long ErogLib17bis
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLib17bisColumn], this.dt760_302.ErogLib17bisColumn.ColumnName, false); }
                set
                {
                    // The old value is read before SetField because SetField receives it by
                    // reference along with the new long, and whatever it leaves in objValue is
                    // then stored.
                    object objValue = this[this.dt760_302.ErogLib17bisColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLib17bisColumn.ColumnName);
                    // Assigning through the indexer records the change: an unchanged attached row
                    // becomes Modified and the column-change events fire.
                    this[this.dt760_302.ErogLib17bisColumn] = objValue;
                }
            }

            public long ErogLibLettA
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLibLettAColumn], this.dt760_302.ErogLibLettAColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.ErogLibLettAColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLibLettAColumn.ColumnName);
                    this[this.dt760_302.ErogLibLettAColumn] = objValue;
                }
            }

            public long ErogLibLettB
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLibLettBColumn], this.dt760_302.ErogLibLettBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.ErogLibLettBColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLibLettBColumn.ColumnName);
                    this[this.dt760_302.ErogLibLettBColumn] = objValue;
                }
            }

            public long ErogLibLettD
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLibLettDColumn], this.dt760_302.ErogLibLettDColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.ErogLibLettDColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLibLettDColumn.ColumnName);
                    this[this.dt760_302.ErogLibLettDColumn] = objValue;
                }
            }

            public long ErogLibLettDed
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLibLettDedColumn], this.dt760_302.ErogLibLettDedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.ErogLibLettDedColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLibLettDedColumn.ColumnName);
                    this[this.dt760_302.ErogLibLettDedColumn] = objValue;
                }
            }

            public long ErogLibLettG
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLibLettGColumn], this.dt760_302.ErogLibLettGColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.ErogLibLettGColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLibLettGColumn.ColumnName);
                    this[this.dt760_302.ErogLibLettGColumn] = objValue;
                }
            }

            public long ErogLibLettH
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLibLettHColumn], this.dt760_302.ErogLibLettHColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.ErogLibLettHColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLibLettHColumn.ColumnName);
                    this[this.dt760_302.ErogLibLettHColumn] = objValue;
                }
            }

            public long ErogLibLettO
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLibLettOColumn], this.dt760_302.ErogLibLettOColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.ErogLibLettOColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLibLettOColumn.ColumnName);
                    this[this.dt760_302.ErogLibLettOColumn] = objValue;
                }
            }

            public long ErogLibLettO_ter
            {
                get { return this.GetFieldlong(this[this.dt760_302.ErogLibLettO_terColumn], this.dt760_302.ErogLibLettO_terColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.ErogLibLettO_terColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ErogLibLettO_terColumn.ColumnName);
                    this[this.dt760_302.ErogLibLettO_terColumn] = objValue;
                }
            }

            public string ForzaQuadro
            {
                get { return this.GetFieldString(this[this.dt760_302.ForzaQuadroColumn], this.dt760_302.ForzaQuadroColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_302.ForzaQuadroColumn];
                    this.SetField(ref objValue, value, this.dt760_302.ForzaQuadroColumn.ColumnName);
                    this[this.dt760_302.ForzaQuadroColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_302.Sys_NumArcColumn], this.dt760_302.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_302.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_302.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_302.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumDic uses GetFieldInt, matching its Int32 column; it is the only int property
            /// of this row.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_302.Sys_NumDicColumn], this.dt760_302.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_302.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_302.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_302.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// TotaleErog is read and written like any other long field. Setting the ErogLib
            /// properties does not update it, since its column has no expression.
            /// </summary>
            public long TotaleErog
            {
                get { return this.GetFieldlong(this[this.dt760_302.TotaleErogColumn], this.dt760_302.TotaleErogColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_302.TotaleErogColumn];
                    this.SetField(ref objValue, value, this.dt760_302.TotaleErogColumn.ColumnName);
                    this[this.dt760_302.TotaleErogColumn] = objValue;
                }
            }
        }
    }
}
