// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_017 : DataSetBase
    {
        private _760_017DataTable dt760_017;

        /// <summary>
        /// Running InitClass here means every new instance starts with one empty table named
        /// "760_017" and no rows.
        /// </summary>
        public ds760_017() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// The table's own constructor fixes its name as "760_017", and InitVars finds the table
        /// again by that exact string, so the two must stay equal or a cloned set's _760_017
        /// property returns null.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_017";
            this.dt760_017 = new _760_017DataTable();
            base.Tables.Add(this.dt760_017);
        }

        /// <summary>
        /// Rebinds the cached table field to the table named "760_017" in this set's Tables
        /// collection, then lets that table rebind its column fields; if no such table exists the
        /// field becomes null and the inner call is skipped.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_017 = (_760_017DataTable)base.Tables["760_017"];
            if (this.dt760_017 != null) this.dt760_017.InitVars();
        }

        /// <summary>
        /// base.Clone copies the structure without the rows; InitVars then makes the clone's cached
        /// table and column fields name the objects that are actually inside the clone.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_017 cln = (ds760_017)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Null only after InitVars finds no table of that name; a newly built set always has it.
        /// </summary>
        public _760_017DataTable _760_017
        {
            get { return this.dt760_017; }
        }

        public partial class _760_017DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Column references cached for the row properties; each typed property reads its cell
            /// through one of these, so all ten must be non-null whenever a row property is used.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcEccComp;
            private DataColumn dcForzaDati;
            private DataColumn dcIAccDov;
            private DataColumn dcIAccVer;
            private DataColumn dcIIAccDov;
            private DataColumn dcIIAccVer;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// Internal, so outside this assembly the table is obtained through a ds760_017; the
            /// constructor names it "760_017" and builds all ten columns before setting the two
            /// members below.
            /// </summary>
            internal _760_017DataTable() : base("760_017")
            {
                this.InitClass();
                // The 760_023 table sets these two members to the same values.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // Every column gets a null expression, so it stores values instead of computing
                // them, and MappingType.Element writes it as a child element when the set is saved
                // as XML; Int64, Decimal, Int32 and String columns match the long, decimal, int
                // and string row properties.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcEccComp = new DataColumn("EccComp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEccComp);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcIAccDov = new DataColumn("IAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIAccDov);
                this.dcIAccVer = new DataColumn("IAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIAccVer);
                this.dcIIAccDov = new DataColumn("IIAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIIAccDov);
                this.dcIIAccVer = new DataColumn("IIAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIIAccVer);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Re-reads each column field by the names used in InitClass; the column collection
            /// returns null for an unknown name, so renaming a column in only one place leaves that
            /// field null and the matching row property then throws a NullReferenceException when
            /// it reads ColumnName.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcEccComp = base.Columns["EccComp"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcIAccDov = base.Columns["IAccDov"];
                this.dcIAccVer = base.Columns["IAccVer"];
                this.dcIIAccDov = base.Columns["IIAccDov"];
                this.dcIIAccVer = base.Columns["IIAccVer"];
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

            public DataColumn EccCompColumn
            {
                get { return this.dcEccComp; }
            }

            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

            public DataColumn IAccDovColumn
            {
                get { return this.dcIAccDov; }
            }

            public DataColumn IAccVerColumn
            {
                get { return this.dcIAccVer; }
            }

            public DataColumn IIAccDovColumn
            {
                get { return this.dcIIAccDov; }
            }

            public DataColumn IIAccVerColumn
            {
                get { return this.dcIIAccVer; }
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
            /// Counts every entry in Rows, so rows marked Deleted but not yet accepted are
            /// included.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Valid indexes run from 0 to Count - 1, and Rows throws for any other; the cast holds
            /// because NewRowFromBuilder makes each row of this table a _760_017Row.
            /// </summary>
            public _760_017Row this[int index]
            {
                get { return (_760_017Row)this.Rows[index]; }
            }

            /// <summary>
            /// The cloned table's column fields are re-read by name so that they refer to the
            /// columns in the clone's own Columns collection.
            /// </summary>
            public override DataTable Clone()
            {
                _760_017DataTable cln = (_760_017DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row is detached, with every cell DBNull since no column sets a default
            /// value; it joins Rows only through Add_760_017Row.
            /// </summary>
            public _760_017Row New_760_017Row()
            {
                return (_760_017Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws if the row already belongs to this or another table, so each row can
            /// be added only once.
            /// </summary>
            public void Add_760_017Row(_760_017Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Yields rows as plain objects, so a foreach over the table needs _760_017Row as its
            /// loop variable type to reach the typed properties.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this each time it creates a row, through NewRow or when loading
            /// data, which is what makes every row of this table typed.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_017Row(builder);
            }

            /// <summary>
            /// DataTable uses this type when it builds arrays of rows.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_017Row);
            }
        }

        public partial class _760_017Row : DataRowBase
        {
            /// <summary>
            /// Owning table, cast once here so each property reaches the typed column fields
            /// without casting again.
            /// </summary>
            private _760_017DataTable dt760_017;

            /// <summary>
            /// Rows reach this constructor through NewRowFromBuilder, so the cast finds a
            /// _760_017DataTable.
            /// </summary>
            internal _760_017Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_017 = (_760_017DataTable)this.Table;
            }

            /// <summary>
            /// Every property repeats one pattern: the getter passes the raw cell value and the
            /// column name to a read helper, and the setter reads the current cell, gives it by ref
            /// to SetField with the new value, then stores whatever SetField leaves in objValue, so
            /// SetField decides what is written.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_017.ChiaveCustomColumn], this.dt760_017.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_017.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_017.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_017.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_017.ChiavePadreColumn], this.dt760_017.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_017.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_017.ChiavePadreColumn.ColumnName);
                    this[this.dt760_017.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// EccComp is an Int64 column read by GetFieldlong, which takes a third argument, false
            /// here; the string and int helpers take none.
            /// </summary>
            public long EccComp
            {
                get { return this.GetFieldlong(this[this.dt760_017.EccCompColumn], this.dt760_017.EccCompColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_017.EccCompColumn];
                    this.SetField(ref objValue, value, this.dt760_017.EccCompColumn.ColumnName);
                    this[this.dt760_017.EccCompColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_017.ForzaDatiColumn], this.dt760_017.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_017.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_017.ForzaDatiColumn.ColumnName);
                    this[this.dt760_017.ForzaDatiColumn] = objValue;
                }
            }

            /// <summary>
            /// The four amounts are Decimal cells read by GetFieldDec, each with false as its third
            /// argument.
            /// </summary>
            public decimal IAccDov
            {
                get { return this.GetFieldDec(this[this.dt760_017.IAccDovColumn], this.dt760_017.IAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_017.IAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_017.IAccDovColumn.ColumnName);
                    this[this.dt760_017.IAccDovColumn] = objValue;
                }
            }

            public decimal IAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_017.IAccVerColumn], this.dt760_017.IAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_017.IAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_017.IAccVerColumn.ColumnName);
                    this[this.dt760_017.IAccVerColumn] = objValue;
                }
            }

            public decimal IIAccDov
            {
                get { return this.GetFieldDec(this[this.dt760_017.IIAccDovColumn], this.dt760_017.IIAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_017.IIAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_017.IIAccDovColumn.ColumnName);
                    this[this.dt760_017.IIAccDovColumn] = objValue;
                }
            }

            public decimal IIAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_017.IIAccVerColumn], this.dt760_017.IIAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_017.IIAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_017.IIAccVerColumn.ColumnName);
                    this[this.dt760_017.IIAccVerColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_017.Sys_NumArcColumn], this.dt760_017.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_017.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_017.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_017.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// GetFieldInt takes only the cell and the column name, unlike the long and decimal
            /// helpers.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_017.Sys_NumDicColumn], this.dt760_017.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_017.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_017.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_017.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
