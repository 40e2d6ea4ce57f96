// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_315 : DataSetBase
    {
        /// <summary>
        /// Cached reference to the one table in this data set; InitClass fills it when the object
        /// is built and InitVars refills it by table name on a clone, so the _760_315 property
        /// never has to search Tables.
        /// </summary>
        private _760_315DataTable dt760_315;

        /// <summary>
        /// Building the data set also builds its table, so a fresh ds760_315 already holds an empty
        /// "760_315" table with all sixteen columns and no rows.
        /// </summary>
        public ds760_315() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// Sets the data set name, then creates the typed table and registers it in Tables; the
        /// field and the Tables entry refer to the same object, so rows can be reached through
        /// _760_315 or through Tables["760_315"].
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_315";
            this.dt760_315 = new _760_315DataTable();
            base.Tables.Add(this.dt760_315);
        }

        /// <summary>
        /// Re-binds the cached table after the Tables collection has been rebuilt, as in Clone; it
        /// looks the table up by name, so the string here must match the name the table passes to
        /// its base constructor.
        /// </summary>
        internal void InitVars()
        {
            // The cast throws InvalidCastException if a table named "760_315" exists but is not a
            // _760_315DataTable; a missing table yields null, which the cast lets through.
            this.dt760_315 = (_760_315DataTable)base.Tables["760_315"];
            // When no table of that name is found the field stays null, _760_315 returns null and
            // the column cache is not refreshed.
            if (this.dt760_315 != null) this.dt760_315.InitVars();
        }

        /// <summary>
        /// The tables in the clone are copies built from this data set's schema, without rows, so
        /// the field set by the clone's own constructor can refer to a table the clone no longer
        /// holds; InitVars re-reads it before the clone is returned.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_315 cln = (ds760_315)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Read-only typed access; it returns whatever InitClass or InitVars last stored in the
        /// field.
        /// </summary>
        public _760_315DataTable _760_315
        {
            get { return this.dt760_315; }
        }

        public partial class _760_315DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One cached DataColumn per column, created in InitClass and re-read by name in
            /// InitVars; adding a column means adding its field, its line in InitClass, its line in
            /// InitVars, a ...Column property and a row property.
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
            /// Internal constructor, so only code in this assembly creates the table; the name
            /// "760_315" given to the base is the key the data set's InitVars uses to find it
            /// again.
            /// </summary>
            internal _760_315DataTable() : base("760_315")
            {
                this.InitClass();
                // NomeDatabase and OrdineAggiornamento are properties of the base table and are
                // set only after all columns exist.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds the sixteen columns in a fixed order, which becomes their index order in the
            /// table and the element order when the table is written as XML; every column passes
            /// null as its expression, so none is computed from the others.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                // Ten of the columns are Decimal; no DefaultValue is set on any column, so a new
                // row holds DBNull in each cell until a value is written.
                this.dcErogLib17bis = new DataColumn("ErogLib17bis", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLib17bis);
                this.dcErogLibLettA = new DataColumn("ErogLibLettA", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettA);
                this.dcErogLibLettB = new DataColumn("ErogLibLettB", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettB);
                this.dcErogLibLettD = new DataColumn("ErogLibLettD", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettD);
                this.dcErogLibLettDed = new DataColumn("ErogLibLettDed", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettDed);
                this.dcErogLibLettG = new DataColumn("ErogLibLettG", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettG);
                this.dcErogLibLettH = new DataColumn("ErogLibLettH", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettH);
                this.dcErogLibLettO = new DataColumn("ErogLibLettO", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettO);
                this.dcErogLibLettO_ter = new DataColumn("ErogLibLettO_ter", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibLettO_ter);
                // ForzaQuadro is stored as a string, like the three key columns above and
                // Sys_NumArc below.
                this.dcForzaQuadro = new DataColumn("ForzaQuadro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadro);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the only Int32 column; Sys_NumArc beside it is a string column.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // TotaleErog is an ordinary stored Decimal with no expression, so nothing in the
                // table keeps it equal to the sum of the ErogLib columns.
                this.dcTotaleErog = new DataColumn("TotaleErog", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcTotaleErog);
            }

            /// <summary>
            /// Refreshes every cached column after a clone, looking each one up by the name used in
            /// InitClass; a misspelt name leaves that field null, and the matching row property
            /// then throws when it indexes the row with a null column.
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
            /// The ...Column properties expose the cached columns; the row properties index each
            /// row by these column objects rather than by name.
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
            /// Counts everything in Rows, so rows marked Deleted are included until AcceptChanges
            /// removes them.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Indexes Rows by position and casts; with Count 3, this[2] is the last row and
            /// this[3] throws from the Rows collection.
            /// </summary>
            public _760_315Row this[int index]
            {
                get { return (_760_315Row)this.Rows[index]; }
            }

            /// <summary>
            /// The clone's columns are new objects built from this table's schema, so InitVars
            /// re-reads them by name to keep the clone's typed accessors on its own columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_315DataTable cln = (_760_315DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// NewRow goes through NewRowFromBuilder, so the cast holds while that override returns
            /// _760_315Row; the row starts detached with DBNull in every cell and joins Rows only
            /// through Add_760_315Row.
            /// </summary>
            public _760_315Row New_760_315Row()
            {
                return (_760_315Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws if the row already belongs to this or another table, so each row
            /// from New_760_315Row can be added only once.
            /// </summary>
            public void Add_760_315Row(_760_315Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Enumerates the Rows collection, yielding DataRow objects typed as object; a foreach
            /// that declares its variable as _760_315Row casts each one.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this for each row it creates, NewRow included, which is what makes
            /// every row of this table a _760_315Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_315Row(builder);
            }

            /// <summary>
            /// Gives DataTable the row type it uses when it builds arrays of rows for this table.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_315Row);
            }
        }

        public partial class _760_315Row : DataRowBase
        {
            /// <summary>
            /// Owning table, cached once in the constructor; every property below reaches its
            /// column through this field.
            /// </summary>
            private _760_315DataTable dt760_315;

            /// <summary>
            /// The builder supplies the table, so Table is already set when the constructor body
            /// runs, and the cast matches because NewRowFromBuilder is where these rows are made.
            /// </summary>
            internal _760_315Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_315 = (_760_315DataTable)this.Table;
            }

            /// <summary>
            /// Each getter reads the cell by column object and passes the raw value with the column
            /// name to a base helper (GetFieldString, GetFieldDec or GetFieldInt); what the
            /// property returns, a DBNull cell included, is up to that helper.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_315.ChiaveCustomColumn], this.dt760_315.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The setter reads the current cell first and hands it by ref to SetField with
                    // the new value and column name; whatever SetField leaves in objValue is
                    // written back, so the stored value is that helper's result rather than
                    // necessarily the raw assignment.
                    object objValue = this[this.dt760_315.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_315.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_315.ChiavePadreCustomColumn], this.dt760_315.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_315.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_315.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_315.ChiavePadreDicColumn], this.dt760_315.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_315.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_315.ChiavePadreDicColumn] = objValue;
                }
            }

            /// <summary>
            /// Every Decimal property passes false as the third argument of GetFieldDec, so all ten
            /// Decimal columns are read the same way.
            /// </summary>
            public decimal ErogLib17bis
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLib17bisColumn], this.dt760_315.ErogLib17bisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLib17bisColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLib17bisColumn.ColumnName);
                    this[this.dt760_315.ErogLib17bisColumn] = objValue;
                }
            }

            public decimal ErogLibLettA
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLibLettAColumn], this.dt760_315.ErogLibLettAColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLibLettAColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLibLettAColumn.ColumnName);
                    this[this.dt760_315.ErogLibLettAColumn] = objValue;
                }
            }

            public decimal ErogLibLettB
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLibLettBColumn], this.dt760_315.ErogLibLettBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLibLettBColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLibLettBColumn.ColumnName);
                    this[this.dt760_315.ErogLibLettBColumn] = objValue;
                }
            }

            public decimal ErogLibLettD
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLibLettDColumn], this.dt760_315.ErogLibLettDColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLibLettDColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLibLettDColumn.ColumnName);
                    this[this.dt760_315.ErogLibLettDColumn] = objValue;
                }
            }

            public decimal ErogLibLettDed
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLibLettDedColumn], this.dt760_315.ErogLibLettDedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLibLettDedColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLibLettDedColumn.ColumnName);
                    this[this.dt760_315.ErogLibLettDedColumn] = objValue;
                }
            }

            public decimal ErogLibLettG
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLibLettGColumn], this.dt760_315.ErogLibLettGColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLibLettGColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLibLettGColumn.ColumnName);
                    this[this.dt760_315.ErogLibLettGColumn] = objValue;
                }
            }

            public decimal ErogLibLettH
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLibLettHColumn], this.dt760_315.ErogLibLettHColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLibLettHColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLibLettHColumn.ColumnName);
                    this[this.dt760_315.ErogLibLettHColumn] = objValue;
                }
            }

            public decimal ErogLibLettO
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLibLettOColumn], this.dt760_315.ErogLibLettOColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLibLettOColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLibLettOColumn.ColumnName);
                    this[this.dt760_315.ErogLibLettOColumn] = objValue;
                }
            }

            public decimal ErogLibLettO_ter
            {
                get { return this.GetFieldDec(this[this.dt760_315.ErogLibLettO_terColumn], this.dt760_315.ErogLibLettO_terColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.ErogLibLettO_terColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ErogLibLettO_terColumn.ColumnName);
                    this[this.dt760_315.ErogLibLettO_terColumn] = objValue;
                }
            }

            public string ForzaQuadro
            {
                get { return this.GetFieldString(this[this.dt760_315.ForzaQuadroColumn], this.dt760_315.ForzaQuadroColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_315.ForzaQuadroColumn];
                    this.SetField(ref objValue, value, this.dt760_315.ForzaQuadroColumn.ColumnName);
                    this[this.dt760_315.ForzaQuadroColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_315.Sys_NumArcColumn], this.dt760_315.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_315.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_315.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_315.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumDic reads through GetFieldInt to match its Int32 column; a value SetField
            /// leaves that the column cannot store makes the write-back throw.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_315.Sys_NumDicColumn], this.dt760_315.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_315.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_315.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_315.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// Writing TotaleErog leaves the ErogLib columns alone, and writing them does not
            /// change it; a caller that wants it to be their total must compute and assign it.
            /// </summary>
            public decimal TotaleErog
            {
                get { return this.GetFieldDec(this[this.dt760_315.TotaleErogColumn], this.dt760_315.TotaleErogColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_315.TotaleErogColumn];
                    this.SetField(ref objValue, value, this.dt760_315.TotaleErogColumn.ColumnName);
                    this[this.dt760_315.TotaleErogColumn] = objValue;
                }
            }
        }
    }
}
