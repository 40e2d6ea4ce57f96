// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_140 : DataSetBase
    {
        private _760_140DataTable dt760_140;

        /// <summary>
        /// Building the table in the constructor means every new ds760_140 starts with one empty
        /// table named "760_140" and no rows.
        /// </summary>
        public ds760_140() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_140";
            this.dt760_140 = new _760_140DataTable();
            // Adding through base.Tables puts the table in the data set's collection. InitVars
            // later finds it there by the name "760_140" given in the table constructor, so those
            // two strings must stay equal.
            base.Tables.Add(this.dt760_140);
        }

        /// <summary>
        /// Re-points the cached table and its column fields at the objects this instance actually
        /// holds. Clone calls it because the base clone fills the copy's Tables, not the assignment
        /// in InitClass.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_140 = (_760_140DataTable)base.Tables["760_140"];
            // Tables[name] returns null when no table has that name, so this check skips the
            // column refresh instead of throwing. In that case the _760_140 property also returns
            // null.
            if (this.dt760_140 != null) this.dt760_140.InitVars();
        }

        public override DataSet Clone()
        {
            // The cast holds because DataSet.Clone creates an instance of the runtime type, here
            // ds760_140.
            ds760_140 cln = (ds760_140)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Returns the cached field rather than looking the table up, so it is right only while
        /// InitVars has run after any clone.
        /// </summary>
        public _760_140DataTable _760_140
        {
            get { return this.dt760_140; }
        }

        public partial class _760_140DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// There is one field per column, set in InitClass and refreshed by name in InitVars.
            /// The row properties reach their values through these objects, not through ordinals.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcForzaDati;
            private DataColumn dcPN12;
            private DataColumn dcPN9_E_AltriImp;
            private DataColumn dcPN9_S_ImpVers;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The string passed to the base becomes the table name that the outer InitVars looks
            /// up.
            /// </summary>
            internal _760_140DataTable() : base("760_140")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // Columns are added in this order, which fixes their ordinals: ChiaveCustom is 0
                // and Sys_NumDic is 7. A null expression makes each a stored column, not a
                // computed one, and MappingType.Element writes it as a child element in XML.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                // PN12 and the two PN9 columns hold Int64, matching the long row properties.
                // Sys_NumDic below is Int32, matching its int property.
                this.dcPN12 = new DataColumn("PN12", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPN12);
                this.dcPN9_E_AltriImp = new DataColumn("PN9_E_AltriImp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPN9_E_AltriImp);
                this.dcPN9_S_ImpVers = new DataColumn("PN9_S_ImpVers", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPN9_S_ImpVers);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Re-reads each column field by name from this table's own Columns. Columns[name]
            /// returns null for an unknown name, and the matching row property would then throw at
            /// the row indexer, so these names must match InitClass.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcPN12 = base.Columns["PN12"];
                this.dcPN9_E_AltriImp = base.Columns["PN9_E_AltriImp"];
                this.dcPN9_S_ImpVers = base.Columns["PN9_S_ImpVers"];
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

            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

            public DataColumn PN12Column
            {
                get { return this.dcPN12; }
            }

            public DataColumn PN9_E_AltriImpColumn
            {
                get { return this.dcPN9_E_AltriImp; }
            }

            public DataColumn PN9_S_ImpVersColumn
            {
                get { return this.dcPN9_S_ImpVers; }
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
            /// Counts every entry in Rows, including rows marked Deleted that have not yet been
            /// accepted.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Rows[index] throws for an index outside 0 to Count-1. The cast holds because
            /// NewRowFromBuilder makes every row of this table a _760_140Row.
            /// </summary>
            public _760_140Row this[int index]
            {
                get { return (_760_140Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies the schema but no rows. InitVars then binds the column fields to the copy's
            /// own columns, which the base clone created rather than InitClass.
            /// </summary>
            public override DataTable Clone()
            {
                _760_140DataTable cln = (_760_140DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row has the columns but is detached: it is not in Rows, so Count and
            /// enumeration ignore it until Add_760_140Row is called.
            /// </summary>
            public _760_140Row New_760_140Row()
            {
                return (_760_140Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws if the row already belongs to a table, including this one, so each
            /// row can be added only once.
            /// </summary>
            public void Add_760_140Row(_760_140Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Yields the rows typed as object; a foreach with a _760_140Row loop variable casts
            /// each one.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// This override makes NewRow, and rows loaded into the table, instances of
            /// _760_140Row. Without it the casts in the indexer and in New_760_140Row would fail.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_140Row(builder);
            }

            /// <summary>
            /// Tells the DataTable which row class it builds; it must agree with NewRowFromBuilder.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_140Row);
            }
        }

        public partial class _760_140Row : DataRowBase
        {
            /// <summary>
            /// The owning table is cached at construction so each property reaches its column
            /// object without casting Table every time.
            /// </summary>
            private _760_140DataTable dt760_140;

            internal _760_140Row(DataRowBuilder rb) : base(rb)
            {
                // The builder has already attached the row to its table when base(rb) returns, so
                // this cast yields the table that created the row.
                this.dt760_140 = (_760_140DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // Reads the raw value through the cached column object and hands it, with the
                // column name, to GetFieldString, which forms the returned string.
                get { return this.GetFieldString(this[this.dt760_140.ChiaveCustomColumn], this.dt760_140.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Every property setter follows this pattern. The current value is read, and
                    // SetField receives it by ref together with the new value and the column name.
                    // Whatever SetField leaves in objValue is written back through the row
                    // indexer, which raises column-change events and rejects values the column
                    // type cannot hold.
                    object objValue = this[this.dt760_140.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_140.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_140.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_140.ChiavePadreColumn], this.dt760_140.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_140.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_140.ChiavePadreColumn.ColumnName);
                    this[this.dt760_140.ChiavePadreColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_140.ForzaDatiColumn], this.dt760_140.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_140.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_140.ForzaDatiColumn.ColumnName);
                    this[this.dt760_140.ForzaDatiColumn] = objValue;
                }
            }

            public long PN12
            {
                // The long getters call GetFieldlong with the column name and a false third
                // argument, unlike the string getters. The column is Int64, so a value from the
                // long setter fits without narrowing.
                get { return this.GetFieldlong(this[this.dt760_140.PN12Column], this.dt760_140.PN12Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_140.PN12Column];
                    this.SetField(ref objValue, value, this.dt760_140.PN12Column.ColumnName);
                    this[this.dt760_140.PN12Column] = objValue;
                }
            }

            public long PN9_E_AltriImp
            {
                get { return this.GetFieldlong(this[this.dt760_140.PN9_E_AltriImpColumn], this.dt760_140.PN9_E_AltriImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_140.PN9_E_AltriImpColumn];
                    this.SetField(ref objValue, value, this.dt760_140.PN9_E_AltriImpColumn.ColumnName);
                    this[this.dt760_140.PN9_E_AltriImpColumn] = objValue;
                }
            }

            public long PN9_S_ImpVers
            {
                get { return this.GetFieldlong(this[this.dt760_140.PN9_S_ImpVersColumn], this.dt760_140.PN9_S_ImpVersColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_140.PN9_S_ImpVersColumn];
                    this.SetField(ref objValue, value, this.dt760_140.PN9_S_ImpVersColumn.ColumnName);
                    this[this.dt760_140.PN9_S_ImpVersColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_140.Sys_NumArcColumn], this.dt760_140.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_140.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_140.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_140.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // Sys_NumDic is read with GetFieldInt, which takes no third argument, from an
                // Int32 column that matches the int setter.
                get { return this.GetFieldInt(this[this.dt760_140.Sys_NumDicColumn], this.dt760_140.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_140.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_140.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_140.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
