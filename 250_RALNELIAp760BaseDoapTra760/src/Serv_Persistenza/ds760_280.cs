// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_280 : DataSetBase
    {
        /// <summary>
        /// The only typed table of the set, set by InitClass and reassigned by InitVars after a
        /// clone. It is null only when Tables holds no table named "760_280".
        /// </summary>
        private _760_280DataTable dt760_280;

        /// <summary>
        /// A set made with new is ready at once: InitClass runs after the DataSetBase constructor
        /// and leaves the "760_280" table in place with all 68 of its columns.
        /// </summary>
        public ds760_280() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// Creates the table, whose internal constructor adds its own columns, and puts it into
        /// Tables. The name "760_280" given there is the key InitVars uses to find it again, so
        /// both must stay the same.
        /// </summary>
        private void InitClass()
        {
            // The standard DataSet XML methods use DataSetName as the root element name, so this
            // value shapes any XML written from the set.
            this.DataSetName = "ds760_280";
            this.dt760_280 = new _760_280DataTable();
            // A DataTable can be in one DataSet at a time, hence a new table for each instance
            // rather than one shared between sets.
            base.Tables.Add(this.dt760_280);
        }

        /// <summary>
        /// Reads the table back from Tables by name and, when found, lets it rebind its own column
        /// fields. It is internal and called from Clone, so that a copy's typed members refer to
        /// the copy's contents.
        /// </summary>
        internal void InitVars()
        {
            // The Tables string indexer gives null for an unknown name, and the cast passes null
            // through. A table of that name with another type would make the cast throw
            // InvalidCastException.
            this.dt760_280 = (_760_280DataTable)base.Tables["760_280"];
            // With no such table, the field keeps null and _760_280 returns null instead of
            // throwing.
            if (this.dt760_280 != null) this.dt760_280.InitVars();
        }

        /// <summary>
        /// Produces a schema-only copy, since DataSet.Clone copies structure but not rows, and then
        /// makes its typed field usable.
        /// </summary>
        public override DataSet Clone()
        {
            // The base Clone builds the copy as the runtime type, so casting it to ds760_280
            // succeeds.
            ds760_280 cln = (ds760_280)base.Clone();
            // InitVars runs on the copy, leaving this instance's table untouched and pointing the
            // copy's field at the table inside the copy.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Typed access to the table, used to create, add and read rows without a lookup by name
        /// and a cast.
        /// </summary>
        public _760_280DataTable _760_280
        {
            get { return this.dt760_280; }
        }

        public partial class _760_280DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Each of these 68 fields caches one column object and is exposed by a matching
            /// XxxColumn property. InitClass fills them, InitVars refills them from Columns, and
            /// every row property reaches its cell through one of them.
            /// </summary>
            private DataColumn dcChiaveCustom;
            private DataColumn dcAbRivisteGiornali;
            private DataColumn dcAccTFRFondi;
            private DataColumn dcAccantonamenti;
            private DataColumn dcAltraIva;
            private DataColumn dcAltreOp;
            private DataColumn dcAltreQuoteAmm;
            private DataColumn dcAltreSpCoCoCo;
            private DataColumn dcAltreSpLavDip;
            private DataColumn dcAltreSpProfEst;
            private DataColumn dcAltriBeniStrum;
            private DataColumn dcAltriCompNeg;
            private DataColumn dcAltriCompPosImp;
            private DataColumn dcAltriCostiGodBeni;
            private DataColumn dcAltriCostiServ;
            private DataColumn dcAltriIntOneriFin;
            private DataColumn dcAltriProvRic;
            private DataColumn dcAltroGestFin;
            private DataColumn dcAmmBeniStrum;
            private DataColumn dcAssSoloLavoro;
            private DataColumn dcBeniDistrAggio;
            private DataColumn dcBeniLocFin;
            private DataColumn dcCanoniB_Strum;
            private DataColumn dcChiavePadreCustom;
            private DataColumn dcChiavePadreDic;
            private DataColumn dcCompPosZ901;
            private DataColumn dcCompPosZ902;
            private DataColumn dcCompPosZ903;
            private DataColumn dcCompPosZ904;
            private DataColumn dcContrAmmSoci;
            private DataColumn dcCostiAggFisso;
            private DataColumn dcCostiEsCorr;
            private DataColumn dcCostiMatPrime;
            private DataColumn dcCostiProdServ;
            private DataColumn dcErogLibDaContab;
            private DataColumn dcEsIniAggFisso;
            private DataColumn dcEsIniMerci_Tot;
            private DataColumn dcEsIniOpere;
            private DataColumn dcEsenteIva;
            private DataColumn dcF32_StudiB;
            private DataColumn dcF35_StudiC;
            /// <summary>
            /// FlagCassa is a text column like EsenteIva and ForzaDati. ds760_244 has FlagComp but
            /// no FlagCassa, so code handling both tables cannot read this cell under one name.
            /// </summary>
            private DataColumn dcFlagCassa;
            private DataColumn dcForzaDati;
            private DataColumn dcGodBMobNoFin;
            private DataColumn dcImpIndirEsCorr;
            private DataColumn dcIncrLavInt;
            private DataColumn dcInd_RicAltro;
            private DataColumn dcInd_RicRemTit;
            private DataColumn dcIntCanoniImm_Tot;
            private DataColumn dcIntCanoniMat_Tot;
            private DataColumn dcIva;
            private DataColumn dcIvaDiCuiAnniPrec;
            private DataColumn dcIvaDiCuiAnnoCorr;
            private DataColumn dcIvaIntrattenimento;
            private DataColumn dcLeasingBeniMob;
            private DataColumn dcMinusvalenzeF23;
            private DataColumn dcRicAggioFisso;
            private DataColumn dcRicavi;
            private DataColumn dcRicaviLettF;
            private DataColumn dcRimFinAggFisso;
            private DataColumn dcRimFinMerci_Tot;
            private DataColumn dcRimFinOpere;
            private DataColumn dcSpBeni516Euro;
            private DataColumn dcSplitPayment;
            private DataColumn dcSys_NumArc;
            /// <summary>
            /// Sys_NumDic is the single Int32 column here, as in ds760_244; 7 columns are strings
            /// and the other 60 are Int64.
            /// </summary>
            private DataColumn dcSys_NumDic;
            private DataColumn dcTrasferimenti;
            private DataColumn dcVolAff;

            /// <summary>
            /// The internal constructor keeps creation inside this assembly, where
            /// ds760_280.InitClass makes it. base("760_280") sets the TableName that
            /// ds760_280.InitVars looks up.
            /// </summary>
            internal _760_280DataTable() : base("760_280")
            {
                this.InitClass();
                // NomeDatabase and OrdineAggiornamento belong to DataTableBase and get the same
                // values as in ds760_244. This table only assigns them, once all columns exist.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds all 68 columns in a fixed order that is also their ordinal order, from
            /// ChiaveCustom at 0 to VolAff at 67. No column has an expression, and each keeps the
            /// default AllowDBNull and DBNull default, so a new row starts with DBNull in every
            /// cell. MappingType.Element writes each value as its own XML element.
            /// </summary>
            private void InitClass()
            {
                // Each name string here is repeated as the key in InitVars and reaches the row
                // helpers through ColumnName, so a rename has to be made in every one of those
                // places.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                // AbRivisteGiornali opens the run of Int64 columns. The column converts any
                // assigned value to Int64, and a value it cannot convert makes the assignment
                // throw ArgumentException.
                this.dcAbRivisteGiornali = new DataColumn("AbRivisteGiornali", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAbRivisteGiornali);
                this.dcAccTFRFondi = new DataColumn("AccTFRFondi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAccTFRFondi);
                this.dcAccantonamenti = new DataColumn("Accantonamenti", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAccantonamenti);
                this.dcAltraIva = new DataColumn("AltraIva", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltraIva);
                this.dcAltreOp = new DataColumn("AltreOp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreOp);
                this.dcAltreQuoteAmm = new DataColumn("AltreQuoteAmm", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreQuoteAmm);
                this.dcAltreSpCoCoCo = new DataColumn("AltreSpCoCoCo", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpCoCoCo);
                this.dcAltreSpLavDip = new DataColumn("AltreSpLavDip", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpLavDip);
                this.dcAltreSpProfEst = new DataColumn("AltreSpProfEst", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpProfEst);
                this.dcAltriBeniStrum = new DataColumn("AltriBeniStrum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriBeniStrum);
                this.dcAltriCompNeg = new DataColumn("AltriCompNeg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriCompNeg);
                this.dcAltriCompPosImp = new DataColumn("AltriCompPosImp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriCompPosImp);
                this.dcAltriCostiGodBeni = new DataColumn("AltriCostiGodBeni", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriCostiGodBeni);
                this.dcAltriCostiServ = new DataColumn("AltriCostiServ", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriCostiServ);
                this.dcAltriIntOneriFin = new DataColumn("AltriIntOneriFin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriIntOneriFin);
                this.dcAltriProvRic = new DataColumn("AltriProvRic", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriProvRic);
                this.dcAltroGestFin = new DataColumn("AltroGestFin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltroGestFin);
                this.dcAmmBeniStrum = new DataColumn("AmmBeniStrum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmBeniStrum);
                this.dcAssSoloLavoro = new DataColumn("AssSoloLavoro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAssSoloLavoro);
                this.dcBeniDistrAggio = new DataColumn("BeniDistrAggio", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcBeniDistrAggio);
                this.dcBeniLocFin = new DataColumn("BeniLocFin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcBeniLocFin);
                this.dcCanoniB_Strum = new DataColumn("CanoniB_Strum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCanoniB_Strum);
                // ChiavePadreCustom and ChiavePadreDic, ordinals 23 and 24, are strings placed
                // between Int64 columns, so ordinal position does not group columns by type.
                this.dcChiavePadreCustom = new DataColumn("ChiavePadreCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreCustom);
                this.dcChiavePadreDic = new DataColumn("ChiavePadreDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadreDic);
                this.dcCompPosZ901 = new DataColumn("CompPosZ901", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompPosZ901);
                this.dcCompPosZ902 = new DataColumn("CompPosZ902", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompPosZ902);
                this.dcCompPosZ903 = new DataColumn("CompPosZ903", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompPosZ903);
                this.dcCompPosZ904 = new DataColumn("CompPosZ904", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompPosZ904);
                this.dcContrAmmSoci = new DataColumn("ContrAmmSoci", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcContrAmmSoci);
                this.dcCostiAggFisso = new DataColumn("CostiAggFisso", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiAggFisso);
                this.dcCostiEsCorr = new DataColumn("CostiEsCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiEsCorr);
                this.dcCostiMatPrime = new DataColumn("CostiMatPrime", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiMatPrime);
                this.dcCostiProdServ = new DataColumn("CostiProdServ", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiProdServ);
                this.dcErogLibDaContab = new DataColumn("ErogLibDaContab", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcErogLibDaContab);
                this.dcEsIniAggFisso = new DataColumn("EsIniAggFisso", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsIniAggFisso);
                this.dcEsIniMerci_Tot = new DataColumn("EsIniMerci_Tot", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsIniMerci_Tot);
                this.dcEsIniOpere = new DataColumn("EsIniOpere", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsIniOpere);
                this.dcEsenteIva = new DataColumn("EsenteIva", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEsenteIva);
                this.dcF32_StudiB = new DataColumn("F32_StudiB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF32_StudiB);
                this.dcF35_StudiC = new DataColumn("F35_StudiC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF35_StudiC);
                // FlagCassa, ordinal 41, is created as String, so its row property reads through
                // GetFieldString.
                this.dcFlagCassa = new DataColumn("FlagCassa", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcFlagCassa);
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcGodBMobNoFin = new DataColumn("GodBMobNoFin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcGodBMobNoFin);
                this.dcImpIndirEsCorr = new DataColumn("ImpIndirEsCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImpIndirEsCorr);
                this.dcIncrLavInt = new DataColumn("IncrLavInt", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIncrLavInt);
                this.dcInd_RicAltro = new DataColumn("Ind_RicAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcInd_RicAltro);
                this.dcInd_RicRemTit = new DataColumn("Ind_RicRemTit", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcInd_RicRemTit);
                this.dcIntCanoniImm_Tot = new DataColumn("IntCanoniImm_Tot", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIntCanoniImm_Tot);
                this.dcIntCanoniMat_Tot = new DataColumn("IntCanoniMat_Tot", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIntCanoniMat_Tot);
                this.dcIva = new DataColumn("Iva", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIva);
                this.dcIvaDiCuiAnniPrec = new DataColumn("IvaDiCuiAnniPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIvaDiCuiAnniPrec);
                this.dcIvaDiCuiAnnoCorr = new DataColumn("IvaDiCuiAnnoCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIvaDiCuiAnnoCorr);
                this.dcIvaIntrattenimento = new DataColumn("IvaIntrattenimento", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIvaIntrattenimento);
                this.dcLeasingBeniMob = new DataColumn("LeasingBeniMob", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcLeasingBeniMob);
                this.dcMinusvalenzeF23 = new DataColumn("MinusvalenzeF23", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcMinusvalenzeF23);
                this.dcRicAggioFisso = new DataColumn("RicAggioFisso", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicAggioFisso);
                this.dcRicavi = new DataColumn("Ricavi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicavi);
                this.dcRicaviLettF = new DataColumn("RicaviLettF", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicaviLettF);
                this.dcRimFinAggFisso = new DataColumn("RimFinAggFisso", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimFinAggFisso);
                this.dcRimFinMerci_Tot = new DataColumn("RimFinMerci_Tot", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimFinMerci_Tot);
                this.dcRimFinOpere = new DataColumn("RimFinOpere", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimFinOpere);
                this.dcSpBeni516Euro = new DataColumn("SpBeni516Euro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpBeni516Euro);
                this.dcSplitPayment = new DataColumn("SplitPayment", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSplitPayment);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Sys_NumDic, ordinal 65, is Int32 and is read by the row through GetFieldInt, so
                // its column type and its int property must change together.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcTrasferimenti = new DataColumn("Trasferimenti", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTrasferimenti);
                // VolAff is added last, at ordinal 67, so Columns.Count is 68 once InitClass
                // returns.
                this.dcVolAff = new DataColumn("VolAff", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVolAff);
            }

            /// <summary>
            /// Points every field at the column of that name in this table's own Columns; Clone and
            /// ds760_280.InitVars call it. The string indexer of Columns returns null for an
            /// unknown name, which would leave that field and its XxxColumn property null.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcAbRivisteGiornali = base.Columns["AbRivisteGiornali"];
                this.dcAccTFRFondi = base.Columns["AccTFRFondi"];
                this.dcAccantonamenti = base.Columns["Accantonamenti"];
                this.dcAltraIva = base.Columns["AltraIva"];
                this.dcAltreOp = base.Columns["AltreOp"];
                this.dcAltreQuoteAmm = base.Columns["AltreQuoteAmm"];
                this.dcAltreSpCoCoCo = base.Columns["AltreSpCoCoCo"];
                this.dcAltreSpLavDip = base.Columns["AltreSpLavDip"];
                this.dcAltreSpProfEst = base.Columns["AltreSpProfEst"];
                this.dcAltriBeniStrum = base.Columns["AltriBeniStrum"];
                this.dcAltriCompNeg = base.Columns["AltriCompNeg"];
                this.dcAltriCompPosImp = base.Columns["AltriCompPosImp"];
                this.dcAltriCostiGodBeni = base.Columns["AltriCostiGodBeni"];
                this.dcAltriCostiServ = base.Columns["AltriCostiServ"];
                this.dcAltriIntOneriFin = base.Columns["AltriIntOneriFin"];
                this.dcAltriProvRic = base.Columns["AltriProvRic"];
                this.dcAltroGestFin = base.Columns["AltroGestFin"];
                this.dcAmmBeniStrum = base.Columns["AmmBeniStrum"];
                this.dcAssSoloLavoro = base.Columns["AssSoloLavoro"];
                this.dcBeniDistrAggio = base.Columns["BeniDistrAggio"];
                this.dcBeniLocFin = base.Columns["BeniLocFin"];
                this.dcCanoniB_Strum = base.Columns["CanoniB_Strum"];
                this.dcChiavePadreCustom = base.Columns["ChiavePadreCustom"];
                this.dcChiavePadreDic = base.Columns["ChiavePadreDic"];
                this.dcCompPosZ901 = base.Columns["CompPosZ901"];
                this.dcCompPosZ902 = base.Columns["CompPosZ902"];
                this.dcCompPosZ903 = base.Columns["CompPosZ903"];
                this.dcCompPosZ904 = base.Columns["CompPosZ904"];
                this.dcContrAmmSoci = base.Columns["ContrAmmSoci"];
                this.dcCostiAggFisso = base.Columns["CostiAggFisso"];
                this.dcCostiEsCorr = base.Columns["CostiEsCorr"];
                this.dcCostiMatPrime = base.Columns["CostiMatPrime"];
                this.dcCostiProdServ = base.Columns["CostiProdServ"];
                this.dcErogLibDaContab = base.Columns["ErogLibDaContab"];
                this.dcEsIniAggFisso = base.Columns["EsIniAggFisso"];
                this.dcEsIniMerci_Tot = base.Columns["EsIniMerci_Tot"];
                this.dcEsIniOpere = base.Columns["EsIniOpere"];
                this.dcEsenteIva = base.Columns["EsenteIva"];
                this.dcF32_StudiB = base.Columns["F32_StudiB"];
                this.dcF35_StudiC = base.Columns["F35_StudiC"];
                this.dcFlagCassa = base.Columns["FlagCassa"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcGodBMobNoFin = base.Columns["GodBMobNoFin"];
                this.dcImpIndirEsCorr = base.Columns["ImpIndirEsCorr"];
                this.dcIncrLavInt = base.Columns["IncrLavInt"];
                this.dcInd_RicAltro = base.Columns["Ind_RicAltro"];
                this.dcInd_RicRemTit = base.Columns["Ind_RicRemTit"];
                this.dcIntCanoniImm_Tot = base.Columns["IntCanoniImm_Tot"];
                this.dcIntCanoniMat_Tot = base.Columns["IntCanoniMat_Tot"];
                this.dcIva = base.Columns["Iva"];
                this.dcIvaDiCuiAnniPrec = base.Columns["IvaDiCuiAnniPrec"];
                this.dcIvaDiCuiAnnoCorr = base.Columns["IvaDiCuiAnnoCorr"];
                this.dcIvaIntrattenimento = base.Columns["IvaIntrattenimento"];
                this.dcLeasingBeniMob = base.Columns["LeasingBeniMob"];
                this.dcMinusvalenzeF23 = base.Columns["MinusvalenzeF23"];
                this.dcRicAggioFisso = base.Columns["RicAggioFisso"];
                this.dcRicavi = base.Columns["Ricavi"];
                this.dcRicaviLettF = base.Columns["RicaviLettF"];
                this.dcRimFinAggFisso = base.Columns["RimFinAggFisso"];
                this.dcRimFinMerci_Tot = base.Columns["RimFinMerci_Tot"];
                this.dcRimFinOpere = base.Columns["RimFinOpere"];
                this.dcSpBeni516Euro = base.Columns["SpBeni516Euro"];
                this.dcSplitPayment = base.Columns["SplitPayment"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTrasferimenti = base.Columns["Trasferimenti"];
                // VolAff is the last of the 68 lookups. Each line mirrors an Add in InitClass, so
                // a column added there needs a matching line here as well.
                this.dcVolAff = base.Columns["VolAff"];
            }

            /// <summary>
            /// The XxxColumn properties return the cached column objects. The row accessors use
            /// them, and callers can use them for filters, sorting or other Columns work; each
            /// returns what InitClass or InitVars last stored.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn AbRivisteGiornaliColumn
            {
                get { return this.dcAbRivisteGiornali; }
            }

            public DataColumn AccTFRFondiColumn
            {
                get { return this.dcAccTFRFondi; }
            }

            public DataColumn AccantonamentiColumn
            {
                get { return this.dcAccantonamenti; }
            }

            public DataColumn AltraIvaColumn
            {
                get { return this.dcAltraIva; }
            }

            public DataColumn AltreOpColumn
            {
                get { return this.dcAltreOp; }
            }

            public DataColumn AltreQuoteAmmColumn
            {
                get { return this.dcAltreQuoteAmm; }
            }

            public DataColumn AltreSpCoCoCoColumn
            {
                get { return this.dcAltreSpCoCoCo; }
            }

            public DataColumn AltreSpLavDipColumn
            {
                get { return this.dcAltreSpLavDip; }
            }

            public DataColumn AltreSpProfEstColumn
            {
                get { return this.dcAltreSpProfEst; }
            }

            public DataColumn AltriBeniStrumColumn
            {
                get { return this.dcAltriBeniStrum; }
            }

            public DataColumn AltriCompNegColumn
            {
                get { return this.dcAltriCompNeg; }
            }

            public DataColumn AltriCompPosImpColumn
            {
                get { return this.dcAltriCompPosImp; }
            }

            public DataColumn AltriCostiGodBeniColumn
            {
                get { return this.dcAltriCostiGodBeni; }
            }

            public DataColumn AltriCostiServColumn
            {
                get { return this.dcAltriCostiServ; }
            }

            public DataColumn AltriIntOneriFinColumn
            {
                get { return this.dcAltriIntOneriFin; }
            }

            public DataColumn AltriProvRicColumn
            {
                get { return this.dcAltriProvRic; }
            }

            public DataColumn AltroGestFinColumn
            {
                get { return this.dcAltroGestFin; }
            }

            public DataColumn AmmBeniStrumColumn
            {
                get { return this.dcAmmBeniStrum; }
            }

            public DataColumn AssSoloLavoroColumn
            {
                get { return this.dcAssSoloLavoro; }
            }

            public DataColumn BeniDistrAggioColumn
            {
                get { return this.dcBeniDistrAggio; }
            }

            public DataColumn BeniLocFinColumn
            {
                get { return this.dcBeniLocFin; }
            }

            public DataColumn CanoniB_StrumColumn
            {
                get { return this.dcCanoniB_Strum; }
            }

            public DataColumn ChiavePadreCustomColumn
            {
                get { return this.dcChiavePadreCustom; }
            }

            public DataColumn ChiavePadreDicColumn
            {
                get { return this.dcChiavePadreDic; }
            }

            public DataColumn CompPosZ901Column
            {
                get { return this.dcCompPosZ901; }
            }

            public DataColumn CompPosZ902Column
            {
                get { return this.dcCompPosZ902; }
            }

            public DataColumn CompPosZ903Column
            {
                get { return this.dcCompPosZ903; }
            }

            public DataColumn CompPosZ904Column
            {
                get { return this.dcCompPosZ904; }
            }

            public DataColumn ContrAmmSociColumn
            {
                get { return this.dcContrAmmSoci; }
            }

            public DataColumn CostiAggFissoColumn
            {
                get { return this.dcCostiAggFisso; }
            }

            public DataColumn CostiEsCorrColumn
            {
                get { return this.dcCostiEsCorr; }
            }

            public DataColumn CostiMatPrimeColumn
            {
                get { return this.dcCostiMatPrime; }
            }

            public DataColumn CostiProdServColumn
            {
                get { return this.dcCostiProdServ; }
            }

            public DataColumn ErogLibDaContabColumn
            {
                get { return this.dcErogLibDaContab; }
            }

            public DataColumn EsIniAggFissoColumn
            {
                get { return this.dcEsIniAggFisso; }
            }

            public DataColumn EsIniMerci_TotColumn
            {
                get { return this.dcEsIniMerci_Tot; }
            }

            public DataColumn EsIniOpereColumn
            {
                get { return this.dcEsIniOpere; }
            }

            public DataColumn EsenteIvaColumn
            {
                get { return this.dcEsenteIva; }
            }

            public DataColumn F32_StudiBColumn
            {
                get { return this.dcF32_StudiB; }
            }

            public DataColumn F35_StudiCColumn
            {
                get { return this.dcF35_StudiC; }
            }

            /// <summary>
            /// Returns the String column at ordinal 41, the one flag column this table has that
            /// ds760_244 lacks.
            /// </summary>
            public DataColumn FlagCassaColumn
            {
                get { return this.dcFlagCassa; }
            }

            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

            public DataColumn GodBMobNoFinColumn
            {
                get { return this.dcGodBMobNoFin; }
            }

            public DataColumn ImpIndirEsCorrColumn
            {
                get { return this.dcImpIndirEsCorr; }
            }

            public DataColumn IncrLavIntColumn
            {
                get { return this.dcIncrLavInt; }
            }

            public DataColumn Ind_RicAltroColumn
            {
                get { return this.dcInd_RicAltro; }
            }

            public DataColumn Ind_RicRemTitColumn
            {
                get { return this.dcInd_RicRemTit; }
            }

            public DataColumn IntCanoniImm_TotColumn
            {
                get { return this.dcIntCanoniImm_Tot; }
            }

            public DataColumn IntCanoniMat_TotColumn
            {
                get { return this.dcIntCanoniMat_Tot; }
            }

            public DataColumn IvaColumn
            {
                get { return this.dcIva; }
            }

            public DataColumn IvaDiCuiAnniPrecColumn
            {
                get { return this.dcIvaDiCuiAnniPrec; }
            }

            public DataColumn IvaDiCuiAnnoCorrColumn
            {
                get { return this.dcIvaDiCuiAnnoCorr; }
            }

            public DataColumn IvaIntrattenimentoColumn
            {
                get { return this.dcIvaIntrattenimento; }
            }

            public DataColumn LeasingBeniMobColumn
            {
                get { return this.dcLeasingBeniMob; }
            }

            public DataColumn MinusvalenzeF23Column
            {
                get { return this.dcMinusvalenzeF23; }
            }

            public DataColumn RicAggioFissoColumn
            {
                get { return this.dcRicAggioFisso; }
            }

            public DataColumn RicaviColumn
            {
                get { return this.dcRicavi; }
            }

            public DataColumn RicaviLettFColumn
            {
                get { return this.dcRicaviLettF; }
            }

            public DataColumn RimFinAggFissoColumn
            {
                get { return this.dcRimFinAggFisso; }
            }

            public DataColumn RimFinMerci_TotColumn
            {
                get { return this.dcRimFinMerci_Tot; }
            }

            public DataColumn RimFinOpereColumn
            {
                get { return this.dcRimFinOpere; }
            }

            public DataColumn SpBeni516EuroColumn
            {
                get { return this.dcSpBeni516Euro; }
            }

            public DataColumn SplitPaymentColumn
            {
                get { return this.dcSplitPayment; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Returns the only Int32 column, at ordinal 65.
            /// </summary>
            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn TrasferimentiColumn
            {
                get { return this.dcTrasferimenti; }
            }

            public DataColumn VolAffColumn
            {
                get { return this.dcVolAff; }
            }

            /// <summary>
            /// Rows.Count counts every row in the collection, including rows marked Deleted until
            /// AcceptChanges removes them, so it can be higher than the rows still in use.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// The index follows Rows order, and a value outside 0 to Count - 1 makes Rows throw
            /// IndexOutOfRangeException. The cast holds for rows the table builds through
            /// NewRowFromBuilder.
            /// </summary>
            public _760_280Row this[int index]
            {
                get { return (_760_280Row)this.Rows[index]; }
            }

            /// <summary>
            /// Copies columns without rows. The cast depends on the base Clone making an instance
            /// of this type, and InitVars then rebinds the clone's fields to the clone's own
            /// columns by name.
            /// </summary>
            public override DataTable Clone()
            {
                _760_280DataTable cln = (_760_280DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row has this table's 68 columns, all DBNull, but is detached. It is not in
            /// Rows or Count until passed to Add_760_280Row.
            /// </summary>
            public _760_280Row New_760_280Row()
            {
                return (_760_280Row)this.NewRow();
            }

            /// <summary>
            /// Appends at the end of Rows. A row that already belongs to a table makes Rows.Add
            /// throw ArgumentException, so each row is added once.
            /// </summary>
            public void Add_760_280Row(_760_280Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Makes the table usable in foreach; items are typed as object and are cast by callers
            /// to _760_280Row.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// The framework calls this hook when the table builds a row through NewRow. That is
            /// why such rows are _760_280Row and why the casts in the indexer and New_760_280Row
            /// hold.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_280Row(builder);
            }

            /// <summary>
            /// Tells the framework the row class, which it uses where it creates arrays of this
            /// table's rows.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_280Row);
            }
        }

        public partial class _760_280Row : DataRowBase
        {
            /// <summary>
            /// The parent table is cast and kept once, so each property reaches its column field
            /// without casting Table again.
            /// </summary>
            private _760_280DataTable dt760_280;

            /// <summary>
            /// NewRowFromBuilder passes its builder here, so for rows the table creates, Table is a
            /// _760_280DataTable and the cast holds.
            /// </summary>
            internal _760_280Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_280 = (_760_280DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                // Reads the raw cell, DBNull included, and returns what GetFieldString makes of
                // it, passing the column name along. Reading any property of a row in the Deleted
                // state throws DeletedRowInaccessibleException from the indexer before the helper
                // runs.
                get { return this.GetFieldString(this[this.dt760_280.ChiaveCustomColumn], this.dt760_280.ChiaveCustomColumn.ColumnName); }
                // Read, hand over, write back: the current cell is read, passed by reference to
                // SetField with the new value, and whatever SetField leaves in objValue is stored.
                // The store uses the DataRow indexer, so column type conversion and row change
                // tracking apply to it.
                set
                {
                    object objValue = this[this.dt760_280.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_280.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_280.ChiaveCustomColumn] = objValue;
                }
            }

            public long AbRivisteGiornali
            {
                // AbRivisteGiornali, ordinal 1, is the first Int64 cell. Every long property of
                // this row reads through GetFieldlong with false as third argument, the same for
                // all 60 of them.
                get { return this.GetFieldlong(this[this.dt760_280.AbRivisteGiornaliColumn], this.dt760_280.AbRivisteGiornaliColumn.ColumnName, false); }
                // SetField gets the same column name the getter passes, so both directions name
                // the cell by the string given in InitClass.
                set
                {
                    object objValue = this[this.dt760_280.AbRivisteGiornaliColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AbRivisteGiornaliColumn.ColumnName);
                    this[this.dt760_280.AbRivisteGiornaliColumn] = objValue;
                }
            }

            public long AccTFRFondi
            {
                get { return this.GetFieldlong(this[this.dt760_280.AccTFRFondiColumn], this.dt760_280.AccTFRFondiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AccTFRFondiColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AccTFRFondiColumn.ColumnName);
                    this[this.dt760_280.AccTFRFondiColumn] = objValue;
                }
            }

            public long Accantonamenti
            {
                // Accantonamenti is ordinal 3. With AbRivisteGiornali and AccTFRFondi before it,
                // it belongs to this table only; ds760_244 has no column or property of these
                // names.
                get { return this.GetFieldlong(this[this.dt760_280.AccantonamentiColumn], this.dt760_280.AccantonamentiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AccantonamentiColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AccantonamentiColumn.ColumnName);
                    this[this.dt760_280.AccantonamentiColumn] = objValue;
                }
            }

            public long AltraIva
            {
                // AltraIva has the same name and Int64 type as in ds760_244, but it is ordinal 4
                // here and ordinal 1 there. Values can move between the two tables by name without
                // a type change, not by position.
                get { return this.GetFieldlong(this[this.dt760_280.AltraIvaColumn], this.dt760_280.AltraIvaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltraIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltraIvaColumn.ColumnName);
                    this[this.dt760_280.AltraIvaColumn] = objValue;
                }
            }

            public long AltreOp
            {
                // AltreOp is ordinal 5 here against 2 in ds760_244, another shared column whose
                // position differs between the two tables.
                get { return this.GetFieldlong(this[this.dt760_280.AltreOpColumn], this.dt760_280.AltreOpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltreOpColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltreOpColumn.ColumnName);
                    this[this.dt760_280.AltreOpColumn] = objValue;
                }
            }

            public long AltreQuoteAmm
            {
                // AltreQuoteAmm through AltreSpProfEst, ordinals 6 to 9, are Int64 cells found
                // only in this table.
                get { return this.GetFieldlong(this[this.dt760_280.AltreQuoteAmmColumn], this.dt760_280.AltreQuoteAmmColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltreQuoteAmmColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltreQuoteAmmColumn.ColumnName);
                    this[this.dt760_280.AltreQuoteAmmColumn] = objValue;
                }
            }

            public long AltreSpCoCoCo
            {
                get { return this.GetFieldlong(this[this.dt760_280.AltreSpCoCoCoColumn], this.dt760_280.AltreSpCoCoCoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltreSpCoCoCoColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltreSpCoCoCoColumn.ColumnName);
                    this[this.dt760_280.AltreSpCoCoCoColumn] = objValue;
                }
            }

            public long AltreSpLavDip
            {
                get { return this.GetFieldlong(this[this.dt760_280.AltreSpLavDipColumn], this.dt760_280.AltreSpLavDipColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltreSpLavDipColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltreSpLavDipColumn.ColumnName);
                    this[this.dt760_280.AltreSpLavDipColumn] = objValue;
                }
            }

            public long AltreSpProfEst
            {
                get { return this.GetFieldlong(this[this.dt760_280.AltreSpProfEstColumn], this.dt760_280.AltreSpProfEstColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltreSpProfEstColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltreSpProfEstColumn.ColumnName);
                    this[this.dt760_280.AltreSpProfEstColumn] = objValue;
                }
            }

            public long AltriBeniStrum
            {
                // AltriBeniStrum sits at ordinal 10 here and 3 in ds760_244. The property name and
                // Int64 type are the same in both.
                get { return this.GetFieldlong(this[this.dt760_280.AltriBeniStrumColumn], this.dt760_280.AltriBeniStrumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltriBeniStrumColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltriBeniStrumColumn.ColumnName);
                    this[this.dt760_280.AltriBeniStrumColumn] = objValue;
                }
            }

            public long AltriCompNeg
            {
                // AltriCompNeg (ordinal 11) and AltriCompPosImp (12) are separate stored cells.
                // Each property reads and writes only its own column, and this class derives
                // neither from the other.
                get { return this.GetFieldlong(this[this.dt760_280.AltriCompNegColumn], this.dt760_280.AltriCompNegColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltriCompNegColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltriCompNegColumn.ColumnName);
                    this[this.dt760_280.AltriCompNegColumn] = objValue;
                }
            }

            public long AltriCompPosImp
            {
                get { return this.GetFieldlong(this[this.dt760_280.AltriCompPosImpColumn], this.dt760_280.AltriCompPosImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltriCompPosImpColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltriCompPosImpColumn.ColumnName);
                    this[this.dt760_280.AltriCompPosImpColumn] = objValue;
                }
            }

            public long AltriCostiGodBeni
            {
                get { return this.GetFieldlong(this[this.dt760_280.AltriCostiGodBeniColumn], this.dt760_280.AltriCostiGodBeniColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltriCostiGodBeniColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltriCostiGodBeniColumn.ColumnName);
                    this[this.dt760_280.AltriCostiGodBeniColumn] = objValue;
                }
            }

            public long AltriCostiServ
            {
                get { return this.GetFieldlong(this[this.dt760_280.AltriCostiServColumn], this.dt760_280.AltriCostiServColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltriCostiServColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltriCostiServColumn.ColumnName);
                    this[this.dt760_280.AltriCostiServColumn] = objValue;
                }
            }

            public long AltriIntOneriFin
            {
                // AltriIntOneriFin, ordinal 15, is read through the same GetFieldlong call as
                // every other Int64 cell; no column here carries an expression, so nothing is
                // computed on read.
                get { return this.GetFieldlong(this[this.dt760_280.AltriIntOneriFinColumn], this.dt760_280.AltriIntOneriFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltriIntOneriFinColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltriIntOneriFinColumn.ColumnName);
                    this[this.dt760_280.AltriIntOneriFinColumn] = objValue;
                }
            }

            public long AltriProvRic
            {
                get { return this.GetFieldlong(this[this.dt760_280.AltriProvRicColumn], this.dt760_280.AltriProvRicColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltriProvRicColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltriProvRicColumn.ColumnName);
                    this[this.dt760_280.AltriProvRicColumn] = objValue;
                }
            }

            public long AltroGestFin
            {
                // AltroGestFin, ordinal 17, like AltriProvRic before it, exists only in this
                // table.
                get { return this.GetFieldlong(this[this.dt760_280.AltroGestFinColumn], this.dt760_280.AltroGestFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AltroGestFinColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AltroGestFinColumn.ColumnName);
                    this[this.dt760_280.AltroGestFinColumn] = objValue;
                }
            }

            public long AmmBeniStrum
            {
                get { return this.GetFieldlong(this[this.dt760_280.AmmBeniStrumColumn], this.dt760_280.AmmBeniStrumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AmmBeniStrumColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AmmBeniStrumColumn.ColumnName);
                    this[this.dt760_280.AmmBeniStrumColumn] = objValue;
                }
            }

            public long AssSoloLavoro
            {
                // AssSoloLavoro, ordinal 19, is an Int64 cell of this table alone. Its setter
                // follows the same read, SetField, write-back order as the others.
                get { return this.GetFieldlong(this[this.dt760_280.AssSoloLavoroColumn], this.dt760_280.AssSoloLavoroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.AssSoloLavoroColumn];
                    this.SetField(ref objValue, value, this.dt760_280.AssSoloLavoroColumn.ColumnName);
                    this[this.dt760_280.AssSoloLavoroColumn] = objValue;
                }
            }

            public long BeniDistrAggio
            {
                get { return this.GetFieldlong(this[this.dt760_280.BeniDistrAggioColumn], this.dt760_280.BeniDistrAggioColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.BeniDistrAggioColumn];
                    this.SetField(ref objValue, value, this.dt760_280.BeniDistrAggioColumn.ColumnName);
                    this[this.dt760_280.BeniDistrAggioColumn] = objValue;
                }
            }

            public long BeniLocFin
            {
                // BeniLocFin is ordinal 21 here and ordinal 4 in ds760_244, with the same name and
                // type in both.
                get { return this.GetFieldlong(this[this.dt760_280.BeniLocFinColumn], this.dt760_280.BeniLocFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.BeniLocFinColumn];
                    this.SetField(ref objValue, value, this.dt760_280.BeniLocFinColumn.ColumnName);
                    this[this.dt760_280.BeniLocFinColumn] = objValue;
                }
            }

            public long CanoniB_Strum
            {
                // CanoniB_Strum, ordinal 22, is the last Int64 column before the two string key
                // columns at 23 and 24.
                get { return this.GetFieldlong(this[this.dt760_280.CanoniB_StrumColumn], this.dt760_280.CanoniB_StrumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CanoniB_StrumColumn];
                    this.SetField(ref objValue, value, this.dt760_280.CanoniB_StrumColumn.ColumnName);
                    this[this.dt760_280.CanoniB_StrumColumn] = objValue;
                }
            }

            public string ChiavePadreCustom
            {
                // ChiavePadreCustom is a string cell at ordinal 23, read through GetFieldString;
                // in ds760_244 the same column is ordinal 5.
                get { return this.GetFieldString(this[this.dt760_280.ChiavePadreCustomColumn], this.dt760_280.ChiavePadreCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_280.ChiavePadreCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_280.ChiavePadreCustomColumn.ColumnName);
                    this[this.dt760_280.ChiavePadreCustomColumn] = objValue;
                }
            }

            public string ChiavePadreDic
            {
                // ChiavePadreDic, ordinal 24 here and 6 in ds760_244, is read and written as a
                // string like ChiavePadreCustom.
                get { return this.GetFieldString(this[this.dt760_280.ChiavePadreDicColumn], this.dt760_280.ChiavePadreDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_280.ChiavePadreDicColumn];
                    this.SetField(ref objValue, value, this.dt760_280.ChiavePadreDicColumn.ColumnName);
                    this[this.dt760_280.ChiavePadreDicColumn] = objValue;
                }
            }

            public long CompPosZ901
            {
                // CompPosZ901 to CompPosZ904 take ordinals 25 to 28 here and 7 to 10 in ds760_244.
                // Each property maps to its own column in both tables.
                get { return this.GetFieldlong(this[this.dt760_280.CompPosZ901Column], this.dt760_280.CompPosZ901Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CompPosZ901Column];
                    this.SetField(ref objValue, value, this.dt760_280.CompPosZ901Column.ColumnName);
                    this[this.dt760_280.CompPosZ901Column] = objValue;
                }
            }

            public long CompPosZ902
            {
                get { return this.GetFieldlong(this[this.dt760_280.CompPosZ902Column], this.dt760_280.CompPosZ902Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CompPosZ902Column];
                    this.SetField(ref objValue, value, this.dt760_280.CompPosZ902Column.ColumnName);
                    this[this.dt760_280.CompPosZ902Column] = objValue;
                }
            }

            public long CompPosZ903
            {
                get { return this.GetFieldlong(this[this.dt760_280.CompPosZ903Column], this.dt760_280.CompPosZ903Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CompPosZ903Column];
                    this.SetField(ref objValue, value, this.dt760_280.CompPosZ903Column.ColumnName);
                    this[this.dt760_280.CompPosZ903Column] = objValue;
                }
            }

            public long CompPosZ904
            {
                get { return this.GetFieldlong(this[this.dt760_280.CompPosZ904Column], this.dt760_280.CompPosZ904Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CompPosZ904Column];
                    this.SetField(ref objValue, value, this.dt760_280.CompPosZ904Column.ColumnName);
                    this[this.dt760_280.CompPosZ904Column] = objValue;
                }
            }

            public long ContrAmmSoci
            {
                // ContrAmmSoci, ordinal 29, begins the run of columns from 29 to 35 that ds760_244
                // does not define.
                get { return this.GetFieldlong(this[this.dt760_280.ContrAmmSociColumn], this.dt760_280.ContrAmmSociColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.ContrAmmSociColumn];
                    this.SetField(ref objValue, value, this.dt760_280.ContrAmmSociColumn.ColumnName);
                    this[this.dt760_280.ContrAmmSociColumn] = objValue;
                }
            }

            public long CostiAggFisso
            {
                // CostiAggFisso (30) is one of four Int64 cells whose names share AggFisso, with
                // EsIniAggFisso (35), RicAggioFisso (56) and RimFinAggFisso (59). This class
                // stores each separately and links none of them.
                get { return this.GetFieldlong(this[this.dt760_280.CostiAggFissoColumn], this.dt760_280.CostiAggFissoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CostiAggFissoColumn];
                    this.SetField(ref objValue, value, this.dt760_280.CostiAggFissoColumn.ColumnName);
                    this[this.dt760_280.CostiAggFissoColumn] = objValue;
                }
            }

            public long CostiEsCorr
            {
                // CostiEsCorr, ordinal 31, is a plain stored Int64 cell. Reading it does not total
                // CostiMatPrime or CostiProdServ, which sit at 32 and 33.
                get { return this.GetFieldlong(this[this.dt760_280.CostiEsCorrColumn], this.dt760_280.CostiEsCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CostiEsCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_280.CostiEsCorrColumn.ColumnName);
                    this[this.dt760_280.CostiEsCorrColumn] = objValue;
                }
            }

            public long CostiMatPrime
            {
                get { return this.GetFieldlong(this[this.dt760_280.CostiMatPrimeColumn], this.dt760_280.CostiMatPrimeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CostiMatPrimeColumn];
                    this.SetField(ref objValue, value, this.dt760_280.CostiMatPrimeColumn.ColumnName);
                    this[this.dt760_280.CostiMatPrimeColumn] = objValue;
                }
            }

            public long CostiProdServ
            {
                get { return this.GetFieldlong(this[this.dt760_280.CostiProdServColumn], this.dt760_280.CostiProdServColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.CostiProdServColumn];
                    this.SetField(ref objValue, value, this.dt760_280.CostiProdServColumn.ColumnName);
                    this[this.dt760_280.CostiProdServColumn] = objValue;
                }
            }

            public long ErogLibDaContab
            {
                // ErogLibDaContab, ordinal 34, is read through GetFieldlong; its value is whatever
                // the row last stored or DBNull as handed to that helper.
                get { return this.GetFieldlong(this[this.dt760_280.ErogLibDaContabColumn], this.dt760_280.ErogLibDaContabColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.ErogLibDaContabColumn];
                    this.SetField(ref objValue, value, this.dt760_280.ErogLibDaContabColumn.ColumnName);
                    this[this.dt760_280.ErogLibDaContabColumn] = objValue;
                }
            }

            public long EsIniAggFisso
            {
                get { return this.GetFieldlong(this[this.dt760_280.EsIniAggFissoColumn], this.dt760_280.EsIniAggFissoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.EsIniAggFissoColumn];
                    this.SetField(ref objValue, value, this.dt760_280.EsIniAggFissoColumn.ColumnName);
                    this[this.dt760_280.EsIniAggFissoColumn] = objValue;
                }
            }

            public long EsIniMerci_Tot
            {
                // EsIniMerci_Tot is ordinal 36 here and 11 in ds760_244. The _Tot ending is part
                // of the column name only; nothing here sums other cells into it.
                get { return this.GetFieldlong(this[this.dt760_280.EsIniMerci_TotColumn], this.dt760_280.EsIniMerci_TotColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.EsIniMerci_TotColumn];
                    this.SetField(ref objValue, value, this.dt760_280.EsIniMerci_TotColumn.ColumnName);
                    this[this.dt760_280.EsIniMerci_TotColumn] = objValue;
                }
            }

            public long EsIniOpere
            {
                get { return this.GetFieldlong(this[this.dt760_280.EsIniOpereColumn], this.dt760_280.EsIniOpereColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.EsIniOpereColumn];
                    this.SetField(ref objValue, value, this.dt760_280.EsIniOpereColumn.ColumnName);
                    this[this.dt760_280.EsIniOpereColumn] = objValue;
                }
            }

            public string EsenteIva
            {
                // EsenteIva is a string cell at ordinal 38 here and 13 in ds760_244, read through
                // GetFieldString in both.
                get { return this.GetFieldString(this[this.dt760_280.EsenteIvaColumn], this.dt760_280.EsenteIvaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_280.EsenteIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_280.EsenteIvaColumn.ColumnName);
                    this[this.dt760_280.EsenteIvaColumn] = objValue;
                }
            }

            public long F32_StudiB
            {
                // F32_StudiB (39) and F35_StudiC (40) follow each other here. In ds760_244 they
                // sit at 15 and 16, with EsistenzeIniAggi between EsenteIva and them.
                get { return this.GetFieldlong(this[this.dt760_280.F32_StudiBColumn], this.dt760_280.F32_StudiBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.F32_StudiBColumn];
                    this.SetField(ref objValue, value, this.dt760_280.F32_StudiBColumn.ColumnName);
                    this[this.dt760_280.F32_StudiBColumn] = objValue;
                }
            }

            public long F35_StudiC
            {
                get { return this.GetFieldlong(this[this.dt760_280.F35_StudiCColumn], this.dt760_280.F35_StudiCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.F35_StudiCColumn];
                    this.SetField(ref objValue, value, this.dt760_280.F35_StudiCColumn.ColumnName);
                    this[this.dt760_280.F35_StudiCColumn] = objValue;
                }
            }

            public string FlagCassa
            {
                // FlagCassa, ordinal 41, is read as a string; ds760_244 rows have no property of
                // this name.
                get { return this.GetFieldString(this[this.dt760_280.FlagCassaColumn], this.dt760_280.FlagCassaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_280.FlagCassaColumn];
                    this.SetField(ref objValue, value, this.dt760_280.FlagCassaColumn.ColumnName);
                    this[this.dt760_280.FlagCassaColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                // ForzaDati is ordinal 42 here and 18 in ds760_244, a string in both, read through
                // GetFieldString.
                get { return this.GetFieldString(this[this.dt760_280.ForzaDatiColumn], this.dt760_280.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_280.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_280.ForzaDatiColumn.ColumnName);
                    this[this.dt760_280.ForzaDatiColumn] = objValue;
                }
            }

            public long GodBMobNoFin
            {
                // GodBMobNoFin, ordinal 43, opens a run of Int64 columns up to 49 that only this
                // table defines.
                get { return this.GetFieldlong(this[this.dt760_280.GodBMobNoFinColumn], this.dt760_280.GodBMobNoFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.GodBMobNoFinColumn];
                    this.SetField(ref objValue, value, this.dt760_280.GodBMobNoFinColumn.ColumnName);
                    this[this.dt760_280.GodBMobNoFinColumn] = objValue;
                }
            }

            public long ImpIndirEsCorr
            {
                get { return this.GetFieldlong(this[this.dt760_280.ImpIndirEsCorrColumn], this.dt760_280.ImpIndirEsCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.ImpIndirEsCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_280.ImpIndirEsCorrColumn.ColumnName);
                    this[this.dt760_280.ImpIndirEsCorrColumn] = objValue;
                }
            }

            public long IncrLavInt
            {
                get { return this.GetFieldlong(this[this.dt760_280.IncrLavIntColumn], this.dt760_280.IncrLavIntColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.IncrLavIntColumn];
                    this.SetField(ref objValue, value, this.dt760_280.IncrLavIntColumn.ColumnName);
                    this[this.dt760_280.IncrLavIntColumn] = objValue;
                }
            }

            public long Ind_RicAltro
            {
                // Ind_RicAltro (46) and Ind_RicRemTit (47) are independent Int64 cells. Setting
                // one leaves the other unchanged.
                get { return this.GetFieldlong(this[this.dt760_280.Ind_RicAltroColumn], this.dt760_280.Ind_RicAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.Ind_RicAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_280.Ind_RicAltroColumn.ColumnName);
                    this[this.dt760_280.Ind_RicAltroColumn] = objValue;
                }
            }

            public long Ind_RicRemTit
            {
                get { return this.GetFieldlong(this[this.dt760_280.Ind_RicRemTitColumn], this.dt760_280.Ind_RicRemTitColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.Ind_RicRemTitColumn];
                    this.SetField(ref objValue, value, this.dt760_280.Ind_RicRemTitColumn.ColumnName);
                    this[this.dt760_280.Ind_RicRemTitColumn] = objValue;
                }
            }

            public long IntCanoniImm_Tot
            {
                // IntCanoniImm_Tot (48) and IntCanoniMat_Tot (49) are stored values like any other
                // Int64 cell; the _Tot ending does not make them computed columns.
                get { return this.GetFieldlong(this[this.dt760_280.IntCanoniImm_TotColumn], this.dt760_280.IntCanoniImm_TotColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.IntCanoniImm_TotColumn];
                    this.SetField(ref objValue, value, this.dt760_280.IntCanoniImm_TotColumn.ColumnName);
                    this[this.dt760_280.IntCanoniImm_TotColumn] = objValue;
                }
            }

            public long IntCanoniMat_Tot
            {
                get { return this.GetFieldlong(this[this.dt760_280.IntCanoniMat_TotColumn], this.dt760_280.IntCanoniMat_TotColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.IntCanoniMat_TotColumn];
                    this.SetField(ref objValue, value, this.dt760_280.IntCanoniMat_TotColumn.ColumnName);
                    this[this.dt760_280.IntCanoniMat_TotColumn] = objValue;
                }
            }

            public long Iva
            {
                // Iva is ordinal 50 here and 19 in ds760_244. The three IvaDiCui and
                // IvaIntrattenimento columns follow it in both tables.
                get { return this.GetFieldlong(this[this.dt760_280.IvaColumn], this.dt760_280.IvaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.IvaColumn];
                    this.SetField(ref objValue, value, this.dt760_280.IvaColumn.ColumnName);
                    this[this.dt760_280.IvaColumn] = objValue;
                }
            }

            public long IvaDiCuiAnniPrec
            {
                // IvaDiCuiAnniPrec (51) and IvaDiCuiAnnoCorr (52) are separate cells. Nothing in
                // this class keeps them consistent with Iva at 50.
                get { return this.GetFieldlong(this[this.dt760_280.IvaDiCuiAnniPrecColumn], this.dt760_280.IvaDiCuiAnniPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.IvaDiCuiAnniPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_280.IvaDiCuiAnniPrecColumn.ColumnName);
                    this[this.dt760_280.IvaDiCuiAnniPrecColumn] = objValue;
                }
            }

            public long IvaDiCuiAnnoCorr
            {
                get { return this.GetFieldlong(this[this.dt760_280.IvaDiCuiAnnoCorrColumn], this.dt760_280.IvaDiCuiAnnoCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.IvaDiCuiAnnoCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_280.IvaDiCuiAnnoCorrColumn.ColumnName);
                    this[this.dt760_280.IvaDiCuiAnnoCorrColumn] = objValue;
                }
            }

            public long IvaIntrattenimento
            {
                // IvaIntrattenimento is ordinal 53 here and 22 in ds760_244.
                get { return this.GetFieldlong(this[this.dt760_280.IvaIntrattenimentoColumn], this.dt760_280.IvaIntrattenimentoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.IvaIntrattenimentoColumn];
                    this.SetField(ref objValue, value, this.dt760_280.IvaIntrattenimentoColumn.ColumnName);
                    this[this.dt760_280.IvaIntrattenimentoColumn] = objValue;
                }
            }

            public long LeasingBeniMob
            {
                // LeasingBeniMob, ordinal 54, starts the columns from 54 to 62 that ds760_244 does
                // not define.
                get { return this.GetFieldlong(this[this.dt760_280.LeasingBeniMobColumn], this.dt760_280.LeasingBeniMobColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.LeasingBeniMobColumn];
                    this.SetField(ref objValue, value, this.dt760_280.LeasingBeniMobColumn.ColumnName);
                    this[this.dt760_280.LeasingBeniMobColumn] = objValue;
                }
            }

            public long MinusvalenzeF23
            {
                // MinusvalenzeF23, ordinal 55, is an ordinary Int64 cell; the digits in its name
                // play no part in the code.
                get { return this.GetFieldlong(this[this.dt760_280.MinusvalenzeF23Column], this.dt760_280.MinusvalenzeF23Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.MinusvalenzeF23Column];
                    this.SetField(ref objValue, value, this.dt760_280.MinusvalenzeF23Column.ColumnName);
                    this[this.dt760_280.MinusvalenzeF23Column] = objValue;
                }
            }

            public long RicAggioFisso
            {
                get { return this.GetFieldlong(this[this.dt760_280.RicAggioFissoColumn], this.dt760_280.RicAggioFissoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.RicAggioFissoColumn];
                    this.SetField(ref objValue, value, this.dt760_280.RicAggioFissoColumn.ColumnName);
                    this[this.dt760_280.RicAggioFissoColumn] = objValue;
                }
            }

            public long Ricavi
            {
                // Ricavi (57) and RicaviLettF (58) are stored separately. Writing one does not
                // touch the other.
                get { return this.GetFieldlong(this[this.dt760_280.RicaviColumn], this.dt760_280.RicaviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.RicaviColumn];
                    this.SetField(ref objValue, value, this.dt760_280.RicaviColumn.ColumnName);
                    this[this.dt760_280.RicaviColumn] = objValue;
                }
            }

            public long RicaviLettF
            {
                get { return this.GetFieldlong(this[this.dt760_280.RicaviLettFColumn], this.dt760_280.RicaviLettFColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.RicaviLettFColumn];
                    this.SetField(ref objValue, value, this.dt760_280.RicaviLettFColumn.ColumnName);
                    this[this.dt760_280.RicaviLettFColumn] = objValue;
                }
            }

            public long RimFinAggFisso
            {
                get { return this.GetFieldlong(this[this.dt760_280.RimFinAggFissoColumn], this.dt760_280.RimFinAggFissoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.RimFinAggFissoColumn];
                    this.SetField(ref objValue, value, this.dt760_280.RimFinAggFissoColumn.ColumnName);
                    this[this.dt760_280.RimFinAggFissoColumn] = objValue;
                }
            }

            public long RimFinMerci_Tot
            {
                // RimFinMerci_Tot, ordinal 60, and RimFinOpere, 61, are Int64 cells of this table
                // only. Like every stored cell, they start as DBNull in a new row.
                get { return this.GetFieldlong(this[this.dt760_280.RimFinMerci_TotColumn], this.dt760_280.RimFinMerci_TotColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.RimFinMerci_TotColumn];
                    this.SetField(ref objValue, value, this.dt760_280.RimFinMerci_TotColumn.ColumnName);
                    this[this.dt760_280.RimFinMerci_TotColumn] = objValue;
                }
            }

            public long RimFinOpere
            {
                get { return this.GetFieldlong(this[this.dt760_280.RimFinOpereColumn], this.dt760_280.RimFinOpereColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.RimFinOpereColumn];
                    this.SetField(ref objValue, value, this.dt760_280.RimFinOpereColumn.ColumnName);
                    this[this.dt760_280.RimFinOpereColumn] = objValue;
                }
            }

            public long SpBeni516Euro
            {
                // SpBeni516Euro is an Int64 cell at ordinal 62; the number inside the name is not
                // used by any code here.
                get { return this.GetFieldlong(this[this.dt760_280.SpBeni516EuroColumn], this.dt760_280.SpBeni516EuroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.SpBeni516EuroColumn];
                    this.SetField(ref objValue, value, this.dt760_280.SpBeni516EuroColumn.ColumnName);
                    this[this.dt760_280.SpBeni516EuroColumn] = objValue;
                }
            }

            public long SplitPayment
            {
                // SplitPayment is numeric here as in ds760_244, at ordinal 63 here and 23 there.
                get { return this.GetFieldlong(this[this.dt760_280.SplitPaymentColumn], this.dt760_280.SplitPaymentColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.SplitPaymentColumn];
                    this.SetField(ref objValue, value, this.dt760_280.SplitPaymentColumn.ColumnName);
                    this[this.dt760_280.SplitPaymentColumn] = objValue;
                }
            }

            public string Sys_NumArc
            {
                // Sys_NumArc, ordinal 64 here and 24 in ds760_244, is text, unlike Sys_NumDic
                // beside it.
                get { return this.GetFieldString(this[this.dt760_280.Sys_NumArcColumn], this.dt760_280.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_280.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_280.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_280.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                // The only property here read through GetFieldInt, matching the Int32 column at
                // ordinal 65; in ds760_244 the same column is ordinal 25.
                get { return this.GetFieldInt(this[this.dt760_280.Sys_NumDicColumn], this.dt760_280.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_280.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_280.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_280.Sys_NumDicColumn] = objValue;
                }
            }

            public long Trasferimenti
            {
                // Trasferimenti, ordinal 66, is the one column between Sys_NumDic and VolAff and
                // exists only in this table.
                get { return this.GetFieldlong(this[this.dt760_280.TrasferimentiColumn], this.dt760_280.TrasferimentiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_280.TrasferimentiColumn];
                    this.SetField(ref objValue, value, this.dt760_280.TrasferimentiColumn.ColumnName);
                    this[this.dt760_280.TrasferimentiColumn] = objValue;
                }
            }

            public long VolAff
            {
                // VolAff is the last column, ordinal 67 here and 26 in ds760_244;
                // row.ItemArray[67] is this cell.
                get { return this.GetFieldlong(this[this.dt760_280.VolAffColumn], this.dt760_280.VolAffColumn.ColumnName, false); }
                // As in every setter here, the cell is written back whatever SetField did with
                // objValue. Even an unchanged value goes through the indexer again.
                set
                {
                    object objValue = this[this.dt760_280.VolAffColumn];
                    this.SetField(ref objValue, value, this.dt760_280.VolAffColumn.ColumnName);
                    this[this.dt760_280.VolAffColumn] = objValue;
                }
            }
        }
    }
}
