// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_092 : DataSetBase
    {
        /// <summary>
        /// Holds the one 760_092 table. The constructor sets it, InitVars points it again after a
        /// clone, and the _760_092 property returns whatever it holds.
        /// </summary>
        private _760_092DataTable dt760_092;

        /// <summary>
        /// A new set already has its table with thirteen columns, because the constructor runs
        /// InitClass.
        /// </summary>
        public ds760_092() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// The set name "ds760_092" and the table name "760_092" differ. Lookups by name in
        /// InitVars use the table name.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_092";
            this.dt760_092 = new _760_092DataTable();
            // Registering the table in Tables puts it inside the set. Only then can InitVars find
            // it by name.
            base.Tables.Add(this.dt760_092);
        }

        /// <summary>
        /// If Tables has no "760_092", the field becomes null and the check skips the column
        /// rebinding instead of calling into a missing table.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_092 = (_760_092DataTable)base.Tables["760_092"];
            if (this.dt760_092 != null) this.dt760_092.InitVars();
        }

        /// <summary>
        /// The copy's field must name the copy's own table. Skipping InitVars could leave
        /// cln._760_092 pointing at a table outside the copy.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_092 cln = (ds760_092)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Null only when InitVars ran on a set that lacks the "760_092" table.
        /// </summary>
        public _760_092DataTable _760_092
        {
            get { return this.dt760_092; }
        }

        public partial class _760_092DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Thirteen column fields, filled by InitClass and again by InitVars. The row
            /// properties need every one of them to be non-null.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcForzaQuadro;
            private DataColumn dcIrapCorr_Coop;
            private DataColumn dcIrapInd_Coop;
            private DataColumn dcIresAnt_Coop;
            private DataColumn dcIresCorr_Coop;
            private DataColumn dcIresDif_Coop;
            private DataColumn dcRivalSoc_Coop;
            private DataColumn dcSommeRist_Coop;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The name "760_092" passed to the base constructor is the key the set's InitVars
            /// looks up.
            /// </summary>
            internal _760_092DataTable() : base("760_092")
            {
                this.InitClass();
                // These are the same NomeDatabase and OrdineAggiornamento values as the 760_082
                // table, set once the columns exist.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Ordinals follow the order of adding: ChiaveCustom is 0, ForzaQuadro is 3, the seven
            /// _Coop columns are 4 to 10, and Sys_NumDic is 12. Every cell of a new row is DBNull
            /// until set.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                // ForzaQuadro is stored as text, and its row property reads it with GetFieldString
                // like the key columns.
                this.dcForzaQuadro = new DataColumn("ForzaQuadro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadro);
                // All seven _Coop columns, from here to SommeRist_Coop, are Int64, which is why
                // their properties use GetFieldlong. Assigning a value not convertible to Int64
                // makes the row indexer throw.
                this.dcIrapCorr_Coop = new DataColumn("IrapCorr_Coop", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIrapCorr_Coop);
                this.dcIrapInd_Coop = new DataColumn("IrapInd_Coop", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIrapInd_Coop);
                this.dcIresAnt_Coop = new DataColumn("IresAnt_Coop", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIresAnt_Coop);
                this.dcIresCorr_Coop = new DataColumn("IresCorr_Coop", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIresCorr_Coop);
                this.dcIresDif_Coop = new DataColumn("IresDif_Coop", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIresDif_Coop);
                this.dcRivalSoc_Coop = new DataColumn("RivalSoc_Coop", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRivalSoc_Coop);
                this.dcSommeRist_Coop = new DataColumn("SommeRist_Coop", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSommeRist_Coop);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the one Int32 column in this table. Sys_NumArc is String.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Each column is found by name. A missing name yields null, and the matching property
            /// then throws NullReferenceException on first use.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcForzaQuadro = base.Columns["ForzaQuadro"];
                this.dcIrapCorr_Coop = base.Columns["IrapCorr_Coop"];
                this.dcIrapInd_Coop = base.Columns["IrapInd_Coop"];
                this.dcIresAnt_Coop = base.Columns["IresAnt_Coop"];
                this.dcIresCorr_Coop = base.Columns["IresCorr_Coop"];
                this.dcIresDif_Coop = base.Columns["IresDif_Coop"];
                this.dcRivalSoc_Coop = base.Columns["RivalSoc_Coop"];
                this.dcSommeRist_Coop = base.Columns["SommeRist_Coop"];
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

            public DataColumn ForzaQuadroColumn
            {
                get { return this.dcForzaQuadro; }
            }

            public DataColumn IrapCorr_CoopColumn
            {
                get { return this.dcIrapCorr_Coop; }
            }

            public DataColumn IrapInd_CoopColumn
            {
                get { return this.dcIrapInd_Coop; }
            }

            public DataColumn IresAnt_CoopColumn
            {
                get { return this.dcIresAnt_Coop; }
            }

            public DataColumn IresCorr_CoopColumn
            {
                get { return this.dcIresCorr_Coop; }
            }

            public DataColumn IresDif_CoopColumn
            {
                get { return this.dcIresDif_Coop; }
            }

            public DataColumn RivalSoc_CoopColumn
            {
                get { return this.dcRivalSoc_Coop; }
            }

            public DataColumn SommeRist_CoopColumn
            {
                get { return this.dcSommeRist_Coop; }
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
            /// Counts every entry in Rows, including Deleted rows that AcceptChanges has not yet
            /// removed.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The index is zero-based. Outside 0 to Count - 1, Rows throws
            /// IndexOutOfRangeException.
            /// </summary>
            public _760_092Row this[int index]
            {
                get { return (_760_092Row)this.Rows[index]; }
            }

            /// <summary>
            /// The copy finds its columns again by name, so the copy's rows read its own columns,
            /// not the source's.
            /// </summary>
            public override DataTable Clone()
            {
                _760_092DataTable cln = (_760_092DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The result is detached: it is not in Rows and not counted until passed to
            /// Add_760_092Row. The cast holds because NewRowFromBuilder makes a _760_092Row.
            /// </summary>
            public _760_092Row New_760_092Row()
            {
                return (_760_092Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws for a row that already belongs to a table, so adding the same row
            /// twice fails.
            /// </summary>
            public void Add_760_092Row(_760_092Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// foreach over the table yields object items. Cast each one to _760_092Row to use the
            /// typed properties.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable builds every row of this table here, so each row, whether new or loaded,
            /// is a _760_092Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_092Row(builder);
            }

            /// <summary>
            /// Matches NewRowFromBuilder, so DataTable and the row it builds agree on the row
            /// class.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_092Row);
            }
        }

        public partial class _760_092Row : DataRowBase
        {
            /// <summary>
            /// The cached owner table, which each property uses to reach its column without casting
            /// Table on every access.
            /// </summary>
            private _760_092DataTable dt760_092;

            internal _760_092Row(DataRowBuilder rb) : base(rb)
            {
                // The cast holds because these rows are built by
                // _760_092DataTable.NewRowFromBuilder, and that builder gives the row that table.
                this.dt760_092 = (_760_092DataTable)this.Table;
            }

            /// <summary>
            /// The getter passes the cell value and the column name to GetFieldString. The setter
            /// copies the cell into a local, lets SetField replace it by reference and writes it
            /// back; the cell changes only at that write-back.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_092.ChiaveCustomColumn], this.dt760_092.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_092.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_092.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_092.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_092.ChiavePadreCustomColumn], this.dt760_092.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_092.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_092.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_092.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_092.ChiavePadreDicColumn], this.dt760_092.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_092.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_092.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_092.ChiavePadreDicColumn] = objValue;
                }
            }

            public string ForzaQuadro
            {
                get { return this.GetFieldString(this[this.dt760_092.ForzaQuadroColumn], this.dt760_092.ForzaQuadroColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_092.ForzaQuadroColumn];
                    this.SetField(ref objValue, value, this.dt760_092.ForzaQuadroColumn.ColumnName);
                    this[this.dt760_092.ForzaQuadroColumn] = objValue;
                }
            }

            /// <summary>
            /// Each Int64 getter passes false as a third argument to GetFieldlong, an argument the
            /// String and Int32 getters do not take.
            /// </summary>
            public long IrapCorr_Coop
            {
                get { return this.GetFieldlong(this[this.dt760_092.IrapCorr_CoopColumn], this.dt760_092.IrapCorr_CoopColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_092.IrapCorr_CoopColumn];
                    this.SetField(ref objValue, value, this.dt760_092.IrapCorr_CoopColumn.ColumnName);
                    this[this.dt760_092.IrapCorr_CoopColumn] = objValue;
                }
            }

            public long IrapInd_Coop
            {
                get { return this.GetFieldlong(this[this.dt760_092.IrapInd_CoopColumn], this.dt760_092.IrapInd_CoopColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_092.IrapInd_CoopColumn];
                    this.SetField(ref objValue, value, this.dt760_092.IrapInd_CoopColumn.ColumnName);
                    this[this.dt760_092.IrapInd_CoopColumn] = objValue;
                }
            }

            public long IresAnt_Coop
            {
                get { return this.GetFieldlong(this[this.dt760_092.IresAnt_CoopColumn], this.dt760_092.IresAnt_CoopColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_092.IresAnt_CoopColumn];
                    this.SetField(ref objValue, value, this.dt760_092.IresAnt_CoopColumn.ColumnName);
                    this[this.dt760_092.IresAnt_CoopColumn] = objValue;
                }
            }

            public long IresCorr_Coop
            {
                get { return this.GetFieldlong(this[this.dt760_092.IresCorr_CoopColumn], this.dt760_092.IresCorr_CoopColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_092.IresCorr_CoopColumn];
                    this.SetField(ref objValue, value, this.dt760_092.IresCorr_CoopColumn.ColumnName);
                    this[this.dt760_092.IresCorr_CoopColumn] = objValue;
                }
            }

            public long IresDif_Coop
            {
                get { return this.GetFieldlong(this[this.dt760_092.IresDif_CoopColumn], this.dt760_092.IresDif_CoopColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_092.IresDif_CoopColumn];
                    this.SetField(ref objValue, value, this.dt760_092.IresDif_CoopColumn.ColumnName);
                    this[this.dt760_092.IresDif_CoopColumn] = objValue;
                }
            }

            public long RivalSoc_Coop
            {
                get { return this.GetFieldlong(this[this.dt760_092.RivalSoc_CoopColumn], this.dt760_092.RivalSoc_CoopColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_092.RivalSoc_CoopColumn];
                    this.SetField(ref objValue, value, this.dt760_092.RivalSoc_CoopColumn.ColumnName);
                    this[this.dt760_092.RivalSoc_CoopColumn] = objValue;
                }
            }

            /// <summary>
            /// SommeRist_Coop is the last of the seven Int64 properties and follows the same read,
            /// SetField, write-back order.
            /// </summary>
            public long SommeRist_Coop
            {
                get { return this.GetFieldlong(this[this.dt760_092.SommeRist_CoopColumn], this.dt760_092.SommeRist_CoopColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_092.SommeRist_CoopColumn];
                    this.SetField(ref objValue, value, this.dt760_092.SommeRist_CoopColumn.ColumnName);
                    this[this.dt760_092.SommeRist_CoopColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_092.Sys_NumArcColumn], this.dt760_092.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_092.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_092.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_092.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// GetFieldInt matches the Int32 type of Sys_NumDic. The write-back throws if SetField
            /// leaves a value the column cannot convert.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_092.Sys_NumDicColumn], this.dt760_092.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_092.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_092.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_092.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
