// Typed data sets of the 750 return that DoapTra750 reads and writes and that no file held
// (sections 007, 044, 049, 050, 072, 110, 244, 280, 302, 315). Each holds one table "750_NNN" of
// the return database, with the columns the transfer uses, of the types it reads and writes
// them in; the rows read and write their cells through the DataRowBase helpers.
namespace Bridator.obbedor.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    /// <summary>
    /// Where the values of a section row come from.
    /// </summary>
    public static class PersisTracont
    {
        /// <summary>
        /// The underlying type is short so that (short)ProvenienzaDatiTracont.Trasf, which
        /// _QuaISGeie writes into a 290 row, gives 2 with no narrowing. That value fits the Int16
        /// Provenienza columns that the 044 and 072 tables below declare and that their short
        /// Provenienza properties expose.
        /// </summary>
        public enum ProvenienzaDatiTracont : short
        {
            /// <summary>
            /// Written by the transfer from the accounts (the rows _AzzeraFigliQua clears again).
            /// </summary>
            Trasf = 2
        }
    }

    [Serializable]
    public partial class ds750_007 : DataSetBase
    {
        /// <summary>
        /// The one table this set owns. Only the constructor assigns it, so the _750_007 accessor
        /// and the Tables collection hand out the same object for the life of the set.
        /// </summary>
        private _750_007DataTable dt_750_007;

        /// <summary>
        /// Builds the set with its single table. The typed table is created before it is added to
        /// Tables, so the set never shows an empty collection. A second ds750_007 built the same
        /// way gets its own separate table.
        /// </summary>
        public ds750_007()
        {
            // DataSetName is only the set's own label, for example in its XML form. It is separate
            // from the table name "750_007", which the table's constructor passes to its base.
            DataSetName = "ds750_007";
            // The table's constructor has already added every column and set NomeDatabase when
            // this assignment completes, so the table is fully shaped before it joins the set.
            dt_750_007 = new _750_007DataTable();
            // Adding the table makes this set its DataSet. A DataTable belongs to at most one
            // DataSet, and Tables.Add throws ArgumentException for a table that is already in
            // another set, so this instance stays with this set.
            Tables.Add(dt_750_007);
        }

        /// <summary>
        /// Returns the stored field rather than looking the table up by name in Tables, so the
        /// typed access does not depend on the table's name and skips a lookup on each call.
        /// </summary>
        public _750_007DataTable _750_007 => dt_750_007;

        /// <summary>
        /// The typed table of section 007, with 110 columns. The constructor fills one private
        /// field per column; the public XxxColumn accessors hand those columns to the row class.
        /// The overrides at the end make DataTable build a _750_007Row for every row, and
        /// IEnumerable lets callers use foreach on the table itself.
        /// </summary>
        public class _750_007DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// The four key columns come first: ChiavePadre, ChiaveCustom and Sys_NumArc are
            /// strings and Sys_NumDic is an int. _RetNewRigoIrap fills columns with these same
            /// names on the 040 row, putting the return key in ChiavePadre and that key parsed as
            /// an int in Sys_NumDic.
            /// </summary>
            private DataColumn dcChiavePadre;
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// From here to ForzaQuadro the fields hold the section's values. Almost all are Int64
            /// amounts. The exceptions are the four S24/S25 ..._Num counts, which are Int16, and
            /// S42_c4PossDoc, S120VarCritVal and ForzaQuadro, which are strings; the constructor's
            /// Columns.Add calls fix these types.
            /// </summary>
            private DataColumn dcS97ImmImmat;
            private DataColumn dcS98_c1FdoAmmort;
            private DataColumn dcS98_c2ImmMat;
            private DataColumn dcS99ImmFin;
            private DataColumn dcS100Rimanenze;
            private DataColumn dcS101CrClienti;
            private DataColumn dcS102AltriCred;
            private DataColumn dcS103AttFinNoImm;
            private DataColumn dcS104DispLiq;
            private DataColumn dcS105RatRiscAtt;
            private DataColumn dcS107PN;
            private DataColumn dcS108FdoRisc;
            private DataColumn dcS109TFR;
            private DataColumn dcS110DebEntro12;
            private DataColumn dcS111DebOltre12;
            private DataColumn dcS112DebFor;
            private DataColumn dcS113AltriDeb;
            private DataColumn dcS114RatRiscPass;
            private DataColumn dcS116Ric;
            private DataColumn dcS117_c1CostiDip;
            private DataColumn dcS117_c2Costi;
            /// <summary>
            /// S54 to S78 come in two runs: first each _c2 field, then each _c1 field. S66 and S74
            /// also carry _c4 in the first run and _c3 in the second. The order of these
            /// declarations has no effect on the table, because the constructor's Add order alone
            /// sets the column ordinals.
            /// </summary>
            private DataColumn dcS54_c2Immobili;
            private DataColumn dcS55_c2AttiImmat;
            private DataColumn dcS56_c2AltreAtt;
            private DataColumn dcS57_c2Partec;
            private DataColumn dcS58_c2AltreAttFin;
            private DataColumn dcS59_c2ImpDiff;
            private DataColumn dcS60_c2InvImm;
            private DataColumn dcS61_c2Rim;
            private DataColumn dcS62_c2Crediti;
            private DataColumn dcS63_c2AttFin;
            private DataColumn dcS64_c2FondiLiq;
            private DataColumn dcS65_c2LavCorso;
            private DataColumn dcS66_c2CapSociale;
            private DataColumn dcS66_c4CapSociale;
            private DataColumn dcS67_c2Riserve;
            private DataColumn dcS68_c2UtiliEsPrec;
            private DataColumn dcS69_c2UtiliEs;
            private DataColumn dcS70_c2FinObblig;
            private DataColumn dcS71_c2Banche;
            private DataColumn dcS72_c2AltrePass;
            private DataColumn dcS73_c2ImpDiff;
            private DataColumn dcS74_c2Fondi;
            private DataColumn dcS74_c4Fondi;
            private DataColumn dcS75_c2Debiti;
            private DataColumn dcS76_c2Finanz;
            private DataColumn dcS77_c2Anticipi;
            private DataColumn dcS78_c2Passivita;
            /// <summary>
            /// The _c1 run repeats the S54–S78 names of the _c2 run above. Each field still gets
            /// its own column, and the names never collide because the suffix differs.
            /// </summary>
            private DataColumn dcS54_c1Immobili;
            private DataColumn dcS55_c1AttiImmat;
            private DataColumn dcS56_c1AltreAtt;
            private DataColumn dcS57_c1Partec;
            private DataColumn dcS58_c1AltreAttFin;
            private DataColumn dcS59_c1ImpDiff;
            private DataColumn dcS60_c1InvImm;
            private DataColumn dcS61_c1Rim;
            private DataColumn dcS62_c1Crediti;
            private DataColumn dcS63_c1AttFin;
            private DataColumn dcS64_c1FondiLiq;
            private DataColumn dcS65_c1LavCorso;
            private DataColumn dcS66_c1CapSociale;
            private DataColumn dcS66_c3CapSociale;
            private DataColumn dcS67_c1Riserve;
            private DataColumn dcS68_c1UtiliEsPrec;
            private DataColumn dcS69_c1UtiliEs;
            private DataColumn dcS70_c1FinObblig;
            private DataColumn dcS71_c1Banche;
            private DataColumn dcS72_c1AltrePass;
            private DataColumn dcS73_c1ImpDiff;
            private DataColumn dcS74_c1Fondi;
            private DataColumn dcS74_c3Fondi;
            private DataColumn dcS75_c1Debiti;
            private DataColumn dcS76_c1Finanz;
            private DataColumn dcS77_c1Anticipi;
            private DataColumn dcS78_c1Passivita;
            /// <summary>
            /// S79 through S94 are single Int64 amounts, one column each, with no _c1/_c2 pairing
            /// like the block above.
            /// </summary>
            private DataColumn dcS79Ricavi;
            private DataColumn dcS80AltriRic;
            private DataColumn dcS81VarRimanenze;
            private DataColumn dcS82MateriePrime;
            private DataColumn dcS83CostiDip;
            private DataColumn dcS84SvalAmm;
            private DataColumn dcS85AltriCosti;
            private DataColumn dcS86CostiTot;
            private DataColumn dcS88RicaviDest;
            private DataColumn dcS89CostiDest;
            private DataColumn dcS91AltriRicDest;
            private DataColumn dcS92CostiDistrib;
            private DataColumn dcS93CostiAmm;
            private DataColumn dcS94AltriCostiOp;
            /// <summary>
            /// S42 is split into a string column (_c4PossDoc) and two amount columns (_c5CompPos,
            /// _c6CompNeg). The row reads the first with GetFieldString and the other two with
            /// GetFieldlong.
            /// </summary>
            private DataColumn dcS42_c4PossDoc;
            private DataColumn dcS42_c5CompPos;
            private DataColumn dcS42_c6CompNeg;
            /// <summary>
            /// The S118/S119 fields carry _c2, _c4 and _c5 suffixes only, each an Int64 amount
            /// column of its own.
            /// </summary>
            private DataColumn dcS118_c2Minusv;
            private DataColumn dcS119_c2Minusv;
            private DataColumn dcS119_c4Minusv;
            private DataColumn dcS119_c5Dividendi;
            /// <summary>
            /// S24 and S25 alternate a count (_c1Num, _c3Num, Int16) with an amount (_c2Imp,
            /// _c4Imp, Int64). A count above 32767 cannot fit the short property the row exposes
            /// for it.
            /// </summary>
            private DataColumn dcS24_c1Num;
            private DataColumn dcS24_c2Imp;
            private DataColumn dcS24_c3Num;
            private DataColumn dcS24_c4Imp;
            private DataColumn dcS25_c1Num;
            private DataColumn dcS25_c2Imp;
            private DataColumn dcS25_c3Num;
            private DataColumn dcS25_c4Imp;
            /// <summary>
            /// S120VarCritVal is a string column placed after the numeric S24/S25 block.
            /// </summary>
            private DataColumn dcS120VarCritVal;
            /// <summary>
            /// ForzaQuadro has the same name as the 040 column whose value _QuaIS_SD passes to
            /// ControllaForzaturaQuadro. In this table it is the last column.
            /// </summary>
            private DataColumn dcForzaQuadro;

            /// <summary>
            /// Passes "750_007" to the base as the table name, then adds every column in a fixed
            /// order. That order becomes the column ordinals, so ItemArray and any positional read
            /// of a row follow it. The typed properties go through the column objects and do not
            /// depend on the order.
            /// </summary>
            public _750_007DataTable() : base("750_007")
            {
                // Columns.Add(name, type) creates the column, appends it and returns it, so one
                // call both registers the column and stores it in its field. A second Add with a
                // name already in the table would throw DuplicateNameException and leave the table
                // half built.
                dcChiavePadre = Columns.Add("ChiavePadre", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                // Sys_NumDic is Int32 while ChiavePadre is a string. On the 040 row,
                // _RetNewRigoIrap derives the first from the second with int.Parse, so a key
                // "00123" becomes 123 and a non-numeric key throws FormatException before any row
                // reaches a table.
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // Amounts are Int64, so they hold whole numbers only. The transfer code turns file
                // values into long through Calcoli.ValLong before setting columns like these, as
                // _QuaIS_SD does before writing IS1c2 and IS4DiCuiAdd on the 040.
                dcS97ImmImmat = Columns.Add("S97ImmImmat", typeof(Int64));
                dcS98_c1FdoAmmort = Columns.Add("S98_c1FdoAmmort", typeof(Int64));
                dcS98_c2ImmMat = Columns.Add("S98_c2ImmMat", typeof(Int64));
                dcS99ImmFin = Columns.Add("S99ImmFin", typeof(Int64));
                dcS100Rimanenze = Columns.Add("S100Rimanenze", typeof(Int64));
                dcS101CrClienti = Columns.Add("S101CrClienti", typeof(Int64));
                dcS102AltriCred = Columns.Add("S102AltriCred", typeof(Int64));
                dcS103AttFinNoImm = Columns.Add("S103AttFinNoImm", typeof(Int64));
                dcS104DispLiq = Columns.Add("S104DispLiq", typeof(Int64));
                dcS105RatRiscAtt = Columns.Add("S105RatRiscAtt", typeof(Int64));
                dcS107PN = Columns.Add("S107PN", typeof(Int64));
                dcS108FdoRisc = Columns.Add("S108FdoRisc", typeof(Int64));
                dcS109TFR = Columns.Add("S109TFR", typeof(Int64));
                dcS110DebEntro12 = Columns.Add("S110DebEntro12", typeof(Int64));
                dcS111DebOltre12 = Columns.Add("S111DebOltre12", typeof(Int64));
                dcS112DebFor = Columns.Add("S112DebFor", typeof(Int64));
                dcS113AltriDeb = Columns.Add("S113AltriDeb", typeof(Int64));
                dcS114RatRiscPass = Columns.Add("S114RatRiscPass", typeof(Int64));
                dcS116Ric = Columns.Add("S116Ric", typeof(Int64));
                dcS117_c1CostiDip = Columns.Add("S117_c1CostiDip", typeof(Int64));
                dcS117_c2Costi = Columns.Add("S117_c2Costi", typeof(Int64));
                // The S54–S78 block is added in the same two runs as the field declarations: every
                // _c2 column (with S66_c4 and S74_c4) before every _c1 column (with S66_c3 and
                // S74_c3). The columns therefore get consecutive ordinals per run, not per S
                // number.
                dcS54_c2Immobili = Columns.Add("S54_c2Immobili", typeof(Int64));
                dcS55_c2AttiImmat = Columns.Add("S55_c2AttiImmat", typeof(Int64));
                dcS56_c2AltreAtt = Columns.Add("S56_c2AltreAtt", typeof(Int64));
                dcS57_c2Partec = Columns.Add("S57_c2Partec", typeof(Int64));
                dcS58_c2AltreAttFin = Columns.Add("S58_c2AltreAttFin", typeof(Int64));
                dcS59_c2ImpDiff = Columns.Add("S59_c2ImpDiff", typeof(Int64));
                dcS60_c2InvImm = Columns.Add("S60_c2InvImm", typeof(Int64));
                dcS61_c2Rim = Columns.Add("S61_c2Rim", typeof(Int64));
                dcS62_c2Crediti = Columns.Add("S62_c2Crediti", typeof(Int64));
                dcS63_c2AttFin = Columns.Add("S63_c2AttFin", typeof(Int64));
                dcS64_c2FondiLiq = Columns.Add("S64_c2FondiLiq", typeof(Int64));
                dcS65_c2LavCorso = Columns.Add("S65_c2LavCorso", typeof(Int64));
                dcS66_c2CapSociale = Columns.Add("S66_c2CapSociale", typeof(Int64));
                dcS66_c4CapSociale = Columns.Add("S66_c4CapSociale", typeof(Int64));
                dcS67_c2Riserve = Columns.Add("S67_c2Riserve", typeof(Int64));
                dcS68_c2UtiliEsPrec = Columns.Add("S68_c2UtiliEsPrec", typeof(Int64));
                dcS69_c2UtiliEs = Columns.Add("S69_c2UtiliEs", typeof(Int64));
                dcS70_c2FinObblig = Columns.Add("S70_c2FinObblig", typeof(Int64));
                dcS71_c2Banche = Columns.Add("S71_c2Banche", typeof(Int64));
                dcS72_c2AltrePass = Columns.Add("S72_c2AltrePass", typeof(Int64));
                dcS73_c2ImpDiff = Columns.Add("S73_c2ImpDiff", typeof(Int64));
                dcS74_c2Fondi = Columns.Add("S74_c2Fondi", typeof(Int64));
                dcS74_c4Fondi = Columns.Add("S74_c4Fondi", typeof(Int64));
                dcS75_c2Debiti = Columns.Add("S75_c2Debiti", typeof(Int64));
                dcS76_c2Finanz = Columns.Add("S76_c2Finanz", typeof(Int64));
                dcS77_c2Anticipi = Columns.Add("S77_c2Anticipi", typeof(Int64));
                dcS78_c2Passivita = Columns.Add("S78_c2Passivita", typeof(Int64));
                // Start of the _c1 run. Its columns come after the whole _c2 run, so
                // S54_c1Immobili is many ordinals away from S54_c2Immobili.
                dcS54_c1Immobili = Columns.Add("S54_c1Immobili", typeof(Int64));
                dcS55_c1AttiImmat = Columns.Add("S55_c1AttiImmat", typeof(Int64));
                dcS56_c1AltreAtt = Columns.Add("S56_c1AltreAtt", typeof(Int64));
                dcS57_c1Partec = Columns.Add("S57_c1Partec", typeof(Int64));
                dcS58_c1AltreAttFin = Columns.Add("S58_c1AltreAttFin", typeof(Int64));
                dcS59_c1ImpDiff = Columns.Add("S59_c1ImpDiff", typeof(Int64));
                dcS60_c1InvImm = Columns.Add("S60_c1InvImm", typeof(Int64));
                dcS61_c1Rim = Columns.Add("S61_c1Rim", typeof(Int64));
                dcS62_c1Crediti = Columns.Add("S62_c1Crediti", typeof(Int64));
                dcS63_c1AttFin = Columns.Add("S63_c1AttFin", typeof(Int64));
                dcS64_c1FondiLiq = Columns.Add("S64_c1FondiLiq", typeof(Int64));
                dcS65_c1LavCorso = Columns.Add("S65_c1LavCorso", typeof(Int64));
                dcS66_c1CapSociale = Columns.Add("S66_c1CapSociale", typeof(Int64));
                dcS66_c3CapSociale = Columns.Add("S66_c3CapSociale", typeof(Int64));
                dcS67_c1Riserve = Columns.Add("S67_c1Riserve", typeof(Int64));
                dcS68_c1UtiliEsPrec = Columns.Add("S68_c1UtiliEsPrec", typeof(Int64));
                dcS69_c1UtiliEs = Columns.Add("S69_c1UtiliEs", typeof(Int64));
                dcS70_c1FinObblig = Columns.Add("S70_c1FinObblig", typeof(Int64));
                dcS71_c1Banche = Columns.Add("S71_c1Banche", typeof(Int64));
                dcS72_c1AltrePass = Columns.Add("S72_c1AltrePass", typeof(Int64));
                dcS73_c1ImpDiff = Columns.Add("S73_c1ImpDiff", typeof(Int64));
                dcS74_c1Fondi = Columns.Add("S74_c1Fondi", typeof(Int64));
                dcS74_c3Fondi = Columns.Add("S74_c3Fondi", typeof(Int64));
                dcS75_c1Debiti = Columns.Add("S75_c1Debiti", typeof(Int64));
                dcS76_c1Finanz = Columns.Add("S76_c1Finanz", typeof(Int64));
                dcS77_c1Anticipi = Columns.Add("S77_c1Anticipi", typeof(Int64));
                dcS78_c1Passivita = Columns.Add("S78_c1Passivita", typeof(Int64));
                // S79Ricavi to S94AltriCostiOp follow as plain Int64 amounts with no pairing.
                dcS79Ricavi = Columns.Add("S79Ricavi", typeof(Int64));
                dcS80AltriRic = Columns.Add("S80AltriRic", typeof(Int64));
                dcS81VarRimanenze = Columns.Add("S81VarRimanenze", typeof(Int64));
                dcS82MateriePrime = Columns.Add("S82MateriePrime", typeof(Int64));
                dcS83CostiDip = Columns.Add("S83CostiDip", typeof(Int64));
                dcS84SvalAmm = Columns.Add("S84SvalAmm", typeof(Int64));
                dcS85AltriCosti = Columns.Add("S85AltriCosti", typeof(Int64));
                dcS86CostiTot = Columns.Add("S86CostiTot", typeof(Int64));
                dcS88RicaviDest = Columns.Add("S88RicaviDest", typeof(Int64));
                dcS89CostiDest = Columns.Add("S89CostiDest", typeof(Int64));
                dcS91AltriRicDest = Columns.Add("S91AltriRicDest", typeof(Int64));
                dcS92CostiDistrib = Columns.Add("S92CostiDistrib", typeof(Int64));
                dcS93CostiAmm = Columns.Add("S93CostiAmm", typeof(Int64));
                dcS94AltriCostiOp = Columns.Add("S94AltriCostiOp", typeof(Int64));
                // S42_c4PossDoc is the one String column inside this run of amounts. Its row
                // property is typed string, so it cannot take an amount through the typed API.
                dcS42_c4PossDoc = Columns.Add("S42_c4PossDoc", typeof(String));
                dcS42_c5CompPos = Columns.Add("S42_c5CompPos", typeof(Int64));
                dcS42_c6CompNeg = Columns.Add("S42_c6CompNeg", typeof(Int64));
                // The S118/S119 amounts are Int64 like the S79–S94 run before them.
                dcS118_c2Minusv = Columns.Add("S118_c2Minusv", typeof(Int64));
                dcS119_c2Minusv = Columns.Add("S119_c2Minusv", typeof(Int64));
                dcS119_c4Minusv = Columns.Add("S119_c4Minusv", typeof(Int64));
                dcS119_c5Dividendi = Columns.Add("S119_c5Dividendi", typeof(Int64));
                // The Int16 counts of S24 and S25 sit between Int64 amounts. Their row properties
                // use GetFieldShort and short setters, so a count held in an int needs an explicit
                // cast such as the (short) that _QuaISGeie uses for Provenienza.
                dcS24_c1Num = Columns.Add("S24_c1Num", typeof(Int16));
                dcS24_c2Imp = Columns.Add("S24_c2Imp", typeof(Int64));
                dcS24_c3Num = Columns.Add("S24_c3Num", typeof(Int16));
                dcS24_c4Imp = Columns.Add("S24_c4Imp", typeof(Int64));
                dcS25_c1Num = Columns.Add("S25_c1Num", typeof(Int16));
                dcS25_c2Imp = Columns.Add("S25_c2Imp", typeof(Int64));
                dcS25_c3Num = Columns.Add("S25_c3Num", typeof(Int16));
                dcS25_c4Imp = Columns.Add("S25_c4Imp", typeof(Int64));
                // S120VarCritVal and ForzaQuadro close the table as String columns.
                dcS120VarCritVal = Columns.Add("S120VarCritVal", typeof(String));
                dcForzaQuadro = Columns.Add("ForzaQuadro", typeof(String));
                // NomeDatabase is a DataTableBase member, set here after all columns exist. Every
                // table in this file sets it to the same value.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count reads Rows.Count, which still includes rows marked Deleted until their changes
            /// are accepted. It can therefore exceed the number of rows that still hold readable
            /// current values.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// Casts Rows[index] to the typed row. The cast holds because NewRowFromBuilder makes
            /// every row of this table a _750_007Row. An index outside 0 to Count-1 throws
            /// IndexOutOfRangeException from Rows.
            /// </summary>
            public _750_007Row this[int index] => (_750_007Row)Rows[index];
            /// <summary>
            /// Each XxxColumn accessor returns the DataColumn stored in the constructor. The row
            /// properties read and write through these objects, not by column name.
            /// </summary>
            public DataColumn ChiavePadreColumn => dcChiavePadre;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// The accessors follow the constructor's order, one per column. A new column is usable
            /// through the typed API only once it has a field, an Add call, an accessor here and a
            /// property in _750_007Row.
            /// </summary>
            public DataColumn S97ImmImmatColumn => dcS97ImmImmat;
            public DataColumn S98_c1FdoAmmortColumn => dcS98_c1FdoAmmort;
            public DataColumn S98_c2ImmMatColumn => dcS98_c2ImmMat;
            public DataColumn S99ImmFinColumn => dcS99ImmFin;
            public DataColumn S100RimanenzeColumn => dcS100Rimanenze;
            public DataColumn S101CrClientiColumn => dcS101CrClienti;
            public DataColumn S102AltriCredColumn => dcS102AltriCred;
            public DataColumn S103AttFinNoImmColumn => dcS103AttFinNoImm;
            public DataColumn S104DispLiqColumn => dcS104DispLiq;
            public DataColumn S105RatRiscAttColumn => dcS105RatRiscAtt;
            public DataColumn S107PNColumn => dcS107PN;
            public DataColumn S108FdoRiscColumn => dcS108FdoRisc;
            public DataColumn S109TFRColumn => dcS109TFR;
            public DataColumn S110DebEntro12Column => dcS110DebEntro12;
            public DataColumn S111DebOltre12Column => dcS111DebOltre12;
            public DataColumn S112DebForColumn => dcS112DebFor;
            public DataColumn S113AltriDebColumn => dcS113AltriDeb;
            public DataColumn S114RatRiscPassColumn => dcS114RatRiscPass;
            public DataColumn S116RicColumn => dcS116Ric;
            public DataColumn S117_c1CostiDipColumn => dcS117_c1CostiDip;
            public DataColumn S117_c2CostiColumn => dcS117_c2Costi;
            /// <summary>
            /// Accessors for the _c2 run of S54–S78, in the same order as their Add calls.
            /// </summary>
            public DataColumn S54_c2ImmobiliColumn => dcS54_c2Immobili;
            public DataColumn S55_c2AttiImmatColumn => dcS55_c2AttiImmat;
            public DataColumn S56_c2AltreAttColumn => dcS56_c2AltreAtt;
            public DataColumn S57_c2PartecColumn => dcS57_c2Partec;
            public DataColumn S58_c2AltreAttFinColumn => dcS58_c2AltreAttFin;
            public DataColumn S59_c2ImpDiffColumn => dcS59_c2ImpDiff;
            public DataColumn S60_c2InvImmColumn => dcS60_c2InvImm;
            public DataColumn S61_c2RimColumn => dcS61_c2Rim;
            public DataColumn S62_c2CreditiColumn => dcS62_c2Crediti;
            public DataColumn S63_c2AttFinColumn => dcS63_c2AttFin;
            public DataColumn S64_c2FondiLiqColumn => dcS64_c2FondiLiq;
            public DataColumn S65_c2LavCorsoColumn => dcS65_c2LavCorso;
            public DataColumn S66_c2CapSocialeColumn => dcS66_c2CapSociale;
            public DataColumn S66_c4CapSocialeColumn => dcS66_c4CapSociale;
            public DataColumn S67_c2RiserveColumn => dcS67_c2Riserve;
            public DataColumn S68_c2UtiliEsPrecColumn => dcS68_c2UtiliEsPrec;
            public DataColumn S69_c2UtiliEsColumn => dcS69_c2UtiliEs;
            public DataColumn S70_c2FinObbligColumn => dcS70_c2FinObblig;
            public DataColumn S71_c2BancheColumn => dcS71_c2Banche;
            public DataColumn S72_c2AltrePassColumn => dcS72_c2AltrePass;
            public DataColumn S73_c2ImpDiffColumn => dcS73_c2ImpDiff;
            public DataColumn S74_c2FondiColumn => dcS74_c2Fondi;
            public DataColumn S74_c4FondiColumn => dcS74_c4Fondi;
            public DataColumn S75_c2DebitiColumn => dcS75_c2Debiti;
            public DataColumn S76_c2FinanzColumn => dcS76_c2Finanz;
            public DataColumn S77_c2AnticipiColumn => dcS77_c2Anticipi;
            public DataColumn S78_c2PassivitaColumn => dcS78_c2Passivita;
            /// <summary>
            /// Accessors for the _c1 run, after the whole _c2 run.
            /// </summary>
            public DataColumn S54_c1ImmobiliColumn => dcS54_c1Immobili;
            public DataColumn S55_c1AttiImmatColumn => dcS55_c1AttiImmat;
            public DataColumn S56_c1AltreAttColumn => dcS56_c1AltreAtt;
            public DataColumn S57_c1PartecColumn => dcS57_c1Partec;
            public DataColumn S58_c1AltreAttFinColumn => dcS58_c1AltreAttFin;
            public DataColumn S59_c1ImpDiffColumn => dcS59_c1ImpDiff;
            public DataColumn S60_c1InvImmColumn => dcS60_c1InvImm;
            public DataColumn S61_c1RimColumn => dcS61_c1Rim;
            public DataColumn S62_c1CreditiColumn => dcS62_c1Crediti;
            public DataColumn S63_c1AttFinColumn => dcS63_c1AttFin;
            public DataColumn S64_c1FondiLiqColumn => dcS64_c1FondiLiq;
            public DataColumn S65_c1LavCorsoColumn => dcS65_c1LavCorso;
            public DataColumn S66_c1CapSocialeColumn => dcS66_c1CapSociale;
            public DataColumn S66_c3CapSocialeColumn => dcS66_c3CapSociale;
            public DataColumn S67_c1RiserveColumn => dcS67_c1Riserve;
            public DataColumn S68_c1UtiliEsPrecColumn => dcS68_c1UtiliEsPrec;
            public DataColumn S69_c1UtiliEsColumn => dcS69_c1UtiliEs;
            public DataColumn S70_c1FinObbligColumn => dcS70_c1FinObblig;
            public DataColumn S71_c1BancheColumn => dcS71_c1Banche;
            public DataColumn S72_c1AltrePassColumn => dcS72_c1AltrePass;
            public DataColumn S73_c1ImpDiffColumn => dcS73_c1ImpDiff;
            public DataColumn S74_c1FondiColumn => dcS74_c1Fondi;
            public DataColumn S74_c3FondiColumn => dcS74_c3Fondi;
            public DataColumn S75_c1DebitiColumn => dcS75_c1Debiti;
            public DataColumn S76_c1FinanzColumn => dcS76_c1Finanz;
            public DataColumn S77_c1AnticipiColumn => dcS77_c1Anticipi;
            public DataColumn S78_c1PassivitaColumn => dcS78_c1Passivita;
            public DataColumn S79RicaviColumn => dcS79Ricavi;
            public DataColumn S80AltriRicColumn => dcS80AltriRic;
            public DataColumn S81VarRimanenzeColumn => dcS81VarRimanenze;
            public DataColumn S82MateriePrimeColumn => dcS82MateriePrime;
            public DataColumn S83CostiDipColumn => dcS83CostiDip;
            public DataColumn S84SvalAmmColumn => dcS84SvalAmm;
            public DataColumn S85AltriCostiColumn => dcS85AltriCosti;
            public DataColumn S86CostiTotColumn => dcS86CostiTot;
            public DataColumn S88RicaviDestColumn => dcS88RicaviDest;
            public DataColumn S89CostiDestColumn => dcS89CostiDest;
            public DataColumn S91AltriRicDestColumn => dcS91AltriRicDest;
            public DataColumn S92CostiDistribColumn => dcS92CostiDistrib;
            public DataColumn S93CostiAmmColumn => dcS93CostiAmm;
            public DataColumn S94AltriCostiOpColumn => dcS94AltriCostiOp;
            /// <summary>
            /// S42_c4PossDocColumn backs a string property while its neighbours back long ones.
            /// Code that walks these accessors and treats them all as amounts would hit the one
            /// text column.
            /// </summary>
            public DataColumn S42_c4PossDocColumn => dcS42_c4PossDoc;
            public DataColumn S42_c5CompPosColumn => dcS42_c5CompPos;
            public DataColumn S42_c6CompNegColumn => dcS42_c6CompNeg;
            public DataColumn S118_c2MinusvColumn => dcS118_c2Minusv;
            public DataColumn S119_c2MinusvColumn => dcS119_c2Minusv;
            public DataColumn S119_c4MinusvColumn => dcS119_c4Minusv;
            public DataColumn S119_c5DividendiColumn => dcS119_c5Dividendi;
            /// <summary>
            /// The S24/S25 accessors mix Int16 count columns with Int64 amount columns. DataType on
            /// each column tells them apart.
            /// </summary>
            public DataColumn S24_c1NumColumn => dcS24_c1Num;
            public DataColumn S24_c2ImpColumn => dcS24_c2Imp;
            public DataColumn S24_c3NumColumn => dcS24_c3Num;
            public DataColumn S24_c4ImpColumn => dcS24_c4Imp;
            public DataColumn S25_c1NumColumn => dcS25_c1Num;
            public DataColumn S25_c2ImpColumn => dcS25_c2Imp;
            public DataColumn S25_c3NumColumn => dcS25_c3Num;
            public DataColumn S25_c4ImpColumn => dcS25_c4Imp;
            public DataColumn S120VarCritValColumn => dcS120VarCritVal;
            /// <summary>
            /// Last accessor, for the ForzaQuadro string column.
            /// </summary>
            public DataColumn ForzaQuadroColumn => dcForzaQuadro;
            /// <summary>
            /// NewRow returns a detached row already shaped to this table. It is not part of Rows
            /// until Add_750_007Row runs, which is why the transfer code tests RowState ==
            /// DataRowState.Detached before adding a row, as _QuaISGeie does for its 290 and 040
            /// rows.
            /// </summary>
            public _750_007Row New_750_007Row() => (_750_007Row)NewRow();
            /// <summary>
            /// Rows.Add attaches a detached row. Adding a row that is already in a table throws
            /// ArgumentException, so each new row must be added exactly once.
            /// </summary>
            public void Add_750_007Row(_750_007Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates Rows, deleted rows included. Items come out as object, so foreach should
            /// declare _750_007Row as the loop type. Reading a field of a row marked Deleted throws
            /// DeletedRowInaccessibleException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// DataTable calls CreateInstance when it needs a new table of the same kind. The
            /// result is a _750_007DataTable whose constructor has already built the full column
            /// set.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_007DataTable();
            /// <summary>
            /// The hook behind NewRow and row loading: every row built for this table is a
            /// _750_007Row. That is what keeps the indexer's cast and the typed properties valid.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_007Row(builder);
            /// <summary>
            /// Reports _750_007Row to DataTable as the type of the rows this table creates.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_007Row);
        }

        /// <summary>
        /// The typed row of section 007, with one property per column. Each getter goes through the
        /// DataRowBase helper that matches the column's type (GetFieldString, GetFieldInt,
        /// GetFieldlong or GetFieldShort), and each setter calls SetField with that column.
        /// </summary>
        public class _750_007Row : DataRowBase
        {
            /// <summary>
            /// The owning table, kept typed so that each property can reach its XxxColumn accessor
            /// without casting Table on every access.
            /// </summary>
            private readonly _750_007DataTable tab;

            /// <summary>
            /// Internal because rows come only from NewRowFromBuilder. The DataRowBuilder ties the
            /// row to its table before this body runs, so Table is already set and the cast to
            /// _750_007DataTable holds.
            /// </summary>
            internal _750_007Row(DataRowBuilder rb) : base(rb) { tab = (_750_007DataTable)Table; }
            /// <summary>
            /// ChiavePadre and ChiaveCustom are the string keys. On the 040 row, _RetNewRigoIrap
            /// puts the return's KeyDic and the section code "040" into properties of the same
            /// names.
            /// </summary>
            public string ChiavePadre { get => GetFieldString(tab.ChiavePadreColumn); set => SetField(tab.ChiavePadreColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            /// <summary>
            /// Sys_NumArc is a string key. On the 040 row it is copied from the return's own
            /// Sys_NumArc.
            /// </summary>
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Read with GetFieldInt because the column is Int32; the other three key properties
            /// are strings.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// Each amount property pairs GetFieldlong with an Int64 column, so a value set here
            /// must already be a long, such as those Calcoli.ValLong returns.
            /// </summary>
            public long S97ImmImmat { get => GetFieldlong(tab.S97ImmImmatColumn); set => SetField(tab.S97ImmImmatColumn, value); }
            public long S98_c1FdoAmmort { get => GetFieldlong(tab.S98_c1FdoAmmortColumn); set => SetField(tab.S98_c1FdoAmmortColumn, value); }
            public long S98_c2ImmMat { get => GetFieldlong(tab.S98_c2ImmMatColumn); set => SetField(tab.S98_c2ImmMatColumn, value); }
            public long S99ImmFin { get => GetFieldlong(tab.S99ImmFinColumn); set => SetField(tab.S99ImmFinColumn, value); }
            public long S100Rimanenze { get => GetFieldlong(tab.S100RimanenzeColumn); set => SetField(tab.S100RimanenzeColumn, value); }
            public long S101CrClienti { get => GetFieldlong(tab.S101CrClientiColumn); set => SetField(tab.S101CrClientiColumn, value); }
            public long S102AltriCred { get => GetFieldlong(tab.S102AltriCredColumn); set => SetField(tab.S102AltriCredColumn, value); }
            public long S103AttFinNoImm { get => GetFieldlong(tab.S103AttFinNoImmColumn); set => SetField(tab.S103AttFinNoImmColumn, value); }
            public long S104DispLiq { get => GetFieldlong(tab.S104DispLiqColumn); set => SetField(tab.S104DispLiqColumn, value); }
            public long S105RatRiscAtt { get => GetFieldlong(tab.S105RatRiscAttColumn); set => SetField(tab.S105RatRiscAttColumn, value); }
            public long S107PN { get => GetFieldlong(tab.S107PNColumn); set => SetField(tab.S107PNColumn, value); }
            public long S108FdoRisc { get => GetFieldlong(tab.S108FdoRiscColumn); set => SetField(tab.S108FdoRiscColumn, value); }
            public long S109TFR { get => GetFieldlong(tab.S109TFRColumn); set => SetField(tab.S109TFRColumn, value); }
            public long S110DebEntro12 { get => GetFieldlong(tab.S110DebEntro12Column); set => SetField(tab.S110DebEntro12Column, value); }
            public long S111DebOltre12 { get => GetFieldlong(tab.S111DebOltre12Column); set => SetField(tab.S111DebOltre12Column, value); }
            public long S112DebFor { get => GetFieldlong(tab.S112DebForColumn); set => SetField(tab.S112DebForColumn, value); }
            public long S113AltriDeb { get => GetFieldlong(tab.S113AltriDebColumn); set => SetField(tab.S113AltriDebColumn, value); }
            public long S114RatRiscPass { get => GetFieldlong(tab.S114RatRiscPassColumn); set => SetField(tab.S114RatRiscPassColumn, value); }
            public long S116Ric { get => GetFieldlong(tab.S116RicColumn); set => SetField(tab.S116RicColumn, value); }
            public long S117_c1CostiDip { get => GetFieldlong(tab.S117_c1CostiDipColumn); set => SetField(tab.S117_c1CostiDipColumn, value); }
            public long S117_c2Costi { get => GetFieldlong(tab.S117_c2CostiColumn); set => SetField(tab.S117_c2CostiColumn, value); }
            /// <summary>
            /// The S54–S78 properties follow the column order: the _c2 run first.
            /// </summary>
            public long S54_c2Immobili { get => GetFieldlong(tab.S54_c2ImmobiliColumn); set => SetField(tab.S54_c2ImmobiliColumn, value); }
            public long S55_c2AttiImmat { get => GetFieldlong(tab.S55_c2AttiImmatColumn); set => SetField(tab.S55_c2AttiImmatColumn, value); }
            public long S56_c2AltreAtt { get => GetFieldlong(tab.S56_c2AltreAttColumn); set => SetField(tab.S56_c2AltreAttColumn, value); }
            public long S57_c2Partec { get => GetFieldlong(tab.S57_c2PartecColumn); set => SetField(tab.S57_c2PartecColumn, value); }
            public long S58_c2AltreAttFin { get => GetFieldlong(tab.S58_c2AltreAttFinColumn); set => SetField(tab.S58_c2AltreAttFinColumn, value); }
            public long S59_c2ImpDiff { get => GetFieldlong(tab.S59_c2ImpDiffColumn); set => SetField(tab.S59_c2ImpDiffColumn, value); }
            public long S60_c2InvImm { get => GetFieldlong(tab.S60_c2InvImmColumn); set => SetField(tab.S60_c2InvImmColumn, value); }
            public long S61_c2Rim { get => GetFieldlong(tab.S61_c2RimColumn); set => SetField(tab.S61_c2RimColumn, value); }
            public long S62_c2Crediti { get => GetFieldlong(tab.S62_c2CreditiColumn); set => SetField(tab.S62_c2CreditiColumn, value); }
            public long S63_c2AttFin { get => GetFieldlong(tab.S63_c2AttFinColumn); set => SetField(tab.S63_c2AttFinColumn, value); }
            public long S64_c2FondiLiq { get => GetFieldlong(tab.S64_c2FondiLiqColumn); set => SetField(tab.S64_c2FondiLiqColumn, value); }
            public long S65_c2LavCorso { get => GetFieldlong(tab.S65_c2LavCorsoColumn); set => SetField(tab.S65_c2LavCorsoColumn, value); }
            public long S66_c2CapSociale { get => GetFieldlong(tab.S66_c2CapSocialeColumn); set => SetField(tab.S66_c2CapSocialeColumn, value); }
            public long S66_c4CapSociale { get => GetFieldlong(tab.S66_c4CapSocialeColumn); set => SetField(tab.S66_c4CapSocialeColumn, value); }
            public long S67_c2Riserve { get => GetFieldlong(tab.S67_c2RiserveColumn); set => SetField(tab.S67_c2RiserveColumn, value); }
            public long S68_c2UtiliEsPrec { get => GetFieldlong(tab.S68_c2UtiliEsPrecColumn); set => SetField(tab.S68_c2UtiliEsPrecColumn, value); }
            public long S69_c2UtiliEs { get => GetFieldlong(tab.S69_c2UtiliEsColumn); set => SetField(tab.S69_c2UtiliEsColumn, value); }
            public long S70_c2FinObblig { get => GetFieldlong(tab.S70_c2FinObbligColumn); set => SetField(tab.S70_c2FinObbligColumn, value); }
            public long S71_c2Banche { get => GetFieldlong(tab.S71_c2BancheColumn); set => SetField(tab.S71_c2BancheColumn, value); }
            public long S72_c2AltrePass { get => GetFieldlong(tab.S72_c2AltrePassColumn); set => SetField(tab.S72_c2AltrePassColumn, value); }
            public long S73_c2ImpDiff { get => GetFieldlong(tab.S73_c2ImpDiffColumn); set => SetField(tab.S73_c2ImpDiffColumn, value); }
            public long S74_c2Fondi { get => GetFieldlong(tab.S74_c2FondiColumn); set => SetField(tab.S74_c2FondiColumn, value); }
            public long S74_c4Fondi { get => GetFieldlong(tab.S74_c4FondiColumn); set => SetField(tab.S74_c4FondiColumn, value); }
            public long S75_c2Debiti { get => GetFieldlong(tab.S75_c2DebitiColumn); set => SetField(tab.S75_c2DebitiColumn, value); }
            public long S76_c2Finanz { get => GetFieldlong(tab.S76_c2FinanzColumn); set => SetField(tab.S76_c2FinanzColumn, value); }
            public long S77_c2Anticipi { get => GetFieldlong(tab.S77_c2AnticipiColumn); set => SetField(tab.S77_c2AnticipiColumn, value); }
            public long S78_c2Passivita { get => GetFieldlong(tab.S78_c2PassivitaColumn); set => SetField(tab.S78_c2PassivitaColumn, value); }
            /// <summary>
            /// Then the _c1 run, the same S numbers again with the other suffix.
            /// </summary>
            public long S54_c1Immobili { get => GetFieldlong(tab.S54_c1ImmobiliColumn); set => SetField(tab.S54_c1ImmobiliColumn, value); }
            public long S55_c1AttiImmat { get => GetFieldlong(tab.S55_c1AttiImmatColumn); set => SetField(tab.S55_c1AttiImmatColumn, value); }
            public long S56_c1AltreAtt { get => GetFieldlong(tab.S56_c1AltreAttColumn); set => SetField(tab.S56_c1AltreAttColumn, value); }
            public long S57_c1Partec { get => GetFieldlong(tab.S57_c1PartecColumn); set => SetField(tab.S57_c1PartecColumn, value); }
            public long S58_c1AltreAttFin { get => GetFieldlong(tab.S58_c1AltreAttFinColumn); set => SetField(tab.S58_c1AltreAttFinColumn, value); }
            public long S59_c1ImpDiff { get => GetFieldlong(tab.S59_c1ImpDiffColumn); set => SetField(tab.S59_c1ImpDiffColumn, value); }
            public long S60_c1InvImm { get => GetFieldlong(tab.S60_c1InvImmColumn); set => SetField(tab.S60_c1InvImmColumn, value); }
            public long S61_c1Rim { get => GetFieldlong(tab.S61_c1RimColumn); set => SetField(tab.S61_c1RimColumn, value); }
            public long S62_c1Crediti { get => GetFieldlong(tab.S62_c1CreditiColumn); set => SetField(tab.S62_c1CreditiColumn, value); }
            public long S63_c1AttFin { get => GetFieldlong(tab.S63_c1AttFinColumn); set => SetField(tab.S63_c1AttFinColumn, value); }
            public long S64_c1FondiLiq { get => GetFieldlong(tab.S64_c1FondiLiqColumn); set => SetField(tab.S64_c1FondiLiqColumn, value); }
            public long S65_c1LavCorso { get => GetFieldlong(tab.S65_c1LavCorsoColumn); set => SetField(tab.S65_c1LavCorsoColumn, value); }
            public long S66_c1CapSociale { get => GetFieldlong(tab.S66_c1CapSocialeColumn); set => SetField(tab.S66_c1CapSocialeColumn, value); }
            public long S66_c3CapSociale { get => GetFieldlong(tab.S66_c3CapSocialeColumn); set => SetField(tab.S66_c3CapSocialeColumn, value); }
            public long S67_c1Riserve { get => GetFieldlong(tab.S67_c1RiserveColumn); set => SetField(tab.S67_c1RiserveColumn, value); }
            public long S68_c1UtiliEsPrec { get => GetFieldlong(tab.S68_c1UtiliEsPrecColumn); set => SetField(tab.S68_c1UtiliEsPrecColumn, value); }
            public long S69_c1UtiliEs { get => GetFieldlong(tab.S69_c1UtiliEsColumn); set => SetField(tab.S69_c1UtiliEsColumn, value); }
            public long S70_c1FinObblig { get => GetFieldlong(tab.S70_c1FinObbligColumn); set => SetField(tab.S70_c1FinObbligColumn, value); }
            public long S71_c1Banche { get => GetFieldlong(tab.S71_c1BancheColumn); set => SetField(tab.S71_c1BancheColumn, value); }
            public long S72_c1AltrePass { get => GetFieldlong(tab.S72_c1AltrePassColumn); set => SetField(tab.S72_c1AltrePassColumn, value); }
            public long S73_c1ImpDiff { get => GetFieldlong(tab.S73_c1ImpDiffColumn); set => SetField(tab.S73_c1ImpDiffColumn, value); }
            public long S74_c1Fondi { get => GetFieldlong(tab.S74_c1FondiColumn); set => SetField(tab.S74_c1FondiColumn, value); }
            public long S74_c3Fondi { get => GetFieldlong(tab.S74_c3FondiColumn); set => SetField(tab.S74_c3FondiColumn, value); }
            public long S75_c1Debiti { get => GetFieldlong(tab.S75_c1DebitiColumn); set => SetField(tab.S75_c1DebitiColumn, value); }
            public long S76_c1Finanz { get => GetFieldlong(tab.S76_c1FinanzColumn); set => SetField(tab.S76_c1FinanzColumn, value); }
            public long S77_c1Anticipi { get => GetFieldlong(tab.S77_c1AnticipiColumn); set => SetField(tab.S77_c1AnticipiColumn, value); }
            public long S78_c1Passivita { get => GetFieldlong(tab.S78_c1PassivitaColumn); set => SetField(tab.S78_c1PassivitaColumn, value); }
            /// <summary>
            /// S79 to S94, single long amounts.
            /// </summary>
            public long S79Ricavi { get => GetFieldlong(tab.S79RicaviColumn); set => SetField(tab.S79RicaviColumn, value); }
            public long S80AltriRic { get => GetFieldlong(tab.S80AltriRicColumn); set => SetField(tab.S80AltriRicColumn, value); }
            public long S81VarRimanenze { get => GetFieldlong(tab.S81VarRimanenzeColumn); set => SetField(tab.S81VarRimanenzeColumn, value); }
            public long S82MateriePrime { get => GetFieldlong(tab.S82MateriePrimeColumn); set => SetField(tab.S82MateriePrimeColumn, value); }
            public long S83CostiDip { get => GetFieldlong(tab.S83CostiDipColumn); set => SetField(tab.S83CostiDipColumn, value); }
            public long S84SvalAmm { get => GetFieldlong(tab.S84SvalAmmColumn); set => SetField(tab.S84SvalAmmColumn, value); }
            public long S85AltriCosti { get => GetFieldlong(tab.S85AltriCostiColumn); set => SetField(tab.S85AltriCostiColumn, value); }
            public long S86CostiTot { get => GetFieldlong(tab.S86CostiTotColumn); set => SetField(tab.S86CostiTotColumn, value); }
            public long S88RicaviDest { get => GetFieldlong(tab.S88RicaviDestColumn); set => SetField(tab.S88RicaviDestColumn, value); }
            public long S89CostiDest { get => GetFieldlong(tab.S89CostiDestColumn); set => SetField(tab.S89CostiDestColumn, value); }
            public long S91AltriRicDest { get => GetFieldlong(tab.S91AltriRicDestColumn); set => SetField(tab.S91AltriRicDestColumn, value); }
            public long S92CostiDistrib { get => GetFieldlong(tab.S92CostiDistribColumn); set => SetField(tab.S92CostiDistribColumn, value); }
            public long S93CostiAmm { get => GetFieldlong(tab.S93CostiAmmColumn); set => SetField(tab.S93CostiAmmColumn, value); }
            public long S94AltriCostiOp { get => GetFieldlong(tab.S94AltriCostiOpColumn); set => SetField(tab.S94AltriCostiOpColumn, value); }
            /// <summary>
            /// S42_c4PossDoc comes back as a string, while its neighbours S42_c5CompPos and
            /// S42_c6CompNeg come back as longs.
            /// </summary>
            public string S42_c4PossDoc { get => GetFieldString(tab.S42_c4PossDocColumn); set => SetField(tab.S42_c4PossDocColumn, value); }
            public long S42_c5CompPos { get => GetFieldlong(tab.S42_c5CompPosColumn); set => SetField(tab.S42_c5CompPosColumn, value); }
            public long S42_c6CompNeg { get => GetFieldlong(tab.S42_c6CompNegColumn); set => SetField(tab.S42_c6CompNegColumn, value); }
            /// <summary>
            /// The S118/S119 properties are longs read with GetFieldlong.
            /// </summary>
            public long S118_c2Minusv { get => GetFieldlong(tab.S118_c2MinusvColumn); set => SetField(tab.S118_c2MinusvColumn, value); }
            public long S119_c2Minusv { get => GetFieldlong(tab.S119_c2MinusvColumn); set => SetField(tab.S119_c2MinusvColumn, value); }
            public long S119_c4Minusv { get => GetFieldlong(tab.S119_c4MinusvColumn); set => SetField(tab.S119_c4MinusvColumn, value); }
            public long S119_c5Dividendi { get => GetFieldlong(tab.S119_c5DividendiColumn); set => SetField(tab.S119_c5DividendiColumn, value); }
            /// <summary>
            /// The S24/S25 count properties are short to match their Int16 columns; the amount
            /// properties next to them are long.
            /// </summary>
            public short S24_c1Num { get => GetFieldShort(tab.S24_c1NumColumn); set => SetField(tab.S24_c1NumColumn, value); }
            public long S24_c2Imp { get => GetFieldlong(tab.S24_c2ImpColumn); set => SetField(tab.S24_c2ImpColumn, value); }
            public short S24_c3Num { get => GetFieldShort(tab.S24_c3NumColumn); set => SetField(tab.S24_c3NumColumn, value); }
            public long S24_c4Imp { get => GetFieldlong(tab.S24_c4ImpColumn); set => SetField(tab.S24_c4ImpColumn, value); }
            public short S25_c1Num { get => GetFieldShort(tab.S25_c1NumColumn); set => SetField(tab.S25_c1NumColumn, value); }
            public long S25_c2Imp { get => GetFieldlong(tab.S25_c2ImpColumn); set => SetField(tab.S25_c2ImpColumn, value); }
            public short S25_c3Num { get => GetFieldShort(tab.S25_c3NumColumn); set => SetField(tab.S25_c3NumColumn, value); }
            public long S25_c4Imp { get => GetFieldlong(tab.S25_c4ImpColumn); set => SetField(tab.S25_c4ImpColumn, value); }
            /// <summary>
            /// S120VarCritVal is a string property read with GetFieldString.
            /// </summary>
            public string S120VarCritVal { get => GetFieldString(tab.S120VarCritValColumn); set => SetField(tab.S120VarCritValColumn, value); }
            /// <summary>
            /// ForzaQuadro is the last property, a string like the 040 ForzaQuadro that _QuaIS_SD
            /// hands to ControllaForzaturaQuadro.
            /// </summary>
            public string ForzaQuadro { get => GetFieldString(tab.ForzaQuadroColumn); set => SetField(tab.ForzaQuadroColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_044 : DataSetBase
    {
        /// <summary>
        /// The single table of this set. It is assigned only in the constructor and returned
        /// unchanged by _750_044.
        /// </summary>
        private _750_044DataTable dt_750_044;

        /// <summary>
        /// Same build order as ds750_007: create the typed table, then add it to Tables, so the set
        /// always holds a fully shaped 750_044 table.
        /// </summary>
        public ds750_044()
        {
            // The set's own name, kept apart from the table name "750_044" that the table's
            // constructor fixes.
            DataSetName = "ds750_044";
            // The table's constructor adds all 145 columns before this assignment completes.
            dt_750_044 = new _750_044DataTable();
            // Links the table to this set. It cannot then be added to another DataSet without
            // Tables.Add throwing.
            Tables.Add(dt_750_044);
        }

        /// <summary>
        /// Typed access that returns the stored field, not a lookup by name.
        /// </summary>
        public _750_044DataTable _750_044 => dt_750_044;

        /// <summary>
        /// The typed table of section 044, with 145 columns. Like 072 it carries QuadroChiuso and
        /// Provenienza. Its columns mix strings, Int16 flags and counts, Decimal for the four
        /// Rit... columns and the RicVendPrest/AltriRicProv pair, and Int64 for the other amounts.
        /// </summary>
        public class _750_044DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// The same four key columns as 007: three strings and the Int32 Sys_NumDic.
            /// </summary>
            private DataColumn dcChiavePadre;
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// QuadroChiuso is a string column. On the 040 row the transfer treats "X" as a closed
            /// section and writes nothing to it, setting _intFlagQuadroChiuso to 15 instead.
            /// </summary>
            private DataColumn dcQuadroChiuso;
            /// <summary>
            /// G1DesAt and G1Codif are strings, followed by the Int16 CausaEsclStudi and then more
            /// string columns from CodCom to BarArt.
            /// </summary>
            private DataColumn dcG1DesAt;
            private DataColumn dcG1Codif;
            /// <summary>
            /// CausaEsclStudi is Int16 here and in 072, but it sits at a different ordinal in each
            /// table.
            /// </summary>
            private DataColumn dcCausaEsclStudi;
            /// <summary>
            /// CodCom through BarArt are six String columns.
            /// </summary>
            private DataColumn dcCodCom;
            private DataColumn dcComAt;
            private DataColumn dcProAt;
            private DataColumn dcIndAt;
            private DataColumn dcCapAt;
            /// <summary>
            /// RitPrec, RitProv, RitAtt and RitBonifici are Decimal. Unlike the Int64 amounts they
            /// keep a fraction, so 12.50 is stored as 12.50 and not rounded to a whole number.
            /// </summary>
            private DataColumn dcBarArt;
            private DataColumn dcRitPrec;
            private DataColumn dcRitProv;
            private DataColumn dcRitAtt;
            private DataColumn dcRitBonifici;
            /// <summary>
            /// From AV_CreFondC1 on, the amounts are Int64 unless noted. RicArt85_FlagDed,
            /// NumAutoMoto, FlagDedArt66c5 and FlagDedRegione are the Int16 exceptions, and
            /// RicVendPrest and AltriRicProv the Decimal ones.
            /// </summary>
            private DataColumn dcAV_CreFondC1;
            private DataColumn dcAV_CreAltriC1;
            /// <summary>
            /// The RicArt85 group is Int64 except RicArt85_FlagDed.
            /// </summary>
            private DataColumn dcRicArt85_c2;
            private DataColumn dcRicArt85_c1;
            private DataColumn dcRicArt85_Agrit;
            private DataColumn dcRicArt85_Enotu;
            private DataColumn dcRicArt85_DedForf;
            private DataColumn dcRicaviAggio;
            private DataColumn dcRicaviRinno;
            private DataColumn dcRicArt85_c1094;
            /// <summary>
            /// RicArt85_FlagDed is the one Int16 in the RicArt85 group.
            /// </summary>
            private DataColumn dcRicArt85_FlagDed;
            /// <summary>
            /// AltriRicavi to AltriCompPos are Int64 amounts.
            /// </summary>
            private DataColumn dcAltriRicavi;
            private DataColumn dcPlusvCessPartecip;
            private DataColumn dcAltriRicArt85c1;
            private DataColumn dcRicAltro;
            private DataColumn dcPlusvRamoAz_c1;
            private DataColumn dcIncrLavInterni;
            private DataColumn dcUtPerdLeaseBack;
            private DataColumn dcPlusvPartImp;
            private DataColumn dcAltriCompPos;
            /// <summary>
            /// The VarAumVal columns are limited to the suffixes declared here and are interleaved
            /// with other names such as RedditoDaTrust. The column order therefore cannot be
            /// derived from the numbers.
            /// </summary>
            private DataColumn dcVarAumVal01;
            private DataColumn dcVarAumVal04;
            private DataColumn dcVarAumVal06;
            private DataColumn dcRedditoDaTrust;
            private DataColumn dcRecRetiImprese;
            private DataColumn dcPlusvResidenzaEstero;
            private DataColumn dcVarAumVal12;
            private DataColumn dcVarAumVal13;
            private DataColumn dcVarAumVal14;
            private DataColumn dcVarAumVal15;
            private DataColumn dcVarAumVal21;
            /// <summary>
            /// EsistInizialiArt92 to 94 match by suffix the RimFinaliArt92 to 94 columns near the
            /// end of the table. Both sets are Int64.
            /// </summary>
            private DataColumn dcEsistInizialiArt92;
            private DataColumn dcEsistInizialiArt93;
            private DataColumn dcEsistInizialiArt94;
            /// <summary>
            /// CostiMatPrime and the costs that follow are Int64.
            /// </summary>
            private DataColumn dcCostiMatPrime;
            private DataColumn dcCostiAggFisso;
            private DataColumn dcCostiAggDistr;
            private DataColumn dcCostiDistr;
            private DataColumn dcCompNoAff;
            private DataColumn dcCompNoAffNoAmm;
            private DataColumn dcFondiPrev;
            private DataColumn dcCostiAmmSociSP;
            private DataColumn dcAltreSpLavDip;
            private DataColumn dcSpeTrasCorr;
            private DataColumn dcG15DiCuiProf;
            private DataColumn dcG15CoCoCo;
            private DataColumn dcUtiliAssociati;
            private DataColumn dcQuoteAmmortamento;
            private DataColumn dcAmmBeniMobili;
            private DataColumn dcBeniNoSupEuro516;
            private DataColumn dcCanoniLocFinanziaria;
            /// <summary>
            /// NumAutoMoto is an Int16 count. The Int16 FlagDedArt66c5 and FlagDedRegione that
            /// follow are each paired with an Int64 amount (DedForfAut, DedAutoRegione).
            /// </summary>
            private DataColumn dcNumAutoMoto;
            /// <summary>
            /// The same FlagDedArt66c5/DedForfAut/FlagDedRegione/DedAutoRegione group appears in
            /// 072 with identical types.
            /// </summary>
            private DataColumn dcFlagDedArt66c5;
            private DataColumn dcDedForfAut;
            private DataColumn dcFlagDedRegione;
            private DataColumn dcDedAutoRegione;
            private DataColumn dcCostiGodiTerzi;
            private DataColumn dcCanoniImmobili;
            private DataColumn dcBeniLocNoFin;
            private DataColumn dcMinusvOrd;
            private DataColumn dcMinusvCessPart;
            private DataColumn dcAltreSpPiuEsDed;
            private DataColumn dcSpeRappDed100;
            private DataColumn dcSpeDedParziale;
            /// <summary>
            /// RicVendPrest and AltriRicProv are Decimal although the amounts around them are
            /// Int64. The 072 table declares the same pair with the same type.
            /// </summary>
            private DataColumn dcRicVendPrest;
            private DataColumn dcAltriRicProv;
            /// <summary>
            /// SpeAlb and the following costs return to Int64.
            /// </summary>
            private DataColumn dcSpeAlb;
            private DataColumn dcAltreSpDedRicavi;
            private DataColumn dcSpManutDedEs;
            private DataColumn dcManFabImmob;
            private DataColumn dcSpAcqServizi;
            private DataColumn dcAltriCostiServ;
            private DataColumn dcCostiGodBeniTerzi;
            private DataColumn dcContributiSoloLav;
            private DataColumn dcRimbSpeseAmm;
            private DataColumn dcAmmCostiPlur;
            private DataColumn dcAccOneriDiv;
            private DataColumn dcUtiPerdCambiDed;
            private DataColumn dcPerdCreditiDed;
            private DataColumn dcRivGiornaliCanc;
            private DataColumn dcSpPromozionali;
            private DataColumn dcCompNegTrasf;
            private DataColumn dcMinConvProd;
            private DataColumn dcImposteTasse;
            private DataColumn dcOneriDivGest;
            private DataColumn dcAltriCompNeg;
            /// <summary>
            /// The VarDimVal columns are limited to the suffixes declared, with ImuDed placed among
            /// them. Positional code cannot infer one from another.
            /// </summary>
            private DataColumn dcVarDimVal02;
            private DataColumn dcVarDimVal04;
            private DataColumn dcVarDimVal06;
            private DataColumn dcVarDimVal12;
            private DataColumn dcVarDimVal20;
            private DataColumn dcVarDimVal22;
            /// <summary>
            /// ImuDed, an Int64 amount inside the VarDimVal run.
            /// </summary>
            private DataColumn dcImuDed;
            private DataColumn dcVarDimVal26;
            private DataColumn dcVarDimVal27;
            private DataColumn dcVarDimVal28;
            private DataColumn dcVarDimVal29;
            private DataColumn dcVarDimVal34;
            private DataColumn dcVarDimVal36;
            private DataColumn dcVarDimVal37;
            private DataColumn dcVarDimVal38;
            private DataColumn dcVarDimVal42;
            private DataColumn dcVarDimVal43;
            private DataColumn dcVarDimVal44;
            private DataColumn dcVarDimVal45;
            private DataColumn dcVarDimVal47;
            private DataColumn dcVarDimVal49;
            private DataColumn dcVarDimVal50;
            private DataColumn dcVarDimVal51;
            /// <summary>
            /// BonusCap through ProvEse_c1 are Int64.
            /// </summary>
            private DataColumn dcBonusCap;
            private DataColumn dcPatentBox_c2;
            private DataColumn dcEsenteDoc;
            private DataColumn dcEsenteNaviInt;
            private DataColumn dcEsenteNaviIntPlus;
            private DataColumn dcEsNaviPescaC3;
            /// <summary>
            /// ReddPart_TOT and PerdPart_TOT are Int64 and also appear in 072 under the same names.
            /// </summary>
            private DataColumn dcReddPart_TOT;
            private DataColumn dcPerdPart_TOT;
            private DataColumn dcProvEse_c1;
            /// <summary>
            /// InsusRimanenze is a String column among Int64 amounts.
            /// </summary>
            private DataColumn dcInsusRimanenze;
            /// <summary>
            /// RimFinaliArt92 to 94 match the EsistInizialiArt columns above; RimFinAggi follows
            /// them.
            /// </summary>
            private DataColumn dcRimFinaliArt92;
            private DataColumn dcRimFinaliArt93;
            private DataColumn dcRimFinaliArt94;
            private DataColumn dcRimFinAggi;
            /// <summary>
            /// SpNewCostEsPrec and SpNewCostEsCorr are Int64. 072 has both names with the same
            /// type.
            /// </summary>
            private DataColumn dcSpNewCostEsPrec;
            private DataColumn dcSpNewCostEsCorr;
            /// <summary>
            /// Provenienza is Int16, so a value such as
            /// (short)PersisTracont.ProvenienzaDatiTracont.Trasf, which is 2, is stored with no
            /// conversion.
            /// </summary>
            private DataColumn dcProvenienza;
            /// <summary>
            /// ForzaQuadro, a string, is the last column.
            /// </summary>
            private DataColumn dcForzaQuadro;

            /// <summary>
            /// Names the table "750_044" and adds the columns. As in 007, the Add order becomes the
            /// ordinal order that ItemArray follows.
            /// </summary>
            public _750_044DataTable() : base("750_044")
            {
                // Each Add both creates and returns its column. A repeated name anywhere in this
                // sequence would throw DuplicateNameException.
                dcChiavePadre = Columns.Add("ChiavePadre", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // QuadroChiuso is added as the fifth column, right after the keys.
                dcQuadroChiuso = Columns.Add("QuadroChiuso", typeof(String));
                dcG1DesAt = Columns.Add("G1DesAt", typeof(String));
                dcG1Codif = Columns.Add("G1Codif", typeof(String));
                // CausaEsclStudi is added as Int16, so its row property is short.
                dcCausaEsclStudi = Columns.Add("CausaEsclStudi", typeof(Int16));
                dcCodCom = Columns.Add("CodCom", typeof(String));
                dcComAt = Columns.Add("ComAt", typeof(String));
                dcProAt = Columns.Add("ProAt", typeof(String));
                dcIndAt = Columns.Add("IndAt", typeof(String));
                dcCapAt = Columns.Add("CapAt", typeof(String));
                dcBarArt = Columns.Add("BarArt", typeof(String));
                // The Rit... columns are added as Decimal, matching the decimal properties that
                // read them with GetFieldDec.
                dcRitPrec = Columns.Add("RitPrec", typeof(Decimal));
                dcRitProv = Columns.Add("RitProv", typeof(Decimal));
                dcRitAtt = Columns.Add("RitAtt", typeof(Decimal));
                dcRitBonifici = Columns.Add("RitBonifici", typeof(Decimal));
                // From AV_CreFondC1, Int64 amounts again.
                dcAV_CreFondC1 = Columns.Add("AV_CreFondC1", typeof(Int64));
                dcAV_CreAltriC1 = Columns.Add("AV_CreAltriC1", typeof(Int64));
                dcRicArt85_c2 = Columns.Add("RicArt85_c2", typeof(Int64));
                dcRicArt85_c1 = Columns.Add("RicArt85_c1", typeof(Int64));
                dcRicArt85_Agrit = Columns.Add("RicArt85_Agrit", typeof(Int64));
                dcRicArt85_Enotu = Columns.Add("RicArt85_Enotu", typeof(Int64));
                dcRicArt85_DedForf = Columns.Add("RicArt85_DedForf", typeof(Int64));
                dcRicaviAggio = Columns.Add("RicaviAggio", typeof(Int64));
                dcRicaviRinno = Columns.Add("RicaviRinno", typeof(Int64));
                dcRicArt85_c1094 = Columns.Add("RicArt85_c1094", typeof(Int64));
                // RicArt85_FlagDed is added as Int16 among the Int64 RicArt85 amounts.
                dcRicArt85_FlagDed = Columns.Add("RicArt85_FlagDed", typeof(Int16));
                dcAltriRicavi = Columns.Add("AltriRicavi", typeof(Int64));
                dcPlusvCessPartecip = Columns.Add("PlusvCessPartecip", typeof(Int64));
                dcAltriRicArt85c1 = Columns.Add("AltriRicArt85c1", typeof(Int64));
                dcRicAltro = Columns.Add("RicAltro", typeof(Int64));
                dcPlusvRamoAz_c1 = Columns.Add("PlusvRamoAz_c1", typeof(Int64));
                dcIncrLavInterni = Columns.Add("IncrLavInterni", typeof(Int64));
                dcUtPerdLeaseBack = Columns.Add("UtPerdLeaseBack", typeof(Int64));
                dcPlusvPartImp = Columns.Add("PlusvPartImp", typeof(Int64));
                dcAltriCompPos = Columns.Add("AltriCompPos", typeof(Int64));
                dcVarAumVal01 = Columns.Add("VarAumVal01", typeof(Int64));
                dcVarAumVal04 = Columns.Add("VarAumVal04", typeof(Int64));
                dcVarAumVal06 = Columns.Add("VarAumVal06", typeof(Int64));
                dcRedditoDaTrust = Columns.Add("RedditoDaTrust", typeof(Int64));
                dcRecRetiImprese = Columns.Add("RecRetiImprese", typeof(Int64));
                dcPlusvResidenzaEstero = Columns.Add("PlusvResidenzaEstero", typeof(Int64));
                dcVarAumVal12 = Columns.Add("VarAumVal12", typeof(Int64));
                dcVarAumVal13 = Columns.Add("VarAumVal13", typeof(Int64));
                dcVarAumVal14 = Columns.Add("VarAumVal14", typeof(Int64));
                dcVarAumVal15 = Columns.Add("VarAumVal15", typeof(Int64));
                dcVarAumVal21 = Columns.Add("VarAumVal21", typeof(Int64));
                dcEsistInizialiArt92 = Columns.Add("EsistInizialiArt92", typeof(Int64));
                dcEsistInizialiArt93 = Columns.Add("EsistInizialiArt93", typeof(Int64));
                dcEsistInizialiArt94 = Columns.Add("EsistInizialiArt94", typeof(Int64));
                dcCostiMatPrime = Columns.Add("CostiMatPrime", typeof(Int64));
                dcCostiAggFisso = Columns.Add("CostiAggFisso", typeof(Int64));
                dcCostiAggDistr = Columns.Add("CostiAggDistr", typeof(Int64));
                dcCostiDistr = Columns.Add("CostiDistr", typeof(Int64));
                dcCompNoAff = Columns.Add("CompNoAff", typeof(Int64));
                dcCompNoAffNoAmm = Columns.Add("CompNoAffNoAmm", typeof(Int64));
                dcFondiPrev = Columns.Add("FondiPrev", typeof(Int64));
                dcCostiAmmSociSP = Columns.Add("CostiAmmSociSP", typeof(Int64));
                dcAltreSpLavDip = Columns.Add("AltreSpLavDip", typeof(Int64));
                dcSpeTrasCorr = Columns.Add("SpeTrasCorr", typeof(Int64));
                dcG15DiCuiProf = Columns.Add("G15DiCuiProf", typeof(Int64));
                dcG15CoCoCo = Columns.Add("G15CoCoCo", typeof(Int64));
                dcUtiliAssociati = Columns.Add("UtiliAssociati", typeof(Int64));
                dcQuoteAmmortamento = Columns.Add("QuoteAmmortamento", typeof(Int64));
                dcAmmBeniMobili = Columns.Add("AmmBeniMobili", typeof(Int64));
                dcBeniNoSupEuro516 = Columns.Add("BeniNoSupEuro516", typeof(Int64));
                dcCanoniLocFinanziaria = Columns.Add("CanoniLocFinanziaria", typeof(Int64));
                // NumAutoMoto is Int16; its short property cannot hold a count above 32767.
                dcNumAutoMoto = Columns.Add("NumAutoMoto", typeof(Int16));
                // The two deduction flags are Int16 and their amounts Int64.
                dcFlagDedArt66c5 = Columns.Add("FlagDedArt66c5", typeof(Int16));
                dcDedForfAut = Columns.Add("DedForfAut", typeof(Int64));
                dcFlagDedRegione = Columns.Add("FlagDedRegione", typeof(Int16));
                dcDedAutoRegione = Columns.Add("DedAutoRegione", typeof(Int64));
                dcCostiGodiTerzi = Columns.Add("CostiGodiTerzi", typeof(Int64));
                dcCanoniImmobili = Columns.Add("CanoniImmobili", typeof(Int64));
                dcBeniLocNoFin = Columns.Add("BeniLocNoFin", typeof(Int64));
                dcMinusvOrd = Columns.Add("MinusvOrd", typeof(Int64));
                dcMinusvCessPart = Columns.Add("MinusvCessPart", typeof(Int64));
                dcAltreSpPiuEsDed = Columns.Add("AltreSpPiuEsDed", typeof(Int64));
                dcSpeRappDed100 = Columns.Add("SpeRappDed100", typeof(Int64));
                dcSpeDedParziale = Columns.Add("SpeDedParziale", typeof(Int64));
                // The second Decimal pair of the table.
                dcRicVendPrest = Columns.Add("RicVendPrest", typeof(Decimal));
                dcAltriRicProv = Columns.Add("AltriRicProv", typeof(Decimal));
                dcSpeAlb = Columns.Add("SpeAlb", typeof(Int64));
                dcAltreSpDedRicavi = Columns.Add("AltreSpDedRicavi", typeof(Int64));
                dcSpManutDedEs = Columns.Add("SpManutDedEs", typeof(Int64));
                dcManFabImmob = Columns.Add("ManFabImmob", typeof(Int64));
                dcSpAcqServizi = Columns.Add("SpAcqServizi", typeof(Int64));
                dcAltriCostiServ = Columns.Add("AltriCostiServ", typeof(Int64));
                dcCostiGodBeniTerzi = Columns.Add("CostiGodBeniTerzi", typeof(Int64));
                dcContributiSoloLav = Columns.Add("ContributiSoloLav", typeof(Int64));
                dcRimbSpeseAmm = Columns.Add("RimbSpeseAmm", typeof(Int64));
                dcAmmCostiPlur = Columns.Add("AmmCostiPlur", typeof(Int64));
                dcAccOneriDiv = Columns.Add("AccOneriDiv", typeof(Int64));
                dcUtiPerdCambiDed = Columns.Add("UtiPerdCambiDed", typeof(Int64));
                dcPerdCreditiDed = Columns.Add("PerdCreditiDed", typeof(Int64));
                dcRivGiornaliCanc = Columns.Add("RivGiornaliCanc", typeof(Int64));
                dcSpPromozionali = Columns.Add("SpPromozionali", typeof(Int64));
                dcCompNegTrasf = Columns.Add("CompNegTrasf", typeof(Int64));
                dcMinConvProd = Columns.Add("MinConvProd", typeof(Int64));
                dcImposteTasse = Columns.Add("ImposteTasse", typeof(Int64));
                dcOneriDivGest = Columns.Add("OneriDivGest", typeof(Int64));
                dcAltriCompNeg = Columns.Add("AltriCompNeg", typeof(Int64));
                dcVarDimVal02 = Columns.Add("VarDimVal02", typeof(Int64));
                dcVarDimVal04 = Columns.Add("VarDimVal04", typeof(Int64));
                dcVarDimVal06 = Columns.Add("VarDimVal06", typeof(Int64));
                dcVarDimVal12 = Columns.Add("VarDimVal12", typeof(Int64));
                dcVarDimVal20 = Columns.Add("VarDimVal20", typeof(Int64));
                dcVarDimVal22 = Columns.Add("VarDimVal22", typeof(Int64));
                dcImuDed = Columns.Add("ImuDed", typeof(Int64));
                dcVarDimVal26 = Columns.Add("VarDimVal26", typeof(Int64));
                dcVarDimVal27 = Columns.Add("VarDimVal27", typeof(Int64));
                dcVarDimVal28 = Columns.Add("VarDimVal28", typeof(Int64));
                dcVarDimVal29 = Columns.Add("VarDimVal29", typeof(Int64));
                dcVarDimVal34 = Columns.Add("VarDimVal34", typeof(Int64));
                dcVarDimVal36 = Columns.Add("VarDimVal36", typeof(Int64));
                dcVarDimVal37 = Columns.Add("VarDimVal37", typeof(Int64));
                dcVarDimVal38 = Columns.Add("VarDimVal38", typeof(Int64));
                dcVarDimVal42 = Columns.Add("VarDimVal42", typeof(Int64));
                dcVarDimVal43 = Columns.Add("VarDimVal43", typeof(Int64));
                dcVarDimVal44 = Columns.Add("VarDimVal44", typeof(Int64));
                dcVarDimVal45 = Columns.Add("VarDimVal45", typeof(Int64));
                dcVarDimVal47 = Columns.Add("VarDimVal47", typeof(Int64));
                dcVarDimVal49 = Columns.Add("VarDimVal49", typeof(Int64));
                dcVarDimVal50 = Columns.Add("VarDimVal50", typeof(Int64));
                dcVarDimVal51 = Columns.Add("VarDimVal51", typeof(Int64));
                dcBonusCap = Columns.Add("BonusCap", typeof(Int64));
                dcPatentBox_c2 = Columns.Add("PatentBox_c2", typeof(Int64));
                dcEsenteDoc = Columns.Add("EsenteDoc", typeof(Int64));
                dcEsenteNaviInt = Columns.Add("EsenteNaviInt", typeof(Int64));
                dcEsenteNaviIntPlus = Columns.Add("EsenteNaviIntPlus", typeof(Int64));
                dcEsNaviPescaC3 = Columns.Add("EsNaviPescaC3", typeof(Int64));
                dcReddPart_TOT = Columns.Add("ReddPart_TOT", typeof(Int64));
                dcPerdPart_TOT = Columns.Add("PerdPart_TOT", typeof(Int64));
                dcProvEse_c1 = Columns.Add("ProvEse_c1", typeof(Int64));
                // InsusRimanenze is added as String.
                dcInsusRimanenze = Columns.Add("InsusRimanenze", typeof(String));
                dcRimFinaliArt92 = Columns.Add("RimFinaliArt92", typeof(Int64));
                dcRimFinaliArt93 = Columns.Add("RimFinaliArt93", typeof(Int64));
                dcRimFinaliArt94 = Columns.Add("RimFinaliArt94", typeof(Int64));
                dcRimFinAggi = Columns.Add("RimFinAggi", typeof(Int64));
                dcSpNewCostEsPrec = Columns.Add("SpNewCostEsPrec", typeof(Int64));
                dcSpNewCostEsCorr = Columns.Add("SpNewCostEsCorr", typeof(Int64));
                // Provenienza is added as Int16. The ProvenienzaDatiTracont enum is declared on
                // short so that its values fit here.
                dcProvenienza = Columns.Add("Provenienza", typeof(Int16));
                // ForzaQuadro is added last as String.
                dcForzaQuadro = Columns.Add("ForzaQuadro", typeof(String));
                // NomeDatabase is set after the columns, as on each table in this file.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes rows marked Deleted until AcceptChanges removes them.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// The cast is valid because NewRowFromBuilder creates a _750_044Row for every row. An
            /// index outside 0 to Count-1 throws IndexOutOfRangeException.
            /// </summary>
            public _750_044Row this[int index] => (_750_044Row)Rows[index];
            /// <summary>
            /// The accessors follow the constructor order, one per column.
            /// </summary>
            public DataColumn ChiavePadreColumn => dcChiavePadre;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// QuadroChiusoColumn backs the row's QuadroChiuso property. A check for "X", like the
            /// one done on the 040 row, reads the value through that property.
            /// </summary>
            public DataColumn QuadroChiusoColumn => dcQuadroChiuso;
            public DataColumn G1DesAtColumn => dcG1DesAt;
            public DataColumn G1CodifColumn => dcG1Codif;
            public DataColumn CausaEsclStudiColumn => dcCausaEsclStudi;
            public DataColumn CodComColumn => dcCodCom;
            public DataColumn ComAtColumn => dcComAt;
            public DataColumn ProAtColumn => dcProAt;
            public DataColumn IndAtColumn => dcIndAt;
            public DataColumn CapAtColumn => dcCapAt;
            public DataColumn BarArtColumn => dcBarArt;
            /// <summary>
            /// The Decimal Rit... accessors back decimal row properties, not long ones.
            /// </summary>
            public DataColumn RitPrecColumn => dcRitPrec;
            public DataColumn RitProvColumn => dcRitProv;
            public DataColumn RitAttColumn => dcRitAtt;
            public DataColumn RitBonificiColumn => dcRitBonifici;
            public DataColumn AV_CreFondC1Column => dcAV_CreFondC1;
            public DataColumn AV_CreAltriC1Column => dcAV_CreAltriC1;
            public DataColumn RicArt85_c2Column => dcRicArt85_c2;
            public DataColumn RicArt85_c1Column => dcRicArt85_c1;
            public DataColumn RicArt85_AgritColumn => dcRicArt85_Agrit;
            public DataColumn RicArt85_EnotuColumn => dcRicArt85_Enotu;
            public DataColumn RicArt85_DedForfColumn => dcRicArt85_DedForf;
            public DataColumn RicaviAggioColumn => dcRicaviAggio;
            public DataColumn RicaviRinnoColumn => dcRicaviRinno;
            public DataColumn RicArt85_c1094Column => dcRicArt85_c1094;
            public DataColumn RicArt85_FlagDedColumn => dcRicArt85_FlagDed;
            public DataColumn AltriRicaviColumn => dcAltriRicavi;
            public DataColumn PlusvCessPartecipColumn => dcPlusvCessPartecip;
            public DataColumn AltriRicArt85c1Column => dcAltriRicArt85c1;
            public DataColumn RicAltroColumn => dcRicAltro;
            public DataColumn PlusvRamoAz_c1Column => dcPlusvRamoAz_c1;
            public DataColumn IncrLavInterniColumn => dcIncrLavInterni;
            public DataColumn UtPerdLeaseBackColumn => dcUtPerdLeaseBack;
            public DataColumn PlusvPartImpColumn => dcPlusvPartImp;
            public DataColumn AltriCompPosColumn => dcAltriCompPos;
            public DataColumn VarAumVal01Column => dcVarAumVal01;
            public DataColumn VarAumVal04Column => dcVarAumVal04;
            public DataColumn VarAumVal06Column => dcVarAumVal06;
            public DataColumn RedditoDaTrustColumn => dcRedditoDaTrust;
            public DataColumn RecRetiImpreseColumn => dcRecRetiImprese;
            public DataColumn PlusvResidenzaEsteroColumn => dcPlusvResidenzaEstero;
            public DataColumn VarAumVal12Column => dcVarAumVal12;
            public DataColumn VarAumVal13Column => dcVarAumVal13;
            public DataColumn VarAumVal14Column => dcVarAumVal14;
            public DataColumn VarAumVal15Column => dcVarAumVal15;
            public DataColumn VarAumVal21Column => dcVarAumVal21;
            public DataColumn EsistInizialiArt92Column => dcEsistInizialiArt92;
            public DataColumn EsistInizialiArt93Column => dcEsistInizialiArt93;
            public DataColumn EsistInizialiArt94Column => dcEsistInizialiArt94;
            public DataColumn CostiMatPrimeColumn => dcCostiMatPrime;
            public DataColumn CostiAggFissoColumn => dcCostiAggFisso;
            public DataColumn CostiAggDistrColumn => dcCostiAggDistr;
            public DataColumn CostiDistrColumn => dcCostiDistr;
            public DataColumn CompNoAffColumn => dcCompNoAff;
            public DataColumn CompNoAffNoAmmColumn => dcCompNoAffNoAmm;
            public DataColumn FondiPrevColumn => dcFondiPrev;
            public DataColumn CostiAmmSociSPColumn => dcCostiAmmSociSP;
            public DataColumn AltreSpLavDipColumn => dcAltreSpLavDip;
            public DataColumn SpeTrasCorrColumn => dcSpeTrasCorr;
            public DataColumn G15DiCuiProfColumn => dcG15DiCuiProf;
            public DataColumn G15CoCoCoColumn => dcG15CoCoCo;
            public DataColumn UtiliAssociatiColumn => dcUtiliAssociati;
            public DataColumn QuoteAmmortamentoColumn => dcQuoteAmmortamento;
            public DataColumn AmmBeniMobiliColumn => dcAmmBeniMobili;
            public DataColumn BeniNoSupEuro516Column => dcBeniNoSupEuro516;
            public DataColumn CanoniLocFinanziariaColumn => dcCanoniLocFinanziaria;
            public DataColumn NumAutoMotoColumn => dcNumAutoMoto;
            public DataColumn FlagDedArt66c5Column => dcFlagDedArt66c5;
            public DataColumn DedForfAutColumn => dcDedForfAut;
            public DataColumn FlagDedRegioneColumn => dcFlagDedRegione;
            public DataColumn DedAutoRegioneColumn => dcDedAutoRegione;
            public DataColumn CostiGodiTerziColumn => dcCostiGodiTerzi;
            public DataColumn CanoniImmobiliColumn => dcCanoniImmobili;
            public DataColumn BeniLocNoFinColumn => dcBeniLocNoFin;
            public DataColumn MinusvOrdColumn => dcMinusvOrd;
            public DataColumn MinusvCessPartColumn => dcMinusvCessPart;
            public DataColumn AltreSpPiuEsDedColumn => dcAltreSpPiuEsDed;
            public DataColumn SpeRappDed100Column => dcSpeRappDed100;
            public DataColumn SpeDedParzialeColumn => dcSpeDedParziale;
            /// <summary>
            /// RicVendPrestColumn and AltriRicProvColumn are Decimal columns and back decimal
            /// properties.
            /// </summary>
            public DataColumn RicVendPrestColumn => dcRicVendPrest;
            public DataColumn AltriRicProvColumn => dcAltriRicProv;
            public DataColumn SpeAlbColumn => dcSpeAlb;
            public DataColumn AltreSpDedRicaviColumn => dcAltreSpDedRicavi;
            public DataColumn SpManutDedEsColumn => dcSpManutDedEs;
            public DataColumn ManFabImmobColumn => dcManFabImmob;
            public DataColumn SpAcqServiziColumn => dcSpAcqServizi;
            public DataColumn AltriCostiServColumn => dcAltriCostiServ;
            public DataColumn CostiGodBeniTerziColumn => dcCostiGodBeniTerzi;
            public DataColumn ContributiSoloLavColumn => dcContributiSoloLav;
            public DataColumn RimbSpeseAmmColumn => dcRimbSpeseAmm;
            public DataColumn AmmCostiPlurColumn => dcAmmCostiPlur;
            public DataColumn AccOneriDivColumn => dcAccOneriDiv;
            public DataColumn UtiPerdCambiDedColumn => dcUtiPerdCambiDed;
            public DataColumn PerdCreditiDedColumn => dcPerdCreditiDed;
            public DataColumn RivGiornaliCancColumn => dcRivGiornaliCanc;
            public DataColumn SpPromozionaliColumn => dcSpPromozionali;
            public DataColumn CompNegTrasfColumn => dcCompNegTrasf;
            public DataColumn MinConvProdColumn => dcMinConvProd;
            public DataColumn ImposteTasseColumn => dcImposteTasse;
            public DataColumn OneriDivGestColumn => dcOneriDivGest;
            public DataColumn AltriCompNegColumn => dcAltriCompNeg;
            public DataColumn VarDimVal02Column => dcVarDimVal02;
            public DataColumn VarDimVal04Column => dcVarDimVal04;
            public DataColumn VarDimVal06Column => dcVarDimVal06;
            public DataColumn VarDimVal12Column => dcVarDimVal12;
            public DataColumn VarDimVal20Column => dcVarDimVal20;
            public DataColumn VarDimVal22Column => dcVarDimVal22;
            public DataColumn ImuDedColumn => dcImuDed;
            public DataColumn VarDimVal26Column => dcVarDimVal26;
            public DataColumn VarDimVal27Column => dcVarDimVal27;
            public DataColumn VarDimVal28Column => dcVarDimVal28;
            public DataColumn VarDimVal29Column => dcVarDimVal29;
            public DataColumn VarDimVal34Column => dcVarDimVal34;
            public DataColumn VarDimVal36Column => dcVarDimVal36;
            public DataColumn VarDimVal37Column => dcVarDimVal37;
            public DataColumn VarDimVal38Column => dcVarDimVal38;
            public DataColumn VarDimVal42Column => dcVarDimVal42;
            public DataColumn VarDimVal43Column => dcVarDimVal43;
            public DataColumn VarDimVal44Column => dcVarDimVal44;
            public DataColumn VarDimVal45Column => dcVarDimVal45;
            public DataColumn VarDimVal47Column => dcVarDimVal47;
            public DataColumn VarDimVal49Column => dcVarDimVal49;
            public DataColumn VarDimVal50Column => dcVarDimVal50;
            public DataColumn VarDimVal51Column => dcVarDimVal51;
            public DataColumn BonusCapColumn => dcBonusCap;
            public DataColumn PatentBox_c2Column => dcPatentBox_c2;
            public DataColumn EsenteDocColumn => dcEsenteDoc;
            public DataColumn EsenteNaviIntColumn => dcEsenteNaviInt;
            public DataColumn EsenteNaviIntPlusColumn => dcEsenteNaviIntPlus;
            public DataColumn EsNaviPescaC3Column => dcEsNaviPescaC3;
            public DataColumn ReddPart_TOTColumn => dcReddPart_TOT;
            public DataColumn PerdPart_TOTColumn => dcPerdPart_TOT;
            public DataColumn ProvEse_c1Column => dcProvEse_c1;
            public DataColumn InsusRimanenzeColumn => dcInsusRimanenze;
            public DataColumn RimFinaliArt92Column => dcRimFinaliArt92;
            public DataColumn RimFinaliArt93Column => dcRimFinaliArt93;
            public DataColumn RimFinaliArt94Column => dcRimFinaliArt94;
            public DataColumn RimFinAggiColumn => dcRimFinAggi;
            public DataColumn SpNewCostEsPrecColumn => dcSpNewCostEsPrec;
            public DataColumn SpNewCostEsCorrColumn => dcSpNewCostEsCorr;
            /// <summary>
            /// ProvenienzaColumn backs the short Provenienza property.
            /// </summary>
            public DataColumn ProvenienzaColumn => dcProvenienza;
            /// <summary>
            /// Last accessor, for ForzaQuadro.
            /// </summary>
            public DataColumn ForzaQuadroColumn => dcForzaQuadro;
            /// <summary>
            /// Returns a detached, typed row. It takes no part in Rows, Count or enumeration until
            /// Add_750_044Row.
            /// </summary>
            public _750_044Row New_750_044Row() => (_750_044Row)NewRow();
            /// <summary>
            /// A detached row is added once. The RowState == Detached test used in the transfer
            /// code prevents a second Add, which would throw ArgumentException.
            /// </summary>
            public void Add_750_044Row(_750_044Row row) => Rows.Add(row);
            /// <summary>
            /// Walks Rows, including rows marked Deleted, whose fields cannot be read.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// Supplies a fresh _750_044DataTable when DataTable needs a table of the same kind.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_044DataTable();
            /// <summary>
            /// Makes every row of this table a _750_044Row, so the indexer's cast holds.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_044Row(builder);
            /// <summary>
            /// Names _750_044Row as the row type the table builds.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_044Row);
        }

        /// <summary>
        /// The typed row of 044. Besides the getters 007 uses, it calls GetFieldDec for the Decimal
        /// columns.
        /// </summary>
        public class _750_044Row : DataRowBase
        {
            /// <summary>
            /// The typed reference to the owning table that every property goes through.
            /// </summary>
            private readonly _750_044DataTable tab;

            /// <summary>
            /// Internal because rows come only from NewRowFromBuilder. The builder sets Table
            /// before this body runs, so the cast succeeds.
            /// </summary>
            internal _750_044Row(DataRowBuilder rb) : base(rb) { tab = (_750_044DataTable)Table; }
            /// <summary>
            /// String keys, as on the 040 row _RetNewRigoIrap builds.
            /// </summary>
            public string ChiavePadre { get => GetFieldString(tab.ChiavePadreColumn); set => SetField(tab.ChiavePadreColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Sys_NumDic is an int read with GetFieldInt.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// QuadroChiuso is a plain string. On the 040 row only the value "X" counts as closed,
            /// and any other text, empty included, counts as open.
            /// </summary>
            public string QuadroChiuso { get => GetFieldString(tab.QuadroChiusoColumn); set => SetField(tab.QuadroChiusoColumn, value); }
            public string G1DesAt { get => GetFieldString(tab.G1DesAtColumn); set => SetField(tab.G1DesAtColumn, value); }
            public string G1Codif { get => GetFieldString(tab.G1CodifColumn); set => SetField(tab.G1CodifColumn, value); }
            /// <summary>
            /// A short property matching the Int16 CausaEsclStudi column.
            /// </summary>
            public short CausaEsclStudi { get => GetFieldShort(tab.CausaEsclStudiColumn); set => SetField(tab.CausaEsclStudiColumn, value); }
            public string CodCom { get => GetFieldString(tab.CodComColumn); set => SetField(tab.CodComColumn, value); }
            public string ComAt { get => GetFieldString(tab.ComAtColumn); set => SetField(tab.ComAtColumn, value); }
            public string ProAt { get => GetFieldString(tab.ProAtColumn); set => SetField(tab.ProAtColumn, value); }
            public string IndAt { get => GetFieldString(tab.IndAtColumn); set => SetField(tab.IndAtColumn, value); }
            public string CapAt { get => GetFieldString(tab.CapAtColumn); set => SetField(tab.CapAtColumn, value); }
            public string BarArt { get => GetFieldString(tab.BarArtColumn); set => SetField(tab.BarArtColumn, value); }
            /// <summary>
            /// Decimal properties read with GetFieldDec, so the stored fraction is returned
            /// unchanged.
            /// </summary>
            public decimal RitPrec { get => GetFieldDec(tab.RitPrecColumn); set => SetField(tab.RitPrecColumn, value); }
            public decimal RitProv { get => GetFieldDec(tab.RitProvColumn); set => SetField(tab.RitProvColumn, value); }
            public decimal RitAtt { get => GetFieldDec(tab.RitAttColumn); set => SetField(tab.RitAttColumn, value); }
            public decimal RitBonifici { get => GetFieldDec(tab.RitBonificiColumn); set => SetField(tab.RitBonificiColumn, value); }
            /// <summary>
            /// From here most properties are long amounts read with GetFieldlong.
            /// </summary>
            public long AV_CreFondC1 { get => GetFieldlong(tab.AV_CreFondC1Column); set => SetField(tab.AV_CreFondC1Column, value); }
            public long AV_CreAltriC1 { get => GetFieldlong(tab.AV_CreAltriC1Column); set => SetField(tab.AV_CreAltriC1Column, value); }
            public long RicArt85_c2 { get => GetFieldlong(tab.RicArt85_c2Column); set => SetField(tab.RicArt85_c2Column, value); }
            public long RicArt85_c1 { get => GetFieldlong(tab.RicArt85_c1Column); set => SetField(tab.RicArt85_c1Column, value); }
            public long RicArt85_Agrit { get => GetFieldlong(tab.RicArt85_AgritColumn); set => SetField(tab.RicArt85_AgritColumn, value); }
            public long RicArt85_Enotu { get => GetFieldlong(tab.RicArt85_EnotuColumn); set => SetField(tab.RicArt85_EnotuColumn, value); }
            public long RicArt85_DedForf { get => GetFieldlong(tab.RicArt85_DedForfColumn); set => SetField(tab.RicArt85_DedForfColumn, value); }
            public long RicaviAggio { get => GetFieldlong(tab.RicaviAggioColumn); set => SetField(tab.RicaviAggioColumn, value); }
            public long RicaviRinno { get => GetFieldlong(tab.RicaviRinnoColumn); set => SetField(tab.RicaviRinnoColumn, value); }
            public long RicArt85_c1094 { get => GetFieldlong(tab.RicArt85_c1094Column); set => SetField(tab.RicArt85_c1094Column, value); }
            /// <summary>
            /// RicArt85_FlagDed is short, so setting it from an int needs a cast.
            /// </summary>
            public short RicArt85_FlagDed { get => GetFieldShort(tab.RicArt85_FlagDedColumn); set => SetField(tab.RicArt85_FlagDedColumn, value); }
            public long AltriRicavi { get => GetFieldlong(tab.AltriRicaviColumn); set => SetField(tab.AltriRicaviColumn, value); }
            public long PlusvCessPartecip { get => GetFieldlong(tab.PlusvCessPartecipColumn); set => SetField(tab.PlusvCessPartecipColumn, value); }
            public long AltriRicArt85c1 { get => GetFieldlong(tab.AltriRicArt85c1Column); set => SetField(tab.AltriRicArt85c1Column, value); }
            public long RicAltro { get => GetFieldlong(tab.RicAltroColumn); set => SetField(tab.RicAltroColumn, value); }
            public long PlusvRamoAz_c1 { get => GetFieldlong(tab.PlusvRamoAz_c1Column); set => SetField(tab.PlusvRamoAz_c1Column, value); }
            public long IncrLavInterni { get => GetFieldlong(tab.IncrLavInterniColumn); set => SetField(tab.IncrLavInterniColumn, value); }
            public long UtPerdLeaseBack { get => GetFieldlong(tab.UtPerdLeaseBackColumn); set => SetField(tab.UtPerdLeaseBackColumn, value); }
            public long PlusvPartImp { get => GetFieldlong(tab.PlusvPartImpColumn); set => SetField(tab.PlusvPartImpColumn, value); }
            public long AltriCompPos { get => GetFieldlong(tab.AltriCompPosColumn); set => SetField(tab.AltriCompPosColumn, value); }
            public long VarAumVal01 { get => GetFieldlong(tab.VarAumVal01Column); set => SetField(tab.VarAumVal01Column, value); }
            public long VarAumVal04 { get => GetFieldlong(tab.VarAumVal04Column); set => SetField(tab.VarAumVal04Column, value); }
            public long VarAumVal06 { get => GetFieldlong(tab.VarAumVal06Column); set => SetField(tab.VarAumVal06Column, value); }
            public long RedditoDaTrust { get => GetFieldlong(tab.RedditoDaTrustColumn); set => SetField(tab.RedditoDaTrustColumn, value); }
            public long RecRetiImprese { get => GetFieldlong(tab.RecRetiImpreseColumn); set => SetField(tab.RecRetiImpreseColumn, value); }
            public long PlusvResidenzaEstero { get => GetFieldlong(tab.PlusvResidenzaEsteroColumn); set => SetField(tab.PlusvResidenzaEsteroColumn, value); }
            public long VarAumVal12 { get => GetFieldlong(tab.VarAumVal12Column); set => SetField(tab.VarAumVal12Column, value); }
            public long VarAumVal13 { get => GetFieldlong(tab.VarAumVal13Column); set => SetField(tab.VarAumVal13Column, value); }
            public long VarAumVal14 { get => GetFieldlong(tab.VarAumVal14Column); set => SetField(tab.VarAumVal14Column, value); }
            public long VarAumVal15 { get => GetFieldlong(tab.VarAumVal15Column); set => SetField(tab.VarAumVal15Column, value); }
            public long VarAumVal21 { get => GetFieldlong(tab.VarAumVal21Column); set => SetField(tab.VarAumVal21Column, value); }
            public long EsistInizialiArt92 { get => GetFieldlong(tab.EsistInizialiArt92Column); set => SetField(tab.EsistInizialiArt92Column, value); }
            public long EsistInizialiArt93 { get => GetFieldlong(tab.EsistInizialiArt93Column); set => SetField(tab.EsistInizialiArt93Column, value); }
            public long EsistInizialiArt94 { get => GetFieldlong(tab.EsistInizialiArt94Column); set => SetField(tab.EsistInizialiArt94Column, value); }
            public long CostiMatPrime { get => GetFieldlong(tab.CostiMatPrimeColumn); set => SetField(tab.CostiMatPrimeColumn, value); }
            public long CostiAggFisso { get => GetFieldlong(tab.CostiAggFissoColumn); set => SetField(tab.CostiAggFissoColumn, value); }
            public long CostiAggDistr { get => GetFieldlong(tab.CostiAggDistrColumn); set => SetField(tab.CostiAggDistrColumn, value); }
            public long CostiDistr { get => GetFieldlong(tab.CostiDistrColumn); set => SetField(tab.CostiDistrColumn, value); }
            public long CompNoAff { get => GetFieldlong(tab.CompNoAffColumn); set => SetField(tab.CompNoAffColumn, value); }
            public long CompNoAffNoAmm { get => GetFieldlong(tab.CompNoAffNoAmmColumn); set => SetField(tab.CompNoAffNoAmmColumn, value); }
            public long FondiPrev { get => GetFieldlong(tab.FondiPrevColumn); set => SetField(tab.FondiPrevColumn, value); }
            public long CostiAmmSociSP { get => GetFieldlong(tab.CostiAmmSociSPColumn); set => SetField(tab.CostiAmmSociSPColumn, value); }
            public long AltreSpLavDip { get => GetFieldlong(tab.AltreSpLavDipColumn); set => SetField(tab.AltreSpLavDipColumn, value); }
            public long SpeTrasCorr { get => GetFieldlong(tab.SpeTrasCorrColumn); set => SetField(tab.SpeTrasCorrColumn, value); }
            public long G15DiCuiProf { get => GetFieldlong(tab.G15DiCuiProfColumn); set => SetField(tab.G15DiCuiProfColumn, value); }
            public long G15CoCoCo { get => GetFieldlong(tab.G15CoCoCoColumn); set => SetField(tab.G15CoCoCoColumn, value); }
            public long UtiliAssociati { get => GetFieldlong(tab.UtiliAssociatiColumn); set => SetField(tab.UtiliAssociatiColumn, value); }
            public long QuoteAmmortamento { get => GetFieldlong(tab.QuoteAmmortamentoColumn); set => SetField(tab.QuoteAmmortamentoColumn, value); }
            public long AmmBeniMobili { get => GetFieldlong(tab.AmmBeniMobiliColumn); set => SetField(tab.AmmBeniMobiliColumn, value); }
            public long BeniNoSupEuro516 { get => GetFieldlong(tab.BeniNoSupEuro516Column); set => SetField(tab.BeniNoSupEuro516Column, value); }
            public long CanoniLocFinanziaria { get => GetFieldlong(tab.CanoniLocFinanziariaColumn); set => SetField(tab.CanoniLocFinanziariaColumn, value); }
            /// <summary>
            /// NumAutoMoto is short, like the two flags that follow.
            /// </summary>
            public short NumAutoMoto { get => GetFieldShort(tab.NumAutoMotoColumn); set => SetField(tab.NumAutoMotoColumn, value); }
            /// <summary>
            /// FlagDedArt66c5 is short; the DedForfAut amount after it is long.
            /// </summary>
            public short FlagDedArt66c5 { get => GetFieldShort(tab.FlagDedArt66c5Column); set => SetField(tab.FlagDedArt66c5Column, value); }
            public long DedForfAut { get => GetFieldlong(tab.DedForfAutColumn); set => SetField(tab.DedForfAutColumn, value); }
            public short FlagDedRegione { get => GetFieldShort(tab.FlagDedRegioneColumn); set => SetField(tab.FlagDedRegioneColumn, value); }
            public long DedAutoRegione { get => GetFieldlong(tab.DedAutoRegioneColumn); set => SetField(tab.DedAutoRegioneColumn, value); }
            public long CostiGodiTerzi { get => GetFieldlong(tab.CostiGodiTerziColumn); set => SetField(tab.CostiGodiTerziColumn, value); }
            public long CanoniImmobili { get => GetFieldlong(tab.CanoniImmobiliColumn); set => SetField(tab.CanoniImmobiliColumn, value); }
            public long BeniLocNoFin { get => GetFieldlong(tab.BeniLocNoFinColumn); set => SetField(tab.BeniLocNoFinColumn, value); }
            public long MinusvOrd { get => GetFieldlong(tab.MinusvOrdColumn); set => SetField(tab.MinusvOrdColumn, value); }
            public long MinusvCessPart { get => GetFieldlong(tab.MinusvCessPartColumn); set => SetField(tab.MinusvCessPartColumn, value); }
            public long AltreSpPiuEsDed { get => GetFieldlong(tab.AltreSpPiuEsDedColumn); set => SetField(tab.AltreSpPiuEsDedColumn, value); }
            public long SpeRappDed100 { get => GetFieldlong(tab.SpeRappDed100Column); set => SetField(tab.SpeRappDed100Column, value); }
            public long SpeDedParziale { get => GetFieldlong(tab.SpeDedParzialeColumn); set => SetField(tab.SpeDedParzialeColumn, value); }
            /// <summary>
            /// RicVendPrest and AltriRicProv return decimal.
            /// </summary>
            public decimal RicVendPrest { get => GetFieldDec(tab.RicVendPrestColumn); set => SetField(tab.RicVendPrestColumn, value); }
            public decimal AltriRicProv { get => GetFieldDec(tab.AltriRicProvColumn); set => SetField(tab.AltriRicProvColumn, value); }
            public long SpeAlb { get => GetFieldlong(tab.SpeAlbColumn); set => SetField(tab.SpeAlbColumn, value); }
            public long AltreSpDedRicavi { get => GetFieldlong(tab.AltreSpDedRicaviColumn); set => SetField(tab.AltreSpDedRicaviColumn, value); }
            public long SpManutDedEs { get => GetFieldlong(tab.SpManutDedEsColumn); set => SetField(tab.SpManutDedEsColumn, value); }
            public long ManFabImmob { get => GetFieldlong(tab.ManFabImmobColumn); set => SetField(tab.ManFabImmobColumn, value); }
            public long SpAcqServizi { get => GetFieldlong(tab.SpAcqServiziColumn); set => SetField(tab.SpAcqServiziColumn, value); }
            public long AltriCostiServ { get => GetFieldlong(tab.AltriCostiServColumn); set => SetField(tab.AltriCostiServColumn, value); }
            public long CostiGodBeniTerzi { get => GetFieldlong(tab.CostiGodBeniTerziColumn); set => SetField(tab.CostiGodBeniTerziColumn, value); }
            public long ContributiSoloLav { get => GetFieldlong(tab.ContributiSoloLavColumn); set => SetField(tab.ContributiSoloLavColumn, value); }
            public long RimbSpeseAmm { get => GetFieldlong(tab.RimbSpeseAmmColumn); set => SetField(tab.RimbSpeseAmmColumn, value); }
            public long AmmCostiPlur { get => GetFieldlong(tab.AmmCostiPlurColumn); set => SetField(tab.AmmCostiPlurColumn, value); }
            public long AccOneriDiv { get => GetFieldlong(tab.AccOneriDivColumn); set => SetField(tab.AccOneriDivColumn, value); }
            public long UtiPerdCambiDed { get => GetFieldlong(tab.UtiPerdCambiDedColumn); set => SetField(tab.UtiPerdCambiDedColumn, value); }
            public long PerdCreditiDed { get => GetFieldlong(tab.PerdCreditiDedColumn); set => SetField(tab.PerdCreditiDedColumn, value); }
            public long RivGiornaliCanc { get => GetFieldlong(tab.RivGiornaliCancColumn); set => SetField(tab.RivGiornaliCancColumn, value); }
            public long SpPromozionali { get => GetFieldlong(tab.SpPromozionaliColumn); set => SetField(tab.SpPromozionaliColumn, value); }
            public long CompNegTrasf { get => GetFieldlong(tab.CompNegTrasfColumn); set => SetField(tab.CompNegTrasfColumn, value); }
            public long MinConvProd { get => GetFieldlong(tab.MinConvProdColumn); set => SetField(tab.MinConvProdColumn, value); }
            public long ImposteTasse { get => GetFieldlong(tab.ImposteTasseColumn); set => SetField(tab.ImposteTasseColumn, value); }
            public long OneriDivGest { get => GetFieldlong(tab.OneriDivGestColumn); set => SetField(tab.OneriDivGestColumn, value); }
            public long AltriCompNeg { get => GetFieldlong(tab.AltriCompNegColumn); set => SetField(tab.AltriCompNegColumn, value); }
            public long VarDimVal02 { get => GetFieldlong(tab.VarDimVal02Column); set => SetField(tab.VarDimVal02Column, value); }
            public long VarDimVal04 { get => GetFieldlong(tab.VarDimVal04Column); set => SetField(tab.VarDimVal04Column, value); }
            public long VarDimVal06 { get => GetFieldlong(tab.VarDimVal06Column); set => SetField(tab.VarDimVal06Column, value); }
            public long VarDimVal12 { get => GetFieldlong(tab.VarDimVal12Column); set => SetField(tab.VarDimVal12Column, value); }
            public long VarDimVal20 { get => GetFieldlong(tab.VarDimVal20Column); set => SetField(tab.VarDimVal20Column, value); }
            public long VarDimVal22 { get => GetFieldlong(tab.VarDimVal22Column); set => SetField(tab.VarDimVal22Column, value); }
            public long ImuDed { get => GetFieldlong(tab.ImuDedColumn); set => SetField(tab.ImuDedColumn, value); }
            public long VarDimVal26 { get => GetFieldlong(tab.VarDimVal26Column); set => SetField(tab.VarDimVal26Column, value); }
            public long VarDimVal27 { get => GetFieldlong(tab.VarDimVal27Column); set => SetField(tab.VarDimVal27Column, value); }
            public long VarDimVal28 { get => GetFieldlong(tab.VarDimVal28Column); set => SetField(tab.VarDimVal28Column, value); }
            public long VarDimVal29 { get => GetFieldlong(tab.VarDimVal29Column); set => SetField(tab.VarDimVal29Column, value); }
            public long VarDimVal34 { get => GetFieldlong(tab.VarDimVal34Column); set => SetField(tab.VarDimVal34Column, value); }
            public long VarDimVal36 { get => GetFieldlong(tab.VarDimVal36Column); set => SetField(tab.VarDimVal36Column, value); }
            public long VarDimVal37 { get => GetFieldlong(tab.VarDimVal37Column); set => SetField(tab.VarDimVal37Column, value); }
            public long VarDimVal38 { get => GetFieldlong(tab.VarDimVal38Column); set => SetField(tab.VarDimVal38Column, value); }
            public long VarDimVal42 { get => GetFieldlong(tab.VarDimVal42Column); set => SetField(tab.VarDimVal42Column, value); }
            public long VarDimVal43 { get => GetFieldlong(tab.VarDimVal43Column); set => SetField(tab.VarDimVal43Column, value); }
            public long VarDimVal44 { get => GetFieldlong(tab.VarDimVal44Column); set => SetField(tab.VarDimVal44Column, value); }
            public long VarDimVal45 { get => GetFieldlong(tab.VarDimVal45Column); set => SetField(tab.VarDimVal45Column, value); }
            public long VarDimVal47 { get => GetFieldlong(tab.VarDimVal47Column); set => SetField(tab.VarDimVal47Column, value); }
            public long VarDimVal49 { get => GetFieldlong(tab.VarDimVal49Column); set => SetField(tab.VarDimVal49Column, value); }
            public long VarDimVal50 { get => GetFieldlong(tab.VarDimVal50Column); set => SetField(tab.VarDimVal50Column, value); }
            public long VarDimVal51 { get => GetFieldlong(tab.VarDimVal51Column); set => SetField(tab.VarDimVal51Column, value); }
            public long BonusCap { get => GetFieldlong(tab.BonusCapColumn); set => SetField(tab.BonusCapColumn, value); }
            public long PatentBox_c2 { get => GetFieldlong(tab.PatentBox_c2Column); set => SetField(tab.PatentBox_c2Column, value); }
            public long EsenteDoc { get => GetFieldlong(tab.EsenteDocColumn); set => SetField(tab.EsenteDocColumn, value); }
            public long EsenteNaviInt { get => GetFieldlong(tab.EsenteNaviIntColumn); set => SetField(tab.EsenteNaviIntColumn, value); }
            public long EsenteNaviIntPlus { get => GetFieldlong(tab.EsenteNaviIntPlusColumn); set => SetField(tab.EsenteNaviIntPlusColumn, value); }
            public long EsNaviPescaC3 { get => GetFieldlong(tab.EsNaviPescaC3Column); set => SetField(tab.EsNaviPescaC3Column, value); }
            public long ReddPart_TOT { get => GetFieldlong(tab.ReddPart_TOTColumn); set => SetField(tab.ReddPart_TOTColumn, value); }
            public long PerdPart_TOT { get => GetFieldlong(tab.PerdPart_TOTColumn); set => SetField(tab.PerdPart_TOTColumn, value); }
            public long ProvEse_c1 { get => GetFieldlong(tab.ProvEse_c1Column); set => SetField(tab.ProvEse_c1Column, value); }
            /// <summary>
            /// InsusRimanenze returns a string.
            /// </summary>
            public string InsusRimanenze { get => GetFieldString(tab.InsusRimanenzeColumn); set => SetField(tab.InsusRimanenzeColumn, value); }
            public long RimFinaliArt92 { get => GetFieldlong(tab.RimFinaliArt92Column); set => SetField(tab.RimFinaliArt92Column, value); }
            public long RimFinaliArt93 { get => GetFieldlong(tab.RimFinaliArt93Column); set => SetField(tab.RimFinaliArt93Column, value); }
            public long RimFinaliArt94 { get => GetFieldlong(tab.RimFinaliArt94Column); set => SetField(tab.RimFinaliArt94Column, value); }
            public long RimFinAggi { get => GetFieldlong(tab.RimFinAggiColumn); set => SetField(tab.RimFinAggiColumn, value); }
            public long SpNewCostEsPrec { get => GetFieldlong(tab.SpNewCostEsPrecColumn); set => SetField(tab.SpNewCostEsPrecColumn, value); }
            public long SpNewCostEsCorr { get => GetFieldlong(tab.SpNewCostEsCorrColumn); set => SetField(tab.SpNewCostEsCorrColumn, value); }
            /// <summary>
            /// Provenienza is short. _QuaISGeie writes
            /// (short)PersisTracont.ProvenienzaDatiTracont.Trasf, which is 2, into a property of
            /// the same name on a 290 row.
            /// </summary>
            public short Provenienza { get => GetFieldShort(tab.ProvenienzaColumn); set => SetField(tab.ProvenienzaColumn, value); }
            /// <summary>
            /// ForzaQuadro, a string, is the last property.
            /// </summary>
            public string ForzaQuadro { get => GetFieldString(tab.ForzaQuadroColumn); set => SetField(tab.ForzaQuadroColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_049 : DataSetBase
    {
        /// <summary>
        /// The one table of this set, created in the constructor.
        /// </summary>
        private _750_049DataTable dt_750_049;

        /// <summary>
        /// Builds the set around a single 750_049 table, in the same order as the other sets:
        /// create, then add.
        /// </summary>
        public ds750_049()
        {
            // The set's name, distinct from the table name.
            DataSetName = "ds750_049";
            // The table arrives with its 21 columns already added.
            dt_750_049 = new _750_049DataTable();
            // Attaches the table to this set.
            Tables.Add(dt_750_049);
        }

        /// <summary>
        /// Returns the stored table.
        /// </summary>
        public _750_049DataTable _750_049 => dt_750_049;

        /// <summary>
        /// The typed table of 049. Its columns are all strings except Sys_NumDic (Int32) and
        /// AC2_TerUrb (Int16). Beside ChiavePadre and ChiaveCustom it has ChiaveMov, the same
        /// column name that numbers the 290 rows in _QuaISGeie, and KeyCodFis and CodFis.
        /// </summary>
        public class _750_049DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Unlike the other tables, the data columns come first and the key columns after them,
            /// so the key columns have the higher ordinals.
            /// </summary>
            private DataColumn dcDenominazione;
            /// <summary>
            /// The AC2_ group is strings except AC2_TerUrb.
            /// </summary>
            private DataColumn dcAC2_CodCom;
            private DataColumn dcAC2_FlagLoc;
            private DataColumn dcAC2_Comune;
            /// <summary>
            /// AC2_TerUrb is the only Int16 column of the table.
            /// </summary>
            private DataColumn dcAC2_TerUrb;
            private DataColumn dcAC2_UrbCom;
            private DataColumn dcAC2_Foglio;
            private DataColumn dcAC2_PartC1;
            private DataColumn dcAC2_PartC2;
            private DataColumn dcAC2_SubAlt;
            /// <summary>
            /// AC3_AccData is a string, not a DateTime, so whatever text is written is kept as it
            /// is, with no parsing or range check on the date.
            /// </summary>
            private DataColumn dcAC3_AccData;
            private DataColumn dcAC3_AccNum;
            private DataColumn dcAC3_AccCodPro;
            private DataColumn dcAC3_AccDesPro;
            /// <summary>
            /// ChiaveMov is a string. In _QuaISGeie such a key is formatted with {0:D4}, so the key
            /// after 7 is written "0008", and the leading zeros survive only because the column is
            /// a string.
            /// </summary>
            private DataColumn dcChiaveMov;
            /// <summary>
            /// ChiavePadre, ChiaveCustom and Sys_NumArc are string keys declared after the data.
            /// </summary>
            private DataColumn dcChiavePadre;
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            /// <summary>
            /// Sys_NumDic is Int32 as in every table here.
            /// </summary>
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// KeyCodFis and CodFis are both strings. KeyCodFis is also the first field that
            /// ChiaveUnivoca puts into its filter.
            /// </summary>
            private DataColumn dcKeyCodFis;
            private DataColumn dcCodFis;

            /// <summary>
            /// Table name "750_049", then the columns in the order of the field declarations.
            /// </summary>
            public _750_049DataTable() : base("750_049")
            {
                // Denominazione is the first column and gets ordinal 0.
                dcDenominazione = Columns.Add("Denominazione", typeof(String));
                dcAC2_CodCom = Columns.Add("AC2_CodCom", typeof(String));
                dcAC2_FlagLoc = Columns.Add("AC2_FlagLoc", typeof(String));
                dcAC2_Comune = Columns.Add("AC2_Comune", typeof(String));
                // AC2_TerUrb is added as Int16.
                dcAC2_TerUrb = Columns.Add("AC2_TerUrb", typeof(Int16));
                dcAC2_UrbCom = Columns.Add("AC2_UrbCom", typeof(String));
                dcAC2_Foglio = Columns.Add("AC2_Foglio", typeof(String));
                dcAC2_PartC1 = Columns.Add("AC2_PartC1", typeof(String));
                dcAC2_PartC2 = Columns.Add("AC2_PartC2", typeof(String));
                dcAC2_SubAlt = Columns.Add("AC2_SubAlt", typeof(String));
                // AC3_AccData is added as String.
                dcAC3_AccData = Columns.Add("AC3_AccData", typeof(String));
                dcAC3_AccNum = Columns.Add("AC3_AccNum", typeof(String));
                dcAC3_AccCodPro = Columns.Add("AC3_AccCodPro", typeof(String));
                dcAC3_AccDesPro = Columns.Add("AC3_AccDesPro", typeof(String));
                // ChiaveMov is added after the AC3_ columns and before the parent keys.
                dcChiaveMov = Columns.Add("ChiaveMov", typeof(String));
                dcChiavePadre = Columns.Add("ChiavePadre", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                // Sys_NumDic is added as Int32.
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // KeyCodFis and CodFis close the table.
                dcKeyCodFis = Columns.Add("KeyCodFis", typeof(String));
                dcCodFis = Columns.Add("CodFis", typeof(String));
                // NomeDatabase, set as on every table in the file.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes rows marked Deleted until their changes are accepted.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// Typed row by index; an index out of range throws IndexOutOfRangeException.
            /// </summary>
            public _750_049Row this[int index] => (_750_049Row)Rows[index];
            /// <summary>
            /// The accessors follow the constructor order, with the data columns first.
            /// </summary>
            public DataColumn DenominazioneColumn => dcDenominazione;
            public DataColumn AC2_CodComColumn => dcAC2_CodCom;
            public DataColumn AC2_FlagLocColumn => dcAC2_FlagLoc;
            public DataColumn AC2_ComuneColumn => dcAC2_Comune;
            public DataColumn AC2_TerUrbColumn => dcAC2_TerUrb;
            public DataColumn AC2_UrbComColumn => dcAC2_UrbCom;
            public DataColumn AC2_FoglioColumn => dcAC2_Foglio;
            public DataColumn AC2_PartC1Column => dcAC2_PartC1;
            public DataColumn AC2_PartC2Column => dcAC2_PartC2;
            public DataColumn AC2_SubAltColumn => dcAC2_SubAlt;
            public DataColumn AC3_AccDataColumn => dcAC3_AccData;
            public DataColumn AC3_AccNumColumn => dcAC3_AccNum;
            public DataColumn AC3_AccCodProColumn => dcAC3_AccCodPro;
            public DataColumn AC3_AccDesProColumn => dcAC3_AccDesPro;
            /// <summary>
            /// ChiaveMovColumn is the kind of accessor whose ColumnName _QuaISGeie passes to
            /// Utils.LastKeyMovFilter when numbering 290 rows.
            /// </summary>
            public DataColumn ChiaveMovColumn => dcChiaveMov;
            public DataColumn ChiavePadreColumn => dcChiavePadre;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// KeyCodFisColumn and CodFisColumn back two string properties.
            /// </summary>
            public DataColumn KeyCodFisColumn => dcKeyCodFis;
            public DataColumn CodFisColumn => dcCodFis;
            /// <summary>
            /// Returns a detached row that is not yet in Rows.
            /// </summary>
            public _750_049Row New_750_049Row() => (_750_049Row)NewRow();
            /// <summary>
            /// Attaches the row; a row can be added once only.
            /// </summary>
            public void Add_750_049Row(_750_049Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates every row in Rows, rows marked Deleted included.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// Supplies a typed table when DataTable makes one of the same kind.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_049DataTable();
            /// <summary>
            /// Every row of this table is built as a _750_049Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_049Row(builder);
            /// <summary>
            /// Reports the row type to DataTable.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_049Row);
        }

        /// <summary>
        /// The typed row of 049: string properties throughout, except the short AC2_TerUrb and the
        /// int Sys_NumDic.
        /// </summary>
        public class _750_049Row : DataRowBase
        {
            /// <summary>
            /// The owning table, kept typed for the column accessors.
            /// </summary>
            private readonly _750_049DataTable tab;

            /// <summary>
            /// Reached only through NewRowFromBuilder; Table is set by the builder.
            /// </summary>
            internal _750_049Row(DataRowBuilder rb) : base(rb) { tab = (_750_049DataTable)Table; }
            /// <summary>
            /// Denominazione is read as a string.
            /// </summary>
            public string Denominazione { get => GetFieldString(tab.DenominazioneColumn); set => SetField(tab.DenominazioneColumn, value); }
            public string AC2_CodCom { get => GetFieldString(tab.AC2_CodComColumn); set => SetField(tab.AC2_CodComColumn, value); }
            public string AC2_FlagLoc { get => GetFieldString(tab.AC2_FlagLocColumn); set => SetField(tab.AC2_FlagLocColumn, value); }
            public string AC2_Comune { get => GetFieldString(tab.AC2_ComuneColumn); set => SetField(tab.AC2_ComuneColumn, value); }
            /// <summary>
            /// AC2_TerUrb is a short, matching its Int16 column.
            /// </summary>
            public short AC2_TerUrb { get => GetFieldShort(tab.AC2_TerUrbColumn); set => SetField(tab.AC2_TerUrbColumn, value); }
            public string AC2_UrbCom { get => GetFieldString(tab.AC2_UrbComColumn); set => SetField(tab.AC2_UrbComColumn, value); }
            public string AC2_Foglio { get => GetFieldString(tab.AC2_FoglioColumn); set => SetField(tab.AC2_FoglioColumn, value); }
            public string AC2_PartC1 { get => GetFieldString(tab.AC2_PartC1Column); set => SetField(tab.AC2_PartC1Column, value); }
            public string AC2_PartC2 { get => GetFieldString(tab.AC2_PartC2Column); set => SetField(tab.AC2_PartC2Column, value); }
            public string AC2_SubAlt { get => GetFieldString(tab.AC2_SubAltColumn); set => SetField(tab.AC2_SubAltColumn, value); }
            /// <summary>
            /// AC3_AccData returns the stored text. Any date handling is up to the caller.
            /// </summary>
            public string AC3_AccData { get => GetFieldString(tab.AC3_AccDataColumn); set => SetField(tab.AC3_AccDataColumn, value); }
            public string AC3_AccNum { get => GetFieldString(tab.AC3_AccNumColumn); set => SetField(tab.AC3_AccNumColumn, value); }
            public string AC3_AccCodPro { get => GetFieldString(tab.AC3_AccCodProColumn); set => SetField(tab.AC3_AccCodProColumn, value); }
            public string AC3_AccDesPro { get => GetFieldString(tab.AC3_AccDesProColumn); set => SetField(tab.AC3_AccDesProColumn, value); }
            /// <summary>
            /// ChiaveMov is a string, so "0008" stays "0008" and is not turned into 8.
            /// </summary>
            public string ChiaveMov { get => GetFieldString(tab.ChiaveMovColumn); set => SetField(tab.ChiaveMovColumn, value); }
            public string ChiavePadre { get => GetFieldString(tab.ChiavePadreColumn); set => SetField(tab.ChiavePadreColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Sys_NumDic is an int.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// KeyCodFis is a string.
            /// </summary>
            public string KeyCodFis { get => GetFieldString(tab.KeyCodFisColumn); set => SetField(tab.KeyCodFisColumn, value); }
            /// <summary>
            /// CodFis is a string, the last property.
            /// </summary>
            public string CodFis { get => GetFieldString(tab.CodFisColumn); set => SetField(tab.CodFisColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_050 : DataSetBase
    {
        /// <summary>
        /// The one table of this set.
        /// </summary>
        private _750_050DataTable dt_750_050;

        /// <summary>
        /// Creates the 750_050 table and attaches it, in the same order as the other sets.
        /// </summary>
        public ds750_050()
        {
            // The set's own name.
            DataSetName = "ds750_050";
            // The table arrives with its 17 columns.
            dt_750_050 = new _750_050DataTable();
            // Links the table to this set.
            Tables.Add(dt_750_050);
        }

        /// <summary>
        /// Returns the stored table.
        /// </summary>
        public _750_050DataTable _750_050 => dt_750_050;

        /// <summary>
        /// The typed table of 050. It uses the three key names of the 290 row _QuaISGeie builds
        /// (ChiavePadreDic, ChiavePadreCustom, ChiaveCustom) plus a ChiavePadreMov string. Its data
        /// are string columns and one Int64 amount, ImpAcq.
        /// </summary>
        public class _750_050DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// On a 290 row, ChiavePadreDic and ChiavePadreCustom receive the return key and the
            /// parent section code "040". Here the same names open the table.
            /// </summary>
            private DataColumn dcChiavePadreDic;
            private DataColumn dcChiavePadreCustom;
            /// <summary>
            /// ChiavePadreMov is a string column placed between the parent keys and ChiaveCustom.
            /// </summary>
            private DataColumn dcChiavePadreMov;
            /// <summary>
            /// ChiaveCustom and Sys_NumArc are strings; Sys_NumDic is Int32.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// KeyCodFis and CodFis are strings, as in 049.
            /// </summary>
            private DataColumn dcKeyCodFis;
            private DataColumn dcCodFis;
            /// <summary>
            /// Cognome to CodEst are string columns.
            /// </summary>
            private DataColumn dcCognome;
            private DataColumn dcNome;
            private DataColumn dcSesso;
            /// <summary>
            /// DatNas is a string, so dates are kept exactly as written and never checked.
            /// </summary>
            private DataColumn dcDatNas;
            private DataColumn dcCodComNas;
            private DataColumn dcComNas;
            private DataColumn dcProNas;
            private DataColumn dcCodEst;
            /// <summary>
            /// ImpAcq is the only Int64 column.
            /// </summary>
            private DataColumn dcImpAcq;

            /// <summary>
            /// Table name "750_050", then the columns in declaration order.
            /// </summary>
            public _750_050DataTable() : base("750_050")
            {
                // The three parent-key columns are added first.
                dcChiavePadreDic = Columns.Add("ChiavePadreDic", typeof(String));
                dcChiavePadreCustom = Columns.Add("ChiavePadreCustom", typeof(String));
                // ChiavePadreMov is added as String, so a key such as "0008" keeps its zeros.
                dcChiavePadreMov = Columns.Add("ChiavePadreMov", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                // Sys_NumDic is added as Int32.
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                dcKeyCodFis = Columns.Add("KeyCodFis", typeof(String));
                dcCodFis = Columns.Add("CodFis", typeof(String));
                dcCognome = Columns.Add("Cognome", typeof(String));
                dcNome = Columns.Add("Nome", typeof(String));
                dcSesso = Columns.Add("Sesso", typeof(String));
                // DatNas is added as String.
                dcDatNas = Columns.Add("DatNas", typeof(String));
                dcCodComNas = Columns.Add("CodComNas", typeof(String));
                dcComNas = Columns.Add("ComNas", typeof(String));
                dcProNas = Columns.Add("ProNas", typeof(String));
                dcCodEst = Columns.Add("CodEst", typeof(String));
                // ImpAcq is added as Int64.
                dcImpAcq = Columns.Add("ImpAcq", typeof(Int64));
                // NomeDatabase is set last.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes Deleted rows.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// Typed row by index, with the same range rule as Rows.
            /// </summary>
            public _750_050Row this[int index] => (_750_050Row)Rows[index];
            /// <summary>
            /// The accessors follow the constructor order.
            /// </summary>
            public DataColumn ChiavePadreDicColumn => dcChiavePadreDic;
            public DataColumn ChiavePadreCustomColumn => dcChiavePadreCustom;
            /// <summary>
            /// ChiavePadreMovColumn backs a string property.
            /// </summary>
            public DataColumn ChiavePadreMovColumn => dcChiavePadreMov;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            public DataColumn KeyCodFisColumn => dcKeyCodFis;
            public DataColumn CodFisColumn => dcCodFis;
            public DataColumn CognomeColumn => dcCognome;
            public DataColumn NomeColumn => dcNome;
            public DataColumn SessoColumn => dcSesso;
            public DataColumn DatNasColumn => dcDatNas;
            public DataColumn CodComNasColumn => dcCodComNas;
            public DataColumn ComNasColumn => dcComNas;
            public DataColumn ProNasColumn => dcProNas;
            public DataColumn CodEstColumn => dcCodEst;
            /// <summary>
            /// ImpAcqColumn backs the only long property.
            /// </summary>
            public DataColumn ImpAcqColumn => dcImpAcq;
            /// <summary>
            /// A new detached typed row.
            /// </summary>
            public _750_050Row New_750_050Row() => (_750_050Row)NewRow();
            /// <summary>
            /// Attaches it once.
            /// </summary>
            public void Add_750_050Row(_750_050Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates all rows in Rows.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// A typed table for DataTable's own use.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_050DataTable();
            /// <summary>
            /// Every row is a _750_050Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_050Row(builder);
            /// <summary>
            /// The row type of this table.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_050Row);
        }

        /// <summary>
        /// The typed row of 050: strings, one int and one long.
        /// </summary>
        public class _750_050Row : DataRowBase
        {
            /// <summary>
            /// The owning table.
            /// </summary>
            private readonly _750_050DataTable tab;

            /// <summary>
            /// Built only through NewRowFromBuilder.
            /// </summary>
            internal _750_050Row(DataRowBuilder rb) : base(rb) { tab = (_750_050DataTable)Table; }
            /// <summary>
            /// ChiavePadreDic is a string key, as on the 290 row.
            /// </summary>
            public string ChiavePadreDic { get => GetFieldString(tab.ChiavePadreDicColumn); set => SetField(tab.ChiavePadreDicColumn, value); }
            public string ChiavePadreCustom { get => GetFieldString(tab.ChiavePadreCustomColumn); set => SetField(tab.ChiavePadreCustomColumn, value); }
            /// <summary>
            /// ChiavePadreMov is a string.
            /// </summary>
            public string ChiavePadreMov { get => GetFieldString(tab.ChiavePadreMovColumn); set => SetField(tab.ChiavePadreMovColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Sys_NumDic is an int.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            public string KeyCodFis { get => GetFieldString(tab.KeyCodFisColumn); set => SetField(tab.KeyCodFisColumn, value); }
            public string CodFis { get => GetFieldString(tab.CodFisColumn); set => SetField(tab.CodFisColumn, value); }
            public string Cognome { get => GetFieldString(tab.CognomeColumn); set => SetField(tab.CognomeColumn, value); }
            public string Nome { get => GetFieldString(tab.NomeColumn); set => SetField(tab.NomeColumn, value); }
            public string Sesso { get => GetFieldString(tab.SessoColumn); set => SetField(tab.SessoColumn, value); }
            /// <summary>
            /// DatNas returns the stored text.
            /// </summary>
            public string DatNas { get => GetFieldString(tab.DatNasColumn); set => SetField(tab.DatNasColumn, value); }
            public string CodComNas { get => GetFieldString(tab.CodComNasColumn); set => SetField(tab.CodComNasColumn, value); }
            public string ComNas { get => GetFieldString(tab.ComNasColumn); set => SetField(tab.ComNasColumn, value); }
            public string ProNas { get => GetFieldString(tab.ProNasColumn); set => SetField(tab.ProNasColumn, value); }
            public string CodEst { get => GetFieldString(tab.CodEstColumn); set => SetField(tab.CodEstColumn, value); }
            /// <summary>
            /// ImpAcq is a long, so it holds whole amounts only.
            /// </summary>
            public long ImpAcq { get => GetFieldlong(tab.ImpAcqColumn); set => SetField(tab.ImpAcqColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_072 : DataSetBase
    {
        /// <summary>
        /// The one table of this set.
        /// </summary>
        private _750_072DataTable dt_750_072;

        /// <summary>
        /// Creates and attaches the 750_072 table, the same sequence as every set here.
        /// </summary>
        public ds750_072()
        {
            // The set's own name.
            DataSetName = "ds750_072";
            // The table's constructor has already added its 207 columns.
            dt_750_072 = new _750_072DataTable();
            // Links the table to this set only.
            Tables.Add(dt_750_072);
        }

        /// <summary>
        /// Returns the stored table.
        /// </summary>
        public _750_072DataTable _750_072 => dt_750_072;

        /// <summary>
        /// The typed table of section 072, the largest here with 207 columns. Like 044 it has
        /// QuadroChiuso near the start and Provenienza and ForzaQuadro at the end. Most amounts are
        /// Int64; the RitPrecC1/RitProvC1/RitAttC1/RitBonifici group and RicVendPrest/AltriRicProv
        /// are Decimal, the flags and CausaEsclStudi are Int16, and the keys and text are strings.
        /// </summary>
        public class _750_072DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// The same four key columns as 007 and 044.
            /// </summary>
            private DataColumn dcChiavePadre;
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// QuadroChiuso is again a string column, the fifth one.
            /// </summary>
            private DataColumn dcQuadroChiuso;
            /// <summary>
            /// CausaEsclStudi comes before F1DesAt here, while in 044 it follows G1Codif. Ordinal
            /// positions therefore do not line up between the two tables.
            /// </summary>
            private DataColumn dcCausaEsclStudi;
            /// <summary>
            /// F1DesAt through BarArt are strings.
            /// </summary>
            private DataColumn dcF1DesAt;
            private DataColumn dcF1Codif;
            private DataColumn dcCodCom;
            private DataColumn dcComAt;
            private DataColumn dcProAt;
            private DataColumn dcIndAt;
            private DataColumn dcCapAt;
            private DataColumn dcBarArt;
            /// <summary>
            /// AV_CreFondC1 and AV_CreAltriC1 are Int64 here too.
            /// </summary>
            private DataColumn dcAV_CreFondC1;
            private DataColumn dcAV_CreAltriC1;
            /// <summary>
            /// RitPrecC1, RitProvC1 and RitAttC1 carry a C1 suffix that 044's Decimal RitPrec group
            /// lacks, so code moving values between the two tables has to map the names.
            /// </summary>
            private DataColumn dcRitPrecC1;
            private DataColumn dcRitProvC1;
            private DataColumn dcRitAttC1;
            /// <summary>
            /// RitBonifici has the same name and the same Decimal type as in 044.
            /// </summary>
            private DataColumn dcRitBonifici;
            /// <summary>
            /// UtileEserc and PerditaEserc are Int64.
            /// </summary>
            private DataColumn dcUtileEserc;
            private DataColumn dcPerditaEserc;
            private DataColumn dcRedDetAltro;
            /// <summary>
            /// CorrIVA and RicAltro are Int64.
            /// </summary>
            private DataColumn dcCorrIVA;
            private DataColumn dcRicAltro;
            /// <summary>
            /// Rim92_92b_93_94 is Int64; its name holds underscores that the property keeps
            /// unchanged.
            /// </summary>
            private DataColumn dcRim92_92b_93_94;
            private DataColumn dcMinusvNeg;
            private DataColumn dcAltreSpSost;
            private DataColumn dcAltreSpese;
            private DataColumn dcP_Rimanenza;
            private DataColumn dcP_Opere;
            private DataColumn dcP_SedeMan;
            private DataColumn dcSpeTrasfContab;
            /// <summary>
            /// The VarAumVal columns come in two runs: 10 to 44 here and 01 to 71 further down.
            /// Their position cannot be taken from the number.
            /// </summary>
            private DataColumn dcVarAumVal10;
            private DataColumn dcVarAumVal11;
            private DataColumn dcVarAumVal24;
            private DataColumn dcVarAumVal25;
            private DataColumn dcVarAumVal29;
            private DataColumn dcVarAumVal30;
            private DataColumn dcVarAumVal31;
            private DataColumn dcVarAumVal32;
            private DataColumn dcVarAumVal33;
            private DataColumn dcVarAumVal34;
            private DataColumn dcVarAumVal35;
            private DataColumn dcVarAumVal39;
            private DataColumn dcVarAumVal42;
            private DataColumn dcVarAumVal43;
            private DataColumn dcVarAumVal44;
            /// <summary>
            /// AltreSpeseDim through BILANCI_Ric85 are Int64.
            /// </summary>
            private DataColumn dcAltreSpeseDim;
            private DataColumn dcUtil95c6;
            private DataColumn dcPlusvPartEs_BlackLis;
            private DataColumn dcRimanenzaSC_SP;
            private DataColumn dcCompNegSC_SP;
            private DataColumn dcRimanOp_SP_ENC;
            private DataColumn dcBILANCI_Ric85;
            /// <summary>
            /// VarDimVal03 is followed by the Int16 FlagCod03, just as VarDimVal12 and VarDimVal33
            /// are followed by FlagIrapVirtuale10 and FlagIrapCod33.
            /// </summary>
            private DataColumn dcVarDimVal03;
            /// <summary>
            /// FlagCod03 is Int16.
            /// </summary>
            private DataColumn dcFlagCod03;
            private DataColumn dcVarDimVal12;
            /// <summary>
            /// FlagIrapVirtuale10 is Int16 inside the first VarDimVal run.
            /// </summary>
            private DataColumn dcFlagIrapVirtuale10;
            private DataColumn dcVarDimVal15;
            private DataColumn dcVarDimVal16;
            private DataColumn dcVarDimVal17;
            private DataColumn dcVarDimVal24;
            private DataColumn dcVarDimVal30;
            private DataColumn dcVarDimVal31;
            private DataColumn dcVarDimVal32;
            private DataColumn dcVarDimVal33;
            /// <summary>
            /// FlagIrapCod33 is Int16.
            /// </summary>
            private DataColumn dcFlagIrapCod33;
            private DataColumn dcVarDimVal34;
            private DataColumn dcVarDimVal40;
            private DataColumn dcVarDimVal42;
            /// <summary>
            /// ReddPart_TOT, PerdPart_TOT and ProvEse_c1 also appear in 044 with the same Int64
            /// type.
            /// </summary>
            private DataColumn dcReddPart_TOT;
            private DataColumn dcPerdPart_TOT;
            private DataColumn dcProvEse_c1;
            /// <summary>
            /// SpeImmobili through SpeDedParziale are Int64.
            /// </summary>
            private DataColumn dcSpeImmobili;
            private DataColumn dcAltriInt;
            private DataColumn dcImpIndedTOT;
            private DataColumn dcOneriAltro;
            private DataColumn dcOneriInded;
            private DataColumn dcSpeseArt164;
            private DataColumn dcAltreMinusv;
            private DataColumn dcMinusvEsenti;
            private DataColumn dcAmmNoDedBeniMat;
            private DataColumn dcBeniInf516Euro;
            private DataColumn dcAmmNoDedBeniNoMat;
            private DataColumn dcAmmNoDed104;
            private DataColumn dcAltriAmmoInded;
            private DataColumn dcCostiInd;
            private DataColumn dcSpeRappInded;
            private DataColumn dcSpeRappDed100;
            private DataColumn dcSpeDedParziale;
            /// <summary>
            /// RicVendPrest and AltriRicProv are Decimal, as in 044.
            /// </summary>
            private DataColumn dcRicVendPrest;
            private DataColumn dcAltriRicProv;
            private DataColumn dcSpeAlb;
            private DataColumn dcArt105_c1;
            private DataColumn dcAltriAccSval;
            private DataColumn dcSpEccQuotaDed;
            private DataColumn dcDiffCambiAum;
            private DataColumn dcVarDivAum;
            private DataColumn dcQuoLeaseBk_03;
            private DataColumn dcQuoPlusvCess;
            private DataColumn dcAltriEsPrec;
            /// <summary>
            /// The second VarAumVal run.
            /// </summary>
            private DataColumn dcVarAumVal01;
            private DataColumn dcVarAumVal03;
            private DataColumn dcVarAumVal04;
            private DataColumn dcVarAumVal05;
            private DataColumn dcVarAumVal06;
            private DataColumn dcVarAumVal07;
            private DataColumn dcVarAumVal08;
            private DataColumn dcVarAumVal13;
            private DataColumn dcVarAumVal14;
            private DataColumn dcVarAumVal15;
            private DataColumn dcVarAumVal16;
            private DataColumn dcVarAumVal17;
            private DataColumn dcVarAumVal18;
            private DataColumn dcVarAumVal41;
            private DataColumn dcVarAumVal51;
            private DataColumn dcVarAumVal56;
            private DataColumn dcVarAumVal57;
            private DataColumn dcVarAumVal58;
            private DataColumn dcVarAumVal59;
            private DataColumn dcVarAumVal67;
            private DataColumn dcVarAumVal69;
            private DataColumn dcVarAumVal70;
            private DataColumn dcVarAumVal71;
            /// <summary>
            /// UtiPar through the dividend columns are Int64.
            /// </summary>
            private DataColumn dcUtiPar;
            private DataColumn dcProvImmNoStrum;
            private DataColumn dcProvNoCompAltro;
            private DataColumn dcDiffCambiDim;
            private DataColumn dcRicAgriturismo_SP;
            private DataColumn dcRicEnoturismo_SP;
            private DataColumn dcPlusvPartEs_DivSucc;
            /// <summary>
            /// DivIncassati and the other Div... columns are Int64.
            /// </summary>
            private DataColumn dcDivIncassati;
            private DataColumn dcDivEsclusi_DivSucc;
            private DataColumn dcDivInc_BlackList;
            private DataColumn dcDivEscl_BlackList;
            private DataColumn dcC08C1093;
            private DataColumn dcC08C1094;
            private DataColumn dcBonusCapEsente;
            private DataColumn dcPatentBox_c2;
            private DataColumn dcEsenteDoc;
            private DataColumn dcEsenteNaviInt;
            private DataColumn dcEsenteNaviIntPlus;
            private DataColumn dcEsNaviPescaC5;
            /// <summary>
            /// IMU_IMI_IMIS_Ded is followed by the same
            /// FlagDedArt66c5/DedForfAut/FlagDedRegione/DedAutoRegione group as in 044, with
            /// identical types.
            /// </summary>
            private DataColumn dcIMU_IMI_IMIS_Ded;
            /// <summary>
            /// FlagDedArt66c5 is Int16.
            /// </summary>
            private DataColumn dcFlagDedArt66c5;
            private DataColumn dcDedForfAut;
            private DataColumn dcFlagDedRegione;
            private DataColumn dcDedAutoRegione;
            private DataColumn dcVarDivSucc99;
            private DataColumn dcImpIndirEsPrec;
            private DataColumn dcCostiEsPrec;
            private DataColumn dcQuoLeaseBk_04;
            /// <summary>
            /// The second VarDimVal run, from 01 up to 97.
            /// </summary>
            private DataColumn dcVarDimVal01;
            private DataColumn dcVarDimVal02;
            private DataColumn dcVarDimVal04;
            private DataColumn dcVarDimVal05;
            private DataColumn dcVarDimVal14;
            private DataColumn dcVarDimVal50;
            private DataColumn dcVarDimVal51;
            private DataColumn dcVarDimVal52;
            private DataColumn dcVarDimVal55;
            private DataColumn dcVarDimVal56;
            private DataColumn dcVarDimVal57;
            private DataColumn dcVarDimVal58;
            private DataColumn dcVarDimVal59;
            private DataColumn dcVarDimVal60;
            private DataColumn dcVarDimVal61;
            private DataColumn dcVarDimVal62;
            private DataColumn dcVarDimVal63;
            private DataColumn dcVarDimVal64;
            private DataColumn dcVarDimVal75;
            private DataColumn dcVarDimVal76;
            private DataColumn dcVarDimVal79;
            private DataColumn dcVarDimVal80;
            private DataColumn dcVarDimVal81;
            private DataColumn dcVarDimVal86;
            private DataColumn dcVarDimVal89;
            private DataColumn dcVarDimVal91;
            private DataColumn dcVarDimVal92;
            private DataColumn dcVarDimVal93;
            private DataColumn dcVarDimVal94;
            private DataColumn dcVarDimVal97;
            /// <summary>
            /// The CR_ group holds Int64 amounts plus three Int16 flags. The flags are spelled
            /// CR_SvalC2_flag, CR_RisFinC2_flag and CR_ValoreC2_Flag, and the property names keep
            /// that casing.
            /// </summary>
            private DataColumn dcCR_AmmCompC1;
            private DataColumn dcCR_AmmCompC2;
            private DataColumn dcCR_SvalC1;
            private DataColumn dcCR_RisFinC1;
            private DataColumn dcCR_ValoreC1;
            private DataColumn dcCR_RivCreC1;
            private DataColumn dcCR_SvalC2;
            /// <summary>
            /// CR_SvalC2_flag is Int16.
            /// </summary>
            private DataColumn dcCR_SvalC2_flag;
            private DataColumn dcCR_RisFinC2;
            private DataColumn dcCR_RisFinC2_flag;
            private DataColumn dcCR_ValoreC2_Flag;
            private DataColumn dcCR_ValoreC2;
            /// <summary>
            /// SpNewCostEsPrec and SpNewCostEsCorr match the 044 columns of the same name.
            /// </summary>
            private DataColumn dcSpNewCostEsPrec;
            private DataColumn dcSpNewCostEsCorr;
            /// <summary>
            /// The ..._Bil and ..._Fis columns are Int64.
            /// </summary>
            private DataColumn dcPerditaCrediti_Bil;
            private DataColumn dcUtilFondo_Bil;
            private DataColumn dcPerdNoRil_Bil;
            private DataColumn dcPerditaCrediti_Fis;
            private DataColumn dcPerdNoRil_Fis;
            /// <summary>
            /// TotOnPas, TotRicComp and TotRicNoTas are Int64.
            /// </summary>
            private DataColumn dcTotOnPas;
            private DataColumn dcTotRicComp;
            private DataColumn dcTotRicNoTas;
            /// <summary>
            /// Provenienza is Int16, like the 044 column, and takes the ProvenienzaDatiTracont
            /// values.
            /// </summary>
            private DataColumn dcProvenienza;
            /// <summary>
            /// ForzaQuadro is the last column, a string.
            /// </summary>
            private DataColumn dcForzaQuadro;

            /// <summary>
            /// Names the table "750_072" and adds the 207 columns. The Add order is the ordinal
            /// order.
            /// </summary>
            public _750_072DataTable() : base("750_072")
            {
                // The keys are added first, as in 007 and 044.
                dcChiavePadre = Columns.Add("ChiavePadre", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // QuadroChiuso is added fifth.
                dcQuadroChiuso = Columns.Add("QuadroChiuso", typeof(String));
                // CausaEsclStudi is added sixth, as Int16.
                dcCausaEsclStudi = Columns.Add("CausaEsclStudi", typeof(Int16));
                dcF1DesAt = Columns.Add("F1DesAt", typeof(String));
                dcF1Codif = Columns.Add("F1Codif", typeof(String));
                dcCodCom = Columns.Add("CodCom", typeof(String));
                dcComAt = Columns.Add("ComAt", typeof(String));
                dcProAt = Columns.Add("ProAt", typeof(String));
                dcIndAt = Columns.Add("IndAt", typeof(String));
                dcCapAt = Columns.Add("CapAt", typeof(String));
                dcBarArt = Columns.Add("BarArt", typeof(String));
                dcAV_CreFondC1 = Columns.Add("AV_CreFondC1", typeof(Int64));
                dcAV_CreAltriC1 = Columns.Add("AV_CreAltriC1", typeof(Int64));
                // The C1 Rit columns are added as Decimal.
                dcRitPrecC1 = Columns.Add("RitPrecC1", typeof(Decimal));
                dcRitProvC1 = Columns.Add("RitProvC1", typeof(Decimal));
                dcRitAttC1 = Columns.Add("RitAttC1", typeof(Decimal));
                dcRitBonifici = Columns.Add("RitBonifici", typeof(Decimal));
                dcUtileEserc = Columns.Add("UtileEserc", typeof(Int64));
                dcPerditaEserc = Columns.Add("PerditaEserc", typeof(Int64));
                dcRedDetAltro = Columns.Add("RedDetAltro", typeof(Int64));
                dcCorrIVA = Columns.Add("CorrIVA", typeof(Int64));
                dcRicAltro = Columns.Add("RicAltro", typeof(Int64));
                // Rim92_92b_93_94 is added as Int64.
                dcRim92_92b_93_94 = Columns.Add("Rim92_92b_93_94", typeof(Int64));
                dcMinusvNeg = Columns.Add("MinusvNeg", typeof(Int64));
                dcAltreSpSost = Columns.Add("AltreSpSost", typeof(Int64));
                dcAltreSpese = Columns.Add("AltreSpese", typeof(Int64));
                dcP_Rimanenza = Columns.Add("P_Rimanenza", typeof(Int64));
                dcP_Opere = Columns.Add("P_Opere", typeof(Int64));
                dcP_SedeMan = Columns.Add("P_SedeMan", typeof(Int64));
                dcSpeTrasfContab = Columns.Add("SpeTrasfContab", typeof(Int64));
                // The first VarAumVal run starts here.
                dcVarAumVal10 = Columns.Add("VarAumVal10", typeof(Int64));
                dcVarAumVal11 = Columns.Add("VarAumVal11", typeof(Int64));
                dcVarAumVal24 = Columns.Add("VarAumVal24", typeof(Int64));
                dcVarAumVal25 = Columns.Add("VarAumVal25", typeof(Int64));
                dcVarAumVal29 = Columns.Add("VarAumVal29", typeof(Int64));
                dcVarAumVal30 = Columns.Add("VarAumVal30", typeof(Int64));
                dcVarAumVal31 = Columns.Add("VarAumVal31", typeof(Int64));
                dcVarAumVal32 = Columns.Add("VarAumVal32", typeof(Int64));
                dcVarAumVal33 = Columns.Add("VarAumVal33", typeof(Int64));
                dcVarAumVal34 = Columns.Add("VarAumVal34", typeof(Int64));
                dcVarAumVal35 = Columns.Add("VarAumVal35", typeof(Int64));
                dcVarAumVal39 = Columns.Add("VarAumVal39", typeof(Int64));
                dcVarAumVal42 = Columns.Add("VarAumVal42", typeof(Int64));
                dcVarAumVal43 = Columns.Add("VarAumVal43", typeof(Int64));
                dcVarAumVal44 = Columns.Add("VarAumVal44", typeof(Int64));
                dcAltreSpeseDim = Columns.Add("AltreSpeseDim", typeof(Int64));
                dcUtil95c6 = Columns.Add("Util95c6", typeof(Int64));
                dcPlusvPartEs_BlackLis = Columns.Add("PlusvPartEs_BlackLis", typeof(Int64));
                dcRimanenzaSC_SP = Columns.Add("RimanenzaSC_SP", typeof(Int64));
                dcCompNegSC_SP = Columns.Add("CompNegSC_SP", typeof(Int64));
                dcRimanOp_SP_ENC = Columns.Add("RimanOp_SP_ENC", typeof(Int64));
                dcBILANCI_Ric85 = Columns.Add("BILANCI_Ric85", typeof(Int64));
                dcVarDimVal03 = Columns.Add("VarDimVal03", typeof(Int64));
                // FlagCod03 is added as Int16 directly after VarDimVal03.
                dcFlagCod03 = Columns.Add("FlagCod03", typeof(Int16));
                dcVarDimVal12 = Columns.Add("VarDimVal12", typeof(Int64));
                // FlagIrapVirtuale10 is added as Int16.
                dcFlagIrapVirtuale10 = Columns.Add("FlagIrapVirtuale10", typeof(Int16));
                dcVarDimVal15 = Columns.Add("VarDimVal15", typeof(Int64));
                dcVarDimVal16 = Columns.Add("VarDimVal16", typeof(Int64));
                dcVarDimVal17 = Columns.Add("VarDimVal17", typeof(Int64));
                dcVarDimVal24 = Columns.Add("VarDimVal24", typeof(Int64));
                dcVarDimVal30 = Columns.Add("VarDimVal30", typeof(Int64));
                dcVarDimVal31 = Columns.Add("VarDimVal31", typeof(Int64));
                dcVarDimVal32 = Columns.Add("VarDimVal32", typeof(Int64));
                dcVarDimVal33 = Columns.Add("VarDimVal33", typeof(Int64));
                // FlagIrapCod33 is added as Int16.
                dcFlagIrapCod33 = Columns.Add("FlagIrapCod33", typeof(Int16));
                dcVarDimVal34 = Columns.Add("VarDimVal34", typeof(Int64));
                dcVarDimVal40 = Columns.Add("VarDimVal40", typeof(Int64));
                dcVarDimVal42 = Columns.Add("VarDimVal42", typeof(Int64));
                dcReddPart_TOT = Columns.Add("ReddPart_TOT", typeof(Int64));
                dcPerdPart_TOT = Columns.Add("PerdPart_TOT", typeof(Int64));
                dcProvEse_c1 = Columns.Add("ProvEse_c1", typeof(Int64));
                dcSpeImmobili = Columns.Add("SpeImmobili", typeof(Int64));
                dcAltriInt = Columns.Add("AltriInt", typeof(Int64));
                dcImpIndedTOT = Columns.Add("ImpIndedTOT", typeof(Int64));
                dcOneriAltro = Columns.Add("OneriAltro", typeof(Int64));
                dcOneriInded = Columns.Add("OneriInded", typeof(Int64));
                dcSpeseArt164 = Columns.Add("SpeseArt164", typeof(Int64));
                dcAltreMinusv = Columns.Add("AltreMinusv", typeof(Int64));
                dcMinusvEsenti = Columns.Add("MinusvEsenti", typeof(Int64));
                dcAmmNoDedBeniMat = Columns.Add("AmmNoDedBeniMat", typeof(Int64));
                dcBeniInf516Euro = Columns.Add("BeniInf516Euro", typeof(Int64));
                dcAmmNoDedBeniNoMat = Columns.Add("AmmNoDedBeniNoMat", typeof(Int64));
                dcAmmNoDed104 = Columns.Add("AmmNoDed104", typeof(Int64));
                dcAltriAmmoInded = Columns.Add("AltriAmmoInded", typeof(Int64));
                dcCostiInd = Columns.Add("CostiInd", typeof(Int64));
                dcSpeRappInded = Columns.Add("SpeRappInded", typeof(Int64));
                dcSpeRappDed100 = Columns.Add("SpeRappDed100", typeof(Int64));
                dcSpeDedParziale = Columns.Add("SpeDedParziale", typeof(Int64));
                // RicVendPrest and AltriRicProv are added as Decimal.
                dcRicVendPrest = Columns.Add("RicVendPrest", typeof(Decimal));
                dcAltriRicProv = Columns.Add("AltriRicProv", typeof(Decimal));
                dcSpeAlb = Columns.Add("SpeAlb", typeof(Int64));
                dcArt105_c1 = Columns.Add("Art105_c1", typeof(Int64));
                dcAltriAccSval = Columns.Add("AltriAccSval", typeof(Int64));
                dcSpEccQuotaDed = Columns.Add("SpEccQuotaDed", typeof(Int64));
                dcDiffCambiAum = Columns.Add("DiffCambiAum", typeof(Int64));
                dcVarDivAum = Columns.Add("VarDivAum", typeof(Int64));
                dcQuoLeaseBk_03 = Columns.Add("QuoLeaseBk_03", typeof(Int64));
                dcQuoPlusvCess = Columns.Add("QuoPlusvCess", typeof(Int64));
                dcAltriEsPrec = Columns.Add("AltriEsPrec", typeof(Int64));
                // The second VarAumVal run starts here.
                dcVarAumVal01 = Columns.Add("VarAumVal01", typeof(Int64));
                dcVarAumVal03 = Columns.Add("VarAumVal03", typeof(Int64));
                dcVarAumVal04 = Columns.Add("VarAumVal04", typeof(Int64));
                dcVarAumVal05 = Columns.Add("VarAumVal05", typeof(Int64));
                dcVarAumVal06 = Columns.Add("VarAumVal06", typeof(Int64));
                dcVarAumVal07 = Columns.Add("VarAumVal07", typeof(Int64));
                dcVarAumVal08 = Columns.Add("VarAumVal08", typeof(Int64));
                dcVarAumVal13 = Columns.Add("VarAumVal13", typeof(Int64));
                dcVarAumVal14 = Columns.Add("VarAumVal14", typeof(Int64));
                dcVarAumVal15 = Columns.Add("VarAumVal15", typeof(Int64));
                dcVarAumVal16 = Columns.Add("VarAumVal16", typeof(Int64));
                dcVarAumVal17 = Columns.Add("VarAumVal17", typeof(Int64));
                dcVarAumVal18 = Columns.Add("VarAumVal18", typeof(Int64));
                dcVarAumVal41 = Columns.Add("VarAumVal41", typeof(Int64));
                dcVarAumVal51 = Columns.Add("VarAumVal51", typeof(Int64));
                dcVarAumVal56 = Columns.Add("VarAumVal56", typeof(Int64));
                dcVarAumVal57 = Columns.Add("VarAumVal57", typeof(Int64));
                dcVarAumVal58 = Columns.Add("VarAumVal58", typeof(Int64));
                dcVarAumVal59 = Columns.Add("VarAumVal59", typeof(Int64));
                dcVarAumVal67 = Columns.Add("VarAumVal67", typeof(Int64));
                dcVarAumVal69 = Columns.Add("VarAumVal69", typeof(Int64));
                dcVarAumVal70 = Columns.Add("VarAumVal70", typeof(Int64));
                dcVarAumVal71 = Columns.Add("VarAumVal71", typeof(Int64));
                dcUtiPar = Columns.Add("UtiPar", typeof(Int64));
                dcProvImmNoStrum = Columns.Add("ProvImmNoStrum", typeof(Int64));
                dcProvNoCompAltro = Columns.Add("ProvNoCompAltro", typeof(Int64));
                dcDiffCambiDim = Columns.Add("DiffCambiDim", typeof(Int64));
                dcRicAgriturismo_SP = Columns.Add("RicAgriturismo_SP", typeof(Int64));
                dcRicEnoturismo_SP = Columns.Add("RicEnoturismo_SP", typeof(Int64));
                dcPlusvPartEs_DivSucc = Columns.Add("PlusvPartEs_DivSucc", typeof(Int64));
                dcDivIncassati = Columns.Add("DivIncassati", typeof(Int64));
                dcDivEsclusi_DivSucc = Columns.Add("DivEsclusi_DivSucc", typeof(Int64));
                dcDivInc_BlackList = Columns.Add("DivInc_BlackList", typeof(Int64));
                dcDivEscl_BlackList = Columns.Add("DivEscl_BlackList", typeof(Int64));
                dcC08C1093 = Columns.Add("C08C1093", typeof(Int64));
                dcC08C1094 = Columns.Add("C08C1094", typeof(Int64));
                dcBonusCapEsente = Columns.Add("BonusCapEsente", typeof(Int64));
                dcPatentBox_c2 = Columns.Add("PatentBox_c2", typeof(Int64));
                dcEsenteDoc = Columns.Add("EsenteDoc", typeof(Int64));
                dcEsenteNaviInt = Columns.Add("EsenteNaviInt", typeof(Int64));
                dcEsenteNaviIntPlus = Columns.Add("EsenteNaviIntPlus", typeof(Int64));
                dcEsNaviPescaC5 = Columns.Add("EsNaviPescaC5", typeof(Int64));
                dcIMU_IMI_IMIS_Ded = Columns.Add("IMU_IMI_IMIS_Ded", typeof(Int64));
                // The deduction flags are added as Int16 and their amounts as Int64.
                dcFlagDedArt66c5 = Columns.Add("FlagDedArt66c5", typeof(Int16));
                dcDedForfAut = Columns.Add("DedForfAut", typeof(Int64));
                dcFlagDedRegione = Columns.Add("FlagDedRegione", typeof(Int16));
                dcDedAutoRegione = Columns.Add("DedAutoRegione", typeof(Int64));
                dcVarDivSucc99 = Columns.Add("VarDivSucc99", typeof(Int64));
                dcImpIndirEsPrec = Columns.Add("ImpIndirEsPrec", typeof(Int64));
                dcCostiEsPrec = Columns.Add("CostiEsPrec", typeof(Int64));
                dcQuoLeaseBk_04 = Columns.Add("QuoLeaseBk_04", typeof(Int64));
                // The second VarDimVal run starts here.
                dcVarDimVal01 = Columns.Add("VarDimVal01", typeof(Int64));
                dcVarDimVal02 = Columns.Add("VarDimVal02", typeof(Int64));
                dcVarDimVal04 = Columns.Add("VarDimVal04", typeof(Int64));
                dcVarDimVal05 = Columns.Add("VarDimVal05", typeof(Int64));
                dcVarDimVal14 = Columns.Add("VarDimVal14", typeof(Int64));
                dcVarDimVal50 = Columns.Add("VarDimVal50", typeof(Int64));
                dcVarDimVal51 = Columns.Add("VarDimVal51", typeof(Int64));
                dcVarDimVal52 = Columns.Add("VarDimVal52", typeof(Int64));
                dcVarDimVal55 = Columns.Add("VarDimVal55", typeof(Int64));
                dcVarDimVal56 = Columns.Add("VarDimVal56", typeof(Int64));
                dcVarDimVal57 = Columns.Add("VarDimVal57", typeof(Int64));
                dcVarDimVal58 = Columns.Add("VarDimVal58", typeof(Int64));
                dcVarDimVal59 = Columns.Add("VarDimVal59", typeof(Int64));
                dcVarDimVal60 = Columns.Add("VarDimVal60", typeof(Int64));
                dcVarDimVal61 = Columns.Add("VarDimVal61", typeof(Int64));
                dcVarDimVal62 = Columns.Add("VarDimVal62", typeof(Int64));
                dcVarDimVal63 = Columns.Add("VarDimVal63", typeof(Int64));
                dcVarDimVal64 = Columns.Add("VarDimVal64", typeof(Int64));
                dcVarDimVal75 = Columns.Add("VarDimVal75", typeof(Int64));
                dcVarDimVal76 = Columns.Add("VarDimVal76", typeof(Int64));
                dcVarDimVal79 = Columns.Add("VarDimVal79", typeof(Int64));
                dcVarDimVal80 = Columns.Add("VarDimVal80", typeof(Int64));
                dcVarDimVal81 = Columns.Add("VarDimVal81", typeof(Int64));
                dcVarDimVal86 = Columns.Add("VarDimVal86", typeof(Int64));
                dcVarDimVal89 = Columns.Add("VarDimVal89", typeof(Int64));
                dcVarDimVal91 = Columns.Add("VarDimVal91", typeof(Int64));
                dcVarDimVal92 = Columns.Add("VarDimVal92", typeof(Int64));
                dcVarDimVal93 = Columns.Add("VarDimVal93", typeof(Int64));
                dcVarDimVal94 = Columns.Add("VarDimVal94", typeof(Int64));
                dcVarDimVal97 = Columns.Add("VarDimVal97", typeof(Int64));
                // The CR_ amounts are added as Int64.
                dcCR_AmmCompC1 = Columns.Add("CR_AmmCompC1", typeof(Int64));
                dcCR_AmmCompC2 = Columns.Add("CR_AmmCompC2", typeof(Int64));
                dcCR_SvalC1 = Columns.Add("CR_SvalC1", typeof(Int64));
                dcCR_RisFinC1 = Columns.Add("CR_RisFinC1", typeof(Int64));
                dcCR_ValoreC1 = Columns.Add("CR_ValoreC1", typeof(Int64));
                dcCR_RivCreC1 = Columns.Add("CR_RivCreC1", typeof(Int64));
                dcCR_SvalC2 = Columns.Add("CR_SvalC2", typeof(Int64));
                // The three CR_ flags are added as Int16.
                dcCR_SvalC2_flag = Columns.Add("CR_SvalC2_flag", typeof(Int16));
                dcCR_RisFinC2 = Columns.Add("CR_RisFinC2", typeof(Int64));
                dcCR_RisFinC2_flag = Columns.Add("CR_RisFinC2_flag", typeof(Int16));
                dcCR_ValoreC2_Flag = Columns.Add("CR_ValoreC2_Flag", typeof(Int16));
                dcCR_ValoreC2 = Columns.Add("CR_ValoreC2", typeof(Int64));
                dcSpNewCostEsPrec = Columns.Add("SpNewCostEsPrec", typeof(Int64));
                dcSpNewCostEsCorr = Columns.Add("SpNewCostEsCorr", typeof(Int64));
                dcPerditaCrediti_Bil = Columns.Add("PerditaCrediti_Bil", typeof(Int64));
                dcUtilFondo_Bil = Columns.Add("UtilFondo_Bil", typeof(Int64));
                dcPerdNoRil_Bil = Columns.Add("PerdNoRil_Bil", typeof(Int64));
                dcPerditaCrediti_Fis = Columns.Add("PerditaCrediti_Fis", typeof(Int64));
                dcPerdNoRil_Fis = Columns.Add("PerdNoRil_Fis", typeof(Int64));
                dcTotOnPas = Columns.Add("TotOnPas", typeof(Int64));
                dcTotRicComp = Columns.Add("TotRicComp", typeof(Int64));
                dcTotRicNoTas = Columns.Add("TotRicNoTas", typeof(Int64));
                // Provenienza is added as Int16.
                dcProvenienza = Columns.Add("Provenienza", typeof(Int16));
                // ForzaQuadro is added last.
                dcForzaQuadro = Columns.Add("ForzaQuadro", typeof(String));
                // NomeDatabase is set once the columns exist.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes rows marked Deleted.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// The cast holds for every row, because NewRowFromBuilder makes them all _750_072Row.
            /// An index out of range throws IndexOutOfRangeException.
            /// </summary>
            public _750_072Row this[int index] => (_750_072Row)Rows[index];
            /// <summary>
            /// The accessors follow the constructor order.
            /// </summary>
            public DataColumn ChiavePadreColumn => dcChiavePadre;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// QuadroChiusoColumn backs the string that a closed-section check would read.
            /// </summary>
            public DataColumn QuadroChiusoColumn => dcQuadroChiuso;
            public DataColumn CausaEsclStudiColumn => dcCausaEsclStudi;
            public DataColumn F1DesAtColumn => dcF1DesAt;
            public DataColumn F1CodifColumn => dcF1Codif;
            public DataColumn CodComColumn => dcCodCom;
            public DataColumn ComAtColumn => dcComAt;
            public DataColumn ProAtColumn => dcProAt;
            public DataColumn IndAtColumn => dcIndAt;
            public DataColumn CapAtColumn => dcCapAt;
            public DataColumn BarArtColumn => dcBarArt;
            public DataColumn AV_CreFondC1Column => dcAV_CreFondC1;
            public DataColumn AV_CreAltriC1Column => dcAV_CreAltriC1;
            /// <summary>
            /// The Decimal RitPrecC1 accessor.
            /// </summary>
            public DataColumn RitPrecC1Column => dcRitPrecC1;
            public DataColumn RitProvC1Column => dcRitProvC1;
            public DataColumn RitAttC1Column => dcRitAttC1;
            public DataColumn RitBonificiColumn => dcRitBonifici;
            public DataColumn UtileEsercColumn => dcUtileEserc;
            public DataColumn PerditaEsercColumn => dcPerditaEserc;
            public DataColumn RedDetAltroColumn => dcRedDetAltro;
            public DataColumn CorrIVAColumn => dcCorrIVA;
            public DataColumn RicAltroColumn => dcRicAltro;
            /// <summary>
            /// The property name keeps the underscores of the column name Rim92_92b_93_94.
            /// </summary>
            public DataColumn Rim92_92b_93_94Column => dcRim92_92b_93_94;
            public DataColumn MinusvNegColumn => dcMinusvNeg;
            public DataColumn AltreSpSostColumn => dcAltreSpSost;
            public DataColumn AltreSpeseColumn => dcAltreSpese;
            public DataColumn P_RimanenzaColumn => dcP_Rimanenza;
            public DataColumn P_OpereColumn => dcP_Opere;
            public DataColumn P_SedeManColumn => dcP_SedeMan;
            public DataColumn SpeTrasfContabColumn => dcSpeTrasfContab;
            public DataColumn VarAumVal10Column => dcVarAumVal10;
            public DataColumn VarAumVal11Column => dcVarAumVal11;
            public DataColumn VarAumVal24Column => dcVarAumVal24;
            public DataColumn VarAumVal25Column => dcVarAumVal25;
            public DataColumn VarAumVal29Column => dcVarAumVal29;
            public DataColumn VarAumVal30Column => dcVarAumVal30;
            public DataColumn VarAumVal31Column => dcVarAumVal31;
            public DataColumn VarAumVal32Column => dcVarAumVal32;
            public DataColumn VarAumVal33Column => dcVarAumVal33;
            public DataColumn VarAumVal34Column => dcVarAumVal34;
            public DataColumn VarAumVal35Column => dcVarAumVal35;
            public DataColumn VarAumVal39Column => dcVarAumVal39;
            public DataColumn VarAumVal42Column => dcVarAumVal42;
            public DataColumn VarAumVal43Column => dcVarAumVal43;
            public DataColumn VarAumVal44Column => dcVarAumVal44;
            public DataColumn AltreSpeseDimColumn => dcAltreSpeseDim;
            public DataColumn Util95c6Column => dcUtil95c6;
            public DataColumn PlusvPartEs_BlackLisColumn => dcPlusvPartEs_BlackLis;
            public DataColumn RimanenzaSC_SPColumn => dcRimanenzaSC_SP;
            public DataColumn CompNegSC_SPColumn => dcCompNegSC_SP;
            public DataColumn RimanOp_SP_ENCColumn => dcRimanOp_SP_ENC;
            public DataColumn BILANCI_Ric85Column => dcBILANCI_Ric85;
            public DataColumn VarDimVal03Column => dcVarDimVal03;
            /// <summary>
            /// FlagCod03Column backs a short property.
            /// </summary>
            public DataColumn FlagCod03Column => dcFlagCod03;
            public DataColumn VarDimVal12Column => dcVarDimVal12;
            public DataColumn FlagIrapVirtuale10Column => dcFlagIrapVirtuale10;
            public DataColumn VarDimVal15Column => dcVarDimVal15;
            public DataColumn VarDimVal16Column => dcVarDimVal16;
            public DataColumn VarDimVal17Column => dcVarDimVal17;
            public DataColumn VarDimVal24Column => dcVarDimVal24;
            public DataColumn VarDimVal30Column => dcVarDimVal30;
            public DataColumn VarDimVal31Column => dcVarDimVal31;
            public DataColumn VarDimVal32Column => dcVarDimVal32;
            public DataColumn VarDimVal33Column => dcVarDimVal33;
            public DataColumn FlagIrapCod33Column => dcFlagIrapCod33;
            public DataColumn VarDimVal34Column => dcVarDimVal34;
            public DataColumn VarDimVal40Column => dcVarDimVal40;
            public DataColumn VarDimVal42Column => dcVarDimVal42;
            public DataColumn ReddPart_TOTColumn => dcReddPart_TOT;
            public DataColumn PerdPart_TOTColumn => dcPerdPart_TOT;
            public DataColumn ProvEse_c1Column => dcProvEse_c1;
            public DataColumn SpeImmobiliColumn => dcSpeImmobili;
            public DataColumn AltriIntColumn => dcAltriInt;
            public DataColumn ImpIndedTOTColumn => dcImpIndedTOT;
            public DataColumn OneriAltroColumn => dcOneriAltro;
            public DataColumn OneriIndedColumn => dcOneriInded;
            public DataColumn SpeseArt164Column => dcSpeseArt164;
            public DataColumn AltreMinusvColumn => dcAltreMinusv;
            public DataColumn MinusvEsentiColumn => dcMinusvEsenti;
            public DataColumn AmmNoDedBeniMatColumn => dcAmmNoDedBeniMat;
            public DataColumn BeniInf516EuroColumn => dcBeniInf516Euro;
            public DataColumn AmmNoDedBeniNoMatColumn => dcAmmNoDedBeniNoMat;
            public DataColumn AmmNoDed104Column => dcAmmNoDed104;
            public DataColumn AltriAmmoIndedColumn => dcAltriAmmoInded;
            public DataColumn CostiIndColumn => dcCostiInd;
            public DataColumn SpeRappIndedColumn => dcSpeRappInded;
            public DataColumn SpeRappDed100Column => dcSpeRappDed100;
            public DataColumn SpeDedParzialeColumn => dcSpeDedParziale;
            /// <summary>
            /// RicVendPrestColumn is Decimal here as in 044.
            /// </summary>
            public DataColumn RicVendPrestColumn => dcRicVendPrest;
            public DataColumn AltriRicProvColumn => dcAltriRicProv;
            public DataColumn SpeAlbColumn => dcSpeAlb;
            public DataColumn Art105_c1Column => dcArt105_c1;
            public DataColumn AltriAccSvalColumn => dcAltriAccSval;
            public DataColumn SpEccQuotaDedColumn => dcSpEccQuotaDed;
            public DataColumn DiffCambiAumColumn => dcDiffCambiAum;
            public DataColumn VarDivAumColumn => dcVarDivAum;
            public DataColumn QuoLeaseBk_03Column => dcQuoLeaseBk_03;
            public DataColumn QuoPlusvCessColumn => dcQuoPlusvCess;
            public DataColumn AltriEsPrecColumn => dcAltriEsPrec;
            public DataColumn VarAumVal01Column => dcVarAumVal01;
            public DataColumn VarAumVal03Column => dcVarAumVal03;
            public DataColumn VarAumVal04Column => dcVarAumVal04;
            public DataColumn VarAumVal05Column => dcVarAumVal05;
            public DataColumn VarAumVal06Column => dcVarAumVal06;
            public DataColumn VarAumVal07Column => dcVarAumVal07;
            public DataColumn VarAumVal08Column => dcVarAumVal08;
            public DataColumn VarAumVal13Column => dcVarAumVal13;
            public DataColumn VarAumVal14Column => dcVarAumVal14;
            public DataColumn VarAumVal15Column => dcVarAumVal15;
            public DataColumn VarAumVal16Column => dcVarAumVal16;
            public DataColumn VarAumVal17Column => dcVarAumVal17;
            public DataColumn VarAumVal18Column => dcVarAumVal18;
            public DataColumn VarAumVal41Column => dcVarAumVal41;
            public DataColumn VarAumVal51Column => dcVarAumVal51;
            public DataColumn VarAumVal56Column => dcVarAumVal56;
            public DataColumn VarAumVal57Column => dcVarAumVal57;
            public DataColumn VarAumVal58Column => dcVarAumVal58;
            public DataColumn VarAumVal59Column => dcVarAumVal59;
            public DataColumn VarAumVal67Column => dcVarAumVal67;
            public DataColumn VarAumVal69Column => dcVarAumVal69;
            public DataColumn VarAumVal70Column => dcVarAumVal70;
            public DataColumn VarAumVal71Column => dcVarAumVal71;
            public DataColumn UtiParColumn => dcUtiPar;
            public DataColumn ProvImmNoStrumColumn => dcProvImmNoStrum;
            public DataColumn ProvNoCompAltroColumn => dcProvNoCompAltro;
            public DataColumn DiffCambiDimColumn => dcDiffCambiDim;
            public DataColumn RicAgriturismo_SPColumn => dcRicAgriturismo_SP;
            public DataColumn RicEnoturismo_SPColumn => dcRicEnoturismo_SP;
            public DataColumn PlusvPartEs_DivSuccColumn => dcPlusvPartEs_DivSucc;
            public DataColumn DivIncassatiColumn => dcDivIncassati;
            public DataColumn DivEsclusi_DivSuccColumn => dcDivEsclusi_DivSucc;
            public DataColumn DivInc_BlackListColumn => dcDivInc_BlackList;
            public DataColumn DivEscl_BlackListColumn => dcDivEscl_BlackList;
            public DataColumn C08C1093Column => dcC08C1093;
            public DataColumn C08C1094Column => dcC08C1094;
            public DataColumn BonusCapEsenteColumn => dcBonusCapEsente;
            public DataColumn PatentBox_c2Column => dcPatentBox_c2;
            public DataColumn EsenteDocColumn => dcEsenteDoc;
            public DataColumn EsenteNaviIntColumn => dcEsenteNaviInt;
            public DataColumn EsenteNaviIntPlusColumn => dcEsenteNaviIntPlus;
            public DataColumn EsNaviPescaC5Column => dcEsNaviPescaC5;
            public DataColumn IMU_IMI_IMIS_DedColumn => dcIMU_IMI_IMIS_Ded;
            public DataColumn FlagDedArt66c5Column => dcFlagDedArt66c5;
            public DataColumn DedForfAutColumn => dcDedForfAut;
            public DataColumn FlagDedRegioneColumn => dcFlagDedRegione;
            public DataColumn DedAutoRegioneColumn => dcDedAutoRegione;
            public DataColumn VarDivSucc99Column => dcVarDivSucc99;
            public DataColumn ImpIndirEsPrecColumn => dcImpIndirEsPrec;
            public DataColumn CostiEsPrecColumn => dcCostiEsPrec;
            public DataColumn QuoLeaseBk_04Column => dcQuoLeaseBk_04;
            public DataColumn VarDimVal01Column => dcVarDimVal01;
            public DataColumn VarDimVal02Column => dcVarDimVal02;
            public DataColumn VarDimVal04Column => dcVarDimVal04;
            public DataColumn VarDimVal05Column => dcVarDimVal05;
            public DataColumn VarDimVal14Column => dcVarDimVal14;
            public DataColumn VarDimVal50Column => dcVarDimVal50;
            public DataColumn VarDimVal51Column => dcVarDimVal51;
            public DataColumn VarDimVal52Column => dcVarDimVal52;
            public DataColumn VarDimVal55Column => dcVarDimVal55;
            public DataColumn VarDimVal56Column => dcVarDimVal56;
            public DataColumn VarDimVal57Column => dcVarDimVal57;
            public DataColumn VarDimVal58Column => dcVarDimVal58;
            public DataColumn VarDimVal59Column => dcVarDimVal59;
            public DataColumn VarDimVal60Column => dcVarDimVal60;
            public DataColumn VarDimVal61Column => dcVarDimVal61;
            public DataColumn VarDimVal62Column => dcVarDimVal62;
            public DataColumn VarDimVal63Column => dcVarDimVal63;
            public DataColumn VarDimVal64Column => dcVarDimVal64;
            public DataColumn VarDimVal75Column => dcVarDimVal75;
            public DataColumn VarDimVal76Column => dcVarDimVal76;
            public DataColumn VarDimVal79Column => dcVarDimVal79;
            public DataColumn VarDimVal80Column => dcVarDimVal80;
            public DataColumn VarDimVal81Column => dcVarDimVal81;
            public DataColumn VarDimVal86Column => dcVarDimVal86;
            public DataColumn VarDimVal89Column => dcVarDimVal89;
            public DataColumn VarDimVal91Column => dcVarDimVal91;
            public DataColumn VarDimVal92Column => dcVarDimVal92;
            public DataColumn VarDimVal93Column => dcVarDimVal93;
            public DataColumn VarDimVal94Column => dcVarDimVal94;
            public DataColumn VarDimVal97Column => dcVarDimVal97;
            public DataColumn CR_AmmCompC1Column => dcCR_AmmCompC1;
            public DataColumn CR_AmmCompC2Column => dcCR_AmmCompC2;
            public DataColumn CR_SvalC1Column => dcCR_SvalC1;
            public DataColumn CR_RisFinC1Column => dcCR_RisFinC1;
            public DataColumn CR_ValoreC1Column => dcCR_ValoreC1;
            public DataColumn CR_RivCreC1Column => dcCR_RivCreC1;
            public DataColumn CR_SvalC2Column => dcCR_SvalC2;
            /// <summary>
            /// The CR_ flag accessors back short properties.
            /// </summary>
            public DataColumn CR_SvalC2_flagColumn => dcCR_SvalC2_flag;
            public DataColumn CR_RisFinC2Column => dcCR_RisFinC2;
            public DataColumn CR_RisFinC2_flagColumn => dcCR_RisFinC2_flag;
            public DataColumn CR_ValoreC2_FlagColumn => dcCR_ValoreC2_Flag;
            public DataColumn CR_ValoreC2Column => dcCR_ValoreC2;
            public DataColumn SpNewCostEsPrecColumn => dcSpNewCostEsPrec;
            public DataColumn SpNewCostEsCorrColumn => dcSpNewCostEsCorr;
            public DataColumn PerditaCrediti_BilColumn => dcPerditaCrediti_Bil;
            public DataColumn UtilFondo_BilColumn => dcUtilFondo_Bil;
            public DataColumn PerdNoRil_BilColumn => dcPerdNoRil_Bil;
            public DataColumn PerditaCrediti_FisColumn => dcPerditaCrediti_Fis;
            public DataColumn PerdNoRil_FisColumn => dcPerdNoRil_Fis;
            public DataColumn TotOnPasColumn => dcTotOnPas;
            public DataColumn TotRicCompColumn => dcTotRicComp;
            public DataColumn TotRicNoTasColumn => dcTotRicNoTas;
            /// <summary>
            /// ProvenienzaColumn backs the short Provenienza.
            /// </summary>
            public DataColumn ProvenienzaColumn => dcProvenienza;
            /// <summary>
            /// Last accessor, for ForzaQuadro.
            /// </summary>
            public DataColumn ForzaQuadroColumn => dcForzaQuadro;
            /// <summary>
            /// A new row, detached until added.
            /// </summary>
            public _750_072Row New_750_072Row() => (_750_072Row)NewRow();
            /// <summary>
            /// Attaches the row; a second Add of the same row throws ArgumentException.
            /// </summary>
            public void Add_750_072Row(_750_072Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates Rows, deleted rows included.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// A typed table for DataTable's own use.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_072DataTable();
            /// <summary>
            /// Every row of 072 is a _750_072Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_072Row(builder);
            /// <summary>
            /// The row type reported to DataTable.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_072Row);
        }

        /// <summary>
        /// The typed row of 072. It uses GetFieldString, GetFieldInt, GetFieldShort, GetFieldlong
        /// and GetFieldDec according to each column's type.
        /// </summary>
        public class _750_072Row : DataRowBase
        {
            /// <summary>
            /// The owning table.
            /// </summary>
            private readonly _750_072DataTable tab;

            /// <summary>
            /// Built only through NewRowFromBuilder, with Table already set.
            /// </summary>
            internal _750_072Row(DataRowBuilder rb) : base(rb) { tab = (_750_072DataTable)Table; }
            /// <summary>
            /// String keys, as in 007 and 044.
            /// </summary>
            public string ChiavePadre { get => GetFieldString(tab.ChiavePadreColumn); set => SetField(tab.ChiavePadreColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Sys_NumDic is an int.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// QuadroChiuso is a string. A closed-section test like the 040's compares it with "X".
            /// </summary>
            public string QuadroChiuso { get => GetFieldString(tab.QuadroChiusoColumn); set => SetField(tab.QuadroChiusoColumn, value); }
            /// <summary>
            /// CausaEsclStudi is a short.
            /// </summary>
            public short CausaEsclStudi { get => GetFieldShort(tab.CausaEsclStudiColumn); set => SetField(tab.CausaEsclStudiColumn, value); }
            public string F1DesAt { get => GetFieldString(tab.F1DesAtColumn); set => SetField(tab.F1DesAtColumn, value); }
            public string F1Codif { get => GetFieldString(tab.F1CodifColumn); set => SetField(tab.F1CodifColumn, value); }
            public string CodCom { get => GetFieldString(tab.CodComColumn); set => SetField(tab.CodComColumn, value); }
            public string ComAt { get => GetFieldString(tab.ComAtColumn); set => SetField(tab.ComAtColumn, value); }
            public string ProAt { get => GetFieldString(tab.ProAtColumn); set => SetField(tab.ProAtColumn, value); }
            public string IndAt { get => GetFieldString(tab.IndAtColumn); set => SetField(tab.IndAtColumn, value); }
            public string CapAt { get => GetFieldString(tab.CapAtColumn); set => SetField(tab.CapAtColumn, value); }
            public string BarArt { get => GetFieldString(tab.BarArtColumn); set => SetField(tab.BarArtColumn, value); }
            public long AV_CreFondC1 { get => GetFieldlong(tab.AV_CreFondC1Column); set => SetField(tab.AV_CreFondC1Column, value); }
            public long AV_CreAltriC1 { get => GetFieldlong(tab.AV_CreAltriC1Column); set => SetField(tab.AV_CreAltriC1Column, value); }
            /// <summary>
            /// The C1 Rit properties are decimal.
            /// </summary>
            public decimal RitPrecC1 { get => GetFieldDec(tab.RitPrecC1Column); set => SetField(tab.RitPrecC1Column, value); }
            public decimal RitProvC1 { get => GetFieldDec(tab.RitProvC1Column); set => SetField(tab.RitProvC1Column, value); }
            public decimal RitAttC1 { get => GetFieldDec(tab.RitAttC1Column); set => SetField(tab.RitAttC1Column, value); }
            public decimal RitBonifici { get => GetFieldDec(tab.RitBonificiColumn); set => SetField(tab.RitBonificiColumn, value); }
            public long UtileEserc { get => GetFieldlong(tab.UtileEsercColumn); set => SetField(tab.UtileEsercColumn, value); }
            public long PerditaEserc { get => GetFieldlong(tab.PerditaEsercColumn); set => SetField(tab.PerditaEsercColumn, value); }
            public long RedDetAltro { get => GetFieldlong(tab.RedDetAltroColumn); set => SetField(tab.RedDetAltroColumn, value); }
            public long CorrIVA { get => GetFieldlong(tab.CorrIVAColumn); set => SetField(tab.CorrIVAColumn, value); }
            public long RicAltro { get => GetFieldlong(tab.RicAltroColumn); set => SetField(tab.RicAltroColumn, value); }
            /// <summary>
            /// A long property with the underscored name of its column.
            /// </summary>
            public long Rim92_92b_93_94 { get => GetFieldlong(tab.Rim92_92b_93_94Column); set => SetField(tab.Rim92_92b_93_94Column, value); }
            public long MinusvNeg { get => GetFieldlong(tab.MinusvNegColumn); set => SetField(tab.MinusvNegColumn, value); }
            public long AltreSpSost { get => GetFieldlong(tab.AltreSpSostColumn); set => SetField(tab.AltreSpSostColumn, value); }
            public long AltreSpese { get => GetFieldlong(tab.AltreSpeseColumn); set => SetField(tab.AltreSpeseColumn, value); }
            public long P_Rimanenza { get => GetFieldlong(tab.P_RimanenzaColumn); set => SetField(tab.P_RimanenzaColumn, value); }
            public long P_Opere { get => GetFieldlong(tab.P_OpereColumn); set => SetField(tab.P_OpereColumn, value); }
            public long P_SedeMan { get => GetFieldlong(tab.P_SedeManColumn); set => SetField(tab.P_SedeManColumn, value); }
            public long SpeTrasfContab { get => GetFieldlong(tab.SpeTrasfContabColumn); set => SetField(tab.SpeTrasfContabColumn, value); }
            public long VarAumVal10 { get => GetFieldlong(tab.VarAumVal10Column); set => SetField(tab.VarAumVal10Column, value); }
            public long VarAumVal11 { get => GetFieldlong(tab.VarAumVal11Column); set => SetField(tab.VarAumVal11Column, value); }
            public long VarAumVal24 { get => GetFieldlong(tab.VarAumVal24Column); set => SetField(tab.VarAumVal24Column, value); }
            public long VarAumVal25 { get => GetFieldlong(tab.VarAumVal25Column); set => SetField(tab.VarAumVal25Column, value); }
            public long VarAumVal29 { get => GetFieldlong(tab.VarAumVal29Column); set => SetField(tab.VarAumVal29Column, value); }
            public long VarAumVal30 { get => GetFieldlong(tab.VarAumVal30Column); set => SetField(tab.VarAumVal30Column, value); }
            public long VarAumVal31 { get => GetFieldlong(tab.VarAumVal31Column); set => SetField(tab.VarAumVal31Column, value); }
            public long VarAumVal32 { get => GetFieldlong(tab.VarAumVal32Column); set => SetField(tab.VarAumVal32Column, value); }
            public long VarAumVal33 { get => GetFieldlong(tab.VarAumVal33Column); set => SetField(tab.VarAumVal33Column, value); }
            public long VarAumVal34 { get => GetFieldlong(tab.VarAumVal34Column); set => SetField(tab.VarAumVal34Column, value); }
            public long VarAumVal35 { get => GetFieldlong(tab.VarAumVal35Column); set => SetField(tab.VarAumVal35Column, value); }
            public long VarAumVal39 { get => GetFieldlong(tab.VarAumVal39Column); set => SetField(tab.VarAumVal39Column, value); }
            public long VarAumVal42 { get => GetFieldlong(tab.VarAumVal42Column); set => SetField(tab.VarAumVal42Column, value); }
            public long VarAumVal43 { get => GetFieldlong(tab.VarAumVal43Column); set => SetField(tab.VarAumVal43Column, value); }
            public long VarAumVal44 { get => GetFieldlong(tab.VarAumVal44Column); set => SetField(tab.VarAumVal44Column, value); }
            public long AltreSpeseDim { get => GetFieldlong(tab.AltreSpeseDimColumn); set => SetField(tab.AltreSpeseDimColumn, value); }
            public long Util95c6 { get => GetFieldlong(tab.Util95c6Column); set => SetField(tab.Util95c6Column, value); }
            public long PlusvPartEs_BlackLis { get => GetFieldlong(tab.PlusvPartEs_BlackLisColumn); set => SetField(tab.PlusvPartEs_BlackLisColumn, value); }
            public long RimanenzaSC_SP { get => GetFieldlong(tab.RimanenzaSC_SPColumn); set => SetField(tab.RimanenzaSC_SPColumn, value); }
            public long CompNegSC_SP { get => GetFieldlong(tab.CompNegSC_SPColumn); set => SetField(tab.CompNegSC_SPColumn, value); }
            public long RimanOp_SP_ENC { get => GetFieldlong(tab.RimanOp_SP_ENCColumn); set => SetField(tab.RimanOp_SP_ENCColumn, value); }
            public long BILANCI_Ric85 { get => GetFieldlong(tab.BILANCI_Ric85Column); set => SetField(tab.BILANCI_Ric85Column, value); }
            public long VarDimVal03 { get => GetFieldlong(tab.VarDimVal03Column); set => SetField(tab.VarDimVal03Column, value); }
            /// <summary>
            /// FlagCod03 is a short.
            /// </summary>
            public short FlagCod03 { get => GetFieldShort(tab.FlagCod03Column); set => SetField(tab.FlagCod03Column, value); }
            public long VarDimVal12 { get => GetFieldlong(tab.VarDimVal12Column); set => SetField(tab.VarDimVal12Column, value); }
            /// <summary>
            /// FlagIrapVirtuale10 is a short.
            /// </summary>
            public short FlagIrapVirtuale10 { get => GetFieldShort(tab.FlagIrapVirtuale10Column); set => SetField(tab.FlagIrapVirtuale10Column, value); }
            public long VarDimVal15 { get => GetFieldlong(tab.VarDimVal15Column); set => SetField(tab.VarDimVal15Column, value); }
            public long VarDimVal16 { get => GetFieldlong(tab.VarDimVal16Column); set => SetField(tab.VarDimVal16Column, value); }
            public long VarDimVal17 { get => GetFieldlong(tab.VarDimVal17Column); set => SetField(tab.VarDimVal17Column, value); }
            public long VarDimVal24 { get => GetFieldlong(tab.VarDimVal24Column); set => SetField(tab.VarDimVal24Column, value); }
            public long VarDimVal30 { get => GetFieldlong(tab.VarDimVal30Column); set => SetField(tab.VarDimVal30Column, value); }
            public long VarDimVal31 { get => GetFieldlong(tab.VarDimVal31Column); set => SetField(tab.VarDimVal31Column, value); }
            public long VarDimVal32 { get => GetFieldlong(tab.VarDimVal32Column); set => SetField(tab.VarDimVal32Column, value); }
            public long VarDimVal33 { get => GetFieldlong(tab.VarDimVal33Column); set => SetField(tab.VarDimVal33Column, value); }
            /// <summary>
            /// FlagIrapCod33 is a short.
            /// </summary>
            public short FlagIrapCod33 { get => GetFieldShort(tab.FlagIrapCod33Column); set => SetField(tab.FlagIrapCod33Column, value); }
            public long VarDimVal34 { get => GetFieldlong(tab.VarDimVal34Column); set => SetField(tab.VarDimVal34Column, value); }
            public long VarDimVal40 { get => GetFieldlong(tab.VarDimVal40Column); set => SetField(tab.VarDimVal40Column, value); }
            public long VarDimVal42 { get => GetFieldlong(tab.VarDimVal42Column); set => SetField(tab.VarDimVal42Column, value); }
            public long ReddPart_TOT { get => GetFieldlong(tab.ReddPart_TOTColumn); set => SetField(tab.ReddPart_TOTColumn, value); }
            public long PerdPart_TOT { get => GetFieldlong(tab.PerdPart_TOTColumn); set => SetField(tab.PerdPart_TOTColumn, value); }
            public long ProvEse_c1 { get => GetFieldlong(tab.ProvEse_c1Column); set => SetField(tab.ProvEse_c1Column, value); }
            public long SpeImmobili { get => GetFieldlong(tab.SpeImmobiliColumn); set => SetField(tab.SpeImmobiliColumn, value); }
            public long AltriInt { get => GetFieldlong(tab.AltriIntColumn); set => SetField(tab.AltriIntColumn, value); }
            public long ImpIndedTOT { get => GetFieldlong(tab.ImpIndedTOTColumn); set => SetField(tab.ImpIndedTOTColumn, value); }
            public long OneriAltro { get => GetFieldlong(tab.OneriAltroColumn); set => SetField(tab.OneriAltroColumn, value); }
            public long OneriInded { get => GetFieldlong(tab.OneriIndedColumn); set => SetField(tab.OneriIndedColumn, value); }
            public long SpeseArt164 { get => GetFieldlong(tab.SpeseArt164Column); set => SetField(tab.SpeseArt164Column, value); }
            public long AltreMinusv { get => GetFieldlong(tab.AltreMinusvColumn); set => SetField(tab.AltreMinusvColumn, value); }
            public long MinusvEsenti { get => GetFieldlong(tab.MinusvEsentiColumn); set => SetField(tab.MinusvEsentiColumn, value); }
            public long AmmNoDedBeniMat { get => GetFieldlong(tab.AmmNoDedBeniMatColumn); set => SetField(tab.AmmNoDedBeniMatColumn, value); }
            public long BeniInf516Euro { get => GetFieldlong(tab.BeniInf516EuroColumn); set => SetField(tab.BeniInf516EuroColumn, value); }
            public long AmmNoDedBeniNoMat { get => GetFieldlong(tab.AmmNoDedBeniNoMatColumn); set => SetField(tab.AmmNoDedBeniNoMatColumn, value); }
            public long AmmNoDed104 { get => GetFieldlong(tab.AmmNoDed104Column); set => SetField(tab.AmmNoDed104Column, value); }
            public long AltriAmmoInded { get => GetFieldlong(tab.AltriAmmoIndedColumn); set => SetField(tab.AltriAmmoIndedColumn, value); }
            public long CostiInd { get => GetFieldlong(tab.CostiIndColumn); set => SetField(tab.CostiIndColumn, value); }
            public long SpeRappInded { get => GetFieldlong(tab.SpeRappIndedColumn); set => SetField(tab.SpeRappIndedColumn, value); }
            public long SpeRappDed100 { get => GetFieldlong(tab.SpeRappDed100Column); set => SetField(tab.SpeRappDed100Column, value); }
            public long SpeDedParziale { get => GetFieldlong(tab.SpeDedParzialeColumn); set => SetField(tab.SpeDedParzialeColumn, value); }
            /// <summary>
            /// RicVendPrest and AltriRicProv return decimal.
            /// </summary>
            public decimal RicVendPrest { get => GetFieldDec(tab.RicVendPrestColumn); set => SetField(tab.RicVendPrestColumn, value); }
            public decimal AltriRicProv { get => GetFieldDec(tab.AltriRicProvColumn); set => SetField(tab.AltriRicProvColumn, value); }
            public long SpeAlb { get => GetFieldlong(tab.SpeAlbColumn); set => SetField(tab.SpeAlbColumn, value); }
            public long Art105_c1 { get => GetFieldlong(tab.Art105_c1Column); set => SetField(tab.Art105_c1Column, value); }
            public long AltriAccSval { get => GetFieldlong(tab.AltriAccSvalColumn); set => SetField(tab.AltriAccSvalColumn, value); }
            public long SpEccQuotaDed { get => GetFieldlong(tab.SpEccQuotaDedColumn); set => SetField(tab.SpEccQuotaDedColumn, value); }
            public long DiffCambiAum { get => GetFieldlong(tab.DiffCambiAumColumn); set => SetField(tab.DiffCambiAumColumn, value); }
            public long VarDivAum { get => GetFieldlong(tab.VarDivAumColumn); set => SetField(tab.VarDivAumColumn, value); }
            public long QuoLeaseBk_03 { get => GetFieldlong(tab.QuoLeaseBk_03Column); set => SetField(tab.QuoLeaseBk_03Column, value); }
            public long QuoPlusvCess { get => GetFieldlong(tab.QuoPlusvCessColumn); set => SetField(tab.QuoPlusvCessColumn, value); }
            public long AltriEsPrec { get => GetFieldlong(tab.AltriEsPrecColumn); set => SetField(tab.AltriEsPrecColumn, value); }
            public long VarAumVal01 { get => GetFieldlong(tab.VarAumVal01Column); set => SetField(tab.VarAumVal01Column, value); }
            public long VarAumVal03 { get => GetFieldlong(tab.VarAumVal03Column); set => SetField(tab.VarAumVal03Column, value); }
            public long VarAumVal04 { get => GetFieldlong(tab.VarAumVal04Column); set => SetField(tab.VarAumVal04Column, value); }
            public long VarAumVal05 { get => GetFieldlong(tab.VarAumVal05Column); set => SetField(tab.VarAumVal05Column, value); }
            public long VarAumVal06 { get => GetFieldlong(tab.VarAumVal06Column); set => SetField(tab.VarAumVal06Column, value); }
            public long VarAumVal07 { get => GetFieldlong(tab.VarAumVal07Column); set => SetField(tab.VarAumVal07Column, value); }
            public long VarAumVal08 { get => GetFieldlong(tab.VarAumVal08Column); set => SetField(tab.VarAumVal08Column, value); }
            public long VarAumVal13 { get => GetFieldlong(tab.VarAumVal13Column); set => SetField(tab.VarAumVal13Column, value); }
            public long VarAumVal14 { get => GetFieldlong(tab.VarAumVal14Column); set => SetField(tab.VarAumVal14Column, value); }
            public long VarAumVal15 { get => GetFieldlong(tab.VarAumVal15Column); set => SetField(tab.VarAumVal15Column, value); }
            public long VarAumVal16 { get => GetFieldlong(tab.VarAumVal16Column); set => SetField(tab.VarAumVal16Column, value); }
            public long VarAumVal17 { get => GetFieldlong(tab.VarAumVal17Column); set => SetField(tab.VarAumVal17Column, value); }
            public long VarAumVal18 { get => GetFieldlong(tab.VarAumVal18Column); set => SetField(tab.VarAumVal18Column, value); }
            public long VarAumVal41 { get => GetFieldlong(tab.VarAumVal41Column); set => SetField(tab.VarAumVal41Column, value); }
            public long VarAumVal51 { get => GetFieldlong(tab.VarAumVal51Column); set => SetField(tab.VarAumVal51Column, value); }
            public long VarAumVal56 { get => GetFieldlong(tab.VarAumVal56Column); set => SetField(tab.VarAumVal56Column, value); }
            public long VarAumVal57 { get => GetFieldlong(tab.VarAumVal57Column); set => SetField(tab.VarAumVal57Column, value); }
            public long VarAumVal58 { get => GetFieldlong(tab.VarAumVal58Column); set => SetField(tab.VarAumVal58Column, value); }
            public long VarAumVal59 { get => GetFieldlong(tab.VarAumVal59Column); set => SetField(tab.VarAumVal59Column, value); }
            public long VarAumVal67 { get => GetFieldlong(tab.VarAumVal67Column); set => SetField(tab.VarAumVal67Column, value); }
            public long VarAumVal69 { get => GetFieldlong(tab.VarAumVal69Column); set => SetField(tab.VarAumVal69Column, value); }
            public long VarAumVal70 { get => GetFieldlong(tab.VarAumVal70Column); set => SetField(tab.VarAumVal70Column, value); }
            public long VarAumVal71 { get => GetFieldlong(tab.VarAumVal71Column); set => SetField(tab.VarAumVal71Column, value); }
            public long UtiPar { get => GetFieldlong(tab.UtiParColumn); set => SetField(tab.UtiParColumn, value); }
            public long ProvImmNoStrum { get => GetFieldlong(tab.ProvImmNoStrumColumn); set => SetField(tab.ProvImmNoStrumColumn, value); }
            public long ProvNoCompAltro { get => GetFieldlong(tab.ProvNoCompAltroColumn); set => SetField(tab.ProvNoCompAltroColumn, value); }
            public long DiffCambiDim { get => GetFieldlong(tab.DiffCambiDimColumn); set => SetField(tab.DiffCambiDimColumn, value); }
            public long RicAgriturismo_SP { get => GetFieldlong(tab.RicAgriturismo_SPColumn); set => SetField(tab.RicAgriturismo_SPColumn, value); }
            public long RicEnoturismo_SP { get => GetFieldlong(tab.RicEnoturismo_SPColumn); set => SetField(tab.RicEnoturismo_SPColumn, value); }
            public long PlusvPartEs_DivSucc { get => GetFieldlong(tab.PlusvPartEs_DivSuccColumn); set => SetField(tab.PlusvPartEs_DivSuccColumn, value); }
            public long DivIncassati { get => GetFieldlong(tab.DivIncassatiColumn); set => SetField(tab.DivIncassatiColumn, value); }
            public long DivEsclusi_DivSucc { get => GetFieldlong(tab.DivEsclusi_DivSuccColumn); set => SetField(tab.DivEsclusi_DivSuccColumn, value); }
            public long DivInc_BlackList { get => GetFieldlong(tab.DivInc_BlackListColumn); set => SetField(tab.DivInc_BlackListColumn, value); }
            public long DivEscl_BlackList { get => GetFieldlong(tab.DivEscl_BlackListColumn); set => SetField(tab.DivEscl_BlackListColumn, value); }
            public long C08C1093 { get => GetFieldlong(tab.C08C1093Column); set => SetField(tab.C08C1093Column, value); }
            public long C08C1094 { get => GetFieldlong(tab.C08C1094Column); set => SetField(tab.C08C1094Column, value); }
            public long BonusCapEsente { get => GetFieldlong(tab.BonusCapEsenteColumn); set => SetField(tab.BonusCapEsenteColumn, value); }
            public long PatentBox_c2 { get => GetFieldlong(tab.PatentBox_c2Column); set => SetField(tab.PatentBox_c2Column, value); }
            public long EsenteDoc { get => GetFieldlong(tab.EsenteDocColumn); set => SetField(tab.EsenteDocColumn, value); }
            public long EsenteNaviInt { get => GetFieldlong(tab.EsenteNaviIntColumn); set => SetField(tab.EsenteNaviIntColumn, value); }
            public long EsenteNaviIntPlus { get => GetFieldlong(tab.EsenteNaviIntPlusColumn); set => SetField(tab.EsenteNaviIntPlusColumn, value); }
            public long EsNaviPescaC5 { get => GetFieldlong(tab.EsNaviPescaC5Column); set => SetField(tab.EsNaviPescaC5Column, value); }
            public long IMU_IMI_IMIS_Ded { get => GetFieldlong(tab.IMU_IMI_IMIS_DedColumn); set => SetField(tab.IMU_IMI_IMIS_DedColumn, value); }
            /// <summary>
            /// FlagDedArt66c5 is short and DedForfAut long, as in 044.
            /// </summary>
            public short FlagDedArt66c5 { get => GetFieldShort(tab.FlagDedArt66c5Column); set => SetField(tab.FlagDedArt66c5Column, value); }
            public long DedForfAut { get => GetFieldlong(tab.DedForfAutColumn); set => SetField(tab.DedForfAutColumn, value); }
            public short FlagDedRegione { get => GetFieldShort(tab.FlagDedRegioneColumn); set => SetField(tab.FlagDedRegioneColumn, value); }
            public long DedAutoRegione { get => GetFieldlong(tab.DedAutoRegioneColumn); set => SetField(tab.DedAutoRegioneColumn, value); }
            public long VarDivSucc99 { get => GetFieldlong(tab.VarDivSucc99Column); set => SetField(tab.VarDivSucc99Column, value); }
            public long ImpIndirEsPrec { get => GetFieldlong(tab.ImpIndirEsPrecColumn); set => SetField(tab.ImpIndirEsPrecColumn, value); }
            public long CostiEsPrec { get => GetFieldlong(tab.CostiEsPrecColumn); set => SetField(tab.CostiEsPrecColumn, value); }
            public long QuoLeaseBk_04 { get => GetFieldlong(tab.QuoLeaseBk_04Column); set => SetField(tab.QuoLeaseBk_04Column, value); }
            public long VarDimVal01 { get => GetFieldlong(tab.VarDimVal01Column); set => SetField(tab.VarDimVal01Column, value); }
            public long VarDimVal02 { get => GetFieldlong(tab.VarDimVal02Column); set => SetField(tab.VarDimVal02Column, value); }
            public long VarDimVal04 { get => GetFieldlong(tab.VarDimVal04Column); set => SetField(tab.VarDimVal04Column, value); }
            public long VarDimVal05 { get => GetFieldlong(tab.VarDimVal05Column); set => SetField(tab.VarDimVal05Column, value); }
            public long VarDimVal14 { get => GetFieldlong(tab.VarDimVal14Column); set => SetField(tab.VarDimVal14Column, value); }
            public long VarDimVal50 { get => GetFieldlong(tab.VarDimVal50Column); set => SetField(tab.VarDimVal50Column, value); }
            public long VarDimVal51 { get => GetFieldlong(tab.VarDimVal51Column); set => SetField(tab.VarDimVal51Column, value); }
            public long VarDimVal52 { get => GetFieldlong(tab.VarDimVal52Column); set => SetField(tab.VarDimVal52Column, value); }
            public long VarDimVal55 { get => GetFieldlong(tab.VarDimVal55Column); set => SetField(tab.VarDimVal55Column, value); }
            public long VarDimVal56 { get => GetFieldlong(tab.VarDimVal56Column); set => SetField(tab.VarDimVal56Column, value); }
            public long VarDimVal57 { get => GetFieldlong(tab.VarDimVal57Column); set => SetField(tab.VarDimVal57Column, value); }
            public long VarDimVal58 { get => GetFieldlong(tab.VarDimVal58Column); set => SetField(tab.VarDimVal58Column, value); }
            public long VarDimVal59 { get => GetFieldlong(tab.VarDimVal59Column); set => SetField(tab.VarDimVal59Column, value); }
            public long VarDimVal60 { get => GetFieldlong(tab.VarDimVal60Column); set => SetField(tab.VarDimVal60Column, value); }
            public long VarDimVal61 { get => GetFieldlong(tab.VarDimVal61Column); set => SetField(tab.VarDimVal61Column, value); }
            public long VarDimVal62 { get => GetFieldlong(tab.VarDimVal62Column); set => SetField(tab.VarDimVal62Column, value); }
            public long VarDimVal63 { get => GetFieldlong(tab.VarDimVal63Column); set => SetField(tab.VarDimVal63Column, value); }
            public long VarDimVal64 { get => GetFieldlong(tab.VarDimVal64Column); set => SetField(tab.VarDimVal64Column, value); }
            public long VarDimVal75 { get => GetFieldlong(tab.VarDimVal75Column); set => SetField(tab.VarDimVal75Column, value); }
            public long VarDimVal76 { get => GetFieldlong(tab.VarDimVal76Column); set => SetField(tab.VarDimVal76Column, value); }
            public long VarDimVal79 { get => GetFieldlong(tab.VarDimVal79Column); set => SetField(tab.VarDimVal79Column, value); }
            public long VarDimVal80 { get => GetFieldlong(tab.VarDimVal80Column); set => SetField(tab.VarDimVal80Column, value); }
            public long VarDimVal81 { get => GetFieldlong(tab.VarDimVal81Column); set => SetField(tab.VarDimVal81Column, value); }
            public long VarDimVal86 { get => GetFieldlong(tab.VarDimVal86Column); set => SetField(tab.VarDimVal86Column, value); }
            public long VarDimVal89 { get => GetFieldlong(tab.VarDimVal89Column); set => SetField(tab.VarDimVal89Column, value); }
            public long VarDimVal91 { get => GetFieldlong(tab.VarDimVal91Column); set => SetField(tab.VarDimVal91Column, value); }
            public long VarDimVal92 { get => GetFieldlong(tab.VarDimVal92Column); set => SetField(tab.VarDimVal92Column, value); }
            public long VarDimVal93 { get => GetFieldlong(tab.VarDimVal93Column); set => SetField(tab.VarDimVal93Column, value); }
            public long VarDimVal94 { get => GetFieldlong(tab.VarDimVal94Column); set => SetField(tab.VarDimVal94Column, value); }
            public long VarDimVal97 { get => GetFieldlong(tab.VarDimVal97Column); set => SetField(tab.VarDimVal97Column, value); }
            public long CR_AmmCompC1 { get => GetFieldlong(tab.CR_AmmCompC1Column); set => SetField(tab.CR_AmmCompC1Column, value); }
            public long CR_AmmCompC2 { get => GetFieldlong(tab.CR_AmmCompC2Column); set => SetField(tab.CR_AmmCompC2Column, value); }
            public long CR_SvalC1 { get => GetFieldlong(tab.CR_SvalC1Column); set => SetField(tab.CR_SvalC1Column, value); }
            public long CR_RisFinC1 { get => GetFieldlong(tab.CR_RisFinC1Column); set => SetField(tab.CR_RisFinC1Column, value); }
            public long CR_ValoreC1 { get => GetFieldlong(tab.CR_ValoreC1Column); set => SetField(tab.CR_ValoreC1Column, value); }
            public long CR_RivCreC1 { get => GetFieldlong(tab.CR_RivCreC1Column); set => SetField(tab.CR_RivCreC1Column, value); }
            public long CR_SvalC2 { get => GetFieldlong(tab.CR_SvalC2Column); set => SetField(tab.CR_SvalC2Column, value); }
            /// <summary>
            /// CR_SvalC2_flag is a short.
            /// </summary>
            public short CR_SvalC2_flag { get => GetFieldShort(tab.CR_SvalC2_flagColumn); set => SetField(tab.CR_SvalC2_flagColumn, value); }
            public long CR_RisFinC2 { get => GetFieldlong(tab.CR_RisFinC2Column); set => SetField(tab.CR_RisFinC2Column, value); }
            /// <summary>
            /// CR_RisFinC2_flag is a short.
            /// </summary>
            public short CR_RisFinC2_flag { get => GetFieldShort(tab.CR_RisFinC2_flagColumn); set => SetField(tab.CR_RisFinC2_flagColumn, value); }
            /// <summary>
            /// CR_ValoreC2_Flag is a short, with a capital F in its name.
            /// </summary>
            public short CR_ValoreC2_Flag { get => GetFieldShort(tab.CR_ValoreC2_FlagColumn); set => SetField(tab.CR_ValoreC2_FlagColumn, value); }
            public long CR_ValoreC2 { get => GetFieldlong(tab.CR_ValoreC2Column); set => SetField(tab.CR_ValoreC2Column, value); }
            public long SpNewCostEsPrec { get => GetFieldlong(tab.SpNewCostEsPrecColumn); set => SetField(tab.SpNewCostEsPrecColumn, value); }
            public long SpNewCostEsCorr { get => GetFieldlong(tab.SpNewCostEsCorrColumn); set => SetField(tab.SpNewCostEsCorrColumn, value); }
            public long PerditaCrediti_Bil { get => GetFieldlong(tab.PerditaCrediti_BilColumn); set => SetField(tab.PerditaCrediti_BilColumn, value); }
            public long UtilFondo_Bil { get => GetFieldlong(tab.UtilFondo_BilColumn); set => SetField(tab.UtilFondo_BilColumn, value); }
            public long PerdNoRil_Bil { get => GetFieldlong(tab.PerdNoRil_BilColumn); set => SetField(tab.PerdNoRil_BilColumn, value); }
            public long PerditaCrediti_Fis { get => GetFieldlong(tab.PerditaCrediti_FisColumn); set => SetField(tab.PerditaCrediti_FisColumn, value); }
            public long PerdNoRil_Fis { get => GetFieldlong(tab.PerdNoRil_FisColumn); set => SetField(tab.PerdNoRil_FisColumn, value); }
            public long TotOnPas { get => GetFieldlong(tab.TotOnPasColumn); set => SetField(tab.TotOnPasColumn, value); }
            public long TotRicComp { get => GetFieldlong(tab.TotRicCompColumn); set => SetField(tab.TotRicCompColumn, value); }
            public long TotRicNoTas { get => GetFieldlong(tab.TotRicNoTasColumn); set => SetField(tab.TotRicNoTasColumn, value); }
            /// <summary>
            /// Provenienza is a short; Trasf gives 2.
            /// </summary>
            public short Provenienza { get => GetFieldShort(tab.ProvenienzaColumn); set => SetField(tab.ProvenienzaColumn, value); }
            /// <summary>
            /// ForzaQuadro is a string and the last property.
            /// </summary>
            public string ForzaQuadro { get => GetFieldString(tab.ForzaQuadroColumn); set => SetField(tab.ForzaQuadroColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_110 : DataSetBase
    {
        /// <summary>
        /// The one table of this set.
        /// </summary>
        private _750_110DataTable dt_750_110;

        /// <summary>
        /// Creates and attaches the 750_110 table.
        /// </summary>
        public ds750_110()
        {
            // The set's own name.
            DataSetName = "ds750_110";
            // The table arrives with its 13 columns.
            dt_750_110 = new _750_110DataTable();
            // Links the table to this set.
            Tables.Add(dt_750_110);
        }

        /// <summary>
        /// Returns the stored table.
        /// </summary>
        public _750_110DataTable _750_110 => dt_750_110;

        /// <summary>
        /// The typed table of 110, with 13 columns: the four keys, the strings DesAtNew and
        /// CodifNew, six Int64 amounts and the string Forza. Its forcing column is called Forza,
        /// not ForzaQuadro as in 007, 044, 072, 302 and 315, so a lookup by name has to use the
        /// right one.
        /// </summary>
        public class _750_110DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// The same four key columns as 007.
            /// </summary>
            private DataColumn dcChiavePadre;
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// DesAtNew and CodifNew are strings.
            /// </summary>
            private DataColumn dcDesAtNew;
            private DataColumn dcCodifNew;
            /// <summary>
            /// D10Prod to D10EnoOleo and D10Agri are Int64.
            /// </summary>
            private DataColumn dcD10Prod;
            private DataColumn dcD10Forn;
            private DataColumn dcD10EnergiaRinnov;
            private DataColumn dcD10EnoOleo;
            /// <summary>
            /// RitAcc is Int64 here, while the Rit... columns of 044 and 072 are Decimal, so a
            /// retention amount in this table holds no fraction.
            /// </summary>
            private DataColumn dcRitAcc;
            private DataColumn dcD10Agri;
            /// <summary>
            /// Forza is a string.
            /// </summary>
            private DataColumn dcForza;

            /// <summary>
            /// Table name "750_110", then the columns.
            /// </summary>
            public _750_110DataTable() : base("750_110")
            {
                // The keys are added first.
                dcChiavePadre = Columns.Add("ChiavePadre", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // DesAtNew is added as String.
                dcDesAtNew = Columns.Add("DesAtNew", typeof(String));
                dcCodifNew = Columns.Add("CodifNew", typeof(String));
                // The D10 amounts are added as Int64.
                dcD10Prod = Columns.Add("D10Prod", typeof(Int64));
                dcD10Forn = Columns.Add("D10Forn", typeof(Int64));
                dcD10EnergiaRinnov = Columns.Add("D10EnergiaRinnov", typeof(Int64));
                dcD10EnoOleo = Columns.Add("D10EnoOleo", typeof(Int64));
                // RitAcc is added as Int64.
                dcRitAcc = Columns.Add("RitAcc", typeof(Int64));
                dcD10Agri = Columns.Add("D10Agri", typeof(Int64));
                // Forza is added last, as String.
                dcForza = Columns.Add("Forza", typeof(String));
                // NomeDatabase, as elsewhere.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes Deleted rows.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// Typed row by index.
            /// </summary>
            public _750_110Row this[int index] => (_750_110Row)Rows[index];
            public DataColumn ChiavePadreColumn => dcChiavePadre;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// DesAtNewColumn backs a string property.
            /// </summary>
            public DataColumn DesAtNewColumn => dcDesAtNew;
            public DataColumn CodifNewColumn => dcCodifNew;
            public DataColumn D10ProdColumn => dcD10Prod;
            public DataColumn D10FornColumn => dcD10Forn;
            public DataColumn D10EnergiaRinnovColumn => dcD10EnergiaRinnov;
            public DataColumn D10EnoOleoColumn => dcD10EnoOleo;
            public DataColumn RitAccColumn => dcRitAcc;
            public DataColumn D10AgriColumn => dcD10Agri;
            /// <summary>
            /// ForzaColumn is the accessor to use for this table's forcing value.
            /// </summary>
            public DataColumn ForzaColumn => dcForza;
            /// <summary>
            /// A new detached row.
            /// </summary>
            public _750_110Row New_750_110Row() => (_750_110Row)NewRow();
            /// <summary>
            /// Attaches the row once.
            /// </summary>
            public void Add_750_110Row(_750_110Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates Rows.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// A typed table for DataTable.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_110DataTable();
            /// <summary>
            /// Every row is a _750_110Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_110Row(builder);
            /// <summary>
            /// The row type.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_110Row);
        }

        /// <summary>
        /// The typed row of 110.
        /// </summary>
        public class _750_110Row : DataRowBase
        {
            /// <summary>
            /// The owning table.
            /// </summary>
            private readonly _750_110DataTable tab;

            /// <summary>
            /// Built through NewRowFromBuilder.
            /// </summary>
            internal _750_110Row(DataRowBuilder rb) : base(rb) { tab = (_750_110DataTable)Table; }
            /// <summary>
            /// String keys.
            /// </summary>
            public string ChiavePadre { get => GetFieldString(tab.ChiavePadreColumn); set => SetField(tab.ChiavePadreColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Sys_NumDic is an int.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// DesAtNew is a string.
            /// </summary>
            public string DesAtNew { get => GetFieldString(tab.DesAtNewColumn); set => SetField(tab.DesAtNewColumn, value); }
            public string CodifNew { get => GetFieldString(tab.CodifNewColumn); set => SetField(tab.CodifNewColumn, value); }
            /// <summary>
            /// The D10 properties are long.
            /// </summary>
            public long D10Prod { get => GetFieldlong(tab.D10ProdColumn); set => SetField(tab.D10ProdColumn, value); }
            public long D10Forn { get => GetFieldlong(tab.D10FornColumn); set => SetField(tab.D10FornColumn, value); }
            public long D10EnergiaRinnov { get => GetFieldlong(tab.D10EnergiaRinnovColumn); set => SetField(tab.D10EnergiaRinnovColumn, value); }
            public long D10EnoOleo { get => GetFieldlong(tab.D10EnoOleoColumn); set => SetField(tab.D10EnoOleoColumn, value); }
            /// <summary>
            /// RitAcc is a long, unlike the decimal Rit properties of 044 and 072.
            /// </summary>
            public long RitAcc { get => GetFieldlong(tab.RitAccColumn); set => SetField(tab.RitAccColumn, value); }
            public long D10Agri { get => GetFieldlong(tab.D10AgriColumn); set => SetField(tab.D10AgriColumn, value); }
            /// <summary>
            /// Forza is a string.
            /// </summary>
            public string Forza { get => GetFieldString(tab.ForzaColumn); set => SetField(tab.ForzaColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_244 : DataSetBase
    {
        /// <summary>
        /// The one table of this set.
        /// </summary>
        private _750_244DataTable dt_750_244;

        /// <summary>
        /// Creates and attaches the 750_244 table.
        /// </summary>
        public ds750_244()
        {
            // The set's own name.
            DataSetName = "ds750_244";
            // The table arrives with 27 columns.
            dt_750_244 = new _750_244DataTable();
            // Links the table to this set.
            Tables.Add(dt_750_244);
        }

        /// <summary>
        /// Returns the stored table.
        /// </summary>
        public _750_244DataTable _750_244 => dt_750_244;

        /// <summary>
        /// The typed table of 244, with 27 columns. It is keyed by ChiavePadreDic,
        /// ChiavePadreCustom and ChiaveCustom, the names the 290 row of _QuaISGeie uses, and has no
        /// ChiaveMov. ForzaDati is its forcing string.
        /// </summary>
        public class _750_244DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// The three key columns of a child row, all strings.
            /// </summary>
            private DataColumn dcChiavePadreDic;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiaveCustom;
            /// <summary>
            /// Sys_NumArc is a string and Sys_NumDic an Int32.
            /// </summary>
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// FlagComp is a String flag; the 280 table has FlagCassa in the same position.
            /// </summary>
            private DataColumn dcFlagComp;
            /// <summary>
            /// CompPosZ901 to CompPosZ904 are Int64 and appear in 280 under the same names.
            /// </summary>
            private DataColumn dcCompPosZ901;
            private DataColumn dcCompPosZ902;
            private DataColumn dcCompPosZ903;
            private DataColumn dcCompPosZ904;
            /// <summary>
            /// EsIniOpere, EsistenzeIniAggi and EsIniMerci_Tot are Int64.
            /// </summary>
            private DataColumn dcEsIniOpere;
            private DataColumn dcEsistenzeIniAggi;
            private DataColumn dcEsIniMerci_Tot;
            /// <summary>
            /// BeniLocFin and AltriBeniStrum are Int64. From here to ForzaDati, every column also
            /// exists in 280 with the same type.
            /// </summary>
            private DataColumn dcBeniLocFin;
            private DataColumn dcAltriBeniStrum;
            /// <summary>
            /// EsenteIva is a String between Int64 amounts.
            /// </summary>
            private DataColumn dcEsenteIva;
            /// <summary>
            /// VolAff and AltreOp are Int64.
            /// </summary>
            private DataColumn dcVolAff;
            private DataColumn dcAltreOp;
            /// <summary>
            /// Iva to IvaIntrattenimento are Int64.
            /// </summary>
            private DataColumn dcIva;
            private DataColumn dcAltraIva;
            private DataColumn dcSplitPayment;
            private DataColumn dcIvaDiCuiAnniPrec;
            private DataColumn dcIvaDiCuiAnnoCorr;
            private DataColumn dcIvaIntrattenimento;
            /// <summary>
            /// F32_StudiB and F35_StudiC are Int64.
            /// </summary>
            private DataColumn dcF32_StudiB;
            private DataColumn dcF35_StudiC;
            /// <summary>
            /// ForzaDati is the forcing string of this table.
            /// </summary>
            private DataColumn dcForzaDati;

            /// <summary>
            /// Table name "750_244", then the columns.
            /// </summary>
            public _750_244DataTable() : base("750_244")
            {
                // The parent keys are added first.
                dcChiavePadreDic = Columns.Add("ChiavePadreDic", typeof(String));
                dcChiavePadreCustom = Columns.Add("ChiavePadreCustom", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // FlagComp is added as String.
                dcFlagComp = Columns.Add("FlagComp", typeof(String));
                // The CompPosZ amounts are added as Int64.
                dcCompPosZ901 = Columns.Add("CompPosZ901", typeof(Int64));
                dcCompPosZ902 = Columns.Add("CompPosZ902", typeof(Int64));
                dcCompPosZ903 = Columns.Add("CompPosZ903", typeof(Int64));
                dcCompPosZ904 = Columns.Add("CompPosZ904", typeof(Int64));
                dcEsIniOpere = Columns.Add("EsIniOpere", typeof(Int64));
                dcEsistenzeIniAggi = Columns.Add("EsistenzeIniAggi", typeof(Int64));
                dcEsIniMerci_Tot = Columns.Add("EsIniMerci_Tot", typeof(Int64));
                dcBeniLocFin = Columns.Add("BeniLocFin", typeof(Int64));
                dcAltriBeniStrum = Columns.Add("AltriBeniStrum", typeof(Int64));
                // EsenteIva is added as String.
                dcEsenteIva = Columns.Add("EsenteIva", typeof(String));
                dcVolAff = Columns.Add("VolAff", typeof(Int64));
                dcAltreOp = Columns.Add("AltreOp", typeof(Int64));
                dcIva = Columns.Add("Iva", typeof(Int64));
                dcAltraIva = Columns.Add("AltraIva", typeof(Int64));
                dcSplitPayment = Columns.Add("SplitPayment", typeof(Int64));
                dcIvaDiCuiAnniPrec = Columns.Add("IvaDiCuiAnniPrec", typeof(Int64));
                dcIvaDiCuiAnnoCorr = Columns.Add("IvaDiCuiAnnoCorr", typeof(Int64));
                dcIvaIntrattenimento = Columns.Add("IvaIntrattenimento", typeof(Int64));
                dcF32_StudiB = Columns.Add("F32_StudiB", typeof(Int64));
                dcF35_StudiC = Columns.Add("F35_StudiC", typeof(Int64));
                // ForzaDati is added last.
                dcForzaDati = Columns.Add("ForzaDati", typeof(String));
                // NomeDatabase.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes Deleted rows.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// Typed row by index.
            /// </summary>
            public _750_244Row this[int index] => (_750_244Row)Rows[index];
            /// <summary>
            /// The accessors follow the constructor order.
            /// </summary>
            public DataColumn ChiavePadreDicColumn => dcChiavePadreDic;
            public DataColumn ChiavePadreCustomColumn => dcChiavePadreCustom;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// FlagCompColumn backs a string property.
            /// </summary>
            public DataColumn FlagCompColumn => dcFlagComp;
            public DataColumn CompPosZ901Column => dcCompPosZ901;
            public DataColumn CompPosZ902Column => dcCompPosZ902;
            public DataColumn CompPosZ903Column => dcCompPosZ903;
            public DataColumn CompPosZ904Column => dcCompPosZ904;
            public DataColumn EsIniOpereColumn => dcEsIniOpere;
            public DataColumn EsistenzeIniAggiColumn => dcEsistenzeIniAggi;
            public DataColumn EsIniMerci_TotColumn => dcEsIniMerci_Tot;
            public DataColumn BeniLocFinColumn => dcBeniLocFin;
            public DataColumn AltriBeniStrumColumn => dcAltriBeniStrum;
            /// <summary>
            /// EsenteIvaColumn backs a string property.
            /// </summary>
            public DataColumn EsenteIvaColumn => dcEsenteIva;
            public DataColumn VolAffColumn => dcVolAff;
            public DataColumn AltreOpColumn => dcAltreOp;
            public DataColumn IvaColumn => dcIva;
            public DataColumn AltraIvaColumn => dcAltraIva;
            public DataColumn SplitPaymentColumn => dcSplitPayment;
            public DataColumn IvaDiCuiAnniPrecColumn => dcIvaDiCuiAnniPrec;
            public DataColumn IvaDiCuiAnnoCorrColumn => dcIvaDiCuiAnnoCorr;
            public DataColumn IvaIntrattenimentoColumn => dcIvaIntrattenimento;
            public DataColumn F32_StudiBColumn => dcF32_StudiB;
            public DataColumn F35_StudiCColumn => dcF35_StudiC;
            /// <summary>
            /// ForzaDatiColumn is the forcing accessor here.
            /// </summary>
            public DataColumn ForzaDatiColumn => dcForzaDati;
            /// <summary>
            /// A new detached row.
            /// </summary>
            public _750_244Row New_750_244Row() => (_750_244Row)NewRow();
            /// <summary>
            /// Attaches it once.
            /// </summary>
            public void Add_750_244Row(_750_244Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates Rows.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// A typed table for DataTable.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_244DataTable();
            /// <summary>
            /// Every row is a _750_244Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_244Row(builder);
            /// <summary>
            /// The row type.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_244Row);
        }

        /// <summary>
        /// The typed row of 244.
        /// </summary>
        public class _750_244Row : DataRowBase
        {
            /// <summary>
            /// The owning table.
            /// </summary>
            private readonly _750_244DataTable tab;

            /// <summary>
            /// Built through NewRowFromBuilder.
            /// </summary>
            internal _750_244Row(DataRowBuilder rb) : base(rb) { tab = (_750_244DataTable)Table; }
            /// <summary>
            /// ChiavePadreDic is a string, as on the 290 row.
            /// </summary>
            public string ChiavePadreDic { get => GetFieldString(tab.ChiavePadreDicColumn); set => SetField(tab.ChiavePadreDicColumn, value); }
            public string ChiavePadreCustom { get => GetFieldString(tab.ChiavePadreCustomColumn); set => SetField(tab.ChiavePadreCustomColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Sys_NumDic is an int.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// FlagComp is a string.
            /// </summary>
            public string FlagComp { get => GetFieldString(tab.FlagCompColumn); set => SetField(tab.FlagCompColumn, value); }
            /// <summary>
            /// The CompPosZ properties are long.
            /// </summary>
            public long CompPosZ901 { get => GetFieldlong(tab.CompPosZ901Column); set => SetField(tab.CompPosZ901Column, value); }
            public long CompPosZ902 { get => GetFieldlong(tab.CompPosZ902Column); set => SetField(tab.CompPosZ902Column, value); }
            public long CompPosZ903 { get => GetFieldlong(tab.CompPosZ903Column); set => SetField(tab.CompPosZ903Column, value); }
            public long CompPosZ904 { get => GetFieldlong(tab.CompPosZ904Column); set => SetField(tab.CompPosZ904Column, value); }
            public long EsIniOpere { get => GetFieldlong(tab.EsIniOpereColumn); set => SetField(tab.EsIniOpereColumn, value); }
            public long EsistenzeIniAggi { get => GetFieldlong(tab.EsistenzeIniAggiColumn); set => SetField(tab.EsistenzeIniAggiColumn, value); }
            public long EsIniMerci_Tot { get => GetFieldlong(tab.EsIniMerci_TotColumn); set => SetField(tab.EsIniMerci_TotColumn, value); }
            public long BeniLocFin { get => GetFieldlong(tab.BeniLocFinColumn); set => SetField(tab.BeniLocFinColumn, value); }
            public long AltriBeniStrum { get => GetFieldlong(tab.AltriBeniStrumColumn); set => SetField(tab.AltriBeniStrumColumn, value); }
            /// <summary>
            /// EsenteIva is a string.
            /// </summary>
            public string EsenteIva { get => GetFieldString(tab.EsenteIvaColumn); set => SetField(tab.EsenteIvaColumn, value); }
            /// <summary>
            /// VolAff is long.
            /// </summary>
            public long VolAff { get => GetFieldlong(tab.VolAffColumn); set => SetField(tab.VolAffColumn, value); }
            public long AltreOp { get => GetFieldlong(tab.AltreOpColumn); set => SetField(tab.AltreOpColumn, value); }
            public long Iva { get => GetFieldlong(tab.IvaColumn); set => SetField(tab.IvaColumn, value); }
            public long AltraIva { get => GetFieldlong(tab.AltraIvaColumn); set => SetField(tab.AltraIvaColumn, value); }
            public long SplitPayment { get => GetFieldlong(tab.SplitPaymentColumn); set => SetField(tab.SplitPaymentColumn, value); }
            public long IvaDiCuiAnniPrec { get => GetFieldlong(tab.IvaDiCuiAnniPrecColumn); set => SetField(tab.IvaDiCuiAnniPrecColumn, value); }
            public long IvaDiCuiAnnoCorr { get => GetFieldlong(tab.IvaDiCuiAnnoCorrColumn); set => SetField(tab.IvaDiCuiAnnoCorrColumn, value); }
            public long IvaIntrattenimento { get => GetFieldlong(tab.IvaIntrattenimentoColumn); set => SetField(tab.IvaIntrattenimentoColumn, value); }
            public long F32_StudiB { get => GetFieldlong(tab.F32_StudiBColumn); set => SetField(tab.F32_StudiBColumn, value); }
            public long F35_StudiC { get => GetFieldlong(tab.F35_StudiCColumn); set => SetField(tab.F35_StudiCColumn, value); }
            /// <summary>
            /// ForzaDati is a string.
            /// </summary>
            public string ForzaDati { get => GetFieldString(tab.ForzaDatiColumn); set => SetField(tab.ForzaDatiColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_280 : DataSetBase
    {
        /// <summary>
        /// The one table of this set.
        /// </summary>
        private _750_280DataTable dt_750_280;

        /// <summary>
        /// Creates and attaches the 750_280 table.
        /// </summary>
        public ds750_280()
        {
            // The set's own name.
            DataSetName = "ds750_280";
            // The table arrives with 65 columns.
            dt_750_280 = new _750_280DataTable();
            // Links the table to this set.
            Tables.Add(dt_750_280);
        }

        /// <summary>
        /// Returns the stored table.
        /// </summary>
        public _750_280DataTable _750_280 => dt_750_280;

        /// <summary>
        /// The typed table of 280, with 65 columns. It is keyed like 244 and shares that table's
        /// BeniLocFin-to-ForzaDati tail and its CompPosZ columns. Everything else except FlagCassa,
        /// EsenteIva and the string keys is Int64.
        /// </summary>
        public class _750_280DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Child-row keys, the same three names as 244 and the 290 row.
            /// </summary>
            private DataColumn dcChiavePadreDic;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// FlagCassa is a String; it stands where 244 has FlagComp.
            /// </summary>
            private DataColumn dcFlagCassa;
            /// <summary>
            /// The same CompPosZ901 to 904 columns as 244.
            /// </summary>
            private DataColumn dcCompPosZ901;
            private DataColumn dcCompPosZ902;
            private DataColumn dcCompPosZ903;
            private DataColumn dcCompPosZ904;
            /// <summary>
            /// Ricavi to AltriCompPosImp are Int64.
            /// </summary>
            private DataColumn dcRicavi;
            private DataColumn dcRicaviLettF;
            private DataColumn dcAltriProvRic;
            private DataColumn dcIncrLavInt;
            private DataColumn dcAltriCompPosImp;
            /// <summary>
            /// The AggioFisso columns are Int64.
            /// </summary>
            private DataColumn dcRicAggioFisso;
            private DataColumn dcEsIniAggFisso;
            private DataColumn dcRimFinAggFisso;
            private DataColumn dcCostiAggFisso;
            private DataColumn dcBeniDistrAggio;
            /// <summary>
            /// EsIniMerci_Tot and RimFinMerci_Tot are Int64.
            /// </summary>
            private DataColumn dcEsIniMerci_Tot;
            private DataColumn dcRimFinMerci_Tot;
            /// <summary>
            /// CostiMatPrime to AltriCostiServ are Int64.
            /// </summary>
            private DataColumn dcCostiMatPrime;
            private DataColumn dcCostiProdServ;
            private DataColumn dcContrAmmSoci;
            private DataColumn dcAltriCostiServ;
            /// <summary>
            /// LeasingBeniMob to AltriCostiGodBeni are Int64.
            /// </summary>
            private DataColumn dcLeasingBeniMob;
            private DataColumn dcGodBMobNoFin;
            private DataColumn dcCanoniB_Strum;
            private DataColumn dcAltriCostiGodBeni;
            /// <summary>
            /// The AltreSp columns are Int64.
            /// </summary>
            private DataColumn dcAltreSpProfEst;
            private DataColumn dcAltreSpCoCoCo;
            private DataColumn dcAltreSpLavDip;
            /// <summary>
            /// AmmBeniStrum, SpBeni516Euro and AltreQuoteAmm are Int64.
            /// </summary>
            private DataColumn dcAmmBeniStrum;
            private DataColumn dcSpBeni516Euro;
            private DataColumn dcAltreQuoteAmm;
            /// <summary>
            /// Accantonamenti to MinusvalenzeF23 are Int64.
            /// </summary>
            private DataColumn dcAccantonamenti;
            private DataColumn dcAssSoloLavoro;
            private DataColumn dcTrasferimenti;
            private DataColumn dcMinusvalenzeF23;
            private DataColumn dcAccTFRFondi;
            /// <summary>
            /// ImpIndirEsCorr to AltriCompNeg are Int64.
            /// </summary>
            private DataColumn dcImpIndirEsCorr;
            private DataColumn dcErogLibDaContab;
            private DataColumn dcCostiEsCorr;
            private DataColumn dcAltriCompNeg;
            /// <summary>
            /// The Ind_ columns, AltroGestFin and AltriIntOneriFin are Int64.
            /// </summary>
            private DataColumn dcInd_RicAltro;
            private DataColumn dcInd_RicRemTit;
            /// <summary>
            /// AltroGestFin is Int64.
            /// </summary>
            private DataColumn dcAltroGestFin;
            private DataColumn dcAltriIntOneriFin;
            /// <summary>
            /// Here the tail shared with 244 begins.
            /// </summary>
            private DataColumn dcBeniLocFin;
            private DataColumn dcAltriBeniStrum;
            /// <summary>
            /// EsIniOpere and RimFinOpere sit inside the shared tail here; in 244 EsIniOpere comes
            /// earlier, so the two tables differ in ordinals.
            /// </summary>
            private DataColumn dcEsIniOpere;
            private DataColumn dcRimFinOpere;
            /// <summary>
            /// EsenteIva is a String.
            /// </summary>
            private DataColumn dcEsenteIva;
            /// <summary>
            /// VolAff to F35_StudiC are Int64, as in 244.
            /// </summary>
            private DataColumn dcVolAff;
            private DataColumn dcAltreOp;
            private DataColumn dcIva;
            private DataColumn dcAltraIva;
            private DataColumn dcSplitPayment;
            private DataColumn dcIvaDiCuiAnniPrec;
            private DataColumn dcIvaDiCuiAnnoCorr;
            private DataColumn dcIvaIntrattenimento;
            /// <summary>
            /// F32_StudiB and F35_StudiC are Int64.
            /// </summary>
            private DataColumn dcF32_StudiB;
            private DataColumn dcF35_StudiC;
            /// <summary>
            /// ForzaDati, a string, is last.
            /// </summary>
            private DataColumn dcForzaDati;

            /// <summary>
            /// Table name "750_280", then the 65 columns.
            /// </summary>
            public _750_280DataTable() : base("750_280")
            {
                // The keys are added first.
                dcChiavePadreDic = Columns.Add("ChiavePadreDic", typeof(String));
                dcChiavePadreCustom = Columns.Add("ChiavePadreCustom", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // FlagCassa is added as String.
                dcFlagCassa = Columns.Add("FlagCassa", typeof(String));
                // The CompPosZ amounts are added as Int64.
                dcCompPosZ901 = Columns.Add("CompPosZ901", typeof(Int64));
                dcCompPosZ902 = Columns.Add("CompPosZ902", typeof(Int64));
                dcCompPosZ903 = Columns.Add("CompPosZ903", typeof(Int64));
                dcCompPosZ904 = Columns.Add("CompPosZ904", typeof(Int64));
                // The Int64 amounts start here.
                dcRicavi = Columns.Add("Ricavi", typeof(Int64));
                dcRicaviLettF = Columns.Add("RicaviLettF", typeof(Int64));
                dcAltriProvRic = Columns.Add("AltriProvRic", typeof(Int64));
                dcIncrLavInt = Columns.Add("IncrLavInt", typeof(Int64));
                dcAltriCompPosImp = Columns.Add("AltriCompPosImp", typeof(Int64));
                dcRicAggioFisso = Columns.Add("RicAggioFisso", typeof(Int64));
                dcEsIniAggFisso = Columns.Add("EsIniAggFisso", typeof(Int64));
                dcRimFinAggFisso = Columns.Add("RimFinAggFisso", typeof(Int64));
                dcCostiAggFisso = Columns.Add("CostiAggFisso", typeof(Int64));
                dcBeniDistrAggio = Columns.Add("BeniDistrAggio", typeof(Int64));
                dcEsIniMerci_Tot = Columns.Add("EsIniMerci_Tot", typeof(Int64));
                dcRimFinMerci_Tot = Columns.Add("RimFinMerci_Tot", typeof(Int64));
                dcCostiMatPrime = Columns.Add("CostiMatPrime", typeof(Int64));
                dcCostiProdServ = Columns.Add("CostiProdServ", typeof(Int64));
                dcContrAmmSoci = Columns.Add("ContrAmmSoci", typeof(Int64));
                dcAltriCostiServ = Columns.Add("AltriCostiServ", typeof(Int64));
                dcLeasingBeniMob = Columns.Add("LeasingBeniMob", typeof(Int64));
                dcGodBMobNoFin = Columns.Add("GodBMobNoFin", typeof(Int64));
                dcCanoniB_Strum = Columns.Add("CanoniB_Strum", typeof(Int64));
                dcAltriCostiGodBeni = Columns.Add("AltriCostiGodBeni", typeof(Int64));
                dcAltreSpProfEst = Columns.Add("AltreSpProfEst", typeof(Int64));
                dcAltreSpCoCoCo = Columns.Add("AltreSpCoCoCo", typeof(Int64));
                dcAltreSpLavDip = Columns.Add("AltreSpLavDip", typeof(Int64));
                dcAmmBeniStrum = Columns.Add("AmmBeniStrum", typeof(Int64));
                dcSpBeni516Euro = Columns.Add("SpBeni516Euro", typeof(Int64));
                dcAltreQuoteAmm = Columns.Add("AltreQuoteAmm", typeof(Int64));
                dcAccantonamenti = Columns.Add("Accantonamenti", typeof(Int64));
                dcAssSoloLavoro = Columns.Add("AssSoloLavoro", typeof(Int64));
                dcTrasferimenti = Columns.Add("Trasferimenti", typeof(Int64));
                dcMinusvalenzeF23 = Columns.Add("MinusvalenzeF23", typeof(Int64));
                dcAccTFRFondi = Columns.Add("AccTFRFondi", typeof(Int64));
                dcImpIndirEsCorr = Columns.Add("ImpIndirEsCorr", typeof(Int64));
                dcErogLibDaContab = Columns.Add("ErogLibDaContab", typeof(Int64));
                dcCostiEsCorr = Columns.Add("CostiEsCorr", typeof(Int64));
                dcAltriCompNeg = Columns.Add("AltriCompNeg", typeof(Int64));
                dcInd_RicAltro = Columns.Add("Ind_RicAltro", typeof(Int64));
                dcInd_RicRemTit = Columns.Add("Ind_RicRemTit", typeof(Int64));
                dcAltroGestFin = Columns.Add("AltroGestFin", typeof(Int64));
                dcAltriIntOneriFin = Columns.Add("AltriIntOneriFin", typeof(Int64));
                dcBeniLocFin = Columns.Add("BeniLocFin", typeof(Int64));
                dcAltriBeniStrum = Columns.Add("AltriBeniStrum", typeof(Int64));
                dcEsIniOpere = Columns.Add("EsIniOpere", typeof(Int64));
                dcRimFinOpere = Columns.Add("RimFinOpere", typeof(Int64));
                // EsenteIva is added as String.
                dcEsenteIva = Columns.Add("EsenteIva", typeof(String));
                dcVolAff = Columns.Add("VolAff", typeof(Int64));
                dcAltreOp = Columns.Add("AltreOp", typeof(Int64));
                dcIva = Columns.Add("Iva", typeof(Int64));
                dcAltraIva = Columns.Add("AltraIva", typeof(Int64));
                dcSplitPayment = Columns.Add("SplitPayment", typeof(Int64));
                dcIvaDiCuiAnniPrec = Columns.Add("IvaDiCuiAnniPrec", typeof(Int64));
                dcIvaDiCuiAnnoCorr = Columns.Add("IvaDiCuiAnnoCorr", typeof(Int64));
                dcIvaIntrattenimento = Columns.Add("IvaIntrattenimento", typeof(Int64));
                dcF32_StudiB = Columns.Add("F32_StudiB", typeof(Int64));
                dcF35_StudiC = Columns.Add("F35_StudiC", typeof(Int64));
                // ForzaDati is added last.
                dcForzaDati = Columns.Add("ForzaDati", typeof(String));
                // NomeDatabase.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes Deleted rows.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// Typed row by index.
            /// </summary>
            public _750_280Row this[int index] => (_750_280Row)Rows[index];
            /// <summary>
            /// The accessors follow the constructor order.
            /// </summary>
            public DataColumn ChiavePadreDicColumn => dcChiavePadreDic;
            public DataColumn ChiavePadreCustomColumn => dcChiavePadreCustom;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// FlagCassaColumn backs a string property.
            /// </summary>
            public DataColumn FlagCassaColumn => dcFlagCassa;
            public DataColumn CompPosZ901Column => dcCompPosZ901;
            public DataColumn CompPosZ902Column => dcCompPosZ902;
            public DataColumn CompPosZ903Column => dcCompPosZ903;
            public DataColumn CompPosZ904Column => dcCompPosZ904;
            public DataColumn RicaviColumn => dcRicavi;
            public DataColumn RicaviLettFColumn => dcRicaviLettF;
            public DataColumn AltriProvRicColumn => dcAltriProvRic;
            public DataColumn IncrLavIntColumn => dcIncrLavInt;
            public DataColumn AltriCompPosImpColumn => dcAltriCompPosImp;
            public DataColumn RicAggioFissoColumn => dcRicAggioFisso;
            public DataColumn EsIniAggFissoColumn => dcEsIniAggFisso;
            public DataColumn RimFinAggFissoColumn => dcRimFinAggFisso;
            public DataColumn CostiAggFissoColumn => dcCostiAggFisso;
            public DataColumn BeniDistrAggioColumn => dcBeniDistrAggio;
            public DataColumn EsIniMerci_TotColumn => dcEsIniMerci_Tot;
            public DataColumn RimFinMerci_TotColumn => dcRimFinMerci_Tot;
            public DataColumn CostiMatPrimeColumn => dcCostiMatPrime;
            public DataColumn CostiProdServColumn => dcCostiProdServ;
            public DataColumn ContrAmmSociColumn => dcContrAmmSoci;
            public DataColumn AltriCostiServColumn => dcAltriCostiServ;
            public DataColumn LeasingBeniMobColumn => dcLeasingBeniMob;
            public DataColumn GodBMobNoFinColumn => dcGodBMobNoFin;
            public DataColumn CanoniB_StrumColumn => dcCanoniB_Strum;
            public DataColumn AltriCostiGodBeniColumn => dcAltriCostiGodBeni;
            public DataColumn AltreSpProfEstColumn => dcAltreSpProfEst;
            public DataColumn AltreSpCoCoCoColumn => dcAltreSpCoCoCo;
            public DataColumn AltreSpLavDipColumn => dcAltreSpLavDip;
            public DataColumn AmmBeniStrumColumn => dcAmmBeniStrum;
            public DataColumn SpBeni516EuroColumn => dcSpBeni516Euro;
            public DataColumn AltreQuoteAmmColumn => dcAltreQuoteAmm;
            public DataColumn AccantonamentiColumn => dcAccantonamenti;
            public DataColumn AssSoloLavoroColumn => dcAssSoloLavoro;
            public DataColumn TrasferimentiColumn => dcTrasferimenti;
            public DataColumn MinusvalenzeF23Column => dcMinusvalenzeF23;
            public DataColumn AccTFRFondiColumn => dcAccTFRFondi;
            public DataColumn ImpIndirEsCorrColumn => dcImpIndirEsCorr;
            public DataColumn ErogLibDaContabColumn => dcErogLibDaContab;
            public DataColumn CostiEsCorrColumn => dcCostiEsCorr;
            public DataColumn AltriCompNegColumn => dcAltriCompNeg;
            public DataColumn Ind_RicAltroColumn => dcInd_RicAltro;
            public DataColumn Ind_RicRemTitColumn => dcInd_RicRemTit;
            public DataColumn AltroGestFinColumn => dcAltroGestFin;
            public DataColumn AltriIntOneriFinColumn => dcAltriIntOneriFin;
            public DataColumn BeniLocFinColumn => dcBeniLocFin;
            public DataColumn AltriBeniStrumColumn => dcAltriBeniStrum;
            public DataColumn EsIniOpereColumn => dcEsIniOpere;
            public DataColumn RimFinOpereColumn => dcRimFinOpere;
            /// <summary>
            /// EsenteIvaColumn backs a string property.
            /// </summary>
            public DataColumn EsenteIvaColumn => dcEsenteIva;
            public DataColumn VolAffColumn => dcVolAff;
            public DataColumn AltreOpColumn => dcAltreOp;
            public DataColumn IvaColumn => dcIva;
            public DataColumn AltraIvaColumn => dcAltraIva;
            public DataColumn SplitPaymentColumn => dcSplitPayment;
            public DataColumn IvaDiCuiAnniPrecColumn => dcIvaDiCuiAnniPrec;
            public DataColumn IvaDiCuiAnnoCorrColumn => dcIvaDiCuiAnnoCorr;
            public DataColumn IvaIntrattenimentoColumn => dcIvaIntrattenimento;
            public DataColumn F32_StudiBColumn => dcF32_StudiB;
            public DataColumn F35_StudiCColumn => dcF35_StudiC;
            /// <summary>
            /// ForzaDatiColumn is the forcing accessor.
            /// </summary>
            public DataColumn ForzaDatiColumn => dcForzaDati;
            /// <summary>
            /// A new detached row.
            /// </summary>
            public _750_280Row New_750_280Row() => (_750_280Row)NewRow();
            /// <summary>
            /// Attaches it once.
            /// </summary>
            public void Add_750_280Row(_750_280Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates Rows.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// A typed table for DataTable.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_280DataTable();
            /// <summary>
            /// Every row is a _750_280Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_280Row(builder);
            /// <summary>
            /// The row type.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_280Row);
        }

        /// <summary>
        /// The typed row of 280.
        /// </summary>
        public class _750_280Row : DataRowBase
        {
            /// <summary>
            /// The owning table.
            /// </summary>
            private readonly _750_280DataTable tab;

            /// <summary>
            /// Built through NewRowFromBuilder.
            /// </summary>
            internal _750_280Row(DataRowBuilder rb) : base(rb) { tab = (_750_280DataTable)Table; }
            /// <summary>
            /// ChiavePadreDic is a string.
            /// </summary>
            public string ChiavePadreDic { get => GetFieldString(tab.ChiavePadreDicColumn); set => SetField(tab.ChiavePadreDicColumn, value); }
            public string ChiavePadreCustom { get => GetFieldString(tab.ChiavePadreCustomColumn); set => SetField(tab.ChiavePadreCustomColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Sys_NumDic is an int.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// FlagCassa is a string.
            /// </summary>
            public string FlagCassa { get => GetFieldString(tab.FlagCassaColumn); set => SetField(tab.FlagCassaColumn, value); }
            public long CompPosZ901 { get => GetFieldlong(tab.CompPosZ901Column); set => SetField(tab.CompPosZ901Column, value); }
            public long CompPosZ902 { get => GetFieldlong(tab.CompPosZ902Column); set => SetField(tab.CompPosZ902Column, value); }
            public long CompPosZ903 { get => GetFieldlong(tab.CompPosZ903Column); set => SetField(tab.CompPosZ903Column, value); }
            public long CompPosZ904 { get => GetFieldlong(tab.CompPosZ904Column); set => SetField(tab.CompPosZ904Column, value); }
            /// <summary>
            /// Ricavi is long.
            /// </summary>
            public long Ricavi { get => GetFieldlong(tab.RicaviColumn); set => SetField(tab.RicaviColumn, value); }
            public long RicaviLettF { get => GetFieldlong(tab.RicaviLettFColumn); set => SetField(tab.RicaviLettFColumn, value); }
            public long AltriProvRic { get => GetFieldlong(tab.AltriProvRicColumn); set => SetField(tab.AltriProvRicColumn, value); }
            public long IncrLavInt { get => GetFieldlong(tab.IncrLavIntColumn); set => SetField(tab.IncrLavIntColumn, value); }
            public long AltriCompPosImp { get => GetFieldlong(tab.AltriCompPosImpColumn); set => SetField(tab.AltriCompPosImpColumn, value); }
            public long RicAggioFisso { get => GetFieldlong(tab.RicAggioFissoColumn); set => SetField(tab.RicAggioFissoColumn, value); }
            public long EsIniAggFisso { get => GetFieldlong(tab.EsIniAggFissoColumn); set => SetField(tab.EsIniAggFissoColumn, value); }
            public long RimFinAggFisso { get => GetFieldlong(tab.RimFinAggFissoColumn); set => SetField(tab.RimFinAggFissoColumn, value); }
            public long CostiAggFisso { get => GetFieldlong(tab.CostiAggFissoColumn); set => SetField(tab.CostiAggFissoColumn, value); }
            public long BeniDistrAggio { get => GetFieldlong(tab.BeniDistrAggioColumn); set => SetField(tab.BeniDistrAggioColumn, value); }
            public long EsIniMerci_Tot { get => GetFieldlong(tab.EsIniMerci_TotColumn); set => SetField(tab.EsIniMerci_TotColumn, value); }
            public long RimFinMerci_Tot { get => GetFieldlong(tab.RimFinMerci_TotColumn); set => SetField(tab.RimFinMerci_TotColumn, value); }
            public long CostiMatPrime { get => GetFieldlong(tab.CostiMatPrimeColumn); set => SetField(tab.CostiMatPrimeColumn, value); }
            public long CostiProdServ { get => GetFieldlong(tab.CostiProdServColumn); set => SetField(tab.CostiProdServColumn, value); }
            public long ContrAmmSoci { get => GetFieldlong(tab.ContrAmmSociColumn); set => SetField(tab.ContrAmmSociColumn, value); }
            public long AltriCostiServ { get => GetFieldlong(tab.AltriCostiServColumn); set => SetField(tab.AltriCostiServColumn, value); }
            public long LeasingBeniMob { get => GetFieldlong(tab.LeasingBeniMobColumn); set => SetField(tab.LeasingBeniMobColumn, value); }
            public long GodBMobNoFin { get => GetFieldlong(tab.GodBMobNoFinColumn); set => SetField(tab.GodBMobNoFinColumn, value); }
            public long CanoniB_Strum { get => GetFieldlong(tab.CanoniB_StrumColumn); set => SetField(tab.CanoniB_StrumColumn, value); }
            public long AltriCostiGodBeni { get => GetFieldlong(tab.AltriCostiGodBeniColumn); set => SetField(tab.AltriCostiGodBeniColumn, value); }
            public long AltreSpProfEst { get => GetFieldlong(tab.AltreSpProfEstColumn); set => SetField(tab.AltreSpProfEstColumn, value); }
            public long AltreSpCoCoCo { get => GetFieldlong(tab.AltreSpCoCoCoColumn); set => SetField(tab.AltreSpCoCoCoColumn, value); }
            public long AltreSpLavDip { get => GetFieldlong(tab.AltreSpLavDipColumn); set => SetField(tab.AltreSpLavDipColumn, value); }
            public long AmmBeniStrum { get => GetFieldlong(tab.AmmBeniStrumColumn); set => SetField(tab.AmmBeniStrumColumn, value); }
            public long SpBeni516Euro { get => GetFieldlong(tab.SpBeni516EuroColumn); set => SetField(tab.SpBeni516EuroColumn, value); }
            public long AltreQuoteAmm { get => GetFieldlong(tab.AltreQuoteAmmColumn); set => SetField(tab.AltreQuoteAmmColumn, value); }
            public long Accantonamenti { get => GetFieldlong(tab.AccantonamentiColumn); set => SetField(tab.AccantonamentiColumn, value); }
            public long AssSoloLavoro { get => GetFieldlong(tab.AssSoloLavoroColumn); set => SetField(tab.AssSoloLavoroColumn, value); }
            public long Trasferimenti { get => GetFieldlong(tab.TrasferimentiColumn); set => SetField(tab.TrasferimentiColumn, value); }
            public long MinusvalenzeF23 { get => GetFieldlong(tab.MinusvalenzeF23Column); set => SetField(tab.MinusvalenzeF23Column, value); }
            public long AccTFRFondi { get => GetFieldlong(tab.AccTFRFondiColumn); set => SetField(tab.AccTFRFondiColumn, value); }
            public long ImpIndirEsCorr { get => GetFieldlong(tab.ImpIndirEsCorrColumn); set => SetField(tab.ImpIndirEsCorrColumn, value); }
            public long ErogLibDaContab { get => GetFieldlong(tab.ErogLibDaContabColumn); set => SetField(tab.ErogLibDaContabColumn, value); }
            public long CostiEsCorr { get => GetFieldlong(tab.CostiEsCorrColumn); set => SetField(tab.CostiEsCorrColumn, value); }
            public long AltriCompNeg { get => GetFieldlong(tab.AltriCompNegColumn); set => SetField(tab.AltriCompNegColumn, value); }
            public long Ind_RicAltro { get => GetFieldlong(tab.Ind_RicAltroColumn); set => SetField(tab.Ind_RicAltroColumn, value); }
            public long Ind_RicRemTit { get => GetFieldlong(tab.Ind_RicRemTitColumn); set => SetField(tab.Ind_RicRemTitColumn, value); }
            public long AltroGestFin { get => GetFieldlong(tab.AltroGestFinColumn); set => SetField(tab.AltroGestFinColumn, value); }
            public long AltriIntOneriFin { get => GetFieldlong(tab.AltriIntOneriFinColumn); set => SetField(tab.AltriIntOneriFinColumn, value); }
            public long BeniLocFin { get => GetFieldlong(tab.BeniLocFinColumn); set => SetField(tab.BeniLocFinColumn, value); }
            public long AltriBeniStrum { get => GetFieldlong(tab.AltriBeniStrumColumn); set => SetField(tab.AltriBeniStrumColumn, value); }
            public long EsIniOpere { get => GetFieldlong(tab.EsIniOpereColumn); set => SetField(tab.EsIniOpereColumn, value); }
            public long RimFinOpere { get => GetFieldlong(tab.RimFinOpereColumn); set => SetField(tab.RimFinOpereColumn, value); }
            /// <summary>
            /// EsenteIva is a string.
            /// </summary>
            public string EsenteIva { get => GetFieldString(tab.EsenteIvaColumn); set => SetField(tab.EsenteIvaColumn, value); }
            /// <summary>
            /// VolAff is long.
            /// </summary>
            public long VolAff { get => GetFieldlong(tab.VolAffColumn); set => SetField(tab.VolAffColumn, value); }
            public long AltreOp { get => GetFieldlong(tab.AltreOpColumn); set => SetField(tab.AltreOpColumn, value); }
            public long Iva { get => GetFieldlong(tab.IvaColumn); set => SetField(tab.IvaColumn, value); }
            public long AltraIva { get => GetFieldlong(tab.AltraIvaColumn); set => SetField(tab.AltraIvaColumn, value); }
            public long SplitPayment { get => GetFieldlong(tab.SplitPaymentColumn); set => SetField(tab.SplitPaymentColumn, value); }
            public long IvaDiCuiAnniPrec { get => GetFieldlong(tab.IvaDiCuiAnniPrecColumn); set => SetField(tab.IvaDiCuiAnniPrecColumn, value); }
            public long IvaDiCuiAnnoCorr { get => GetFieldlong(tab.IvaDiCuiAnnoCorrColumn); set => SetField(tab.IvaDiCuiAnnoCorrColumn, value); }
            public long IvaIntrattenimento { get => GetFieldlong(tab.IvaIntrattenimentoColumn); set => SetField(tab.IvaIntrattenimentoColumn, value); }
            public long F32_StudiB { get => GetFieldlong(tab.F32_StudiBColumn); set => SetField(tab.F32_StudiBColumn, value); }
            public long F35_StudiC { get => GetFieldlong(tab.F35_StudiCColumn); set => SetField(tab.F35_StudiCColumn, value); }
            /// <summary>
            /// ForzaDati is a string.
            /// </summary>
            public string ForzaDati { get => GetFieldString(tab.ForzaDatiColumn); set => SetField(tab.ForzaDatiColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_302 : DataSetBase
    {
        /// <summary>
        /// The one table of this set.
        /// </summary>
        private _750_302DataTable dt_750_302;

        /// <summary>
        /// Creates and attaches the 750_302 table.
        /// </summary>
        public ds750_302()
        {
            // The set's own name.
            DataSetName = "ds750_302";
            // The table arrives with 15 columns.
            dt_750_302 = new _750_302DataTable();
            // Links the table to this set.
            Tables.Add(dt_750_302);
        }

        /// <summary>
        /// Returns the stored table.
        /// </summary>
        public _750_302DataTable _750_302 => dt_750_302;

        /// <summary>
        /// The typed table of 302, with 15 columns: the child-row keys, TotaleErog and eight
        /// ErogLibLett... amounts, all Int64, and ForzaQuadro. The 315 table has the same names in
        /// the same order but Decimal amounts.
        /// </summary>
        public class _750_302DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Child-row keys, as in 244 and 280.
            /// </summary>
            private DataColumn dcChiavePadreDic;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// TotaleErog is Int64 here, so it holds whole amounts only; in 315 it is Decimal.
            /// </summary>
            private DataColumn dcTotaleErog;
            /// <summary>
            /// The eight ErogLibLett columns are Int64.
            /// </summary>
            private DataColumn dcErogLibLettA;
            private DataColumn dcErogLibLettB;
            private DataColumn dcErogLibLettD;
            private DataColumn dcErogLibLettG;
            private DataColumn dcErogLibLettH;
            private DataColumn dcErogLibLettO;
            private DataColumn dcErogLibLettO_ter;
            /// <summary>
            /// ErogLibLettDed is Int64.
            /// </summary>
            private DataColumn dcErogLibLettDed;
            /// <summary>
            /// ForzaQuadro is a string.
            /// </summary>
            private DataColumn dcForzaQuadro;

            /// <summary>
            /// Table name "750_302", then the columns.
            /// </summary>
            public _750_302DataTable() : base("750_302")
            {
                // The keys are added first.
                dcChiavePadreDic = Columns.Add("ChiavePadreDic", typeof(String));
                dcChiavePadreCustom = Columns.Add("ChiavePadreCustom", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // The amounts are added as Int64.
                dcTotaleErog = Columns.Add("TotaleErog", typeof(Int64));
                dcErogLibLettA = Columns.Add("ErogLibLettA", typeof(Int64));
                dcErogLibLettB = Columns.Add("ErogLibLettB", typeof(Int64));
                dcErogLibLettD = Columns.Add("ErogLibLettD", typeof(Int64));
                dcErogLibLettG = Columns.Add("ErogLibLettG", typeof(Int64));
                dcErogLibLettH = Columns.Add("ErogLibLettH", typeof(Int64));
                dcErogLibLettO = Columns.Add("ErogLibLettO", typeof(Int64));
                dcErogLibLettO_ter = Columns.Add("ErogLibLettO_ter", typeof(Int64));
                dcErogLibLettDed = Columns.Add("ErogLibLettDed", typeof(Int64));
                // ForzaQuadro is added last.
                dcForzaQuadro = Columns.Add("ForzaQuadro", typeof(String));
                // NomeDatabase.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes Deleted rows.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// Typed row by index.
            /// </summary>
            public _750_302Row this[int index] => (_750_302Row)Rows[index];
            public DataColumn ChiavePadreDicColumn => dcChiavePadreDic;
            public DataColumn ChiavePadreCustomColumn => dcChiavePadreCustom;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// TotaleErogColumn is Int64.
            /// </summary>
            public DataColumn TotaleErogColumn => dcTotaleErog;
            public DataColumn ErogLibLettAColumn => dcErogLibLettA;
            public DataColumn ErogLibLettBColumn => dcErogLibLettB;
            public DataColumn ErogLibLettDColumn => dcErogLibLettD;
            public DataColumn ErogLibLettGColumn => dcErogLibLettG;
            public DataColumn ErogLibLettHColumn => dcErogLibLettH;
            public DataColumn ErogLibLettOColumn => dcErogLibLettO;
            public DataColumn ErogLibLettO_terColumn => dcErogLibLettO_ter;
            public DataColumn ErogLibLettDedColumn => dcErogLibLettDed;
            /// <summary>
            /// ForzaQuadroColumn.
            /// </summary>
            public DataColumn ForzaQuadroColumn => dcForzaQuadro;
            /// <summary>
            /// A new detached row.
            /// </summary>
            public _750_302Row New_750_302Row() => (_750_302Row)NewRow();
            /// <summary>
            /// Attaches it once.
            /// </summary>
            public void Add_750_302Row(_750_302Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates Rows.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// A typed table for DataTable.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_302DataTable();
            /// <summary>
            /// Every row is a _750_302Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_302Row(builder);
            /// <summary>
            /// The row type.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_302Row);
        }

        /// <summary>
        /// The typed row of 302.
        /// </summary>
        public class _750_302Row : DataRowBase
        {
            /// <summary>
            /// The owning table.
            /// </summary>
            private readonly _750_302DataTable tab;

            /// <summary>
            /// Built through NewRowFromBuilder.
            /// </summary>
            internal _750_302Row(DataRowBuilder rb) : base(rb) { tab = (_750_302DataTable)Table; }
            /// <summary>
            /// String keys.
            /// </summary>
            public string ChiavePadreDic { get => GetFieldString(tab.ChiavePadreDicColumn); set => SetField(tab.ChiavePadreDicColumn, value); }
            public string ChiavePadreCustom { get => GetFieldString(tab.ChiavePadreCustomColumn); set => SetField(tab.ChiavePadreCustomColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            /// <summary>
            /// Sys_NumDic is an int.
            /// </summary>
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// TotaleErog is a long.
            /// </summary>
            public long TotaleErog { get => GetFieldlong(tab.TotaleErogColumn); set => SetField(tab.TotaleErogColumn, value); }
            public long ErogLibLettA { get => GetFieldlong(tab.ErogLibLettAColumn); set => SetField(tab.ErogLibLettAColumn, value); }
            public long ErogLibLettB { get => GetFieldlong(tab.ErogLibLettBColumn); set => SetField(tab.ErogLibLettBColumn, value); }
            public long ErogLibLettD { get => GetFieldlong(tab.ErogLibLettDColumn); set => SetField(tab.ErogLibLettDColumn, value); }
            public long ErogLibLettG { get => GetFieldlong(tab.ErogLibLettGColumn); set => SetField(tab.ErogLibLettGColumn, value); }
            public long ErogLibLettH { get => GetFieldlong(tab.ErogLibLettHColumn); set => SetField(tab.ErogLibLettHColumn, value); }
            public long ErogLibLettO { get => GetFieldlong(tab.ErogLibLettOColumn); set => SetField(tab.ErogLibLettOColumn, value); }
            public long ErogLibLettO_ter { get => GetFieldlong(tab.ErogLibLettO_terColumn); set => SetField(tab.ErogLibLettO_terColumn, value); }
            /// <summary>
            /// ErogLibLettDed is a long.
            /// </summary>
            public long ErogLibLettDed { get => GetFieldlong(tab.ErogLibLettDedColumn); set => SetField(tab.ErogLibLettDedColumn, value); }
            /// <summary>
            /// ForzaQuadro is a string.
            /// </summary>
            public string ForzaQuadro { get => GetFieldString(tab.ForzaQuadroColumn); set => SetField(tab.ForzaQuadroColumn, value); }
        }
    }

    [Serializable]
    public partial class ds750_315 : DataSetBase
    {
        /// <summary>
        /// The one table of this set.
        /// </summary>
        private _750_315DataTable dt_750_315;

        /// <summary>
        /// Creates and attaches the 750_315 table.
        /// </summary>
        public ds750_315()
        {
            // The set's own name.
            DataSetName = "ds750_315";
            // The table arrives with 15 columns.
            dt_750_315 = new _750_315DataTable();
            // Links the table to this set.
            Tables.Add(dt_750_315);
        }

        /// <summary>
        /// Returns the stored table.
        /// </summary>
        public _750_315DataTable _750_315 => dt_750_315;

        /// <summary>
        /// The typed table of 315, with the same names in the same order as 302 but Decimal
        /// amounts. A long from a 302 row converts to decimal implicitly in C#; the reverse needs
        /// an explicit cast that drops the fraction, so 12.75 becomes 12.
        /// </summary>
        public class _750_315DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Child-row keys, as in 302.
            /// </summary>
            private DataColumn dcChiavePadreDic;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiaveCustom;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            /// <summary>
            /// TotaleErog is Decimal here.
            /// </summary>
            private DataColumn dcTotaleErog;
            private DataColumn dcErogLibLettA;
            private DataColumn dcErogLibLettB;
            private DataColumn dcErogLibLettD;
            private DataColumn dcErogLibLettG;
            private DataColumn dcErogLibLettH;
            private DataColumn dcErogLibLettO;
            private DataColumn dcErogLibLettO_ter;
            private DataColumn dcErogLibLettDed;
            /// <summary>
            /// ForzaQuadro is a string.
            /// </summary>
            private DataColumn dcForzaQuadro;

            /// <summary>
            /// Table name "750_315", then the columns.
            /// </summary>
            public _750_315DataTable() : base("750_315")
            {
                // The keys are added first.
                dcChiavePadreDic = Columns.Add("ChiavePadreDic", typeof(String));
                dcChiavePadreCustom = Columns.Add("ChiavePadreCustom", typeof(String));
                dcChiaveCustom = Columns.Add("ChiaveCustom", typeof(String));
                dcSys_NumArc = Columns.Add("Sys_NumArc", typeof(String));
                dcSys_NumDic = Columns.Add("Sys_NumDic", typeof(Int32));
                // The amounts are added as Decimal.
                dcTotaleErog = Columns.Add("TotaleErog", typeof(Decimal));
                dcErogLibLettA = Columns.Add("ErogLibLettA", typeof(Decimal));
                dcErogLibLettB = Columns.Add("ErogLibLettB", typeof(Decimal));
                dcErogLibLettD = Columns.Add("ErogLibLettD", typeof(Decimal));
                dcErogLibLettG = Columns.Add("ErogLibLettG", typeof(Decimal));
                dcErogLibLettH = Columns.Add("ErogLibLettH", typeof(Decimal));
                dcErogLibLettO = Columns.Add("ErogLibLettO", typeof(Decimal));
                dcErogLibLettO_ter = Columns.Add("ErogLibLettO_ter", typeof(Decimal));
                dcErogLibLettDed = Columns.Add("ErogLibLettDed", typeof(Decimal));
                // ForzaQuadro is added last.
                dcForzaQuadro = Columns.Add("ForzaQuadro", typeof(String));
                // NomeDatabase.
                NomeDatabase = "BNSTUDIO-2024";
            }

            /// <summary>
            /// Count includes Deleted rows.
            /// </summary>
            public int Count => Rows.Count;
            /// <summary>
            /// Typed row by index.
            /// </summary>
            public _750_315Row this[int index] => (_750_315Row)Rows[index];
            public DataColumn ChiavePadreDicColumn => dcChiavePadreDic;
            public DataColumn ChiavePadreCustomColumn => dcChiavePadreCustom;
            public DataColumn ChiaveCustomColumn => dcChiaveCustom;
            public DataColumn Sys_NumArcColumn => dcSys_NumArc;
            public DataColumn Sys_NumDicColumn => dcSys_NumDic;
            /// <summary>
            /// TotaleErogColumn is Decimal.
            /// </summary>
            public DataColumn TotaleErogColumn => dcTotaleErog;
            public DataColumn ErogLibLettAColumn => dcErogLibLettA;
            public DataColumn ErogLibLettBColumn => dcErogLibLettB;
            public DataColumn ErogLibLettDColumn => dcErogLibLettD;
            public DataColumn ErogLibLettGColumn => dcErogLibLettG;
            public DataColumn ErogLibLettHColumn => dcErogLibLettH;
            public DataColumn ErogLibLettOColumn => dcErogLibLettO;
            public DataColumn ErogLibLettO_terColumn => dcErogLibLettO_ter;
            public DataColumn ErogLibLettDedColumn => dcErogLibLettDed;
            /// <summary>
            /// ForzaQuadroColumn.
            /// </summary>
            public DataColumn ForzaQuadroColumn => dcForzaQuadro;
            /// <summary>
            /// A new detached row.
            /// </summary>
            public _750_315Row New_750_315Row() => (_750_315Row)NewRow();
            /// <summary>
            /// Attaches it once.
            /// </summary>
            public void Add_750_315Row(_750_315Row row) => Rows.Add(row);
            /// <summary>
            /// Enumerates Rows.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator() => Rows.GetEnumerator();
            /// <summary>
            /// A typed table for DataTable.
            /// </summary>
            protected override DataTable CreateInstance() => new _750_315DataTable();
            /// <summary>
            /// Every row is a _750_315Row.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) => new _750_315Row(builder);
            /// <summary>
            /// The row type.
            /// </summary>
            protected override Type GetRowType() => typeof(_750_315Row);
        }

        /// <summary>
        /// The typed row of 315. Its amounts are decimal, read with GetFieldDec.
        /// </summary>
        public class _750_315Row : DataRowBase
        {
            /// <summary>
            /// The owning table.
            /// </summary>
            private readonly _750_315DataTable tab;

            /// <summary>
            /// Built through NewRowFromBuilder.
            /// </summary>
            internal _750_315Row(DataRowBuilder rb) : base(rb) { tab = (_750_315DataTable)Table; }
            /// <summary>
            /// String keys.
            /// </summary>
            public string ChiavePadreDic { get => GetFieldString(tab.ChiavePadreDicColumn); set => SetField(tab.ChiavePadreDicColumn, value); }
            public string ChiavePadreCustom { get => GetFieldString(tab.ChiavePadreCustomColumn); set => SetField(tab.ChiavePadreCustomColumn, value); }
            public string ChiaveCustom { get => GetFieldString(tab.ChiaveCustomColumn); set => SetField(tab.ChiaveCustomColumn, value); }
            public string Sys_NumArc { get => GetFieldString(tab.Sys_NumArcColumn); set => SetField(tab.Sys_NumArcColumn, value); }
            public int Sys_NumDic { get => GetFieldInt(tab.Sys_NumDicColumn); set => SetField(tab.Sys_NumDicColumn, value); }
            /// <summary>
            /// TotaleErog is a decimal and keeps its fraction.
            /// </summary>
            public decimal TotaleErog { get => GetFieldDec(tab.TotaleErogColumn); set => SetField(tab.TotaleErogColumn, value); }
            public decimal ErogLibLettA { get => GetFieldDec(tab.ErogLibLettAColumn); set => SetField(tab.ErogLibLettAColumn, value); }
            public decimal ErogLibLettB { get => GetFieldDec(tab.ErogLibLettBColumn); set => SetField(tab.ErogLibLettBColumn, value); }
            public decimal ErogLibLettD { get => GetFieldDec(tab.ErogLibLettDColumn); set => SetField(tab.ErogLibLettDColumn, value); }
            public decimal ErogLibLettG { get => GetFieldDec(tab.ErogLibLettGColumn); set => SetField(tab.ErogLibLettGColumn, value); }
            public decimal ErogLibLettH { get => GetFieldDec(tab.ErogLibLettHColumn); set => SetField(tab.ErogLibLettHColumn, value); }
            public decimal ErogLibLettO { get => GetFieldDec(tab.ErogLibLettOColumn); set => SetField(tab.ErogLibLettOColumn, value); }
            public decimal ErogLibLettO_ter { get => GetFieldDec(tab.ErogLibLettO_terColumn); set => SetField(tab.ErogLibLettO_terColumn, value); }
            /// <summary>
            /// ErogLibLettDed is a decimal.
            /// </summary>
            public decimal ErogLibLettDed { get => GetFieldDec(tab.ErogLibLettDedColumn); set => SetField(tab.ErogLibLettDedColumn, value); }
            /// <summary>
            /// ForzaQuadro is a string and the last property in the file.
            /// </summary>
            public string ForzaQuadro { get => GetFieldString(tab.ForzaQuadroColumn); set => SetField(tab.ForzaQuadroColumn, value); }
        }
    }
}
