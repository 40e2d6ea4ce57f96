// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_135 : DataSetBase
    {
        /// <summary>
        /// Holds one typed table named 760_135 with six columns: five text and one 32-bit integer,
        /// each reached through a typed row property. The data set builds and caches the table, the
        /// table builds and caches its columns, and each row caches its table to reach those
        /// columns. After a Clone at either level, InitVars looks everything up again by name. The
        /// table name passed to the base constructor and the column names in InitClass must
        /// therefore match the names used in InitVars.
        /// </summary>
        private _760_135DataTable dt760_135;

        /// <summary>
        /// Building the object runs InitClass, so the table is present, with no rows, from the
        /// start.
        /// </summary>
        public ds760_135() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_135";
            // Both the field and base.Tables refer to the same table after this, and its name is
            // the key InitVars uses later.
            this.dt760_135 = new _760_135DataTable();
            base.Tables.Add(this.dt760_135);
        }

        internal void InitVars()
        {
            // After a clone, the field is re-read from the collection. If no table is named
            // 760_135, the field is left null and the column refresh is skipped.
            this.dt760_135 = (_760_135DataTable)base.Tables["760_135"];
            if (this.dt760_135 != null) this.dt760_135.InitVars();
        }

        public override DataSet Clone()
        {
            // The copy comes from this object's type with the same schema and no rows; InitVars
            // points the copy's field at its own table.
            ds760_135 cln = (ds760_135)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_135DataTable _760_135
        {
            get { return this.dt760_135; }
        }

        public partial class _760_135DataTable : DataTableBase, System.Collections.IEnumerable
        {
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcChiaveMov;
            private DataColumn dcCodFisFunz;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// This name must equal the key in the data set's InitVars, or a cloned data set ends
            /// up with a null table field.
            /// </summary>
            internal _760_135DataTable() : base("760_135")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // The order here sets the column ordinals and the ItemArray order. Without a
                // DefaultValue, each cell of a new row is DBNull until written.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcChiaveMov = new DataColumn("ChiaveMov", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveMov);
                this.dcCodFisFunz = new DataColumn("CodFisFunz", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFisFunz);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the only non-text column and is Int32, read back through
                // GetFieldInt.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// An unknown name here yields null from DataColumnCollection instead of an exception,
            /// so any column renamed in InitClass must be renamed here too.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcChiaveMov = base.Columns["ChiaveMov"];
                this.dcCodFisFunz = base.Columns["CodFisFunz"];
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

            public DataColumn ChiaveMovColumn
            {
                get { return this.dcChiaveMov; }
            }

            public DataColumn CodFisFunzColumn
            {
                get { return this.dcCodFisFunz; }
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
            /// Counts rows in every state, including Deleted rows not yet accepted.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The cast cannot fail because NewRowFromBuilder builds every row as a _760_135Row. An
            /// out-of-range index throws.
            /// </summary>
            public _760_135Row this[int index]
            {
                get { return (_760_135Row)this.Rows[index]; }
            }

            /// <summary>
            /// A table cloned by itself gets the same refresh of its column fields.
            /// </summary>
            public override DataTable Clone()
            {
                _760_135DataTable cln = (_760_135DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Returns a typed row that is detached; it counts toward Count only after
            /// Add_760_135Row.
            /// </summary>
            public _760_135Row New_760_135Row()
            {
                return (_760_135Row)this.NewRow();
            }

            /// <summary>
            /// Throws if the row is already in this or another table, so each new row is added
            /// once.
            /// </summary>
            public void Add_760_135Row(_760_135Row row)
            {
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this for every row it creates, so all rows of this table get the
            /// typed class.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_135Row(builder);
            }

            /// <summary>
            /// Must name the same type as NewRowFromBuilder, since DataTable uses it to allocate
            /// row arrays.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_135Row);
            }
        }

        public partial class _760_135Row : DataRowBase
        {
            private _760_135DataTable dt760_135;

            internal _760_135Row(DataRowBuilder rb) : base(rb)
            {
                // The owning table is cached once for the column lookups in the properties below.
                this.dt760_135 = (_760_135DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // The raw cell, DBNull on an unwritten row, goes with the column name to
                // GetFieldString, whose result is returned.
                get { return this.GetFieldString(this[this.dt760_135.ChiaveCustomColumn], this.dt760_135.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The current cell is passed by reference to SetField with the new value, and
                    // whatever SetField leaves in objValue is stored back. Reading the cell first
                    // throws if the row is deleted.
                    object objValue = this[this.dt760_135.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_135.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_135.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_135.ChiavePadreColumn], this.dt760_135.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_135.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_135.ChiavePadreColumn.ColumnName);
                    this[this.dt760_135.ChiavePadreColumn] = objValue;
                }
            }

            public string ChiaveMov
            {
                get { return this.GetFieldString(this[this.dt760_135.ChiaveMovColumn], this.dt760_135.ChiaveMovColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_135.ChiaveMovColumn];
                    this.SetField(ref objValue, value, this.dt760_135.ChiaveMovColumn.ColumnName);
                    this[this.dt760_135.ChiaveMovColumn] = objValue;
                }
            }

            public string CodFisFunz
            {
                get { return this.GetFieldString(this[this.dt760_135.CodFisFunzColumn], this.dt760_135.CodFisFunzColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_135.CodFisFunzColumn];
                    this.SetField(ref objValue, value, this.dt760_135.CodFisFunzColumn.ColumnName);
                    this[this.dt760_135.CodFisFunzColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_135.Sys_NumArcColumn], this.dt760_135.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_135.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_135.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_135.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_135.Sys_NumDicColumn], this.dt760_135.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_135.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_135.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_135.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
