// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_128 : DataSetBase
    {
        /// <summary>
        /// Holds one typed table named 760_128 with eight columns: five text, one 64-bit, one
        /// 16-bit and one 32-bit integer, each behind a typed row property. Construction builds the
        /// table and caches it, the table builds and caches its columns, and each row caches its
        /// table. Clone at either level is followed by InitVars, which looks the table and the
        /// columns up again by name. Renaming a table or column therefore has to be done in both
        /// the InitClass and InitVars of the same class.
        /// </summary>
        private _760_128DataTable dt760_128;

        /// <summary>
        /// InitClass runs immediately, so the table exists, with no rows, as soon as the object is
        /// built.
        /// </summary>
        public ds760_128() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_128";
            // The table's constructor sets its name to 760_128, and that is the name InitVars
            // relies on when it rebinds after a clone.
            this.dt760_128 = new _760_128DataTable();
            base.Tables.Add(this.dt760_128);
        }

        internal void InitVars()
        {
            // Refreshes the cached table from the collection by name and, only if one is found,
            // has it refresh its column fields. With no match, the field becomes null and the
            // nested call is skipped.
            this.dt760_128 = (_760_128DataTable)base.Tables["760_128"];
            if (this.dt760_128 != null) this.dt760_128.InitVars();
        }

        public override DataSet Clone()
        {
            // The base copy has the same type and schema as this object but no rows. Its own field
            // has to be refreshed from its Tables collection before return, or the typed accessor
            // would not reflect the copy's table.
            ds760_128 cln = (ds760_128)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_128DataTable _760_128
        {
            // Returns the cached field; if InitVars found no table, this is null.
            get { return this.dt760_128; }
        }

        public partial class _760_128DataTable : DataTableBase, System.Collections.IEnumerable
        {
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcCodFis;
            private DataColumn dcErogazioni;
            private DataColumn dcProvenienza;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The base name given here is the lookup key in the data set's InitVars; the two must
            /// stay equal.
            /// </summary>
            internal _760_128DataTable() : base("760_128")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // Columns are added in this order, which sets their ordinals. None has a
                // DefaultValue, so a freshly created row holds DBNull everywhere until each
                // property is set.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                this.dcCodFis = new DataColumn("CodFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFis);
                // Erogazioni is Int64 and Provenienza below is Int16, matching the long and short
                // properties of the row class.
                this.dcErogazioni = new DataColumn("Erogazioni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogazioni);
                this.dcProvenienza = new DataColumn("Provenienza", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvenienza);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is Int32 here, as in the other tables of this namespace that carry
                // it.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Reassigns each field from the collection by name. A name missing here or spelled
            /// differently gives null, because the string indexer of DataColumnCollection returns
            /// null rather than throwing.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcCodFis = base.Columns["CodFis"];
                this.dcErogazioni = base.Columns["Erogazioni"];
                this.dcProvenienza = base.Columns["Provenienza"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
            }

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

            public DataColumn CodFisColumn
            {
                get { return this.dcCodFis; }
            }

            public DataColumn ErogazioniColumn
            {
                get { return this.dcErogazioni; }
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
            /// Includes rows in the Deleted state, since Rows keeps them until AcceptChanges or
            /// RejectChanges.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Every row here is built by NewRowFromBuilder as a _760_128Row, so the cast holds. An
            /// index outside 0 to Count-1 throws.
            /// </summary>
            public _760_128Row this[int index]
            {
                get { return (_760_128Row)this.Rows[index]; }
            }

            /// <summary>
            /// Cloning the table alone also needs the column fields refreshed, hence InitVars on
            /// the copy.
            /// </summary>
            public override DataTable Clone()
            {
                _760_128DataTable cln = (_760_128DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// NewRow routes through NewRowFromBuilder, so the result is already a _760_128Row; it
            /// stays detached and outside Count until it is added.
            /// </summary>
            public _760_128Row New_760_128Row()
            {
                return (_760_128Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add rejects a row that is already in this table or another one, so the same row
            /// cannot be added twice.
            /// </summary>
            public void Add_760_128Row(_760_128Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Hands out the enumerator of Rows, which yields untyped items that a foreach over
            /// _760_128Row casts.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Called by DataTable for every row it creates, which is why the indexer and
            /// New_760_128Row can cast safely.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_128Row(builder);
            }

            /// <summary>
            /// DataTable uses this type when it allocates row arrays, so it must match the class
            /// built in NewRowFromBuilder.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_128Row);
            }
        }

        public partial class _760_128Row : DataRowBase
        {
            private _760_128DataTable dt760_128;

            internal _760_128Row(DataRowBuilder rb) : base(rb)
            {
                // Keeps a typed reference to the owning table for the column lookups in every
                // property; the builder always comes from this table type.
                this.dt760_128 = (_760_128DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // Reads the raw cell, which may be DBNull on a new row, and returns whatever
                // GetFieldString makes of it given the column name.
                get { return this.GetFieldString(this[this.dt760_128.ChiaveCustomColumn], this.dt760_128.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The current cell goes to SetField by reference along with the new value and
                    // the column name, and the possibly changed objValue is what ends up stored;
                    // on a deleted row the first read throws.
                    object objValue = this[this.dt760_128.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_128.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_128.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_128.ChiavePadreCustomColumn], this.dt760_128.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_128.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_128.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_128.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_128.ChiavePadreDicColumn], this.dt760_128.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_128.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_128.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_128.ChiavePadreDicColumn] = objValue;
                }
            }

            public string CodFis
            {
                get { return this.GetFieldString(this[this.dt760_128.CodFisColumn], this.dt760_128.CodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_128.CodFisColumn];
                    this.SetField(ref objValue, value, this.dt760_128.CodFisColumn.ColumnName);
                    this[this.dt760_128.CodFisColumn] = objValue;
                }
            }

            public long Erogazioni
            {
                // GetFieldlong takes an extra false argument that the string, int and short
                // getters do not.
                get { return this.GetFieldlong(this[this.dt760_128.ErogazioniColumn], this.dt760_128.ErogazioniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_128.ErogazioniColumn];
                    this.SetField(ref objValue, value, this.dt760_128.ErogazioniColumn.ColumnName);
                    this[this.dt760_128.ErogazioniColumn] = objValue;
                }
            }

            public short Provenienza
            {
                // The Int16 column is read through GetFieldShort, so the property type and the
                // column type stay matched.
                get { return this.GetFieldShort(this[this.dt760_128.ProvenienzaColumn], this.dt760_128.ProvenienzaColumn.ColumnName); }
                set
                {
                    // A short value lands in the Int16 column directly, so no narrowing happens on
                    // assignment.
                    object objValue = this[this.dt760_128.ProvenienzaColumn];
                    this.SetField(ref objValue, value, this.dt760_128.ProvenienzaColumn.ColumnName);
                    this[this.dt760_128.ProvenienzaColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_128.Sys_NumArcColumn], this.dt760_128.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_128.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_128.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_128.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // Sys_NumDic is read through GetFieldInt, which matches the Int32 column type.
                get { return this.GetFieldInt(this[this.dt760_128.Sys_NumDicColumn], this.dt760_128.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_128.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_128.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_128.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
