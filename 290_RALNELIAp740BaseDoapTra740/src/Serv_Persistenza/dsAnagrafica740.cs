// The 740 returns (740_001) and their compiled-sections rows (740_088), as the 740 transfer
// finds a return by tax code and stamps it: no file held Bridator.p740.Base.Serv_Persistenza.
// It follows dsAnagrafica750 (same keys and relation) with the columns the transfer reads and
// writes.
namespace Bridator.p740.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class dsAnagrafica740 : DataSetBase
    {
        /// <summary>
        /// Typed handles on the two tables. InitClass creates them, and InitVars re-reads them by
        /// name from Tables. That way the _740_001 and _740_088 properties refer to the tables this
        /// instance really holds, including after Clone.
        /// </summary>
        private _740_001DataTable dt740_001;
        private _740_088DataTable dt740_088;

        /// <summary>
        /// Builds the full schema at once: both tables, their keys and the relation, so a new
        /// instance can take rows straight away.
        /// </summary>
        public dsAnagrafica740() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// The tables must be in Tables before the relation is added, because a DataRelation can
        /// only join columns of tables in the same DataSet.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "dsAnagrafica740";
            this.dt740_001 = new _740_001DataTable();
            base.Tables.Add(this.dt740_001);
            this.dt740_088 = new _740_088DataTable();
            base.Tables.Add(this.dt740_088);
            // Joins each return (KeyDic, Sys_NumArc) to its section rows (ChiavePadre,
            // Sys_NumArc), pairing columns by position. For example, a 740_001 row with KeyDic
            // "0001" and Sys_NumArc "001" owns the 740_088 rows with ChiavePadre "0001" and
            // Sys_NumArc "001". This constructor also creates the constraints. While
            // EnforceConstraints is on, a section row needs a matching return, and deleting or
            // rekeying a return cascades to its rows by the default rules. The paired columns
            // share type and width (4 and 3 characters).
            this.Relations.Add(new DataRelation("740_001740_088", new DataColumn[] { this.dt740_001.KeyDicColumn, this.dt740_001.Sys_NumArcColumn }, new DataColumn[] { this.dt740_088.ChiavePadreColumn, this.dt740_088.Sys_NumArcColumn }));
        }

        /// <summary>
        /// Re-points all four fields by table and column name. A table that is missing leaves its
        /// field null and its column fields are not refreshed. The names must match those given in
        /// the table constructors and InitClass methods.
        /// </summary>
        internal void InitVars()
        {
            this.dt740_001 = (_740_001DataTable)base.Tables["740_001"];
            if (this.dt740_001 != null) this.dt740_001.InitVars();
            this.dt740_088 = (_740_088DataTable)base.Tables["740_088"];
            if (this.dt740_088 != null) this.dt740_088.InitVars();
        }

        /// <summary>
        /// base.Clone copies the schema into a new dataset, without rows. InitVars then looks the
        /// fields up again so they refer to the copy's own tables and columns, not those captured
        /// when the new instance was constructed.
        /// </summary>
        public override DataSet Clone()
        {
            dsAnagrafica740 cln = (dsAnagrafica740)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _740_001DataTable _740_001
        {
            get { return this.dt740_001; }
        }

        public _740_088DataTable _740_088
        {
            get { return this.dt740_088; }
        }

        public partial class _740_001DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Set by InitClass and refreshed by InitVars. The column properties and the row
            /// accessors go through these fields, not through lookups by name.
            /// </summary>
            private DataColumn dcKeyDic;
            private DataColumn dcKeyCodFis;
            private DataColumn dcTipoDich;
            private DataColumn dcSys_NumArc;

            /// <summary>
            /// The name passed to the base is the key used by base.Tables["740_001"] in InitVars,
            /// so the two must stay equal.
            /// </summary>
            internal _740_001DataTable() : base("740_001")
            {
                this.InitClass();
                // Set after the columns exist. Both tables here get the same NomeDatabase and an
                // OrdineAggiornamento of 0. How they are used is up to DataTableBase.
                this.NomeDatabase = "BNSTUDIO-2025";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                this.dcKeyDic = new DataColumn("KeyDic", typeof(String), null, MappingType.Element);
                // MaxLength is checked on assignment: a KeyDic longer than 4 characters throws
                // when written to the row.
                this.dcKeyDic.MaxLength = 4;
                // The "PK" extended property marks the key columns, KeyDic and Sys_NumArc. They
                // are exactly the columns of Uqc740_001 below.
                this.dcKeyDic.ExtendedProperties.Add("PK", true);
                base.Columns.Add(this.dcKeyDic);
                this.dcKeyCodFis = new DataColumn("KeyCodFis", typeof(String), null, MappingType.Element);
                // Up to 17 characters; it is the only column here that is neither a key nor
                // numeric.
                this.dcKeyCodFis.MaxLength = 17;
                base.Columns.Add(this.dcKeyCodFis);
                // Int16, so values outside -32768..32767 cannot be stored, and no MaxLength
                // applies.
                this.dcTipoDich = new DataColumn("TipoDich", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoDich);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                this.dcSys_NumArc.MaxLength = 3;
                this.dcSys_NumArc.ExtendedProperties.Add("PK", true);
                base.Columns.Add(this.dcSys_NumArc);
                // With isPrimaryKey true this constraint becomes the table's PrimaryKey, which
                // makes both columns non-nullable. FindByKey depends on it: Rows.Find matches its
                // values against this column order. A second row with the same KeyDic and
                // Sys_NumArc throws when added.
                this.Constraints.Add(new UniqueConstraint("Uqc740_001", new DataColumn[] { this.dcKeyDic, this.dcSys_NumArc }, true));
            }

            /// <summary>
            /// Called after cloning: the cloned table holds new DataColumn objects, and without
            /// this the accessors would read columns of the source table.
            /// </summary>
            internal void InitVars()
            {
                this.dcKeyDic = base.Columns["KeyDic"];
                this.dcKeyCodFis = base.Columns["KeyCodFis"];
                this.dcTipoDich = base.Columns["TipoDich"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
            }

            public DataColumn KeyDicColumn
            {
                get { return this.dcKeyDic; }
            }

            public DataColumn KeyCodFisColumn
            {
                get { return this.dcKeyCodFis; }
            }

            public DataColumn TipoDichColumn
            {
                get { return this.dcTipoDich; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Counts every row in the collection, including rows marked deleted and not yet
            /// accepted.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The cast holds because NewRowFromBuilder makes every row of this table a
            /// _740_001Row.
            /// </summary>
            public _740_001Row this[int index]
            {
                get { return (_740_001Row)this.Rows[index]; }
            }

            /// <summary>
            /// Like the dataset's Clone: the schema is copied without rows, then the column fields
            /// are re-pointed at the copy.
            /// </summary>
            public override DataTable Clone()
            {
                _740_001DataTable cln = (_740_001DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The row is created detached, carrying the table's schema. It joins the table only
            /// through Add_740_001Row, and the key constraints are checked only then.
            /// </summary>
            public _740_001Row New_740_001Row()
            {
                return (_740_001Row)this.NewRow();
            }

            /// <summary>
            /// Adding checks the primary key and, inside the dataset, the relation. A duplicate
            /// KeyDic plus Sys_NumArc throws a ConstraintException.
            /// </summary>
            public void Add_740_001Row(_740_001Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Arguments follow the primary key order, KeyDic then Sys_NumArc. Find returns null
            /// when no row matches, so callers must test the result.
            /// </summary>
            public _740_001Row FindByKey(string KeyDic, string Sys_NumArc)
            {
                return (_740_001Row)this.Rows.Find(new object[] { KeyDic, Sys_NumArc });
            }

            /// <summary>
            /// Lets the table be used in foreach. The items come back as DataRow objects, each of
            /// them a _740_001Row.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// The hook through which NewRow and row loading build rows, so every row of this table
            /// is typed.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _740_001Row(builder);
            }

            /// <summary>
            /// Tells DataTable the row type, in step with NewRowFromBuilder.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_740_001Row);
            }
        }

        public partial class _740_001Row : DataRowBase
        {
            private _740_001DataTable dt740_001;

            internal _740_001Row(DataRowBuilder rb) : base(rb)
            {
                // Captured once, when the row is built for its table, so the properties below can
                // reach the columns without a cast.
                this.dt740_001 = (_740_001DataTable)this.Table;
            }

            public string KeyDic
            {
                // The getter passes the raw cell and the column name to
                // DataRowBase.GetFieldString, which alone decides the value returned for a null
                // cell. The setter fetches the current cell, lets SetField replace it by
                // reference, and writes back whatever SetField left, so MaxLength and the key
                // constraint apply at that last assignment.
                get { return this.GetFieldString(this[this.dt740_001.KeyDicColumn], this.dt740_001.KeyDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_001.KeyDicColumn];
                    this.SetField(ref objValue, value, this.dt740_001.KeyDicColumn.ColumnName);
                    this[this.dt740_001.KeyDicColumn] = objValue;
                }
            }

            public string KeyCodFis
            {
                get { return this.GetFieldString(this[this.dt740_001.KeyCodFisColumn], this.dt740_001.KeyCodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_001.KeyCodFisColumn];
                    this.SetField(ref objValue, value, this.dt740_001.KeyCodFisColumn.ColumnName);
                    this[this.dt740_001.KeyCodFisColumn] = objValue;
                }
            }

            public short TipoDich
            {
                // Read through GetFieldShort, to match the Int16 column. The setter follows the
                // same read, SetField, write-back sequence as the string properties.
                get { return this.GetFieldShort(this[this.dt740_001.TipoDichColumn], this.dt740_001.TipoDichColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_001.TipoDichColumn];
                    this.SetField(ref objValue, value, this.dt740_001.TipoDichColumn.ColumnName);
                    this[this.dt740_001.TipoDichColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                // Half of the primary key and part of the relation, so changing it on an attached
                // row is checked against both.
                get { return this.GetFieldString(this[this.dt740_001.Sys_NumArcColumn], this.dt740_001.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_001.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt740_001.Sys_NumArcColumn.ColumnName);
                    this[this.dt740_001.Sys_NumArcColumn] = objValue;
                }
            }
        }

        public partial class _740_088DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// The key columns, the one-character flag columns, ProvConv and the two Var_ columns
            /// are set by InitClass and refreshed by InitVars. They are kept in the order the
            /// columns are added.
            /// </summary>
            private DataColumn dcChiavePadre;
            private DataColumn dcChiaveCustom;
            private DataColumn dcPronSta;
            private DataColumn dcCompRedditi;
            private DataColumn dcRicalcola740;
            private DataColumn dcChkLst_ConvYes;
            private DataColumn dcProvConv;
            private DataColumn dcChkLst_TraContYes;
            private DataColumn dcChkLst_TraContNo;
            private DataColumn dcChkLst_TraContUnNec;
            private DataColumn dcVar_DataContab;
            private DataColumn dcVar_OraContab;
            private DataColumn dcSys_NumArc;

            /// <summary>
            /// The name passed to the base has to stay equal to the name looked up by
            /// base.Tables["740_088"] in InitVars.
            /// </summary>
            internal _740_088DataTable() : base("740_088")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2025";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                // Same type and width as the parent's KeyDic, which the relation pairs it with.
                this.dcChiavePadre.MaxLength = 4;
                this.dcChiavePadre.ExtendedProperties.Add("PK", true);
                base.Columns.Add(this.dcChiavePadre);
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                // Second part of the key. It lets one return hold several rows in this table, each
                // with its own ChiaveCustom.
                this.dcChiaveCustom.MaxLength = 3;
                this.dcChiaveCustom.ExtendedProperties.Add("PK", true);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcPronSta = new DataColumn("PronSta", typeof(String), null, MappingType.Element);
                // This column and the string columns up to ChkLst_TraContUnNec hold one character
                // each. A longer value throws when written.
                this.dcPronSta.MaxLength = 1;
                base.Columns.Add(this.dcPronSta);
                this.dcCompRedditi = new DataColumn("CompRedditi", typeof(String), null, MappingType.Element);
                this.dcCompRedditi.MaxLength = 1;
                base.Columns.Add(this.dcCompRedditi);
                this.dcRicalcola740 = new DataColumn("Ricalcola740", typeof(String), null, MappingType.Element);
                this.dcRicalcola740.MaxLength = 1;
                base.Columns.Add(this.dcRicalcola740);
                this.dcChkLst_ConvYes = new DataColumn("ChkLst_ConvYes", typeof(String), null, MappingType.Element);
                this.dcChkLst_ConvYes.MaxLength = 1;
                base.Columns.Add(this.dcChkLst_ConvYes);
                // The only numeric column in this table, an Int16 with no MaxLength.
                this.dcProvConv = new DataColumn("ProvConv", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvConv);
                this.dcChkLst_TraContYes = new DataColumn("ChkLst_TraContYes", typeof(String), null, MappingType.Element);
                this.dcChkLst_TraContYes.MaxLength = 1;
                base.Columns.Add(this.dcChkLst_TraContYes);
                this.dcChkLst_TraContNo = new DataColumn("ChkLst_TraContNo", typeof(String), null, MappingType.Element);
                this.dcChkLst_TraContNo.MaxLength = 1;
                base.Columns.Add(this.dcChkLst_TraContNo);
                this.dcChkLst_TraContUnNec = new DataColumn("ChkLst_TraContUnNec", typeof(String), null, MappingType.Element);
                this.dcChkLst_TraContUnNec.MaxLength = 1;
                base.Columns.Add(this.dcChkLst_TraContUnNec);
                this.dcVar_DataContab = new DataColumn("Var_DataContab", typeof(String), null, MappingType.Element);
                // Stored as text up to 8 characters, and Var_OraContab below up to 6. No date or
                // time type checks their content.
                this.dcVar_DataContab.MaxLength = 8;
                base.Columns.Add(this.dcVar_DataContab);
                this.dcVar_OraContab = new DataColumn("Var_OraContab", typeof(String), null, MappingType.Element);
                this.dcVar_OraContab.MaxLength = 6;
                base.Columns.Add(this.dcVar_OraContab);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                // Same width as the parent's Sys_NumArc; the relation pairs the two.
                this.dcSys_NumArc.MaxLength = 3;
                this.dcSys_NumArc.ExtendedProperties.Add("PK", true);
                base.Columns.Add(this.dcSys_NumArc);
                // Three-column primary key. Rows.Find in FindByKey expects ChiavePadre,
                // ChiaveCustom and Sys_NumArc in this order, and a duplicate of all three throws
                // when added.
                this.Constraints.Add(new UniqueConstraint("Uqc740_088", new DataColumn[] { this.dcChiavePadre, this.dcChiaveCustom, this.dcSys_NumArc }, true));
            }

            /// <summary>
            /// Refreshes all thirteen column fields by name. A renamed column would leave its field
            /// null after a clone.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcPronSta = base.Columns["PronSta"];
                this.dcCompRedditi = base.Columns["CompRedditi"];
                this.dcRicalcola740 = base.Columns["Ricalcola740"];
                this.dcChkLst_ConvYes = base.Columns["ChkLst_ConvYes"];
                this.dcProvConv = base.Columns["ProvConv"];
                this.dcChkLst_TraContYes = base.Columns["ChkLst_TraContYes"];
                this.dcChkLst_TraContNo = base.Columns["ChkLst_TraContNo"];
                this.dcChkLst_TraContUnNec = base.Columns["ChkLst_TraContUnNec"];
                this.dcVar_DataContab = base.Columns["Var_DataContab"];
                this.dcVar_OraContab = base.Columns["Var_OraContab"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn PronStaColumn
            {
                get { return this.dcPronSta; }
            }

            public DataColumn CompRedditiColumn
            {
                get { return this.dcCompRedditi; }
            }

            public DataColumn Ricalcola740Column
            {
                get { return this.dcRicalcola740; }
            }

            public DataColumn ChkLst_ConvYesColumn
            {
                get { return this.dcChkLst_ConvYes; }
            }

            public DataColumn ProvConvColumn
            {
                get { return this.dcProvConv; }
            }

            public DataColumn ChkLst_TraContYesColumn
            {
                get { return this.dcChkLst_TraContYes; }
            }

            public DataColumn ChkLst_TraContNoColumn
            {
                get { return this.dcChkLst_TraContNo; }
            }

            public DataColumn ChkLst_TraContUnNecColumn
            {
                get { return this.dcChkLst_TraContUnNec; }
            }

            public DataColumn Var_DataContabColumn
            {
                get { return this.dcVar_DataContab; }
            }

            public DataColumn Var_OraContabColumn
            {
                get { return this.dcVar_OraContab; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Counts every row in the collection, including rows marked deleted and not yet
            /// accepted.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The cast holds because NewRowFromBuilder makes every row here a _740_088Row.
            /// </summary>
            public _740_088Row this[int index]
            {
                get { return (_740_088Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies the schema without rows, then re-points the column fields at the copy.
            /// </summary>
            public override DataTable Clone()
            {
                _740_088DataTable cln = (_740_088DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Detached until Add_740_088Row. Inside the dataset, its ChiavePadre and Sys_NumArc
            /// must then match an existing 740_001 row.
            /// </summary>
            public _740_088Row New_740_088Row()
            {
                return (_740_088Row)this.NewRow();
            }

            /// <summary>
            /// Checks the three-column key and, inside the dataset, the parent relation. A missing
            /// parent or a duplicate key throws.
            /// </summary>
            public void Add_740_088Row(_740_088Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Returns null when no row has all three values. A partial key cannot be used here.
            /// </summary>
            public _740_088Row FindByKey(string ChiavePadre, string ChiaveCustom, string Sys_NumArc)
            {
                return (_740_088Row)this.Rows.Find(new object[] { ChiavePadre, ChiaveCustom, Sys_NumArc });
            }

            /// <summary>
            /// Lets the table be used in foreach; each item is a _740_088Row typed as DataRow.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Makes every row of this table a _740_088Row, whichever way it is created.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _740_088Row(builder);
            }

            /// <summary>
            /// Tells DataTable the row type, in step with NewRowFromBuilder.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_740_088Row);
            }
        }

        public partial class _740_088Row : DataRowBase
        {
            private _740_088DataTable dt740_088;

            internal _740_088Row(DataRowBuilder rb) : base(rb)
            {
                // Holds the owning table so the properties can reach its column objects.
                this.dt740_088 = (_740_088DataTable)this.Table;
            }

            public string ChiavePadre
            {
                // Part of the key and of the relation. Setting it on an attached row to a value
                // with no parent return throws while constraints are enforced.
                get { return this.GetFieldString(this[this.dt740_088.ChiavePadreColumn], this.dt740_088.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt740_088.ChiavePadreColumn.ColumnName);
                    this[this.dt740_088.ChiavePadreColumn] = objValue;
                }
            }

            public string ChiaveCustom
            {
                // Part of the key only; the relation ignores it.
                get { return this.GetFieldString(this[this.dt740_088.ChiaveCustomColumn], this.dt740_088.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt740_088.ChiaveCustomColumn.ColumnName);
                    this[this.dt740_088.ChiaveCustomColumn] = objValue;
                }
            }

            public string PronSta
            {
                // This and the other one-character flags go through GetFieldString and the same
                // read, SetField, write-back setter. Whatever SetField leaves is stored and
                // checked against MaxLength 1.
                get { return this.GetFieldString(this[this.dt740_088.PronStaColumn], this.dt740_088.PronStaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.PronStaColumn];
                    this.SetField(ref objValue, value, this.dt740_088.PronStaColumn.ColumnName);
                    this[this.dt740_088.PronStaColumn] = objValue;
                }
            }

            public string CompRedditi
            {
                get { return this.GetFieldString(this[this.dt740_088.CompRedditiColumn], this.dt740_088.CompRedditiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.CompRedditiColumn];
                    this.SetField(ref objValue, value, this.dt740_088.CompRedditiColumn.ColumnName);
                    this[this.dt740_088.CompRedditiColumn] = objValue;
                }
            }

            public string Ricalcola740
            {
                get { return this.GetFieldString(this[this.dt740_088.Ricalcola740Column], this.dt740_088.Ricalcola740Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.Ricalcola740Column];
                    this.SetField(ref objValue, value, this.dt740_088.Ricalcola740Column.ColumnName);
                    this[this.dt740_088.Ricalcola740Column] = objValue;
                }
            }

            public string ChkLst_ConvYes
            {
                get { return this.GetFieldString(this[this.dt740_088.ChkLst_ConvYesColumn], this.dt740_088.ChkLst_ConvYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.ChkLst_ConvYesColumn];
                    this.SetField(ref objValue, value, this.dt740_088.ChkLst_ConvYesColumn.ColumnName);
                    this[this.dt740_088.ChkLst_ConvYesColumn] = objValue;
                }
            }

            public short ProvConv
            {
                // Int16, so it goes through GetFieldShort and a short setter, unlike the string
                // flags around it.
                get { return this.GetFieldShort(this[this.dt740_088.ProvConvColumn], this.dt740_088.ProvConvColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.ProvConvColumn];
                    this.SetField(ref objValue, value, this.dt740_088.ProvConvColumn.ColumnName);
                    this[this.dt740_088.ProvConvColumn] = objValue;
                }
            }

            public string ChkLst_TraContYes
            {
                get { return this.GetFieldString(this[this.dt740_088.ChkLst_TraContYesColumn], this.dt740_088.ChkLst_TraContYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.ChkLst_TraContYesColumn];
                    this.SetField(ref objValue, value, this.dt740_088.ChkLst_TraContYesColumn.ColumnName);
                    this[this.dt740_088.ChkLst_TraContYesColumn] = objValue;
                }
            }

            public string ChkLst_TraContNo
            {
                get { return this.GetFieldString(this[this.dt740_088.ChkLst_TraContNoColumn], this.dt740_088.ChkLst_TraContNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.ChkLst_TraContNoColumn];
                    this.SetField(ref objValue, value, this.dt740_088.ChkLst_TraContNoColumn.ColumnName);
                    this[this.dt740_088.ChkLst_TraContNoColumn] = objValue;
                }
            }

            public string ChkLst_TraContUnNec
            {
                get { return this.GetFieldString(this[this.dt740_088.ChkLst_TraContUnNecColumn], this.dt740_088.ChkLst_TraContUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.ChkLst_TraContUnNecColumn];
                    this.SetField(ref objValue, value, this.dt740_088.ChkLst_TraContUnNecColumn.ColumnName);
                    this[this.dt740_088.ChkLst_TraContUnNecColumn] = objValue;
                }
            }

            public string Var_DataContab
            {
                // Kept as text. Any 8-character string is accepted, and no date parsing takes
                // place here.
                get { return this.GetFieldString(this[this.dt740_088.Var_DataContabColumn], this.dt740_088.Var_DataContabColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.Var_DataContabColumn];
                    this.SetField(ref objValue, value, this.dt740_088.Var_DataContabColumn.ColumnName);
                    this[this.dt740_088.Var_DataContabColumn] = objValue;
                }
            }

            public string Var_OraContab
            {
                get { return this.GetFieldString(this[this.dt740_088.Var_OraContabColumn], this.dt740_088.Var_OraContabColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.Var_OraContabColumn];
                    this.SetField(ref objValue, value, this.dt740_088.Var_OraContabColumn.ColumnName);
                    this[this.dt740_088.Var_OraContabColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                // Part of the key and of the relation, so a change must keep both the key unique
                // and a parent row matching.
                get { return this.GetFieldString(this[this.dt740_088.Sys_NumArcColumn], this.dt740_088.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt740_088.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt740_088.Sys_NumArcColumn.ColumnName);
                    this[this.dt740_088.Sys_NumArcColumn] = objValue;
                }
            }
        }
    }
}
