// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_168 : DataSetBase
    {
        /// <summary>
        /// This is the typed handle to the 760_168 table; InitVars keeps it in step with Tables
        /// after Clone.
        /// </summary>
        private _760_168DataTable dt760_168;

        public ds760_168() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_168";
            this.dt760_168 = new _760_168DataTable();
            // The table name "760_168", set in the table constructor, is the key InitVars uses, so
            // both strings must change together.
            base.Tables.Add(this.dt760_168);
        }

        internal void InitVars()
        {
            // The explicit cast throws if a table named 760_168 exists but is not a
            // _760_168DataTable. When no such table exists the lookup gives null, which the check
            // below skips.
            this.dt760_168 = (_760_168DataTable)base.Tables["760_168"];
            if (this.dt760_168 != null) this.dt760_168.InitVars();
        }

        public override DataSet Clone()
        {
            // DataSet.Clone creates an instance of the runtime type, so the cast holds; InitVars
            // then binds the copy's fields.
            ds760_168 cln = (ds760_168)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_168DataTable _760_168
        {
            get { return this.dt760_168; }
        }

        public partial class _760_168DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// There are ten column fields. The row properties go through these objects, so each
            /// must be non-null before its property is used.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcForzaDati;
            private DataColumn dcGN21IAccDov;
            private DataColumn dcGN21IAccVer;
            private DataColumn dcGN21IIAccDov;
            private DataColumn dcGN21IIAccVer;
            private DataColumn dcGN8;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            internal _760_168DataTable() : base("760_168")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // The order gives ordinals 0 to 9: ChiaveCustom, ChiavePadre, ForzaDati, the four
                // GN21 columns, GN8, Sys_NumArc, then Sys_NumDic. A null expression makes each a
                // stored column, and MappingType.Element writes it as an XML element.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                // The four GN21 columns hold Decimal to match their decimal row properties, while
                // GN8 is Int64 for its long property. Keeping these types in step means the
                // setters' values need no conversion at the row indexer.
                this.dcGN21IAccDov = new DataColumn("GN21IAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcGN21IAccDov);
                this.dcGN21IAccVer = new DataColumn("GN21IAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcGN21IAccVer);
                this.dcGN21IIAccDov = new DataColumn("GN21IIAccDov", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcGN21IIAccDov);
                this.dcGN21IIAccVer = new DataColumn("GN21IIAccVer", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcGN21IIAccVer);
                this.dcGN8 = new DataColumn("GN8", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcGN8);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Binds each field to the column of the same name in this table's Columns. A
            /// misspelled name leaves the field null, and the matching property would then throw
            /// from the row indexer.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcGN21IAccDov = base.Columns["GN21IAccDov"];
                this.dcGN21IAccVer = base.Columns["GN21IAccVer"];
                this.dcGN21IIAccDov = base.Columns["GN21IIAccDov"];
                this.dcGN21IIAccVer = base.Columns["GN21IIAccVer"];
                this.dcGN8 = base.Columns["GN8"];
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

            public DataColumn GN21IAccDovColumn
            {
                get { return this.dcGN21IAccDov; }
            }

            public DataColumn GN21IAccVerColumn
            {
                get { return this.dcGN21IAccVer; }
            }

            public DataColumn GN21IIAccDovColumn
            {
                get { return this.dcGN21IIAccDov; }
            }

            public DataColumn GN21IIAccVerColumn
            {
                get { return this.dcGN21IIAccVer; }
            }

            public DataColumn GN8Column
            {
                get { return this.dcGN8; }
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
            /// Counts Rows as stored, including rows marked Deleted that have not yet been
            /// accepted.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// An index outside 0 to Count-1 throws from Rows; the cast relies on
            /// NewRowFromBuilder.
            /// </summary>
            public _760_168Row this[int index]
            {
                get { return (_760_168Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies the schema only, with no rows, and InitVars binds the copy's column fields to
            /// its own columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_168DataTable cln = (_760_168DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The returned row is detached and is not counted or enumerated until it is added.
            /// </summary>
            public _760_168Row New_760_168Row()
            {
                return (_760_168Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws when the row already belongs to a table, and it applies any
            /// constraints the table has.
            /// </summary>
            public void Add_760_168Row(_760_168Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Enumerates the same rows that Count counts, each yielded as object.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Through this override, every row created by or loaded into the table becomes a
            /// _760_168Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_168Row(builder);
            }

            /// <summary>
            /// Agrees with NewRowFromBuilder, so the DataTable knows its row class.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_168Row);
            }
        }

        public partial class _760_168Row : DataRowBase
        {
            private _760_168DataTable dt760_168;

            internal _760_168Row(DataRowBuilder rb) : base(rb)
            {
                // The base constructor has already attached the row, so Table gives the table that
                // created it.
                this.dt760_168 = (_760_168DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // The raw value and the column name are handed to GetFieldString, which forms the
                // returned string.
                get { return this.GetFieldString(this[this.dt760_168.ChiaveCustomColumn], this.dt760_168.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Reads the current value, lets SetField produce the value to store through
                    // the ref argument, and writes it back through the indexer. The indexer raises
                    // change events and rejects values the column type cannot take.
                    object objValue = this[this.dt760_168.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_168.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_168.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_168.ChiavePadreColumn], this.dt760_168.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_168.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_168.ChiavePadreColumn.ColumnName);
                    this[this.dt760_168.ChiavePadreColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_168.ForzaDatiColumn], this.dt760_168.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_168.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_168.ForzaDatiColumn.ColumnName);
                    this[this.dt760_168.ForzaDatiColumn] = objValue;
                }
            }

            public decimal GN21IAccDov
            {
                // The GN21 getters call GetFieldDec with a false third argument, as the long
                // getter does with GetFieldlong.
                get { return this.GetFieldDec(this[this.dt760_168.GN21IAccDovColumn], this.dt760_168.GN21IAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_168.GN21IAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_168.GN21IAccDovColumn.ColumnName);
                    this[this.dt760_168.GN21IAccDovColumn] = objValue;
                }
            }

            public decimal GN21IAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_168.GN21IAccVerColumn], this.dt760_168.GN21IAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_168.GN21IAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_168.GN21IAccVerColumn.ColumnName);
                    this[this.dt760_168.GN21IAccVerColumn] = objValue;
                }
            }

            public decimal GN21IIAccDov
            {
                get { return this.GetFieldDec(this[this.dt760_168.GN21IIAccDovColumn], this.dt760_168.GN21IIAccDovColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_168.GN21IIAccDovColumn];
                    this.SetField(ref objValue, value, this.dt760_168.GN21IIAccDovColumn.ColumnName);
                    this[this.dt760_168.GN21IIAccDovColumn] = objValue;
                }
            }

            public decimal GN21IIAccVer
            {
                get { return this.GetFieldDec(this[this.dt760_168.GN21IIAccVerColumn], this.dt760_168.GN21IIAccVerColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_168.GN21IIAccVerColumn];
                    this.SetField(ref objValue, value, this.dt760_168.GN21IIAccVerColumn.ColumnName);
                    this[this.dt760_168.GN21IIAccVerColumn] = objValue;
                }
            }

            public long GN8
            {
                // GN8 is read with GetFieldlong from an Int64 column, so the long setter stores
                // its value without narrowing.
                get { return this.GetFieldlong(this[this.dt760_168.GN8Column], this.dt760_168.GN8Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_168.GN8Column];
                    this.SetField(ref objValue, value, this.dt760_168.GN8Column.ColumnName);
                    this[this.dt760_168.GN8Column] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_168.Sys_NumArcColumn], this.dt760_168.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_168.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_168.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_168.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // Sys_NumDic uses GetFieldInt, the only numeric getter in this row class that
                // takes no third argument.
                get { return this.GetFieldInt(this[this.dt760_168.Sys_NumDicColumn], this.dt760_168.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_168.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_168.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_168.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
