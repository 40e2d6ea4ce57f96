// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class dsAnagrafica760 : DataSetBase
    {
        /// <summary>
        /// Cached reference to the parent table. It is set in InitClass and fetched again by name
        /// in InitVars, so a copy made by Clone holds its own table.
        /// </summary>
        private _760_001DataTable dt760_001;
        /// <summary>
        /// Child table linked to 760_001 by the relation "760_001760_088".
        /// </summary>
        private _760_088DataTable dt760_088;
        /// <summary>
        /// Second child table, linked to 760_001 by "760_001760_100". It uses the same parent key
        /// columns as 760_088.
        /// </summary>
        private _760_100DataTable dt760_100;

        /// <summary>
        /// Once the constructor returns, all three tables and both relations exist, so the table
        /// properties are non-null.
        /// </summary>
        public dsAnagrafica760() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            // Sets the name that WriteXml uses as the root element.
            this.DataSetName = "dsAnagrafica760";
            // The parent table comes first because both relations below read its KeyDic and
            // Sys_NumArc columns.
            this.dt760_001 = new _760_001DataTable();
            base.Tables.Add(this.dt760_001);
            // Each table must be in Tables before a relation refers to it. A DataRelation needs
            // its parent and child tables in the same DataSet, so adding the relation earlier
            // would throw.
            this.dt760_088 = new _760_088DataTable();
            base.Tables.Add(this.dt760_088);
            // The third table is added last, so all three are present before the relations are
            // built.
            this.dt760_100 = new _760_100DataTable();
            base.Tables.Add(this.dt760_100);
            // Links each 760_088 row to the 760_001 row with the same key pair: (ChiavePadre,
            // Sys_NumArc) matches (KeyDic, Sys_NumArc). The constructor also adds a
            // ForeignKeyConstraint to 760_088 and reuses the unique constraint Uqc760_001 on the
            // parent. Example: parent ("K1","A1") accepts a child ("K1","C1","A1"), while a child
            // with Sys_NumArc "A2" fails on Add with InvalidConstraintException.
            this.Relations.Add(new DataRelation("760_001760_088", new DataColumn[] { this.dt760_001.KeyDicColumn, this.dt760_001.Sys_NumArcColumn }, new DataColumn[] { this.dt760_088.ChiavePadreColumn, this.dt760_088.Sys_NumArcColumn }));
            // Same link for 760_100. The default Cascade rules apply to both relations: deleting a
            // 760_001 row marks its children in both tables Deleted, and changing its KeyDic from
            // "K1" to "K2" rewrites ChiavePadre in every child from "K1" to "K2".
            this.Relations.Add(new DataRelation("760_001760_100", new DataColumn[] { this.dt760_001.KeyDicColumn, this.dt760_001.Sys_NumArcColumn }, new DataColumn[] { this.dt760_100.ChiavePadreColumn, this.dt760_100.Sys_NumArcColumn }));
        }

        /// <summary>
        /// Binds the three cached fields again after Tables has been rebuilt, as in Clone. Each
        /// lookup is by table name, and a missing table leaves its field null and skips its nested
        /// InitVars.
        /// </summary>
        internal void InitVars()
        {
            // The cast throws InvalidCastException if a table named "760_001" exists but is not a
            // _760_001DataTable.
            this.dt760_001 = (_760_001DataTable)base.Tables["760_001"];
            if (this.dt760_001 != null) this.dt760_001.InitVars();
            // Checked separately from 760_001, so a set holding only some of the tables still gets
            // its present tables bound.
            this.dt760_088 = (_760_088DataTable)base.Tables["760_088"];
            if (this.dt760_088 != null) this.dt760_088.InitVars();
            // Same treatment for the last table. Its column fields are refreshed only when the
            // table is found.
            this.dt760_100 = (_760_100DataTable)base.Tables["760_100"];
            if (this.dt760_100 != null) this.dt760_100.InitVars();
        }

        /// <summary>
        /// The base copy brings the schema, constraints and relations but no rows. InitVars then
        /// points the typed fields at the copy's tables.
        /// </summary>
        public override DataSet Clone()
        {
            dsAnagrafica760 cln = (dsAnagrafica760)base.Clone();
            // Without this call, the copy's properties would return tables that are not in the
            // copy's Tables collection.
            cln.InitVars();
            return cln;
        }

        /// <summary>
        /// Returns the cached parent table. Callers can reach its children with
        /// GetChildRows("760_001760_088") or GetChildRows("760_001760_100") on one of its rows.
        /// </summary>
        public _760_001DataTable _760_001
        {
            get { return this.dt760_001; }
        }

        /// <summary>
        /// Returns the cached 760_088 table. A row from it finds its parent with
        /// GetParentRow("760_001760_088").
        /// </summary>
        public _760_088DataTable _760_088
        {
            get { return this.dt760_088; }
        }

        /// <summary>
        /// Returns the cached 760_100 table, the second child of 760_001.
        /// </summary>
        public _760_100DataTable _760_100
        {
            get { return this.dt760_100; }
        }

        public partial class _760_001DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// Together with dcSys_NumArc, this column forms the primary key of 760_001 and the
            /// parent side of both relations.
            /// </summary>
            private DataColumn dcKeyDic;
            private DataColumn dcCanoneRAI;
            private DataColumn dcCapFis;
            private DataColumn dcCapLeg;
            /// <summary>
            /// First of a numbered series: the unnumbered column is the first slot and 2 to 5
            /// follow. The same five-slot pattern repeats for CodComNasInc, CodComResInc,
            /// CodFisInc, CognomeInc, ComNasInc, ComResInc, DatNasInc, IndResInc, NomeInc,
            /// ProNasInc, ProResInc, SessoInc, TelefonoInc and TipoSoggInc. The table ties no slot
            /// to any other.
            /// </summary>
            private DataColumn dcCapResInc;
            private DataColumn dcCapResInc2;
            private DataColumn dcCapResInc3;
            private DataColumn dcCapResInc4;
            private DataColumn dcCapResInc5;
            private DataColumn dcCodAnag;
            private DataColumn dcCodCarR;
            private DataColumn dcCodComFis;
            private DataColumn dcCodComLeg;
            private DataColumn dcCodComNasInc;
            private DataColumn dcCodComNasInc2;
            private DataColumn dcCodComNasInc3;
            private DataColumn dcCodComNasInc4;
            private DataColumn dcCodComNasInc5;
            /// <summary>
            /// The columns ending in R (CodCarR, CodComNasR, CodFisR, CognomeR, ComNasR, DatCarR,
            /// DatNasR, NomeR, ProNasR, SessoR, TelefonoR) form a single group with no numbered
            /// copies.
            /// </summary>
            private DataColumn dcCodComNasR;
            private DataColumn dcCodComResInc;
            private DataColumn dcCodComResInc2;
            private DataColumn dcCodComResInc3;
            private DataColumn dcCodComResInc4;
            private DataColumn dcCodComResInc5;
            private DataColumn dcCodFis;
            private DataColumn dcCodFisInc;
            private DataColumn dcCodFisInc2;
            private DataColumn dcCodFisInc3;
            private DataColumn dcCodFisInc4;
            private DataColumn dcCodFisInc5;
            private DataColumn dcCodFisR;
            private DataColumn dcCodFisSocDic_IRAP;
            private DataColumn dcCodReg_Irap;
            private DataColumn dcCodSetAtt;
            private DataColumn dcCognomeInc;
            private DataColumn dcCognomeInc2;
            private DataColumn dcCognomeInc3;
            private DataColumn dcCognomeInc4;
            private DataColumn dcCognomeInc5;
            private DataColumn dcCognomeR;
            private DataColumn dcComFis;
            private DataColumn dcComLeg;
            private DataColumn dcComNasInc;
            private DataColumn dcComNasInc2;
            private DataColumn dcComNasInc3;
            private DataColumn dcComNasInc4;
            private DataColumn dcComNasInc5;
            private DataColumn dcComNasR;
            private DataColumn dcComResInc;
            private DataColumn dcComResInc2;
            private DataColumn dcComResInc3;
            private DataColumn dcComResInc4;
            private DataColumn dcComResInc5;
            private DataColumn dcCorrIntParz770;
            private DataColumn dcDatAppBil;
            private DataColumn dcDatCarR;
            private DataColumn dcDatFinProc_IRAP;
            private DataColumn dcDatIniProc_IRAP;
            private DataColumn dcDatNasInc;
            private DataColumn dcDatNasInc2;
            private DataColumn dcDatNasInc3;
            private DataColumn dcDatNasInc4;
            private DataColumn dcDatNasInc5;
            private DataColumn dcDatNasR;
            private DataColumn dcDatTermine;
            private DataColumn dcDenom1;
            private DataColumn dcDenom2;
            private DataColumn dcEMail;
            private DataColumn dcEnteAss;
            private DataColumn dcEntiPubblici;
            private DataColumn dcEventiEcc;
            private DataColumn dcFax;
            private DataColumn dcFinPer;
            /// <summary>
            /// A plain string column named FindByKey. It holds data and is not used by the
            /// FindByKey lookup method, which searches on KeyDic and Sys_NumArc.
            /// </summary>
            private DataColumn dcFindByKey;
            private DataColumn dcFisFus;
            private DataColumn dcForzaDati;
            private DataColumn dcGrandiContr;
            private DataColumn dcIndFis;
            private DataColumn dcIndLeg;
            private DataColumn dcIndResInc;
            private DataColumn dcIndResInc2;
            private DataColumn dcIndResInc3;
            private DataColumn dcIndResInc4;
            private DataColumn dcIndResInc5;
            private DataColumn dcIniPer;
            private DataColumn dcKeyCodFis;
            private DataColumn dcKeyRagSoc;
            private DataColumn dcNatura;
            private DataColumn dcNoTerm_IRAP;
            private DataColumn dcNomeInc;
            private DataColumn dcNomeInc2;
            private DataColumn dcNomeInc3;
            private DataColumn dcNomeInc4;
            private DataColumn dcNomeInc5;
            private DataColumn dcNomeR;
            private DataColumn dcOnlus;
            private DataColumn dcParIva;
            private DataColumn dcPrgTipoDichCNM;
            private DataColumn dcPrgTipoDichIrap;
            private DataColumn dcPrgTipoDichRed;
            private DataColumn dcProFis;
            private DataColumn dcProLeg;
            private DataColumn dcProNasInc;
            private DataColumn dcProNasInc2;
            private DataColumn dcProNasInc3;
            private DataColumn dcProNasInc4;
            private DataColumn dcProNasInc5;
            private DataColumn dcProNasR;
            private DataColumn dcProResInc;
            private DataColumn dcProResInc2;
            private DataColumn dcProResInc3;
            private DataColumn dcProResInc4;
            private DataColumn dcProResInc5;
            private DataColumn dcReddIrap;
            private DataColumn dcRegione;
            private DataColumn dcSessoInc;
            private DataColumn dcSessoInc2;
            private DataColumn dcSessoInc3;
            private DataColumn dcSessoInc4;
            private DataColumn dcSessoInc5;
            private DataColumn dcSessoR;
            private DataColumn dcSimulazione;
            private DataColumn dcSituaz;
            private DataColumn dcSituazCM;
            private DataColumn dcSocEnte;
            private DataColumn dcStato;
            private DataColumn dcStatoPost;
            private DataColumn dcSubIns;
            /// <summary>
            /// The second key column, shared with both child tables through the relations. A child
            /// row matches its parent only when this value is equal on both sides.
            /// </summary>
            private DataColumn dcSys_NumArc;
            private DataColumn dcTelefonoInc;
            private DataColumn dcTelefonoInc2;
            private DataColumn dcTelefonoInc3;
            private DataColumn dcTelefonoInc4;
            private DataColumn dcTelefonoInc5;
            private DataColumn dcTelefonoR;
            private DataColumn dcTelefonoS;
            private DataColumn dcTipoDich;
            private DataColumn dcTipoDichSemp770;
            private DataColumn dcTipoDich_CNM;
            private DataColumn dcTipoDich_IRAP;
            private DataColumn dcTipoSoggInc;
            private DataColumn dcTipoSoggInc2;
            private DataColumn dcTipoSoggInc3;
            private DataColumn dcTipoSoggInc4;
            private DataColumn dcTipoSoggInc5;
            private DataColumn dcVarFis;
            private DataColumn dcVarLeg;

            /// <summary>
            /// The internal constructor builds the columns and the primary-key constraint. The name
            /// "760_001" is the one InitVars looks up.
            /// </summary>
            internal _760_001DataTable() : base("760_001")
            {
                this.InitClass();
                // Same database name and update order 0 as the two child tables and as the table
                // in ds760_470.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Columns get their ordinals in the order they are added here. The unique constraint
            /// is added last because it needs its columns already in this table.
            /// </summary>
            private void InitClass()
            {
                // KeyDic is a String column with no default value. As a primary-key column it
                // becomes non-nullable once the constraint at the end is added.
                this.dcKeyDic = new DataColumn("KeyDic", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcKeyDic);
                // An Int16 column read through GetFieldShort. Storing 40000 through the untyped
                // indexer throws ArgumentException, because the value does not fit the column
                // type.
                this.dcCanoneRAI = new DataColumn("CanoneRAI", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCanoneRAI);
                // String columns here set no MaxLength, so the table accepts text of any length in
                // memory.
                this.dcCapFis = new DataColumn("CapFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapFis);
                this.dcCapLeg = new DataColumn("CapLeg", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapLeg);
                // The first slot of the CapResInc series. CapResInc2 to CapResInc5 below are
                // separate columns with the same type.
                this.dcCapResInc = new DataColumn("CapResInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapResInc);
                this.dcCapResInc2 = new DataColumn("CapResInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapResInc2);
                this.dcCapResInc3 = new DataColumn("CapResInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapResInc3);
                this.dcCapResInc4 = new DataColumn("CapResInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapResInc4);
                this.dcCapResInc5 = new DataColumn("CapResInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapResInc5);
                // CodAnag is a plain String column. It is not part of any key or constraint.
                this.dcCodAnag = new DataColumn("CodAnag", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodAnag);
                // CodCarR is stored as Int16, while its companion DatCarR is a String column. The
                // two are not interchangeable.
                this.dcCodCarR = new DataColumn("CodCarR", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCodCarR);
                // CodComFis and CodComLeg are String columns, while ComFis and ComLeg further down
                // are Decimal columns. Each pair uses a different getter on the row.
                this.dcCodComFis = new DataColumn("CodComFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComFis);
                this.dcCodComLeg = new DataColumn("CodComLeg", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComLeg);
                this.dcCodComNasInc = new DataColumn("CodComNasInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComNasInc);
                this.dcCodComNasInc2 = new DataColumn("CodComNasInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComNasInc2);
                this.dcCodComNasInc3 = new DataColumn("CodComNasInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComNasInc3);
                this.dcCodComNasInc4 = new DataColumn("CodComNasInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComNasInc4);
                this.dcCodComNasInc5 = new DataColumn("CodComNasInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComNasInc5);
                this.dcCodComNasR = new DataColumn("CodComNasR", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComNasR);
                this.dcCodComResInc = new DataColumn("CodComResInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComResInc);
                this.dcCodComResInc2 = new DataColumn("CodComResInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComResInc2);
                this.dcCodComResInc3 = new DataColumn("CodComResInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComResInc3);
                this.dcCodComResInc4 = new DataColumn("CodComResInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComResInc4);
                this.dcCodComResInc5 = new DataColumn("CodComResInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodComResInc5);
                // CodFis is not part of the key. The same value may appear on any number of rows.
                this.dcCodFis = new DataColumn("CodFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFis);
                this.dcCodFisInc = new DataColumn("CodFisInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFisInc);
                this.dcCodFisInc2 = new DataColumn("CodFisInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFisInc2);
                this.dcCodFisInc3 = new DataColumn("CodFisInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFisInc3);
                this.dcCodFisInc4 = new DataColumn("CodFisInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFisInc4);
                this.dcCodFisInc5 = new DataColumn("CodFisInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFisInc5);
                this.dcCodFisR = new DataColumn("CodFisR", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFisR);
                // The columns ending in _IRAP or _Irap are ordinary columns with no link to any
                // constraint. Like the others, they are read through the accessor that matches
                // their type.
                this.dcCodFisSocDic_IRAP = new DataColumn("CodFisSocDic_IRAP", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodFisSocDic_IRAP);
                this.dcCodReg_Irap = new DataColumn("CodReg_Irap", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodReg_Irap);
                // CodSetAtt is an Int16 column, read with GetFieldShort.
                this.dcCodSetAtt = new DataColumn("CodSetAtt", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCodSetAtt);
                this.dcCognomeInc = new DataColumn("CognomeInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCognomeInc);
                this.dcCognomeInc2 = new DataColumn("CognomeInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCognomeInc2);
                this.dcCognomeInc3 = new DataColumn("CognomeInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCognomeInc3);
                this.dcCognomeInc4 = new DataColumn("CognomeInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCognomeInc4);
                this.dcCognomeInc5 = new DataColumn("CognomeInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCognomeInc5);
                this.dcCognomeR = new DataColumn("CognomeR", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCognomeR);
                // The first Decimal column. Its row property reads it with GetFieldDec and passes
                // false as an extra flag; every Decimal property in this row passes the same flag.
                this.dcComFis = new DataColumn("ComFis", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComFis);
                this.dcComLeg = new DataColumn("ComLeg", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComLeg);
                this.dcComNasInc = new DataColumn("ComNasInc", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComNasInc);
                this.dcComNasInc2 = new DataColumn("ComNasInc2", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComNasInc2);
                this.dcComNasInc3 = new DataColumn("ComNasInc3", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComNasInc3);
                this.dcComNasInc4 = new DataColumn("ComNasInc4", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComNasInc4);
                this.dcComNasInc5 = new DataColumn("ComNasInc5", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComNasInc5);
                this.dcComNasR = new DataColumn("ComNasR", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComNasR);
                this.dcComResInc = new DataColumn("ComResInc", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComResInc);
                this.dcComResInc2 = new DataColumn("ComResInc2", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComResInc2);
                this.dcComResInc3 = new DataColumn("ComResInc3", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComResInc3);
                this.dcComResInc4 = new DataColumn("ComResInc4", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComResInc4);
                this.dcComResInc5 = new DataColumn("ComResInc5", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcComResInc5);
                // The 770 suffix here and in TipoDichSemp770 is part of the name; both columns are
                // plain String columns.
                this.dcCorrIntParz770 = new DataColumn("CorrIntParz770", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCorrIntParz770);
                // The Dat* columns are String, not DateTime, so the table does no date checking.
                // Any text, including an empty string, is stored as given.
                this.dcDatAppBil = new DataColumn("DatAppBil", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatAppBil);
                this.dcDatCarR = new DataColumn("DatCarR", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatCarR);
                // DatFinProc_IRAP and DatIniProc_IRAP are two separate String columns. No rule in
                // the table orders one against the other.
                this.dcDatFinProc_IRAP = new DataColumn("DatFinProc_IRAP", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatFinProc_IRAP);
                this.dcDatIniProc_IRAP = new DataColumn("DatIniProc_IRAP", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatIniProc_IRAP);
                this.dcDatNasInc = new DataColumn("DatNasInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatNasInc);
                this.dcDatNasInc2 = new DataColumn("DatNasInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatNasInc2);
                this.dcDatNasInc3 = new DataColumn("DatNasInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatNasInc3);
                this.dcDatNasInc4 = new DataColumn("DatNasInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatNasInc4);
                this.dcDatNasInc5 = new DataColumn("DatNasInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatNasInc5);
                this.dcDatNasR = new DataColumn("DatNasR", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatNasR);
                this.dcDatTermine = new DataColumn("DatTermine", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatTermine);
                // Denom1 and Denom2 are two independent String columns. Nothing here joins them.
                this.dcDenom1 = new DataColumn("Denom1", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDenom1);
                this.dcDenom2 = new DataColumn("Denom2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDenom2);
                this.dcEMail = new DataColumn("EMail", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcEMail);
                this.dcEnteAss = new DataColumn("EnteAss", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEnteAss);
                this.dcEntiPubblici = new DataColumn("EntiPubblici", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcEntiPubblici);
                // EventiEcc is an Int16 column.
                this.dcEventiEcc = new DataColumn("EventiEcc", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcEventiEcc);
                this.dcFax = new DataColumn("Fax", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcFax);
                this.dcFinPer = new DataColumn("FinPer", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcFinPer);
                // This column shares its name with the FindByKey method but is plain data. Writing
                // to it does not change lookups.
                this.dcFindByKey = new DataColumn("FindByKey", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcFindByKey);
                this.dcFisFus = new DataColumn("FisFus", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcFisFus);
                // ForzaDati, like the other flag-named columns of type String, holds text. The
                // table does not limit the values it accepts.
                this.dcForzaDati = new DataColumn("ForzaDati", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaDati);
                this.dcGrandiContr = new DataColumn("GrandiContr", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcGrandiContr);
                this.dcIndFis = new DataColumn("IndFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndFis);
                this.dcIndLeg = new DataColumn("IndLeg", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndLeg);
                this.dcIndResInc = new DataColumn("IndResInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndResInc);
                this.dcIndResInc2 = new DataColumn("IndResInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndResInc2);
                this.dcIndResInc3 = new DataColumn("IndResInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndResInc3);
                this.dcIndResInc4 = new DataColumn("IndResInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndResInc4);
                this.dcIndResInc5 = new DataColumn("IndResInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndResInc5);
                // IniPer and FinPer are both String columns. The table sets no ordering rule
                // between them.
                this.dcIniPer = new DataColumn("IniPer", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIniPer);
                // KeyCodFis and KeyRagSoc are not in any constraint despite their names. Only
                // KeyDic and Sys_NumArc form the key.
                this.dcKeyCodFis = new DataColumn("KeyCodFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcKeyCodFis);
                this.dcKeyRagSoc = new DataColumn("KeyRagSoc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcKeyRagSoc);
                // Natura is Int16 and is read through GetFieldShort.
                this.dcNatura = new DataColumn("Natura", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcNatura);
                this.dcNoTerm_IRAP = new DataColumn("NoTerm_IRAP", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcNoTerm_IRAP);
                this.dcNomeInc = new DataColumn("NomeInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcNomeInc);
                this.dcNomeInc2 = new DataColumn("NomeInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcNomeInc2);
                this.dcNomeInc3 = new DataColumn("NomeInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcNomeInc3);
                this.dcNomeInc4 = new DataColumn("NomeInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcNomeInc4);
                this.dcNomeInc5 = new DataColumn("NomeInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcNomeInc5);
                this.dcNomeR = new DataColumn("NomeR", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcNomeR);
                // Onlus is an Int16 column.
                this.dcOnlus = new DataColumn("Onlus", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcOnlus);
                this.dcParIva = new DataColumn("ParIva", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcParIva);
                // The three PrgTipoDich* columns are String, whereas TipoDich and TipoDich_IRAP
                // are Int16. Related names do not mean related types.
                this.dcPrgTipoDichCNM = new DataColumn("PrgTipoDichCNM", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcPrgTipoDichCNM);
                this.dcPrgTipoDichIrap = new DataColumn("PrgTipoDichIrap", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcPrgTipoDichIrap);
                this.dcPrgTipoDichRed = new DataColumn("PrgTipoDichRed", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcPrgTipoDichRed);
                this.dcProFis = new DataColumn("ProFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcProFis);
                this.dcProLeg = new DataColumn("ProLeg", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcProLeg);
                this.dcProNasInc = new DataColumn("ProNasInc", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProNasInc);
                this.dcProNasInc2 = new DataColumn("ProNasInc2", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProNasInc2);
                this.dcProNasInc3 = new DataColumn("ProNasInc3", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProNasInc3);
                this.dcProNasInc4 = new DataColumn("ProNasInc4", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProNasInc4);
                this.dcProNasInc5 = new DataColumn("ProNasInc5", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProNasInc5);
                this.dcProNasR = new DataColumn("ProNasR", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProNasR);
                this.dcProResInc = new DataColumn("ProResInc", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProResInc);
                this.dcProResInc2 = new DataColumn("ProResInc2", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProResInc2);
                this.dcProResInc3 = new DataColumn("ProResInc3", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProResInc3);
                this.dcProResInc4 = new DataColumn("ProResInc4", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProResInc4);
                this.dcProResInc5 = new DataColumn("ProResInc5", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProResInc5);
                // ReddIrap is an Int16 column.
                this.dcReddIrap = new DataColumn("ReddIrap", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcReddIrap);
                this.dcRegione = new DataColumn("Regione", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcRegione);
                this.dcSessoInc = new DataColumn("SessoInc", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcSessoInc);
                this.dcSessoInc2 = new DataColumn("SessoInc2", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcSessoInc2);
                this.dcSessoInc3 = new DataColumn("SessoInc3", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcSessoInc3);
                this.dcSessoInc4 = new DataColumn("SessoInc4", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcSessoInc4);
                this.dcSessoInc5 = new DataColumn("SessoInc5", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcSessoInc5);
                this.dcSessoR = new DataColumn("SessoR", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcSessoR);
                this.dcSimulazione = new DataColumn("Simulazione", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSimulazione);
                this.dcSituaz = new DataColumn("Situaz", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcSituaz);
                // SituazCM is Int16, while the column Situaz just above it is Decimal. Their row
                // properties use different getters.
                this.dcSituazCM = new DataColumn("SituazCM", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcSituazCM);
                // SocEnte, Stato and StatoPost are Int16 columns, each read through GetFieldShort.
                this.dcSocEnte = new DataColumn("SocEnte", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcSocEnte);
                this.dcStato = new DataColumn("Stato", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcStato);
                this.dcStatoPost = new DataColumn("StatoPost", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcStatoPost);
                this.dcSubIns = new DataColumn("SubIns", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSubIns);
                // Sys_NumArc is the second half of the primary key and of both relations. It is
                // added before the constraint that uses it.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcTelefonoInc = new DataColumn("TelefonoInc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTelefonoInc);
                this.dcTelefonoInc2 = new DataColumn("TelefonoInc2", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTelefonoInc2);
                this.dcTelefonoInc3 = new DataColumn("TelefonoInc3", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTelefonoInc3);
                this.dcTelefonoInc4 = new DataColumn("TelefonoInc4", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTelefonoInc4);
                this.dcTelefonoInc5 = new DataColumn("TelefonoInc5", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTelefonoInc5);
                this.dcTelefonoR = new DataColumn("TelefonoR", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTelefonoR);
                this.dcTelefonoS = new DataColumn("TelefonoS", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTelefonoS);
                // TipoDich is Int16, but TipoDich_CNM and TipoDichSemp770 just below are String.
                // Code that moves values between them has to convert.
                this.dcTipoDich = new DataColumn("TipoDich", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoDich);
                this.dcTipoDichSemp770 = new DataColumn("TipoDichSemp770", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTipoDichSemp770);
                this.dcTipoDich_CNM = new DataColumn("TipoDich_CNM", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcTipoDich_CNM);
                this.dcTipoDich_IRAP = new DataColumn("TipoDich_IRAP", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoDich_IRAP);
                // The TipoSoggInc series is the only five-slot series stored as Int16. The other
                // series are String or Decimal.
                this.dcTipoSoggInc = new DataColumn("TipoSoggInc", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoSoggInc);
                this.dcTipoSoggInc2 = new DataColumn("TipoSoggInc2", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoSoggInc2);
                this.dcTipoSoggInc3 = new DataColumn("TipoSoggInc3", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoSoggInc3);
                this.dcTipoSoggInc4 = new DataColumn("TipoSoggInc4", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoSoggInc4);
                this.dcTipoSoggInc5 = new DataColumn("TipoSoggInc5", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoSoggInc5);
                this.dcVarFis = new DataColumn("VarFis", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcVarFis);
                this.dcVarLeg = new DataColumn("VarLeg", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcVarLeg);
                // With isPrimaryKey set to true, the constraint becomes the table's PrimaryKey,
                // which makes both columns non-nullable and enables Rows.Find. Adding a second row
                // with KeyDic "K1" and Sys_NumArc "A1" throws ConstraintException, while
                // ("K1","A2") is accepted. Both relations in the set reuse this constraint as
                // their parent key.
                this.Constraints.Add(new UniqueConstraint("Uqc760_001", new DataColumn[] { this.dcKeyDic, this.dcSys_NumArc }, true));
            }

            /// <summary>
            /// Refreshes every cached column field by name after the table has been rebuilt, as in
            /// Clone. A column missing from Columns leaves its field null, and so does the matching
            /// ...Column property.
            /// </summary>
            internal void InitVars()
            {
                // The key columns are looked up like any other. The constraint itself is not
                // touched here, because the base copy already carries it.
                this.dcKeyDic = base.Columns["KeyDic"];
                this.dcCanoneRAI = base.Columns["CanoneRAI"];
                this.dcCapFis = base.Columns["CapFis"];
                this.dcCapLeg = base.Columns["CapLeg"];
                this.dcCapResInc = base.Columns["CapResInc"];
                this.dcCapResInc2 = base.Columns["CapResInc2"];
                this.dcCapResInc3 = base.Columns["CapResInc3"];
                this.dcCapResInc4 = base.Columns["CapResInc4"];
                this.dcCapResInc5 = base.Columns["CapResInc5"];
                this.dcCodAnag = base.Columns["CodAnag"];
                this.dcCodCarR = base.Columns["CodCarR"];
                this.dcCodComFis = base.Columns["CodComFis"];
                this.dcCodComLeg = base.Columns["CodComLeg"];
                this.dcCodComNasInc = base.Columns["CodComNasInc"];
                this.dcCodComNasInc2 = base.Columns["CodComNasInc2"];
                this.dcCodComNasInc3 = base.Columns["CodComNasInc3"];
                this.dcCodComNasInc4 = base.Columns["CodComNasInc4"];
                this.dcCodComNasInc5 = base.Columns["CodComNasInc5"];
                this.dcCodComNasR = base.Columns["CodComNasR"];
                this.dcCodComResInc = base.Columns["CodComResInc"];
                this.dcCodComResInc2 = base.Columns["CodComResInc2"];
                this.dcCodComResInc3 = base.Columns["CodComResInc3"];
                this.dcCodComResInc4 = base.Columns["CodComResInc4"];
                this.dcCodComResInc5 = base.Columns["CodComResInc5"];
                this.dcCodFis = base.Columns["CodFis"];
                this.dcCodFisInc = base.Columns["CodFisInc"];
                this.dcCodFisInc2 = base.Columns["CodFisInc2"];
                this.dcCodFisInc3 = base.Columns["CodFisInc3"];
                this.dcCodFisInc4 = base.Columns["CodFisInc4"];
                this.dcCodFisInc5 = base.Columns["CodFisInc5"];
                this.dcCodFisR = base.Columns["CodFisR"];
                this.dcCodFisSocDic_IRAP = base.Columns["CodFisSocDic_IRAP"];
                this.dcCodReg_Irap = base.Columns["CodReg_Irap"];
                this.dcCodSetAtt = base.Columns["CodSetAtt"];
                this.dcCognomeInc = base.Columns["CognomeInc"];
                this.dcCognomeInc2 = base.Columns["CognomeInc2"];
                this.dcCognomeInc3 = base.Columns["CognomeInc3"];
                this.dcCognomeInc4 = base.Columns["CognomeInc4"];
                this.dcCognomeInc5 = base.Columns["CognomeInc5"];
                this.dcCognomeR = base.Columns["CognomeR"];
                this.dcComFis = base.Columns["ComFis"];
                this.dcComLeg = base.Columns["ComLeg"];
                this.dcComNasInc = base.Columns["ComNasInc"];
                this.dcComNasInc2 = base.Columns["ComNasInc2"];
                this.dcComNasInc3 = base.Columns["ComNasInc3"];
                this.dcComNasInc4 = base.Columns["ComNasInc4"];
                this.dcComNasInc5 = base.Columns["ComNasInc5"];
                this.dcComNasR = base.Columns["ComNasR"];
                this.dcComResInc = base.Columns["ComResInc"];
                this.dcComResInc2 = base.Columns["ComResInc2"];
                this.dcComResInc3 = base.Columns["ComResInc3"];
                this.dcComResInc4 = base.Columns["ComResInc4"];
                this.dcComResInc5 = base.Columns["ComResInc5"];
                this.dcCorrIntParz770 = base.Columns["CorrIntParz770"];
                this.dcDatAppBil = base.Columns["DatAppBil"];
                this.dcDatCarR = base.Columns["DatCarR"];
                this.dcDatFinProc_IRAP = base.Columns["DatFinProc_IRAP"];
                this.dcDatIniProc_IRAP = base.Columns["DatIniProc_IRAP"];
                this.dcDatNasInc = base.Columns["DatNasInc"];
                this.dcDatNasInc2 = base.Columns["DatNasInc2"];
                this.dcDatNasInc3 = base.Columns["DatNasInc3"];
                this.dcDatNasInc4 = base.Columns["DatNasInc4"];
                this.dcDatNasInc5 = base.Columns["DatNasInc5"];
                this.dcDatNasR = base.Columns["DatNasR"];
                this.dcDatTermine = base.Columns["DatTermine"];
                this.dcDenom1 = base.Columns["Denom1"];
                this.dcDenom2 = base.Columns["Denom2"];
                this.dcEMail = base.Columns["EMail"];
                this.dcEnteAss = base.Columns["EnteAss"];
                this.dcEntiPubblici = base.Columns["EntiPubblici"];
                this.dcEventiEcc = base.Columns["EventiEcc"];
                this.dcFax = base.Columns["Fax"];
                this.dcFinPer = base.Columns["FinPer"];
                this.dcFindByKey = base.Columns["FindByKey"];
                this.dcFisFus = base.Columns["FisFus"];
                this.dcForzaDati = base.Columns["ForzaDati"];
                this.dcGrandiContr = base.Columns["GrandiContr"];
                this.dcIndFis = base.Columns["IndFis"];
                this.dcIndLeg = base.Columns["IndLeg"];
                this.dcIndResInc = base.Columns["IndResInc"];
                this.dcIndResInc2 = base.Columns["IndResInc2"];
                this.dcIndResInc3 = base.Columns["IndResInc3"];
                this.dcIndResInc4 = base.Columns["IndResInc4"];
                this.dcIndResInc5 = base.Columns["IndResInc5"];
                this.dcIniPer = base.Columns["IniPer"];
                this.dcKeyCodFis = base.Columns["KeyCodFis"];
                this.dcKeyRagSoc = base.Columns["KeyRagSoc"];
                this.dcNatura = base.Columns["Natura"];
                this.dcNoTerm_IRAP = base.Columns["NoTerm_IRAP"];
                this.dcNomeInc = base.Columns["NomeInc"];
                this.dcNomeInc2 = base.Columns["NomeInc2"];
                this.dcNomeInc3 = base.Columns["NomeInc3"];
                this.dcNomeInc4 = base.Columns["NomeInc4"];
                this.dcNomeInc5 = base.Columns["NomeInc5"];
                this.dcNomeR = base.Columns["NomeR"];
                this.dcOnlus = base.Columns["Onlus"];
                this.dcParIva = base.Columns["ParIva"];
                this.dcPrgTipoDichCNM = base.Columns["PrgTipoDichCNM"];
                this.dcPrgTipoDichIrap = base.Columns["PrgTipoDichIrap"];
                this.dcPrgTipoDichRed = base.Columns["PrgTipoDichRed"];
                this.dcProFis = base.Columns["ProFis"];
                this.dcProLeg = base.Columns["ProLeg"];
                this.dcProNasInc = base.Columns["ProNasInc"];
                this.dcProNasInc2 = base.Columns["ProNasInc2"];
                this.dcProNasInc3 = base.Columns["ProNasInc3"];
                this.dcProNasInc4 = base.Columns["ProNasInc4"];
                this.dcProNasInc5 = base.Columns["ProNasInc5"];
                this.dcProNasR = base.Columns["ProNasR"];
                this.dcProResInc = base.Columns["ProResInc"];
                this.dcProResInc2 = base.Columns["ProResInc2"];
                this.dcProResInc3 = base.Columns["ProResInc3"];
                this.dcProResInc4 = base.Columns["ProResInc4"];
                this.dcProResInc5 = base.Columns["ProResInc5"];
                this.dcReddIrap = base.Columns["ReddIrap"];
                this.dcRegione = base.Columns["Regione"];
                this.dcSessoInc = base.Columns["SessoInc"];
                this.dcSessoInc2 = base.Columns["SessoInc2"];
                this.dcSessoInc3 = base.Columns["SessoInc3"];
                this.dcSessoInc4 = base.Columns["SessoInc4"];
                this.dcSessoInc5 = base.Columns["SessoInc5"];
                this.dcSessoR = base.Columns["SessoR"];
                this.dcSimulazione = base.Columns["Simulazione"];
                this.dcSituaz = base.Columns["Situaz"];
                this.dcSituazCM = base.Columns["SituazCM"];
                this.dcSocEnte = base.Columns["SocEnte"];
                this.dcStato = base.Columns["Stato"];
                this.dcStatoPost = base.Columns["StatoPost"];
                this.dcSubIns = base.Columns["SubIns"];
                // Refreshes the second key column. The relations in a cloned set refer to the
                // copy's column, which this field now matches.
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcTelefonoInc = base.Columns["TelefonoInc"];
                this.dcTelefonoInc2 = base.Columns["TelefonoInc2"];
                this.dcTelefonoInc3 = base.Columns["TelefonoInc3"];
                this.dcTelefonoInc4 = base.Columns["TelefonoInc4"];
                this.dcTelefonoInc5 = base.Columns["TelefonoInc5"];
                this.dcTelefonoR = base.Columns["TelefonoR"];
                this.dcTelefonoS = base.Columns["TelefonoS"];
                this.dcTipoDich = base.Columns["TipoDich"];
                this.dcTipoDichSemp770 = base.Columns["TipoDichSemp770"];
                this.dcTipoDich_CNM = base.Columns["TipoDich_CNM"];
                this.dcTipoDich_IRAP = base.Columns["TipoDich_IRAP"];
                this.dcTipoSoggInc = base.Columns["TipoSoggInc"];
                this.dcTipoSoggInc2 = base.Columns["TipoSoggInc2"];
                this.dcTipoSoggInc3 = base.Columns["TipoSoggInc3"];
                this.dcTipoSoggInc4 = base.Columns["TipoSoggInc4"];
                this.dcTipoSoggInc5 = base.Columns["TipoSoggInc5"];
                this.dcVarFis = base.Columns["VarFis"];
                this.dcVarLeg = base.Columns["VarLeg"];
            }

            /// <summary>
            /// Used by both relations in the set as the parent's first key column, and read by the
            /// KeyDic row property.
            /// </summary>
            public DataColumn KeyDicColumn
            {
                get { return this.dcKeyDic; }
            }

            /// <summary>
            /// Returned to the CanoneRAI row property, which reads it as a short.
            /// </summary>
            public DataColumn CanoneRAIColumn
            {
                get { return this.dcCanoneRAI; }
            }

            public DataColumn CapFisColumn
            {
                get { return this.dcCapFis; }
            }

            public DataColumn CapLegColumn
            {
                get { return this.dcCapLeg; }
            }

            public DataColumn CapResIncColumn
            {
                get { return this.dcCapResInc; }
            }

            public DataColumn CapResInc2Column
            {
                get { return this.dcCapResInc2; }
            }

            public DataColumn CapResInc3Column
            {
                get { return this.dcCapResInc3; }
            }

            public DataColumn CapResInc4Column
            {
                get { return this.dcCapResInc4; }
            }

            public DataColumn CapResInc5Column
            {
                get { return this.dcCapResInc5; }
            }

            /// <summary>
            /// Like most column properties here, it only returns the field cached by InitClass or
            /// InitVars.
            /// </summary>
            public DataColumn CodAnagColumn
            {
                get { return this.dcCodAnag; }
            }

            public DataColumn CodCarRColumn
            {
                get { return this.dcCodCarR; }
            }

            public DataColumn CodComFisColumn
            {
                get { return this.dcCodComFis; }
            }

            public DataColumn CodComLegColumn
            {
                get { return this.dcCodComLeg; }
            }

            public DataColumn CodComNasIncColumn
            {
                get { return this.dcCodComNasInc; }
            }

            public DataColumn CodComNasInc2Column
            {
                get { return this.dcCodComNasInc2; }
            }

            public DataColumn CodComNasInc3Column
            {
                get { return this.dcCodComNasInc3; }
            }

            public DataColumn CodComNasInc4Column
            {
                get { return this.dcCodComNasInc4; }
            }

            public DataColumn CodComNasInc5Column
            {
                get { return this.dcCodComNasInc5; }
            }

            public DataColumn CodComNasRColumn
            {
                get { return this.dcCodComNasR; }
            }

            public DataColumn CodComResIncColumn
            {
                get { return this.dcCodComResInc; }
            }

            public DataColumn CodComResInc2Column
            {
                get { return this.dcCodComResInc2; }
            }

            public DataColumn CodComResInc3Column
            {
                get { return this.dcCodComResInc3; }
            }

            public DataColumn CodComResInc4Column
            {
                get { return this.dcCodComResInc4; }
            }

            public DataColumn CodComResInc5Column
            {
                get { return this.dcCodComResInc5; }
            }

            /// <summary>
            /// Returns the CodFis column. No constraint uses it.
            /// </summary>
            public DataColumn CodFisColumn
            {
                get { return this.dcCodFis; }
            }

            public DataColumn CodFisIncColumn
            {
                get { return this.dcCodFisInc; }
            }

            public DataColumn CodFisInc2Column
            {
                get { return this.dcCodFisInc2; }
            }

            public DataColumn CodFisInc3Column
            {
                get { return this.dcCodFisInc3; }
            }

            public DataColumn CodFisInc4Column
            {
                get { return this.dcCodFisInc4; }
            }

            public DataColumn CodFisInc5Column
            {
                get { return this.dcCodFisInc5; }
            }

            public DataColumn CodFisRColumn
            {
                get { return this.dcCodFisR; }
            }

            public DataColumn CodFisSocDic_IRAPColumn
            {
                get { return this.dcCodFisSocDic_IRAP; }
            }

            public DataColumn CodReg_IrapColumn
            {
                get { return this.dcCodReg_Irap; }
            }

            public DataColumn CodSetAttColumn
            {
                get { return this.dcCodSetAtt; }
            }

            public DataColumn CognomeIncColumn
            {
                get { return this.dcCognomeInc; }
            }

            public DataColumn CognomeInc2Column
            {
                get { return this.dcCognomeInc2; }
            }

            public DataColumn CognomeInc3Column
            {
                get { return this.dcCognomeInc3; }
            }

            public DataColumn CognomeInc4Column
            {
                get { return this.dcCognomeInc4; }
            }

            public DataColumn CognomeInc5Column
            {
                get { return this.dcCognomeInc5; }
            }

            public DataColumn CognomeRColumn
            {
                get { return this.dcCognomeR; }
            }

            public DataColumn ComFisColumn
            {
                get { return this.dcComFis; }
            }

            public DataColumn ComLegColumn
            {
                get { return this.dcComLeg; }
            }

            public DataColumn ComNasIncColumn
            {
                get { return this.dcComNasInc; }
            }

            public DataColumn ComNasInc2Column
            {
                get { return this.dcComNasInc2; }
            }

            public DataColumn ComNasInc3Column
            {
                get { return this.dcComNasInc3; }
            }

            public DataColumn ComNasInc4Column
            {
                get { return this.dcComNasInc4; }
            }

            public DataColumn ComNasInc5Column
            {
                get { return this.dcComNasInc5; }
            }

            public DataColumn ComNasRColumn
            {
                get { return this.dcComNasR; }
            }

            public DataColumn ComResIncColumn
            {
                get { return this.dcComResInc; }
            }

            public DataColumn ComResInc2Column
            {
                get { return this.dcComResInc2; }
            }

            public DataColumn ComResInc3Column
            {
                get { return this.dcComResInc3; }
            }

            public DataColumn ComResInc4Column
            {
                get { return this.dcComResInc4; }
            }

            public DataColumn ComResInc5Column
            {
                get { return this.dcComResInc5; }
            }

            public DataColumn CorrIntParz770Column
            {
                get { return this.dcCorrIntParz770; }
            }

            public DataColumn DatAppBilColumn
            {
                get { return this.dcDatAppBil; }
            }

            public DataColumn DatCarRColumn
            {
                get { return this.dcDatCarR; }
            }

            public DataColumn DatFinProc_IRAPColumn
            {
                get { return this.dcDatFinProc_IRAP; }
            }

            public DataColumn DatIniProc_IRAPColumn
            {
                get { return this.dcDatIniProc_IRAP; }
            }

            public DataColumn DatNasIncColumn
            {
                get { return this.dcDatNasInc; }
            }

            public DataColumn DatNasInc2Column
            {
                get { return this.dcDatNasInc2; }
            }

            public DataColumn DatNasInc3Column
            {
                get { return this.dcDatNasInc3; }
            }

            public DataColumn DatNasInc4Column
            {
                get { return this.dcDatNasInc4; }
            }

            public DataColumn DatNasInc5Column
            {
                get { return this.dcDatNasInc5; }
            }

            public DataColumn DatNasRColumn
            {
                get { return this.dcDatNasR; }
            }

            public DataColumn DatTermineColumn
            {
                get { return this.dcDatTermine; }
            }

            public DataColumn Denom1Column
            {
                get { return this.dcDenom1; }
            }

            public DataColumn Denom2Column
            {
                get { return this.dcDenom2; }
            }

            public DataColumn EMailColumn
            {
                get { return this.dcEMail; }
            }

            public DataColumn EnteAssColumn
            {
                get { return this.dcEnteAss; }
            }

            public DataColumn EntiPubbliciColumn
            {
                get { return this.dcEntiPubblici; }
            }

            public DataColumn EventiEccColumn
            {
                get { return this.dcEventiEcc; }
            }

            public DataColumn FaxColumn
            {
                get { return this.dcFax; }
            }

            public DataColumn FinPerColumn
            {
                get { return this.dcFinPer; }
            }

            /// <summary>
            /// Exposes the FindByKey data column. It is unrelated to the FindByKey method of the
            /// same table.
            /// </summary>
            public DataColumn FindByKeyColumn
            {
                get { return this.dcFindByKey; }
            }

            public DataColumn FisFusColumn
            {
                get { return this.dcFisFus; }
            }

            public DataColumn ForzaDatiColumn
            {
                get { return this.dcForzaDati; }
            }

            public DataColumn GrandiContrColumn
            {
                get { return this.dcGrandiContr; }
            }

            public DataColumn IndFisColumn
            {
                get { return this.dcIndFis; }
            }

            public DataColumn IndLegColumn
            {
                get { return this.dcIndLeg; }
            }

            public DataColumn IndResIncColumn
            {
                get { return this.dcIndResInc; }
            }

            public DataColumn IndResInc2Column
            {
                get { return this.dcIndResInc2; }
            }

            public DataColumn IndResInc3Column
            {
                get { return this.dcIndResInc3; }
            }

            public DataColumn IndResInc4Column
            {
                get { return this.dcIndResInc4; }
            }

            public DataColumn IndResInc5Column
            {
                get { return this.dcIndResInc5; }
            }

            public DataColumn IniPerColumn
            {
                get { return this.dcIniPer; }
            }

            public DataColumn KeyCodFisColumn
            {
                get { return this.dcKeyCodFis; }
            }

            public DataColumn KeyRagSocColumn
            {
                get { return this.dcKeyRagSoc; }
            }

            public DataColumn NaturaColumn
            {
                get { return this.dcNatura; }
            }

            public DataColumn NoTerm_IRAPColumn
            {
                get { return this.dcNoTerm_IRAP; }
            }

            public DataColumn NomeIncColumn
            {
                get { return this.dcNomeInc; }
            }

            public DataColumn NomeInc2Column
            {
                get { return this.dcNomeInc2; }
            }

            public DataColumn NomeInc3Column
            {
                get { return this.dcNomeInc3; }
            }

            public DataColumn NomeInc4Column
            {
                get { return this.dcNomeInc4; }
            }

            public DataColumn NomeInc5Column
            {
                get { return this.dcNomeInc5; }
            }

            public DataColumn NomeRColumn
            {
                get { return this.dcNomeR; }
            }

            public DataColumn OnlusColumn
            {
                get { return this.dcOnlus; }
            }

            public DataColumn ParIvaColumn
            {
                get { return this.dcParIva; }
            }

            public DataColumn PrgTipoDichCNMColumn
            {
                get { return this.dcPrgTipoDichCNM; }
            }

            public DataColumn PrgTipoDichIrapColumn
            {
                get { return this.dcPrgTipoDichIrap; }
            }

            public DataColumn PrgTipoDichRedColumn
            {
                get { return this.dcPrgTipoDichRed; }
            }

            public DataColumn ProFisColumn
            {
                get { return this.dcProFis; }
            }

            public DataColumn ProLegColumn
            {
                get { return this.dcProLeg; }
            }

            public DataColumn ProNasIncColumn
            {
                get { return this.dcProNasInc; }
            }

            public DataColumn ProNasInc2Column
            {
                get { return this.dcProNasInc2; }
            }

            public DataColumn ProNasInc3Column
            {
                get { return this.dcProNasInc3; }
            }

            public DataColumn ProNasInc4Column
            {
                get { return this.dcProNasInc4; }
            }

            public DataColumn ProNasInc5Column
            {
                get { return this.dcProNasInc5; }
            }

            public DataColumn ProNasRColumn
            {
                get { return this.dcProNasR; }
            }

            public DataColumn ProResIncColumn
            {
                get { return this.dcProResInc; }
            }

            public DataColumn ProResInc2Column
            {
                get { return this.dcProResInc2; }
            }

            public DataColumn ProResInc3Column
            {
                get { return this.dcProResInc3; }
            }

            public DataColumn ProResInc4Column
            {
                get { return this.dcProResInc4; }
            }

            public DataColumn ProResInc5Column
            {
                get { return this.dcProResInc5; }
            }

            public DataColumn ReddIrapColumn
            {
                get { return this.dcReddIrap; }
            }

            public DataColumn RegioneColumn
            {
                get { return this.dcRegione; }
            }

            public DataColumn SessoIncColumn
            {
                get { return this.dcSessoInc; }
            }

            public DataColumn SessoInc2Column
            {
                get { return this.dcSessoInc2; }
            }

            public DataColumn SessoInc3Column
            {
                get { return this.dcSessoInc3; }
            }

            public DataColumn SessoInc4Column
            {
                get { return this.dcSessoInc4; }
            }

            public DataColumn SessoInc5Column
            {
                get { return this.dcSessoInc5; }
            }

            public DataColumn SessoRColumn
            {
                get { return this.dcSessoR; }
            }

            public DataColumn SimulazioneColumn
            {
                get { return this.dcSimulazione; }
            }

            public DataColumn SituazColumn
            {
                get { return this.dcSituaz; }
            }

            public DataColumn SituazCMColumn
            {
                get { return this.dcSituazCM; }
            }

            public DataColumn SocEnteColumn
            {
                get { return this.dcSocEnte; }
            }

            public DataColumn StatoColumn
            {
                get { return this.dcStato; }
            }

            public DataColumn StatoPostColumn
            {
                get { return this.dcStatoPost; }
            }

            public DataColumn SubInsColumn
            {
                get { return this.dcSubIns; }
            }

            /// <summary>
            /// Used by both relations as the parent's second key column. Together with
            /// KeyDicColumn, it forms the pair matched by each child.
            /// </summary>
            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn TelefonoIncColumn
            {
                get { return this.dcTelefonoInc; }
            }

            public DataColumn TelefonoInc2Column
            {
                get { return this.dcTelefonoInc2; }
            }

            public DataColumn TelefonoInc3Column
            {
                get { return this.dcTelefonoInc3; }
            }

            public DataColumn TelefonoInc4Column
            {
                get { return this.dcTelefonoInc4; }
            }

            public DataColumn TelefonoInc5Column
            {
                get { return this.dcTelefonoInc5; }
            }

            public DataColumn TelefonoRColumn
            {
                get { return this.dcTelefonoR; }
            }

            public DataColumn TelefonoSColumn
            {
                get { return this.dcTelefonoS; }
            }

            public DataColumn TipoDichColumn
            {
                get { return this.dcTipoDich; }
            }

            public DataColumn TipoDichSemp770Column
            {
                get { return this.dcTipoDichSemp770; }
            }

            public DataColumn TipoDich_CNMColumn
            {
                get { return this.dcTipoDich_CNM; }
            }

            public DataColumn TipoDich_IRAPColumn
            {
                get { return this.dcTipoDich_IRAP; }
            }

            public DataColumn TipoSoggIncColumn
            {
                get { return this.dcTipoSoggInc; }
            }

            public DataColumn TipoSoggInc2Column
            {
                get { return this.dcTipoSoggInc2; }
            }

            public DataColumn TipoSoggInc3Column
            {
                get { return this.dcTipoSoggInc3; }
            }

            public DataColumn TipoSoggInc4Column
            {
                get { return this.dcTipoSoggInc4; }
            }

            public DataColumn TipoSoggInc5Column
            {
                get { return this.dcTipoSoggInc5; }
            }

            public DataColumn VarFisColumn
            {
                get { return this.dcVarFis; }
            }

            public DataColumn VarLegColumn
            {
                get { return this.dcVarLeg; }
            }

            /// <summary>
            /// Counts every row in Rows, including those marked Deleted until AcceptChanges.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Rows are in insertion order. An index outside 0 to Count-1 throws
            /// IndexOutOfRangeException.
            /// </summary>
            public _760_001Row this[int index]
            {
                get { return (_760_001Row)this.Rows[index]; }
            }

            /// <summary>
            /// The copied table keeps Uqc760_001 but, when cloned on its own, not the relations.
            /// Those exist only at DataSet level.
            /// </summary>
            public override DataTable Clone()
            {
                _760_001DataTable cln = (_760_001DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// The new row is detached, with every cell DBNull. KeyDic and Sys_NumArc must be set
            /// before Add_760_001Row, or the add fails with NoNullAllowedException.
            /// </summary>
            public _760_001Row New_760_001Row()
            {
                return (_760_001Row)this.NewRow();
            }

            /// <summary>
            /// Adding checks the primary key. A duplicate (KeyDic, Sys_NumArc) throws
            /// ConstraintException and the row stays detached.
            /// </summary>
            public void Add_760_001Row(_760_001Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Uses the primary key, so the values must be given in the order KeyDic then
            /// Sys_NumArc. Returns null when no row matches, for example a search for ("K1","A2")
            /// when only ("K1","A1") exists.
            /// </summary>
            public _760_001Row FindByKey(string KeyDic, string Sys_NumArc)
            {
                return (_760_001Row)this.Rows.Find(new object[] { KeyDic, Sys_NumArc });
            }

            /// <summary>
            /// Yields the rows as object, Deleted ones included. Changing Rows during a foreach
            /// throws InvalidOperationException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Every row created by this table passes through here, which makes the casts to
            /// _760_001Row in the indexer, FindByKey and New_760_001Row safe.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_001Row(builder);
            }

            /// <summary>
            /// Tells DataTable that rows of this table are _760_001Row, matching NewRowFromBuilder.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_001Row);
            }
        }

        public partial class _760_001Row : DataRowBase
        {
            /// <summary>
            /// Typed owning table, kept so every property reaches its column without a name lookup.
            /// </summary>
            private _760_001DataTable dt760_001;

            internal _760_001Row(DataRowBuilder rb) : base(rb)
            {
                // The base constructor has already set Table from the builder. The cast holds
                // because only this table's NewRowFromBuilder constructs these rows.
                this.dt760_001 = (_760_001DataTable)this.Table;
            }

            /// <summary>
            /// Part of the primary key. On a row already in the table, assigning a KeyDic that
            /// matches another row with the same Sys_NumArc throws ConstraintException. A change
            /// that succeeds cascades to ChiavePadre in the child rows.
            /// </summary>
            public string KeyDic
            {
                // Passes the raw cell (DBNull on a fresh row) and the column name to the base
                // string helper.
                get { return this.GetFieldString(this[this.dt760_001.KeyDicColumn], this.dt760_001.KeyDicColumn.ColumnName); }
                set
                {
                    // Reads the current cell so SetField can receive it by reference before the
                    // value is written back.
                    object objValue = this[this.dt760_001.KeyDicColumn];
                    this.SetField(ref objValue, value, this.dt760_001.KeyDicColumn.ColumnName);
                    // Assigning through the indexer is what fires constraint checks and the
                    // cascade to the child tables. The earlier SetField call does not.
                    this[this.dt760_001.KeyDicColumn] = objValue;
                }
            }

            /// <summary>
            /// Int16 column read through GetFieldShort. The property type is short, so a caller
            /// cannot assign a value outside the column's range through it.
            /// </summary>
            public short CanoneRAI
            {
                get { return this.GetFieldShort(this[this.dt760_001.CanoneRAIColumn], this.dt760_001.CanoneRAIColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CanoneRAIColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CanoneRAIColumn.ColumnName);
                    this[this.dt760_001.CanoneRAIColumn] = objValue;
                }
            }

            /// <summary>
            /// A String field with no length limit in the table.
            /// </summary>
            public string CapFis
            {
                get { return this.GetFieldString(this[this.dt760_001.CapFisColumn], this.dt760_001.CapFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CapFisColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CapFisColumn.ColumnName);
                    this[this.dt760_001.CapFisColumn] = objValue;
                }
            }

            public string CapLeg
            {
                get { return this.GetFieldString(this[this.dt760_001.CapLegColumn], this.dt760_001.CapLegColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CapLegColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CapLegColumn.ColumnName);
                    this[this.dt760_001.CapLegColumn] = objValue;
                }
            }

            /// <summary>
            /// First slot of the CapResInc series. The numbered properties below follow the same
            /// pattern on their own columns.
            /// </summary>
            public string CapResInc
            {
                get { return this.GetFieldString(this[this.dt760_001.CapResIncColumn], this.dt760_001.CapResIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CapResIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CapResIncColumn.ColumnName);
                    this[this.dt760_001.CapResIncColumn] = objValue;
                }
            }

            public string CapResInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.CapResInc2Column], this.dt760_001.CapResInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CapResInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.CapResInc2Column.ColumnName);
                    this[this.dt760_001.CapResInc2Column] = objValue;
                }
            }

            public string CapResInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.CapResInc3Column], this.dt760_001.CapResInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CapResInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.CapResInc3Column.ColumnName);
                    this[this.dt760_001.CapResInc3Column] = objValue;
                }
            }

            public string CapResInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.CapResInc4Column], this.dt760_001.CapResInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CapResInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.CapResInc4Column.ColumnName);
                    this[this.dt760_001.CapResInc4Column] = objValue;
                }
            }

            public string CapResInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.CapResInc5Column], this.dt760_001.CapResInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CapResInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.CapResInc5Column.ColumnName);
                    this[this.dt760_001.CapResInc5Column] = objValue;
                }
            }

            /// <summary>
            /// CodAnag is an ordinary field. Changing it affects no key or relation.
            /// </summary>
            public string CodAnag
            {
                get { return this.GetFieldString(this[this.dt760_001.CodAnagColumn], this.dt760_001.CodAnagColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodAnagColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodAnagColumn.ColumnName);
                    this[this.dt760_001.CodAnagColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for the Int16 CodCarR column.
            /// </summary>
            public short CodCarR
            {
                get { return this.GetFieldShort(this[this.dt760_001.CodCarRColumn], this.dt760_001.CodCarRColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodCarRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodCarRColumn.ColumnName);
                    this[this.dt760_001.CodCarRColumn] = objValue;
                }
            }

            /// <summary>
            /// String accessor. Unlike ComFis, which is read as a decimal, this one reads as text.
            /// </summary>
            public string CodComFis
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComFisColumn], this.dt760_001.CodComFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComFisColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodComFisColumn.ColumnName);
                    this[this.dt760_001.CodComFisColumn] = objValue;
                }
            }

            public string CodComLeg
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComLegColumn], this.dt760_001.CodComLegColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComLegColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodComLegColumn.ColumnName);
                    this[this.dt760_001.CodComLegColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the CodComNasInc series. Each slot is read and written independently.
            /// </summary>
            public string CodComNasInc
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComNasIncColumn], this.dt760_001.CodComNasIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComNasIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodComNasIncColumn.ColumnName);
                    this[this.dt760_001.CodComNasIncColumn] = objValue;
                }
            }

            public string CodComNasInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComNasInc2Column], this.dt760_001.CodComNasInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComNasInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodComNasInc2Column.ColumnName);
                    this[this.dt760_001.CodComNasInc2Column] = objValue;
                }
            }

            public string CodComNasInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComNasInc3Column], this.dt760_001.CodComNasInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComNasInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodComNasInc3Column.ColumnName);
                    this[this.dt760_001.CodComNasInc3Column] = objValue;
                }
            }

            public string CodComNasInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComNasInc4Column], this.dt760_001.CodComNasInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComNasInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodComNasInc4Column.ColumnName);
                    this[this.dt760_001.CodComNasInc4Column] = objValue;
                }
            }

            public string CodComNasInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComNasInc5Column], this.dt760_001.CodComNasInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComNasInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodComNasInc5Column.ColumnName);
                    this[this.dt760_001.CodComNasInc5Column] = objValue;
                }
            }

            public string CodComNasR
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComNasRColumn], this.dt760_001.CodComNasRColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComNasRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodComNasRColumn.ColumnName);
                    this[this.dt760_001.CodComNasRColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the CodComResInc series, one property per numbered column.
            /// </summary>
            public string CodComResInc
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComResIncColumn], this.dt760_001.CodComResIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComResIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodComResIncColumn.ColumnName);
                    this[this.dt760_001.CodComResIncColumn] = objValue;
                }
            }

            public string CodComResInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComResInc2Column], this.dt760_001.CodComResInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComResInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodComResInc2Column.ColumnName);
                    this[this.dt760_001.CodComResInc2Column] = objValue;
                }
            }

            public string CodComResInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComResInc3Column], this.dt760_001.CodComResInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComResInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodComResInc3Column.ColumnName);
                    this[this.dt760_001.CodComResInc3Column] = objValue;
                }
            }

            public string CodComResInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComResInc4Column], this.dt760_001.CodComResInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComResInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodComResInc4Column.ColumnName);
                    this[this.dt760_001.CodComResInc4Column] = objValue;
                }
            }

            public string CodComResInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.CodComResInc5Column], this.dt760_001.CodComResInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodComResInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodComResInc5Column.ColumnName);
                    this[this.dt760_001.CodComResInc5Column] = objValue;
                }
            }

            /// <summary>
            /// CodFis is not a key. Setting it to the same value on several rows is allowed.
            /// </summary>
            public string CodFis
            {
                get { return this.GetFieldString(this[this.dt760_001.CodFisColumn], this.dt760_001.CodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodFisColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodFisColumn.ColumnName);
                    this[this.dt760_001.CodFisColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the CodFisInc series. Slots 2 to 5 follow with the same accessors.
            /// </summary>
            public string CodFisInc
            {
                get { return this.GetFieldString(this[this.dt760_001.CodFisIncColumn], this.dt760_001.CodFisIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodFisIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodFisIncColumn.ColumnName);
                    this[this.dt760_001.CodFisIncColumn] = objValue;
                }
            }

            public string CodFisInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.CodFisInc2Column], this.dt760_001.CodFisInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodFisInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodFisInc2Column.ColumnName);
                    this[this.dt760_001.CodFisInc2Column] = objValue;
                }
            }

            public string CodFisInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.CodFisInc3Column], this.dt760_001.CodFisInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodFisInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodFisInc3Column.ColumnName);
                    this[this.dt760_001.CodFisInc3Column] = objValue;
                }
            }

            public string CodFisInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.CodFisInc4Column], this.dt760_001.CodFisInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodFisInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodFisInc4Column.ColumnName);
                    this[this.dt760_001.CodFisInc4Column] = objValue;
                }
            }

            public string CodFisInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.CodFisInc5Column], this.dt760_001.CodFisInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodFisInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.CodFisInc5Column.ColumnName);
                    this[this.dt760_001.CodFisInc5Column] = objValue;
                }
            }

            public string CodFisR
            {
                get { return this.GetFieldString(this[this.dt760_001.CodFisRColumn], this.dt760_001.CodFisRColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodFisRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodFisRColumn.ColumnName);
                    this[this.dt760_001.CodFisRColumn] = objValue;
                }
            }

            /// <summary>
            /// Plain string accessor for CodFisSocDic_IRAP.
            /// </summary>
            public string CodFisSocDic_IRAP
            {
                get { return this.GetFieldString(this[this.dt760_001.CodFisSocDic_IRAPColumn], this.dt760_001.CodFisSocDic_IRAPColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodFisSocDic_IRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodFisSocDic_IRAPColumn.ColumnName);
                    this[this.dt760_001.CodFisSocDic_IRAPColumn] = objValue;
                }
            }

            public string CodReg_Irap
            {
                get { return this.GetFieldString(this[this.dt760_001.CodReg_IrapColumn], this.dt760_001.CodReg_IrapColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodReg_IrapColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodReg_IrapColumn.ColumnName);
                    this[this.dt760_001.CodReg_IrapColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for the Int16 CodSetAtt column.
            /// </summary>
            public short CodSetAtt
            {
                get { return this.GetFieldShort(this[this.dt760_001.CodSetAttColumn], this.dt760_001.CodSetAttColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CodSetAttColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CodSetAttColumn.ColumnName);
                    this[this.dt760_001.CodSetAttColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the CognomeInc series of five string properties.
            /// </summary>
            public string CognomeInc
            {
                get { return this.GetFieldString(this[this.dt760_001.CognomeIncColumn], this.dt760_001.CognomeIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CognomeIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CognomeIncColumn.ColumnName);
                    this[this.dt760_001.CognomeIncColumn] = objValue;
                }
            }

            public string CognomeInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.CognomeInc2Column], this.dt760_001.CognomeInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CognomeInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.CognomeInc2Column.ColumnName);
                    this[this.dt760_001.CognomeInc2Column] = objValue;
                }
            }

            public string CognomeInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.CognomeInc3Column], this.dt760_001.CognomeInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CognomeInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.CognomeInc3Column.ColumnName);
                    this[this.dt760_001.CognomeInc3Column] = objValue;
                }
            }

            public string CognomeInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.CognomeInc4Column], this.dt760_001.CognomeInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CognomeInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.CognomeInc4Column.ColumnName);
                    this[this.dt760_001.CognomeInc4Column] = objValue;
                }
            }

            public string CognomeInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.CognomeInc5Column], this.dt760_001.CognomeInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CognomeInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.CognomeInc5Column.ColumnName);
                    this[this.dt760_001.CognomeInc5Column] = objValue;
                }
            }

            public string CognomeR
            {
                get { return this.GetFieldString(this[this.dt760_001.CognomeRColumn], this.dt760_001.CognomeRColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CognomeRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.CognomeRColumn.ColumnName);
                    this[this.dt760_001.CognomeRColumn] = objValue;
                }
            }

            /// <summary>
            /// Reads the Decimal column with GetFieldDec, passing false as the flag that every
            /// decimal property in this row uses.
            /// </summary>
            public decimal ComFis
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComFisColumn], this.dt760_001.ComFisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComFisColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ComFisColumn.ColumnName);
                    this[this.dt760_001.ComFisColumn] = objValue;
                }
            }

            public decimal ComLeg
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComLegColumn], this.dt760_001.ComLegColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComLegColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ComLegColumn.ColumnName);
                    this[this.dt760_001.ComLegColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the ComNasInc series, read as decimals.
            /// </summary>
            public decimal ComNasInc
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComNasIncColumn], this.dt760_001.ComNasIncColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComNasIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ComNasIncColumn.ColumnName);
                    this[this.dt760_001.ComNasIncColumn] = objValue;
                }
            }

            public decimal ComNasInc2
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComNasInc2Column], this.dt760_001.ComNasInc2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComNasInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.ComNasInc2Column.ColumnName);
                    this[this.dt760_001.ComNasInc2Column] = objValue;
                }
            }

            public decimal ComNasInc3
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComNasInc3Column], this.dt760_001.ComNasInc3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComNasInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.ComNasInc3Column.ColumnName);
                    this[this.dt760_001.ComNasInc3Column] = objValue;
                }
            }

            public decimal ComNasInc4
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComNasInc4Column], this.dt760_001.ComNasInc4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComNasInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.ComNasInc4Column.ColumnName);
                    this[this.dt760_001.ComNasInc4Column] = objValue;
                }
            }

            public decimal ComNasInc5
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComNasInc5Column], this.dt760_001.ComNasInc5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComNasInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.ComNasInc5Column.ColumnName);
                    this[this.dt760_001.ComNasInc5Column] = objValue;
                }
            }

            public decimal ComNasR
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComNasRColumn], this.dt760_001.ComNasRColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComNasRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ComNasRColumn.ColumnName);
                    this[this.dt760_001.ComNasRColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the ComResInc series, read as decimals like ComNasInc.
            /// </summary>
            public decimal ComResInc
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComResIncColumn], this.dt760_001.ComResIncColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComResIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ComResIncColumn.ColumnName);
                    this[this.dt760_001.ComResIncColumn] = objValue;
                }
            }

            public decimal ComResInc2
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComResInc2Column], this.dt760_001.ComResInc2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComResInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.ComResInc2Column.ColumnName);
                    this[this.dt760_001.ComResInc2Column] = objValue;
                }
            }

            public decimal ComResInc3
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComResInc3Column], this.dt760_001.ComResInc3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComResInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.ComResInc3Column.ColumnName);
                    this[this.dt760_001.ComResInc3Column] = objValue;
                }
            }

            public decimal ComResInc4
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComResInc4Column], this.dt760_001.ComResInc4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComResInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.ComResInc4Column.ColumnName);
                    this[this.dt760_001.ComResInc4Column] = objValue;
                }
            }

            public decimal ComResInc5
            {
                get { return this.GetFieldDec(this[this.dt760_001.ComResInc5Column], this.dt760_001.ComResInc5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ComResInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.ComResInc5Column.ColumnName);
                    this[this.dt760_001.ComResInc5Column] = objValue;
                }
            }

            /// <summary>
            /// String accessor for CorrIntParz770.
            /// </summary>
            public string CorrIntParz770
            {
                get { return this.GetFieldString(this[this.dt760_001.CorrIntParz770Column], this.dt760_001.CorrIntParz770Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.CorrIntParz770Column];
                    this.SetField(ref objValue, value, this.dt760_001.CorrIntParz770Column.ColumnName);
                    this[this.dt760_001.CorrIntParz770Column] = objValue;
                }
            }

            /// <summary>
            /// Stored as text, so any string is accepted. The table does not parse or validate
            /// dates.
            /// </summary>
            public string DatAppBil
            {
                get { return this.GetFieldString(this[this.dt760_001.DatAppBilColumn], this.dt760_001.DatAppBilColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatAppBilColumn];
                    this.SetField(ref objValue, value, this.dt760_001.DatAppBilColumn.ColumnName);
                    this[this.dt760_001.DatAppBilColumn] = objValue;
                }
            }

            public string DatCarR
            {
                get { return this.GetFieldString(this[this.dt760_001.DatCarRColumn], this.dt760_001.DatCarRColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatCarRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.DatCarRColumn.ColumnName);
                    this[this.dt760_001.DatCarRColumn] = objValue;
                }
            }

            public string DatFinProc_IRAP
            {
                get { return this.GetFieldString(this[this.dt760_001.DatFinProc_IRAPColumn], this.dt760_001.DatFinProc_IRAPColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatFinProc_IRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_001.DatFinProc_IRAPColumn.ColumnName);
                    this[this.dt760_001.DatFinProc_IRAPColumn] = objValue;
                }
            }

            public string DatIniProc_IRAP
            {
                get { return this.GetFieldString(this[this.dt760_001.DatIniProc_IRAPColumn], this.dt760_001.DatIniProc_IRAPColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatIniProc_IRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_001.DatIniProc_IRAPColumn.ColumnName);
                    this[this.dt760_001.DatIniProc_IRAPColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the DatNasInc series, each stored as unvalidated text.
            /// </summary>
            public string DatNasInc
            {
                get { return this.GetFieldString(this[this.dt760_001.DatNasIncColumn], this.dt760_001.DatNasIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatNasIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.DatNasIncColumn.ColumnName);
                    this[this.dt760_001.DatNasIncColumn] = objValue;
                }
            }

            public string DatNasInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.DatNasInc2Column], this.dt760_001.DatNasInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatNasInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.DatNasInc2Column.ColumnName);
                    this[this.dt760_001.DatNasInc2Column] = objValue;
                }
            }

            public string DatNasInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.DatNasInc3Column], this.dt760_001.DatNasInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatNasInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.DatNasInc3Column.ColumnName);
                    this[this.dt760_001.DatNasInc3Column] = objValue;
                }
            }

            public string DatNasInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.DatNasInc4Column], this.dt760_001.DatNasInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatNasInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.DatNasInc4Column.ColumnName);
                    this[this.dt760_001.DatNasInc4Column] = objValue;
                }
            }

            public string DatNasInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.DatNasInc5Column], this.dt760_001.DatNasInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatNasInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.DatNasInc5Column.ColumnName);
                    this[this.dt760_001.DatNasInc5Column] = objValue;
                }
            }

            public string DatNasR
            {
                get { return this.GetFieldString(this[this.dt760_001.DatNasRColumn], this.dt760_001.DatNasRColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatNasRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.DatNasRColumn.ColumnName);
                    this[this.dt760_001.DatNasRColumn] = objValue;
                }
            }

            public string DatTermine
            {
                get { return this.GetFieldString(this[this.dt760_001.DatTermineColumn], this.dt760_001.DatTermineColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.DatTermineColumn];
                    this.SetField(ref objValue, value, this.dt760_001.DatTermineColumn.ColumnName);
                    this[this.dt760_001.DatTermineColumn] = objValue;
                }
            }

            /// <summary>
            /// Denom1 and Denom2 are separate string fields. Neither is required by the table.
            /// </summary>
            public string Denom1
            {
                get { return this.GetFieldString(this[this.dt760_001.Denom1Column], this.dt760_001.Denom1Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.Denom1Column];
                    this.SetField(ref objValue, value, this.dt760_001.Denom1Column.ColumnName);
                    this[this.dt760_001.Denom1Column] = objValue;
                }
            }

            public string Denom2
            {
                get { return this.GetFieldString(this[this.dt760_001.Denom2Column], this.dt760_001.Denom2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.Denom2Column];
                    this.SetField(ref objValue, value, this.dt760_001.Denom2Column.ColumnName);
                    this[this.dt760_001.Denom2Column] = objValue;
                }
            }

            public decimal EMail
            {
                get { return this.GetFieldDec(this[this.dt760_001.EMailColumn], this.dt760_001.EMailColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.EMailColumn];
                    this.SetField(ref objValue, value, this.dt760_001.EMailColumn.ColumnName);
                    this[this.dt760_001.EMailColumn] = objValue;
                }
            }

            public string EnteAss
            {
                get { return this.GetFieldString(this[this.dt760_001.EnteAssColumn], this.dt760_001.EnteAssColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.EnteAssColumn];
                    this.SetField(ref objValue, value, this.dt760_001.EnteAssColumn.ColumnName);
                    this[this.dt760_001.EnteAssColumn] = objValue;
                }
            }

            public string EntiPubblici
            {
                get { return this.GetFieldString(this[this.dt760_001.EntiPubbliciColumn], this.dt760_001.EntiPubbliciColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.EntiPubbliciColumn];
                    this.SetField(ref objValue, value, this.dt760_001.EntiPubbliciColumn.ColumnName);
                    this[this.dt760_001.EntiPubbliciColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for EventiEcc.
            /// </summary>
            public short EventiEcc
            {
                get { return this.GetFieldShort(this[this.dt760_001.EventiEccColumn], this.dt760_001.EventiEccColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.EventiEccColumn];
                    this.SetField(ref objValue, value, this.dt760_001.EventiEccColumn.ColumnName);
                    this[this.dt760_001.EventiEccColumn] = objValue;
                }
            }

            public decimal Fax
            {
                get { return this.GetFieldDec(this[this.dt760_001.FaxColumn], this.dt760_001.FaxColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.FaxColumn];
                    this.SetField(ref objValue, value, this.dt760_001.FaxColumn.ColumnName);
                    this[this.dt760_001.FaxColumn] = objValue;
                }
            }

            public string FinPer
            {
                get { return this.GetFieldString(this[this.dt760_001.FinPerColumn], this.dt760_001.FinPerColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.FinPerColumn];
                    this.SetField(ref objValue, value, this.dt760_001.FinPerColumn.ColumnName);
                    this[this.dt760_001.FinPerColumn] = objValue;
                }
            }

            /// <summary>
            /// Reads and writes the FindByKey data column. The table's FindByKey method ignores it.
            /// </summary>
            public string FindByKey
            {
                get { return this.GetFieldString(this[this.dt760_001.FindByKeyColumn], this.dt760_001.FindByKeyColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.FindByKeyColumn];
                    this.SetField(ref objValue, value, this.dt760_001.FindByKeyColumn.ColumnName);
                    this[this.dt760_001.FindByKeyColumn] = objValue;
                }
            }

            public string FisFus
            {
                get { return this.GetFieldString(this[this.dt760_001.FisFusColumn], this.dt760_001.FisFusColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.FisFusColumn];
                    this.SetField(ref objValue, value, this.dt760_001.FisFusColumn.ColumnName);
                    this[this.dt760_001.FisFusColumn] = objValue;
                }
            }

            public string ForzaDati
            {
                get { return this.GetFieldString(this[this.dt760_001.ForzaDatiColumn], this.dt760_001.ForzaDatiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.ForzaDatiColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ForzaDatiColumn.ColumnName);
                    this[this.dt760_001.ForzaDatiColumn] = objValue;
                }
            }

            public string GrandiContr
            {
                get { return this.GetFieldString(this[this.dt760_001.GrandiContrColumn], this.dt760_001.GrandiContrColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.GrandiContrColumn];
                    this.SetField(ref objValue, value, this.dt760_001.GrandiContrColumn.ColumnName);
                    this[this.dt760_001.GrandiContrColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens a group of address strings (IndFis, IndLeg and the IndResInc series), none of
            /// which is constrained.
            /// </summary>
            public string IndFis
            {
                get { return this.GetFieldString(this[this.dt760_001.IndFisColumn], this.dt760_001.IndFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.IndFisColumn];
                    this.SetField(ref objValue, value, this.dt760_001.IndFisColumn.ColumnName);
                    this[this.dt760_001.IndFisColumn] = objValue;
                }
            }

            public string IndLeg
            {
                get { return this.GetFieldString(this[this.dt760_001.IndLegColumn], this.dt760_001.IndLegColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.IndLegColumn];
                    this.SetField(ref objValue, value, this.dt760_001.IndLegColumn.ColumnName);
                    this[this.dt760_001.IndLegColumn] = objValue;
                }
            }

            public string IndResInc
            {
                get { return this.GetFieldString(this[this.dt760_001.IndResIncColumn], this.dt760_001.IndResIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.IndResIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.IndResIncColumn.ColumnName);
                    this[this.dt760_001.IndResIncColumn] = objValue;
                }
            }

            public string IndResInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.IndResInc2Column], this.dt760_001.IndResInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.IndResInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.IndResInc2Column.ColumnName);
                    this[this.dt760_001.IndResInc2Column] = objValue;
                }
            }

            public string IndResInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.IndResInc3Column], this.dt760_001.IndResInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.IndResInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.IndResInc3Column.ColumnName);
                    this[this.dt760_001.IndResInc3Column] = objValue;
                }
            }

            public string IndResInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.IndResInc4Column], this.dt760_001.IndResInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.IndResInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.IndResInc4Column.ColumnName);
                    this[this.dt760_001.IndResInc4Column] = objValue;
                }
            }

            public string IndResInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.IndResInc5Column], this.dt760_001.IndResInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.IndResInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.IndResInc5Column.ColumnName);
                    this[this.dt760_001.IndResInc5Column] = objValue;
                }
            }

            public string IniPer
            {
                get { return this.GetFieldString(this[this.dt760_001.IniPerColumn], this.dt760_001.IniPerColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.IniPerColumn];
                    this.SetField(ref objValue, value, this.dt760_001.IniPerColumn.ColumnName);
                    this[this.dt760_001.IniPerColumn] = objValue;
                }
            }

            /// <summary>
            /// Despite its name, KeyCodFis is not part of any key, so changing it triggers no
            /// constraint check.
            /// </summary>
            public string KeyCodFis
            {
                get { return this.GetFieldString(this[this.dt760_001.KeyCodFisColumn], this.dt760_001.KeyCodFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.KeyCodFisColumn];
                    this.SetField(ref objValue, value, this.dt760_001.KeyCodFisColumn.ColumnName);
                    this[this.dt760_001.KeyCodFisColumn] = objValue;
                }
            }

            public string KeyRagSoc
            {
                get { return this.GetFieldString(this[this.dt760_001.KeyRagSocColumn], this.dt760_001.KeyRagSocColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.KeyRagSocColumn];
                    this.SetField(ref objValue, value, this.dt760_001.KeyRagSocColumn.ColumnName);
                    this[this.dt760_001.KeyRagSocColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for Natura.
            /// </summary>
            public short Natura
            {
                get { return this.GetFieldShort(this[this.dt760_001.NaturaColumn], this.dt760_001.NaturaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.NaturaColumn];
                    this.SetField(ref objValue, value, this.dt760_001.NaturaColumn.ColumnName);
                    this[this.dt760_001.NaturaColumn] = objValue;
                }
            }

            public string NoTerm_IRAP
            {
                get { return this.GetFieldString(this[this.dt760_001.NoTerm_IRAPColumn], this.dt760_001.NoTerm_IRAPColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.NoTerm_IRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_001.NoTerm_IRAPColumn.ColumnName);
                    this[this.dt760_001.NoTerm_IRAPColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the NomeInc series.
            /// </summary>
            public string NomeInc
            {
                get { return this.GetFieldString(this[this.dt760_001.NomeIncColumn], this.dt760_001.NomeIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.NomeIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.NomeIncColumn.ColumnName);
                    this[this.dt760_001.NomeIncColumn] = objValue;
                }
            }

            public string NomeInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.NomeInc2Column], this.dt760_001.NomeInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.NomeInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.NomeInc2Column.ColumnName);
                    this[this.dt760_001.NomeInc2Column] = objValue;
                }
            }

            public string NomeInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.NomeInc3Column], this.dt760_001.NomeInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.NomeInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.NomeInc3Column.ColumnName);
                    this[this.dt760_001.NomeInc3Column] = objValue;
                }
            }

            public string NomeInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.NomeInc4Column], this.dt760_001.NomeInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.NomeInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.NomeInc4Column.ColumnName);
                    this[this.dt760_001.NomeInc4Column] = objValue;
                }
            }

            public string NomeInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.NomeInc5Column], this.dt760_001.NomeInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.NomeInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.NomeInc5Column.ColumnName);
                    this[this.dt760_001.NomeInc5Column] = objValue;
                }
            }

            public string NomeR
            {
                get { return this.GetFieldString(this[this.dt760_001.NomeRColumn], this.dt760_001.NomeRColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.NomeRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.NomeRColumn.ColumnName);
                    this[this.dt760_001.NomeRColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for Onlus.
            /// </summary>
            public short Onlus
            {
                get { return this.GetFieldShort(this[this.dt760_001.OnlusColumn], this.dt760_001.OnlusColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.OnlusColumn];
                    this.SetField(ref objValue, value, this.dt760_001.OnlusColumn.ColumnName);
                    this[this.dt760_001.OnlusColumn] = objValue;
                }
            }

            public string ParIva
            {
                get { return this.GetFieldString(this[this.dt760_001.ParIvaColumn], this.dt760_001.ParIvaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.ParIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ParIvaColumn.ColumnName);
                    this[this.dt760_001.ParIvaColumn] = objValue;
                }
            }

            /// <summary>
            /// String accessor. PrgTipoDichCNM is text, while TipoDich is a short.
            /// </summary>
            public string PrgTipoDichCNM
            {
                get { return this.GetFieldString(this[this.dt760_001.PrgTipoDichCNMColumn], this.dt760_001.PrgTipoDichCNMColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.PrgTipoDichCNMColumn];
                    this.SetField(ref objValue, value, this.dt760_001.PrgTipoDichCNMColumn.ColumnName);
                    this[this.dt760_001.PrgTipoDichCNMColumn] = objValue;
                }
            }

            public string PrgTipoDichIrap
            {
                get { return this.GetFieldString(this[this.dt760_001.PrgTipoDichIrapColumn], this.dt760_001.PrgTipoDichIrapColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.PrgTipoDichIrapColumn];
                    this.SetField(ref objValue, value, this.dt760_001.PrgTipoDichIrapColumn.ColumnName);
                    this[this.dt760_001.PrgTipoDichIrapColumn] = objValue;
                }
            }

            public string PrgTipoDichRed
            {
                get { return this.GetFieldString(this[this.dt760_001.PrgTipoDichRedColumn], this.dt760_001.PrgTipoDichRedColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.PrgTipoDichRedColumn];
                    this.SetField(ref objValue, value, this.dt760_001.PrgTipoDichRedColumn.ColumnName);
                    this[this.dt760_001.PrgTipoDichRedColumn] = objValue;
                }
            }

            public string ProFis
            {
                get { return this.GetFieldString(this[this.dt760_001.ProFisColumn], this.dt760_001.ProFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.ProFisColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ProFisColumn.ColumnName);
                    this[this.dt760_001.ProFisColumn] = objValue;
                }
            }

            public string ProLeg
            {
                get { return this.GetFieldString(this[this.dt760_001.ProLegColumn], this.dt760_001.ProLegColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.ProLegColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ProLegColumn.ColumnName);
                    this[this.dt760_001.ProLegColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the ProNasInc series, read as decimals.
            /// </summary>
            public decimal ProNasInc
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProNasIncColumn], this.dt760_001.ProNasIncColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProNasIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ProNasIncColumn.ColumnName);
                    this[this.dt760_001.ProNasIncColumn] = objValue;
                }
            }

            public decimal ProNasInc2
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProNasInc2Column], this.dt760_001.ProNasInc2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProNasInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.ProNasInc2Column.ColumnName);
                    this[this.dt760_001.ProNasInc2Column] = objValue;
                }
            }

            public decimal ProNasInc3
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProNasInc3Column], this.dt760_001.ProNasInc3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProNasInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.ProNasInc3Column.ColumnName);
                    this[this.dt760_001.ProNasInc3Column] = objValue;
                }
            }

            public decimal ProNasInc4
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProNasInc4Column], this.dt760_001.ProNasInc4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProNasInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.ProNasInc4Column.ColumnName);
                    this[this.dt760_001.ProNasInc4Column] = objValue;
                }
            }

            public decimal ProNasInc5
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProNasInc5Column], this.dt760_001.ProNasInc5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProNasInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.ProNasInc5Column.ColumnName);
                    this[this.dt760_001.ProNasInc5Column] = objValue;
                }
            }

            public decimal ProNasR
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProNasRColumn], this.dt760_001.ProNasRColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProNasRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ProNasRColumn.ColumnName);
                    this[this.dt760_001.ProNasRColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the ProResInc series, read as decimals.
            /// </summary>
            public decimal ProResInc
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProResIncColumn], this.dt760_001.ProResIncColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProResIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ProResIncColumn.ColumnName);
                    this[this.dt760_001.ProResIncColumn] = objValue;
                }
            }

            public decimal ProResInc2
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProResInc2Column], this.dt760_001.ProResInc2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProResInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.ProResInc2Column.ColumnName);
                    this[this.dt760_001.ProResInc2Column] = objValue;
                }
            }

            public decimal ProResInc3
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProResInc3Column], this.dt760_001.ProResInc3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProResInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.ProResInc3Column.ColumnName);
                    this[this.dt760_001.ProResInc3Column] = objValue;
                }
            }

            public decimal ProResInc4
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProResInc4Column], this.dt760_001.ProResInc4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProResInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.ProResInc4Column.ColumnName);
                    this[this.dt760_001.ProResInc4Column] = objValue;
                }
            }

            public decimal ProResInc5
            {
                get { return this.GetFieldDec(this[this.dt760_001.ProResInc5Column], this.dt760_001.ProResInc5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.ProResInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.ProResInc5Column.ColumnName);
                    this[this.dt760_001.ProResInc5Column] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for ReddIrap.
            /// </summary>
            public short ReddIrap
            {
                get { return this.GetFieldShort(this[this.dt760_001.ReddIrapColumn], this.dt760_001.ReddIrapColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.ReddIrapColumn];
                    this.SetField(ref objValue, value, this.dt760_001.ReddIrapColumn.ColumnName);
                    this[this.dt760_001.ReddIrapColumn] = objValue;
                }
            }

            public string Regione
            {
                get { return this.GetFieldString(this[this.dt760_001.RegioneColumn], this.dt760_001.RegioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.RegioneColumn];
                    this.SetField(ref objValue, value, this.dt760_001.RegioneColumn.ColumnName);
                    this[this.dt760_001.RegioneColumn] = objValue;
                }
            }

            public decimal SessoInc
            {
                get { return this.GetFieldDec(this[this.dt760_001.SessoIncColumn], this.dt760_001.SessoIncColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.SessoIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.SessoIncColumn.ColumnName);
                    this[this.dt760_001.SessoIncColumn] = objValue;
                }
            }

            public decimal SessoInc2
            {
                get { return this.GetFieldDec(this[this.dt760_001.SessoInc2Column], this.dt760_001.SessoInc2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.SessoInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.SessoInc2Column.ColumnName);
                    this[this.dt760_001.SessoInc2Column] = objValue;
                }
            }

            public decimal SessoInc3
            {
                get { return this.GetFieldDec(this[this.dt760_001.SessoInc3Column], this.dt760_001.SessoInc3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.SessoInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.SessoInc3Column.ColumnName);
                    this[this.dt760_001.SessoInc3Column] = objValue;
                }
            }

            public decimal SessoInc4
            {
                get { return this.GetFieldDec(this[this.dt760_001.SessoInc4Column], this.dt760_001.SessoInc4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.SessoInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.SessoInc4Column.ColumnName);
                    this[this.dt760_001.SessoInc4Column] = objValue;
                }
            }

            public decimal SessoInc5
            {
                get { return this.GetFieldDec(this[this.dt760_001.SessoInc5Column], this.dt760_001.SessoInc5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.SessoInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.SessoInc5Column.ColumnName);
                    this[this.dt760_001.SessoInc5Column] = objValue;
                }
            }

            public decimal SessoR
            {
                get { return this.GetFieldDec(this[this.dt760_001.SessoRColumn], this.dt760_001.SessoRColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.SessoRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.SessoRColumn.ColumnName);
                    this[this.dt760_001.SessoRColumn] = objValue;
                }
            }

            public string Simulazione
            {
                get { return this.GetFieldString(this[this.dt760_001.SimulazioneColumn], this.dt760_001.SimulazioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.SimulazioneColumn];
                    this.SetField(ref objValue, value, this.dt760_001.SimulazioneColumn.ColumnName);
                    this[this.dt760_001.SimulazioneColumn] = objValue;
                }
            }

            /// <summary>
            /// Reads Situaz as a decimal, while SituazCM below is read as a short.
            /// </summary>
            public decimal Situaz
            {
                get { return this.GetFieldDec(this[this.dt760_001.SituazColumn], this.dt760_001.SituazColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_001.SituazColumn];
                    this.SetField(ref objValue, value, this.dt760_001.SituazColumn.ColumnName);
                    this[this.dt760_001.SituazColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for SituazCM.
            /// </summary>
            public short SituazCM
            {
                get { return this.GetFieldShort(this[this.dt760_001.SituazCMColumn], this.dt760_001.SituazCMColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.SituazCMColumn];
                    this.SetField(ref objValue, value, this.dt760_001.SituazCMColumn.ColumnName);
                    this[this.dt760_001.SituazCMColumn] = objValue;
                }
            }

            public short SocEnte
            {
                get { return this.GetFieldShort(this[this.dt760_001.SocEnteColumn], this.dt760_001.SocEnteColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.SocEnteColumn];
                    this.SetField(ref objValue, value, this.dt760_001.SocEnteColumn.ColumnName);
                    this[this.dt760_001.SocEnteColumn] = objValue;
                }
            }

            /// <summary>
            /// Stato and StatoPost are separate short fields. The table sets no rule between them.
            /// </summary>
            public short Stato
            {
                get { return this.GetFieldShort(this[this.dt760_001.StatoColumn], this.dt760_001.StatoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.StatoColumn];
                    this.SetField(ref objValue, value, this.dt760_001.StatoColumn.ColumnName);
                    this[this.dt760_001.StatoColumn] = objValue;
                }
            }

            public short StatoPost
            {
                get { return this.GetFieldShort(this[this.dt760_001.StatoPostColumn], this.dt760_001.StatoPostColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.StatoPostColumn];
                    this.SetField(ref objValue, value, this.dt760_001.StatoPostColumn.ColumnName);
                    this[this.dt760_001.StatoPostColumn] = objValue;
                }
            }

            public string SubIns
            {
                get { return this.GetFieldString(this[this.dt760_001.SubInsColumn], this.dt760_001.SubInsColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.SubInsColumn];
                    this.SetField(ref objValue, value, this.dt760_001.SubInsColumn.ColumnName);
                    this[this.dt760_001.SubInsColumn] = objValue;
                }
            }

            /// <summary>
            /// Second key field. Changing it on an attached row cascades to Sys_NumArc in the child
            /// rows, and the new pair must not collide with another row's key.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_001.Sys_NumArcColumn], this.dt760_001.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_001.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_001.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the TelefonoInc series of five string properties.
            /// </summary>
            public string TelefonoInc
            {
                get { return this.GetFieldString(this[this.dt760_001.TelefonoIncColumn], this.dt760_001.TelefonoIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TelefonoIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.TelefonoIncColumn.ColumnName);
                    this[this.dt760_001.TelefonoIncColumn] = objValue;
                }
            }

            public string TelefonoInc2
            {
                get { return this.GetFieldString(this[this.dt760_001.TelefonoInc2Column], this.dt760_001.TelefonoInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TelefonoInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.TelefonoInc2Column.ColumnName);
                    this[this.dt760_001.TelefonoInc2Column] = objValue;
                }
            }

            public string TelefonoInc3
            {
                get { return this.GetFieldString(this[this.dt760_001.TelefonoInc3Column], this.dt760_001.TelefonoInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TelefonoInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.TelefonoInc3Column.ColumnName);
                    this[this.dt760_001.TelefonoInc3Column] = objValue;
                }
            }

            public string TelefonoInc4
            {
                get { return this.GetFieldString(this[this.dt760_001.TelefonoInc4Column], this.dt760_001.TelefonoInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TelefonoInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.TelefonoInc4Column.ColumnName);
                    this[this.dt760_001.TelefonoInc4Column] = objValue;
                }
            }

            public string TelefonoInc5
            {
                get { return this.GetFieldString(this[this.dt760_001.TelefonoInc5Column], this.dt760_001.TelefonoInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TelefonoInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.TelefonoInc5Column.ColumnName);
                    this[this.dt760_001.TelefonoInc5Column] = objValue;
                }
            }

            public string TelefonoR
            {
                get { return this.GetFieldString(this[this.dt760_001.TelefonoRColumn], this.dt760_001.TelefonoRColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TelefonoRColumn];
                    this.SetField(ref objValue, value, this.dt760_001.TelefonoRColumn.ColumnName);
                    this[this.dt760_001.TelefonoRColumn] = objValue;
                }
            }

            public string TelefonoS
            {
                get { return this.GetFieldString(this[this.dt760_001.TelefonoSColumn], this.dt760_001.TelefonoSColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TelefonoSColumn];
                    this.SetField(ref objValue, value, this.dt760_001.TelefonoSColumn.ColumnName);
                    this[this.dt760_001.TelefonoSColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor. TipoDich_CNM and TipoDichSemp770 nearby are strings, so values do
            /// not carry over between them without conversion.
            /// </summary>
            public short TipoDich
            {
                get { return this.GetFieldShort(this[this.dt760_001.TipoDichColumn], this.dt760_001.TipoDichColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoDichColumn];
                    this.SetField(ref objValue, value, this.dt760_001.TipoDichColumn.ColumnName);
                    this[this.dt760_001.TipoDichColumn] = objValue;
                }
            }

            public string TipoDichSemp770
            {
                get { return this.GetFieldString(this[this.dt760_001.TipoDichSemp770Column], this.dt760_001.TipoDichSemp770Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoDichSemp770Column];
                    this.SetField(ref objValue, value, this.dt760_001.TipoDichSemp770Column.ColumnName);
                    this[this.dt760_001.TipoDichSemp770Column] = objValue;
                }
            }

            public string TipoDich_CNM
            {
                get { return this.GetFieldString(this[this.dt760_001.TipoDich_CNMColumn], this.dt760_001.TipoDich_CNMColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoDich_CNMColumn];
                    this.SetField(ref objValue, value, this.dt760_001.TipoDich_CNMColumn.ColumnName);
                    this[this.dt760_001.TipoDich_CNMColumn] = objValue;
                }
            }

            public short TipoDich_IRAP
            {
                get { return this.GetFieldShort(this[this.dt760_001.TipoDich_IRAPColumn], this.dt760_001.TipoDich_IRAPColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoDich_IRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_001.TipoDich_IRAPColumn.ColumnName);
                    this[this.dt760_001.TipoDich_IRAPColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the TipoSoggInc series, the only series read as shorts.
            /// </summary>
            public short TipoSoggInc
            {
                get { return this.GetFieldShort(this[this.dt760_001.TipoSoggIncColumn], this.dt760_001.TipoSoggIncColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoSoggIncColumn];
                    this.SetField(ref objValue, value, this.dt760_001.TipoSoggIncColumn.ColumnName);
                    this[this.dt760_001.TipoSoggIncColumn] = objValue;
                }
            }

            public short TipoSoggInc2
            {
                get { return this.GetFieldShort(this[this.dt760_001.TipoSoggInc2Column], this.dt760_001.TipoSoggInc2Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoSoggInc2Column];
                    this.SetField(ref objValue, value, this.dt760_001.TipoSoggInc2Column.ColumnName);
                    this[this.dt760_001.TipoSoggInc2Column] = objValue;
                }
            }

            public short TipoSoggInc3
            {
                get { return this.GetFieldShort(this[this.dt760_001.TipoSoggInc3Column], this.dt760_001.TipoSoggInc3Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoSoggInc3Column];
                    this.SetField(ref objValue, value, this.dt760_001.TipoSoggInc3Column.ColumnName);
                    this[this.dt760_001.TipoSoggInc3Column] = objValue;
                }
            }

            public short TipoSoggInc4
            {
                get { return this.GetFieldShort(this[this.dt760_001.TipoSoggInc4Column], this.dt760_001.TipoSoggInc4Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoSoggInc4Column];
                    this.SetField(ref objValue, value, this.dt760_001.TipoSoggInc4Column.ColumnName);
                    this[this.dt760_001.TipoSoggInc4Column] = objValue;
                }
            }

            public short TipoSoggInc5
            {
                get { return this.GetFieldShort(this[this.dt760_001.TipoSoggInc5Column], this.dt760_001.TipoSoggInc5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.TipoSoggInc5Column];
                    this.SetField(ref objValue, value, this.dt760_001.TipoSoggInc5Column.ColumnName);
                    this[this.dt760_001.TipoSoggInc5Column] = objValue;
                }
            }

            public string VarFis
            {
                get { return this.GetFieldString(this[this.dt760_001.VarFisColumn], this.dt760_001.VarFisColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.VarFisColumn];
                    this.SetField(ref objValue, value, this.dt760_001.VarFisColumn.ColumnName);
                    this[this.dt760_001.VarFisColumn] = objValue;
                }
            }

            public string VarLeg
            {
                get { return this.GetFieldString(this[this.dt760_001.VarLegColumn], this.dt760_001.VarLegColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_001.VarLegColumn];
                    this.SetField(ref objValue, value, this.dt760_001.VarLegColumn.ColumnName);
                    this[this.dt760_001.VarLegColumn] = objValue;
                }
            }
        }

        public partial class _760_088DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One of three columns in the 760_088 primary key. It separates rows that share the
            /// same parent.
            /// </summary>
            private DataColumn dcChiaveCustom;
            /// <summary>
            /// Holds the parent's KeyDic value. It is the child side of the relation
            /// "760_001760_088" and also part of this table's primary key.
            /// </summary>
            private DataColumn dcChiavePadre;
            /// <summary>
            /// The ChkLst_* columns are String, except ChkLst_TraImpCalc, which is Int16. Many come
            /// in No, UnNec and Yes variants that the table keeps as independent columns.
            /// </summary>
            private DataColumn dcChkLst_AbLasNo;
            private DataColumn dcChkLst_AmmNo;
            private DataColumn dcChkLst_AnagNo;
            private DataColumn dcChkLst_AnomNo;
            private DataColumn dcChkLst_CompNo;
            private DataColumn dcChkLst_ConvNo;
            private DataColumn dcChkLst_ConvUnNec;
            private DataColumn dcChkLst_ConvYes;
            private DataColumn dcChkLst_DocNo;
            private DataColumn dcChkLst_FTmp_CNMNo;
            private DataColumn dcChkLst_FTmp_CNMUnNec;
            private DataColumn dcChkLst_FTmp_CNMYes;
            private DataColumn dcChkLst_FTmp_IRPNo;
            private DataColumn dcChkLst_FornCNMNo;
            private DataColumn dcChkLst_FornCNMUnNec;
            private DataColumn dcChkLst_FornCNMYes;
            private DataColumn dcChkLst_FornIRAPNo;
            private DataColumn dcChkLst_FornNo;
            private DataColumn dcChkLst_FornTempNo;
            private DataColumn dcChkLst_GetImmoNo;
            private DataColumn dcChkLst_ISANo;
            private DataColumn dcChkLst_ImpCaFiNo;
            private DataColumn dcChkLst_ImpCaFiUnNec;
            private DataColumn dcChkLst_ImpCaFiYes;
            private DataColumn dcChkLst_ImpPDSNo;
            private DataColumn dcChkLst_ImpPDSUnNec;
            private DataColumn dcChkLst_ImpPDSYes;
            private DataColumn dcChkLst_ImpTelNo;
            private DataColumn dcChkLst_ImpTel_INo;
            private DataColumn dcChkLst_IncNo;
            private DataColumn dcChkLst_LettAccNo;
            private DataColumn dcChkLst_LettNo;
            private DataColumn dcChkLst_LettSalNo;
            private DataColumn dcChkLst_PagheNo;
            private DataColumn dcChkLst_PagheYes;
            private DataColumn dcChkLst_PartNo;
            private DataColumn dcChkLst_QuaVarNo;
            private DataColumn dcChkLst_QuaVarUnNec;
            private DataColumn dcChkLst_QuaVarYes;
            private DataColumn dcChkLst_RFNo;
            private DataColumn dcChkLst_RappNo;
            private DataColumn dcChkLst_TraBilNo;
            private DataColumn dcChkLst_TraBilYes;
            private DataColumn dcChkLst_TraContNo;
            private DataColumn dcChkLst_TraContUnNec;
            private DataColumn dcChkLst_TraContYes;
            private DataColumn dcChkLst_TraDaF24No;
            private DataColumn dcChkLst_TraImpCalc;
            private DataColumn dcChkLst_TraImpNo;
            private DataColumn dcChkLst_TraInF24No;
            private DataColumn dcChkLst_TraInF24UnNec;
            private DataColumn dcChkLst_TraIvaNo;
            private DataColumn dcChkLst_TraIvaUnNec;
            private DataColumn dcChkLst_TraIvaYes;
            private DataColumn dcChkLst_TraSocNo;
            private DataColumn dcCompRedditi;
            private DataColumn dcCompTrust;
            private DataColumn dcCompVO;
            private DataColumn dcConsideraVersato;
            private DataColumn dcDatVarTraIva;
            /// <summary>
            /// The E_Rich* columns and the S_Rich* columns further down are two independent groups
            /// of String columns. The table links no E_ column to its S_ counterpart.
            /// </summary>
            private DataColumn dcE_RichAC;
            private DataColumn dcE_RichAcconti;
            private DataColumn dcE_RichD;
            private DataColumn dcE_RichE;
            private DataColumn dcE_RichF;
            private DataColumn dcE_RichG;
            private DataColumn dcE_RichIE;
            private DataColumn dcE_RichM;
            private DataColumn dcE_RichN;
            private DataColumn dcE_RichPN;
            private DataColumn dcE_RichProOneri;
            private DataColumn dcE_RichQ;
            private DataColumn dcE_RichSocNoOp;
            private DataColumn dcE_RichT;
            private DataColumn dcE_RichX;
            private DataColumn dcFindByKey;
            private DataColumn dcGestF24;
            private DataColumn dcIntErroriCont;
            private DataColumn dcIntErroriContCNM;
            private DataColumn dcIntErroriContIRAP;
            private DataColumn dcOraVarTraIva;
            private DataColumn dcPeriodoUtAl;
            private DataColumn dcPeriodoUtDal;
            private DataColumn dcPronSta;
            private DataColumn dcProvConv;
            private DataColumn dcRicalcola760;
            private DataColumn dcS_RichAC;
            private DataColumn dcS_RichAcconti;
            private DataColumn dcS_RichF;
            private DataColumn dcS_RichGN;
            private DataColumn dcS_RichIC;
            private DataColumn dcS_RichM;
            private DataColumn dcS_RichN;
            private DataColumn dcS_RichPN;
            private DataColumn dcS_RichQ;
            private DataColumn dcS_RichS;
            private DataColumn dcS_RichSocNoOp;
            private DataColumn dcS_RichTN;
            private DataColumn dcS_RichX;
            /// <summary>
            /// Second half of the link to 760_001. It must equal the parent's Sys_NumArc for the
            /// foreign key to find the parent row.
            /// </summary>
            private DataColumn dcSys_NumArc;
            /// <summary>
            /// Int32 column, read through GetFieldInt. It is not part of any key.
            /// </summary>
            private DataColumn dcSys_NumDic;
            private DataColumn dcTipoSocCons;
            private DataColumn dcTipoSocTrasp;
            private DataColumn dcVar_DataContab;
            private DataColumn dcVar_OraContab;

            /// <summary>
            /// Internal constructor. The name "760_088" is what InitVars and the relation in the
            /// set use.
            /// </summary>
            internal _760_088DataTable() : base("760_088")
            {
                this.InitClass();
                // Same database name and update order 0 as the parent table.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds the columns in declaration order, then the primary key. The foreign key is
            /// added later by the DataSet, once the relation is created.
            /// </summary>
            private void InitClass()
            {
                // ChiaveCustom is added first but is the second column of the key. Key order comes
                // from the constraint, not from the column order.
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcChkLst_AbLasNo = new DataColumn("ChkLst_AbLasNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_AbLasNo);
                this.dcChkLst_AmmNo = new DataColumn("ChkLst_AmmNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_AmmNo);
                this.dcChkLst_AnagNo = new DataColumn("ChkLst_AnagNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_AnagNo);
                this.dcChkLst_AnomNo = new DataColumn("ChkLst_AnomNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_AnomNo);
                this.dcChkLst_CompNo = new DataColumn("ChkLst_CompNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_CompNo);
                this.dcChkLst_ConvNo = new DataColumn("ChkLst_ConvNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ConvNo);
                this.dcChkLst_ConvUnNec = new DataColumn("ChkLst_ConvUnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ConvUnNec);
                this.dcChkLst_ConvYes = new DataColumn("ChkLst_ConvYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ConvYes);
                this.dcChkLst_DocNo = new DataColumn("ChkLst_DocNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_DocNo);
                this.dcChkLst_FTmp_CNMNo = new DataColumn("ChkLst_FTmp_CNMNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FTmp_CNMNo);
                this.dcChkLst_FTmp_CNMUnNec = new DataColumn("ChkLst_FTmp_CNMUnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FTmp_CNMUnNec);
                this.dcChkLst_FTmp_CNMYes = new DataColumn("ChkLst_FTmp_CNMYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FTmp_CNMYes);
                this.dcChkLst_FTmp_IRPNo = new DataColumn("ChkLst_FTmp_IRPNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FTmp_IRPNo);
                this.dcChkLst_FornCNMNo = new DataColumn("ChkLst_FornCNMNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FornCNMNo);
                this.dcChkLst_FornCNMUnNec = new DataColumn("ChkLst_FornCNMUnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FornCNMUnNec);
                this.dcChkLst_FornCNMYes = new DataColumn("ChkLst_FornCNMYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FornCNMYes);
                this.dcChkLst_FornIRAPNo = new DataColumn("ChkLst_FornIRAPNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FornIRAPNo);
                this.dcChkLst_FornNo = new DataColumn("ChkLst_FornNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FornNo);
                this.dcChkLst_FornTempNo = new DataColumn("ChkLst_FornTempNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_FornTempNo);
                this.dcChkLst_GetImmoNo = new DataColumn("ChkLst_GetImmoNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_GetImmoNo);
                this.dcChkLst_ISANo = new DataColumn("ChkLst_ISANo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ISANo);
                this.dcChkLst_ImpCaFiNo = new DataColumn("ChkLst_ImpCaFiNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ImpCaFiNo);
                this.dcChkLst_ImpCaFiUnNec = new DataColumn("ChkLst_ImpCaFiUnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ImpCaFiUnNec);
                this.dcChkLst_ImpCaFiYes = new DataColumn("ChkLst_ImpCaFiYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ImpCaFiYes);
                this.dcChkLst_ImpPDSNo = new DataColumn("ChkLst_ImpPDSNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ImpPDSNo);
                this.dcChkLst_ImpPDSUnNec = new DataColumn("ChkLst_ImpPDSUnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ImpPDSUnNec);
                this.dcChkLst_ImpPDSYes = new DataColumn("ChkLst_ImpPDSYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ImpPDSYes);
                this.dcChkLst_ImpTelNo = new DataColumn("ChkLst_ImpTelNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ImpTelNo);
                this.dcChkLst_ImpTel_INo = new DataColumn("ChkLst_ImpTel_INo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_ImpTel_INo);
                this.dcChkLst_IncNo = new DataColumn("ChkLst_IncNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_IncNo);
                this.dcChkLst_LettAccNo = new DataColumn("ChkLst_LettAccNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_LettAccNo);
                this.dcChkLst_LettNo = new DataColumn("ChkLst_LettNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_LettNo);
                this.dcChkLst_LettSalNo = new DataColumn("ChkLst_LettSalNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_LettSalNo);
                this.dcChkLst_PagheNo = new DataColumn("ChkLst_PagheNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_PagheNo);
                this.dcChkLst_PagheYes = new DataColumn("ChkLst_PagheYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_PagheYes);
                this.dcChkLst_PartNo = new DataColumn("ChkLst_PartNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_PartNo);
                this.dcChkLst_QuaVarNo = new DataColumn("ChkLst_QuaVarNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_QuaVarNo);
                this.dcChkLst_QuaVarUnNec = new DataColumn("ChkLst_QuaVarUnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_QuaVarUnNec);
                this.dcChkLst_QuaVarYes = new DataColumn("ChkLst_QuaVarYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_QuaVarYes);
                this.dcChkLst_RFNo = new DataColumn("ChkLst_RFNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_RFNo);
                this.dcChkLst_RappNo = new DataColumn("ChkLst_RappNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_RappNo);
                this.dcChkLst_TraBilNo = new DataColumn("ChkLst_TraBilNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraBilNo);
                this.dcChkLst_TraBilYes = new DataColumn("ChkLst_TraBilYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraBilYes);
                this.dcChkLst_TraContNo = new DataColumn("ChkLst_TraContNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraContNo);
                this.dcChkLst_TraContUnNec = new DataColumn("ChkLst_TraContUnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraContUnNec);
                this.dcChkLst_TraContYes = new DataColumn("ChkLst_TraContYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraContYes);
                this.dcChkLst_TraDaF24No = new DataColumn("ChkLst_TraDaF24No", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraDaF24No);
                // The only Int16 column among the ChkLst_* columns. Its row property uses
                // GetFieldShort.
                this.dcChkLst_TraImpCalc = new DataColumn("ChkLst_TraImpCalc", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraImpCalc);
                this.dcChkLst_TraImpNo = new DataColumn("ChkLst_TraImpNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraImpNo);
                this.dcChkLst_TraInF24No = new DataColumn("ChkLst_TraInF24No", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraInF24No);
                this.dcChkLst_TraInF24UnNec = new DataColumn("ChkLst_TraInF24UnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraInF24UnNec);
                this.dcChkLst_TraIvaNo = new DataColumn("ChkLst_TraIvaNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraIvaNo);
                this.dcChkLst_TraIvaUnNec = new DataColumn("ChkLst_TraIvaUnNec", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraIvaUnNec);
                this.dcChkLst_TraIvaYes = new DataColumn("ChkLst_TraIvaYes", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraIvaYes);
                this.dcChkLst_TraSocNo = new DataColumn("ChkLst_TraSocNo", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChkLst_TraSocNo);
                this.dcCompRedditi = new DataColumn("CompRedditi", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCompRedditi);
                // CompTrust is Int16, while its neighbours CompRedditi and CompVO are String.
                this.dcCompTrust = new DataColumn("CompTrust", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCompTrust);
                this.dcCompVO = new DataColumn("CompVO", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCompVO);
                this.dcConsideraVersato = new DataColumn("ConsideraVersato", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcConsideraVersato);
                this.dcDatVarTraIva = new DataColumn("DatVarTraIva", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatVarTraIva);
                this.dcE_RichAC = new DataColumn("E_RichAC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichAC);
                this.dcE_RichAcconti = new DataColumn("E_RichAcconti", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichAcconti);
                this.dcE_RichD = new DataColumn("E_RichD", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichD);
                this.dcE_RichE = new DataColumn("E_RichE", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichE);
                this.dcE_RichF = new DataColumn("E_RichF", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichF);
                this.dcE_RichG = new DataColumn("E_RichG", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichG);
                this.dcE_RichIE = new DataColumn("E_RichIE", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichIE);
                this.dcE_RichM = new DataColumn("E_RichM", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichM);
                this.dcE_RichN = new DataColumn("E_RichN", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichN);
                this.dcE_RichPN = new DataColumn("E_RichPN", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichPN);
                this.dcE_RichProOneri = new DataColumn("E_RichProOneri", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichProOneri);
                this.dcE_RichQ = new DataColumn("E_RichQ", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichQ);
                this.dcE_RichSocNoOp = new DataColumn("E_RichSocNoOp", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichSocNoOp);
                this.dcE_RichT = new DataColumn("E_RichT", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichT);
                this.dcE_RichX = new DataColumn("E_RichX", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcE_RichX);
                this.dcFindByKey = new DataColumn("FindByKey", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcFindByKey);
                // GestF24 is an Int16 column.
                this.dcGestF24 = new DataColumn("GestF24", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcGestF24);
                this.dcIntErroriCont = new DataColumn("IntErroriCont", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIntErroriCont);
                this.dcIntErroriContCNM = new DataColumn("IntErroriContCNM", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIntErroriContCNM);
                this.dcIntErroriContIRAP = new DataColumn("IntErroriContIRAP", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIntErroriContIRAP);
                this.dcOraVarTraIva = new DataColumn("OraVarTraIva", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcOraVarTraIva);
                this.dcPeriodoUtAl = new DataColumn("PeriodoUtAl", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcPeriodoUtAl);
                this.dcPeriodoUtDal = new DataColumn("PeriodoUtDal", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcPeriodoUtDal);
                this.dcPronSta = new DataColumn("PronSta", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcPronSta);
                // ProvConv is an Int16 column.
                this.dcProvConv = new DataColumn("ProvConv", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvConv);
                this.dcRicalcola760 = new DataColumn("Ricalcola760", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcRicalcola760);
                this.dcS_RichAC = new DataColumn("S_RichAC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichAC);
                this.dcS_RichAcconti = new DataColumn("S_RichAcconti", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichAcconti);
                this.dcS_RichF = new DataColumn("S_RichF", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichF);
                this.dcS_RichGN = new DataColumn("S_RichGN", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichGN);
                this.dcS_RichIC = new DataColumn("S_RichIC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichIC);
                this.dcS_RichM = new DataColumn("S_RichM", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichM);
                this.dcS_RichN = new DataColumn("S_RichN", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichN);
                this.dcS_RichPN = new DataColumn("S_RichPN", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichPN);
                this.dcS_RichQ = new DataColumn("S_RichQ", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichQ);
                this.dcS_RichS = new DataColumn("S_RichS", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichS);
                this.dcS_RichSocNoOp = new DataColumn("S_RichSocNoOp", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichSocNoOp);
                this.dcS_RichTN = new DataColumn("S_RichTN", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichTN);
                this.dcS_RichX = new DataColumn("S_RichX", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcS_RichX);
                // Added before the constraint below, which uses it as the third key column.
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                // Int32 column, the only one in this table.
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                // TipoSocCons and TipoSocTrasp are both Int16 columns.
                this.dcTipoSocCons = new DataColumn("TipoSocCons", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoSocCons);
                this.dcTipoSocTrasp = new DataColumn("TipoSocTrasp", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcTipoSocTrasp);
                this.dcVar_DataContab = new DataColumn("Var_DataContab", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcVar_DataContab);
                this.dcVar_OraContab = new DataColumn("Var_OraContab", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcVar_OraContab);
                // The primary key is (ChiavePadre, ChiaveCustom, Sys_NumArc), so several rows can
                // share a parent if their ChiaveCustom differs. Because ChiavePadre and Sys_NumArc
                // are key columns they cannot be DBNull, and the foreign key therefore checks
                // every row against 760_001.
                this.Constraints.Add(new UniqueConstraint("Uqc760_088", new DataColumn[] { this.dcChiavePadre, this.dcChiaveCustom, this.dcSys_NumArc }, true));
            }

            /// <summary>
            /// Refreshes every column field by name after cloning. A missing name leaves its field
            /// null.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                // Refreshes the parent-link column. The relation in a cloned set uses the copy's
                // column, which this field now matches.
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcChkLst_AbLasNo = base.Columns["ChkLst_AbLasNo"];
                this.dcChkLst_AmmNo = base.Columns["ChkLst_AmmNo"];
                this.dcChkLst_AnagNo = base.Columns["ChkLst_AnagNo"];
                this.dcChkLst_AnomNo = base.Columns["ChkLst_AnomNo"];
                this.dcChkLst_CompNo = base.Columns["ChkLst_CompNo"];
                this.dcChkLst_ConvNo = base.Columns["ChkLst_ConvNo"];
                this.dcChkLst_ConvUnNec = base.Columns["ChkLst_ConvUnNec"];
                this.dcChkLst_ConvYes = base.Columns["ChkLst_ConvYes"];
                this.dcChkLst_DocNo = base.Columns["ChkLst_DocNo"];
                this.dcChkLst_FTmp_CNMNo = base.Columns["ChkLst_FTmp_CNMNo"];
                this.dcChkLst_FTmp_CNMUnNec = base.Columns["ChkLst_FTmp_CNMUnNec"];
                this.dcChkLst_FTmp_CNMYes = base.Columns["ChkLst_FTmp_CNMYes"];
                this.dcChkLst_FTmp_IRPNo = base.Columns["ChkLst_FTmp_IRPNo"];
                this.dcChkLst_FornCNMNo = base.Columns["ChkLst_FornCNMNo"];
                this.dcChkLst_FornCNMUnNec = base.Columns["ChkLst_FornCNMUnNec"];
                this.dcChkLst_FornCNMYes = base.Columns["ChkLst_FornCNMYes"];
                this.dcChkLst_FornIRAPNo = base.Columns["ChkLst_FornIRAPNo"];
                this.dcChkLst_FornNo = base.Columns["ChkLst_FornNo"];
                this.dcChkLst_FornTempNo = base.Columns["ChkLst_FornTempNo"];
                this.dcChkLst_GetImmoNo = base.Columns["ChkLst_GetImmoNo"];
                this.dcChkLst_ISANo = base.Columns["ChkLst_ISANo"];
                this.dcChkLst_ImpCaFiNo = base.Columns["ChkLst_ImpCaFiNo"];
                this.dcChkLst_ImpCaFiUnNec = base.Columns["ChkLst_ImpCaFiUnNec"];
                this.dcChkLst_ImpCaFiYes = base.Columns["ChkLst_ImpCaFiYes"];
                this.dcChkLst_ImpPDSNo = base.Columns["ChkLst_ImpPDSNo"];
                this.dcChkLst_ImpPDSUnNec = base.Columns["ChkLst_ImpPDSUnNec"];
                this.dcChkLst_ImpPDSYes = base.Columns["ChkLst_ImpPDSYes"];
                this.dcChkLst_ImpTelNo = base.Columns["ChkLst_ImpTelNo"];
                this.dcChkLst_ImpTel_INo = base.Columns["ChkLst_ImpTel_INo"];
                this.dcChkLst_IncNo = base.Columns["ChkLst_IncNo"];
                this.dcChkLst_LettAccNo = base.Columns["ChkLst_LettAccNo"];
                this.dcChkLst_LettNo = base.Columns["ChkLst_LettNo"];
                this.dcChkLst_LettSalNo = base.Columns["ChkLst_LettSalNo"];
                this.dcChkLst_PagheNo = base.Columns["ChkLst_PagheNo"];
                this.dcChkLst_PagheYes = base.Columns["ChkLst_PagheYes"];
                this.dcChkLst_PartNo = base.Columns["ChkLst_PartNo"];
                this.dcChkLst_QuaVarNo = base.Columns["ChkLst_QuaVarNo"];
                this.dcChkLst_QuaVarUnNec = base.Columns["ChkLst_QuaVarUnNec"];
                this.dcChkLst_QuaVarYes = base.Columns["ChkLst_QuaVarYes"];
                this.dcChkLst_RFNo = base.Columns["ChkLst_RFNo"];
                this.dcChkLst_RappNo = base.Columns["ChkLst_RappNo"];
                this.dcChkLst_TraBilNo = base.Columns["ChkLst_TraBilNo"];
                this.dcChkLst_TraBilYes = base.Columns["ChkLst_TraBilYes"];
                this.dcChkLst_TraContNo = base.Columns["ChkLst_TraContNo"];
                this.dcChkLst_TraContUnNec = base.Columns["ChkLst_TraContUnNec"];
                this.dcChkLst_TraContYes = base.Columns["ChkLst_TraContYes"];
                this.dcChkLst_TraDaF24No = base.Columns["ChkLst_TraDaF24No"];
                this.dcChkLst_TraImpCalc = base.Columns["ChkLst_TraImpCalc"];
                this.dcChkLst_TraImpNo = base.Columns["ChkLst_TraImpNo"];
                this.dcChkLst_TraInF24No = base.Columns["ChkLst_TraInF24No"];
                this.dcChkLst_TraInF24UnNec = base.Columns["ChkLst_TraInF24UnNec"];
                this.dcChkLst_TraIvaNo = base.Columns["ChkLst_TraIvaNo"];
                this.dcChkLst_TraIvaUnNec = base.Columns["ChkLst_TraIvaUnNec"];
                this.dcChkLst_TraIvaYes = base.Columns["ChkLst_TraIvaYes"];
                this.dcChkLst_TraSocNo = base.Columns["ChkLst_TraSocNo"];
                this.dcCompRedditi = base.Columns["CompRedditi"];
                this.dcCompTrust = base.Columns["CompTrust"];
                this.dcCompVO = base.Columns["CompVO"];
                this.dcConsideraVersato = base.Columns["ConsideraVersato"];
                this.dcDatVarTraIva = base.Columns["DatVarTraIva"];
                this.dcE_RichAC = base.Columns["E_RichAC"];
                this.dcE_RichAcconti = base.Columns["E_RichAcconti"];
                this.dcE_RichD = base.Columns["E_RichD"];
                this.dcE_RichE = base.Columns["E_RichE"];
                this.dcE_RichF = base.Columns["E_RichF"];
                this.dcE_RichG = base.Columns["E_RichG"];
                this.dcE_RichIE = base.Columns["E_RichIE"];
                this.dcE_RichM = base.Columns["E_RichM"];
                this.dcE_RichN = base.Columns["E_RichN"];
                this.dcE_RichPN = base.Columns["E_RichPN"];
                this.dcE_RichProOneri = base.Columns["E_RichProOneri"];
                this.dcE_RichQ = base.Columns["E_RichQ"];
                this.dcE_RichSocNoOp = base.Columns["E_RichSocNoOp"];
                this.dcE_RichT = base.Columns["E_RichT"];
                this.dcE_RichX = base.Columns["E_RichX"];
                this.dcFindByKey = base.Columns["FindByKey"];
                this.dcGestF24 = base.Columns["GestF24"];
                this.dcIntErroriCont = base.Columns["IntErroriCont"];
                this.dcIntErroriContCNM = base.Columns["IntErroriContCNM"];
                this.dcIntErroriContIRAP = base.Columns["IntErroriContIRAP"];
                this.dcOraVarTraIva = base.Columns["OraVarTraIva"];
                this.dcPeriodoUtAl = base.Columns["PeriodoUtAl"];
                this.dcPeriodoUtDal = base.Columns["PeriodoUtDal"];
                this.dcPronSta = base.Columns["PronSta"];
                this.dcProvConv = base.Columns["ProvConv"];
                this.dcRicalcola760 = base.Columns["Ricalcola760"];
                this.dcS_RichAC = base.Columns["S_RichAC"];
                this.dcS_RichAcconti = base.Columns["S_RichAcconti"];
                this.dcS_RichF = base.Columns["S_RichF"];
                this.dcS_RichGN = base.Columns["S_RichGN"];
                this.dcS_RichIC = base.Columns["S_RichIC"];
                this.dcS_RichM = base.Columns["S_RichM"];
                this.dcS_RichN = base.Columns["S_RichN"];
                this.dcS_RichPN = base.Columns["S_RichPN"];
                this.dcS_RichQ = base.Columns["S_RichQ"];
                this.dcS_RichS = base.Columns["S_RichS"];
                this.dcS_RichSocNoOp = base.Columns["S_RichSocNoOp"];
                this.dcS_RichTN = base.Columns["S_RichTN"];
                this.dcS_RichX = base.Columns["S_RichX"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTipoSocCons = base.Columns["TipoSocCons"];
                this.dcTipoSocTrasp = base.Columns["TipoSocTrasp"];
                this.dcVar_DataContab = base.Columns["Var_DataContab"];
                this.dcVar_OraContab = base.Columns["Var_OraContab"];
            }

            /// <summary>
            /// Second key column in FindByKey order, although it is declared first.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            /// <summary>
            /// Passed to the relation as the first child column, matched against the parent's
            /// KeyDic.
            /// </summary>
            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn ChkLst_AbLasNoColumn
            {
                get { return this.dcChkLst_AbLasNo; }
            }

            public DataColumn ChkLst_AmmNoColumn
            {
                get { return this.dcChkLst_AmmNo; }
            }

            public DataColumn ChkLst_AnagNoColumn
            {
                get { return this.dcChkLst_AnagNo; }
            }

            public DataColumn ChkLst_AnomNoColumn
            {
                get { return this.dcChkLst_AnomNo; }
            }

            public DataColumn ChkLst_CompNoColumn
            {
                get { return this.dcChkLst_CompNo; }
            }

            public DataColumn ChkLst_ConvNoColumn
            {
                get { return this.dcChkLst_ConvNo; }
            }

            public DataColumn ChkLst_ConvUnNecColumn
            {
                get { return this.dcChkLst_ConvUnNec; }
            }

            public DataColumn ChkLst_ConvYesColumn
            {
                get { return this.dcChkLst_ConvYes; }
            }

            public DataColumn ChkLst_DocNoColumn
            {
                get { return this.dcChkLst_DocNo; }
            }

            public DataColumn ChkLst_FTmp_CNMNoColumn
            {
                get { return this.dcChkLst_FTmp_CNMNo; }
            }

            public DataColumn ChkLst_FTmp_CNMUnNecColumn
            {
                get { return this.dcChkLst_FTmp_CNMUnNec; }
            }

            public DataColumn ChkLst_FTmp_CNMYesColumn
            {
                get { return this.dcChkLst_FTmp_CNMYes; }
            }

            public DataColumn ChkLst_FTmp_IRPNoColumn
            {
                get { return this.dcChkLst_FTmp_IRPNo; }
            }

            public DataColumn ChkLst_FornCNMNoColumn
            {
                get { return this.dcChkLst_FornCNMNo; }
            }

            public DataColumn ChkLst_FornCNMUnNecColumn
            {
                get { return this.dcChkLst_FornCNMUnNec; }
            }

            public DataColumn ChkLst_FornCNMYesColumn
            {
                get { return this.dcChkLst_FornCNMYes; }
            }

            public DataColumn ChkLst_FornIRAPNoColumn
            {
                get { return this.dcChkLst_FornIRAPNo; }
            }

            public DataColumn ChkLst_FornNoColumn
            {
                get { return this.dcChkLst_FornNo; }
            }

            public DataColumn ChkLst_FornTempNoColumn
            {
                get { return this.dcChkLst_FornTempNo; }
            }

            public DataColumn ChkLst_GetImmoNoColumn
            {
                get { return this.dcChkLst_GetImmoNo; }
            }

            public DataColumn ChkLst_ISANoColumn
            {
                get { return this.dcChkLst_ISANo; }
            }

            public DataColumn ChkLst_ImpCaFiNoColumn
            {
                get { return this.dcChkLst_ImpCaFiNo; }
            }

            public DataColumn ChkLst_ImpCaFiUnNecColumn
            {
                get { return this.dcChkLst_ImpCaFiUnNec; }
            }

            public DataColumn ChkLst_ImpCaFiYesColumn
            {
                get { return this.dcChkLst_ImpCaFiYes; }
            }

            public DataColumn ChkLst_ImpPDSNoColumn
            {
                get { return this.dcChkLst_ImpPDSNo; }
            }

            public DataColumn ChkLst_ImpPDSUnNecColumn
            {
                get { return this.dcChkLst_ImpPDSUnNec; }
            }

            public DataColumn ChkLst_ImpPDSYesColumn
            {
                get { return this.dcChkLst_ImpPDSYes; }
            }

            public DataColumn ChkLst_ImpTelNoColumn
            {
                get { return this.dcChkLst_ImpTelNo; }
            }

            public DataColumn ChkLst_ImpTel_INoColumn
            {
                get { return this.dcChkLst_ImpTel_INo; }
            }

            public DataColumn ChkLst_IncNoColumn
            {
                get { return this.dcChkLst_IncNo; }
            }

            public DataColumn ChkLst_LettAccNoColumn
            {
                get { return this.dcChkLst_LettAccNo; }
            }

            public DataColumn ChkLst_LettNoColumn
            {
                get { return this.dcChkLst_LettNo; }
            }

            public DataColumn ChkLst_LettSalNoColumn
            {
                get { return this.dcChkLst_LettSalNo; }
            }

            public DataColumn ChkLst_PagheNoColumn
            {
                get { return this.dcChkLst_PagheNo; }
            }

            public DataColumn ChkLst_PagheYesColumn
            {
                get { return this.dcChkLst_PagheYes; }
            }

            public DataColumn ChkLst_PartNoColumn
            {
                get { return this.dcChkLst_PartNo; }
            }

            public DataColumn ChkLst_QuaVarNoColumn
            {
                get { return this.dcChkLst_QuaVarNo; }
            }

            public DataColumn ChkLst_QuaVarUnNecColumn
            {
                get { return this.dcChkLst_QuaVarUnNec; }
            }

            public DataColumn ChkLst_QuaVarYesColumn
            {
                get { return this.dcChkLst_QuaVarYes; }
            }

            public DataColumn ChkLst_RFNoColumn
            {
                get { return this.dcChkLst_RFNo; }
            }

            public DataColumn ChkLst_RappNoColumn
            {
                get { return this.dcChkLst_RappNo; }
            }

            public DataColumn ChkLst_TraBilNoColumn
            {
                get { return this.dcChkLst_TraBilNo; }
            }

            public DataColumn ChkLst_TraBilYesColumn
            {
                get { return this.dcChkLst_TraBilYes; }
            }

            public DataColumn ChkLst_TraContNoColumn
            {
                get { return this.dcChkLst_TraContNo; }
            }

            public DataColumn ChkLst_TraContUnNecColumn
            {
                get { return this.dcChkLst_TraContUnNec; }
            }

            public DataColumn ChkLst_TraContYesColumn
            {
                get { return this.dcChkLst_TraContYes; }
            }

            public DataColumn ChkLst_TraDaF24NoColumn
            {
                get { return this.dcChkLst_TraDaF24No; }
            }

            public DataColumn ChkLst_TraImpCalcColumn
            {
                get { return this.dcChkLst_TraImpCalc; }
            }

            public DataColumn ChkLst_TraImpNoColumn
            {
                get { return this.dcChkLst_TraImpNo; }
            }

            public DataColumn ChkLst_TraInF24NoColumn
            {
                get { return this.dcChkLst_TraInF24No; }
            }

            public DataColumn ChkLst_TraInF24UnNecColumn
            {
                get { return this.dcChkLst_TraInF24UnNec; }
            }

            public DataColumn ChkLst_TraIvaNoColumn
            {
                get { return this.dcChkLst_TraIvaNo; }
            }

            public DataColumn ChkLst_TraIvaUnNecColumn
            {
                get { return this.dcChkLst_TraIvaUnNec; }
            }

            public DataColumn ChkLst_TraIvaYesColumn
            {
                get { return this.dcChkLst_TraIvaYes; }
            }

            public DataColumn ChkLst_TraSocNoColumn
            {
                get { return this.dcChkLst_TraSocNo; }
            }

            public DataColumn CompRedditiColumn
            {
                get { return this.dcCompRedditi; }
            }

            public DataColumn CompTrustColumn
            {
                get { return this.dcCompTrust; }
            }

            public DataColumn CompVOColumn
            {
                get { return this.dcCompVO; }
            }

            public DataColumn ConsideraVersatoColumn
            {
                get { return this.dcConsideraVersato; }
            }

            public DataColumn DatVarTraIvaColumn
            {
                get { return this.dcDatVarTraIva; }
            }

            public DataColumn E_RichACColumn
            {
                get { return this.dcE_RichAC; }
            }

            public DataColumn E_RichAccontiColumn
            {
                get { return this.dcE_RichAcconti; }
            }

            public DataColumn E_RichDColumn
            {
                get { return this.dcE_RichD; }
            }

            public DataColumn E_RichEColumn
            {
                get { return this.dcE_RichE; }
            }

            public DataColumn E_RichFColumn
            {
                get { return this.dcE_RichF; }
            }

            public DataColumn E_RichGColumn
            {
                get { return this.dcE_RichG; }
            }

            public DataColumn E_RichIEColumn
            {
                get { return this.dcE_RichIE; }
            }

            public DataColumn E_RichMColumn
            {
                get { return this.dcE_RichM; }
            }

            public DataColumn E_RichNColumn
            {
                get { return this.dcE_RichN; }
            }

            public DataColumn E_RichPNColumn
            {
                get { return this.dcE_RichPN; }
            }

            public DataColumn E_RichProOneriColumn
            {
                get { return this.dcE_RichProOneri; }
            }

            public DataColumn E_RichQColumn
            {
                get { return this.dcE_RichQ; }
            }

            public DataColumn E_RichSocNoOpColumn
            {
                get { return this.dcE_RichSocNoOp; }
            }

            public DataColumn E_RichTColumn
            {
                get { return this.dcE_RichT; }
            }

            public DataColumn E_RichXColumn
            {
                get { return this.dcE_RichX; }
            }

            public DataColumn FindByKeyColumn
            {
                get { return this.dcFindByKey; }
            }

            public DataColumn GestF24Column
            {
                get { return this.dcGestF24; }
            }

            public DataColumn IntErroriContColumn
            {
                get { return this.dcIntErroriCont; }
            }

            public DataColumn IntErroriContCNMColumn
            {
                get { return this.dcIntErroriContCNM; }
            }

            public DataColumn IntErroriContIRAPColumn
            {
                get { return this.dcIntErroriContIRAP; }
            }

            public DataColumn OraVarTraIvaColumn
            {
                get { return this.dcOraVarTraIva; }
            }

            public DataColumn PeriodoUtAlColumn
            {
                get { return this.dcPeriodoUtAl; }
            }

            public DataColumn PeriodoUtDalColumn
            {
                get { return this.dcPeriodoUtDal; }
            }

            public DataColumn PronStaColumn
            {
                get { return this.dcPronSta; }
            }

            public DataColumn ProvConvColumn
            {
                get { return this.dcProvConv; }
            }

            public DataColumn Ricalcola760Column
            {
                get { return this.dcRicalcola760; }
            }

            public DataColumn S_RichACColumn
            {
                get { return this.dcS_RichAC; }
            }

            public DataColumn S_RichAccontiColumn
            {
                get { return this.dcS_RichAcconti; }
            }

            public DataColumn S_RichFColumn
            {
                get { return this.dcS_RichF; }
            }

            public DataColumn S_RichGNColumn
            {
                get { return this.dcS_RichGN; }
            }

            public DataColumn S_RichICColumn
            {
                get { return this.dcS_RichIC; }
            }

            public DataColumn S_RichMColumn
            {
                get { return this.dcS_RichM; }
            }

            public DataColumn S_RichNColumn
            {
                get { return this.dcS_RichN; }
            }

            public DataColumn S_RichPNColumn
            {
                get { return this.dcS_RichPN; }
            }

            public DataColumn S_RichQColumn
            {
                get { return this.dcS_RichQ; }
            }

            public DataColumn S_RichSColumn
            {
                get { return this.dcS_RichS; }
            }

            public DataColumn S_RichSocNoOpColumn
            {
                get { return this.dcS_RichSocNoOp; }
            }

            public DataColumn S_RichTNColumn
            {
                get { return this.dcS_RichTN; }
            }

            public DataColumn S_RichXColumn
            {
                get { return this.dcS_RichX; }
            }

            /// <summary>
            /// Passed to the relation as the second child column, matched against the parent's
            /// Sys_NumArc.
            /// </summary>
            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn TipoSocConsColumn
            {
                get { return this.dcTipoSocCons; }
            }

            public DataColumn TipoSocTraspColumn
            {
                get { return this.dcTipoSocTrasp; }
            }

            public DataColumn Var_DataContabColumn
            {
                get { return this.dcVar_DataContab; }
            }

            public DataColumn Var_OraContabColumn
            {
                get { return this.dcVar_OraContab; }
            }

            /// <summary>
            /// Counts every row, Deleted ones included, until AcceptChanges.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// A property read on a row marked Deleted, for example after a cascade from its
            /// parent, throws DeletedRowInaccessibleException.
            /// </summary>
            public _760_088Row this[int index]
            {
                get { return (_760_088Row)this.Rows[index]; }
            }

            /// <summary>
            /// The copied table keeps Uqc760_088. The foreign key to 760_001 belongs to the set and
            /// comes along only when the whole set is cloned.
            /// </summary>
            public override DataTable Clone()
            {
                _760_088DataTable cln = (_760_088DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Detached row with all cells DBNull. ChiavePadre, ChiaveCustom and Sys_NumArc must be
            /// set before adding.
            /// </summary>
            public _760_088Row New_760_088Row()
            {
                return (_760_088Row)this.NewRow();
            }

            /// <summary>
            /// Fails with ConstraintException on a duplicate key, or with
            /// InvalidConstraintException when no 760_001 row has the same KeyDic and Sys_NumArc.
            /// </summary>
            public void Add_760_088Row(_760_088Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Values go in key order: ChiavePadre, ChiaveCustom, Sys_NumArc. The result is null
            /// when nothing matches, and passing a different number of values throws
            /// ArgumentException.
            /// </summary>
            public _760_088Row FindByKey(string ChiavePadre, string ChiaveCustom, string Sys_NumArc)
            {
                return (_760_088Row)this.Rows.Find(new object[] { ChiavePadre, ChiaveCustom, Sys_NumArc });
            }

            /// <summary>
            /// Yields the rows as object, including those deleted by a cascade from the parent.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Makes every row of this table a _760_088Row, so the casts in the indexer,
            /// New_760_088Row and FindByKey hold.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_088Row(builder);
            }

            /// <summary>
            /// Matches the type created in NewRowFromBuilder.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_088Row);
            }
        }

        public partial class _760_088Row : DataRowBase
        {
            /// <summary>
            /// Typed owning table, used to reach the column objects.
            /// </summary>
            private _760_088DataTable dt760_088;

            internal _760_088Row(DataRowBuilder rb) : base(rb)
            {
                // Table is already set by the base constructor. Only this table's
                // NewRowFromBuilder creates these rows.
                this.dt760_088 = (_760_088DataTable)this.Table;
            }

            /// <summary>
            /// Part of the key. On an attached row, a value that duplicates another row's
            /// (ChiavePadre, ChiaveCustom, Sys_NumArc) throws ConstraintException.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_088.ChiaveCustomColumn], this.dt760_088.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_088.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// On an attached row, setting a value with no matching 760_001 KeyDic for the same
            /// Sys_NumArc throws InvalidConstraintException. A parent KeyDic change rewrites this
            /// field through the cascade.
            /// </summary>
            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_088.ChiavePadreColumn], this.dt760_088.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChiavePadreColumn.ColumnName);
                    this[this.dt760_088.ChiavePadreColumn] = objValue;
                }
            }

            /// <summary>
            /// The ChkLst_* string properties below all follow the same read-then-write pattern on
            /// their own column.
            /// </summary>
            public string ChkLst_AbLasNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_AbLasNoColumn], this.dt760_088.ChkLst_AbLasNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_AbLasNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_AbLasNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_AbLasNoColumn] = objValue;
                }
            }

            public string ChkLst_AmmNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_AmmNoColumn], this.dt760_088.ChkLst_AmmNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_AmmNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_AmmNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_AmmNoColumn] = objValue;
                }
            }

            public string ChkLst_AnagNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_AnagNoColumn], this.dt760_088.ChkLst_AnagNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_AnagNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_AnagNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_AnagNoColumn] = objValue;
                }
            }

            public string ChkLst_AnomNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_AnomNoColumn], this.dt760_088.ChkLst_AnomNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_AnomNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_AnomNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_AnomNoColumn] = objValue;
                }
            }

            public string ChkLst_CompNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_CompNoColumn], this.dt760_088.ChkLst_CompNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_CompNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_CompNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_CompNoColumn] = objValue;
                }
            }

            /// <summary>
            /// ChkLst_ConvNo, ChkLst_ConvUnNec and ChkLst_ConvYes are separate fields. Setting one
            /// does not change the others.
            /// </summary>
            public string ChkLst_ConvNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ConvNoColumn], this.dt760_088.ChkLst_ConvNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ConvNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ConvNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ConvNoColumn] = objValue;
                }
            }

            public string ChkLst_ConvUnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ConvUnNecColumn], this.dt760_088.ChkLst_ConvUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ConvUnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ConvUnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ConvUnNecColumn] = objValue;
                }
            }

            public string ChkLst_ConvYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ConvYesColumn], this.dt760_088.ChkLst_ConvYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ConvYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ConvYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ConvYesColumn] = objValue;
                }
            }

            public string ChkLst_DocNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_DocNoColumn], this.dt760_088.ChkLst_DocNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_DocNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_DocNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_DocNoColumn] = objValue;
                }
            }

            public string ChkLst_FTmp_CNMNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FTmp_CNMNoColumn], this.dt760_088.ChkLst_FTmp_CNMNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FTmp_CNMNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FTmp_CNMNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FTmp_CNMNoColumn] = objValue;
                }
            }

            public string ChkLst_FTmp_CNMUnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FTmp_CNMUnNecColumn], this.dt760_088.ChkLst_FTmp_CNMUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FTmp_CNMUnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FTmp_CNMUnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FTmp_CNMUnNecColumn] = objValue;
                }
            }

            public string ChkLst_FTmp_CNMYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FTmp_CNMYesColumn], this.dt760_088.ChkLst_FTmp_CNMYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FTmp_CNMYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FTmp_CNMYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FTmp_CNMYesColumn] = objValue;
                }
            }

            public string ChkLst_FTmp_IRPNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FTmp_IRPNoColumn], this.dt760_088.ChkLst_FTmp_IRPNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FTmp_IRPNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FTmp_IRPNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FTmp_IRPNoColumn] = objValue;
                }
            }

            public string ChkLst_FornCNMNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FornCNMNoColumn], this.dt760_088.ChkLst_FornCNMNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FornCNMNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FornCNMNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FornCNMNoColumn] = objValue;
                }
            }

            public string ChkLst_FornCNMUnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FornCNMUnNecColumn], this.dt760_088.ChkLst_FornCNMUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FornCNMUnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FornCNMUnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FornCNMUnNecColumn] = objValue;
                }
            }

            public string ChkLst_FornCNMYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FornCNMYesColumn], this.dt760_088.ChkLst_FornCNMYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FornCNMYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FornCNMYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FornCNMYesColumn] = objValue;
                }
            }

            public string ChkLst_FornIRAPNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FornIRAPNoColumn], this.dt760_088.ChkLst_FornIRAPNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FornIRAPNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FornIRAPNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FornIRAPNoColumn] = objValue;
                }
            }

            public string ChkLst_FornNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FornNoColumn], this.dt760_088.ChkLst_FornNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FornNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FornNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FornNoColumn] = objValue;
                }
            }

            public string ChkLst_FornTempNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_FornTempNoColumn], this.dt760_088.ChkLst_FornTempNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_FornTempNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_FornTempNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_FornTempNoColumn] = objValue;
                }
            }

            public string ChkLst_GetImmoNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_GetImmoNoColumn], this.dt760_088.ChkLst_GetImmoNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_GetImmoNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_GetImmoNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_GetImmoNoColumn] = objValue;
                }
            }

            public string ChkLst_ISANo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ISANoColumn], this.dt760_088.ChkLst_ISANoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ISANoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ISANoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ISANoColumn] = objValue;
                }
            }

            public string ChkLst_ImpCaFiNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ImpCaFiNoColumn], this.dt760_088.ChkLst_ImpCaFiNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ImpCaFiNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ImpCaFiNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ImpCaFiNoColumn] = objValue;
                }
            }

            public string ChkLst_ImpCaFiUnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ImpCaFiUnNecColumn], this.dt760_088.ChkLst_ImpCaFiUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ImpCaFiUnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ImpCaFiUnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ImpCaFiUnNecColumn] = objValue;
                }
            }

            public string ChkLst_ImpCaFiYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ImpCaFiYesColumn], this.dt760_088.ChkLst_ImpCaFiYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ImpCaFiYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ImpCaFiYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ImpCaFiYesColumn] = objValue;
                }
            }

            public string ChkLst_ImpPDSNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ImpPDSNoColumn], this.dt760_088.ChkLst_ImpPDSNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ImpPDSNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ImpPDSNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ImpPDSNoColumn] = objValue;
                }
            }

            public string ChkLst_ImpPDSUnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ImpPDSUnNecColumn], this.dt760_088.ChkLst_ImpPDSUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ImpPDSUnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ImpPDSUnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ImpPDSUnNecColumn] = objValue;
                }
            }

            public string ChkLst_ImpPDSYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ImpPDSYesColumn], this.dt760_088.ChkLst_ImpPDSYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ImpPDSYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ImpPDSYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ImpPDSYesColumn] = objValue;
                }
            }

            public string ChkLst_ImpTelNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ImpTelNoColumn], this.dt760_088.ChkLst_ImpTelNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ImpTelNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ImpTelNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ImpTelNoColumn] = objValue;
                }
            }

            public string ChkLst_ImpTel_INo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_ImpTel_INoColumn], this.dt760_088.ChkLst_ImpTel_INoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_ImpTel_INoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_ImpTel_INoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_ImpTel_INoColumn] = objValue;
                }
            }

            public string ChkLst_IncNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_IncNoColumn], this.dt760_088.ChkLst_IncNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_IncNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_IncNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_IncNoColumn] = objValue;
                }
            }

            public string ChkLst_LettAccNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_LettAccNoColumn], this.dt760_088.ChkLst_LettAccNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_LettAccNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_LettAccNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_LettAccNoColumn] = objValue;
                }
            }

            public string ChkLst_LettNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_LettNoColumn], this.dt760_088.ChkLst_LettNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_LettNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_LettNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_LettNoColumn] = objValue;
                }
            }

            public string ChkLst_LettSalNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_LettSalNoColumn], this.dt760_088.ChkLst_LettSalNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_LettSalNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_LettSalNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_LettSalNoColumn] = objValue;
                }
            }

            public string ChkLst_PagheNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_PagheNoColumn], this.dt760_088.ChkLst_PagheNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_PagheNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_PagheNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_PagheNoColumn] = objValue;
                }
            }

            public string ChkLst_PagheYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_PagheYesColumn], this.dt760_088.ChkLst_PagheYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_PagheYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_PagheYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_PagheYesColumn] = objValue;
                }
            }

            public string ChkLst_PartNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_PartNoColumn], this.dt760_088.ChkLst_PartNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_PartNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_PartNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_PartNoColumn] = objValue;
                }
            }

            public string ChkLst_QuaVarNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_QuaVarNoColumn], this.dt760_088.ChkLst_QuaVarNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_QuaVarNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_QuaVarNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_QuaVarNoColumn] = objValue;
                }
            }

            public string ChkLst_QuaVarUnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_QuaVarUnNecColumn], this.dt760_088.ChkLst_QuaVarUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_QuaVarUnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_QuaVarUnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_QuaVarUnNecColumn] = objValue;
                }
            }

            public string ChkLst_QuaVarYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_QuaVarYesColumn], this.dt760_088.ChkLst_QuaVarYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_QuaVarYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_QuaVarYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_QuaVarYesColumn] = objValue;
                }
            }

            public string ChkLst_RFNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_RFNoColumn], this.dt760_088.ChkLst_RFNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_RFNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_RFNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_RFNoColumn] = objValue;
                }
            }

            public string ChkLst_RappNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_RappNoColumn], this.dt760_088.ChkLst_RappNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_RappNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_RappNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_RappNoColumn] = objValue;
                }
            }

            public string ChkLst_TraBilNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraBilNoColumn], this.dt760_088.ChkLst_TraBilNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraBilNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraBilNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraBilNoColumn] = objValue;
                }
            }

            public string ChkLst_TraBilYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraBilYesColumn], this.dt760_088.ChkLst_TraBilYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraBilYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraBilYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraBilYesColumn] = objValue;
                }
            }

            public string ChkLst_TraContNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraContNoColumn], this.dt760_088.ChkLst_TraContNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraContNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraContNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraContNoColumn] = objValue;
                }
            }

            public string ChkLst_TraContUnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraContUnNecColumn], this.dt760_088.ChkLst_TraContUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraContUnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraContUnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraContUnNecColumn] = objValue;
                }
            }

            public string ChkLst_TraContYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraContYesColumn], this.dt760_088.ChkLst_TraContYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraContYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraContYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraContYesColumn] = objValue;
                }
            }

            public string ChkLst_TraDaF24No
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraDaF24NoColumn], this.dt760_088.ChkLst_TraDaF24NoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraDaF24NoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraDaF24NoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraDaF24NoColumn] = objValue;
                }
            }

            /// <summary>
            /// The only short property among the ChkLst_* fields, read through GetFieldShort.
            /// </summary>
            public short ChkLst_TraImpCalc
            {
                get { return this.GetFieldShort(this[this.dt760_088.ChkLst_TraImpCalcColumn], this.dt760_088.ChkLst_TraImpCalcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraImpCalcColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraImpCalcColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraImpCalcColumn] = objValue;
                }
            }

            public string ChkLst_TraImpNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraImpNoColumn], this.dt760_088.ChkLst_TraImpNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraImpNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraImpNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraImpNoColumn] = objValue;
                }
            }

            public string ChkLst_TraInF24No
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraInF24NoColumn], this.dt760_088.ChkLst_TraInF24NoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraInF24NoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraInF24NoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraInF24NoColumn] = objValue;
                }
            }

            public string ChkLst_TraInF24UnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraInF24UnNecColumn], this.dt760_088.ChkLst_TraInF24UnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraInF24UnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraInF24UnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraInF24UnNecColumn] = objValue;
                }
            }

            public string ChkLst_TraIvaNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraIvaNoColumn], this.dt760_088.ChkLst_TraIvaNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraIvaNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraIvaNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraIvaNoColumn] = objValue;
                }
            }

            public string ChkLst_TraIvaUnNec
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraIvaUnNecColumn], this.dt760_088.ChkLst_TraIvaUnNecColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraIvaUnNecColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraIvaUnNecColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraIvaUnNecColumn] = objValue;
                }
            }

            public string ChkLst_TraIvaYes
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraIvaYesColumn], this.dt760_088.ChkLst_TraIvaYesColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraIvaYesColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraIvaYesColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraIvaYesColumn] = objValue;
                }
            }

            public string ChkLst_TraSocNo
            {
                get { return this.GetFieldString(this[this.dt760_088.ChkLst_TraSocNoColumn], this.dt760_088.ChkLst_TraSocNoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ChkLst_TraSocNoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ChkLst_TraSocNoColumn.ColumnName);
                    this[this.dt760_088.ChkLst_TraSocNoColumn] = objValue;
                }
            }

            public string CompRedditi
            {
                get { return this.GetFieldString(this[this.dt760_088.CompRedditiColumn], this.dt760_088.CompRedditiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.CompRedditiColumn];
                    this.SetField(ref objValue, value, this.dt760_088.CompRedditiColumn.ColumnName);
                    this[this.dt760_088.CompRedditiColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for CompTrust.
            /// </summary>
            public short CompTrust
            {
                get { return this.GetFieldShort(this[this.dt760_088.CompTrustColumn], this.dt760_088.CompTrustColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.CompTrustColumn];
                    this.SetField(ref objValue, value, this.dt760_088.CompTrustColumn.ColumnName);
                    this[this.dt760_088.CompTrustColumn] = objValue;
                }
            }

            public string CompVO
            {
                get { return this.GetFieldString(this[this.dt760_088.CompVOColumn], this.dt760_088.CompVOColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.CompVOColumn];
                    this.SetField(ref objValue, value, this.dt760_088.CompVOColumn.ColumnName);
                    this[this.dt760_088.CompVOColumn] = objValue;
                }
            }

            public string ConsideraVersato
            {
                get { return this.GetFieldString(this[this.dt760_088.ConsideraVersatoColumn], this.dt760_088.ConsideraVersatoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ConsideraVersatoColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ConsideraVersatoColumn.ColumnName);
                    this[this.dt760_088.ConsideraVersatoColumn] = objValue;
                }
            }

            public string DatVarTraIva
            {
                get { return this.GetFieldString(this[this.dt760_088.DatVarTraIvaColumn], this.dt760_088.DatVarTraIvaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.DatVarTraIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_088.DatVarTraIvaColumn.ColumnName);
                    this[this.dt760_088.DatVarTraIvaColumn] = objValue;
                }
            }

            /// <summary>
            /// Opens the E_Rich* string fields. Each is independent of the S_Rich* field with the
            /// same suffix.
            /// </summary>
            public string E_RichAC
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichACColumn], this.dt760_088.E_RichACColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichACColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichACColumn.ColumnName);
                    this[this.dt760_088.E_RichACColumn] = objValue;
                }
            }

            public string E_RichAcconti
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichAccontiColumn], this.dt760_088.E_RichAccontiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichAccontiColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichAccontiColumn.ColumnName);
                    this[this.dt760_088.E_RichAccontiColumn] = objValue;
                }
            }

            public string E_RichD
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichDColumn], this.dt760_088.E_RichDColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichDColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichDColumn.ColumnName);
                    this[this.dt760_088.E_RichDColumn] = objValue;
                }
            }

            public string E_RichE
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichEColumn], this.dt760_088.E_RichEColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichEColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichEColumn.ColumnName);
                    this[this.dt760_088.E_RichEColumn] = objValue;
                }
            }

            public string E_RichF
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichFColumn], this.dt760_088.E_RichFColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichFColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichFColumn.ColumnName);
                    this[this.dt760_088.E_RichFColumn] = objValue;
                }
            }

            public string E_RichG
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichGColumn], this.dt760_088.E_RichGColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichGColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichGColumn.ColumnName);
                    this[this.dt760_088.E_RichGColumn] = objValue;
                }
            }

            public string E_RichIE
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichIEColumn], this.dt760_088.E_RichIEColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichIEColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichIEColumn.ColumnName);
                    this[this.dt760_088.E_RichIEColumn] = objValue;
                }
            }

            public string E_RichM
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichMColumn], this.dt760_088.E_RichMColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichMColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichMColumn.ColumnName);
                    this[this.dt760_088.E_RichMColumn] = objValue;
                }
            }

            public string E_RichN
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichNColumn], this.dt760_088.E_RichNColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichNColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichNColumn.ColumnName);
                    this[this.dt760_088.E_RichNColumn] = objValue;
                }
            }

            public string E_RichPN
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichPNColumn], this.dt760_088.E_RichPNColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichPNColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichPNColumn.ColumnName);
                    this[this.dt760_088.E_RichPNColumn] = objValue;
                }
            }

            public string E_RichProOneri
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichProOneriColumn], this.dt760_088.E_RichProOneriColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichProOneriColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichProOneriColumn.ColumnName);
                    this[this.dt760_088.E_RichProOneriColumn] = objValue;
                }
            }

            public string E_RichQ
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichQColumn], this.dt760_088.E_RichQColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichQColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichQColumn.ColumnName);
                    this[this.dt760_088.E_RichQColumn] = objValue;
                }
            }

            public string E_RichSocNoOp
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichSocNoOpColumn], this.dt760_088.E_RichSocNoOpColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichSocNoOpColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichSocNoOpColumn.ColumnName);
                    this[this.dt760_088.E_RichSocNoOpColumn] = objValue;
                }
            }

            public string E_RichT
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichTColumn], this.dt760_088.E_RichTColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichTColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichTColumn.ColumnName);
                    this[this.dt760_088.E_RichTColumn] = objValue;
                }
            }

            public string E_RichX
            {
                get { return this.GetFieldString(this[this.dt760_088.E_RichXColumn], this.dt760_088.E_RichXColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.E_RichXColumn];
                    this.SetField(ref objValue, value, this.dt760_088.E_RichXColumn.ColumnName);
                    this[this.dt760_088.E_RichXColumn] = objValue;
                }
            }

            /// <summary>
            /// Reads and writes the data column named FindByKey. It has no effect on the table's
            /// FindByKey method.
            /// </summary>
            public string FindByKey
            {
                get { return this.GetFieldString(this[this.dt760_088.FindByKeyColumn], this.dt760_088.FindByKeyColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.FindByKeyColumn];
                    this.SetField(ref objValue, value, this.dt760_088.FindByKeyColumn.ColumnName);
                    this[this.dt760_088.FindByKeyColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for GestF24.
            /// </summary>
            public short GestF24
            {
                get { return this.GetFieldShort(this[this.dt760_088.GestF24Column], this.dt760_088.GestF24Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.GestF24Column];
                    this.SetField(ref objValue, value, this.dt760_088.GestF24Column.ColumnName);
                    this[this.dt760_088.GestF24Column] = objValue;
                }
            }

            public string IntErroriCont
            {
                get { return this.GetFieldString(this[this.dt760_088.IntErroriContColumn], this.dt760_088.IntErroriContColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.IntErroriContColumn];
                    this.SetField(ref objValue, value, this.dt760_088.IntErroriContColumn.ColumnName);
                    this[this.dt760_088.IntErroriContColumn] = objValue;
                }
            }

            public string IntErroriContCNM
            {
                get { return this.GetFieldString(this[this.dt760_088.IntErroriContCNMColumn], this.dt760_088.IntErroriContCNMColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.IntErroriContCNMColumn];
                    this.SetField(ref objValue, value, this.dt760_088.IntErroriContCNMColumn.ColumnName);
                    this[this.dt760_088.IntErroriContCNMColumn] = objValue;
                }
            }

            public string IntErroriContIRAP
            {
                get { return this.GetFieldString(this[this.dt760_088.IntErroriContIRAPColumn], this.dt760_088.IntErroriContIRAPColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.IntErroriContIRAPColumn];
                    this.SetField(ref objValue, value, this.dt760_088.IntErroriContIRAPColumn.ColumnName);
                    this[this.dt760_088.IntErroriContIRAPColumn] = objValue;
                }
            }

            public string OraVarTraIva
            {
                get { return this.GetFieldString(this[this.dt760_088.OraVarTraIvaColumn], this.dt760_088.OraVarTraIvaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.OraVarTraIvaColumn];
                    this.SetField(ref objValue, value, this.dt760_088.OraVarTraIvaColumn.ColumnName);
                    this[this.dt760_088.OraVarTraIvaColumn] = objValue;
                }
            }

            public string PeriodoUtAl
            {
                get { return this.GetFieldString(this[this.dt760_088.PeriodoUtAlColumn], this.dt760_088.PeriodoUtAlColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.PeriodoUtAlColumn];
                    this.SetField(ref objValue, value, this.dt760_088.PeriodoUtAlColumn.ColumnName);
                    this[this.dt760_088.PeriodoUtAlColumn] = objValue;
                }
            }

            public string PeriodoUtDal
            {
                get { return this.GetFieldString(this[this.dt760_088.PeriodoUtDalColumn], this.dt760_088.PeriodoUtDalColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.PeriodoUtDalColumn];
                    this.SetField(ref objValue, value, this.dt760_088.PeriodoUtDalColumn.ColumnName);
                    this[this.dt760_088.PeriodoUtDalColumn] = objValue;
                }
            }

            public string PronSta
            {
                get { return this.GetFieldString(this[this.dt760_088.PronStaColumn], this.dt760_088.PronStaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.PronStaColumn];
                    this.SetField(ref objValue, value, this.dt760_088.PronStaColumn.ColumnName);
                    this[this.dt760_088.PronStaColumn] = objValue;
                }
            }

            /// <summary>
            /// Short accessor for ProvConv.
            /// </summary>
            public short ProvConv
            {
                get { return this.GetFieldShort(this[this.dt760_088.ProvConvColumn], this.dt760_088.ProvConvColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.ProvConvColumn];
                    this.SetField(ref objValue, value, this.dt760_088.ProvConvColumn.ColumnName);
                    this[this.dt760_088.ProvConvColumn] = objValue;
                }
            }

            public string Ricalcola760
            {
                get { return this.GetFieldString(this[this.dt760_088.Ricalcola760Column], this.dt760_088.Ricalcola760Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.Ricalcola760Column];
                    this.SetField(ref objValue, value, this.dt760_088.Ricalcola760Column.ColumnName);
                    this[this.dt760_088.Ricalcola760Column] = objValue;
                }
            }

            /// <summary>
            /// Opens the S_Rich* string fields.
            /// </summary>
            public string S_RichAC
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichACColumn], this.dt760_088.S_RichACColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichACColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichACColumn.ColumnName);
                    this[this.dt760_088.S_RichACColumn] = objValue;
                }
            }

            public string S_RichAcconti
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichAccontiColumn], this.dt760_088.S_RichAccontiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichAccontiColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichAccontiColumn.ColumnName);
                    this[this.dt760_088.S_RichAccontiColumn] = objValue;
                }
            }

            public string S_RichF
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichFColumn], this.dt760_088.S_RichFColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichFColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichFColumn.ColumnName);
                    this[this.dt760_088.S_RichFColumn] = objValue;
                }
            }

            public string S_RichGN
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichGNColumn], this.dt760_088.S_RichGNColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichGNColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichGNColumn.ColumnName);
                    this[this.dt760_088.S_RichGNColumn] = objValue;
                }
            }

            public string S_RichIC
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichICColumn], this.dt760_088.S_RichICColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichICColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichICColumn.ColumnName);
                    this[this.dt760_088.S_RichICColumn] = objValue;
                }
            }

            public string S_RichM
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichMColumn], this.dt760_088.S_RichMColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichMColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichMColumn.ColumnName);
                    this[this.dt760_088.S_RichMColumn] = objValue;
                }
            }

            public string S_RichN
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichNColumn], this.dt760_088.S_RichNColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichNColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichNColumn.ColumnName);
                    this[this.dt760_088.S_RichNColumn] = objValue;
                }
            }

            public string S_RichPN
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichPNColumn], this.dt760_088.S_RichPNColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichPNColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichPNColumn.ColumnName);
                    this[this.dt760_088.S_RichPNColumn] = objValue;
                }
            }

            public string S_RichQ
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichQColumn], this.dt760_088.S_RichQColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichQColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichQColumn.ColumnName);
                    this[this.dt760_088.S_RichQColumn] = objValue;
                }
            }

            public string S_RichS
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichSColumn], this.dt760_088.S_RichSColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichSColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichSColumn.ColumnName);
                    this[this.dt760_088.S_RichSColumn] = objValue;
                }
            }

            public string S_RichSocNoOp
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichSocNoOpColumn], this.dt760_088.S_RichSocNoOpColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichSocNoOpColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichSocNoOpColumn.ColumnName);
                    this[this.dt760_088.S_RichSocNoOpColumn] = objValue;
                }
            }

            public string S_RichTN
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichTNColumn], this.dt760_088.S_RichTNColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichTNColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichTNColumn.ColumnName);
                    this[this.dt760_088.S_RichTNColumn] = objValue;
                }
            }

            public string S_RichX
            {
                get { return this.GetFieldString(this[this.dt760_088.S_RichXColumn], this.dt760_088.S_RichXColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.S_RichXColumn];
                    this.SetField(ref objValue, value, this.dt760_088.S_RichXColumn.ColumnName);
                    this[this.dt760_088.S_RichXColumn] = objValue;
                }
            }

            /// <summary>
            /// Third key field and second link field. Changing it on an attached row must keep both
            /// the key unique and the parent match valid.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_088.Sys_NumArcColumn], this.dt760_088.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_088.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_088.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Int field read through GetFieldInt. It is not part of any key or relation.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_088.Sys_NumDicColumn], this.dt760_088.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_088.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_088.Sys_NumDicColumn] = objValue;
                }
            }

            /// <summary>
            /// TipoSocCons and TipoSocTrasp are short accessors on their Int16 columns.
            /// </summary>
            public short TipoSocCons
            {
                get { return this.GetFieldShort(this[this.dt760_088.TipoSocConsColumn], this.dt760_088.TipoSocConsColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.TipoSocConsColumn];
                    this.SetField(ref objValue, value, this.dt760_088.TipoSocConsColumn.ColumnName);
                    this[this.dt760_088.TipoSocConsColumn] = objValue;
                }
            }

            public short TipoSocTrasp
            {
                get { return this.GetFieldShort(this[this.dt760_088.TipoSocTraspColumn], this.dt760_088.TipoSocTraspColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.TipoSocTraspColumn];
                    this.SetField(ref objValue, value, this.dt760_088.TipoSocTraspColumn.ColumnName);
                    this[this.dt760_088.TipoSocTraspColumn] = objValue;
                }
            }

            public string Var_DataContab
            {
                get { return this.GetFieldString(this[this.dt760_088.Var_DataContabColumn], this.dt760_088.Var_DataContabColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.Var_DataContabColumn];
                    this.SetField(ref objValue, value, this.dt760_088.Var_DataContabColumn.ColumnName);
                    this[this.dt760_088.Var_DataContabColumn] = objValue;
                }
            }

            public string Var_OraContab
            {
                get { return this.GetFieldString(this[this.dt760_088.Var_OraContabColumn], this.dt760_088.Var_OraContabColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_088.Var_OraContabColumn];
                    this.SetField(ref objValue, value, this.dt760_088.Var_OraContabColumn.ColumnName);
                    this[this.dt760_088.Var_OraContabColumn] = objValue;
                }
            }
        }

        public partial class _760_100DataTable : DataTableBase, System.Collections.IEnumerable
        {
            /// <summary>
            /// One of three primary-key columns of 760_100. It separates rows under the same
            /// parent.
            /// </summary>
            private DataColumn dcChiaveCustom;
            /// <summary>
            /// Holds the parent's KeyDic. It is the child side of "760_001760_100" and part of this
            /// table's key.
            /// </summary>
            private DataColumn dcChiavePadre;
            /// <summary>
            /// DatVarRERFRG and OraVarRERFRG are String columns. The table does not validate them.
            /// </summary>
            private DataColumn dcDatVarRERFRG;
            private DataColumn dcFindByKey;
            private DataColumn dcOraVarRERFRG;
            /// <summary>
            /// Must equal the parent's Sys_NumArc. It is the third key column.
            /// </summary>
            private DataColumn dcSys_NumArc;
            /// <summary>
            /// Int32 column, read through GetFieldInt. It is not in the key.
            /// </summary>
            private DataColumn dcSys_NumDic;
            private DataColumn dcVar_Data;
            private DataColumn dcVar_Ora;
            private DataColumn dcVar_SiglaOp;

            /// <summary>
            /// Internal constructor. The name "760_100" is used by InitVars and by the relation in
            /// the set.
            /// </summary>
            internal _760_100DataTable() : base("760_100")
            {
                this.InitClass();
                // Same database name and update order 0 as the other tables in the set.
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            /// <summary>
            /// Adds the columns, then the primary key. The foreign key to 760_001 is added when the
            /// DataSet creates the relation.
            /// </summary>
            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcDatVarRERFRG = new DataColumn("DatVarRERFRG", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcDatVarRERFRG);
                this.dcFindByKey = new DataColumn("FindByKey", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcFindByKey);
                this.dcOraVarRERFRG = new DataColumn("OraVarRERFRG", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcOraVarRERFRG);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcVar_Data = new DataColumn("Var_Data", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcVar_Data);
                this.dcVar_Ora = new DataColumn("Var_Ora", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcVar_Ora);
                this.dcVar_SiglaOp = new DataColumn("Var_SiglaOp", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcVar_SiglaOp);
                // The key is (ChiavePadre, ChiaveCustom, Sys_NumArc), the same shape as 760_088,
                // so the key columns cannot be DBNull and each row must have a parent in 760_001.
                this.Constraints.Add(new UniqueConstraint("Uqc760_100", new DataColumn[] { this.dcChiavePadre, this.dcChiaveCustom, this.dcSys_NumArc }, true));
            }

            /// <summary>
            /// Refreshes the cached columns by name after cloning. An unknown name leaves its field
            /// null.
            /// </summary>
            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcDatVarRERFRG = base.Columns["DatVarRERFRG"];
                this.dcFindByKey = base.Columns["FindByKey"];
                this.dcOraVarRERFRG = base.Columns["OraVarRERFRG"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcVar_Data = base.Columns["Var_Data"];
                this.dcVar_Ora = base.Columns["Var_Ora"];
                this.dcVar_SiglaOp = base.Columns["Var_SiglaOp"];
            }

            /// <summary>
            /// Second key column in FindByKey order.
            /// </summary>
            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            /// <summary>
            /// First child column of the relation, matched against the parent's KeyDic.
            /// </summary>
            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn DatVarRERFRGColumn
            {
                get { return this.dcDatVarRERFRG; }
            }

            public DataColumn FindByKeyColumn
            {
                get { return this.dcFindByKey; }
            }

            public DataColumn OraVarRERFRGColumn
            {
                get { return this.dcOraVarRERFRG; }
            }

            /// <summary>
            /// Second child column of the relation and third key column.
            /// </summary>
            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn Var_DataColumn
            {
                get { return this.dcVar_Data; }
            }

            public DataColumn Var_OraColumn
            {
                get { return this.dcVar_Ora; }
            }

            public DataColumn Var_SiglaOpColumn
            {
                get { return this.dcVar_SiglaOp; }
            }

            /// <summary>
            /// Counts every row, including rows marked Deleted by a cascade from 760_001.
            /// </summary>
            public int Count
            {
                get { return this.Rows.Count; }
            }

            /// <summary>
            /// Positional access. Reading from a Deleted row throws
            /// DeletedRowInaccessibleException.
            /// </summary>
            public _760_100Row this[int index]
            {
                get { return (_760_100Row)this.Rows[index]; }
            }

            /// <summary>
            /// The cloned table keeps Uqc760_100. The foreign key is kept only when the whole set
            /// is cloned.
            /// </summary>
            public override DataTable Clone()
            {
                _760_100DataTable cln = (_760_100DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            /// <summary>
            /// Detached row with DBNull cells. All three key columns must be filled before adding.
            /// </summary>
            public _760_100Row New_760_100Row()
            {
                return (_760_100Row)this.NewRow();
            }

            /// <summary>
            /// Throws ConstraintException for a duplicate key, or InvalidConstraintException when
            /// no parent row matches (ChiavePadre, Sys_NumArc).
            /// </summary>
            public void Add_760_100Row(_760_100Row row)
            {
                this.Rows.Add(row);
            }

            /// <summary>
            /// Order of values: ChiavePadre, ChiaveCustom, Sys_NumArc. The result is null when no
            /// row has that key.
            /// </summary>
            public _760_100Row FindByKey(string ChiavePadre, string ChiaveCustom, string Sys_NumArc)
            {
                return (_760_100Row)this.Rows.Find(new object[] { ChiavePadre, ChiaveCustom, Sys_NumArc });
            }

            /// <summary>
            /// Yields the rows as object, Deleted ones included. Modifying Rows during a foreach
            /// throws InvalidOperationException.
            /// </summary>
            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            /// <summary>
            /// Every row of this table is built here as a _760_100Row, which keeps the typed casts
            /// valid.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_100Row(builder);
            }

            /// <summary>
            /// Matches the row type built in NewRowFromBuilder.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(_760_100Row);
            }
        }

        public partial class _760_100Row : DataRowBase
        {
            /// <summary>
            /// Typed owning table, used by the properties to reach their columns.
            /// </summary>
            private _760_100DataTable dt760_100;

            internal _760_100Row(DataRowBuilder rb) : base(rb)
            {
                // Table is set by the base constructor before this cast.
                this.dt760_100 = (_760_100DataTable)this.Table;
            }

            /// <summary>
            /// Key field. A duplicate key on an attached row throws ConstraintException.
            /// </summary>
            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_100.ChiaveCustomColumn], this.dt760_100.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_100.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_100.ChiaveCustomColumn] = objValue;
                }
            }

            /// <summary>
            /// On an attached row, a value without a matching parent KeyDic throws
            /// InvalidConstraintException. A parent key change updates it through the cascade.
            /// </summary>
            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_100.ChiavePadreColumn], this.dt760_100.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_100.ChiavePadreColumn.ColumnName);
                    this[this.dt760_100.ChiavePadreColumn] = objValue;
                }
            }

            public string DatVarRERFRG
            {
                get { return this.GetFieldString(this[this.dt760_100.DatVarRERFRGColumn], this.dt760_100.DatVarRERFRGColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.DatVarRERFRGColumn];
                    this.SetField(ref objValue, value, this.dt760_100.DatVarRERFRGColumn.ColumnName);
                    this[this.dt760_100.DatVarRERFRGColumn] = objValue;
                }
            }

            public string FindByKey
            {
                get { return this.GetFieldString(this[this.dt760_100.FindByKeyColumn], this.dt760_100.FindByKeyColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.FindByKeyColumn];
                    this.SetField(ref objValue, value, this.dt760_100.FindByKeyColumn.ColumnName);
                    this[this.dt760_100.FindByKeyColumn] = objValue;
                }
            }

            public string OraVarRERFRG
            {
                get { return this.GetFieldString(this[this.dt760_100.OraVarRERFRGColumn], this.dt760_100.OraVarRERFRGColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.OraVarRERFRGColumn];
                    this.SetField(ref objValue, value, this.dt760_100.OraVarRERFRGColumn.ColumnName);
                    this[this.dt760_100.OraVarRERFRGColumn] = objValue;
                }
            }

            /// <summary>
            /// Key and link field. It must keep matching the parent's Sys_NumArc.
            /// </summary>
            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_100.Sys_NumArcColumn], this.dt760_100.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_100.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_100.Sys_NumArcColumn] = objValue;
                }
            }

            /// <summary>
            /// Int accessor through GetFieldInt. It is not part of the key.
            /// </summary>
            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_100.Sys_NumDicColumn], this.dt760_100.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_100.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_100.Sys_NumDicColumn] = objValue;
                }
            }

            public string Var_Data
            {
                get { return this.GetFieldString(this[this.dt760_100.Var_DataColumn], this.dt760_100.Var_DataColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.Var_DataColumn];
                    this.SetField(ref objValue, value, this.dt760_100.Var_DataColumn.ColumnName);
                    this[this.dt760_100.Var_DataColumn] = objValue;
                }
            }

            public string Var_Ora
            {
                get { return this.GetFieldString(this[this.dt760_100.Var_OraColumn], this.dt760_100.Var_OraColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.Var_OraColumn];
                    this.SetField(ref objValue, value, this.dt760_100.Var_OraColumn.ColumnName);
                    this[this.dt760_100.Var_OraColumn] = objValue;
                }
            }

            public string Var_SiglaOp
            {
                get { return this.GetFieldString(this[this.dt760_100.Var_SiglaOpColumn], this.dt760_100.Var_SiglaOpColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_100.Var_SiglaOpColumn];
                    this.SetField(ref objValue, value, this.dt760_100.Var_SiglaOpColumn.ColumnName);
                    this[this.dt760_100.Var_SiglaOpColumn] = objValue;
                }
            }
        }
    }
}
