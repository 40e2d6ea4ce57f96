// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_361 : DataSetBase
    {
        /// <summary>
        /// The single typed table, returned as is by the _760_361 property. It is rebound by
        /// InitVars and null if Tables has no "760_361".
        /// </summary>
        private _760_361DataTable dt760_361;

        /// <summary>
        /// InitClass runs here, so a new ds760_361 holds an empty "760_361" table with twelve
        /// columns before any row is added.
        /// </summary>
        public ds760_361() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // The data set is named "ds760_361"; InitVars finds its table under "760_361", so the
            // two names must not be confused.
            this.DataSetName = "ds760_361";
            this.dt760_361 = new _760_361DataTable();
            // Creating the table and adding it to Tables here is what makes the field and the
            // collection entry the same object.
            base.Tables.Add(this.dt760_361);
        }

        /// <summary>
        /// Rebinds the table field from Tables by name, then lets the table rebind its twelve
        /// column fields. Clone needs this because the copy's table is a new object.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_361 = (_760_361DataTable)base.Tables["760_361"];
            // With no table named "760_361", the field becomes null and the nested rebind is
            // skipped rather than failing.
            if (this.dt760_361 != null) this.dt760_361.InitVars();
        }

        /// <summary>
        /// DataSet.Clone copies tables and columns without rows. The cast relies on the copy having
        /// this class's runtime type.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_361 cln = (ds760_361)base.Clone();
            // After this call, _760_361 on the copy returns the copy's own table, and that table's
            // column accessors return its own columns.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// A leading underscore is needed because a C# identifier cannot start with a digit.
        /// </summary>
        public _760_361DataTable _760_361
        {
            get { return this.dt760_361; }
        }

        public partial class _760_361DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Twelve cached columns, one per table column. Each row property indexes its cell
            /// through one of them, and InitVars refreshes them all by name.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcAltriRicavi;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcProventiFin;
            private DataColumn dcRicVendPrest;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcVarLavOrd;
            private DataColumn dcVarRimLav;
            private DataColumn dcVarRimMatPrime;
            private DataColumn dcVarRimMerci;

            /// <summary>
            /// "760_361" is both this table's name and the key the data set's InitVars searches
            /// for.
            /// </summary>
            internal _760_361DataTable() : base("760_361")
            {
                this.InitClass();
                // The same database name and OrdineAggiornamento of 0 as the 760_326 and 760_327
                // tables.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// The order of Add calls fixes the ordinals: ChiaveCustom 0, AltriRicavi 1,
            /// ChiavePadreCustom 2, ChiavePadreDic 3, ProventiFin 4, RicVendPrest 5, Sys_NumArc 6,
            /// Sys_NumDic 7, then the four Var columns at 8 to 11. Positional code depends on this
            /// order; name lookups do not.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                // AltriRicavi is one of seven Int64 columns here, each matched by a long row
                // property. The other five columns are four Strings and one Int32.
                this.dcAltriRicavi = new DataColumn("AltriRicavi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriRicavi);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                // ProventiFin and RicVendPrest sit between the key columns, not after them,
                // because of where they are added.
                this.dcProventiFin = new DataColumn("ProventiFin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcProventiFin);
                this.dcRicVendPrest = new DataColumn("RicVendPrest", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicVendPrest);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // The four Var columns are Int64 like the other amount columns and take the last
                // four ordinals, 8 to 11.
                this.dcVarLavOrd = new DataColumn("VarLavOrd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarLavOrd);
                this.dcVarRimLav = new DataColumn("VarRimLav", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarRimLav);
                this.dcVarRimMatPrime = new DataColumn("VarRimMatPrime", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarRimMatPrime);
                this.dcVarRimMerci = new DataColumn("VarRimMerci", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarRimMerci);
            }

            /// <summary>
            /// Each lookup is by name, so a renamed or missing column leaves its field null. The
            /// first row property to use that field then throws.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcAltriRicavi = base.Columns["AltriRicavi"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcProventiFin = base.Columns["ProventiFin"];
                this.dcRicVendPrest = base.Columns["RicVendPrest"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcVarLavOrd = base.Columns["VarLavOrd"];
                this.dcVarRimLav = base.Columns["VarRimLav"];
                this.dcVarRimMatPrime = base.Columns["VarRimMatPrime"];
                this.dcVarRimMerci = base.Columns["VarRimMerci"];
            }

            /// <summary>
            /// These accessors only return the cached fields. Their values change only through
            /// InitClass or InitVars.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn AltriRicaviColumn
            {
                get { return this.dcAltriRicavi; }
            }

            public DataColumn ChiavePadreCustomColumn
            {
                get { return this.dcChiavePadreCustom; }
            }

            public DataColumn ChiavePadreDicColumn
            {
                get { return this.dcChiavePadreDic; }
            }

            public DataColumn ProventiFinColumn
            {
                get { return this.dcProventiFin; }
            }

            public DataColumn RicVendPrestColumn
            {
                get { return this.dcRicVendPrest; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn VarLavOrdColumn
            {
                get { return this.dcVarLavOrd; }
            }

            public DataColumn VarRimLavColumn
            {
                get { return this.dcVarRimLav; }
            }

            public DataColumn VarRimMatPrimeColumn
            {
                get { return this.dcVarRimMatPrime; }
            }

            public DataColumn VarRimMerciColumn
            {
                get { return this.dcVarRimMerci; }
            }

            /// <summary>
            /// Counts all entries of Rows. Deleted rows stay counted until AcceptChanges, and
            /// detached rows from New_760_361Row are not counted until added.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Accepts indexes 0 to Count - 1 and throws outside them. The cast holds because
            /// NewRowFromBuilder creates every row of this table.
            /// </summary>
            public _760_361Row this[int index]
            {
                get { return (_760_361Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies structure without data. The cast relies on the copy being of this table
            /// class.
            /// </summary>
            public override DataTable Clone()
            {
                _760_361DataTable cln = (_760_361DataTable)base.Clone();
                // Points the copy's twelve column fields at the copy's own columns.
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The row returned has this table's columns but is detached: it appears in Rows, Count
            /// and the indexer only after Add_760_361Row.
            /// </summary>
            public _760_361Row New_760_361Row()
            {
                return (_760_361Row)this.NewRow();
            }

            /// <summary>
            /// Adding a row that already belongs to a table throws, so each new row can be added
            /// once.
            /// </summary>
            public void Add_760_361Row(_760_361Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Enumerates Rows, deleted rows included, yielding each row as object. A foreach
            /// variable typed _760_361Row casts each one.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// NewRow calls this, which guarantees every row created by this table is a
            /// _760_361Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_361Row(builder);
            }

            /// <summary>
            /// Gives DataTable the typed row class this table builds.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_361Row);
            }
        }

        public partial class _760_361Row : DataRowBase
        {
            /// <summary>
            /// The owning table, cached so every property can reach its column without casting
            /// Table each time.
            /// </summary>
            private _760_361DataTable dt760_361;

            /// <summary>
            /// The cast is valid because only NewRowFromBuilder of this table constructs the row.
            /// </summary>
            internal _760_361Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_361 = (_760_361DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // Passes the raw cell value and the column name to GetFieldString and returns its
                // result.
                get { return this.GetFieldString(this[this.dt760_361.ChiaveCustomColumn], this.dt760_361.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The setter takes the current cell into a local first, so SetField sees both
                    // the old value and the new one.
                    object objValue = this[this.dt760_361.ChiaveCustomColumn];
                    // SetField receives the local by reference and the new value; what it leaves
                    // in the local is what gets stored.
                    this.SetField(ref objValue, value, this.dt760_361.ChiaveCustomColumn.ColumnName);
                    // The write-back through the row indexer is the step that changes the cell and
                    // marks an Unchanged row as Modified.
                    this[this.dt760_361.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// AltriRicavi is a long backed by an Int64 column and uses the same read-copy-write
            /// setter.
            /// </summary>
            public long AltriRicavi
            {
                // Like every long getter here, it passes false as the third argument to
                // GetFieldlong.
                get { return this.GetFieldlong(this[this.dt760_361.AltriRicaviColumn], this.dt760_361.AltriRicaviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_361.AltriRicaviColumn];
                    this.SetField(ref objValue, value, this.dt760_361.AltriRicaviColumn.ColumnName);
                    this[this.dt760_361.AltriRicaviColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_361.ChiavePadreCustomColumn], this.dt760_361.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_361.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_361.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_361.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_361.ChiavePadreDicColumn], this.dt760_361.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_361.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_361.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_361.ChiavePadreDicColumn] = objValue;
                }
            }

            /// <summary>
            /// ProventiFin, RicVendPrest and the Var properties below repeat the AltriRicavi
            /// pattern, each on its own Int64 column.
            /// </summary>
            public long ProventiFin
            {
                get { return this.GetFieldlong(this[this.dt760_361.ProventiFinColumn], this.dt760_361.ProventiFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_361.ProventiFinColumn];
                    this.SetField(ref objValue, value, this.dt760_361.ProventiFinColumn.ColumnName);
                    this[this.dt760_361.ProventiFinColumn] = objValue;
                }
            }

            public long RicVendPrest
            {
                get { return this.GetFieldlong(this[this.dt760_361.RicVendPrestColumn], this.dt760_361.RicVendPrestColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_361.RicVendPrestColumn];
                    this.SetField(ref objValue, value, this.dt760_361.RicVendPrestColumn.ColumnName);
                    this[this.dt760_361.RicVendPrestColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_361.Sys_NumArcColumn], this.dt760_361.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_361.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_361.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_361.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_361.Sys_NumDicColumn], this.dt760_361.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_361.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_361.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_361.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// The four Var properties map one-to-one to the Int64 columns at ordinals 8 to 11.
            /// </summary>
            public long VarLavOrd
            {
                get { return this.GetFieldlong(this[this.dt760_361.VarLavOrdColumn], this.dt760_361.VarLavOrdColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_361.VarLavOrdColumn];
                    this.SetField(ref objValue, value, this.dt760_361.VarLavOrdColumn.ColumnName);
                    this[this.dt760_361.VarLavOrdColumn] = objValue;
                }
            }

            public long VarRimLav
            {
                get { return this.GetFieldlong(this[this.dt760_361.VarRimLavColumn], this.dt760_361.VarRimLavColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_361.VarRimLavColumn];
                    this.SetField(ref objValue, value, this.dt760_361.VarRimLavColumn.ColumnName);
                    this[this.dt760_361.VarRimLavColumn] = objValue;
                }
            }

            public long VarRimMatPrime
            {
                get { return this.GetFieldlong(this[this.dt760_361.VarRimMatPrimeColumn], this.dt760_361.VarRimMatPrimeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_361.VarRimMatPrimeColumn];
                    this.SetField(ref objValue, value, this.dt760_361.VarRimMatPrimeColumn.ColumnName);
                    this[this.dt760_361.VarRimMatPrimeColumn] = objValue;
                }
            }

            /// <summary>
            /// VarRimMerci reads and writes the last column, ordinal 11, with the same copy,
            /// SetField and write-back steps.
            /// </summary>
            public long VarRimMerci
            {
                get { return this.GetFieldlong(this[this.dt760_361.VarRimMerciColumn], this.dt760_361.VarRimMerciColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_361.VarRimMerciColumn];
                    this.SetField(ref objValue, value, this.dt760_361.VarRimMerciColumn.ColumnName);
                    this[this.dt760_361.VarRimMerciColumn] = objValue;
                }
            }
        }
    }
}
