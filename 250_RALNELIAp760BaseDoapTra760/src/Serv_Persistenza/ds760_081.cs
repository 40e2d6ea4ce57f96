// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_081 : DataSetBase
    {
        /// <summary>
        /// Typed handle to the only table this data set holds; it is set by InitClass on
        /// construction and re-pointed by InitVars after a clone, and the _760_081 property hands
        /// it out.
        /// </summary>
        private _760_081DataTable dt760_081;

        /// <summary>
        /// Every new instance runs InitClass here, so the table already sits in Tables before any
        /// caller touches the _760_081 property.
        /// </summary>
        public ds760_081() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// The table is created and added under the name its own constructor passes to the base
        /// ("760_081"); that same string is the key InitVars later uses to find it again, so the
        /// two must stay in step if the name changes.
        /// </summary>
        private void InitClass()
        {
            this.DataSetName = "ds760_081";
            this.dt760_081 = new _760_081DataTable();
            base.Tables.Add(this.dt760_081);
        }

        /// <summary>
        /// Re-binds the cached field by looking the table up by name instead of trusting the field.
        /// If no table named "760_081" is present, the DataTableCollection indexer yields null, the
        /// field becomes null and the table's own InitVars is skipped. A table of another type
        /// under that name makes the cast throw InvalidCastException.
        /// </summary>
        internal void InitVars()
        {
            this.dt760_081 = (_760_081DataTable)base.Tables["760_081"];
            if (this.dt760_081 != null) this.dt760_081.InitVars();
        }

        /// <summary>
        /// base.Clone builds a new data set of this type with copied structure and no rows.
        /// InitVars is then needed so the clone's field and column handles point at the clone's own
        /// table. Without it, they would point at a table that is not in the clone's Tables
        /// collection.
        /// </summary>
        public override DataSet Clone()
        {
            ds760_081 cln = (ds760_081)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Callers reach rows and columns through this property. It returns null only if InitVars
        /// failed to find the table by name.
        /// </summary>
        public _760_081DataTable _760_081
        {
            get { return this.dt760_081; }
        }

        public partial class _760_081DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Each field caches the DataColumn object that InitClass creates, so the row accessors
            /// index cells by column object rather than by name. After a clone, InitVars reloads
            /// every field by name.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcAC2_CodCom;
            private DataColumn dcAC2_Comune;
            private DataColumn dcAC2_Foglio;
            private DataColumn dcAC2_PartC1;
            private DataColumn dcAC2_PartC2;
            private DataColumn dcAC2_SubAlt;
            private DataColumn dcAC2_TerUrb;
            private DataColumn dcAC2_UrbCom;
            private DataColumn dcAC3_AccCodPro;
            private DataColumn dcAC3_AccData;
            private DataColumn dcAC3_AccDesPro;
            private DataColumn dcAC3_AccNum;
            private DataColumn dcChiaveMov;
            private DataColumn dcCodFis;
            private DataColumn dcDenominazione;
            private DataColumn dcKeyCodFis;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;

            /// <summary>
            /// The "760_081" passed to the base is the table name that the data set looks up in
            /// InitVars. NomeDatabase and OrdineAggiornamento are inherited settings given fixed
            /// literals here, after the columns exist.
            /// </summary>
            internal _760_081DataTable() : base("760_081")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Builds all 20 columns in a fixed order, which is also their ordinal order: 12
            /// String, 6 Decimal, one Int16 (AC2_TerUrb) and one Int32 (Sys_NumDic). Each has no
            /// expression and MappingType.Element, so in DataSet XML each value is written as a
            /// child element. AC3_AccData is typed String, so a date-like value is stored and read
            /// back as text, with no date conversion.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcAC2_CodCom = new DataColumn("AC2_CodCom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcAC2_CodCom);
                this.dcAC2_Comune = new DataColumn("AC2_Comune", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcAC2_Comune);
                this.dcAC2_Foglio = new DataColumn("AC2_Foglio", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAC2_Foglio);
                this.dcAC2_PartC1 = new DataColumn("AC2_PartC1", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAC2_PartC1);
                this.dcAC2_PartC2 = new DataColumn("AC2_PartC2", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAC2_PartC2);
                this.dcAC2_SubAlt = new DataColumn("AC2_SubAlt", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAC2_SubAlt);
                this.dcAC2_TerUrb = new DataColumn("AC2_TerUrb", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcAC2_TerUrb);
                this.dcAC2_UrbCom = new DataColumn("AC2_UrbCom", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAC2_UrbCom);
                this.dcAC3_AccCodPro = new DataColumn("AC3_AccCodPro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcAC3_AccCodPro);
                this.dcAC3_AccData = new DataColumn("AC3_AccData", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcAC3_AccData);
                this.dcAC3_AccDesPro = new DataColumn("AC3_AccDesPro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcAC3_AccDesPro);
                this.dcAC3_AccNum = new DataColumn("AC3_AccNum", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAC3_AccNum);
                this.dcChiaveMov = new DataColumn("ChiaveMov", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveMov);
                this.dcCodFis = new DataColumn("CodFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFis);
                this.dcDenominazione = new DataColumn("Denominazione", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDenominazione);
                this.dcKeyCodFis = new DataColumn("KeyCodFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcKeyCodFis);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
            }

            /// <summary>
            /// Refills the column cache by name from the table's current Columns collection. A name
            /// the collection lacks makes the DataColumnCollection indexer return null for that
            /// field, and the matching row accessor would then have no column to index. So any
            /// renamed column must change in InitClass and here together.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcAC2_CodCom = base.Columns["AC2_CodCom"];
                this.dcAC2_Comune = base.Columns["AC2_Comune"];
                this.dcAC2_Foglio = base.Columns["AC2_Foglio"];
                this.dcAC2_PartC1 = base.Columns["AC2_PartC1"];
                this.dcAC2_PartC2 = base.Columns["AC2_PartC2"];
                this.dcAC2_SubAlt = base.Columns["AC2_SubAlt"];
                this.dcAC2_TerUrb = base.Columns["AC2_TerUrb"];
                this.dcAC2_UrbCom = base.Columns["AC2_UrbCom"];
                this.dcAC3_AccCodPro = base.Columns["AC3_AccCodPro"];
                this.dcAC3_AccData = base.Columns["AC3_AccData"];
                this.dcAC3_AccDesPro = base.Columns["AC3_AccDesPro"];
                this.dcAC3_AccNum = base.Columns["AC3_AccNum"];
                this.dcChiaveMov = base.Columns["ChiaveMov"];
                this.dcCodFis = base.Columns["CodFis"];
                this.dcDenominazione = base.Columns["Denominazione"];
                this.dcKeyCodFis = base.Columns["KeyCodFis"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
            }

            /// <summary>
            /// Each ...Column property exposes one cached column. The row class uses it twice per
            /// access: as the cell index and, through ColumnName, as the name passed to the field
            /// helpers.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn AC2_CodComColumn
            {
                get { return this.dcAC2_CodCom; }
            }

            public DataColumn AC2_ComuneColumn
            {
                get { return this.dcAC2_Comune; }
            }

            /// <summary>
            /// From AC2_Foglio onward, several properties return the Decimal columns. Their row
            /// accessors use GetFieldDec, not the string helper.
            /// </summary>
            public DataColumn AC2_FoglioColumn
            {
                get { return this.dcAC2_Foglio; }
            }

            public DataColumn AC2_PartC1Column
            {
                get { return this.dcAC2_PartC1; }
            }

            public DataColumn AC2_PartC2Column
            {
                get { return this.dcAC2_PartC2; }
            }

            public DataColumn AC2_SubAltColumn
            {
                get { return this.dcAC2_SubAlt; }
            }

            /// <summary>
            /// This is the one Int16 column; its row property is typed short and read through
            /// GetFieldShort.
            /// </summary>
            public DataColumn AC2_TerUrbColumn
            {
                get { return this.dcAC2_TerUrb; }
            }

            public DataColumn AC2_UrbComColumn
            {
                get { return this.dcAC2_UrbCom; }
            }

            public DataColumn AC3_AccCodProColumn
            {
                get { return this.dcAC3_AccCodPro; }
            }

            public DataColumn AC3_AccDataColumn
            {
                get { return this.dcAC3_AccData; }
            }

            public DataColumn AC3_AccDesProColumn
            {
                get { return this.dcAC3_AccDesPro; }
            }

            public DataColumn AC3_AccNumColumn
            {
                get { return this.dcAC3_AccNum; }
            }

            public DataColumn ChiaveMovColumn
            {
                get { return this.dcChiaveMov; }
            }

            public DataColumn CodFisColumn
            {
                get { return this.dcCodFis; }
            }

            public DataColumn DenominazioneColumn
            {
                get { return this.dcDenominazione; }
            }

            public DataColumn KeyCodFisColumn
            {
                get { return this.dcKeyCodFis; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// This is the only Int32 column; its row property is typed int and read through
            /// GetFieldInt.
            /// </summary>
            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            /// <summary>
            /// Mirrors Rows.Count. Rows marked Deleted stay in the Rows collection until
            /// AcceptChanges, so they are counted too.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Casts the DataRowCollection entry to the typed row. The cast holds because
            /// NewRowFromBuilder creates every row as _760_081Row. An index outside 0..Count-1
            /// throws IndexOutOfRangeException from the collection. For example, with Count 3,
            /// index 3 throws.
            /// </summary>
            public _760_081Row this[int index]
            {
                get { return (_760_081Row)this.Rows[index]; }
            }

            /// <summary>
            /// Re-binds the column cache on the cloned table, the same reason the data set's Clone
            /// calls InitVars. Otherwise the clone's fields would still point at this table's
            /// columns.
            /// </summary>
            public override DataTable Clone()
            {
                _760_081DataTable cln = (_760_081DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// NewRow goes through NewRowFromBuilder, so the result is always a _760_081Row. It is
            /// detached and carries the table's schema, but it is not in Rows until Add_760_081Row
            /// is called.
            /// </summary>
            public _760_081Row New_760_081Row()
            {
                return (_760_081Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add attaches the row and marks it Added. A row that already belongs to a table,
            /// this one or another, makes Rows.Add throw ArgumentException.
            /// </summary>
            public void Add_760_081Row(_760_081Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Enumerates Rows directly, so each item is a DataRow, including Deleted ones. A
            /// foreach with a _760_081Row loop variable casts each item, and for rows of this table
            /// that cast succeeds.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this whenever it makes a row for this table, such as NewRow or
            /// loading data. That is why every cast to _760_081Row in this file is valid.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_081Row(builder);
            }

            /// <summary>
            /// The framework uses this type when it builds arrays of rows for this table, so such
            /// arrays are typed as _760_081Row arrays.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_081Row);
            }
        }

        public partial class _760_081Row : DataRowBase
        {
            /// <summary>
            /// Caches the owning table in typed form so each accessor can reach its column
            /// properties without casting Table again.
            /// </summary>
            private _760_081DataTable dt760_081;

            /// <summary>
            /// The builder gives the row its table before the body runs. The cast succeeds because
            /// this internal constructor is invoked only from _760_081DataTable.NewRowFromBuilder
            /// in the code shown.
            /// </summary>
            internal _760_081Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_081 = (_760_081DataTable)this.Table;
            }

            /// <summary>
            /// Every property below follows one pattern. The getter passes the raw cell value and
            /// the column name to a typed helper, which does any conversion or handling of DBNull.
            /// The setter reads the current cell into objValue and hands it by reference, with the
            /// new value and the column name, to SetField. It then writes back whatever objValue
            /// holds. That last write goes through the DataRow indexer, which checks the value
            /// against the column type.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_081.ChiaveCustomColumn], this.dt760_081.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_081.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_081.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// The same string pattern as ChiaveCustom, here on the ChiavePadre column.
            /// </summary>
            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_081.ChiavePadreColumn], this.dt760_081.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_081.ChiavePadreColumn.ColumnName);
                    this[this.dt760_081.ChiavePadreColumn] = objValue;
                }
            }

            public string AC2_CodCom
            {
                get { return this.GetFieldString(this[this.dt760_081.AC2_CodComColumn], this.dt760_081.AC2_CodComColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.AC2_CodComColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC2_CodComColumn.ColumnName);
                    this[this.dt760_081.AC2_CodComColumn] = objValue;
                }
            }

            public string AC2_Comune
            {
                get { return this.GetFieldString(this[this.dt760_081.AC2_ComuneColumn], this.dt760_081.AC2_ComuneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.AC2_ComuneColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC2_ComuneColumn.ColumnName);
                    this[this.dt760_081.AC2_ComuneColumn] = objValue;
                }
            }

            /// <summary>
            /// The decimal getters pass GetFieldDec a third argument of literal false, the same in
            /// all six. The setter takes a decimal, which matches the column's Decimal type, so the
            /// write-back stores it without narrowing.
            /// </summary>
            public decimal AC2_Foglio
            {
                get { return this.GetFieldDec(this[this.dt760_081.AC2_FoglioColumn], this.dt760_081.AC2_FoglioColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_081.AC2_FoglioColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC2_FoglioColumn.ColumnName);
                    this[this.dt760_081.AC2_FoglioColumn] = objValue;
                }
            }

            public decimal AC2_PartC1
            {
                get { return this.GetFieldDec(this[this.dt760_081.AC2_PartC1Column], this.dt760_081.AC2_PartC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_081.AC2_PartC1Column];
                    this.SetField(ref objValue, value, this.dt760_081.AC2_PartC1Column.ColumnName);
                    this[this.dt760_081.AC2_PartC1Column] = objValue;
                }
            }

            public decimal AC2_PartC2
            {
                get { return this.GetFieldDec(this[this.dt760_081.AC2_PartC2Column], this.dt760_081.AC2_PartC2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_081.AC2_PartC2Column];
                    this.SetField(ref objValue, value, this.dt760_081.AC2_PartC2Column.ColumnName);
                    this[this.dt760_081.AC2_PartC2Column] = objValue;
                }
            }

            public decimal AC2_SubAlt
            {
                get { return this.GetFieldDec(this[this.dt760_081.AC2_SubAltColumn], this.dt760_081.AC2_SubAltColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_081.AC2_SubAltColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC2_SubAltColumn.ColumnName);
                    this[this.dt760_081.AC2_SubAltColumn] = objValue;
                }
            }

            /// <summary>
            /// The column is Int16 and the property is short, so the setter can only supply values
            /// from -32768 to 32767. A value written to the cell by other means must still convert
            /// to Int16, or the DataRow indexer throws.
            /// </summary>
            public short AC2_TerUrb
            {
                get { return this.GetFieldShort(this[this.dt760_081.AC2_TerUrbColumn], this.dt760_081.AC2_TerUrbColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.AC2_TerUrbColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC2_TerUrbColumn.ColumnName);
                    this[this.dt760_081.AC2_TerUrbColumn] = objValue;
                }
            }

            public decimal AC2_UrbCom
            {
                get { return this.GetFieldDec(this[this.dt760_081.AC2_UrbComColumn], this.dt760_081.AC2_UrbComColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_081.AC2_UrbComColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC2_UrbComColumn.ColumnName);
                    this[this.dt760_081.AC2_UrbComColumn] = objValue;
                }
            }

            /// <summary>
            /// The three AC3_ text fields, AccCodPro, AccData and AccDesPro, all use the string
            /// pattern. For AC3_AccData, whatever text SetField leaves in objValue is stored as is.
            /// </summary>
            public string AC3_AccCodPro
            {
                get { return this.GetFieldString(this[this.dt760_081.AC3_AccCodProColumn], this.dt760_081.AC3_AccCodProColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.AC3_AccCodProColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC3_AccCodProColumn.ColumnName);
                    this[this.dt760_081.AC3_AccCodProColumn] = objValue;
                }
            }

            public string AC3_AccData
            {
                get { return this.GetFieldString(this[this.dt760_081.AC3_AccDataColumn], this.dt760_081.AC3_AccDataColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.AC3_AccDataColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC3_AccDataColumn.ColumnName);
                    this[this.dt760_081.AC3_AccDataColumn] = objValue;
                }
            }

            public string AC3_AccDesPro
            {
                get { return this.GetFieldString(this[this.dt760_081.AC3_AccDesProColumn], this.dt760_081.AC3_AccDesProColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.AC3_AccDesProColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC3_AccDesProColumn.ColumnName);
                    this[this.dt760_081.AC3_AccDesProColumn] = objValue;
                }
            }

            /// <summary>
            /// This is the last Decimal column, with the same GetFieldDec call and literal false as
            /// the AC2_ decimals.
            /// </summary>
            public decimal AC3_AccNum
            {
                get { return this.GetFieldDec(this[this.dt760_081.AC3_AccNumColumn], this.dt760_081.AC3_AccNumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_081.AC3_AccNumColumn];
                    this.SetField(ref objValue, value, this.dt760_081.AC3_AccNumColumn.ColumnName);
                    this[this.dt760_081.AC3_AccNumColumn] = objValue;
                }
            }

            /// <summary>
            /// From here on, the fields go back to strings up to Sys_NumArc. The getters and
            /// setters use the string helper and the column name for error context in the same way.
            /// </summary>
            public string ChiaveMov
            {
                get { return this.GetFieldString(this[this.dt760_081.ChiaveMovColumn], this.dt760_081.ChiaveMovColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.ChiaveMovColumn];
                    this.SetField(ref objValue, value, this.dt760_081.ChiaveMovColumn.ColumnName);
                    this[this.dt760_081.ChiaveMovColumn] = objValue;
                }
            }

            public string CodFis
            {
                get { return this.GetFieldString(this[this.dt760_081.CodFisColumn], this.dt760_081.CodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.CodFisColumn];
                    this.SetField(ref objValue, value, this.dt760_081.CodFisColumn.ColumnName);
                    this[this.dt760_081.CodFisColumn] = objValue;
                }
            }

            public string Denominazione
            {
                get { return this.GetFieldString(this[this.dt760_081.DenominazioneColumn], this.dt760_081.DenominazioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.DenominazioneColumn];
                    this.SetField(ref objValue, value, this.dt760_081.DenominazioneColumn.ColumnName);
                    this[this.dt760_081.DenominazioneColumn] = objValue;
                }
            }

            public string KeyCodFis
            {
                get { return this.GetFieldString(this[this.dt760_081.KeyCodFisColumn], this.dt760_081.KeyCodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.KeyCodFisColumn];
                    this.SetField(ref objValue, value, this.dt760_081.KeyCodFisColumn.ColumnName);
                    this[this.dt760_081.KeyCodFisColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumArc is a String column even though it sits beside the Int32 Sys_NumDic, so
            /// the two Sys_ fields read through different helpers.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_081.Sys_NumArcColumn], this.dt760_081.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_081.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_081.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// The column is Int32 and the property is int, so this is the only accessor that uses
            /// GetFieldInt. Its setter, like the others, stores the object SetField leaves in
            /// objValue through the indexer, which accepts it only if it converts to Int32.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_081.Sys_NumDicColumn], this.dt760_081.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_081.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_081.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_081.Sys_NumDicColumn] = objValue;
                }
            }
        }
    }
}
