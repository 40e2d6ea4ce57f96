// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_050 : DataSetBase
    {
        /// <summary>
        /// Typed handle to the only table here. InitClass sets it during construction and InitVars
        /// looks it up again as "760_050"; it goes stale if Tables changes and InitVars is not
        /// rerun.
        /// </summary>
        private _760_050DataTable dt760_050;

        /// <summary>
        /// Constructing runs InitClass right away, so a new set holds one empty "760_050" table
        /// with nineteen columns.
        /// </summary>
        public ds760_050() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_050";
            this.dt760_050 = new _760_050DataTable();
            // Only a table held in Tables is part of the set's schema. This Add is what lets
            // InitVars, and the DataSet's own copy and XML work, reach the table.
            base.Tables.Add(this.dt760_050);
        }

        internal void InitVars()
        {
            // A missing "760_050" entry leaves the field null, because the Tables string indexer
            // returns null, and the column rebinding is skipped. An entry of another table type
            // makes the cast throw InvalidCastException.
            this.dt760_050 = (_760_050DataTable)base.Tables["760_050"];
            if (this.dt760_050 != null) this.dt760_050.InitVars();
        }

        public override DataSet Clone()
        {
            // base.Clone returns a new set of this type. InitVars then makes its _760_050
            // property, and that table's nineteen column fields, refer to the table and columns
            // the clone actually holds.
            ds760_050 cln = (ds760_050)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_050DataTable _760_050
        {
            // Returns the cached field rather than doing a lookup, so it is null if InitVars found
            // no "760_050" table.
            get { return this.dt760_050; }
        }

        public partial class _760_050DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// There is one field per column, nineteen in all. InitClass sets each one and InitVars
            /// reloads each one by name.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcAgevTerr;
            private DataColumn dcAliManuale;
            private DataColumn dcAliquota;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcCodReg;
            private DataColumn dcCredImposta;
            private DataColumn dcEcceDiCui;
            private DataColumn dcEcceVerSaldo;
            private DataColumn dcEccedenza;
            private DataColumn dcRegione;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcTotAcc;
            private DataColumn dcTotAccDiCui;
            private DataColumn dcTotAccDovuti;
            private DataColumn dcVersF24;
            private DataColumn dcVersInTeso;

            /// <summary>
            /// "760_050" must match the name the set's InitVars looks up. InitClass runs before
            /// NomeDatabase and OrdineAggiornamento are set, so the columns already exist by then.
            /// </summary>
            internal _760_050DataTable() : base("760_050")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                // ChiaveCustom takes ordinal 0, and the other eighteen follow in case-sensitive
                // alphabetical order. That is why AliManuale (2) comes before Aliquota (3), and
                // EcceVerSaldo (9) before Eccedenza (10): a capital letter sorts before a
                // lowercase one. Any code reading ItemArray by position depends on this order.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                // AgevTerr and Aliquota are the only Decimal columns; their row properties read
                // through GetFieldDec.
                this.dcAgevTerr = new DataColumn("AgevTerr", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAgevTerr);
                // AliManuale is the single Int16 column and pairs with the short property and
                // GetFieldShort.
                this.dcAliManuale = new DataColumn("AliManuale", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcAliManuale);
                this.dcAliquota = new DataColumn("Aliquota", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAliquota);
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                this.dcCodReg = new DataColumn("CodReg", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodReg);
                // CredImposta is the first of nine Int64 columns. Each one pairs with a long
                // property read through GetFieldlong, so the cells can hold values beyond the
                // Int32 range, e.g. 3000000000.
                this.dcCredImposta = new DataColumn("CredImposta", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCredImposta);
                this.dcEcceDiCui = new DataColumn("EcceDiCui", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEcceDiCui);
                this.dcEcceVerSaldo = new DataColumn("EcceVerSaldo", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEcceVerSaldo);
                this.dcEccedenza = new DataColumn("Eccedenza", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEccedenza);
                this.dcRegione = new DataColumn("Regione", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcRegione);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic is the single Int32 column, matching the int property and
                // GetFieldInt, while Sys_NumArc just above is a String.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcTotAcc = new DataColumn("TotAcc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotAcc);
                this.dcTotAccDiCui = new DataColumn("TotAccDiCui", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotAccDiCui);
                this.dcTotAccDovuti = new DataColumn("TotAccDovuti", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotAccDovuti);
                this.dcVersF24 = new DataColumn("VersF24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVersF24);
                this.dcVersInTeso = new DataColumn("VersInTeso", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVersInTeso);
            }

            internal void InitVars()
            {
                // Rebinding by name matters after Clone, whose table holds new DataColumn objects.
                // Any of these nineteen names missing from Columns gives null, and the row
                // property for that column then fails when it is used.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcAgevTerr = base.Columns["AgevTerr"];
                this.dcAliManuale = base.Columns["AliManuale"];
                this.dcAliquota = base.Columns["Aliquota"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcCodReg = base.Columns["CodReg"];
                this.dcCredImposta = base.Columns["CredImposta"];
                this.dcEcceDiCui = base.Columns["EcceDiCui"];
                this.dcEcceVerSaldo = base.Columns["EcceVerSaldo"];
                this.dcEccedenza = base.Columns["Eccedenza"];
                this.dcRegione = base.Columns["Regione"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTotAcc = base.Columns["TotAcc"];
                this.dcTotAccDiCui = base.Columns["TotAccDiCui"];
                this.dcTotAccDovuti = base.Columns["TotAccDovuti"];
                this.dcVersF24 = base.Columns["VersF24"];
                this.dcVersInTeso = base.Columns["VersInTeso"];
            }

            /// <summary>
            /// Each of these properties returns its cached field. The row class reaches every cell
            /// through them, so they must be non-null before any row property is used.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn AgevTerrColumn
            {
                get { return this.dcAgevTerr; }
            }

            public DataColumn AliManualeColumn
            {
                get { return this.dcAliManuale; }
            }

            public DataColumn AliquotaColumn
            {
                get { return this.dcAliquota; }
            }

            public DataColumn ChiavePadreCustomColumn
            {
                get { return this.dcChiavePadreCustom; }
            }

            public DataColumn ChiavePadreDicColumn
            {
                get { return this.dcChiavePadreDic; }
            }

            public DataColumn CodRegColumn
            {
                get { return this.dcCodReg; }
            }

            public DataColumn CredImpostaColumn
            {
                get { return this.dcCredImposta; }
            }

            public DataColumn EcceDiCuiColumn
            {
                get { return this.dcEcceDiCui; }
            }

            public DataColumn EcceVerSaldoColumn
            {
                get { return this.dcEcceVerSaldo; }
            }

            public DataColumn EccedenzaColumn
            {
                get { return this.dcEccedenza; }
            }

            public DataColumn RegioneColumn
            {
                get { return this.dcRegione; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn TotAccColumn
            {
                get { return this.dcTotAcc; }
            }

            public DataColumn TotAccDiCuiColumn
            {
                get { return this.dcTotAccDiCui; }
            }

            public DataColumn TotAccDovutiColumn
            {
                get { return this.dcTotAccDovuti; }
            }

            public DataColumn VersF24Column
            {
                get { return this.dcVersF24; }
            }

            public DataColumn VersInTesoColumn
            {
                get { return this.dcVersInTeso; }
            }

            public int Count
            {
                // This is Rows.Count, so rows made by New_760_050Row but not yet added are not
                // counted.
                get { return this.Rows.Count; }
            }

            public _760_050Row this[int index]
            {
                // The index runs from 0 to Count - 1; with two rows, index 2 makes Rows throw
                // IndexOutOfRangeException.
                get { return (_760_050Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                // InitVars refreshes the clone's column fields, so its Column properties return
                // the clone's own columns.
                _760_050DataTable cln = (_760_050DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_050Row New_760_050Row()
            {
                // The cast holds because NewRow creates rows through NewRowFromBuilder below. The
                // result is detached and must go through Add_760_050Row to join Rows.
                return (_760_050Row)this.NewRow();
            }

            public void Add_760_050Row(_760_050Row row)
            {
                // Each row can be added only once: Rows.Add throws ArgumentException for a row
                // that already belongs to this table or another one.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                // Enumerates Rows in their current order. Items come back typed as object, so a
                // foreach over _760_050Row casts each one.
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // DataTable creates each new row through this override, so New_760_050Row returns
                // a typed row.
                return new _760_050Row(builder);
            }

            protected override Type GetRowType()
            {
                // Gives DataTable the row type it uses when it builds arrays of rows for this
                // table.
                return typeof(_760_050Row);
            }
        }

        public partial class _760_050Row : DataRowBase
        {
            /// <summary>
            /// Owning table, cast once at construction and used by every property to reach its
            /// column.
            /// </summary>
            private _760_050DataTable dt760_050;

            internal _760_050Row(DataRowBuilder rb) : base(rb)
            {
                // Table is the table whose builder made the row, which is a _760_050DataTable when
                // NewRowFromBuilder above made it, so this cast matches.
                this.dt760_050 = (_760_050DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_050.ChiaveCustomColumn], this.dt760_050.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // Every setter in this class follows these steps: copy the cell into objValue,
                    // let SetField change it by reference using value and the column name, then
                    // write objValue back into the cell whether or not SetField changed it.
                    object objValue = this[this.dt760_050.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_050.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_050.ChiaveCustomColumn] = objValue;
                }
            }

            public decimal AgevTerr
            {
                // The raw cell, the column name and false go to GetFieldDec; Aliquota below is
                // read the same way.
                get { return this.GetFieldDec(this[this.dt760_050.AgevTerrColumn], this.dt760_050.AgevTerrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.AgevTerrColumn];
                    this.SetField(ref objValue, value, this.dt760_050.AgevTerrColumn.ColumnName);
                    this[this.dt760_050.AgevTerrColumn] = objValue;
                }
            }

            public short AliManuale
            {
                // Read as a short through GetFieldShort, matching the Int16 type InitClass gives
                // AliManuale.
                get { return this.GetFieldShort(this[this.dt760_050.AliManualeColumn], this.dt760_050.AliManualeColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_050.AliManualeColumn];
                    this.SetField(ref objValue, value, this.dt760_050.AliManualeColumn.ColumnName);
                    this[this.dt760_050.AliManualeColumn] = objValue;
                }
            }

            public decimal Aliquota
            {
                get { return this.GetFieldDec(this[this.dt760_050.AliquotaColumn], this.dt760_050.AliquotaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.AliquotaColumn];
                    this.SetField(ref objValue, value, this.dt760_050.AliquotaColumn.ColumnName);
                    this[this.dt760_050.AliquotaColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                get { return this.GetFieldString(this[this.dt760_050.ChiavePadreCustomColumn], this.dt760_050.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_050.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_050.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_050.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                // ChiavePadreDic and ChiavePadreCustom are separate String columns with their own
                // getters and setters, so writing one leaves the other cell as it was.
                get { return this.GetFieldString(this[this.dt760_050.ChiavePadreDicColumn], this.dt760_050.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_050.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_050.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_050.ChiavePadreDicColumn] = objValue;
                }
            }

            public string CodReg
            {
                get { return this.GetFieldString(this[this.dt760_050.CodRegColumn], this.dt760_050.CodRegColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_050.CodRegColumn];
                    this.SetField(ref objValue, value, this.dt760_050.CodRegColumn.ColumnName);
                    this[this.dt760_050.CodRegColumn] = objValue;
                }
            }

            public long CredImposta
            {
                // Every long property in this row passes false as the third argument to
                // GetFieldlong, across all nine Int64 columns.
                get { return this.GetFieldlong(this[this.dt760_050.CredImpostaColumn], this.dt760_050.CredImpostaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.CredImpostaColumn];
                    this.SetField(ref objValue, value, this.dt760_050.CredImpostaColumn.ColumnName);
                    this[this.dt760_050.CredImpostaColumn] = objValue;
                }
            }

            public long EcceDiCui
            {
                get { return this.GetFieldlong(this[this.dt760_050.EcceDiCuiColumn], this.dt760_050.EcceDiCuiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.EcceDiCuiColumn];
                    this.SetField(ref objValue, value, this.dt760_050.EcceDiCuiColumn.ColumnName);
                    this[this.dt760_050.EcceDiCuiColumn] = objValue;
                }
            }

            public long EcceVerSaldo
            {
                get { return this.GetFieldlong(this[this.dt760_050.EcceVerSaldoColumn], this.dt760_050.EcceVerSaldoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.EcceVerSaldoColumn];
                    this.SetField(ref objValue, value, this.dt760_050.EcceVerSaldoColumn.ColumnName);
                    this[this.dt760_050.EcceVerSaldoColumn] = objValue;
                }
            }

            public long Eccedenza
            {
                get { return this.GetFieldlong(this[this.dt760_050.EccedenzaColumn], this.dt760_050.EccedenzaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.EccedenzaColumn];
                    this.SetField(ref objValue, value, this.dt760_050.EccedenzaColumn.ColumnName);
                    this[this.dt760_050.EccedenzaColumn] = objValue;
                }
            }

            public string Regione
            {
                get { return this.GetFieldString(this[this.dt760_050.RegioneColumn], this.dt760_050.RegioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_050.RegioneColumn];
                    this.SetField(ref objValue, value, this.dt760_050.RegioneColumn.ColumnName);
                    this[this.dt760_050.RegioneColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                // Sys_NumArc is a String while Sys_NumDic is an Int32, so the two Sys_ properties
                // need different getters.
                get { return this.GetFieldString(this[this.dt760_050.Sys_NumArcColumn], this.dt760_050.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_050.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_050.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_050.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // Read through GetFieldInt; this is the only int property in the row.
                get { return this.GetFieldInt(this[this.dt760_050.Sys_NumDicColumn], this.dt760_050.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_050.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_050.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_050.Sys_NumDicColumn] = objValue;
                }
            }

            public long TotAcc
            {
                // TotAcc, TotAccDiCui and TotAccDovuti are three distinct Int64 cells. Nothing in
                // this row derives one from another, so a caller must set each one.
                get { return this.GetFieldlong(this[this.dt760_050.TotAccColumn], this.dt760_050.TotAccColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.TotAccColumn];
                    this.SetField(ref objValue, value, this.dt760_050.TotAccColumn.ColumnName);
                    this[this.dt760_050.TotAccColumn] = objValue;
                }
            }

            public long TotAccDiCui
            {
                get { return this.GetFieldlong(this[this.dt760_050.TotAccDiCuiColumn], this.dt760_050.TotAccDiCuiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.TotAccDiCuiColumn];
                    this.SetField(ref objValue, value, this.dt760_050.TotAccDiCuiColumn.ColumnName);
                    this[this.dt760_050.TotAccDiCuiColumn] = objValue;
                }
            }

            public long TotAccDovuti
            {
                get { return this.GetFieldlong(this[this.dt760_050.TotAccDovutiColumn], this.dt760_050.TotAccDovutiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.TotAccDovutiColumn];
                    this.SetField(ref objValue, value, this.dt760_050.TotAccDovutiColumn.ColumnName);
                    this[this.dt760_050.TotAccDovutiColumn] = objValue;
                }
            }

            public long VersF24
            {
                get { return this.GetFieldlong(this[this.dt760_050.VersF24Column], this.dt760_050.VersF24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_050.VersF24Column];
                    this.SetField(ref objValue, value, this.dt760_050.VersF24Column.ColumnName);
                    this[this.dt760_050.VersF24Column] = objValue;
                }
            }

            public long VersInTeso
            {
                get { return this.GetFieldlong(this[this.dt760_050.VersInTesoColumn], this.dt760_050.VersInTesoColumn.ColumnName, false); }
                set
                {
                    // VersInTeso is the last column, ordinal 18 in ItemArray; its setter uses the
                    // same read, SetField and write-back cycle as the other properties.
                    object objValue = this[this.dt760_050.VersInTesoColumn];
                    this.SetField(ref objValue, value, this.dt760_050.VersInTesoColumn.ColumnName);
                    this[this.dt760_050.VersInTesoColumn] = objValue;
                }
            }
        }
    }
}
