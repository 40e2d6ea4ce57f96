// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_031 : DataSetBase
    {
        /// <summary>
        /// Cached typed table, set by InitClass and found again by name in InitVars, so on a clone
        /// it refers to the clone's own table.
        /// </summary>
        private _760_031DataTable dt760_031;

        public ds760_031() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // The set name is fixed here. The single table added below gets its name "760_031" and
            // all 88 of its columns from its own constructor.
            this.DataSetName = "ds760_031";
            this.dt760_031 = new _760_031DataTable();
            base.Tables.Add(this.dt760_031);
        }

        internal void InitVars()
        {
            // Looks up by the same name the table constructor passes to its base. If nothing in
            // Tables has that name, the field becomes null and the column rebind is skipped. A
            // table of another type under that name makes the cast throw.
            this.dt760_031 = (_760_031DataTable)base.Tables["760_031"];
            if (this.dt760_031 != null) this.dt760_031.InitVars();
        }

        public override DataSet Clone()
        {
            // Clone copies tables and columns but no rows. InitVars then makes the copy's cached
            // table and column fields match the objects the copy holds under those names.
            ds760_031 cln = (ds760_031)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_031DataTable _760_031
        {
            // The typed entry point to the table. Callers reach rows and columns only through this
            // property or through Tables["760_031"].
            get { return this.dt760_031; }
        }

        public partial class _760_031DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One field per column, 88 in all. InitClass creates them and InitVars reads them
            /// again by name, so each field is the object in this table's Columns that the row
            /// accessors index by.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            /// <summary>
            /// Int64 column placed after the two key-like string columns, so its ordinal is 2.
            /// </summary>
            private DataColumn dcAvviam_EccRes;
            /// <summary>
            /// The five-column EC groups start here. Groups EC8 through EC18 each hold Bar, Dec,
            /// EccPreg, Man and ValFis, in that order.
            /// </summary>
            private DataColumn dcEC10_Bar;
            private DataColumn dcEC10_Dec;
            private DataColumn dcEC10_EccPreg;
            private DataColumn dcEC10_Man;
            private DataColumn dcEC10_ValFis;
            private DataColumn dcEC11_Bar;
            private DataColumn dcEC11_Dec;
            private DataColumn dcEC11_EccPreg;
            private DataColumn dcEC11_Man;
            private DataColumn dcEC11_ValFis;
            private DataColumn dcEC13_Bar;
            private DataColumn dcEC13_Dec;
            private DataColumn dcEC13_EccPreg;
            private DataColumn dcEC13_Man;
            private DataColumn dcEC13_ValFis;
            private DataColumn dcEC14_Bar;
            private DataColumn dcEC14_Dec;
            private DataColumn dcEC14_EccPreg;
            private DataColumn dcEC14_Man;
            private DataColumn dcEC14_ValFis;
            private DataColumn dcEC15_Bar;
            private DataColumn dcEC15_Dec;
            private DataColumn dcEC15_EccPreg;
            private DataColumn dcEC15_Man;
            private DataColumn dcEC15_ValFis;
            private DataColumn dcEC16_Bar;
            private DataColumn dcEC16_Dec;
            private DataColumn dcEC16_EccPreg;
            private DataColumn dcEC16_Man;
            private DataColumn dcEC16_ValFis;
            private DataColumn dcEC17_Bar;
            private DataColumn dcEC17_Dec;
            private DataColumn dcEC17_EccPreg;
            private DataColumn dcEC17_Man;
            private DataColumn dcEC17_ValFis;
            private DataColumn dcEC18_Bar;
            private DataColumn dcEC18_Dec;
            private DataColumn dcEC18_EccPreg;
            private DataColumn dcEC18_Man;
            private DataColumn dcEC18_ValFis;
            /// <summary>
            /// Groups EC1 through EC6 hold ValCiv in the slot where the other groups hold Man. No
            /// group defines both names, and no group is numbered 7 or 12.
            /// </summary>
            private DataColumn dcEC1_Bar;
            private DataColumn dcEC1_Dec;
            private DataColumn dcEC1_EccPreg;
            private DataColumn dcEC1_ValCiv;
            private DataColumn dcEC1_ValFis;
            private DataColumn dcEC2_Bar;
            private DataColumn dcEC2_Dec;
            private DataColumn dcEC2_EccPreg;
            private DataColumn dcEC2_ValCiv;
            private DataColumn dcEC2_ValFis;
            private DataColumn dcEC3_Bar;
            private DataColumn dcEC3_Dec;
            private DataColumn dcEC3_EccPreg;
            private DataColumn dcEC3_ValCiv;
            private DataColumn dcEC3_ValFis;
            private DataColumn dcEC4_Bar;
            private DataColumn dcEC4_Dec;
            private DataColumn dcEC4_EccPreg;
            private DataColumn dcEC4_ValCiv;
            private DataColumn dcEC4_ValFis;
            private DataColumn dcEC5_Bar;
            private DataColumn dcEC5_Dec;
            private DataColumn dcEC5_EccPreg;
            private DataColumn dcEC5_ValCiv;
            private DataColumn dcEC5_ValFis;
            private DataColumn dcEC6_Bar;
            private DataColumn dcEC6_Dec;
            private DataColumn dcEC6_EccPreg;
            private DataColumn dcEC6_ValCiv;
            private DataColumn dcEC6_ValFis;
            private DataColumn dcEC8_Bar;
            private DataColumn dcEC8_Dec;
            private DataColumn dcEC8_EccPreg;
            private DataColumn dcEC8_Man;
            private DataColumn dcEC8_ValFis;
            private DataColumn dcEC9_Bar;
            private DataColumn dcEC9_Dec;
            private DataColumn dcEC9_EccPreg;
            private DataColumn dcEC9_Man;
            private DataColumn dcEC9_ValFis;
            /// <summary>
            /// The five trailing columns, ForzaDati through TipoInsSezI, take ordinals 83 to 87.
            /// </summary>
            private DataColumn dcForzaDati;
            private DataColumn dcMarchi_EccRes;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcTipoInsSezI;

            /// <summary>
            /// The name passed to the base is the key that ds760_031.InitVars uses to find this
            /// table again.
            /// </summary>
            internal _760_031DataTable() : base("760_031")
            {
                this.InitClass();
                // Set after InitClass has added all columns, with the same two values used by the
                // 760_029 table.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// The order of the Columns.Add calls fixes each column's ordinal, from 0 to 87.
            /// Reordering them changes every ordinal, and with it the positional layout of
            /// ItemArray.
            /// </summary>
            private void InitClass()
            {
                // Every column here has a null expression, so it stores a value and is not
                // computed, and it is written as an XML element. With the default AllowDBNull and
                // DefaultValue, a new row holds DBNull in every column until that column is set.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                // Ordinal 2. From here the names follow ordinal string order, so "EC10_Bar" comes
                // before "EC1_Bar" because '0' sorts before '_'.
                this.dcAvviam_EccRes = new DataColumn("Avviam_EccRes", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAvviam_EccRes);
                // EC10 group at ordinals 3 to 7. Bar is the group's only String column, and Dec,
                // EccPreg, Man and ValFis are Int64.
                this.dcEC10_Bar = new DataColumn("EC10_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC10_Bar);
                this.dcEC10_Dec = new DataColumn("EC10_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC10_Dec);
                this.dcEC10_EccPreg = new DataColumn("EC10_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC10_EccPreg);
                this.dcEC10_Man = new DataColumn("EC10_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC10_Man);
                this.dcEC10_ValFis = new DataColumn("EC10_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC10_ValFis);
                // EC11 group at ordinals 8 to 12, with the same five names and types as EC10.
                this.dcEC11_Bar = new DataColumn("EC11_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC11_Bar);
                this.dcEC11_Dec = new DataColumn("EC11_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC11_Dec);
                this.dcEC11_EccPreg = new DataColumn("EC11_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC11_EccPreg);
                this.dcEC11_Man = new DataColumn("EC11_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC11_Man);
                this.dcEC11_ValFis = new DataColumn("EC11_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC11_ValFis);
                // EC13 group at ordinals 13 to 17. It follows EC11 directly because no EC12
                // columns are defined.
                this.dcEC13_Bar = new DataColumn("EC13_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC13_Bar);
                this.dcEC13_Dec = new DataColumn("EC13_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC13_Dec);
                this.dcEC13_EccPreg = new DataColumn("EC13_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC13_EccPreg);
                this.dcEC13_Man = new DataColumn("EC13_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC13_Man);
                this.dcEC13_ValFis = new DataColumn("EC13_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC13_ValFis);
                // EC14 group at ordinals 18 to 22, again one String Bar and four Int64 columns.
                this.dcEC14_Bar = new DataColumn("EC14_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC14_Bar);
                this.dcEC14_Dec = new DataColumn("EC14_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC14_Dec);
                this.dcEC14_EccPreg = new DataColumn("EC14_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC14_EccPreg);
                this.dcEC14_Man = new DataColumn("EC14_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC14_Man);
                this.dcEC14_ValFis = new DataColumn("EC14_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC14_ValFis);
                // EC15 group at ordinals 23 to 27.
                this.dcEC15_Bar = new DataColumn("EC15_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC15_Bar);
                this.dcEC15_Dec = new DataColumn("EC15_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC15_Dec);
                this.dcEC15_EccPreg = new DataColumn("EC15_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC15_EccPreg);
                this.dcEC15_Man = new DataColumn("EC15_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC15_Man);
                this.dcEC15_ValFis = new DataColumn("EC15_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC15_ValFis);
                // EC16 group at ordinals 28 to 32.
                this.dcEC16_Bar = new DataColumn("EC16_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC16_Bar);
                this.dcEC16_Dec = new DataColumn("EC16_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC16_Dec);
                this.dcEC16_EccPreg = new DataColumn("EC16_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC16_EccPreg);
                this.dcEC16_Man = new DataColumn("EC16_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC16_Man);
                this.dcEC16_ValFis = new DataColumn("EC16_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC16_ValFis);
                // EC17 group at ordinals 33 to 37.
                this.dcEC17_Bar = new DataColumn("EC17_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC17_Bar);
                this.dcEC17_Dec = new DataColumn("EC17_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC17_Dec);
                this.dcEC17_EccPreg = new DataColumn("EC17_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC17_EccPreg);
                this.dcEC17_Man = new DataColumn("EC17_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC17_Man);
                this.dcEC17_ValFis = new DataColumn("EC17_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC17_ValFis);
                // EC18 group at ordinals 38 to 42, the last group that uses Man.
                this.dcEC18_Bar = new DataColumn("EC18_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC18_Bar);
                this.dcEC18_Dec = new DataColumn("EC18_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC18_Dec);
                this.dcEC18_EccPreg = new DataColumn("EC18_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC18_EccPreg);
                this.dcEC18_Man = new DataColumn("EC18_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC18_Man);
                this.dcEC18_ValFis = new DataColumn("EC18_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC18_ValFis);
                // EC1 group at ordinals 43 to 47. Here ValCiv takes ordinal 46, the slot where the
                // Man groups put Man.
                this.dcEC1_Bar = new DataColumn("EC1_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC1_Bar);
                this.dcEC1_Dec = new DataColumn("EC1_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC1_Dec);
                this.dcEC1_EccPreg = new DataColumn("EC1_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC1_EccPreg);
                this.dcEC1_ValCiv = new DataColumn("EC1_ValCiv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC1_ValCiv);
                this.dcEC1_ValFis = new DataColumn("EC1_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC1_ValFis);
                // EC2 group at ordinals 48 to 52, with ValCiv at 51.
                this.dcEC2_Bar = new DataColumn("EC2_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC2_Bar);
                this.dcEC2_Dec = new DataColumn("EC2_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC2_Dec);
                this.dcEC2_EccPreg = new DataColumn("EC2_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC2_EccPreg);
                this.dcEC2_ValCiv = new DataColumn("EC2_ValCiv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC2_ValCiv);
                this.dcEC2_ValFis = new DataColumn("EC2_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC2_ValFis);
                // EC3 group at ordinals 53 to 57, with ValCiv at 56.
                this.dcEC3_Bar = new DataColumn("EC3_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC3_Bar);
                this.dcEC3_Dec = new DataColumn("EC3_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC3_Dec);
                this.dcEC3_EccPreg = new DataColumn("EC3_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC3_EccPreg);
                this.dcEC3_ValCiv = new DataColumn("EC3_ValCiv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC3_ValCiv);
                this.dcEC3_ValFis = new DataColumn("EC3_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC3_ValFis);
                // EC4 group at ordinals 58 to 62, with ValCiv at 61.
                this.dcEC4_Bar = new DataColumn("EC4_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC4_Bar);
                this.dcEC4_Dec = new DataColumn("EC4_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC4_Dec);
                this.dcEC4_EccPreg = new DataColumn("EC4_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC4_EccPreg);
                this.dcEC4_ValCiv = new DataColumn("EC4_ValCiv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC4_ValCiv);
                this.dcEC4_ValFis = new DataColumn("EC4_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC4_ValFis);
                // EC5 group at ordinals 63 to 67, with ValCiv at 66.
                this.dcEC5_Bar = new DataColumn("EC5_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC5_Bar);
                this.dcEC5_Dec = new DataColumn("EC5_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC5_Dec);
                this.dcEC5_EccPreg = new DataColumn("EC5_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC5_EccPreg);
                this.dcEC5_ValCiv = new DataColumn("EC5_ValCiv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC5_ValCiv);
                this.dcEC5_ValFis = new DataColumn("EC5_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC5_ValFis);
                // EC6 group at ordinals 68 to 72, the last ValCiv group. The next group is EC8,
                // because no EC7 columns are defined.
                this.dcEC6_Bar = new DataColumn("EC6_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC6_Bar);
                this.dcEC6_Dec = new DataColumn("EC6_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC6_Dec);
                this.dcEC6_EccPreg = new DataColumn("EC6_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC6_EccPreg);
                this.dcEC6_ValCiv = new DataColumn("EC6_ValCiv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC6_ValCiv);
                this.dcEC6_ValFis = new DataColumn("EC6_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC6_ValFis);
                // EC8 group at ordinals 73 to 77. It uses Man again, like EC10 to EC18.
                this.dcEC8_Bar = new DataColumn("EC8_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC8_Bar);
                this.dcEC8_Dec = new DataColumn("EC8_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC8_Dec);
                this.dcEC8_EccPreg = new DataColumn("EC8_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC8_EccPreg);
                this.dcEC8_Man = new DataColumn("EC8_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC8_Man);
                this.dcEC8_ValFis = new DataColumn("EC8_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC8_ValFis);
                // EC9 group at ordinals 78 to 82, the last five-column group.
                this.dcEC9_Bar = new DataColumn("EC9_Bar", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEC9_Bar);
                this.dcEC9_Dec = new DataColumn("EC9_Dec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC9_Dec);
                this.dcEC9_EccPreg = new DataColumn("EC9_EccPreg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC9_EccPreg);
                this.dcEC9_Man = new DataColumn("EC9_Man", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC9_Man);
                this.dcEC9_ValFis = new DataColumn("EC9_ValFis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEC9_ValFis);
                // ForzaDati is a String column at ordinal 83.
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                // Marchi_EccRes is an Int64 column at ordinal 84, the same type as Avviam_EccRes
                // at ordinal 2.
                this.dcMarchi_EccRes = new DataColumn("Marchi_EccRes", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcMarchi_EccRes);
                // Sys_NumArc is a String column at ordinal 85. MaxLength is left at its default,
                // so values of any length are accepted.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic at ordinal 86 is the table's only Int32 column. The row property that
                // maps to it is an int, not a long.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // TipoInsSezI at ordinal 87 is the table's only Int16 column. Its row property is
                // a short.
                this.dcTipoInsSezI = new DataColumn("TipoInsSezI", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoInsSezI);
            }

            /// <summary>
            /// Reads every field again by the name given in InitClass. A name not present in
            /// Columns makes DataColumnCollection return null. Any row accessor that then reads
            /// .ColumnName on that field throws NullReferenceException, so a column renamed in only
            /// one of the two methods breaks only on clones.
            /// </summary>
            internal void InitVars()
            {
                // The two string columns at ordinals 0 and 1 are bound first, mirroring the order
                // in InitClass. Only the names matter for this lookup, not the order.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcAvviam_EccRes = base.Columns["Avviam_EccRes"];
                this.dcEC10_Bar = base.Columns["EC10_Bar"];
                this.dcEC10_Dec = base.Columns["EC10_Dec"];
                this.dcEC10_EccPreg = base.Columns["EC10_EccPreg"];
                this.dcEC10_Man = base.Columns["EC10_Man"];
                this.dcEC10_ValFis = base.Columns["EC10_ValFis"];
                this.dcEC11_Bar = base.Columns["EC11_Bar"];
                this.dcEC11_Dec = base.Columns["EC11_Dec"];
                this.dcEC11_EccPreg = base.Columns["EC11_EccPreg"];
                this.dcEC11_Man = base.Columns["EC11_Man"];
                this.dcEC11_ValFis = base.Columns["EC11_ValFis"];
                this.dcEC13_Bar = base.Columns["EC13_Bar"];
                this.dcEC13_Dec = base.Columns["EC13_Dec"];
                this.dcEC13_EccPreg = base.Columns["EC13_EccPreg"];
                this.dcEC13_Man = base.Columns["EC13_Man"];
                this.dcEC13_ValFis = base.Columns["EC13_ValFis"];
                this.dcEC14_Bar = base.Columns["EC14_Bar"];
                this.dcEC14_Dec = base.Columns["EC14_Dec"];
                this.dcEC14_EccPreg = base.Columns["EC14_EccPreg"];
                this.dcEC14_Man = base.Columns["EC14_Man"];
                this.dcEC14_ValFis = base.Columns["EC14_ValFis"];
                this.dcEC15_Bar = base.Columns["EC15_Bar"];
                this.dcEC15_Dec = base.Columns["EC15_Dec"];
                this.dcEC15_EccPreg = base.Columns["EC15_EccPreg"];
                this.dcEC15_Man = base.Columns["EC15_Man"];
                this.dcEC15_ValFis = base.Columns["EC15_ValFis"];
                this.dcEC16_Bar = base.Columns["EC16_Bar"];
                this.dcEC16_Dec = base.Columns["EC16_Dec"];
                this.dcEC16_EccPreg = base.Columns["EC16_EccPreg"];
                this.dcEC16_Man = base.Columns["EC16_Man"];
                this.dcEC16_ValFis = base.Columns["EC16_ValFis"];
                this.dcEC17_Bar = base.Columns["EC17_Bar"];
                this.dcEC17_Dec = base.Columns["EC17_Dec"];
                this.dcEC17_EccPreg = base.Columns["EC17_EccPreg"];
                this.dcEC17_Man = base.Columns["EC17_Man"];
                this.dcEC17_ValFis = base.Columns["EC17_ValFis"];
                this.dcEC18_Bar = base.Columns["EC18_Bar"];
                this.dcEC18_Dec = base.Columns["EC18_Dec"];
                this.dcEC18_EccPreg = base.Columns["EC18_EccPreg"];
                this.dcEC18_Man = base.Columns["EC18_Man"];
                this.dcEC18_ValFis = base.Columns["EC18_ValFis"];
                // EC1 to EC6 bind ValCiv here, and the other groups bind Man.
                this.dcEC1_Bar = base.Columns["EC1_Bar"];
                this.dcEC1_Dec = base.Columns["EC1_Dec"];
                this.dcEC1_EccPreg = base.Columns["EC1_EccPreg"];
                this.dcEC1_ValCiv = base.Columns["EC1_ValCiv"];
                this.dcEC1_ValFis = base.Columns["EC1_ValFis"];
                this.dcEC2_Bar = base.Columns["EC2_Bar"];
                this.dcEC2_Dec = base.Columns["EC2_Dec"];
                this.dcEC2_EccPreg = base.Columns["EC2_EccPreg"];
                this.dcEC2_ValCiv = base.Columns["EC2_ValCiv"];
                this.dcEC2_ValFis = base.Columns["EC2_ValFis"];
                this.dcEC3_Bar = base.Columns["EC3_Bar"];
                this.dcEC3_Dec = base.Columns["EC3_Dec"];
                this.dcEC3_EccPreg = base.Columns["EC3_EccPreg"];
                this.dcEC3_ValCiv = base.Columns["EC3_ValCiv"];
                this.dcEC3_ValFis = base.Columns["EC3_ValFis"];
                this.dcEC4_Bar = base.Columns["EC4_Bar"];
                this.dcEC4_Dec = base.Columns["EC4_Dec"];
                this.dcEC4_EccPreg = base.Columns["EC4_EccPreg"];
                this.dcEC4_ValCiv = base.Columns["EC4_ValCiv"];
                this.dcEC4_ValFis = base.Columns["EC4_ValFis"];
                this.dcEC5_Bar = base.Columns["EC5_Bar"];
                this.dcEC5_Dec = base.Columns["EC5_Dec"];
                this.dcEC5_EccPreg = base.Columns["EC5_EccPreg"];
                this.dcEC5_ValCiv = base.Columns["EC5_ValCiv"];
                this.dcEC5_ValFis = base.Columns["EC5_ValFis"];
                this.dcEC6_Bar = base.Columns["EC6_Bar"];
                this.dcEC6_Dec = base.Columns["EC6_Dec"];
                this.dcEC6_EccPreg = base.Columns["EC6_EccPreg"];
                this.dcEC6_ValCiv = base.Columns["EC6_ValCiv"];
                this.dcEC6_ValFis = base.Columns["EC6_ValFis"];
                this.dcEC8_Bar = base.Columns["EC8_Bar"];
                this.dcEC8_Dec = base.Columns["EC8_Dec"];
                this.dcEC8_EccPreg = base.Columns["EC8_EccPreg"];
                this.dcEC8_Man = base.Columns["EC8_Man"];
                this.dcEC8_ValFis = base.Columns["EC8_ValFis"];
                this.dcEC9_Bar = base.Columns["EC9_Bar"];
                this.dcEC9_Dec = base.Columns["EC9_Dec"];
                this.dcEC9_EccPreg = base.Columns["EC9_EccPreg"];
                this.dcEC9_Man = base.Columns["EC9_Man"];
                this.dcEC9_ValFis = base.Columns["EC9_ValFis"];
                // The trailing columns, bound by the same names used in InitClass.
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcMarchi_EccRes = base.Columns["Marchi_EccRes"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTipoInsSezI = base.Columns["TipoInsSezI"];
            }

            /// <summary>
            /// The column accessors below only return the cached fields. Row properties fetch their
            /// column through these on every get and set, so after InitVars they follow whatever
            /// objects the fields hold.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            /// <summary>
            /// Returns the Int64 column at ordinal 2, which Avviam_EccRes in the row class uses.
            /// </summary>
            public DataColumn Avviam_EccResColumn
            {
                get { return this.dcAvviam_EccRes; }
            }

            /// <summary>
            /// Accessors for the EC10 group, ordinals 3 to 7, begin here. Each group exposes its
            /// columns in the order they were added.
            /// </summary>
            public DataColumn EC10_BarColumn
            {
                get { return this.dcEC10_Bar; }
            }

            public DataColumn EC10_DecColumn
            {
                get { return this.dcEC10_Dec; }
            }

            public DataColumn EC10_EccPregColumn
            {
                get { return this.dcEC10_EccPreg; }
            }

            public DataColumn EC10_ManColumn
            {
                get { return this.dcEC10_Man; }
            }

            public DataColumn EC10_ValFisColumn
            {
                get { return this.dcEC10_ValFis; }
            }

            /// <summary>
            /// EC11 accessors, ordinals 8 to 12.
            /// </summary>
            public DataColumn EC11_BarColumn
            {
                get { return this.dcEC11_Bar; }
            }

            public DataColumn EC11_DecColumn
            {
                get { return this.dcEC11_Dec; }
            }

            public DataColumn EC11_EccPregColumn
            {
                get { return this.dcEC11_EccPreg; }
            }

            public DataColumn EC11_ManColumn
            {
                get { return this.dcEC11_Man; }
            }

            public DataColumn EC11_ValFisColumn
            {
                get { return this.dcEC11_ValFis; }
            }

            /// <summary>
            /// EC13 accessors, ordinals 13 to 17.
            /// </summary>
            public DataColumn EC13_BarColumn
            {
                get { return this.dcEC13_Bar; }
            }

            public DataColumn EC13_DecColumn
            {
                get { return this.dcEC13_Dec; }
            }

            public DataColumn EC13_EccPregColumn
            {
                get { return this.dcEC13_EccPreg; }
            }

            public DataColumn EC13_ManColumn
            {
                get { return this.dcEC13_Man; }
            }

            public DataColumn EC13_ValFisColumn
            {
                get { return this.dcEC13_ValFis; }
            }

            /// <summary>
            /// EC14 accessors, ordinals 18 to 22.
            /// </summary>
            public DataColumn EC14_BarColumn
            {
                get { return this.dcEC14_Bar; }
            }

            public DataColumn EC14_DecColumn
            {
                get { return this.dcEC14_Dec; }
            }

            public DataColumn EC14_EccPregColumn
            {
                get { return this.dcEC14_EccPreg; }
            }

            public DataColumn EC14_ManColumn
            {
                get { return this.dcEC14_Man; }
            }

            public DataColumn EC14_ValFisColumn
            {
                get { return this.dcEC14_ValFis; }
            }

            /// <summary>
            /// EC15 accessors, ordinals 23 to 27.
            /// </summary>
            public DataColumn EC15_BarColumn
            {
                get { return this.dcEC15_Bar; }
            }

            public DataColumn EC15_DecColumn
            {
                get { return this.dcEC15_Dec; }
            }

            public DataColumn EC15_EccPregColumn
            {
                get { return this.dcEC15_EccPreg; }
            }

            public DataColumn EC15_ManColumn
            {
                get { return this.dcEC15_Man; }
            }

            public DataColumn EC15_ValFisColumn
            {
                get { return this.dcEC15_ValFis; }
            }

            /// <summary>
            /// EC16 accessors, ordinals 28 to 32.
            /// </summary>
            public DataColumn EC16_BarColumn
            {
                get { return this.dcEC16_Bar; }
            }

            public DataColumn EC16_DecColumn
            {
                get { return this.dcEC16_Dec; }
            }

            public DataColumn EC16_EccPregColumn
            {
                get { return this.dcEC16_EccPreg; }
            }

            public DataColumn EC16_ManColumn
            {
                get { return this.dcEC16_Man; }
            }

            public DataColumn EC16_ValFisColumn
            {
                get { return this.dcEC16_ValFis; }
            }

            /// <summary>
            /// EC17 accessors, ordinals 33 to 37.
            /// </summary>
            public DataColumn EC17_BarColumn
            {
                get { return this.dcEC17_Bar; }
            }

            public DataColumn EC17_DecColumn
            {
                get { return this.dcEC17_Dec; }
            }

            public DataColumn EC17_EccPregColumn
            {
                get { return this.dcEC17_EccPreg; }
            }

            public DataColumn EC17_ManColumn
            {
                get { return this.dcEC17_Man; }
            }

            public DataColumn EC17_ValFisColumn
            {
                get { return this.dcEC17_ValFis; }
            }

            /// <summary>
            /// EC18 accessors, ordinals 38 to 42.
            /// </summary>
            public DataColumn EC18_BarColumn
            {
                get { return this.dcEC18_Bar; }
            }

            public DataColumn EC18_DecColumn
            {
                get { return this.dcEC18_Dec; }
            }

            public DataColumn EC18_EccPregColumn
            {
                get { return this.dcEC18_EccPreg; }
            }

            public DataColumn EC18_ManColumn
            {
                get { return this.dcEC18_Man; }
            }

            public DataColumn EC18_ValFisColumn
            {
                get { return this.dcEC18_ValFis; }
            }

            /// <summary>
            /// EC1 accessors, ordinals 43 to 47, the first group with a ValCiv accessor.
            /// </summary>
            public DataColumn EC1_BarColumn
            {
                get { return this.dcEC1_Bar; }
            }

            public DataColumn EC1_DecColumn
            {
                get { return this.dcEC1_Dec; }
            }

            public DataColumn EC1_EccPregColumn
            {
                get { return this.dcEC1_EccPreg; }
            }

            /// <summary>
            /// Returns the ValCiv column. EC1 to EC6 have this accessor in place of a Man accessor.
            /// </summary>
            public DataColumn EC1_ValCivColumn
            {
                get { return this.dcEC1_ValCiv; }
            }

            public DataColumn EC1_ValFisColumn
            {
                get { return this.dcEC1_ValFis; }
            }

            /// <summary>
            /// EC2 accessors, ordinals 48 to 52.
            /// </summary>
            public DataColumn EC2_BarColumn
            {
                get { return this.dcEC2_Bar; }
            }

            public DataColumn EC2_DecColumn
            {
                get { return this.dcEC2_Dec; }
            }

            public DataColumn EC2_EccPregColumn
            {
                get { return this.dcEC2_EccPreg; }
            }

            public DataColumn EC2_ValCivColumn
            {
                get { return this.dcEC2_ValCiv; }
            }

            public DataColumn EC2_ValFisColumn
            {
                get { return this.dcEC2_ValFis; }
            }

            /// <summary>
            /// EC3 accessors, ordinals 53 to 57.
            /// </summary>
            public DataColumn EC3_BarColumn
            {
                get { return this.dcEC3_Bar; }
            }

            public DataColumn EC3_DecColumn
            {
                get { return this.dcEC3_Dec; }
            }

            public DataColumn EC3_EccPregColumn
            {
                get { return this.dcEC3_EccPreg; }
            }

            public DataColumn EC3_ValCivColumn
            {
                get { return this.dcEC3_ValCiv; }
            }

            public DataColumn EC3_ValFisColumn
            {
                get { return this.dcEC3_ValFis; }
            }

            /// <summary>
            /// EC4 accessors, ordinals 58 to 62.
            /// </summary>
            public DataColumn EC4_BarColumn
            {
                get { return this.dcEC4_Bar; }
            }

            public DataColumn EC4_DecColumn
            {
                get { return this.dcEC4_Dec; }
            }

            public DataColumn EC4_EccPregColumn
            {
                get { return this.dcEC4_EccPreg; }
            }

            public DataColumn EC4_ValCivColumn
            {
                get { return this.dcEC4_ValCiv; }
            }

            public DataColumn EC4_ValFisColumn
            {
                get { return this.dcEC4_ValFis; }
            }

            /// <summary>
            /// EC5 accessors, ordinals 63 to 67.
            /// </summary>
            public DataColumn EC5_BarColumn
            {
                get { return this.dcEC5_Bar; }
            }

            public DataColumn EC5_DecColumn
            {
                get { return this.dcEC5_Dec; }
            }

            public DataColumn EC5_EccPregColumn
            {
                get { return this.dcEC5_EccPreg; }
            }

            public DataColumn EC5_ValCivColumn
            {
                get { return this.dcEC5_ValCiv; }
            }

            public DataColumn EC5_ValFisColumn
            {
                get { return this.dcEC5_ValFis; }
            }

            /// <summary>
            /// EC6 accessors, ordinals 68 to 72.
            /// </summary>
            public DataColumn EC6_BarColumn
            {
                get { return this.dcEC6_Bar; }
            }

            public DataColumn EC6_DecColumn
            {
                get { return this.dcEC6_Dec; }
            }

            public DataColumn EC6_EccPregColumn
            {
                get { return this.dcEC6_EccPreg; }
            }

            public DataColumn EC6_ValCivColumn
            {
                get { return this.dcEC6_ValCiv; }
            }

            public DataColumn EC6_ValFisColumn
            {
                get { return this.dcEC6_ValFis; }
            }

            /// <summary>
            /// EC8 accessors, ordinals 73 to 77, using Man again.
            /// </summary>
            public DataColumn EC8_BarColumn
            {
                get { return this.dcEC8_Bar; }
            }

            public DataColumn EC8_DecColumn
            {
                get { return this.dcEC8_Dec; }
            }

            public DataColumn EC8_EccPregColumn
            {
                get { return this.dcEC8_EccPreg; }
            }

            public DataColumn EC8_ManColumn
            {
                get { return this.dcEC8_Man; }
            }

            public DataColumn EC8_ValFisColumn
            {
                get { return this.dcEC8_ValFis; }
            }

            /// <summary>
            /// EC9 accessors, ordinals 78 to 82.
            /// </summary>
            public DataColumn EC9_BarColumn
            {
                get { return this.dcEC9_Bar; }
            }

            public DataColumn EC9_DecColumn
            {
                get { return this.dcEC9_Dec; }
            }

            public DataColumn EC9_EccPregColumn
            {
                get { return this.dcEC9_EccPreg; }
            }

            public DataColumn EC9_ManColumn
            {
                get { return this.dcEC9_Man; }
            }

            public DataColumn EC9_ValFisColumn
            {
                get { return this.dcEC9_ValFis; }
            }

            /// <summary>
            /// Accessors for the trailing columns, ordinals 83 to 87.
            /// </summary>
            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

            public DataColumn Marchi_EccResColumn
            {
                get { return this.dcMarchi_EccRes; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Returns the Int32 column. Its row property reads through GetFieldInt, not
            /// GetFieldlong.
            /// </summary>
            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            /// <summary>
            /// Returns the Int16 column. Its row property reads through GetFieldShort.
            /// </summary>
            public DataColumn TipoInsSezIColumn
            {
                get { return this.dcTipoInsSezI; }
            }

            public int Count
            {
                // Counts all rows in the collection, including those marked Deleted but not yet
                // accepted.
                get { return this.Rows.Count; }
            }

            public _760_031Row this[int index]
            {
                // DataRowCollection throws IndexOutOfRangeException when index is outside 0 to
                // Count - 1. For example, with Count 2, index 2 throws.
                get { return (_760_031Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                // The copy has the same 88 columns and no rows. InitVars realigns its column
                // fields so the copy's accessors return the copy's columns.
                _760_031DataTable cln = (_760_031DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_031Row New_760_031Row()
            {
                // The cast relies on NewRowFromBuilder. The returned row is detached, with DBNull
                // in every column, until Add_760_031Row is called.
                return (_760_031Row)this.NewRow();
            }

            public void Add_760_031Row(_760_031Row row)
            {
                // No primary key or unique constraint is defined, so any number of rows with equal
                // ChiaveCustom or ChiavePadre are accepted. Adding a row that already belongs to a
                // table throws ArgumentException.
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                // The enumerator yields DataRow objects. A foreach that declares _760_031Row casts
                // each one, which succeeds because every row comes from NewRowFromBuilder.
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                // DataTable.NewRow calls this, so each row this table creates is a _760_031Row.
                return new _760_031Row(builder);
            }

            protected override Type GetRowType()
            {
                // Tells DataTable which row type it creates, matching NewRowFromBuilder.
                return typeof(_760_031Row);
            }
        }

        public partial class _760_031Row : DataRowBase
        {
            /// <summary>
            /// The owning table, cached once in the constructor. Every property below reads its
            /// column through it.
            /// </summary>
            private _760_031DataTable dt760_031;

            internal _760_031Row(DataRowBuilder rb) : base(rb)
            {
                // The cast succeeds because only _760_031DataTable.NewRowFromBuilder constructs
                // this row type.
                this.dt760_031 = (_760_031DataTable)this.Table;
            }

            /// <summary>
            /// String column at ordinal 0. Each property in this class follows the same get and set
            /// shape: the raw cell and the column name go to a DataRowBase helper.
            /// </summary>
            public string ChiaveCustom
            {
                // The raw cell may be DBNull on a fresh row. GetFieldString in DataRowBase decides
                // what that becomes.
                get { return this.GetFieldString(this[this.dt760_031.ChiaveCustomColumn], this.dt760_031.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The current cell is read first and passed by ref, so SetField receives the
                    // old value, the new value and the column name together.
                    object objValue = this[this.dt760_031.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_031.ChiaveCustomColumn.ColumnName);
                    // This assignment stores whatever SetField left in objValue. On an Unchanged
                    // row it moves RowState to Modified, as any DataRow column write does.
                    this[this.dt760_031.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// String column at ordinal 1, read and written in the same way as ChiaveCustom.
            /// </summary>
            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_031.ChiavePadreColumn], this.dt760_031.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_031.ChiavePadreColumn.ColumnName);
                    this[this.dt760_031.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// Int64 column at ordinal 2. Every long getter in this class passes false as
            /// GetFieldlong's third argument.
            /// </summary>
            public long Avviam_EccRes
            {
                get { return this.GetFieldlong(this[this.dt760_031.Avviam_EccResColumn], this.dt760_031.Avviam_EccResColumn.ColumnName, false); }
                set
                {
                    // The boxed current Int64 value, or DBNull, is what SetField receives by ref
                    // alongside the long value.
                    object objValue = this[this.dt760_031.Avviam_EccResColumn];
                    this.SetField(ref objValue, value, this.dt760_031.Avviam_EccResColumn.ColumnName);
                    this[this.dt760_031.Avviam_EccResColumn] = objValue;
                }
            }

            /// <summary>
            /// EC10 string at ordinal 3. The property and column types are both string, so no
            /// conversion sits between them.
            /// </summary>
            public string EC10_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC10_BarColumn], this.dt760_031.EC10_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC10_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC10_BarColumn.ColumnName);
                    this[this.dt760_031.EC10_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC10 long at ordinal 4, mapped to an Int64 column, so any long value fits without
            /// narrowing.
            /// </summary>
            public long EC10_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC10_DecColumn], this.dt760_031.EC10_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC10_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC10_DecColumn.ColumnName);
                    this[this.dt760_031.EC10_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC10 long at ordinal 5, following the same getter and setter pattern as EC10_Dec.
            /// </summary>
            public long EC10_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC10_EccPregColumn], this.dt760_031.EC10_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC10_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC10_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC10_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC10 Man column, a long at ordinal 6. Groups EC8 to EC18 have this member where EC1
            /// to EC6 have ValCiv.
            /// </summary>
            public long EC10_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC10_ManColumn], this.dt760_031.EC10_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC10_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC10_ManColumn.ColumnName);
                    this[this.dt760_031.EC10_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC10 ValFis, a long at ordinal 7 and the last column of the group.
            /// </summary>
            public long EC10_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC10_ValFisColumn], this.dt760_031.EC10_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC10_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC10_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC10_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC11 string at ordinal 8, the first column of the EC11 group.
            /// </summary>
            public string EC11_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC11_BarColumn], this.dt760_031.EC11_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC11_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC11_BarColumn.ColumnName);
                    this[this.dt760_031.EC11_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC11 long at ordinal 9.
            /// </summary>
            public long EC11_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC11_DecColumn], this.dt760_031.EC11_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC11_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC11_DecColumn.ColumnName);
                    this[this.dt760_031.EC11_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC11 long at ordinal 10.
            /// </summary>
            public long EC11_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC11_EccPregColumn], this.dt760_031.EC11_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC11_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC11_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC11_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC11 Man, a long at ordinal 11.
            /// </summary>
            public long EC11_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC11_ManColumn], this.dt760_031.EC11_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC11_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC11_ManColumn.ColumnName);
                    this[this.dt760_031.EC11_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC11 ValFis, a long at ordinal 12. The next property is EC13, because this row has
            /// no EC12 members.
            /// </summary>
            public long EC11_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC11_ValFisColumn], this.dt760_031.EC11_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC11_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC11_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC11_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC13 string at ordinal 13.
            /// </summary>
            public string EC13_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC13_BarColumn], this.dt760_031.EC13_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC13_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC13_BarColumn.ColumnName);
                    this[this.dt760_031.EC13_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC13 long at ordinal 14.
            /// </summary>
            public long EC13_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC13_DecColumn], this.dt760_031.EC13_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC13_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC13_DecColumn.ColumnName);
                    this[this.dt760_031.EC13_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC13 long at ordinal 15.
            /// </summary>
            public long EC13_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC13_EccPregColumn], this.dt760_031.EC13_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC13_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC13_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC13_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC13 Man, a long at ordinal 16.
            /// </summary>
            public long EC13_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC13_ManColumn], this.dt760_031.EC13_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC13_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC13_ManColumn.ColumnName);
                    this[this.dt760_031.EC13_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC13 ValFis, a long at ordinal 17.
            /// </summary>
            public long EC13_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC13_ValFisColumn], this.dt760_031.EC13_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC13_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC13_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC13_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC14 string at ordinal 18.
            /// </summary>
            public string EC14_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC14_BarColumn], this.dt760_031.EC14_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC14_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC14_BarColumn.ColumnName);
                    this[this.dt760_031.EC14_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC14 long at ordinal 19.
            /// </summary>
            public long EC14_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC14_DecColumn], this.dt760_031.EC14_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC14_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC14_DecColumn.ColumnName);
                    this[this.dt760_031.EC14_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC14 long at ordinal 20.
            /// </summary>
            public long EC14_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC14_EccPregColumn], this.dt760_031.EC14_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC14_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC14_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC14_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC14 Man, a long at ordinal 21.
            /// </summary>
            public long EC14_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC14_ManColumn], this.dt760_031.EC14_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC14_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC14_ManColumn.ColumnName);
                    this[this.dt760_031.EC14_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC14 ValFis, a long at ordinal 22.
            /// </summary>
            public long EC14_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC14_ValFisColumn], this.dt760_031.EC14_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC14_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC14_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC14_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC15 string at ordinal 23.
            /// </summary>
            public string EC15_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC15_BarColumn], this.dt760_031.EC15_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC15_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC15_BarColumn.ColumnName);
                    this[this.dt760_031.EC15_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC15 long at ordinal 24.
            /// </summary>
            public long EC15_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC15_DecColumn], this.dt760_031.EC15_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC15_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC15_DecColumn.ColumnName);
                    this[this.dt760_031.EC15_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC15 long at ordinal 25.
            /// </summary>
            public long EC15_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC15_EccPregColumn], this.dt760_031.EC15_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC15_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC15_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC15_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC15 Man, a long at ordinal 26.
            /// </summary>
            public long EC15_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC15_ManColumn], this.dt760_031.EC15_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC15_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC15_ManColumn.ColumnName);
                    this[this.dt760_031.EC15_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC15 ValFis, a long at ordinal 27.
            /// </summary>
            public long EC15_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC15_ValFisColumn], this.dt760_031.EC15_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC15_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC15_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC15_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC16 string at ordinal 28.
            /// </summary>
            public string EC16_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC16_BarColumn], this.dt760_031.EC16_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC16_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC16_BarColumn.ColumnName);
                    this[this.dt760_031.EC16_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC16 long at ordinal 29.
            /// </summary>
            public long EC16_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC16_DecColumn], this.dt760_031.EC16_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC16_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC16_DecColumn.ColumnName);
                    this[this.dt760_031.EC16_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC16 long at ordinal 30.
            /// </summary>
            public long EC16_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC16_EccPregColumn], this.dt760_031.EC16_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC16_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC16_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC16_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC16 Man, a long at ordinal 31.
            /// </summary>
            public long EC16_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC16_ManColumn], this.dt760_031.EC16_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC16_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC16_ManColumn.ColumnName);
                    this[this.dt760_031.EC16_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC16 ValFis, a long at ordinal 32.
            /// </summary>
            public long EC16_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC16_ValFisColumn], this.dt760_031.EC16_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC16_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC16_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC16_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC17 string at ordinal 33.
            /// </summary>
            public string EC17_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC17_BarColumn], this.dt760_031.EC17_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC17_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC17_BarColumn.ColumnName);
                    this[this.dt760_031.EC17_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC17 long at ordinal 34.
            /// </summary>
            public long EC17_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC17_DecColumn], this.dt760_031.EC17_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC17_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC17_DecColumn.ColumnName);
                    this[this.dt760_031.EC17_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC17 long at ordinal 35.
            /// </summary>
            public long EC17_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC17_EccPregColumn], this.dt760_031.EC17_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC17_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC17_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC17_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC17 Man, a long at ordinal 36.
            /// </summary>
            public long EC17_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC17_ManColumn], this.dt760_031.EC17_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC17_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC17_ManColumn.ColumnName);
                    this[this.dt760_031.EC17_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC17 ValFis, a long at ordinal 37.
            /// </summary>
            public long EC17_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC17_ValFisColumn], this.dt760_031.EC17_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC17_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC17_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC17_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC18 string at ordinal 38.
            /// </summary>
            public string EC18_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC18_BarColumn], this.dt760_031.EC18_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC18_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC18_BarColumn.ColumnName);
                    this[this.dt760_031.EC18_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC18 long at ordinal 39.
            /// </summary>
            public long EC18_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC18_DecColumn], this.dt760_031.EC18_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC18_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC18_DecColumn.ColumnName);
                    this[this.dt760_031.EC18_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC18 long at ordinal 40.
            /// </summary>
            public long EC18_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC18_EccPregColumn], this.dt760_031.EC18_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC18_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC18_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC18_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC18 Man, a long at ordinal 41 and the last Man member before the ValCiv groups.
            /// </summary>
            public long EC18_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC18_ManColumn], this.dt760_031.EC18_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC18_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC18_ManColumn.ColumnName);
                    this[this.dt760_031.EC18_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC18 ValFis, a long at ordinal 42.
            /// </summary>
            public long EC18_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC18_ValFisColumn], this.dt760_031.EC18_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC18_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC18_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC18_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC1 string at ordinal 43. EC1 to EC6 follow EC18 because the columns were added in
            /// ordinal name order.
            /// </summary>
            public string EC1_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC1_BarColumn], this.dt760_031.EC1_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC1_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC1_BarColumn.ColumnName);
                    this[this.dt760_031.EC1_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC1 long at ordinal 44.
            /// </summary>
            public long EC1_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC1_DecColumn], this.dt760_031.EC1_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC1_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC1_DecColumn.ColumnName);
                    this[this.dt760_031.EC1_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC1 long at ordinal 45.
            /// </summary>
            public long EC1_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC1_EccPregColumn], this.dt760_031.EC1_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC1_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC1_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC1_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC1 ValCiv, a long at ordinal 46, in the slot a Man member takes in the EC8 to EC18
            /// groups.
            /// </summary>
            public long EC1_ValCiv
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC1_ValCivColumn], this.dt760_031.EC1_ValCivColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC1_ValCivColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC1_ValCivColumn.ColumnName);
                    this[this.dt760_031.EC1_ValCivColumn] = objValue;
                }
            }

            /// <summary>
            /// EC1 ValFis, a long at ordinal 47.
            /// </summary>
            public long EC1_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC1_ValFisColumn], this.dt760_031.EC1_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC1_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC1_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC1_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC2 string at ordinal 48.
            /// </summary>
            public string EC2_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC2_BarColumn], this.dt760_031.EC2_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC2_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC2_BarColumn.ColumnName);
                    this[this.dt760_031.EC2_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC2 long at ordinal 49.
            /// </summary>
            public long EC2_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC2_DecColumn], this.dt760_031.EC2_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC2_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC2_DecColumn.ColumnName);
                    this[this.dt760_031.EC2_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC2 long at ordinal 50.
            /// </summary>
            public long EC2_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC2_EccPregColumn], this.dt760_031.EC2_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC2_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC2_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC2_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC2 ValCiv, a long at ordinal 51.
            /// </summary>
            public long EC2_ValCiv
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC2_ValCivColumn], this.dt760_031.EC2_ValCivColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC2_ValCivColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC2_ValCivColumn.ColumnName);
                    this[this.dt760_031.EC2_ValCivColumn] = objValue;
                }
            }

            /// <summary>
            /// EC2 ValFis, a long at ordinal 52.
            /// </summary>
            public long EC2_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC2_ValFisColumn], this.dt760_031.EC2_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC2_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC2_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC2_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC3 string at ordinal 53.
            /// </summary>
            public string EC3_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC3_BarColumn], this.dt760_031.EC3_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC3_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC3_BarColumn.ColumnName);
                    this[this.dt760_031.EC3_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC3 long at ordinal 54.
            /// </summary>
            public long EC3_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC3_DecColumn], this.dt760_031.EC3_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC3_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC3_DecColumn.ColumnName);
                    this[this.dt760_031.EC3_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC3 long at ordinal 55.
            /// </summary>
            public long EC3_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC3_EccPregColumn], this.dt760_031.EC3_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC3_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC3_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC3_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC3 ValCiv, a long at ordinal 56.
            /// </summary>
            public long EC3_ValCiv
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC3_ValCivColumn], this.dt760_031.EC3_ValCivColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC3_ValCivColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC3_ValCivColumn.ColumnName);
                    this[this.dt760_031.EC3_ValCivColumn] = objValue;
                }
            }

            /// <summary>
            /// EC3 ValFis, a long at ordinal 57.
            /// </summary>
            public long EC3_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC3_ValFisColumn], this.dt760_031.EC3_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC3_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC3_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC3_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC4 string at ordinal 58.
            /// </summary>
            public string EC4_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC4_BarColumn], this.dt760_031.EC4_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC4_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC4_BarColumn.ColumnName);
                    this[this.dt760_031.EC4_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC4 long at ordinal 59.
            /// </summary>
            public long EC4_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC4_DecColumn], this.dt760_031.EC4_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC4_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC4_DecColumn.ColumnName);
                    this[this.dt760_031.EC4_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC4 long at ordinal 60.
            /// </summary>
            public long EC4_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC4_EccPregColumn], this.dt760_031.EC4_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC4_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC4_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC4_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC4 ValCiv, a long at ordinal 61.
            /// </summary>
            public long EC4_ValCiv
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC4_ValCivColumn], this.dt760_031.EC4_ValCivColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC4_ValCivColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC4_ValCivColumn.ColumnName);
                    this[this.dt760_031.EC4_ValCivColumn] = objValue;
                }
            }

            /// <summary>
            /// EC4 ValFis, a long at ordinal 62.
            /// </summary>
            public long EC4_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC4_ValFisColumn], this.dt760_031.EC4_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC4_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC4_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC4_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC5 string at ordinal 63.
            /// </summary>
            public string EC5_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC5_BarColumn], this.dt760_031.EC5_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC5_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC5_BarColumn.ColumnName);
                    this[this.dt760_031.EC5_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC5 long at ordinal 64.
            /// </summary>
            public long EC5_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC5_DecColumn], this.dt760_031.EC5_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC5_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC5_DecColumn.ColumnName);
                    this[this.dt760_031.EC5_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC5 long at ordinal 65.
            /// </summary>
            public long EC5_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC5_EccPregColumn], this.dt760_031.EC5_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC5_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC5_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC5_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC5 ValCiv, a long at ordinal 66.
            /// </summary>
            public long EC5_ValCiv
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC5_ValCivColumn], this.dt760_031.EC5_ValCivColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC5_ValCivColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC5_ValCivColumn.ColumnName);
                    this[this.dt760_031.EC5_ValCivColumn] = objValue;
                }
            }

            /// <summary>
            /// EC5 ValFis, a long at ordinal 67.
            /// </summary>
            public long EC5_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC5_ValFisColumn], this.dt760_031.EC5_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC5_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC5_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC5_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC6 string at ordinal 68.
            /// </summary>
            public string EC6_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC6_BarColumn], this.dt760_031.EC6_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC6_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC6_BarColumn.ColumnName);
                    this[this.dt760_031.EC6_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC6 long at ordinal 69.
            /// </summary>
            public long EC6_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC6_DecColumn], this.dt760_031.EC6_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC6_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC6_DecColumn.ColumnName);
                    this[this.dt760_031.EC6_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC6 long at ordinal 70.
            /// </summary>
            public long EC6_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC6_EccPregColumn], this.dt760_031.EC6_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC6_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC6_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC6_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC6 ValCiv, a long at ordinal 71 and the last ValCiv member.
            /// </summary>
            public long EC6_ValCiv
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC6_ValCivColumn], this.dt760_031.EC6_ValCivColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC6_ValCivColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC6_ValCivColumn.ColumnName);
                    this[this.dt760_031.EC6_ValCivColumn] = objValue;
                }
            }

            /// <summary>
            /// EC6 ValFis, a long at ordinal 72. The next group is EC8, because this row has no EC7
            /// members.
            /// </summary>
            public long EC6_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC6_ValFisColumn], this.dt760_031.EC6_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC6_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC6_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC6_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC8 string at ordinal 73.
            /// </summary>
            public string EC8_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC8_BarColumn], this.dt760_031.EC8_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC8_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC8_BarColumn.ColumnName);
                    this[this.dt760_031.EC8_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC8 long at ordinal 74.
            /// </summary>
            public long EC8_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC8_DecColumn], this.dt760_031.EC8_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC8_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC8_DecColumn.ColumnName);
                    this[this.dt760_031.EC8_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC8 long at ordinal 75.
            /// </summary>
            public long EC8_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC8_EccPregColumn], this.dt760_031.EC8_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC8_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC8_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC8_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC8 Man, a long at ordinal 76.
            /// </summary>
            public long EC8_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC8_ManColumn], this.dt760_031.EC8_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC8_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC8_ManColumn.ColumnName);
                    this[this.dt760_031.EC8_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC8 ValFis, a long at ordinal 77.
            /// </summary>
            public long EC8_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC8_ValFisColumn], this.dt760_031.EC8_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC8_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC8_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC8_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// EC9 string at ordinal 78.
            /// </summary>
            public string EC9_Bar
            {
                get { return this.GetFieldString(this[this.dt760_031.EC9_BarColumn], this.dt760_031.EC9_BarColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.EC9_BarColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC9_BarColumn.ColumnName);
                    this[this.dt760_031.EC9_BarColumn] = objValue;
                }
            }

            /// <summary>
            /// EC9 long at ordinal 79.
            /// </summary>
            public long EC9_Dec
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC9_DecColumn], this.dt760_031.EC9_DecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC9_DecColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC9_DecColumn.ColumnName);
                    this[this.dt760_031.EC9_DecColumn] = objValue;
                }
            }

            /// <summary>
            /// EC9 long at ordinal 80.
            /// </summary>
            public long EC9_EccPreg
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC9_EccPregColumn], this.dt760_031.EC9_EccPregColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC9_EccPregColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC9_EccPregColumn.ColumnName);
                    this[this.dt760_031.EC9_EccPregColumn] = objValue;
                }
            }

            /// <summary>
            /// EC9 Man, a long at ordinal 81.
            /// </summary>
            public long EC9_Man
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC9_ManColumn], this.dt760_031.EC9_ManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC9_ManColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC9_ManColumn.ColumnName);
                    this[this.dt760_031.EC9_ManColumn] = objValue;
                }
            }

            /// <summary>
            /// EC9 ValFis, a long at ordinal 82 and the last member of the EC groups.
            /// </summary>
            public long EC9_ValFis
            {
                get { return this.GetFieldlong(this[this.dt760_031.EC9_ValFisColumn], this.dt760_031.EC9_ValFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.EC9_ValFisColumn];
                    this.SetField(ref objValue, value, this.dt760_031.EC9_ValFisColumn.ColumnName);
                    this[this.dt760_031.EC9_ValFisColumn] = objValue;
                }
            }

            /// <summary>
            /// String column at ordinal 83, read through GetFieldString like the Bar members.
            /// </summary>
            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_031.ForzaDatiColumn], this.dt760_031.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_031.ForzaDatiColumn.ColumnName);
                    this[this.dt760_031.ForzaDatiColumn] = objValue;
                }
            }

            /// <summary>
            /// Long at ordinal 84, read with the same false argument as every other long getter
            /// here.
            /// </summary>
            public long Marchi_EccRes
            {
                get { return this.GetFieldlong(this[this.dt760_031.Marchi_EccResColumn], this.dt760_031.Marchi_EccResColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_031.Marchi_EccResColumn];
                    this.SetField(ref objValue, value, this.dt760_031.Marchi_EccResColumn.ColumnName);
                    this[this.dt760_031.Marchi_EccResColumn] = objValue;
                }
            }

            /// <summary>
            /// String column at ordinal 85. The column sets no MaxLength, so any length is stored.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_031.Sys_NumArcColumn], this.dt760_031.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_031.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_031.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Int32 column at ordinal 86, the only int member. GetFieldInt takes two arguments,
            /// with no third flag as GetFieldlong has.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_031.Sys_NumDicColumn], this.dt760_031.Sys_NumDicColumn.ColumnName); }
                set
                {
                    // The boxed current Int32 value, or DBNull, goes to SetField together with the
                    // int value.
                    object objValue = this[this.dt760_031.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_031.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_031.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// Int16 column at ordinal 87, the only short member, read through GetFieldShort with
            /// two arguments.
            /// </summary>
            public short TipoInsSezI
            {
                get { return this.GetFieldShort(this[this.dt760_031.TipoInsSezIColumn], this.dt760_031.TipoInsSezIColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_031.TipoInsSezIColumn];
                    this.SetField(ref objValue, value, this.dt760_031.TipoInsSezIColumn.ColumnName);
                    // Stores the result of SetField in the Int16 column, the last column of the
                    // table.
                    this[this.dt760_031.TipoInsSezIColumn] = objValue;
                }
            }
        }
    }
}
