// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_082 : DataSetBase
    {
        /// <summary>
        /// Holds the table that the _760_082 property returns. InitClass sets it on construction
        /// and InitVars points it again at whatever table named "760_082" the set's own Tables
        /// collection holds.
        /// </summary>
        private _760_082DataTable dt760_082;

        /// <summary>
        /// A new set already holds one empty 760_082 table with all seventeen columns, because the
        /// constructor runs InitClass. Rows can be added straight away.
        /// </summary>
        public ds760_082() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// Builds the single typed table and registers it. The table's own constructor adds its
        /// columns, so the table is complete before it joins Tables.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_082";
            this.dt760_082 = new _760_082DataTable();
            // Adding the table to Tables, not only keeping it in the field, puts it inside the
            // set. Only then does a by-name lookup such as the one in InitVars find it.
            base.Tables.Add(this.dt760_082);
        }

        /// <summary>
        /// Finds the table by its name "760_082", not the set name "ds760_082". The Tables indexer
        /// returns null for a name it lacks; the check then leaves the field null and skips the
        /// column rebinding.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_082 = (_760_082DataTable)base.Tables["760_082"];
            // Rebinding the table also rebinds its column fields. The row properties reach their
            // cells only through those fields.
            if (this.dt760_082 != null) this.dt760_082.InitVars();
        }

        /// <summary>
        /// The copy's field must refer to the copy's own table. Without InitVars, cln._760_082
        /// could still point at a table that is not in the copy's Tables.
        /// </summary>
        public override DataSet Clone()
        {
            // The cast holds only if base.Clone returns an instance of this runtime type.
            ds760_082 cln = (ds760_082)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Returns null only after InitVars ran on a set whose Tables has no "760_082". A set made
        /// by the constructor always has the table.
        /// </summary>
        public _760_082DataTable _760_082
        {
            get { return this.dt760_082; }
        }

        public partial class _760_082DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// These fields are the only route by which the row properties find their columns. Each
            /// is assigned by InitClass on creation and again by InitVars after a clone.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcChiavePadreMov;
            private DataColumn dcCodComNas;
            private DataColumn dcCodEst;
            private DataColumn dcCodFis;
            private DataColumn dcCognome;
            private DataColumn dcComNas;
            private DataColumn dcDatNas;
            private DataColumn dcImpAcq;
            private DataColumn dcKeyCodFis;
            private DataColumn dcNome;
            private DataColumn dcProNas;
            private DataColumn dcSesso;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The name "760_082" given to the base constructor is the key the set's InitVars looks
            /// up.
            /// </summary>
            internal _760_082DataTable() : base("760_082")
            {
                this.InitClass();
                // Both values are set after InitClass, so the columns already exist. The 760_092
                // table in this folder uses the same two values.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// The order of adding fixes each column's ordinal: ChiaveCustom is 0 and Sys_NumDic is
            /// 16. No column gets an expression or a default, so a new row holds DBNull in every
            /// cell until a property sets it.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                this.dcChiavePadreMov = new DataColumn("ChiavePadreMov", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreMov);
                this.dcCodComNas = new DataColumn("CodComNas", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComNas);
                this.dcCodEst = new DataColumn("CodEst", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodEst);
                this.dcCodFis = new DataColumn("CodFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFis);
                this.dcCognome = new DataColumn("Cognome", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCognome);
                this.dcComNas = new DataColumn("ComNas", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcComNas);
                // DatNas is a String column, so the table stores whatever text is written to it
                // and does no date checking.
                this.dcDatNas = new DataColumn("DatNas", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatNas);
                // ImpAcq is the only Int64 column here. Assigning a value that cannot be converted
                // to Int64 makes the DataRow indexer throw when the setter writes it back.
                this.dcImpAcq = new DataColumn("ImpAcq", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImpAcq);
                this.dcKeyCodFis = new DataColumn("KeyCodFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcKeyCodFis);
                this.dcNome = new DataColumn("Nome", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcNome);
                this.dcProNas = new DataColumn("ProNas", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcProNas);
                this.dcSesso = new DataColumn("Sesso", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSesso);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is Int32, while Sys_NumArc is String. Their row properties read them
                // with GetFieldInt and GetFieldString to match.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Looks up each column by name. The Columns string indexer returns null for a missing
            /// name; that field then stays null, and the matching row property fails with a
            /// NullReferenceException on first use.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcChiavePadreMov = base.Columns["ChiavePadreMov"];
                this.dcCodComNas = base.Columns["CodComNas"];
                this.dcCodEst = base.Columns["CodEst"];
                this.dcCodFis = base.Columns["CodFis"];
                this.dcCognome = base.Columns["Cognome"];
                this.dcComNas = base.Columns["ComNas"];
                this.dcDatNas = base.Columns["DatNas"];
                this.dcImpAcq = base.Columns["ImpAcq"];
                this.dcKeyCodFis = base.Columns["KeyCodFis"];
                this.dcNome = base.Columns["Nome"];
                this.dcProNas = base.Columns["ProNas"];
                this.dcSesso = base.Columns["Sesso"];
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

            public DataColumn ChiavePadreMovColumn
            {
                get { return this.dcChiavePadreMov; }
            }

            public DataColumn CodComNasColumn
            {
                get { return this.dcCodComNas; }
            }

            public DataColumn CodEstColumn
            {
                get { return this.dcCodEst; }
            }

            public DataColumn CodFisColumn
            {
                get { return this.dcCodFis; }
            }

            public DataColumn CognomeColumn
            {
                get { return this.dcCognome; }
            }

            public DataColumn ComNasColumn
            {
                get { return this.dcComNas; }
            }

            public DataColumn DatNasColumn
            {
                get { return this.dcDatNas; }
            }

            public DataColumn ImpAcqColumn
            {
                get { return this.dcImpAcq; }
            }

            public DataColumn KeyCodFisColumn
            {
                get { return this.dcKeyCodFis; }
            }

            public DataColumn NomeColumn
            {
                get { return this.dcNome; }
            }

            public DataColumn ProNasColumn
            {
                get { return this.dcProNas; }
            }

            public DataColumn SessoColumn
            {
                get { return this.dcSesso; }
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
            /// Equals Rows.Count, which still includes rows marked Deleted until AcceptChanges
            /// removes them.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The index is zero-based. Any value outside 0 to Count - 1 makes Rows throw
            /// IndexOutOfRangeException before the cast.
            /// </summary>
            public _760_082Row this[int index]
            {
                get { return (_760_082Row)this.Rows[index]; }
            }

            /// <summary>
            /// Works like the set's Clone. The copy finds its column fields again by name, so its
            /// rows read the copy's columns rather than the source's.
            /// </summary>
            public override DataTable Clone()
            {
                _760_082DataTable cln = (_760_082DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// NewRow goes through NewRowFromBuilder, which returns a _760_082Row, so the cast
            /// holds. The row has this schema but stays detached and uncounted until Add_760_082Row
            /// adds it.
            /// </summary>
            public _760_082Row New_760_082Row()
            {
                return (_760_082Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws for a row that already belongs to this or another table, so each row
            /// from New_760_082Row can be added only once.
            /// </summary>
            public void Add_760_082Row(_760_082Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Lets foreach run over the table directly. Items come out as object and need a cast
            /// to _760_082Row to reach the typed properties.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable builds every row of this table through this hook, including rows from
            /// NewRow and from loading data. Each row is therefore a _760_082Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_082Row(builder);
            }

            /// <summary>
            /// Tells DataTable which class its rows are, matching what NewRowFromBuilder creates.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_082Row);
            }
        }

        public partial class _760_082Row : DataRowBase
        {
            /// <summary>
            /// The owning table is cached once, so each property reaches its column through the
            /// typed column properties without casting Table on every access.
            /// </summary>
            private _760_082DataTable dt760_082;

            internal _760_082Row(DataRowBuilder rb) : base(rb)
            {
                // The cast holds because these rows are built by
                // _760_082DataTable.NewRowFromBuilder, and that builder gives the row that table
                // as its Table.
                this.dt760_082 = (_760_082DataTable)this.Table;
            }

            /// <summary>
            /// The getter passes the cell value together with the column name to the base helper.
            /// Every string property in this row follows the same pattern.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_082.ChiaveCustomColumn], this.dt760_082.ChiaveCustomColumn.ColumnName); }
                // The setter copies the cell into a local, lets SetField replace it by reference,
                // then writes it back. SetField alone changes only the local copy, so the cell
                // changes only at the write-back.
                set
                {
                    object objValue = this[this.dt760_082.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_082.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_082.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_082.ChiavePadreCustomColumn], this.dt760_082.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_082.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_082.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                get { return this.GetFieldString(this[this.dt760_082.ChiavePadreDicColumn], this.dt760_082.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_082.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_082.ChiavePadreDicColumn] = objValue;
                }
            }

            public string ChiavePadreMov
            {
                get { return this.GetFieldString(this[this.dt760_082.ChiavePadreMovColumn], this.dt760_082.ChiavePadreMovColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.ChiavePadreMovColumn];
                    this.SetField(ref objValue, value, this.dt760_082.ChiavePadreMovColumn.ColumnName);
                    this[this.dt760_082.ChiavePadreMovColumn] = objValue;
                }
            }

            public string CodComNas
            {
                get { return this.GetFieldString(this[this.dt760_082.CodComNasColumn], this.dt760_082.CodComNasColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.CodComNasColumn];
                    this.SetField(ref objValue, value, this.dt760_082.CodComNasColumn.ColumnName);
                    this[this.dt760_082.CodComNasColumn] = objValue;
                }
            }

            public string CodEst
            {
                get { return this.GetFieldString(this[this.dt760_082.CodEstColumn], this.dt760_082.CodEstColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.CodEstColumn];
                    this.SetField(ref objValue, value, this.dt760_082.CodEstColumn.ColumnName);
                    this[this.dt760_082.CodEstColumn] = objValue;
                }
            }

            public string CodFis
            {
                get { return this.GetFieldString(this[this.dt760_082.CodFisColumn], this.dt760_082.CodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.CodFisColumn];
                    this.SetField(ref objValue, value, this.dt760_082.CodFisColumn.ColumnName);
                    this[this.dt760_082.CodFisColumn] = objValue;
                }
            }

            public string Cognome
            {
                get { return this.GetFieldString(this[this.dt760_082.CognomeColumn], this.dt760_082.CognomeColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.CognomeColumn];
                    this.SetField(ref objValue, value, this.dt760_082.CognomeColumn.ColumnName);
                    this[this.dt760_082.CognomeColumn] = objValue;
                }
            }

            public string ComNas
            {
                get { return this.GetFieldString(this[this.dt760_082.ComNasColumn], this.dt760_082.ComNasColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.ComNasColumn];
                    this.SetField(ref objValue, value, this.dt760_082.ComNasColumn.ColumnName);
                    this[this.dt760_082.ComNasColumn] = objValue;
                }
            }

            public string DatNas
            {
                get { return this.GetFieldString(this[this.dt760_082.DatNasColumn], this.dt760_082.DatNasColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.DatNasColumn];
                    this.SetField(ref objValue, value, this.dt760_082.DatNasColumn.ColumnName);
                    this[this.dt760_082.DatNasColumn] = objValue;
                }
            }

            /// <summary>
            /// GetFieldlong takes a third argument, false, that the String and Int32 getters do not
            /// take. The setter follows the same read, SetField, write-back order as the others.
            /// </summary>
            public long ImpAcq
            {
                get { return this.GetFieldlong(this[this.dt760_082.ImpAcqColumn], this.dt760_082.ImpAcqColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_082.ImpAcqColumn];
                    this.SetField(ref objValue, value, this.dt760_082.ImpAcqColumn.ColumnName);
                    this[this.dt760_082.ImpAcqColumn] = objValue;
                }
            }

            public string KeyCodFis
            {
                get { return this.GetFieldString(this[this.dt760_082.KeyCodFisColumn], this.dt760_082.KeyCodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.KeyCodFisColumn];
                    this.SetField(ref objValue, value, this.dt760_082.KeyCodFisColumn.ColumnName);
                    this[this.dt760_082.KeyCodFisColumn] = objValue;
                }
            }

            public string Nome
            {
                get { return this.GetFieldString(this[this.dt760_082.NomeColumn], this.dt760_082.NomeColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.NomeColumn];
                    this.SetField(ref objValue, value, this.dt760_082.NomeColumn.ColumnName);
                    this[this.dt760_082.NomeColumn] = objValue;
                }
            }

            public string ProNas
            {
                get { return this.GetFieldString(this[this.dt760_082.ProNasColumn], this.dt760_082.ProNasColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.ProNasColumn];
                    this.SetField(ref objValue, value, this.dt760_082.ProNasColumn.ColumnName);
                    this[this.dt760_082.ProNasColumn] = objValue;
                }
            }

            public string Sesso
            {
                get { return this.GetFieldString(this[this.dt760_082.SessoColumn], this.dt760_082.SessoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.SessoColumn];
                    this.SetField(ref objValue, value, this.dt760_082.SessoColumn.ColumnName);
                    this[this.dt760_082.SessoColumn] = objValue;
                }
            }

            /// <summary>
            /// Reads and writes Sys_NumArc as text, matching its String column, even though
            /// Sys_NumDic next to it is numeric.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_082.Sys_NumArcColumn], this.dt760_082.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_082.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_082.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// GetFieldInt matches the Int32 column. A value SetField leaves in a type the column
            /// cannot convert makes the write-back throw.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_082.Sys_NumDicColumn], this.dt760_082.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_082.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_082.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_082.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
