// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_040 : DataSetBase
    {
        /// <summary>
        /// Reference to the single typed table. The constructor assigns it, and InitVars reassigns
        /// it by looking up the name "760_040", so that on a copy made by Clone it refers to the
        /// table the copy's Tables collection really holds.
        /// </summary>
        private _760_040DataTable dt760_040;

        /// <summary>
        /// The whole schema of the 760_040 table is built in code by the two InitClass methods.
        /// Nothing has to be read from a database or a schema document before rows can be added
        /// through _760_040.New_760_040Row and Add_760_040Row.
        /// </summary>
        public ds760_040() : base()
        {
            this.InitClass();
        }

        /// <summary>
        /// Names the set, creates the typed table (whose own constructor defines every column) and
        /// registers it. After construction the field and the Tables collection hold the same table
        /// object.
        /// </summary>
        private void InitClass()
        {
            // DataSet also uses DataSetName as the root element name when the set is written to or
            // read from XML. Renaming it changes that XML shape.
            this.DataSetName = "ds760_040";
            this.dt760_040 = new _760_040DataTable();
            // Going through base.Tables puts the table into the collection that InitVars later
            // searches by name. A second table with the same name in the same namespace would make
            // Tables.Add throw DuplicateNameException.
            base.Tables.Add(this.dt760_040);
        }

        /// <summary>
        /// Brings the field back in step after the Tables collection has been filled by something
        /// other than InitClass, which is what Clone relies on. It is internal, so only code in the
        /// same assembly can call it.
        /// </summary>
        internal void InitVars()
        {
            // The name lookup returns null when no table is called "760_040"; the field is then
            // null and _760_040 returns null. A table with that name but of another class makes
            // the explicit cast throw InvalidCastException.
            this.dt760_040 = (_760_040DataTable)base.Tables["760_040"];
            // The table rebinds its own column fields only when the lookup succeeded. Skipping
            // this would leave the row properties indexing cells with column objects that belong
            // to a different table.
            if (this.dt760_040 != null) this.dt760_040.InitVars();
        }

        /// <summary>
        /// DataSet.Clone copies the structure but none of the rows, and it builds the copy's tables
        /// itself. The field set by the copy's own constructor therefore need not refer to a table
        /// the copy still holds. Calling InitVars on the copy rebinds the table field and, through
        /// it, every column field before the copy is returned.
        /// </summary>
        public override DataSet Clone()
        {
            // The cast holds because DataSet.Clone creates an instance of this object's runtime
            // type, which is ds760_040 or a class derived from it.
            ds760_040 cln = (ds760_040)base.Clone();
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Read-only typed access to the table. It is non-null on an instance that went only
        /// through the constructor, and null only when InitVars found no table named "760_040".
        /// </summary>
        public _760_040DataTable _760_040
        {
            get { return this.dt760_040; }
        }

        public partial class _760_040DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One field per column, 116 in all; the row properties index cells with these
            /// DataColumn objects rather than with names. InitClass assigns each field when it
            /// creates the column, and InitVars reassigns it by name on a cloned table.
            /// </summary>
            private DataColumn dcChiaveCustom;
            /// <summary>
            /// With ChiaveCustom, one of the six String columns. They are the only columns whose
            /// row properties read through GetFieldString.
            /// </summary>
            private DataColumn dcChiavePadre;
            private DataColumn dcAcqxProdM1;
            private DataColumn dcAlRicContAum;
            private DataColumn dcAlRicContDim;
            private DataColumn dcAltRegAccoRid;
            private DataColumn dcAltRegImposta;
            private DataColumn dcAltRegTotImpo;
            private DataColumn dcAltVarAumAdStudi;
            private DataColumn dcAltVarAumDivSucc;
            private DataColumn dcAltriRicProvIRAP;
            private DataColumn dcAltriceProvCont;
            private DataColumn dcAmmImmImmIndIRAP;
            private DataColumn dcAmmImmMatIndIRAP;
            private DataColumn dcAmmIndMarAvv;
            private DataColumn dcAmmMarchiAvv;
            /// <summary>
            /// One of three Int16 columns, together with RipContrAssi and TipoIns; their row
            /// properties are typed short.
            /// </summary>
            private DataColumn dcCodSog;
            private DataColumn dcCorrAgrM1;
            private DataColumn dcCosBeniTerziIndIRAP;
            private DataColumn dcCosServAum;
            private DataColumn dcCosServCont;
            private DataColumn dcCosServDim;
            private DataColumn dcCostMatPrimeIndIRAP;
            private DataColumn dcCostiAttEsRettc1;
            private DataColumn dcCostiLavAssPrec;
            private DataColumn dcCostiPrecBis;
            private DataColumn dcCostiServiziIndIRAP;
            private DataColumn dcCostiart11c1lB;
            private DataColumn dcDed99AumDiv;
            private DataColumn dcDedCoopSociali;
            private DataColumn dcDedCosRes;
            private DataColumn dcDeduzRicercatori;
            private DataColumn dcForzaQuadro;
            /// <summary>
            /// First of the four Decimal columns (IAccDovIR, IAccVerIR, IIAccDovIR, IIAccVerIR).
            /// Every other numeric column is an integer type: Int16, Int32 or Int64.
            /// </summary>
            private DataColumn dcIAccDovIR;
            private DataColumn dcIAccVerIR;
            private DataColumn dcICI;
            private DataColumn dcIE34DaCont;
            private DataColumn dcIIAccDovIR;
            private DataColumn dcIIAccVerIR;
            private DataColumn dcIR24;
            private DataColumn dcIS11c1;
            private DataColumn dcIS11c2;
            private DataColumn dcIS17DaContab;
            private DataColumn dcIS18DaContab;
            private DataColumn dcIS1c2;
            private DataColumn dcIS4DiCui;
            private DataColumn dcIS4DiCuiAdd;
            private DataColumn dcIS4c3;
            private DataColumn dcIS5c2;
            private DataColumn dcIS9;
            /// <summary>
            /// The fields are declared in the same order in which InitClass adds the columns, so a
            /// field's position here matches its column's ordinal. This field is at position 50,
            /// and Imp10AltVarDim comes before Imp1AltVarAum because the order follows character
            /// codes and '0' sorts before 'A'.
            /// </summary>
            private DataColumn dcImp10AltVarDim;
            private DataColumn dcImp11AltVarAum;
            private DataColumn dcImp11AltVarDim;
            private DataColumn dcImp12AltVarAum;
            private DataColumn dcImp13AltVarAum;
            private DataColumn dcImp14AltVarAum;
            private DataColumn dcImp14AltVarDim;
            private DataColumn dcImp15AltVarDim;
            private DataColumn dcImp16AltVarDim;
            private DataColumn dcImp17AltVarDim;
            private DataColumn dcImp18AltVarDim;
            private DataColumn dcImp19AltVarDim;
            private DataColumn dcImp1AltVarAum;
            private DataColumn dcImp2AltVarDim;
            private DataColumn dcImp3AltVarDim;
            private DataColumn dcImp4AltVarAum;
            private DataColumn dcImp4AltVarDim;
            private DataColumn dcImp5AltVarAum;
            private DataColumn dcImp5AltVarDim;
            private DataColumn dcImp6AltVarAum;
            private DataColumn dcImp6AltVarDim;
            private DataColumn dcImp7AltVarDim;
            private DataColumn dcImp8AltVarDim;
            private DataColumn dcImp9AltVarDim;
            private DataColumn dcIncrImmLavintIRAP;
            private DataColumn dcIntPassivi;
            private DataColumn dcInteressiPassInd;
            private DataColumn dcLavStag;
            private DataColumn dcOneriDivGestIRAP;
            private DataColumn dcOneriFinPrec;
            private DataColumn dcOneriFinPrecBis;
            private DataColumn dcPatentAgevPrec;
            private DataColumn dcPlusvEsclDoc;
            private DataColumn dcPlusvEsclPat;
            private DataColumn dcQuadroChiuso;
            private DataColumn dcQuotaIntLeas;
            private DataColumn dcReddAssLavDip;
            private DataColumn dcReddLavAutExArt67;
            private DataColumn dcReddimpDetforf;
            private DataColumn dcRetCompAltSomme;
            private DataColumn dcRetredAltriComp;
            private DataColumn dcRetrperdip;
            private DataColumn dcRettCompensi;
            private DataColumn dcRicvprestIRAP;
            private DataColumn dcRipContrAssi;
            private DataColumn dcSemplif;
            private DataColumn dcSpeTrasCorrVarAum1;
            private DataColumn dcSpeTrasCorrVarAum2;
            private DataColumn dcSpeTrasCorrVarAum3;
            private DataColumn dcSpeTrasCorrVarDim1;
            private DataColumn dcSpeTrasCorrVarDim2;
            private DataColumn dcSpeTrasCorrVarDim3;
            private DataColumn dcSvalPerdCrediti;
            /// <summary>
            /// Sys_NumArc is String while Sys_NumDic below is the table's only Int32 column, so the
            /// two Sys_ columns do not share a type.
            /// </summary>
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcTipoIns;
            private DataColumn dcUtilFndRiscOnDed;
            private DataColumn dcValProdEsclDoc;
            private DataColumn dcValProdEsclPat;
            private DataColumn dcVarAumIASIFRS;
            private DataColumn dcVarAumIASIFRSc1;
            private DataColumn dcVarCorsoLavIRAP;
            private DataColumn dcVarDimIASIFRSc1;
            private DataColumn dcVarDivSucc;
            private DataColumn dcVarMatPriIndIRAP;
            private DataColumn dcVarRimLavIRAP;

            /// <summary>
            /// Internal, so outside the assembly a table of this class is obtained only from
            /// ds760_040 or from Clone. The name handed to DataTableBase must equal the key
            /// "760_040" that ds760_040.InitVars looks up, or a cloned set would expose a null
            /// table.
            /// </summary>
            internal _760_040DataTable() : base("760_040")
            {
                this.InitClass();
                // NomeDatabase and OrdineAggiornamento come from DataTableBase and are not read
                // anywhere in this data set class. Both are literals, so every instance built
                // through this constructor gets the same values, and changing them means editing
                // this constructor.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Defines all 116 columns with a null expression, so each stores its own value rather
            /// than computing one, and with MappingType.Element, so each is written as a child
            /// element in XML. No DefaultValue, AllowDBNull or MaxLength is set, so DataColumn
            /// defaults apply: every cell of a new row starts as DBNull, nulls are accepted and
            /// text length is unbounded.
            /// </summary>
            private void InitClass()
            {
                // ChiaveCustom and ChiavePadre are added first and so get ordinals 0 and 1. Every
                // later column follows name order rather than any grouping by meaning.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                // From AcqxProdM1 on, names follow case-sensitive character-code order.
                // AltriRicProvIRAP precedes AltriceProvCont because 'R' (82) sorts before 'c'
                // (99), and CostMatPrimeIndIRAP precedes CostiAttEsRettc1 because 'M' sorts before
                // 'i'. Inserting a column anywhere but the end shifts the ordinal of every column
                // after it.
                this.dcAcqxProdM1 = new DataColumn("AcqxProdM1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAcqxProdM1);
                this.dcAlRicContAum = new DataColumn("AlRicContAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAlRicContAum);
                this.dcAlRicContDim = new DataColumn("AlRicContDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAlRicContDim);
                // AltRegAccoRid follows AlRicContDim because "AlR" and "Alt" differ at the third
                // character, where 'R' (82) sorts before 't' (116).
                this.dcAltRegAccoRid = new DataColumn("AltRegAccoRid", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltRegAccoRid);
                this.dcAltRegImposta = new DataColumn("AltRegImposta", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltRegImposta);
                this.dcAltRegTotImpo = new DataColumn("AltRegTotImpo", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltRegTotImpo);
                this.dcAltVarAumAdStudi = new DataColumn("AltVarAumAdStudi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltVarAumAdStudi);
                this.dcAltVarAumDivSucc = new DataColumn("AltVarAumDivSucc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltVarAumDivSucc);
                this.dcAltriRicProvIRAP = new DataColumn("AltriRicProvIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriRicProvIRAP);
                this.dcAltriceProvCont = new DataColumn("AltriceProvCont", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriceProvCont);
                this.dcAmmImmImmIndIRAP = new DataColumn("AmmImmImmIndIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmImmImmIndIRAP);
                this.dcAmmImmMatIndIRAP = new DataColumn("AmmImmMatIndIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmImmMatIndIRAP);
                this.dcAmmIndMarAvv = new DataColumn("AmmIndMarAvv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmIndMarAvv);
                this.dcAmmMarchiAvv = new DataColumn("AmmMarchiAvv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmMarchiAvv);
                // CodSog is created as Int16 to match the short row property and its GetFieldShort
                // getter. Widening it means changing the type here and in that property together.
                this.dcCodSog = new DataColumn("CodSog", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCodSog);
                this.dcCorrAgrM1 = new DataColumn("CorrAgrM1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCorrAgrM1);
                this.dcCosBeniTerziIndIRAP = new DataColumn("CosBeniTerziIndIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCosBeniTerziIndIRAP);
                // CosServAum, CosServCont and CosServDim come in that order because 'A' < 'C' <
                // 'D' at the first differing character.
                this.dcCosServAum = new DataColumn("CosServAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCosServAum);
                this.dcCosServCont = new DataColumn("CosServCont", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCosServCont);
                this.dcCosServDim = new DataColumn("CosServDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCosServDim);
                this.dcCostMatPrimeIndIRAP = new DataColumn("CostMatPrimeIndIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostMatPrimeIndIRAP);
                this.dcCostiAttEsRettc1 = new DataColumn("CostiAttEsRettc1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiAttEsRettc1);
                this.dcCostiLavAssPrec = new DataColumn("CostiLavAssPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiLavAssPrec);
                this.dcCostiPrecBis = new DataColumn("CostiPrecBis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiPrecBis);
                this.dcCostiServiziIndIRAP = new DataColumn("CostiServiziIndIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiServiziIndIRAP);
                this.dcCostiart11c1lB = new DataColumn("Costiart11c1lB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiart11c1lB);
                // Ded99AumDiv is the first Ded column because the digit '9' (57) sorts before the
                // letters that follow "Ded" in DedCoopSociali and DedCosRes.
                this.dcDed99AumDiv = new DataColumn("Ded99AumDiv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDed99AumDiv);
                this.dcDedCoopSociali = new DataColumn("DedCoopSociali", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedCoopSociali);
                this.dcDedCosRes = new DataColumn("DedCosRes", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedCosRes);
                this.dcDeduzRicercatori = new DataColumn("DeduzRicercatori", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDeduzRicercatori);
                // ForzaQuadro is stored as String with no MaxLength, so the column itself puts no
                // bound on the text length.
                this.dcForzaQuadro = new DataColumn("ForzaQuadro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadro);
                // IAccDovIR and the next three Decimal columns are the only ones typed for
                // fractional amounts; every other numeric column holds whole numbers.
                this.dcIAccDovIR = new DataColumn("IAccDovIR", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIAccDovIR);
                this.dcIAccVerIR = new DataColumn("IAccVerIR", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIAccVerIR);
                // ICI sits between the Decimal columns only because of name order: "IAcc…" < "ICI"
                // < "IE34…" < "IIAcc…". It is an ordinary Int64 column.
                this.dcICI = new DataColumn("ICI", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcICI);
                this.dcIE34DaCont = new DataColumn("IE34DaCont", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIE34DaCont);
                this.dcIIAccDovIR = new DataColumn("IIAccDovIR", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIIAccDovIR);
                this.dcIIAccVerIR = new DataColumn("IIAccVerIR", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIIAccVerIR);
                this.dcIR24 = new DataColumn("IR24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIR24);
                // IS11c1 and IS11c2 precede IS17DaContab and IS1c2 because the comparison runs
                // character by character. At the fourth character '1' sorts before '7', and '8'
                // sorts before 'c'.
                this.dcIS11c1 = new DataColumn("IS11c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS11c1);
                this.dcIS11c2 = new DataColumn("IS11c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS11c2);
                this.dcIS17DaContab = new DataColumn("IS17DaContab", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS17DaContab);
                this.dcIS18DaContab = new DataColumn("IS18DaContab", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS18DaContab);
                this.dcIS1c2 = new DataColumn("IS1c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS1c2);
                // IS4DiCui, IS4DiCuiAdd and IS4c3 show two rules. Upper-case 'D' (68) sorts before
                // lower-case 'c' (99), and a name that is a prefix of a longer one comes first.
                this.dcIS4DiCui = new DataColumn("IS4DiCui", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS4DiCui);
                this.dcIS4DiCuiAdd = new DataColumn("IS4DiCuiAdd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS4DiCuiAdd);
                this.dcIS4c3 = new DataColumn("IS4c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS4c3);
                this.dcIS5c2 = new DataColumn("IS5c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS5c2);
                this.dcIS9 = new DataColumn("IS9", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIS9);
                // Imp10AltVarDim is the first Imp column, ahead of Imp1AltVarAum, because '0' (48)
                // sorts before 'A' (65). The block Imp10 to Imp19 therefore precedes Imp1 and Imp2
                // to Imp9, at ordinal 50.
                this.dcImp10AltVarDim = new DataColumn("Imp10AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp10AltVarDim);
                this.dcImp11AltVarAum = new DataColumn("Imp11AltVarAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp11AltVarAum);
                this.dcImp11AltVarDim = new DataColumn("Imp11AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp11AltVarDim);
                this.dcImp12AltVarAum = new DataColumn("Imp12AltVarAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp12AltVarAum);
                this.dcImp13AltVarAum = new DataColumn("Imp13AltVarAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp13AltVarAum);
                this.dcImp14AltVarAum = new DataColumn("Imp14AltVarAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp14AltVarAum);
                this.dcImp14AltVarDim = new DataColumn("Imp14AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp14AltVarDim);
                this.dcImp15AltVarDim = new DataColumn("Imp15AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp15AltVarDim);
                this.dcImp16AltVarDim = new DataColumn("Imp16AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp16AltVarDim);
                this.dcImp17AltVarDim = new DataColumn("Imp17AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp17AltVarDim);
                this.dcImp18AltVarDim = new DataColumn("Imp18AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp18AltVarDim);
                this.dcImp19AltVarDim = new DataColumn("Imp19AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp19AltVarDim);
                // Imp1AltVarAum lands after Imp19AltVarDim. Both share "Imp1", and then 'A' (65)
                // follows '9' (57); this gives it ordinal 62.
                this.dcImp1AltVarAum = new DataColumn("Imp1AltVarAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp1AltVarAum);
                this.dcImp2AltVarDim = new DataColumn("Imp2AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp2AltVarDim);
                this.dcImp3AltVarDim = new DataColumn("Imp3AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp3AltVarDim);
                this.dcImp4AltVarAum = new DataColumn("Imp4AltVarAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp4AltVarAum);
                this.dcImp4AltVarDim = new DataColumn("Imp4AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp4AltVarDim);
                this.dcImp5AltVarAum = new DataColumn("Imp5AltVarAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp5AltVarAum);
                this.dcImp5AltVarDim = new DataColumn("Imp5AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp5AltVarDim);
                this.dcImp6AltVarAum = new DataColumn("Imp6AltVarAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp6AltVarAum);
                this.dcImp6AltVarDim = new DataColumn("Imp6AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp6AltVarDim);
                this.dcImp7AltVarDim = new DataColumn("Imp7AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp7AltVarDim);
                this.dcImp8AltVarDim = new DataColumn("Imp8AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp8AltVarDim);
                this.dcImp9AltVarDim = new DataColumn("Imp9AltVarDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImp9AltVarDim);
                // IncrImmLavintIRAP follows all the Imp columns because "Imp" and "Inc" differ at
                // 'm' (109) versus 'n' (110).
                this.dcIncrImmLavintIRAP = new DataColumn("IncrImmLavintIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIncrImmLavintIRAP);
                // IntPassivi precedes InteressiPassInd because at the fourth character 'P' (80)
                // sorts before 'e' (101).
                this.dcIntPassivi = new DataColumn("IntPassivi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcIntPassivi);
                this.dcInteressiPassInd = new DataColumn("InteressiPassInd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcInteressiPassInd);
                this.dcLavStag = new DataColumn("LavStag", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcLavStag);
                this.dcOneriDivGestIRAP = new DataColumn("OneriDivGestIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcOneriDivGestIRAP);
                this.dcOneriFinPrec = new DataColumn("OneriFinPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcOneriFinPrec);
                this.dcOneriFinPrecBis = new DataColumn("OneriFinPrecBis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcOneriFinPrecBis);
                this.dcPatentAgevPrec = new DataColumn("PatentAgevPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPatentAgevPrec);
                this.dcPlusvEsclDoc = new DataColumn("PlusvEsclDoc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvEsclDoc);
                this.dcPlusvEsclPat = new DataColumn("PlusvEsclPat", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvEsclPat);
                // QuadroChiuso is one of the String columns. Like the others it has no length
                // limit and starts as DBNull in a new row.
                this.dcQuadroChiuso = new DataColumn("QuadroChiuso", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcQuadroChiuso);
                this.dcQuotaIntLeas = new DataColumn("QuotaIntLeas", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcQuotaIntLeas);
                // ReddAssLavDip, ReddLavAutExArt67 and ReddimpDetforf are ordered by their fifth
                // character: 'A' (65) < 'L' (76) < 'i' (105).
                this.dcReddAssLavDip = new DataColumn("ReddAssLavDip", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcReddAssLavDip);
                this.dcReddLavAutExArt67 = new DataColumn("ReddLavAutExArt67", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcReddLavAutExArt67);
                this.dcReddimpDetforf = new DataColumn("ReddimpDetforf", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcReddimpDetforf);
                // The Ret group runs RetCompAltSomme, RetredAltriComp, Retrperdip, RettCompensi.
                // 'C' sorts before 'r', then "Retre" before "Retrp", then "Retr" before "Rett".
                this.dcRetCompAltSomme = new DataColumn("RetCompAltSomme", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRetCompAltSomme);
                this.dcRetredAltriComp = new DataColumn("RetredAltriComp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRetredAltriComp);
                this.dcRetrperdip = new DataColumn("Retrperdip", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRetrperdip);
                this.dcRettCompensi = new DataColumn("RettCompensi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRettCompensi);
                this.dcRicvprestIRAP = new DataColumn("RicvprestIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicvprestIRAP);
                // RipContrAssi, like CodSog and TipoIns, is Int16. Its short row property cannot
                // carry a value outside -32768 to 32767.
                this.dcRipContrAssi = new DataColumn("RipContrAssi", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcRipContrAssi);
                this.dcSemplif = new DataColumn("Semplif", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSemplif);
                this.dcSpeTrasCorrVarAum1 = new DataColumn("SpeTrasCorrVarAum1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeTrasCorrVarAum1);
                this.dcSpeTrasCorrVarAum2 = new DataColumn("SpeTrasCorrVarAum2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeTrasCorrVarAum2);
                this.dcSpeTrasCorrVarAum3 = new DataColumn("SpeTrasCorrVarAum3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeTrasCorrVarAum3);
                this.dcSpeTrasCorrVarDim1 = new DataColumn("SpeTrasCorrVarDim1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeTrasCorrVarDim1);
                this.dcSpeTrasCorrVarDim2 = new DataColumn("SpeTrasCorrVarDim2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeTrasCorrVarDim2);
                this.dcSpeTrasCorrVarDim3 = new DataColumn("SpeTrasCorrVarDim3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeTrasCorrVarDim3);
                this.dcSvalPerdCrediti = new DataColumn("SvalPerdCrediti", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSvalPerdCrediti);
                // Sys_NumArc and Sys_NumDic sit near the end only by name order. Sys_NumArc is
                // text, while Sys_NumDic, added next at ordinal 104, is the sole Int32 column,
                // read through GetFieldInt.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcTipoIns = new DataColumn("TipoIns", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoIns);
                this.dcUtilFndRiscOnDed = new DataColumn("UtilFndRiscOnDed", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtilFndRiscOnDed);
                this.dcValProdEsclDoc = new DataColumn("ValProdEsclDoc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcValProdEsclDoc);
                this.dcValProdEsclPat = new DataColumn("ValProdEsclPat", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcValProdEsclPat);
                // VarAumIASIFRS precedes VarAumIASIFRSc1 because it is a prefix of that name.
                this.dcVarAumIASIFRS = new DataColumn("VarAumIASIFRS", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumIASIFRS);
                this.dcVarAumIASIFRSc1 = new DataColumn("VarAumIASIFRSc1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumIASIFRSc1);
                this.dcVarCorsoLavIRAP = new DataColumn("VarCorsoLavIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarCorsoLavIRAP);
                this.dcVarDimIASIFRSc1 = new DataColumn("VarDimIASIFRSc1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimIASIFRSc1);
                // VarDivSucc follows VarDimIASIFRSc1 because "VarDim" and "VarDiv" differ at 'm'
                // (109) versus 'v' (118).
                this.dcVarDivSucc = new DataColumn("VarDivSucc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDivSucc);
                this.dcVarMatPriIndIRAP = new DataColumn("VarMatPriIndIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarMatPriIndIRAP);
                // VarRimLavIRAP is the last column added, at ordinal 115. A column appended after
                // it would take ordinal 116 without moving any other.
                this.dcVarRimLavIRAP = new DataColumn("VarRimLavIRAP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarRimLavIRAP);
            }

            /// <summary>
            /// Reassigns every column field from the Columns collection by name. Each lookup is
            /// independent, so their order does not matter. It is called from ds760_040.InitVars
            /// and from this table's Clone. When a name is missing, the indexer returns null and
            /// the field becomes null; the matching row property then throws ArgumentNullException
            /// from the DataRow indexer.
            /// </summary>
            internal void InitVars()
            {
                // Each string here has to equal the name InitClass gave the column, so renaming a
                // column means editing both places. The row properties need no change, because
                // they read ColumnName from the column object.
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcAcqxProdM1 = base.Columns["AcqxProdM1"];
                this.dcAlRicContAum = base.Columns["AlRicContAum"];
                this.dcAlRicContDim = base.Columns["AlRicContDim"];
                this.dcAltRegAccoRid = base.Columns["AltRegAccoRid"];
                this.dcAltRegImposta = base.Columns["AltRegImposta"];
                this.dcAltRegTotImpo = base.Columns["AltRegTotImpo"];
                this.dcAltVarAumAdStudi = base.Columns["AltVarAumAdStudi"];
                this.dcAltVarAumDivSucc = base.Columns["AltVarAumDivSucc"];
                this.dcAltriRicProvIRAP = base.Columns["AltriRicProvIRAP"];
                this.dcAltriceProvCont = base.Columns["AltriceProvCont"];
                this.dcAmmImmImmIndIRAP = base.Columns["AmmImmImmIndIRAP"];
                this.dcAmmImmMatIndIRAP = base.Columns["AmmImmMatIndIRAP"];
                this.dcAmmIndMarAvv = base.Columns["AmmIndMarAvv"];
                this.dcAmmMarchiAvv = base.Columns["AmmMarchiAvv"];
                this.dcCodSog = base.Columns["CodSog"];
                this.dcCorrAgrM1 = base.Columns["CorrAgrM1"];
                this.dcCosBeniTerziIndIRAP = base.Columns["CosBeniTerziIndIRAP"];
                this.dcCosServAum = base.Columns["CosServAum"];
                this.dcCosServCont = base.Columns["CosServCont"];
                this.dcCosServDim = base.Columns["CosServDim"];
                this.dcCostMatPrimeIndIRAP = base.Columns["CostMatPrimeIndIRAP"];
                this.dcCostiAttEsRettc1 = base.Columns["CostiAttEsRettc1"];
                this.dcCostiLavAssPrec = base.Columns["CostiLavAssPrec"];
                this.dcCostiPrecBis = base.Columns["CostiPrecBis"];
                this.dcCostiServiziIndIRAP = base.Columns["CostiServiziIndIRAP"];
                this.dcCostiart11c1lB = base.Columns["Costiart11c1lB"];
                this.dcDed99AumDiv = base.Columns["Ded99AumDiv"];
                this.dcDedCoopSociali = base.Columns["DedCoopSociali"];
                this.dcDedCosRes = base.Columns["DedCosRes"];
                this.dcDeduzRicercatori = base.Columns["DeduzRicercatori"];
                this.dcForzaQuadro = base.Columns["ForzaQuadro"];
                this.dcIAccDovIR = base.Columns["IAccDovIR"];
                this.dcIAccVerIR = base.Columns["IAccVerIR"];
                this.dcICI = base.Columns["ICI"];
                this.dcIE34DaCont = base.Columns["IE34DaCont"];
                this.dcIIAccDovIR = base.Columns["IIAccDovIR"];
                this.dcIIAccVerIR = base.Columns["IIAccVerIR"];
                this.dcIR24 = base.Columns["IR24"];
                this.dcIS11c1 = base.Columns["IS11c1"];
                this.dcIS11c2 = base.Columns["IS11c2"];
                this.dcIS17DaContab = base.Columns["IS17DaContab"];
                this.dcIS18DaContab = base.Columns["IS18DaContab"];
                this.dcIS1c2 = base.Columns["IS1c2"];
                this.dcIS4DiCui = base.Columns["IS4DiCui"];
                this.dcIS4DiCuiAdd = base.Columns["IS4DiCuiAdd"];
                this.dcIS4c3 = base.Columns["IS4c3"];
                this.dcIS5c2 = base.Columns["IS5c2"];
                this.dcIS9 = base.Columns["IS9"];
                this.dcImp10AltVarDim = base.Columns["Imp10AltVarDim"];
                this.dcImp11AltVarAum = base.Columns["Imp11AltVarAum"];
                this.dcImp11AltVarDim = base.Columns["Imp11AltVarDim"];
                this.dcImp12AltVarAum = base.Columns["Imp12AltVarAum"];
                this.dcImp13AltVarAum = base.Columns["Imp13AltVarAum"];
                this.dcImp14AltVarAum = base.Columns["Imp14AltVarAum"];
                this.dcImp14AltVarDim = base.Columns["Imp14AltVarDim"];
                this.dcImp15AltVarDim = base.Columns["Imp15AltVarDim"];
                this.dcImp16AltVarDim = base.Columns["Imp16AltVarDim"];
                this.dcImp17AltVarDim = base.Columns["Imp17AltVarDim"];
                this.dcImp18AltVarDim = base.Columns["Imp18AltVarDim"];
                this.dcImp19AltVarDim = base.Columns["Imp19AltVarDim"];
                this.dcImp1AltVarAum = base.Columns["Imp1AltVarAum"];
                this.dcImp2AltVarDim = base.Columns["Imp2AltVarDim"];
                this.dcImp3AltVarDim = base.Columns["Imp3AltVarDim"];
                this.dcImp4AltVarAum = base.Columns["Imp4AltVarAum"];
                this.dcImp4AltVarDim = base.Columns["Imp4AltVarDim"];
                this.dcImp5AltVarAum = base.Columns["Imp5AltVarAum"];
                this.dcImp5AltVarDim = base.Columns["Imp5AltVarDim"];
                this.dcImp6AltVarAum = base.Columns["Imp6AltVarAum"];
                this.dcImp6AltVarDim = base.Columns["Imp6AltVarDim"];
                this.dcImp7AltVarDim = base.Columns["Imp7AltVarDim"];
                this.dcImp8AltVarDim = base.Columns["Imp8AltVarDim"];
                this.dcImp9AltVarDim = base.Columns["Imp9AltVarDim"];
                this.dcIncrImmLavintIRAP = base.Columns["IncrImmLavintIRAP"];
                this.dcIntPassivi = base.Columns["IntPassivi"];
                this.dcInteressiPassInd = base.Columns["InteressiPassInd"];
                this.dcLavStag = base.Columns["LavStag"];
                this.dcOneriDivGestIRAP = base.Columns["OneriDivGestIRAP"];
                this.dcOneriFinPrec = base.Columns["OneriFinPrec"];
                this.dcOneriFinPrecBis = base.Columns["OneriFinPrecBis"];
                this.dcPatentAgevPrec = base.Columns["PatentAgevPrec"];
                this.dcPlusvEsclDoc = base.Columns["PlusvEsclDoc"];
                this.dcPlusvEsclPat = base.Columns["PlusvEsclPat"];
                this.dcQuadroChiuso = base.Columns["QuadroChiuso"];
                this.dcQuotaIntLeas = base.Columns["QuotaIntLeas"];
                this.dcReddAssLavDip = base.Columns["ReddAssLavDip"];
                this.dcReddLavAutExArt67 = base.Columns["ReddLavAutExArt67"];
                this.dcReddimpDetforf = base.Columns["ReddimpDetforf"];
                this.dcRetCompAltSomme = base.Columns["RetCompAltSomme"];
                this.dcRetredAltriComp = base.Columns["RetredAltriComp"];
                this.dcRetrperdip = base.Columns["Retrperdip"];
                this.dcRettCompensi = base.Columns["RettCompensi"];
                this.dcRicvprestIRAP = base.Columns["RicvprestIRAP"];
                this.dcRipContrAssi = base.Columns["RipContrAssi"];
                this.dcSemplif = base.Columns["Semplif"];
                this.dcSpeTrasCorrVarAum1 = base.Columns["SpeTrasCorrVarAum1"];
                this.dcSpeTrasCorrVarAum2 = base.Columns["SpeTrasCorrVarAum2"];
                this.dcSpeTrasCorrVarAum3 = base.Columns["SpeTrasCorrVarAum3"];
                this.dcSpeTrasCorrVarDim1 = base.Columns["SpeTrasCorrVarDim1"];
                this.dcSpeTrasCorrVarDim2 = base.Columns["SpeTrasCorrVarDim2"];
                this.dcSpeTrasCorrVarDim3 = base.Columns["SpeTrasCorrVarDim3"];
                this.dcSvalPerdCrediti = base.Columns["SvalPerdCrediti"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTipoIns = base.Columns["TipoIns"];
                this.dcUtilFndRiscOnDed = base.Columns["UtilFndRiscOnDed"];
                this.dcValProdEsclDoc = base.Columns["ValProdEsclDoc"];
                this.dcValProdEsclPat = base.Columns["ValProdEsclPat"];
                this.dcVarAumIASIFRS = base.Columns["VarAumIASIFRS"];
                this.dcVarAumIASIFRSc1 = base.Columns["VarAumIASIFRSc1"];
                this.dcVarCorsoLavIRAP = base.Columns["VarCorsoLavIRAP"];
                this.dcVarDimIASIFRSc1 = base.Columns["VarDimIASIFRSc1"];
                this.dcVarDivSucc = base.Columns["VarDivSucc"];
                this.dcVarMatPriIndIRAP = base.Columns["VarMatPriIndIRAP"];
                // After this last rebind every field points at a column owned by this table
                // instance, which the DataRow indexer in each row property requires.
                this.dcVarRimLavIRAP = base.Columns["VarRimLavIRAP"];
            }

            /// <summary>
            /// These read-only accessors let callers read a column's Ordinal, ColumnName or
            /// DataType, or index a row directly. They return whatever InitVars last left in the
            /// field, which can be null on a clone that lacks that column.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn AcqxProdM1Column
            {
                get { return this.dcAcqxProdM1; }
            }

            public DataColumn AlRicContAumColumn
            {
                get { return this.dcAlRicContAum; }
            }

            /// <summary>
            /// The column object lets a caller read row[AlRicContDimColumn,
            /// DataRowVersion.Original] to get the value from before the last change, which the
            /// typed property does not offer.
            /// </summary>
            public DataColumn AlRicContDimColumn
            {
                get { return this.dcAlRicContDim; }
            }

            public DataColumn AltRegAccoRidColumn
            {
                get { return this.dcAltRegAccoRid; }
            }

            public DataColumn AltRegImpostaColumn
            {
                get { return this.dcAltRegImposta; }
            }

            public DataColumn AltRegTotImpoColumn
            {
                get { return this.dcAltRegTotImpo; }
            }

            public DataColumn AltVarAumAdStudiColumn
            {
                get { return this.dcAltVarAumAdStudi; }
            }

            public DataColumn AltVarAumDivSuccColumn
            {
                get { return this.dcAltVarAumDivSucc; }
            }

            public DataColumn AltriRicProvIRAPColumn
            {
                get { return this.dcAltriRicProvIRAP; }
            }

            public DataColumn AltriceProvContColumn
            {
                get { return this.dcAltriceProvCont; }
            }

            public DataColumn AmmImmImmIndIRAPColumn
            {
                get { return this.dcAmmImmImmIndIRAP; }
            }

            public DataColumn AmmImmMatIndIRAPColumn
            {
                get { return this.dcAmmImmMatIndIRAP; }
            }

            public DataColumn AmmIndMarAvvColumn
            {
                get { return this.dcAmmIndMarAvv; }
            }

            public DataColumn AmmMarchiAvvColumn
            {
                get { return this.dcAmmMarchiAvv; }
            }

            /// <summary>
            /// CodSogColumn.DataType is Int16. Code that writes through the raw DataRow indexer
            /// instead of the typed property must supply a value that fits that type.
            /// </summary>
            public DataColumn CodSogColumn
            {
                get { return this.dcCodSog; }
            }

            public DataColumn CorrAgrM1Column
            {
                get { return this.dcCorrAgrM1; }
            }

            /// <summary>
            /// Passing CosBeniTerziIndIRAPColumn to row.IsNull tells whether the cell holds DBNull,
            /// a check the long property cannot express on its own.
            /// </summary>
            public DataColumn CosBeniTerziIndIRAPColumn
            {
                get { return this.dcCosBeniTerziIndIRAP; }
            }

            public DataColumn CosServAumColumn
            {
                get { return this.dcCosServAum; }
            }

            public DataColumn CosServContColumn
            {
                get { return this.dcCosServCont; }
            }

            public DataColumn CosServDimColumn
            {
                get { return this.dcCosServDim; }
            }

            public DataColumn CostMatPrimeIndIRAPColumn
            {
                get { return this.dcCostMatPrimeIndIRAP; }
            }

            public DataColumn CostiAttEsRettc1Column
            {
                get { return this.dcCostiAttEsRettc1; }
            }

            public DataColumn CostiLavAssPrecColumn
            {
                get { return this.dcCostiLavAssPrec; }
            }

            public DataColumn CostiPrecBisColumn
            {
                get { return this.dcCostiPrecBis; }
            }

            public DataColumn CostiServiziIndIRAPColumn
            {
                get { return this.dcCostiServiziIndIRAP; }
            }

            public DataColumn Costiart11c1lBColumn
            {
                get { return this.dcCostiart11c1lB; }
            }

            public DataColumn Ded99AumDivColumn
            {
                get { return this.dcDed99AumDiv; }
            }

            public DataColumn DedCoopSocialiColumn
            {
                get { return this.dcDedCoopSociali; }
            }

            public DataColumn DedCosResColumn
            {
                get { return this.dcDedCosRes; }
            }

            public DataColumn DeduzRicercatoriColumn
            {
                get { return this.dcDeduzRicercatori; }
            }

            /// <summary>
            /// ForzaQuadroColumn.MaxLength stays at the DataColumn default of -1, meaning unbounded
            /// text, since InitClass sets no limit.
            /// </summary>
            public DataColumn ForzaQuadroColumn
            {
                get { return this.dcForzaQuadro; }
            }

            /// <summary>
            /// IAccDovIRColumn is Decimal. A caller mapping this column to another store should
            /// keep a decimal type, not the Int64 used by most of its neighbours.
            /// </summary>
            public DataColumn IAccDovIRColumn
            {
                get { return this.dcIAccDovIR; }
            }

            public DataColumn IAccVerIRColumn
            {
                get { return this.dcIAccVerIR; }
            }

            public DataColumn ICIColumn
            {
                get { return this.dcICI; }
            }

            public DataColumn IE34DaContColumn
            {
                get { return this.dcIE34DaCont; }
            }

            public DataColumn IIAccDovIRColumn
            {
                get { return this.dcIIAccDovIR; }
            }

            public DataColumn IIAccVerIRColumn
            {
                get { return this.dcIIAccVerIR; }
            }

            public DataColumn IR24Column
            {
                get { return this.dcIR24; }
            }

            public DataColumn IS11c1Column
            {
                get { return this.dcIS11c1; }
            }

            public DataColumn IS11c2Column
            {
                get { return this.dcIS11c2; }
            }

            public DataColumn IS17DaContabColumn
            {
                get { return this.dcIS17DaContab; }
            }

            public DataColumn IS18DaContabColumn
            {
                get { return this.dcIS18DaContab; }
            }

            public DataColumn IS1c2Column
            {
                get { return this.dcIS1c2; }
            }

            public DataColumn IS4DiCuiColumn
            {
                get { return this.dcIS4DiCui; }
            }

            public DataColumn IS4DiCuiAddColumn
            {
                get { return this.dcIS4DiCuiAdd; }
            }

            public DataColumn IS4c3Column
            {
                get { return this.dcIS4c3; }
            }

            public DataColumn IS5c2Column
            {
                get { return this.dcIS5c2; }
            }

            public DataColumn IS9Column
            {
                get { return this.dcIS9; }
            }

            /// <summary>
            /// Imp10AltVarDimColumn.Ordinal is 50, since it is the 51st column InitClass adds.
            /// </summary>
            public DataColumn Imp10AltVarDimColumn
            {
                get { return this.dcImp10AltVarDim; }
            }

            public DataColumn Imp11AltVarAumColumn
            {
                get { return this.dcImp11AltVarAum; }
            }

            public DataColumn Imp11AltVarDimColumn
            {
                get { return this.dcImp11AltVarDim; }
            }

            public DataColumn Imp12AltVarAumColumn
            {
                get { return this.dcImp12AltVarAum; }
            }

            public DataColumn Imp13AltVarAumColumn
            {
                get { return this.dcImp13AltVarAum; }
            }

            public DataColumn Imp14AltVarAumColumn
            {
                get { return this.dcImp14AltVarAum; }
            }

            public DataColumn Imp14AltVarDimColumn
            {
                get { return this.dcImp14AltVarDim; }
            }

            public DataColumn Imp15AltVarDimColumn
            {
                get { return this.dcImp15AltVarDim; }
            }

            public DataColumn Imp16AltVarDimColumn
            {
                get { return this.dcImp16AltVarDim; }
            }

            public DataColumn Imp17AltVarDimColumn
            {
                get { return this.dcImp17AltVarDim; }
            }

            public DataColumn Imp18AltVarDimColumn
            {
                get { return this.dcImp18AltVarDim; }
            }

            public DataColumn Imp19AltVarDimColumn
            {
                get { return this.dcImp19AltVarDim; }
            }

            /// <summary>
            /// Imp1AltVarAumColumn.Ordinal is 62, twelve places after Imp10AltVarDim because of
            /// character-code ordering.
            /// </summary>
            public DataColumn Imp1AltVarAumColumn
            {
                get { return this.dcImp1AltVarAum; }
            }

            public DataColumn Imp2AltVarDimColumn
            {
                get { return this.dcImp2AltVarDim; }
            }

            public DataColumn Imp3AltVarDimColumn
            {
                get { return this.dcImp3AltVarDim; }
            }

            public DataColumn Imp4AltVarAumColumn
            {
                get { return this.dcImp4AltVarAum; }
            }

            public DataColumn Imp4AltVarDimColumn
            {
                get { return this.dcImp4AltVarDim; }
            }

            public DataColumn Imp5AltVarAumColumn
            {
                get { return this.dcImp5AltVarAum; }
            }

            public DataColumn Imp5AltVarDimColumn
            {
                get { return this.dcImp5AltVarDim; }
            }

            public DataColumn Imp6AltVarAumColumn
            {
                get { return this.dcImp6AltVarAum; }
            }

            public DataColumn Imp6AltVarDimColumn
            {
                get { return this.dcImp6AltVarDim; }
            }

            public DataColumn Imp7AltVarDimColumn
            {
                get { return this.dcImp7AltVarDim; }
            }

            public DataColumn Imp8AltVarDimColumn
            {
                get { return this.dcImp8AltVarDim; }
            }

            public DataColumn Imp9AltVarDimColumn
            {
                get { return this.dcImp9AltVarDim; }
            }

            public DataColumn IncrImmLavintIRAPColumn
            {
                get { return this.dcIncrImmLavintIRAP; }
            }

            /// <summary>
            /// A reference obtained here and held across a Clone still points at the original
            /// table's column, not at the copy's; fetch it again from the copy.
            /// </summary>
            public DataColumn IntPassiviColumn
            {
                get { return this.dcIntPassivi; }
            }

            public DataColumn InteressiPassIndColumn
            {
                get { return this.dcInteressiPassInd; }
            }

            public DataColumn LavStagColumn
            {
                get { return this.dcLavStag; }
            }

            public DataColumn OneriDivGestIRAPColumn
            {
                get { return this.dcOneriDivGestIRAP; }
            }

            public DataColumn OneriFinPrecColumn
            {
                get { return this.dcOneriFinPrec; }
            }

            public DataColumn OneriFinPrecBisColumn
            {
                get { return this.dcOneriFinPrecBis; }
            }

            public DataColumn PatentAgevPrecColumn
            {
                get { return this.dcPatentAgevPrec; }
            }

            public DataColumn PlusvEsclDocColumn
            {
                get { return this.dcPlusvEsclDoc; }
            }

            public DataColumn PlusvEsclPatColumn
            {
                get { return this.dcPlusvEsclPat; }
            }

            public DataColumn QuadroChiusoColumn
            {
                get { return this.dcQuadroChiuso; }
            }

            public DataColumn QuotaIntLeasColumn
            {
                get { return this.dcQuotaIntLeas; }
            }

            public DataColumn ReddAssLavDipColumn
            {
                get { return this.dcReddAssLavDip; }
            }

            public DataColumn ReddLavAutExArt67Column
            {
                get { return this.dcReddLavAutExArt67; }
            }

            public DataColumn ReddimpDetforfColumn
            {
                get { return this.dcReddimpDetforf; }
            }

            public DataColumn RetCompAltSommeColumn
            {
                get { return this.dcRetCompAltSomme; }
            }

            public DataColumn RetredAltriCompColumn
            {
                get { return this.dcRetredAltriComp; }
            }

            public DataColumn RetrperdipColumn
            {
                get { return this.dcRetrperdip; }
            }

            public DataColumn RettCompensiColumn
            {
                get { return this.dcRettCompensi; }
            }

            public DataColumn RicvprestIRAPColumn
            {
                get { return this.dcRicvprestIRAP; }
            }

            public DataColumn RipContrAssiColumn
            {
                get { return this.dcRipContrAssi; }
            }

            public DataColumn SemplifColumn
            {
                get { return this.dcSemplif; }
            }

            public DataColumn SpeTrasCorrVarAum1Column
            {
                get { return this.dcSpeTrasCorrVarAum1; }
            }

            public DataColumn SpeTrasCorrVarAum2Column
            {
                get { return this.dcSpeTrasCorrVarAum2; }
            }

            public DataColumn SpeTrasCorrVarAum3Column
            {
                get { return this.dcSpeTrasCorrVarAum3; }
            }

            public DataColumn SpeTrasCorrVarDim1Column
            {
                get { return this.dcSpeTrasCorrVarDim1; }
            }

            public DataColumn SpeTrasCorrVarDim2Column
            {
                get { return this.dcSpeTrasCorrVarDim2; }
            }

            public DataColumn SpeTrasCorrVarDim3Column
            {
                get { return this.dcSpeTrasCorrVarDim3; }
            }

            public DataColumn SvalPerdCreditiColumn
            {
                get { return this.dcSvalPerdCrediti; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            /// <summary>
            /// Sys_NumDicColumn is the only Int32 column, at ordinal 104; TipoIns follows at 105.
            /// </summary>
            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn TipoInsColumn
            {
                get { return this.dcTipoIns; }
            }

            public DataColumn UtilFndRiscOnDedColumn
            {
                get { return this.dcUtilFndRiscOnDed; }
            }

            public DataColumn ValProdEsclDocColumn
            {
                get { return this.dcValProdEsclDoc; }
            }

            public DataColumn ValProdEsclPatColumn
            {
                get { return this.dcValProdEsclPat; }
            }

            public DataColumn VarAumIASIFRSColumn
            {
                get { return this.dcVarAumIASIFRS; }
            }

            public DataColumn VarAumIASIFRSc1Column
            {
                get { return this.dcVarAumIASIFRSc1; }
            }

            public DataColumn VarCorsoLavIRAPColumn
            {
                get { return this.dcVarCorsoLavIRAP; }
            }

            public DataColumn VarDimIASIFRSc1Column
            {
                get { return this.dcVarDimIASIFRSc1; }
            }

            public DataColumn VarDivSuccColumn
            {
                get { return this.dcVarDivSucc; }
            }

            public DataColumn VarMatPriIndIRAPColumn
            {
                get { return this.dcVarMatPriIndIRAP; }
            }

            /// <summary>
            /// Last accessor. Like the others it has no setter, so a column field can be replaced
            /// only through InitVars.
            /// </summary>
            public DataColumn VarRimLavIRAPColumn
            {
                get { return this.dcVarRimLavIRAP; }
            }

            /// <summary>
            /// Counts every row in Rows, including rows marked Deleted, which stay in the
            /// collection until AcceptChanges. Count can therefore exceed the number of rows a
            /// caller would treat as live.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Valid indexes run from 0 to Count - 1; outside that range DataRowCollection throws
            /// IndexOutOfRangeException. The cast holds for any row of this table because
            /// NewRowFromBuilder creates only _760_040Row. A returned row may be in Deleted state,
            /// and reading its fields then fails.
            /// </summary>
            public _760_040Row this[int index]
            {
                get { return (_760_040Row)this.Rows[index]; }
            }

            /// <summary>
            /// DataTable.Clone copies the columns but no rows, and it builds the copy's Columns
            /// collection itself. The copy's fields are therefore rebound by name before it is
            /// returned; without that, its row properties would index with column objects of
            /// another table and throw ArgumentException.
            /// </summary>
            public override DataTable Clone()
            {
                _760_040DataTable cln = (_760_040DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row is detached: it has every column, each holding DBNull, but Count does
            /// not include it until it is passed to Add_760_040Row. The cast holds because
            /// DataTable.NewRow builds rows through NewRowFromBuilder.
            /// </summary>
            public _760_040Row New_760_040Row()
            {
                return (_760_040Row)this.NewRow();
            }

            /// <summary>
            /// Rows.Add throws ArgumentNullException for null and ArgumentException when the row
            /// already belongs to this table or to another. A row created by another table's
            /// New_760_040Row therefore cannot be added here. A successfully added row has state
            /// Added.
            /// </summary>
            public void Add_760_040Row(_760_040Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Non-generic enumeration over Rows, so a foreach loop with a _760_040Row variable
            /// casts each item. Rows in Deleted state are yielded as well.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// DataTable calls this whenever it needs a row object, so rows from NewRow and from
            /// loading alike are _760_040Row. This is what makes the casts in the indexer and in
            /// New_760_040Row hold.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_040Row(builder);
            }

            /// <summary>
            /// Reports the row class to DataTable. It has to name the same class that
            /// NewRowFromBuilder instantiates.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_040Row);
            }
        }

        public partial class _760_040Row : DataRowBase
        {
            /// <summary>
            /// Cached owning table, set once in the constructor. A DataRow never moves to another
            /// table, so the reference stays valid for the row's life and saves a cast on every
            /// property access.
            /// </summary>
            private _760_040DataTable dt760_040;

            internal _760_040Row(DataRowBuilder rb) : base(rb)
            {
                // Table is already set by the DataRow base constructor from the builder. The cast
                // holds because only _760_040DataTable creates rows of this class.
                this.dt760_040 = (_760_040DataTable)this.Table;
            }

            /// <summary>
            /// Each property reads or writes its cell by DataColumn object, never by name. The
            /// getter does no DBNull check of its own: the raw cell, which may be DBNull, goes
            /// straight to a DataRowBase helper chosen by type, together with the column name.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_040.ChiaveCustomColumn], this.dt760_040.ChiaveCustomColumn.ColumnName); }
                set
                {
                    // The setter works in three steps. It fetches the current cell content, lets
                    // SetField take that content by reference together with the new value and the
                    // column name, then stores whatever objValue holds afterwards.
                    object objValue = this[this.dt760_040.ChiaveCustomColumn];
                    // Because objValue is passed by ref, SetField can replace it. If SetField
                    // throws, the write below is never reached and the cell keeps its previous
                    // content.
                    this.SetField(ref objValue, value, this.dt760_040.ChiaveCustomColumn.ColumnName);
                    // Every assignment through the DataRow indexer raises the table's
                    // ColumnChanging and ColumnChanged events, so handlers see each property
                    // write.
                    this[this.dt760_040.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// ChiavePadre uses the same string getter as ChiaveCustom. No uniqueness or
            /// primary-key constraint is declared on either key column in this class, so duplicate
            /// values are not rejected here.
            /// </summary>
            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_040.ChiavePadreColumn], this.dt760_040.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_040.ChiavePadreColumn.ColumnName);
                    this[this.dt760_040.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// First long property. The getter calls GetFieldlong with a trailing false, as every
            /// long property here does. The cell is Int64, so the property type and the column type
            /// agree, and neither may change alone.
            /// </summary>
            public long AcqxProdM1
            {
                get { return this.GetFieldlong(this[this.dt760_040.AcqxProdM1Column], this.dt760_040.AcqxProdM1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AcqxProdM1Column];
                    this.SetField(ref objValue, value, this.dt760_040.AcqxProdM1Column.ColumnName);
                    this[this.dt760_040.AcqxProdM1Column] = objValue;
                }
            }

            /// <summary>
            /// Each property names its column accessor in five places: twice in the getter and
            /// three times in the setter. When a property is copied for a new column, all five must
            /// be replaced, or it will read one column and write another.
            /// </summary>
            public long AlRicContAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.AlRicContAumColumn], this.dt760_040.AlRicContAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AlRicContAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AlRicContAumColumn.ColumnName);
                    this[this.dt760_040.AlRicContAumColumn] = objValue;
                }
            }

            public long AlRicContDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.AlRicContDimColumn], this.dt760_040.AlRicContDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AlRicContDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AlRicContDimColumn.ColumnName);
                    this[this.dt760_040.AlRicContDimColumn] = objValue;
                }
            }

            /// <summary>
            /// AltRegAccoRid, AltRegImposta and AltRegTotImpo are three independent Int64 cells; no
            /// property here derives one from another.
            /// </summary>
            public long AltRegAccoRid
            {
                get { return this.GetFieldlong(this[this.dt760_040.AltRegAccoRidColumn], this.dt760_040.AltRegAccoRidColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AltRegAccoRidColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AltRegAccoRidColumn.ColumnName);
                    this[this.dt760_040.AltRegAccoRidColumn] = objValue;
                }
            }

            public long AltRegImposta
            {
                get { return this.GetFieldlong(this[this.dt760_040.AltRegImpostaColumn], this.dt760_040.AltRegImpostaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AltRegImpostaColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AltRegImpostaColumn.ColumnName);
                    this[this.dt760_040.AltRegImpostaColumn] = objValue;
                }
            }

            public long AltRegTotImpo
            {
                get { return this.GetFieldlong(this[this.dt760_040.AltRegTotImpoColumn], this.dt760_040.AltRegTotImpoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AltRegTotImpoColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AltRegTotImpoColumn.ColumnName);
                    this[this.dt760_040.AltRegTotImpoColumn] = objValue;
                }
            }

            public long AltVarAumAdStudi
            {
                get { return this.GetFieldlong(this[this.dt760_040.AltVarAumAdStudiColumn], this.dt760_040.AltVarAumAdStudiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AltVarAumAdStudiColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AltVarAumAdStudiColumn.ColumnName);
                    this[this.dt760_040.AltVarAumAdStudiColumn] = objValue;
                }
            }

            public long AltVarAumDivSucc
            {
                get { return this.GetFieldlong(this[this.dt760_040.AltVarAumDivSuccColumn], this.dt760_040.AltVarAumDivSuccColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AltVarAumDivSuccColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AltVarAumDivSuccColumn.ColumnName);
                    this[this.dt760_040.AltVarAumDivSuccColumn] = objValue;
                }
            }

            /// <summary>
            /// Getters and setters also work on a detached row from New_760_040Row, so a row can be
            /// filled completely before Add_760_040Row puts it in the table.
            /// </summary>
            public long AltriRicProvIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.AltriRicProvIRAPColumn], this.dt760_040.AltriRicProvIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AltriRicProvIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AltriRicProvIRAPColumn.ColumnName);
                    this[this.dt760_040.AltriRicProvIRAPColumn] = objValue;
                }
            }

            public long AltriceProvCont
            {
                get { return this.GetFieldlong(this[this.dt760_040.AltriceProvContColumn], this.dt760_040.AltriceProvContColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AltriceProvContColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AltriceProvContColumn.ColumnName);
                    this[this.dt760_040.AltriceProvContColumn] = objValue;
                }
            }

            /// <summary>
            /// On a row in Deleted state the DataRow indexer throws DeletedRowInaccessibleException
            /// before GetFieldlong runs, because the indexer argument is evaluated first.
            /// </summary>
            public long AmmImmImmIndIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.AmmImmImmIndIRAPColumn], this.dt760_040.AmmImmImmIndIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AmmImmImmIndIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AmmImmImmIndIRAPColumn.ColumnName);
                    this[this.dt760_040.AmmImmImmIndIRAPColumn] = objValue;
                }
            }

            public long AmmImmMatIndIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.AmmImmMatIndIRAPColumn], this.dt760_040.AmmImmMatIndIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AmmImmMatIndIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AmmImmMatIndIRAPColumn.ColumnName);
                    this[this.dt760_040.AmmImmMatIndIRAPColumn] = objValue;
                }
            }

            public long AmmIndMarAvv
            {
                get { return this.GetFieldlong(this[this.dt760_040.AmmIndMarAvvColumn], this.dt760_040.AmmIndMarAvvColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AmmIndMarAvvColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AmmIndMarAvvColumn.ColumnName);
                    this[this.dt760_040.AmmIndMarAvvColumn] = objValue;
                }
            }

            public long AmmMarchiAvv
            {
                get { return this.GetFieldlong(this[this.dt760_040.AmmMarchiAvvColumn], this.dt760_040.AmmMarchiAvvColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.AmmMarchiAvvColumn];
                    this.SetField(ref objValue, value, this.dt760_040.AmmMarchiAvvColumn.ColumnName);
                    this[this.dt760_040.AmmMarchiAvvColumn] = objValue;
                }
            }

            /// <summary>
            /// CodSog is short because its column is Int16. Its getter uses GetFieldShort, which,
            /// unlike GetFieldlong, takes no third argument.
            /// </summary>
            public short CodSog
            {
                get { return this.GetFieldShort(this[this.dt760_040.CodSogColumn], this.dt760_040.CodSogColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.CodSogColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CodSogColumn.ColumnName);
                    this[this.dt760_040.CodSogColumn] = objValue;
                }
            }

            /// <summary>
            /// CorrAgrM1's getter passes ColumnName rather than a literal, so the name that reaches
            /// GetFieldlong always follows the column, even after a rename in InitClass.
            /// </summary>
            public long CorrAgrM1
            {
                get { return this.GetFieldlong(this[this.dt760_040.CorrAgrM1Column], this.dt760_040.CorrAgrM1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CorrAgrM1Column];
                    this.SetField(ref objValue, value, this.dt760_040.CorrAgrM1Column.ColumnName);
                    this[this.dt760_040.CorrAgrM1Column] = objValue;
                }
            }

            public long CosBeniTerziIndIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.CosBeniTerziIndIRAPColumn], this.dt760_040.CosBeniTerziIndIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CosBeniTerziIndIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CosBeniTerziIndIRAPColumn.ColumnName);
                    this[this.dt760_040.CosBeniTerziIndIRAPColumn] = objValue;
                }
            }

            /// <summary>
            /// CosServAum, CosServCont and CosServDim follow the same name order as their columns;
            /// the order of properties has no effect on behaviour.
            /// </summary>
            public long CosServAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.CosServAumColumn], this.dt760_040.CosServAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CosServAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CosServAumColumn.ColumnName);
                    this[this.dt760_040.CosServAumColumn] = objValue;
                }
            }

            /// <summary>
            /// The getter reads the row's default version. Between BeginEdit and EndEdit it returns
            /// the proposed value written by the setter; otherwise it returns the current value.
            /// </summary>
            public long CosServCont
            {
                get { return this.GetFieldlong(this[this.dt760_040.CosServContColumn], this.dt760_040.CosServContColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CosServContColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CosServContColumn.ColumnName);
                    this[this.dt760_040.CosServContColumn] = objValue;
                }
            }

            public long CosServDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.CosServDimColumn], this.dt760_040.CosServDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CosServDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CosServDimColumn.ColumnName);
                    this[this.dt760_040.CosServDimColumn] = objValue;
                }
            }

            public long CostMatPrimeIndIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.CostMatPrimeIndIRAPColumn], this.dt760_040.CostMatPrimeIndIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CostMatPrimeIndIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CostMatPrimeIndIRAPColumn.ColumnName);
                    this[this.dt760_040.CostMatPrimeIndIRAPColumn] = objValue;
                }
            }

            public long CostiAttEsRettc1
            {
                get { return this.GetFieldlong(this[this.dt760_040.CostiAttEsRettc1Column], this.dt760_040.CostiAttEsRettc1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CostiAttEsRettc1Column];
                    this.SetField(ref objValue, value, this.dt760_040.CostiAttEsRettc1Column.ColumnName);
                    this[this.dt760_040.CostiAttEsRettc1Column] = objValue;
                }
            }

            /// <summary>
            /// A value written by this setter can be undone with RejectChanges, which restores the
            /// row's original values, or made permanent with AcceptChanges. The setter itself
            /// commits nothing.
            /// </summary>
            public long CostiLavAssPrec
            {
                get { return this.GetFieldlong(this[this.dt760_040.CostiLavAssPrecColumn], this.dt760_040.CostiLavAssPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CostiLavAssPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CostiLavAssPrecColumn.ColumnName);
                    this[this.dt760_040.CostiLavAssPrecColumn] = objValue;
                }
            }

            public long CostiPrecBis
            {
                get { return this.GetFieldlong(this[this.dt760_040.CostiPrecBisColumn], this.dt760_040.CostiPrecBisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CostiPrecBisColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CostiPrecBisColumn.ColumnName);
                    this[this.dt760_040.CostiPrecBisColumn] = objValue;
                }
            }

            public long CostiServiziIndIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.CostiServiziIndIRAPColumn], this.dt760_040.CostiServiziIndIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.CostiServiziIndIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.CostiServiziIndIRAPColumn.ColumnName);
                    this[this.dt760_040.CostiServiziIndIRAPColumn] = objValue;
                }
            }

            /// <summary>
            /// Costiart11c1lB keeps its mixed case exactly. The property reaches its column through
            /// the accessor, not by name, so the property, accessor and column names match only by
            /// convention.
            /// </summary>
            public long Costiart11c1lB
            {
                get { return this.GetFieldlong(this[this.dt760_040.Costiart11c1lBColumn], this.dt760_040.Costiart11c1lBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Costiart11c1lBColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Costiart11c1lBColumn.ColumnName);
                    this[this.dt760_040.Costiart11c1lBColumn] = objValue;
                }
            }

            /// <summary>
            /// If a ColumnChanging handler throws during the write, the exception leaves the setter
            /// after SetField has already run.
            /// </summary>
            public long Ded99AumDiv
            {
                get { return this.GetFieldlong(this[this.dt760_040.Ded99AumDivColumn], this.dt760_040.Ded99AumDivColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Ded99AumDivColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Ded99AumDivColumn.ColumnName);
                    this[this.dt760_040.Ded99AumDivColumn] = objValue;
                }
            }

            public long DedCoopSociali
            {
                get { return this.GetFieldlong(this[this.dt760_040.DedCoopSocialiColumn], this.dt760_040.DedCoopSocialiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.DedCoopSocialiColumn];
                    this.SetField(ref objValue, value, this.dt760_040.DedCoopSocialiColumn.ColumnName);
                    this[this.dt760_040.DedCoopSocialiColumn] = objValue;
                }
            }

            public long DedCosRes
            {
                get { return this.GetFieldlong(this[this.dt760_040.DedCosResColumn], this.dt760_040.DedCosResColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.DedCosResColumn];
                    this.SetField(ref objValue, value, this.dt760_040.DedCosResColumn.ColumnName);
                    this[this.dt760_040.DedCosResColumn] = objValue;
                }
            }

            public long DeduzRicercatori
            {
                get { return this.GetFieldlong(this[this.dt760_040.DeduzRicercatoriColumn], this.dt760_040.DeduzRicercatoriColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.DeduzRicercatoriColumn];
                    this.SetField(ref objValue, value, this.dt760_040.DeduzRicercatoriColumn.ColumnName);
                    this[this.dt760_040.DeduzRicercatoriColumn] = objValue;
                }
            }

            /// <summary>
            /// ForzaQuadro is one of the six string properties. GetFieldString receives the raw
            /// cell, so a DBNull cell and an empty string reach it as different inputs.
            /// </summary>
            public string ForzaQuadro
            {
                get { return this.GetFieldString(this[this.dt760_040.ForzaQuadroColumn], this.dt760_040.ForzaQuadroColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.ForzaQuadroColumn];
                    this.SetField(ref objValue, value, this.dt760_040.ForzaQuadroColumn.ColumnName);
                    this[this.dt760_040.ForzaQuadroColumn] = objValue;
                }
            }

            /// <summary>
            /// IAccDovIR is decimal and uses GetFieldDec with a trailing false, matching the false
            /// passed to GetFieldlong. The four decimal properties are the only ones whose cells
            /// keep fractional digits.
            /// </summary>
            public decimal IAccDovIR
            {
                get { return this.GetFieldDec(this[this.dt760_040.IAccDovIRColumn], this.dt760_040.IAccDovIRColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IAccDovIRColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IAccDovIRColumn.ColumnName);
                    this[this.dt760_040.IAccDovIRColumn] = objValue;
                }
            }

            public decimal IAccVerIR
            {
                get { return this.GetFieldDec(this[this.dt760_040.IAccVerIRColumn], this.dt760_040.IAccVerIRColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IAccVerIRColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IAccVerIRColumn.ColumnName);
                    this[this.dt760_040.IAccVerIRColumn] = objValue;
                }
            }

            public long ICI
            {
                get { return this.GetFieldlong(this[this.dt760_040.ICIColumn], this.dt760_040.ICIColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.ICIColumn];
                    this.SetField(ref objValue, value, this.dt760_040.ICIColumn.ColumnName);
                    this[this.dt760_040.ICIColumn] = objValue;
                }
            }

            /// <summary>
            /// After Add_760_040Row and AcceptChanges, a write through this setter moves the row
            /// from Unchanged to Modified, so GetChanges then includes it.
            /// </summary>
            public long IE34DaCont
            {
                get { return this.GetFieldlong(this[this.dt760_040.IE34DaContColumn], this.dt760_040.IE34DaContColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IE34DaContColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IE34DaContColumn.ColumnName);
                    this[this.dt760_040.IE34DaContColumn] = objValue;
                }
            }

            /// <summary>
            /// IIAccDovIR differs from IAccDovIR only in the column it binds. Both are Decimal, so
            /// copying one into the other needs no conversion.
            /// </summary>
            public decimal IIAccDovIR
            {
                get { return this.GetFieldDec(this[this.dt760_040.IIAccDovIRColumn], this.dt760_040.IIAccDovIRColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IIAccDovIRColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IIAccDovIRColumn.ColumnName);
                    this[this.dt760_040.IIAccDovIRColumn] = objValue;
                }
            }

            public decimal IIAccVerIR
            {
                get { return this.GetFieldDec(this[this.dt760_040.IIAccVerIRColumn], this.dt760_040.IIAccVerIRColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IIAccVerIRColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IIAccVerIRColumn.ColumnName);
                    this[this.dt760_040.IIAccVerIRColumn] = objValue;
                }
            }

            public long IR24
            {
                get { return this.GetFieldlong(this[this.dt760_040.IR24Column], this.dt760_040.IR24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IR24Column];
                    this.SetField(ref objValue, value, this.dt760_040.IR24Column.ColumnName);
                    this[this.dt760_040.IR24Column] = objValue;
                }
            }

            /// <summary>
            /// Setting the same value twice still goes through SetField and a cell write each time,
            /// because the setter makes no comparison of its own.
            /// </summary>
            public long IS11c1
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS11c1Column], this.dt760_040.IS11c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS11c1Column];
                    this.SetField(ref objValue, value, this.dt760_040.IS11c1Column.ColumnName);
                    this[this.dt760_040.IS11c1Column] = objValue;
                }
            }

            public long IS11c2
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS11c2Column], this.dt760_040.IS11c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS11c2Column];
                    this.SetField(ref objValue, value, this.dt760_040.IS11c2Column.ColumnName);
                    this[this.dt760_040.IS11c2Column] = objValue;
                }
            }

            public long IS17DaContab
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS17DaContabColumn], this.dt760_040.IS17DaContabColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS17DaContabColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IS17DaContabColumn.ColumnName);
                    this[this.dt760_040.IS17DaContabColumn] = objValue;
                }
            }

            public long IS18DaContab
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS18DaContabColumn], this.dt760_040.IS18DaContabColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS18DaContabColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IS18DaContabColumn.ColumnName);
                    this[this.dt760_040.IS18DaContabColumn] = objValue;
                }
            }

            public long IS1c2
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS1c2Column], this.dt760_040.IS1c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS1c2Column];
                    this.SetField(ref objValue, value, this.dt760_040.IS1c2Column.ColumnName);
                    this[this.dt760_040.IS1c2Column] = objValue;
                }
            }

            public long IS4DiCui
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS4DiCuiColumn], this.dt760_040.IS4DiCuiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS4DiCuiColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IS4DiCuiColumn.ColumnName);
                    this[this.dt760_040.IS4DiCuiColumn] = objValue;
                }
            }

            public long IS4DiCuiAdd
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS4DiCuiAddColumn], this.dt760_040.IS4DiCuiAddColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS4DiCuiAddColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IS4DiCuiAddColumn.ColumnName);
                    this[this.dt760_040.IS4DiCuiAddColumn] = objValue;
                }
            }

            public long IS4c3
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS4c3Column], this.dt760_040.IS4c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS4c3Column];
                    this.SetField(ref objValue, value, this.dt760_040.IS4c3Column.ColumnName);
                    this[this.dt760_040.IS4c3Column] = objValue;
                }
            }

            public long IS5c2
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS5c2Column], this.dt760_040.IS5c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS5c2Column];
                    this.SetField(ref objValue, value, this.dt760_040.IS5c2Column.ColumnName);
                    this[this.dt760_040.IS5c2Column] = objValue;
                }
            }

            /// <summary>
            /// IS9 and the other long setters accept any long. The setter applies no range or sign
            /// check before handing the value to SetField.
            /// </summary>
            public long IS9
            {
                get { return this.GetFieldlong(this[this.dt760_040.IS9Column], this.dt760_040.IS9Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IS9Column];
                    this.SetField(ref objValue, value, this.dt760_040.IS9Column.ColumnName);
                    this[this.dt760_040.IS9Column] = objValue;
                }
            }

            /// <summary>
            /// Imp10AltVarDim through Imp9AltVarDim repeat one pattern in the same name order as
            /// InitClass, so Imp10 to Imp19 come before Imp1AltVarAum and Imp2AltVarDim.
            /// </summary>
            public long Imp10AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp10AltVarDimColumn], this.dt760_040.Imp10AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp10AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp10AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp10AltVarDimColumn] = objValue;
                }
            }

            public long Imp11AltVarAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp11AltVarAumColumn], this.dt760_040.Imp11AltVarAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp11AltVarAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp11AltVarAumColumn.ColumnName);
                    this[this.dt760_040.Imp11AltVarAumColumn] = objValue;
                }
            }

            public long Imp11AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp11AltVarDimColumn], this.dt760_040.Imp11AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp11AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp11AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp11AltVarDimColumn] = objValue;
                }
            }

            public long Imp12AltVarAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp12AltVarAumColumn], this.dt760_040.Imp12AltVarAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp12AltVarAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp12AltVarAumColumn.ColumnName);
                    this[this.dt760_040.Imp12AltVarAumColumn] = objValue;
                }
            }

            public long Imp13AltVarAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp13AltVarAumColumn], this.dt760_040.Imp13AltVarAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp13AltVarAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp13AltVarAumColumn.ColumnName);
                    this[this.dt760_040.Imp13AltVarAumColumn] = objValue;
                }
            }

            public long Imp14AltVarAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp14AltVarAumColumn], this.dt760_040.Imp14AltVarAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp14AltVarAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp14AltVarAumColumn.ColumnName);
                    this[this.dt760_040.Imp14AltVarAumColumn] = objValue;
                }
            }

            public long Imp14AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp14AltVarDimColumn], this.dt760_040.Imp14AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp14AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp14AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp14AltVarDimColumn] = objValue;
                }
            }

            public long Imp15AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp15AltVarDimColumn], this.dt760_040.Imp15AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp15AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp15AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp15AltVarDimColumn] = objValue;
                }
            }

            public long Imp16AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp16AltVarDimColumn], this.dt760_040.Imp16AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp16AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp16AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp16AltVarDimColumn] = objValue;
                }
            }

            public long Imp17AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp17AltVarDimColumn], this.dt760_040.Imp17AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp17AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp17AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp17AltVarDimColumn] = objValue;
                }
            }

            public long Imp18AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp18AltVarDimColumn], this.dt760_040.Imp18AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp18AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp18AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp18AltVarDimColumn] = objValue;
                }
            }

            public long Imp19AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp19AltVarDimColumn], this.dt760_040.Imp19AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp19AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp19AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp19AltVarDimColumn] = objValue;
                }
            }

            public long Imp1AltVarAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp1AltVarAumColumn], this.dt760_040.Imp1AltVarAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp1AltVarAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp1AltVarAumColumn.ColumnName);
                    this[this.dt760_040.Imp1AltVarAumColumn] = objValue;
                }
            }

            public long Imp2AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp2AltVarDimColumn], this.dt760_040.Imp2AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp2AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp2AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp2AltVarDimColumn] = objValue;
                }
            }

            public long Imp3AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp3AltVarDimColumn], this.dt760_040.Imp3AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp3AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp3AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp3AltVarDimColumn] = objValue;
                }
            }

            public long Imp4AltVarAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp4AltVarAumColumn], this.dt760_040.Imp4AltVarAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp4AltVarAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp4AltVarAumColumn.ColumnName);
                    this[this.dt760_040.Imp4AltVarAumColumn] = objValue;
                }
            }

            public long Imp4AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp4AltVarDimColumn], this.dt760_040.Imp4AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp4AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp4AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp4AltVarDimColumn] = objValue;
                }
            }

            public long Imp5AltVarAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp5AltVarAumColumn], this.dt760_040.Imp5AltVarAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp5AltVarAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp5AltVarAumColumn.ColumnName);
                    this[this.dt760_040.Imp5AltVarAumColumn] = objValue;
                }
            }

            public long Imp5AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp5AltVarDimColumn], this.dt760_040.Imp5AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp5AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp5AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp5AltVarDimColumn] = objValue;
                }
            }

            public long Imp6AltVarAum
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp6AltVarAumColumn], this.dt760_040.Imp6AltVarAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp6AltVarAumColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp6AltVarAumColumn.ColumnName);
                    this[this.dt760_040.Imp6AltVarAumColumn] = objValue;
                }
            }

            public long Imp6AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp6AltVarDimColumn], this.dt760_040.Imp6AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp6AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp6AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp6AltVarDimColumn] = objValue;
                }
            }

            public long Imp7AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp7AltVarDimColumn], this.dt760_040.Imp7AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp7AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp7AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp7AltVarDimColumn] = objValue;
                }
            }

            public long Imp8AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp8AltVarDimColumn], this.dt760_040.Imp8AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp8AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp8AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp8AltVarDimColumn] = objValue;
                }
            }

            public long Imp9AltVarDim
            {
                get { return this.GetFieldlong(this[this.dt760_040.Imp9AltVarDimColumn], this.dt760_040.Imp9AltVarDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.Imp9AltVarDimColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Imp9AltVarDimColumn.ColumnName);
                    this[this.dt760_040.Imp9AltVarDimColumn] = objValue;
                }
            }

            public long IncrImmLavintIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.IncrImmLavintIRAPColumn], this.dt760_040.IncrImmLavintIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IncrImmLavintIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IncrImmLavintIRAPColumn.ColumnName);
                    this[this.dt760_040.IncrImmLavintIRAPColumn] = objValue;
                }
            }

            /// <summary>
            /// IntPassivi and InteressiPassInd are separate Int64 cells; writing one never touches
            /// the other.
            /// </summary>
            public long IntPassivi
            {
                get { return this.GetFieldlong(this[this.dt760_040.IntPassiviColumn], this.dt760_040.IntPassiviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.IntPassiviColumn];
                    this.SetField(ref objValue, value, this.dt760_040.IntPassiviColumn.ColumnName);
                    this[this.dt760_040.IntPassiviColumn] = objValue;
                }
            }

            public long InteressiPassInd
            {
                get { return this.GetFieldlong(this[this.dt760_040.InteressiPassIndColumn], this.dt760_040.InteressiPassIndColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.InteressiPassIndColumn];
                    this.SetField(ref objValue, value, this.dt760_040.InteressiPassIndColumn.ColumnName);
                    this[this.dt760_040.InteressiPassIndColumn] = objValue;
                }
            }

            public long LavStag
            {
                get { return this.GetFieldlong(this[this.dt760_040.LavStagColumn], this.dt760_040.LavStagColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.LavStagColumn];
                    this.SetField(ref objValue, value, this.dt760_040.LavStagColumn.ColumnName);
                    this[this.dt760_040.LavStagColumn] = objValue;
                }
            }

            public long OneriDivGestIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.OneriDivGestIRAPColumn], this.dt760_040.OneriDivGestIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.OneriDivGestIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.OneriDivGestIRAPColumn.ColumnName);
                    this[this.dt760_040.OneriDivGestIRAPColumn] = objValue;
                }
            }

            public long OneriFinPrec
            {
                get { return this.GetFieldlong(this[this.dt760_040.OneriFinPrecColumn], this.dt760_040.OneriFinPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.OneriFinPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_040.OneriFinPrecColumn.ColumnName);
                    this[this.dt760_040.OneriFinPrecColumn] = objValue;
                }
            }

            public long OneriFinPrecBis
            {
                get { return this.GetFieldlong(this[this.dt760_040.OneriFinPrecBisColumn], this.dt760_040.OneriFinPrecBisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.OneriFinPrecBisColumn];
                    this.SetField(ref objValue, value, this.dt760_040.OneriFinPrecBisColumn.ColumnName);
                    this[this.dt760_040.OneriFinPrecBisColumn] = objValue;
                }
            }

            public long PatentAgevPrec
            {
                get { return this.GetFieldlong(this[this.dt760_040.PatentAgevPrecColumn], this.dt760_040.PatentAgevPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.PatentAgevPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_040.PatentAgevPrecColumn.ColumnName);
                    this[this.dt760_040.PatentAgevPrecColumn] = objValue;
                }
            }

            public long PlusvEsclDoc
            {
                get { return this.GetFieldlong(this[this.dt760_040.PlusvEsclDocColumn], this.dt760_040.PlusvEsclDocColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.PlusvEsclDocColumn];
                    this.SetField(ref objValue, value, this.dt760_040.PlusvEsclDocColumn.ColumnName);
                    this[this.dt760_040.PlusvEsclDocColumn] = objValue;
                }
            }

            public long PlusvEsclPat
            {
                get { return this.GetFieldlong(this[this.dt760_040.PlusvEsclPatColumn], this.dt760_040.PlusvEsclPatColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.PlusvEsclPatColumn];
                    this.SetField(ref objValue, value, this.dt760_040.PlusvEsclPatColumn.ColumnName);
                    this[this.dt760_040.PlusvEsclPatColumn] = objValue;
                }
            }

            /// <summary>
            /// QuadroChiuso is text. Like every string property, its setter hands the string,
            /// possibly null, straight to SetField with no null check of its own.
            /// </summary>
            public string QuadroChiuso
            {
                get { return this.GetFieldString(this[this.dt760_040.QuadroChiusoColumn], this.dt760_040.QuadroChiusoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.QuadroChiusoColumn];
                    this.SetField(ref objValue, value, this.dt760_040.QuadroChiusoColumn.ColumnName);
                    this[this.dt760_040.QuadroChiusoColumn] = objValue;
                }
            }

            public long QuotaIntLeas
            {
                get { return this.GetFieldlong(this[this.dt760_040.QuotaIntLeasColumn], this.dt760_040.QuotaIntLeasColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.QuotaIntLeasColumn];
                    this.SetField(ref objValue, value, this.dt760_040.QuotaIntLeasColumn.ColumnName);
                    this[this.dt760_040.QuotaIntLeasColumn] = objValue;
                }
            }

            /// <summary>
            /// ReddAssLavDip, ReddLavAutExArt67 and ReddimpDetforf appear in the order set by 'A'
            /// &lt; 'L' &lt; 'i' at their fifth character.
            /// </summary>
            public long ReddAssLavDip
            {
                get { return this.GetFieldlong(this[this.dt760_040.ReddAssLavDipColumn], this.dt760_040.ReddAssLavDipColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.ReddAssLavDipColumn];
                    this.SetField(ref objValue, value, this.dt760_040.ReddAssLavDipColumn.ColumnName);
                    this[this.dt760_040.ReddAssLavDipColumn] = objValue;
                }
            }

            public long ReddLavAutExArt67
            {
                get { return this.GetFieldlong(this[this.dt760_040.ReddLavAutExArt67Column], this.dt760_040.ReddLavAutExArt67Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.ReddLavAutExArt67Column];
                    this.SetField(ref objValue, value, this.dt760_040.ReddLavAutExArt67Column.ColumnName);
                    this[this.dt760_040.ReddLavAutExArt67Column] = objValue;
                }
            }

            public long ReddimpDetforf
            {
                get { return this.GetFieldlong(this[this.dt760_040.ReddimpDetforfColumn], this.dt760_040.ReddimpDetforfColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.ReddimpDetforfColumn];
                    this.SetField(ref objValue, value, this.dt760_040.ReddimpDetforfColumn.ColumnName);
                    this[this.dt760_040.ReddimpDetforfColumn] = objValue;
                }
            }

            public long RetCompAltSomme
            {
                get { return this.GetFieldlong(this[this.dt760_040.RetCompAltSommeColumn], this.dt760_040.RetCompAltSommeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.RetCompAltSommeColumn];
                    this.SetField(ref objValue, value, this.dt760_040.RetCompAltSommeColumn.ColumnName);
                    this[this.dt760_040.RetCompAltSommeColumn] = objValue;
                }
            }

            public long RetredAltriComp
            {
                get { return this.GetFieldlong(this[this.dt760_040.RetredAltriCompColumn], this.dt760_040.RetredAltriCompColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.RetredAltriCompColumn];
                    this.SetField(ref objValue, value, this.dt760_040.RetredAltriCompColumn.ColumnName);
                    this[this.dt760_040.RetredAltriCompColumn] = objValue;
                }
            }

            public long Retrperdip
            {
                get { return this.GetFieldlong(this[this.dt760_040.RetrperdipColumn], this.dt760_040.RetrperdipColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.RetrperdipColumn];
                    this.SetField(ref objValue, value, this.dt760_040.RetrperdipColumn.ColumnName);
                    this[this.dt760_040.RetrperdipColumn] = objValue;
                }
            }

            public long RettCompensi
            {
                get { return this.GetFieldlong(this[this.dt760_040.RettCompensiColumn], this.dt760_040.RettCompensiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.RettCompensiColumn];
                    this.SetField(ref objValue, value, this.dt760_040.RettCompensiColumn.ColumnName);
                    this[this.dt760_040.RettCompensiColumn] = objValue;
                }
            }

            public long RicvprestIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.RicvprestIRAPColumn], this.dt760_040.RicvprestIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.RicvprestIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.RicvprestIRAPColumn.ColumnName);
                    this[this.dt760_040.RicvprestIRAPColumn] = objValue;
                }
            }

            /// <summary>
            /// RipContrAssi, like CodSog and TipoIns, is short. A caller holding an int must cast,
            /// and values outside -32768 to 32767 cannot be passed at all.
            /// </summary>
            public short RipContrAssi
            {
                get { return this.GetFieldShort(this[this.dt760_040.RipContrAssiColumn], this.dt760_040.RipContrAssiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.RipContrAssiColumn];
                    this.SetField(ref objValue, value, this.dt760_040.RipContrAssiColumn.ColumnName);
                    this[this.dt760_040.RipContrAssiColumn] = objValue;
                }
            }

            /// <summary>
            /// Semplif is a plain string property; nothing in this class restricts it to particular
            /// values.
            /// </summary>
            public string Semplif
            {
                get { return this.GetFieldString(this[this.dt760_040.SemplifColumn], this.dt760_040.SemplifColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.SemplifColumn];
                    this.SetField(ref objValue, value, this.dt760_040.SemplifColumn.ColumnName);
                    this[this.dt760_040.SemplifColumn] = objValue;
                }
            }

            /// <summary>
            /// SpeTrasCorrVarAum1 to 3 and SpeTrasCorrVarDim1 to 3 are six separate columns, not an
            /// array, so code that handles all of them must name each property.
            /// </summary>
            public long SpeTrasCorrVarAum1
            {
                get { return this.GetFieldlong(this[this.dt760_040.SpeTrasCorrVarAum1Column], this.dt760_040.SpeTrasCorrVarAum1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.SpeTrasCorrVarAum1Column];
                    this.SetField(ref objValue, value, this.dt760_040.SpeTrasCorrVarAum1Column.ColumnName);
                    this[this.dt760_040.SpeTrasCorrVarAum1Column] = objValue;
                }
            }

            public long SpeTrasCorrVarAum2
            {
                get { return this.GetFieldlong(this[this.dt760_040.SpeTrasCorrVarAum2Column], this.dt760_040.SpeTrasCorrVarAum2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.SpeTrasCorrVarAum2Column];
                    this.SetField(ref objValue, value, this.dt760_040.SpeTrasCorrVarAum2Column.ColumnName);
                    this[this.dt760_040.SpeTrasCorrVarAum2Column] = objValue;
                }
            }

            public long SpeTrasCorrVarAum3
            {
                get { return this.GetFieldlong(this[this.dt760_040.SpeTrasCorrVarAum3Column], this.dt760_040.SpeTrasCorrVarAum3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.SpeTrasCorrVarAum3Column];
                    this.SetField(ref objValue, value, this.dt760_040.SpeTrasCorrVarAum3Column.ColumnName);
                    this[this.dt760_040.SpeTrasCorrVarAum3Column] = objValue;
                }
            }

            public long SpeTrasCorrVarDim1
            {
                get { return this.GetFieldlong(this[this.dt760_040.SpeTrasCorrVarDim1Column], this.dt760_040.SpeTrasCorrVarDim1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.SpeTrasCorrVarDim1Column];
                    this.SetField(ref objValue, value, this.dt760_040.SpeTrasCorrVarDim1Column.ColumnName);
                    this[this.dt760_040.SpeTrasCorrVarDim1Column] = objValue;
                }
            }

            public long SpeTrasCorrVarDim2
            {
                get { return this.GetFieldlong(this[this.dt760_040.SpeTrasCorrVarDim2Column], this.dt760_040.SpeTrasCorrVarDim2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.SpeTrasCorrVarDim2Column];
                    this.SetField(ref objValue, value, this.dt760_040.SpeTrasCorrVarDim2Column.ColumnName);
                    this[this.dt760_040.SpeTrasCorrVarDim2Column] = objValue;
                }
            }

            public long SpeTrasCorrVarDim3
            {
                get { return this.GetFieldlong(this[this.dt760_040.SpeTrasCorrVarDim3Column], this.dt760_040.SpeTrasCorrVarDim3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.SpeTrasCorrVarDim3Column];
                    this.SetField(ref objValue, value, this.dt760_040.SpeTrasCorrVarDim3Column.ColumnName);
                    this[this.dt760_040.SpeTrasCorrVarDim3Column] = objValue;
                }
            }

            public long SvalPerdCrediti
            {
                get { return this.GetFieldlong(this[this.dt760_040.SvalPerdCreditiColumn], this.dt760_040.SvalPerdCreditiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.SvalPerdCreditiColumn];
                    this.SetField(ref objValue, value, this.dt760_040.SvalPerdCreditiColumn.ColumnName);
                    this[this.dt760_040.SvalPerdCreditiColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumArc is text and Sys_NumDic, next, is int, so a caller copying one into the
            /// other has to convert explicitly.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_040.Sys_NumArcColumn], this.dt760_040.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_040.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Sys_NumDic is the only int property and the only one read through GetFieldInt; its
            /// column is Int32.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_040.Sys_NumDicColumn], this.dt760_040.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_040.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_040.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// TipoIns is the last short property. Its Int16 column and GetFieldShort getter match
            /// CodSog and RipContrAssi.
            /// </summary>
            public short TipoIns
            {
                get { return this.GetFieldShort(this[this.dt760_040.TipoInsColumn], this.dt760_040.TipoInsColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_040.TipoInsColumn];
                    this.SetField(ref objValue, value, this.dt760_040.TipoInsColumn.ColumnName);
                    this[this.dt760_040.TipoInsColumn] = objValue;
                }
            }

            public long UtilFndRiscOnDed
            {
                get { return this.GetFieldlong(this[this.dt760_040.UtilFndRiscOnDedColumn], this.dt760_040.UtilFndRiscOnDedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.UtilFndRiscOnDedColumn];
                    this.SetField(ref objValue, value, this.dt760_040.UtilFndRiscOnDedColumn.ColumnName);
                    this[this.dt760_040.UtilFndRiscOnDedColumn] = objValue;
                }
            }

            /// <summary>
            /// ValProdEsclDoc and ValProdEsclPat are separate Int64 cells whose properties differ
            /// only in the column accessor they use.
            /// </summary>
            public long ValProdEsclDoc
            {
                get { return this.GetFieldlong(this[this.dt760_040.ValProdEsclDocColumn], this.dt760_040.ValProdEsclDocColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.ValProdEsclDocColumn];
                    this.SetField(ref objValue, value, this.dt760_040.ValProdEsclDocColumn.ColumnName);
                    this[this.dt760_040.ValProdEsclDocColumn] = objValue;
                }
            }

            public long ValProdEsclPat
            {
                get { return this.GetFieldlong(this[this.dt760_040.ValProdEsclPatColumn], this.dt760_040.ValProdEsclPatColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.ValProdEsclPatColumn];
                    this.SetField(ref objValue, value, this.dt760_040.ValProdEsclPatColumn.ColumnName);
                    this[this.dt760_040.ValProdEsclPatColumn] = objValue;
                }
            }

            public long VarAumIASIFRS
            {
                get { return this.GetFieldlong(this[this.dt760_040.VarAumIASIFRSColumn], this.dt760_040.VarAumIASIFRSColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.VarAumIASIFRSColumn];
                    this.SetField(ref objValue, value, this.dt760_040.VarAumIASIFRSColumn.ColumnName);
                    this[this.dt760_040.VarAumIASIFRSColumn] = objValue;
                }
            }

            public long VarAumIASIFRSc1
            {
                get { return this.GetFieldlong(this[this.dt760_040.VarAumIASIFRSc1Column], this.dt760_040.VarAumIASIFRSc1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.VarAumIASIFRSc1Column];
                    this.SetField(ref objValue, value, this.dt760_040.VarAumIASIFRSc1Column.ColumnName);
                    this[this.dt760_040.VarAumIASIFRSc1Column] = objValue;
                }
            }

            public long VarCorsoLavIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.VarCorsoLavIRAPColumn], this.dt760_040.VarCorsoLavIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.VarCorsoLavIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.VarCorsoLavIRAPColumn.ColumnName);
                    this[this.dt760_040.VarCorsoLavIRAPColumn] = objValue;
                }
            }

            public long VarDimIASIFRSc1
            {
                get { return this.GetFieldlong(this[this.dt760_040.VarDimIASIFRSc1Column], this.dt760_040.VarDimIASIFRSc1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.VarDimIASIFRSc1Column];
                    this.SetField(ref objValue, value, this.dt760_040.VarDimIASIFRSc1Column.ColumnName);
                    this[this.dt760_040.VarDimIASIFRSc1Column] = objValue;
                }
            }

            public long VarDivSucc
            {
                get { return this.GetFieldlong(this[this.dt760_040.VarDivSuccColumn], this.dt760_040.VarDivSuccColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.VarDivSuccColumn];
                    this.SetField(ref objValue, value, this.dt760_040.VarDivSuccColumn.ColumnName);
                    this[this.dt760_040.VarDivSuccColumn] = objValue;
                }
            }

            public long VarMatPriIndIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.VarMatPriIndIRAPColumn], this.dt760_040.VarMatPriIndIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.VarMatPriIndIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.VarMatPriIndIRAPColumn.ColumnName);
                    this[this.dt760_040.VarMatPriIndIRAPColumn] = objValue;
                }
            }

            /// <summary>
            /// Last property of the row. Adding a column takes a field, a pair of lines in
            /// InitClass, a line in InitVars, an accessor and a property like this one: five edits
            /// that must all name the same column.
            /// </summary>
            public long VarRimLavIRAP
            {
                get { return this.GetFieldlong(this[this.dt760_040.VarRimLavIRAPColumn], this.dt760_040.VarRimLavIRAPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_040.VarRimLavIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_040.VarRimLavIRAPColumn.ColumnName);
                    this[this.dt760_040.VarRimLavIRAPColumn] = objValue;
                }
            }
        }
    }
}
