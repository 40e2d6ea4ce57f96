// A 760 data set that DoapTra760 reads and writes and no file held (no Bridator.p760.Base.Serv_Persistenza
// in the suite): written in the style of the 750 data sets (ds750_*) with only the tables, columns and
// members the 760 transfer calls; the column types follow what the transfer writes into them.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class ds760_072 : DataSetBase
    {
        private _760_072DataTable dt760_072;

        public ds760_072() : base()
        {
            this.InitClass();
        }

        private void InitClass()
        {
            this.DataSetName = "ds760_072";
            this.dt760_072 = new _760_072DataTable();
            base.Tables.Add(this.dt760_072);
        }

        internal void InitVars()
        {
            this.dt760_072 = (_760_072DataTable)base.Tables["760_072"];
            if (this.dt760_072 != null) this.dt760_072.InitVars();
        }

        public override DataSet Clone()
        {
            ds760_072 cln = (ds760_072)base.Clone();
            cln.InitVars();
            return cln;
        }

        public _760_072DataTable _760_072
        {
            get { return this.dt760_072; }
        }

        public partial class _760_072DataTable : DataTableBase, System.Collections.IEnumerable
        {
            private DataColumn dcChiaveCustom;
            private DataColumn dcChiavePadre;
            private DataColumn dcAV_AccTrasC1;
            private DataColumn dcAV_CreAltriC1;
            private DataColumn dcAV_CreEsteroC1;
            private DataColumn dcAV_CreFondC1;
            private DataColumn dcAV_EccTrasC1;
            private DataColumn dcAV_ImpEstereC1;
            private DataColumn dcAV_ImpSostC1;
            private DataColumn dcAV_RitC1;
            private DataColumn dcAltreImpInd;
            private DataColumn dcAltreMinusv;
            private DataColumn dcAltreSpSost;
            private DataColumn dcAltreSpese;
            private DataColumn dcAltreSpeseDim;
            private DataColumn dcAltriAccSval;
            private DataColumn dcAltriAmmoInded;
            private DataColumn dcAltriEsPrec;
            private DataColumn dcAltriInt;
            private DataColumn dcAltriIntPassivi;
            private DataColumn dcAltriProvFin;
            private DataColumn dcAltriRicProv;
            private DataColumn dcAmmImmobImm;
            private DataColumn dcAmmImmobMat;
            private DataColumn dcAmmNoDed102bis;
            private DataColumn dcAmmNoDed104;
            private DataColumn dcAmmNoDedBeniMat;
            private DataColumn dcAmmNoDedBeniNoMat;
            private DataColumn dcArt105_c1;
            private DataColumn dcBILANCI_Ric85;
            private DataColumn dcBonusCapEsente;
            private DataColumn dcC08C1093;
            private DataColumn dcC08C1094;
            private DataColumn dcC9AttAgri_ENC;
            private DataColumn dcCR_AmmCompC1;
            private DataColumn dcCR_AmmCompC2;
            private DataColumn dcCR_RisFinC1;
            private DataColumn dcCR_RivCreC1;
            private DataColumn dcCR_SvalC1;
            private DataColumn dcCR_ValoreC1;
            private DataColumn dcCR_ValoreC2;
            private DataColumn dcCR_ValoreC2_Flag;
            private DataColumn dcCanoniLeasing;
            private DataColumn dcCapAt;
            private DataColumn dcCausaEsclStudi;
            private DataColumn dcCodCom;
            private DataColumn dcComAt;
            private DataColumn dcCompNegSC_SP;
            private DataColumn dcCorrIVA;
            private DataColumn dcCostiEsPrec;
            private DataColumn dcCostiInd;
            private DataColumn dcCreIscrAltri;
            private DataColumn dcCreIscrImpColl;
            private DataColumn dcCreIscrImpCont;
            private DataColumn dcCreIscrImpControl;
            private DataColumn dcCreIscrImpSott;
            private DataColumn dcDedAutoRegione;
            private DataColumn dcDedForfAut;
            private DataColumn dcDiCuiAreaFinanz;
            private DataColumn dcDiCuiLeasing;
            private DataColumn dcDiffCambiAum;
            private DataColumn dcDiffCambiDim;
            private DataColumn dcDiffValCostProd;
            private DataColumn dcDivEscl_BlackList;
            private DataColumn dcDivEsclusi_DivSucc;
            private DataColumn dcDivInc_BlackList;
            private DataColumn dcDivIncassati;
            private DataColumn dcDivSocEstCont;
            private DataColumn dcEccRivDiffAnt;
            private DataColumn dcEsNaviPescaC5;
            private DataColumn dcEsenteImpSocC3;
            private DataColumn dcEsenteImpSocC4;
            private DataColumn dcF100CodA;
            private DataColumn dcF100CodB;
            private DataColumn dcF100CodC;
            private DataColumn dcF100CodD;
            private DataColumn dcF100ImpA;
            private DataColumn dcF100ImpB;
            private DataColumn dcF100ImpC;
            private DataColumn dcF100ImpD;
            private DataColumn dcF102CodA;
            private DataColumn dcF102CodB;
            private DataColumn dcF102CodC;
            private DataColumn dcF102CodD;
            private DataColumn dcF102ImpA;
            private DataColumn dcF102ImpB;
            private DataColumn dcF102ImpC;
            private DataColumn dcF102ImpD;
            private DataColumn dcF103CodA;
            private DataColumn dcF103CodB;
            private DataColumn dcF103CodC;
            private DataColumn dcF103CodD;
            private DataColumn dcF103ImpA;
            private DataColumn dcF103ImpB;
            private DataColumn dcF103ImpC;
            private DataColumn dcF103ImpD;
            private DataColumn dcF118_c4;
            private DataColumn dcF119_c5;
            private DataColumn dcF121_NoTras;
            private DataColumn dcF121_NoTrasAtt;
            private DataColumn dcF121_Tras;
            private DataColumn dcF121_TrasAtt;
            private DataColumn dcF1Codif;
            private DataColumn dcF1DesAt;
            private DataColumn dcF96;
            private DataColumn dcF97;
            private DataColumn dcF98_c1;
            private DataColumn dcF98_c2;
            private DataColumn dcF98_c3;
            private DataColumn dcF99CodA;
            private DataColumn dcF99CodB;
            private DataColumn dcF99CodC;
            private DataColumn dcF99CodD;
            private DataColumn dcF99ImpA;
            private DataColumn dcF99ImpB;
            private DataColumn dcF99ImpC;
            private DataColumn dcF99ImpD;
            private DataColumn dcFlagDedArt66c5;
            private DataColumn dcFlagDedRegione;
            private DataColumn dcForzaQuadro;
            private DataColumn dcImpCorrDiffAntInd;
            private DataColumn dcImpDiffEsPrec;
            private DataColumn dcImpIndirEsPrec;
            private DataColumn dcImuVersata;
            private DataColumn dcIndAt;
            private DataColumn dcIntPassCanLeasing;
            private DataColumn dcIntPassFinAltri;
            private DataColumn dcIntPassFinColl;
            private DataColumn dcIntPassFinCont;
            private DataColumn dcIntPassFinControl;
            private DataColumn dcIntPassFinSott;
            private DataColumn dcIntPassImm;
            private DataColumn dcMinusvEsenti;
            private DataColumn dcMinusvNeg;
            private DataColumn dcNoROLFiscAum;
            private DataColumn dcNoROLFiscDim;
            private DataColumn dcOneriAltro;
            private DataColumn dcOneriInded;
            private DataColumn dcP_Opere;
            private DataColumn dcP_Rimanenza;
            private DataColumn dcP_SedeMan;
            private DataColumn dcPatentBox_c2;
            private DataColumn dcPatrimonioNetto;
            private DataColumn dcPerdNoRil_Bil;
            private DataColumn dcPerdNoRil_Fis;
            private DataColumn dcPerdPart_TOT;
            private DataColumn dcPerdPart_c1;
            private DataColumn dcPerd_PNIres;
            private DataColumn dcPerditaCrediti_Bil;
            private DataColumn dcPerditaCrediti_Fis;
            private DataColumn dcPerditaEserc;
            private DataColumn dcPerditaLordo;
            private DataColumn dcPlusvNoIrap;
            private DataColumn dcPlusvPartEs_BlackLis;
            private DataColumn dcPlusvPartEs_DivSucc;
            private DataColumn dcPlusvPatr;
            private DataColumn dcProAt;
            private DataColumn dcProvDivImpAltri;
            private DataColumn dcProvDivImpColl;
            private DataColumn dcProvDivImpCont;
            private DataColumn dcProvDivImpControl;
            private DataColumn dcProvDivImpSott;
            private DataColumn dcProvImmNoStrum;
            private DataColumn dcProvNoCompAltro;
            private DataColumn dcProvPart;
            private DataColumn dcProvenienza;
            private DataColumn dcProventiC1;
            private DataColumn dcQuadroChiuso;
            private DataColumn dcQuoLeaseBk_03;
            private DataColumn dcQuoLeaseBk_04;
            private DataColumn dcQuoPlusvCess;
            private DataColumn dcRedPartAltroMin;
            private DataColumn dcReddEsenteAltro;
            private DataColumn dcReddPartAltro;
            private DataColumn dcReddTrust_c1;
            private DataColumn dcRicAltro;
            private DataColumn dcRicProvAttIst_S25;
            private DataColumn dcRicProv_S24;
            private DataColumn dcRicVendPrest;
            private DataColumn dcRim92_92b_93_94;
            private DataColumn dcRimanOp_SP_ENC;
            private DataColumn dcRimanenzaSC_SP;
            private DataColumn dcRisSinistriAltro;
            private DataColumn dcRisSinistriC3;
            private DataColumn dcRisSinistriPerPrec;
            private DataColumn dcRisTecniche_c3;
            private DataColumn dcRitAttC1;
            private DataColumn dcRitBonifici;
            private DataColumn dcRitPrecC1;
            private DataColumn dcRitProvC1;
            private DataColumn dcSinistriAltro;
            private DataColumn dcSinistriC3;
            private DataColumn dcSinistri_c2;
            private DataColumn dcSpEccQuoDed_Flag;
            private DataColumn dcSpEccQuotaDed;
            private DataColumn dcSpNewCostEsCorr;
            private DataColumn dcSpNewCostEsPrec;
            private DataColumn dcSpeAlb;
            private DataColumn dcSpeDedParziale;
            private DataColumn dcSpeImmobili;
            private DataColumn dcSpeRappDed100;
            private DataColumn dcSpeRappInded;
            private DataColumn dcSpeTrasfContab;
            private DataColumn dcSpeseArt164;
            private DataColumn dcSpeseCompNeg_S26;
            private DataColumn dcSys_NumArc;
            private DataColumn dcSys_NumDic;
            private DataColumn dcTitIscrAttCirc;
            private DataColumn dcTitIscrImp;
            private DataColumn dcTotOnPas;
            private DataColumn dcTotRicComp;
            private DataColumn dcTotRicNoTas;
            private DataColumn dcTrasfAz;
            private DataColumn dcUtiPar;
            private DataColumn dcUtiTraspUnico;
            private DataColumn dcUtil95c6;
            private DataColumn dcUtilFondo_Bil;
            private DataColumn dcUtileEserc;
            private DataColumn dcUtileLordo;
            private DataColumn dcVarAumVal01;
            private DataColumn dcVarAumVal03;
            private DataColumn dcVarAumVal04;
            private DataColumn dcVarAumVal05;
            private DataColumn dcVarAumVal06;
            private DataColumn dcVarAumVal07;
            private DataColumn dcVarAumVal08;
            private DataColumn dcVarAumVal10;
            private DataColumn dcVarAumVal11;
            private DataColumn dcVarAumVal13;
            private DataColumn dcVarAumVal14;
            private DataColumn dcVarAumVal15;
            private DataColumn dcVarAumVal16;
            private DataColumn dcVarAumVal17;
            private DataColumn dcVarAumVal18;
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
            private DataColumn dcVarAumVal40;
            private DataColumn dcVarAumVal42;
            private DataColumn dcVarAumVal43;
            private DataColumn dcVarAumVal44;
            private DataColumn dcVarAumVal47;
            private DataColumn dcVarAumVal48;
            private DataColumn dcVarAumVal49;
            private DataColumn dcVarAumVal50;
            private DataColumn dcVarAumVal56;
            private DataColumn dcVarAumVal57;
            private DataColumn dcVarAumVal58;
            private DataColumn dcVarAumVal59;
            private DataColumn dcVarAumVal60;
            private DataColumn dcVarAumVal67;
            private DataColumn dcVarAumVal69;
            private DataColumn dcVarAumVal70;
            private DataColumn dcVarAumVal71;
            private DataColumn dcVarDimVal01;
            private DataColumn dcVarDimVal02;
            private DataColumn dcVarDimVal04;
            private DataColumn dcVarDimVal05;
            private DataColumn dcVarDimVal11;
            private DataColumn dcVarDimVal14;
            private DataColumn dcVarDimVal15;
            private DataColumn dcVarDimVal16;
            private DataColumn dcVarDimVal17;
            private DataColumn dcVarDimVal18;
            private DataColumn dcVarDimVal19;
            private DataColumn dcVarDimVal20;
            private DataColumn dcVarDimVal21;
            private DataColumn dcVarDimVal22;
            private DataColumn dcVarDimVal24;
            private DataColumn dcVarDimVal25;
            private DataColumn dcVarDimVal26;
            private DataColumn dcVarDimVal30;
            private DataColumn dcVarDimVal31;
            private DataColumn dcVarDimVal32;
            private DataColumn dcVarDimVal34;
            private DataColumn dcVarDimVal37;
            private DataColumn dcVarDimVal40;
            private DataColumn dcVarDimVal42;
            private DataColumn dcVarDimVal46;
            private DataColumn dcVarDimVal47;
            private DataColumn dcVarDimVal48;
            private DataColumn dcVarDimVal49;
            private DataColumn dcVarDimVal50;
            private DataColumn dcVarDimVal51;
            private DataColumn dcVarDimVal52;
            private DataColumn dcVarDimVal53;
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
            private DataColumn dcVarDimVal65;
            private DataColumn dcVarDimVal67;
            private DataColumn dcVarDimVal70;
            private DataColumn dcVarDimVal75;
            private DataColumn dcVarDimVal76;
            private DataColumn dcVarDimVal79;
            private DataColumn dcVarDimVal80;
            private DataColumn dcVarDimVal81;
            private DataColumn dcVarDimVal86;
            private DataColumn dcVarDimVal87;
            private DataColumn dcVarDimVal88;
            private DataColumn dcVarDimVal89;
            private DataColumn dcVarDimVal91;
            private DataColumn dcVarDimVal92;
            private DataColumn dcVarDimVal93;
            private DataColumn dcVarDimVal94;
            private DataColumn dcVarDivAum;
            private DataColumn dcVarDivSucc99;
            private DataColumn dcVariazExArt_c1;
            private DataColumn dcVariazExArt_c2;
            private DataColumn dcVariazExArt_c3;

            internal _760_072DataTable() : base("760_072")
            {
                this.InitClass();
                this.NomeDatabase = "BNSTUDIO-2024";
                this.OrdineAggiornamento = 0;
            }

            private void InitClass()
            {
                this.dcChiaveCustom = new DataColumn("ChiaveCustom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiaveCustom);
                this.dcChiavePadre = new DataColumn("ChiavePadre", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcChiavePadre);
                this.dcAV_AccTrasC1 = new DataColumn("AV_AccTrasC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAV_AccTrasC1);
                this.dcAV_CreAltriC1 = new DataColumn("AV_CreAltriC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAV_CreAltriC1);
                this.dcAV_CreEsteroC1 = new DataColumn("AV_CreEsteroC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAV_CreEsteroC1);
                this.dcAV_CreFondC1 = new DataColumn("AV_CreFondC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAV_CreFondC1);
                this.dcAV_EccTrasC1 = new DataColumn("AV_EccTrasC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAV_EccTrasC1);
                this.dcAV_ImpEstereC1 = new DataColumn("AV_ImpEstereC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAV_ImpEstereC1);
                this.dcAV_ImpSostC1 = new DataColumn("AV_ImpSostC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAV_ImpSostC1);
                this.dcAV_RitC1 = new DataColumn("AV_RitC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAV_RitC1);
                this.dcAltreImpInd = new DataColumn("AltreImpInd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreImpInd);
                this.dcAltreMinusv = new DataColumn("AltreMinusv", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreMinusv);
                this.dcAltreSpSost = new DataColumn("AltreSpSost", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpSost);
                this.dcAltreSpese = new DataColumn("AltreSpese", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpese);
                this.dcAltreSpeseDim = new DataColumn("AltreSpeseDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltreSpeseDim);
                this.dcAltriAccSval = new DataColumn("AltriAccSval", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriAccSval);
                this.dcAltriAmmoInded = new DataColumn("AltriAmmoInded", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriAmmoInded);
                this.dcAltriEsPrec = new DataColumn("AltriEsPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriEsPrec);
                this.dcAltriInt = new DataColumn("AltriInt", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriInt);
                this.dcAltriIntPassivi = new DataColumn("AltriIntPassivi", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAltriIntPassivi);
                this.dcAltriProvFin = new DataColumn("AltriProvFin", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAltriProvFin);
                this.dcAltriRicProv = new DataColumn("AltriRicProv", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAltriRicProv);
                this.dcAmmImmobImm = new DataColumn("AmmImmobImm", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAmmImmobImm);
                this.dcAmmImmobMat = new DataColumn("AmmImmobMat", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcAmmImmobMat);
                this.dcAmmNoDed102bis = new DataColumn("AmmNoDed102bis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmNoDed102bis);
                this.dcAmmNoDed104 = new DataColumn("AmmNoDed104", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmNoDed104);
                this.dcAmmNoDedBeniMat = new DataColumn("AmmNoDedBeniMat", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmNoDedBeniMat);
                this.dcAmmNoDedBeniNoMat = new DataColumn("AmmNoDedBeniNoMat", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcAmmNoDedBeniNoMat);
                this.dcArt105_c1 = new DataColumn("Art105_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcArt105_c1);
                this.dcBILANCI_Ric85 = new DataColumn("BILANCI_Ric85", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcBILANCI_Ric85);
                this.dcBonusCapEsente = new DataColumn("BonusCapEsente", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcBonusCapEsente);
                this.dcC08C1093 = new DataColumn("C08C1093", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcC08C1093);
                this.dcC08C1094 = new DataColumn("C08C1094", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcC08C1094);
                this.dcC9AttAgri_ENC = new DataColumn("C9AttAgri_ENC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcC9AttAgri_ENC);
                this.dcCR_AmmCompC1 = new DataColumn("CR_AmmCompC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCR_AmmCompC1);
                this.dcCR_AmmCompC2 = new DataColumn("CR_AmmCompC2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCR_AmmCompC2);
                this.dcCR_RisFinC1 = new DataColumn("CR_RisFinC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCR_RisFinC1);
                this.dcCR_RivCreC1 = new DataColumn("CR_RivCreC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCR_RivCreC1);
                this.dcCR_SvalC1 = new DataColumn("CR_SvalC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCR_SvalC1);
                this.dcCR_ValoreC1 = new DataColumn("CR_ValoreC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCR_ValoreC1);
                this.dcCR_ValoreC2 = new DataColumn("CR_ValoreC2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCR_ValoreC2);
                this.dcCR_ValoreC2_Flag = new DataColumn("CR_ValoreC2_Flag", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCR_ValoreC2_Flag);
                this.dcCanoniLeasing = new DataColumn("CanoniLeasing", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcCanoniLeasing);
                this.dcCapAt = new DataColumn("CapAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCapAt);
                this.dcCausaEsclStudi = new DataColumn("CausaEsclStudi", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcCausaEsclStudi);
                this.dcCodCom = new DataColumn("CodCom", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcCodCom);
                this.dcComAt = new DataColumn("ComAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcComAt);
                this.dcCompNegSC_SP = new DataColumn("CompNegSC_SP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCompNegSC_SP);
                this.dcCorrIVA = new DataColumn("CorrIVA", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCorrIVA);
                this.dcCostiEsPrec = new DataColumn("CostiEsPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiEsPrec);
                this.dcCostiInd = new DataColumn("CostiInd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcCostiInd);
                this.dcCreIscrAltri = new DataColumn("CreIscrAltri", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcCreIscrAltri);
                this.dcCreIscrImpColl = new DataColumn("CreIscrImpColl", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcCreIscrImpColl);
                this.dcCreIscrImpCont = new DataColumn("CreIscrImpCont", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcCreIscrImpCont);
                this.dcCreIscrImpControl = new DataColumn("CreIscrImpControl", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcCreIscrImpControl);
                this.dcCreIscrImpSott = new DataColumn("CreIscrImpSott", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcCreIscrImpSott);
                this.dcDedAutoRegione = new DataColumn("DedAutoRegione", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedAutoRegione);
                this.dcDedForfAut = new DataColumn("DedForfAut", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDedForfAut);
                this.dcDiCuiAreaFinanz = new DataColumn("DiCuiAreaFinanz", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDiCuiAreaFinanz);
                this.dcDiCuiLeasing = new DataColumn("DiCuiLeasing", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDiCuiLeasing);
                this.dcDiffCambiAum = new DataColumn("DiffCambiAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDiffCambiAum);
                this.dcDiffCambiDim = new DataColumn("DiffCambiDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDiffCambiDim);
                this.dcDiffValCostProd = new DataColumn("DiffValCostProd", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcDiffValCostProd);
                this.dcDivEscl_BlackList = new DataColumn("DivEscl_BlackList", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDivEscl_BlackList);
                this.dcDivEsclusi_DivSucc = new DataColumn("DivEsclusi_DivSucc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDivEsclusi_DivSucc);
                this.dcDivInc_BlackList = new DataColumn("DivInc_BlackList", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDivInc_BlackList);
                this.dcDivIncassati = new DataColumn("DivIncassati", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcDivIncassati);
                this.dcDivSocEstCont = new DataColumn("DivSocEstCont", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcDivSocEstCont);
                this.dcEccRivDiffAnt = new DataColumn("EccRivDiffAnt", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEccRivDiffAnt);
                this.dcEsNaviPescaC5 = new DataColumn("EsNaviPescaC5", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsNaviPescaC5);
                this.dcEsenteImpSocC3 = new DataColumn("EsenteImpSocC3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsenteImpSocC3);
                this.dcEsenteImpSocC4 = new DataColumn("EsenteImpSocC4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcEsenteImpSocC4);
                this.dcF100CodA = new DataColumn("F100CodA", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF100CodA);
                this.dcF100CodB = new DataColumn("F100CodB", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF100CodB);
                this.dcF100CodC = new DataColumn("F100CodC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF100CodC);
                this.dcF100CodD = new DataColumn("F100CodD", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF100CodD);
                this.dcF100ImpA = new DataColumn("F100ImpA", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF100ImpA);
                this.dcF100ImpB = new DataColumn("F100ImpB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF100ImpB);
                this.dcF100ImpC = new DataColumn("F100ImpC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF100ImpC);
                this.dcF100ImpD = new DataColumn("F100ImpD", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF100ImpD);
                this.dcF102CodA = new DataColumn("F102CodA", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF102CodA);
                this.dcF102CodB = new DataColumn("F102CodB", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF102CodB);
                this.dcF102CodC = new DataColumn("F102CodC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF102CodC);
                this.dcF102CodD = new DataColumn("F102CodD", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF102CodD);
                this.dcF102ImpA = new DataColumn("F102ImpA", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF102ImpA);
                this.dcF102ImpB = new DataColumn("F102ImpB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF102ImpB);
                this.dcF102ImpC = new DataColumn("F102ImpC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF102ImpC);
                this.dcF102ImpD = new DataColumn("F102ImpD", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF102ImpD);
                this.dcF103CodA = new DataColumn("F103CodA", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF103CodA);
                this.dcF103CodB = new DataColumn("F103CodB", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF103CodB);
                this.dcF103CodC = new DataColumn("F103CodC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF103CodC);
                this.dcF103CodD = new DataColumn("F103CodD", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF103CodD);
                this.dcF103ImpA = new DataColumn("F103ImpA", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF103ImpA);
                this.dcF103ImpB = new DataColumn("F103ImpB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF103ImpB);
                this.dcF103ImpC = new DataColumn("F103ImpC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF103ImpC);
                this.dcF103ImpD = new DataColumn("F103ImpD", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF103ImpD);
                this.dcF118_c4 = new DataColumn("F118_c4", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF118_c4);
                this.dcF119_c5 = new DataColumn("F119_c5", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF119_c5);
                this.dcF121_NoTras = new DataColumn("F121_NoTras", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF121_NoTras);
                this.dcF121_NoTrasAtt = new DataColumn("F121_NoTrasAtt", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF121_NoTrasAtt);
                this.dcF121_Tras = new DataColumn("F121_Tras", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF121_Tras);
                this.dcF121_TrasAtt = new DataColumn("F121_TrasAtt", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF121_TrasAtt);
                this.dcF1Codif = new DataColumn("F1Codif", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF1Codif);
                this.dcF1DesAt = new DataColumn("F1DesAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF1DesAt);
                this.dcF96 = new DataColumn("F96", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF96);
                this.dcF97 = new DataColumn("F97", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF97);
                this.dcF98_c1 = new DataColumn("F98_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF98_c1);
                this.dcF98_c2 = new DataColumn("F98_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF98_c2);
                this.dcF98_c3 = new DataColumn("F98_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF98_c3);
                this.dcF99CodA = new DataColumn("F99CodA", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF99CodA);
                this.dcF99CodB = new DataColumn("F99CodB", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF99CodB);
                this.dcF99CodC = new DataColumn("F99CodC", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF99CodC);
                this.dcF99CodD = new DataColumn("F99CodD", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcF99CodD);
                this.dcF99ImpA = new DataColumn("F99ImpA", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF99ImpA);
                this.dcF99ImpB = new DataColumn("F99ImpB", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF99ImpB);
                this.dcF99ImpC = new DataColumn("F99ImpC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF99ImpC);
                this.dcF99ImpD = new DataColumn("F99ImpD", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcF99ImpD);
                this.dcFlagDedArt66c5 = new DataColumn("FlagDedArt66c5", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcFlagDedArt66c5);
                this.dcFlagDedRegione = new DataColumn("FlagDedRegione", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcFlagDedRegione);
                this.dcForzaQuadro = new DataColumn("ForzaQuadro", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcForzaQuadro);
                this.dcImpCorrDiffAntInd = new DataColumn("ImpCorrDiffAntInd", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImpCorrDiffAntInd);
                this.dcImpDiffEsPrec = new DataColumn("ImpDiffEsPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImpDiffEsPrec);
                this.dcImpIndirEsPrec = new DataColumn("ImpIndirEsPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImpIndirEsPrec);
                this.dcImuVersata = new DataColumn("ImuVersata", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcImuVersata);
                this.dcIndAt = new DataColumn("IndAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcIndAt);
                this.dcIntPassCanLeasing = new DataColumn("IntPassCanLeasing", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIntPassCanLeasing);
                this.dcIntPassFinAltri = new DataColumn("IntPassFinAltri", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIntPassFinAltri);
                this.dcIntPassFinColl = new DataColumn("IntPassFinColl", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIntPassFinColl);
                this.dcIntPassFinCont = new DataColumn("IntPassFinCont", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIntPassFinCont);
                this.dcIntPassFinControl = new DataColumn("IntPassFinControl", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIntPassFinControl);
                this.dcIntPassFinSott = new DataColumn("IntPassFinSott", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIntPassFinSott);
                this.dcIntPassImm = new DataColumn("IntPassImm", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcIntPassImm);
                this.dcMinusvEsenti = new DataColumn("MinusvEsenti", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcMinusvEsenti);
                this.dcMinusvNeg = new DataColumn("MinusvNeg", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcMinusvNeg);
                this.dcNoROLFiscAum = new DataColumn("NoROLFiscAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcNoROLFiscAum);
                this.dcNoROLFiscDim = new DataColumn("NoROLFiscDim", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcNoROLFiscDim);
                this.dcOneriAltro = new DataColumn("OneriAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcOneriAltro);
                this.dcOneriInded = new DataColumn("OneriInded", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcOneriInded);
                this.dcP_Opere = new DataColumn("P_Opere", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcP_Opere);
                this.dcP_Rimanenza = new DataColumn("P_Rimanenza", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcP_Rimanenza);
                this.dcP_SedeMan = new DataColumn("P_SedeMan", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcP_SedeMan);
                this.dcPatentBox_c2 = new DataColumn("PatentBox_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPatentBox_c2);
                this.dcPatrimonioNetto = new DataColumn("PatrimonioNetto", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPatrimonioNetto);
                this.dcPerdNoRil_Bil = new DataColumn("PerdNoRil_Bil", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerdNoRil_Bil);
                this.dcPerdNoRil_Fis = new DataColumn("PerdNoRil_Fis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerdNoRil_Fis);
                this.dcPerdPart_TOT = new DataColumn("PerdPart_TOT", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerdPart_TOT);
                this.dcPerdPart_c1 = new DataColumn("PerdPart_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerdPart_c1);
                this.dcPerd_PNIres = new DataColumn("Perd_PNIres", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerd_PNIres);
                this.dcPerditaCrediti_Bil = new DataColumn("PerditaCrediti_Bil", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerditaCrediti_Bil);
                this.dcPerditaCrediti_Fis = new DataColumn("PerditaCrediti_Fis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerditaCrediti_Fis);
                this.dcPerditaEserc = new DataColumn("PerditaEserc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPerditaEserc);
                this.dcPerditaLordo = new DataColumn("PerditaLordo", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcPerditaLordo);
                this.dcPlusvNoIrap = new DataColumn("PlusvNoIrap", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvNoIrap);
                this.dcPlusvPartEs_BlackLis = new DataColumn("PlusvPartEs_BlackLis", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvPartEs_BlackLis);
                this.dcPlusvPartEs_DivSucc = new DataColumn("PlusvPartEs_DivSucc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvPartEs_DivSucc);
                this.dcPlusvPatr = new DataColumn("PlusvPatr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcPlusvPatr);
                this.dcProAt = new DataColumn("ProAt", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcProAt);
                this.dcProvDivImpAltri = new DataColumn("ProvDivImpAltri", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProvDivImpAltri);
                this.dcProvDivImpColl = new DataColumn("ProvDivImpColl", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProvDivImpColl);
                this.dcProvDivImpCont = new DataColumn("ProvDivImpCont", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProvDivImpCont);
                this.dcProvDivImpControl = new DataColumn("ProvDivImpControl", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProvDivImpControl);
                this.dcProvDivImpSott = new DataColumn("ProvDivImpSott", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProvDivImpSott);
                this.dcProvImmNoStrum = new DataColumn("ProvImmNoStrum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcProvImmNoStrum);
                this.dcProvNoCompAltro = new DataColumn("ProvNoCompAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcProvNoCompAltro);
                this.dcProvPart = new DataColumn("ProvPart", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcProvPart);
                this.dcProvenienza = new DataColumn("Provenienza", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcProvenienza);
                this.dcProventiC1 = new DataColumn("ProventiC1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcProventiC1);
                this.dcQuadroChiuso = new DataColumn("QuadroChiuso", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcQuadroChiuso);
                this.dcQuoLeaseBk_03 = new DataColumn("QuoLeaseBk_03", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcQuoLeaseBk_03);
                this.dcQuoLeaseBk_04 = new DataColumn("QuoLeaseBk_04", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcQuoLeaseBk_04);
                this.dcQuoPlusvCess = new DataColumn("QuoPlusvCess", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcQuoPlusvCess);
                this.dcRedPartAltroMin = new DataColumn("RedPartAltroMin", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRedPartAltroMin);
                this.dcReddEsenteAltro = new DataColumn("ReddEsenteAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcReddEsenteAltro);
                this.dcReddPartAltro = new DataColumn("ReddPartAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcReddPartAltro);
                this.dcReddTrust_c1 = new DataColumn("ReddTrust_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcReddTrust_c1);
                this.dcRicAltro = new DataColumn("RicAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicAltro);
                this.dcRicProvAttIst_S25 = new DataColumn("RicProvAttIst_S25", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicProvAttIst_S25);
                this.dcRicProv_S24 = new DataColumn("RicProv_S24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRicProv_S24);
                this.dcRicVendPrest = new DataColumn("RicVendPrest", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRicVendPrest);
                this.dcRim92_92b_93_94 = new DataColumn("Rim92_92b_93_94", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRim92_92b_93_94);
                this.dcRimanOp_SP_ENC = new DataColumn("RimanOp_SP_ENC", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimanOp_SP_ENC);
                this.dcRimanenzaSC_SP = new DataColumn("RimanenzaSC_SP", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRimanenzaSC_SP);
                this.dcRisSinistriAltro = new DataColumn("RisSinistriAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisSinistriAltro);
                this.dcRisSinistriC3 = new DataColumn("RisSinistriC3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisSinistriC3);
                this.dcRisSinistriPerPrec = new DataColumn("RisSinistriPerPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisSinistriPerPrec);
                this.dcRisTecniche_c3 = new DataColumn("RisTecniche_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcRisTecniche_c3);
                this.dcRitAttC1 = new DataColumn("RitAttC1", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRitAttC1);
                this.dcRitBonifici = new DataColumn("RitBonifici", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRitBonifici);
                this.dcRitPrecC1 = new DataColumn("RitPrecC1", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRitPrecC1);
                this.dcRitProvC1 = new DataColumn("RitProvC1", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcRitProvC1);
                this.dcSinistriAltro = new DataColumn("SinistriAltro", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSinistriAltro);
                this.dcSinistriC3 = new DataColumn("SinistriC3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSinistriC3);
                this.dcSinistri_c2 = new DataColumn("Sinistri_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSinistri_c2);
                this.dcSpEccQuoDed_Flag = new DataColumn("SpEccQuoDed_Flag", typeof(Int16), null, MappingType.Element);
                base.Columns.Add(this.dcSpEccQuoDed_Flag);
                this.dcSpEccQuotaDed = new DataColumn("SpEccQuotaDed", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpEccQuotaDed);
                this.dcSpNewCostEsCorr = new DataColumn("SpNewCostEsCorr", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpNewCostEsCorr);
                this.dcSpNewCostEsPrec = new DataColumn("SpNewCostEsPrec", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpNewCostEsPrec);
                this.dcSpeAlb = new DataColumn("SpeAlb", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeAlb);
                this.dcSpeDedParziale = new DataColumn("SpeDedParziale", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeDedParziale);
                this.dcSpeImmobili = new DataColumn("SpeImmobili", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeImmobili);
                this.dcSpeRappDed100 = new DataColumn("SpeRappDed100", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeRappDed100);
                this.dcSpeRappInded = new DataColumn("SpeRappInded", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeRappInded);
                this.dcSpeTrasfContab = new DataColumn("SpeTrasfContab", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeTrasfContab);
                this.dcSpeseArt164 = new DataColumn("SpeseArt164", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeseArt164);
                this.dcSpeseCompNeg_S26 = new DataColumn("SpeseCompNeg_S26", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcSpeseCompNeg_S26);
                this.dcSys_NumArc = new DataColumn("Sys_NumArc", typeof(String), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumArc);
                this.dcSys_NumDic = new DataColumn("Sys_NumDic", typeof(Int32), null, MappingType.Element);
                base.Columns.Add(this.dcSys_NumDic);
                this.dcTitIscrAttCirc = new DataColumn("TitIscrAttCirc", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcTitIscrAttCirc);
                this.dcTitIscrImp = new DataColumn("TitIscrImp", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcTitIscrImp);
                this.dcTotOnPas = new DataColumn("TotOnPas", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotOnPas);
                this.dcTotRicComp = new DataColumn("TotRicComp", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotRicComp);
                this.dcTotRicNoTas = new DataColumn("TotRicNoTas", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcTotRicNoTas);
                this.dcTrasfAz = new DataColumn("TrasfAz", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcTrasfAz);
                this.dcUtiPar = new DataColumn("UtiPar", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiPar);
                this.dcUtiTraspUnico = new DataColumn("UtiTraspUnico", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtiTraspUnico);
                this.dcUtil95c6 = new DataColumn("Util95c6", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtil95c6);
                this.dcUtilFondo_Bil = new DataColumn("UtilFondo_Bil", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtilFondo_Bil);
                this.dcUtileEserc = new DataColumn("UtileEserc", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcUtileEserc);
                this.dcUtileLordo = new DataColumn("UtileLordo", typeof(Decimal), null, MappingType.Element);
                base.Columns.Add(this.dcUtileLordo);
                this.dcVarAumVal01 = new DataColumn("VarAumVal01", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal01);
                this.dcVarAumVal03 = new DataColumn("VarAumVal03", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal03);
                this.dcVarAumVal04 = new DataColumn("VarAumVal04", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal04);
                this.dcVarAumVal05 = new DataColumn("VarAumVal05", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal05);
                this.dcVarAumVal06 = new DataColumn("VarAumVal06", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal06);
                this.dcVarAumVal07 = new DataColumn("VarAumVal07", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal07);
                this.dcVarAumVal08 = new DataColumn("VarAumVal08", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal08);
                this.dcVarAumVal10 = new DataColumn("VarAumVal10", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal10);
                this.dcVarAumVal11 = new DataColumn("VarAumVal11", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal11);
                this.dcVarAumVal13 = new DataColumn("VarAumVal13", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal13);
                this.dcVarAumVal14 = new DataColumn("VarAumVal14", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal14);
                this.dcVarAumVal15 = new DataColumn("VarAumVal15", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal15);
                this.dcVarAumVal16 = new DataColumn("VarAumVal16", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal16);
                this.dcVarAumVal17 = new DataColumn("VarAumVal17", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal17);
                this.dcVarAumVal18 = new DataColumn("VarAumVal18", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal18);
                this.dcVarAumVal24 = new DataColumn("VarAumVal24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal24);
                this.dcVarAumVal25 = new DataColumn("VarAumVal25", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal25);
                this.dcVarAumVal29 = new DataColumn("VarAumVal29", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal29);
                this.dcVarAumVal30 = new DataColumn("VarAumVal30", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal30);
                this.dcVarAumVal31 = new DataColumn("VarAumVal31", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal31);
                this.dcVarAumVal32 = new DataColumn("VarAumVal32", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal32);
                this.dcVarAumVal33 = new DataColumn("VarAumVal33", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal33);
                this.dcVarAumVal34 = new DataColumn("VarAumVal34", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal34);
                this.dcVarAumVal35 = new DataColumn("VarAumVal35", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal35);
                this.dcVarAumVal39 = new DataColumn("VarAumVal39", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal39);
                this.dcVarAumVal40 = new DataColumn("VarAumVal40", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal40);
                this.dcVarAumVal42 = new DataColumn("VarAumVal42", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal42);
                this.dcVarAumVal43 = new DataColumn("VarAumVal43", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal43);
                this.dcVarAumVal44 = new DataColumn("VarAumVal44", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal44);
                this.dcVarAumVal47 = new DataColumn("VarAumVal47", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal47);
                this.dcVarAumVal48 = new DataColumn("VarAumVal48", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal48);
                this.dcVarAumVal49 = new DataColumn("VarAumVal49", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal49);
                this.dcVarAumVal50 = new DataColumn("VarAumVal50", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal50);
                this.dcVarAumVal56 = new DataColumn("VarAumVal56", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal56);
                this.dcVarAumVal57 = new DataColumn("VarAumVal57", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal57);
                this.dcVarAumVal58 = new DataColumn("VarAumVal58", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal58);
                this.dcVarAumVal59 = new DataColumn("VarAumVal59", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal59);
                this.dcVarAumVal60 = new DataColumn("VarAumVal60", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal60);
                this.dcVarAumVal67 = new DataColumn("VarAumVal67", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal67);
                this.dcVarAumVal69 = new DataColumn("VarAumVal69", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal69);
                this.dcVarAumVal70 = new DataColumn("VarAumVal70", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal70);
                this.dcVarAumVal71 = new DataColumn("VarAumVal71", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarAumVal71);
                this.dcVarDimVal01 = new DataColumn("VarDimVal01", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal01);
                this.dcVarDimVal02 = new DataColumn("VarDimVal02", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal02);
                this.dcVarDimVal04 = new DataColumn("VarDimVal04", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal04);
                this.dcVarDimVal05 = new DataColumn("VarDimVal05", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal05);
                this.dcVarDimVal11 = new DataColumn("VarDimVal11", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal11);
                this.dcVarDimVal14 = new DataColumn("VarDimVal14", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal14);
                this.dcVarDimVal15 = new DataColumn("VarDimVal15", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal15);
                this.dcVarDimVal16 = new DataColumn("VarDimVal16", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal16);
                this.dcVarDimVal17 = new DataColumn("VarDimVal17", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal17);
                this.dcVarDimVal18 = new DataColumn("VarDimVal18", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal18);
                this.dcVarDimVal19 = new DataColumn("VarDimVal19", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal19);
                this.dcVarDimVal20 = new DataColumn("VarDimVal20", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal20);
                this.dcVarDimVal21 = new DataColumn("VarDimVal21", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal21);
                this.dcVarDimVal22 = new DataColumn("VarDimVal22", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal22);
                this.dcVarDimVal24 = new DataColumn("VarDimVal24", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal24);
                this.dcVarDimVal25 = new DataColumn("VarDimVal25", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal25);
                this.dcVarDimVal26 = new DataColumn("VarDimVal26", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal26);
                this.dcVarDimVal30 = new DataColumn("VarDimVal30", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal30);
                this.dcVarDimVal31 = new DataColumn("VarDimVal31", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal31);
                this.dcVarDimVal32 = new DataColumn("VarDimVal32", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal32);
                this.dcVarDimVal34 = new DataColumn("VarDimVal34", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal34);
                this.dcVarDimVal37 = new DataColumn("VarDimVal37", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal37);
                this.dcVarDimVal40 = new DataColumn("VarDimVal40", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal40);
                this.dcVarDimVal42 = new DataColumn("VarDimVal42", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal42);
                this.dcVarDimVal46 = new DataColumn("VarDimVal46", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal46);
                this.dcVarDimVal47 = new DataColumn("VarDimVal47", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal47);
                this.dcVarDimVal48 = new DataColumn("VarDimVal48", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal48);
                this.dcVarDimVal49 = new DataColumn("VarDimVal49", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal49);
                this.dcVarDimVal50 = new DataColumn("VarDimVal50", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal50);
                this.dcVarDimVal51 = new DataColumn("VarDimVal51", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal51);
                this.dcVarDimVal52 = new DataColumn("VarDimVal52", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal52);
                this.dcVarDimVal53 = new DataColumn("VarDimVal53", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal53);
                this.dcVarDimVal55 = new DataColumn("VarDimVal55", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal55);
                this.dcVarDimVal56 = new DataColumn("VarDimVal56", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal56);
                this.dcVarDimVal57 = new DataColumn("VarDimVal57", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal57);
                this.dcVarDimVal58 = new DataColumn("VarDimVal58", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal58);
                this.dcVarDimVal59 = new DataColumn("VarDimVal59", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal59);
                this.dcVarDimVal60 = new DataColumn("VarDimVal60", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal60);
                this.dcVarDimVal61 = new DataColumn("VarDimVal61", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal61);
                this.dcVarDimVal62 = new DataColumn("VarDimVal62", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal62);
                this.dcVarDimVal63 = new DataColumn("VarDimVal63", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal63);
                this.dcVarDimVal64 = new DataColumn("VarDimVal64", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal64);
                this.dcVarDimVal65 = new DataColumn("VarDimVal65", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal65);
                this.dcVarDimVal67 = new DataColumn("VarDimVal67", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal67);
                this.dcVarDimVal70 = new DataColumn("VarDimVal70", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal70);
                this.dcVarDimVal75 = new DataColumn("VarDimVal75", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal75);
                this.dcVarDimVal76 = new DataColumn("VarDimVal76", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal76);
                this.dcVarDimVal79 = new DataColumn("VarDimVal79", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal79);
                this.dcVarDimVal80 = new DataColumn("VarDimVal80", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal80);
                this.dcVarDimVal81 = new DataColumn("VarDimVal81", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal81);
                this.dcVarDimVal86 = new DataColumn("VarDimVal86", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal86);
                this.dcVarDimVal87 = new DataColumn("VarDimVal87", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal87);
                this.dcVarDimVal88 = new DataColumn("VarDimVal88", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal88);
                this.dcVarDimVal89 = new DataColumn("VarDimVal89", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal89);
                this.dcVarDimVal91 = new DataColumn("VarDimVal91", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal91);
                this.dcVarDimVal92 = new DataColumn("VarDimVal92", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal92);
                this.dcVarDimVal93 = new DataColumn("VarDimVal93", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal93);
                this.dcVarDimVal94 = new DataColumn("VarDimVal94", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDimVal94);
                this.dcVarDivAum = new DataColumn("VarDivAum", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDivAum);
                this.dcVarDivSucc99 = new DataColumn("VarDivSucc99", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVarDivSucc99);
                this.dcVariazExArt_c1 = new DataColumn("VariazExArt_c1", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVariazExArt_c1);
                this.dcVariazExArt_c2 = new DataColumn("VariazExArt_c2", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVariazExArt_c2);
                this.dcVariazExArt_c3 = new DataColumn("VariazExArt_c3", typeof(Int64), null, MappingType.Element);
                base.Columns.Add(this.dcVariazExArt_c3);
            }

            internal void InitVars()
            {
                this.dcChiaveCustom = base.Columns["ChiaveCustom"];
                this.dcChiavePadre = base.Columns["ChiavePadre"];
                this.dcAV_AccTrasC1 = base.Columns["AV_AccTrasC1"];
                this.dcAV_CreAltriC1 = base.Columns["AV_CreAltriC1"];
                this.dcAV_CreEsteroC1 = base.Columns["AV_CreEsteroC1"];
                this.dcAV_CreFondC1 = base.Columns["AV_CreFondC1"];
                this.dcAV_EccTrasC1 = base.Columns["AV_EccTrasC1"];
                this.dcAV_ImpEstereC1 = base.Columns["AV_ImpEstereC1"];
                this.dcAV_ImpSostC1 = base.Columns["AV_ImpSostC1"];
                this.dcAV_RitC1 = base.Columns["AV_RitC1"];
                this.dcAltreImpInd = base.Columns["AltreImpInd"];
                this.dcAltreMinusv = base.Columns["AltreMinusv"];
                this.dcAltreSpSost = base.Columns["AltreSpSost"];
                this.dcAltreSpese = base.Columns["AltreSpese"];
                this.dcAltreSpeseDim = base.Columns["AltreSpeseDim"];
                this.dcAltriAccSval = base.Columns["AltriAccSval"];
                this.dcAltriAmmoInded = base.Columns["AltriAmmoInded"];
                this.dcAltriEsPrec = base.Columns["AltriEsPrec"];
                this.dcAltriInt = base.Columns["AltriInt"];
                this.dcAltriIntPassivi = base.Columns["AltriIntPassivi"];
                this.dcAltriProvFin = base.Columns["AltriProvFin"];
                this.dcAltriRicProv = base.Columns["AltriRicProv"];
                this.dcAmmImmobImm = base.Columns["AmmImmobImm"];
                this.dcAmmImmobMat = base.Columns["AmmImmobMat"];
                this.dcAmmNoDed102bis = base.Columns["AmmNoDed102bis"];
                this.dcAmmNoDed104 = base.Columns["AmmNoDed104"];
                this.dcAmmNoDedBeniMat = base.Columns["AmmNoDedBeniMat"];
                this.dcAmmNoDedBeniNoMat = base.Columns["AmmNoDedBeniNoMat"];
                this.dcArt105_c1 = base.Columns["Art105_c1"];
                this.dcBILANCI_Ric85 = base.Columns["BILANCI_Ric85"];
                this.dcBonusCapEsente = base.Columns["BonusCapEsente"];
                this.dcC08C1093 = base.Columns["C08C1093"];
                this.dcC08C1094 = base.Columns["C08C1094"];
                this.dcC9AttAgri_ENC = base.Columns["C9AttAgri_ENC"];
                this.dcCR_AmmCompC1 = base.Columns["CR_AmmCompC1"];
                this.dcCR_AmmCompC2 = base.Columns["CR_AmmCompC2"];
                this.dcCR_RisFinC1 = base.Columns["CR_RisFinC1"];
                this.dcCR_RivCreC1 = base.Columns["CR_RivCreC1"];
                this.dcCR_SvalC1 = base.Columns["CR_SvalC1"];
                this.dcCR_ValoreC1 = base.Columns["CR_ValoreC1"];
                this.dcCR_ValoreC2 = base.Columns["CR_ValoreC2"];
                this.dcCR_ValoreC2_Flag = base.Columns["CR_ValoreC2_Flag"];
                this.dcCanoniLeasing = base.Columns["CanoniLeasing"];
                this.dcCapAt = base.Columns["CapAt"];
                this.dcCausaEsclStudi = base.Columns["CausaEsclStudi"];
                this.dcCodCom = base.Columns["CodCom"];
                this.dcComAt = base.Columns["ComAt"];
                this.dcCompNegSC_SP = base.Columns["CompNegSC_SP"];
                this.dcCorrIVA = base.Columns["CorrIVA"];
                this.dcCostiEsPrec = base.Columns["CostiEsPrec"];
                this.dcCostiInd = base.Columns["CostiInd"];
                this.dcCreIscrAltri = base.Columns["CreIscrAltri"];
                this.dcCreIscrImpColl = base.Columns["CreIscrImpColl"];
                this.dcCreIscrImpCont = base.Columns["CreIscrImpCont"];
                this.dcCreIscrImpControl = base.Columns["CreIscrImpControl"];
                this.dcCreIscrImpSott = base.Columns["CreIscrImpSott"];
                this.dcDedAutoRegione = base.Columns["DedAutoRegione"];
                this.dcDedForfAut = base.Columns["DedForfAut"];
                this.dcDiCuiAreaFinanz = base.Columns["DiCuiAreaFinanz"];
                this.dcDiCuiLeasing = base.Columns["DiCuiLeasing"];
                this.dcDiffCambiAum = base.Columns["DiffCambiAum"];
                this.dcDiffCambiDim = base.Columns["DiffCambiDim"];
                this.dcDiffValCostProd = base.Columns["DiffValCostProd"];
                this.dcDivEscl_BlackList = base.Columns["DivEscl_BlackList"];
                this.dcDivEsclusi_DivSucc = base.Columns["DivEsclusi_DivSucc"];
                this.dcDivInc_BlackList = base.Columns["DivInc_BlackList"];
                this.dcDivIncassati = base.Columns["DivIncassati"];
                this.dcDivSocEstCont = base.Columns["DivSocEstCont"];
                this.dcEccRivDiffAnt = base.Columns["EccRivDiffAnt"];
                this.dcEsNaviPescaC5 = base.Columns["EsNaviPescaC5"];
                this.dcEsenteImpSocC3 = base.Columns["EsenteImpSocC3"];
                this.dcEsenteImpSocC4 = base.Columns["EsenteImpSocC4"];
                this.dcF100CodA = base.Columns["F100CodA"];
                this.dcF100CodB = base.Columns["F100CodB"];
                this.dcF100CodC = base.Columns["F100CodC"];
                this.dcF100CodD = base.Columns["F100CodD"];
                this.dcF100ImpA = base.Columns["F100ImpA"];
                this.dcF100ImpB = base.Columns["F100ImpB"];
                this.dcF100ImpC = base.Columns["F100ImpC"];
                this.dcF100ImpD = base.Columns["F100ImpD"];
                this.dcF102CodA = base.Columns["F102CodA"];
                this.dcF102CodB = base.Columns["F102CodB"];
                this.dcF102CodC = base.Columns["F102CodC"];
                this.dcF102CodD = base.Columns["F102CodD"];
                this.dcF102ImpA = base.Columns["F102ImpA"];
                this.dcF102ImpB = base.Columns["F102ImpB"];
                this.dcF102ImpC = base.Columns["F102ImpC"];
                this.dcF102ImpD = base.Columns["F102ImpD"];
                this.dcF103CodA = base.Columns["F103CodA"];
                this.dcF103CodB = base.Columns["F103CodB"];
                this.dcF103CodC = base.Columns["F103CodC"];
                this.dcF103CodD = base.Columns["F103CodD"];
                this.dcF103ImpA = base.Columns["F103ImpA"];
                this.dcF103ImpB = base.Columns["F103ImpB"];
                this.dcF103ImpC = base.Columns["F103ImpC"];
                this.dcF103ImpD = base.Columns["F103ImpD"];
                this.dcF118_c4 = base.Columns["F118_c4"];
                this.dcF119_c5 = base.Columns["F119_c5"];
                this.dcF121_NoTras = base.Columns["F121_NoTras"];
                this.dcF121_NoTrasAtt = base.Columns["F121_NoTrasAtt"];
                this.dcF121_Tras = base.Columns["F121_Tras"];
                this.dcF121_TrasAtt = base.Columns["F121_TrasAtt"];
                this.dcF1Codif = base.Columns["F1Codif"];
                this.dcF1DesAt = base.Columns["F1DesAt"];
                this.dcF96 = base.Columns["F96"];
                this.dcF97 = base.Columns["F97"];
                this.dcF98_c1 = base.Columns["F98_c1"];
                this.dcF98_c2 = base.Columns["F98_c2"];
                this.dcF98_c3 = base.Columns["F98_c3"];
                this.dcF99CodA = base.Columns["F99CodA"];
                this.dcF99CodB = base.Columns["F99CodB"];
                this.dcF99CodC = base.Columns["F99CodC"];
                this.dcF99CodD = base.Columns["F99CodD"];
                this.dcF99ImpA = base.Columns["F99ImpA"];
                this.dcF99ImpB = base.Columns["F99ImpB"];
                this.dcF99ImpC = base.Columns["F99ImpC"];
                this.dcF99ImpD = base.Columns["F99ImpD"];
                this.dcFlagDedArt66c5 = base.Columns["FlagDedArt66c5"];
                this.dcFlagDedRegione = base.Columns["FlagDedRegione"];
                this.dcForzaQuadro = base.Columns["ForzaQuadro"];
                this.dcImpCorrDiffAntInd = base.Columns["ImpCorrDiffAntInd"];
                this.dcImpDiffEsPrec = base.Columns["ImpDiffEsPrec"];
                this.dcImpIndirEsPrec = base.Columns["ImpIndirEsPrec"];
                this.dcImuVersata = base.Columns["ImuVersata"];
                this.dcIndAt = base.Columns["IndAt"];
                this.dcIntPassCanLeasing = base.Columns["IntPassCanLeasing"];
                this.dcIntPassFinAltri = base.Columns["IntPassFinAltri"];
                this.dcIntPassFinColl = base.Columns["IntPassFinColl"];
                this.dcIntPassFinCont = base.Columns["IntPassFinCont"];
                this.dcIntPassFinControl = base.Columns["IntPassFinControl"];
                this.dcIntPassFinSott = base.Columns["IntPassFinSott"];
                this.dcIntPassImm = base.Columns["IntPassImm"];
                this.dcMinusvEsenti = base.Columns["MinusvEsenti"];
                this.dcMinusvNeg = base.Columns["MinusvNeg"];
                this.dcNoROLFiscAum = base.Columns["NoROLFiscAum"];
                this.dcNoROLFiscDim = base.Columns["NoROLFiscDim"];
                this.dcOneriAltro = base.Columns["OneriAltro"];
                this.dcOneriInded = base.Columns["OneriInded"];
                this.dcP_Opere = base.Columns["P_Opere"];
                this.dcP_Rimanenza = base.Columns["P_Rimanenza"];
                this.dcP_SedeMan = base.Columns["P_SedeMan"];
                this.dcPatentBox_c2 = base.Columns["PatentBox_c2"];
                this.dcPatrimonioNetto = base.Columns["PatrimonioNetto"];
                this.dcPerdNoRil_Bil = base.Columns["PerdNoRil_Bil"];
                this.dcPerdNoRil_Fis = base.Columns["PerdNoRil_Fis"];
                this.dcPerdPart_TOT = base.Columns["PerdPart_TOT"];
                this.dcPerdPart_c1 = base.Columns["PerdPart_c1"];
                this.dcPerd_PNIres = base.Columns["Perd_PNIres"];
                this.dcPerditaCrediti_Bil = base.Columns["PerditaCrediti_Bil"];
                this.dcPerditaCrediti_Fis = base.Columns["PerditaCrediti_Fis"];
                this.dcPerditaEserc = base.Columns["PerditaEserc"];
                this.dcPerditaLordo = base.Columns["PerditaLordo"];
                this.dcPlusvNoIrap = base.Columns["PlusvNoIrap"];
                this.dcPlusvPartEs_BlackLis = base.Columns["PlusvPartEs_BlackLis"];
                this.dcPlusvPartEs_DivSucc = base.Columns["PlusvPartEs_DivSucc"];
                this.dcPlusvPatr = base.Columns["PlusvPatr"];
                this.dcProAt = base.Columns["ProAt"];
                this.dcProvDivImpAltri = base.Columns["ProvDivImpAltri"];
                this.dcProvDivImpColl = base.Columns["ProvDivImpColl"];
                this.dcProvDivImpCont = base.Columns["ProvDivImpCont"];
                this.dcProvDivImpControl = base.Columns["ProvDivImpControl"];
                this.dcProvDivImpSott = base.Columns["ProvDivImpSott"];
                this.dcProvImmNoStrum = base.Columns["ProvImmNoStrum"];
                this.dcProvNoCompAltro = base.Columns["ProvNoCompAltro"];
                this.dcProvPart = base.Columns["ProvPart"];
                this.dcProvenienza = base.Columns["Provenienza"];
                this.dcProventiC1 = base.Columns["ProventiC1"];
                this.dcQuadroChiuso = base.Columns["QuadroChiuso"];
                this.dcQuoLeaseBk_03 = base.Columns["QuoLeaseBk_03"];
                this.dcQuoLeaseBk_04 = base.Columns["QuoLeaseBk_04"];
                this.dcQuoPlusvCess = base.Columns["QuoPlusvCess"];
                this.dcRedPartAltroMin = base.Columns["RedPartAltroMin"];
                this.dcReddEsenteAltro = base.Columns["ReddEsenteAltro"];
                this.dcReddPartAltro = base.Columns["ReddPartAltro"];
                this.dcReddTrust_c1 = base.Columns["ReddTrust_c1"];
                this.dcRicAltro = base.Columns["RicAltro"];
                this.dcRicProvAttIst_S25 = base.Columns["RicProvAttIst_S25"];
                this.dcRicProv_S24 = base.Columns["RicProv_S24"];
                this.dcRicVendPrest = base.Columns["RicVendPrest"];
                this.dcRim92_92b_93_94 = base.Columns["Rim92_92b_93_94"];
                this.dcRimanOp_SP_ENC = base.Columns["RimanOp_SP_ENC"];
                this.dcRimanenzaSC_SP = base.Columns["RimanenzaSC_SP"];
                this.dcRisSinistriAltro = base.Columns["RisSinistriAltro"];
                this.dcRisSinistriC3 = base.Columns["RisSinistriC3"];
                this.dcRisSinistriPerPrec = base.Columns["RisSinistriPerPrec"];
                this.dcRisTecniche_c3 = base.Columns["RisTecniche_c3"];
                this.dcRitAttC1 = base.Columns["RitAttC1"];
                this.dcRitBonifici = base.Columns["RitBonifici"];
                this.dcRitPrecC1 = base.Columns["RitPrecC1"];
                this.dcRitProvC1 = base.Columns["RitProvC1"];
                this.dcSinistriAltro = base.Columns["SinistriAltro"];
                this.dcSinistriC3 = base.Columns["SinistriC3"];
                this.dcSinistri_c2 = base.Columns["Sinistri_c2"];
                this.dcSpEccQuoDed_Flag = base.Columns["SpEccQuoDed_Flag"];
                this.dcSpEccQuotaDed = base.Columns["SpEccQuotaDed"];
                this.dcSpNewCostEsCorr = base.Columns["SpNewCostEsCorr"];
                this.dcSpNewCostEsPrec = base.Columns["SpNewCostEsPrec"];
                this.dcSpeAlb = base.Columns["SpeAlb"];
                this.dcSpeDedParziale = base.Columns["SpeDedParziale"];
                this.dcSpeImmobili = base.Columns["SpeImmobili"];
                this.dcSpeRappDed100 = base.Columns["SpeRappDed100"];
                this.dcSpeRappInded = base.Columns["SpeRappInded"];
                this.dcSpeTrasfContab = base.Columns["SpeTrasfContab"];
                this.dcSpeseArt164 = base.Columns["SpeseArt164"];
                this.dcSpeseCompNeg_S26 = base.Columns["SpeseCompNeg_S26"];
                this.dcSys_NumArc = base.Columns["Sys_NumArc"];
                this.dcSys_NumDic = base.Columns["Sys_NumDic"];
                this.dcTitIscrAttCirc = base.Columns["TitIscrAttCirc"];
                this.dcTitIscrImp = base.Columns["TitIscrImp"];
                this.dcTotOnPas = base.Columns["TotOnPas"];
                this.dcTotRicComp = base.Columns["TotRicComp"];
                this.dcTotRicNoTas = base.Columns["TotRicNoTas"];
                this.dcTrasfAz = base.Columns["TrasfAz"];
                this.dcUtiPar = base.Columns["UtiPar"];
                this.dcUtiTraspUnico = base.Columns["UtiTraspUnico"];
                this.dcUtil95c6 = base.Columns["Util95c6"];
                this.dcUtilFondo_Bil = base.Columns["UtilFondo_Bil"];
                this.dcUtileEserc = base.Columns["UtileEserc"];
                this.dcUtileLordo = base.Columns["UtileLordo"];
                this.dcVarAumVal01 = base.Columns["VarAumVal01"];
                this.dcVarAumVal03 = base.Columns["VarAumVal03"];
                this.dcVarAumVal04 = base.Columns["VarAumVal04"];
                this.dcVarAumVal05 = base.Columns["VarAumVal05"];
                this.dcVarAumVal06 = base.Columns["VarAumVal06"];
                this.dcVarAumVal07 = base.Columns["VarAumVal07"];
                this.dcVarAumVal08 = base.Columns["VarAumVal08"];
                this.dcVarAumVal10 = base.Columns["VarAumVal10"];
                this.dcVarAumVal11 = base.Columns["VarAumVal11"];
                this.dcVarAumVal13 = base.Columns["VarAumVal13"];
                this.dcVarAumVal14 = base.Columns["VarAumVal14"];
                this.dcVarAumVal15 = base.Columns["VarAumVal15"];
                this.dcVarAumVal16 = base.Columns["VarAumVal16"];
                this.dcVarAumVal17 = base.Columns["VarAumVal17"];
                this.dcVarAumVal18 = base.Columns["VarAumVal18"];
                this.dcVarAumVal24 = base.Columns["VarAumVal24"];
                this.dcVarAumVal25 = base.Columns["VarAumVal25"];
                this.dcVarAumVal29 = base.Columns["VarAumVal29"];
                this.dcVarAumVal30 = base.Columns["VarAumVal30"];
                this.dcVarAumVal31 = base.Columns["VarAumVal31"];
                this.dcVarAumVal32 = base.Columns["VarAumVal32"];
                this.dcVarAumVal33 = base.Columns["VarAumVal33"];
                this.dcVarAumVal34 = base.Columns["VarAumVal34"];
                this.dcVarAumVal35 = base.Columns["VarAumVal35"];
                this.dcVarAumVal39 = base.Columns["VarAumVal39"];
                this.dcVarAumVal40 = base.Columns["VarAumVal40"];
                this.dcVarAumVal42 = base.Columns["VarAumVal42"];
                this.dcVarAumVal43 = base.Columns["VarAumVal43"];
                this.dcVarAumVal44 = base.Columns["VarAumVal44"];
                this.dcVarAumVal47 = base.Columns["VarAumVal47"];
                this.dcVarAumVal48 = base.Columns["VarAumVal48"];
                this.dcVarAumVal49 = base.Columns["VarAumVal49"];
                this.dcVarAumVal50 = base.Columns["VarAumVal50"];
                this.dcVarAumVal56 = base.Columns["VarAumVal56"];
                this.dcVarAumVal57 = base.Columns["VarAumVal57"];
                this.dcVarAumVal58 = base.Columns["VarAumVal58"];
                this.dcVarAumVal59 = base.Columns["VarAumVal59"];
                this.dcVarAumVal60 = base.Columns["VarAumVal60"];
                this.dcVarAumVal67 = base.Columns["VarAumVal67"];
                this.dcVarAumVal69 = base.Columns["VarAumVal69"];
                this.dcVarAumVal70 = base.Columns["VarAumVal70"];
                this.dcVarAumVal71 = base.Columns["VarAumVal71"];
                this.dcVarDimVal01 = base.Columns["VarDimVal01"];
                this.dcVarDimVal02 = base.Columns["VarDimVal02"];
                this.dcVarDimVal04 = base.Columns["VarDimVal04"];
                this.dcVarDimVal05 = base.Columns["VarDimVal05"];
                this.dcVarDimVal11 = base.Columns["VarDimVal11"];
                this.dcVarDimVal14 = base.Columns["VarDimVal14"];
                this.dcVarDimVal15 = base.Columns["VarDimVal15"];
                this.dcVarDimVal16 = base.Columns["VarDimVal16"];
                this.dcVarDimVal17 = base.Columns["VarDimVal17"];
                this.dcVarDimVal18 = base.Columns["VarDimVal18"];
                this.dcVarDimVal19 = base.Columns["VarDimVal19"];
                this.dcVarDimVal20 = base.Columns["VarDimVal20"];
                this.dcVarDimVal21 = base.Columns["VarDimVal21"];
                this.dcVarDimVal22 = base.Columns["VarDimVal22"];
                this.dcVarDimVal24 = base.Columns["VarDimVal24"];
                this.dcVarDimVal25 = base.Columns["VarDimVal25"];
                this.dcVarDimVal26 = base.Columns["VarDimVal26"];
                this.dcVarDimVal30 = base.Columns["VarDimVal30"];
                this.dcVarDimVal31 = base.Columns["VarDimVal31"];
                this.dcVarDimVal32 = base.Columns["VarDimVal32"];
                this.dcVarDimVal34 = base.Columns["VarDimVal34"];
                this.dcVarDimVal37 = base.Columns["VarDimVal37"];
                this.dcVarDimVal40 = base.Columns["VarDimVal40"];
                this.dcVarDimVal42 = base.Columns["VarDimVal42"];
                this.dcVarDimVal46 = base.Columns["VarDimVal46"];
                this.dcVarDimVal47 = base.Columns["VarDimVal47"];
                this.dcVarDimVal48 = base.Columns["VarDimVal48"];
                this.dcVarDimVal49 = base.Columns["VarDimVal49"];
                this.dcVarDimVal50 = base.Columns["VarDimVal50"];
                this.dcVarDimVal51 = base.Columns["VarDimVal51"];
                this.dcVarDimVal52 = base.Columns["VarDimVal52"];
                this.dcVarDimVal53 = base.Columns["VarDimVal53"];
                this.dcVarDimVal55 = base.Columns["VarDimVal55"];
                this.dcVarDimVal56 = base.Columns["VarDimVal56"];
                this.dcVarDimVal57 = base.Columns["VarDimVal57"];
                this.dcVarDimVal58 = base.Columns["VarDimVal58"];
                this.dcVarDimVal59 = base.Columns["VarDimVal59"];
                this.dcVarDimVal60 = base.Columns["VarDimVal60"];
                this.dcVarDimVal61 = base.Columns["VarDimVal61"];
                this.dcVarDimVal62 = base.Columns["VarDimVal62"];
                this.dcVarDimVal63 = base.Columns["VarDimVal63"];
                this.dcVarDimVal64 = base.Columns["VarDimVal64"];
                this.dcVarDimVal65 = base.Columns["VarDimVal65"];
                this.dcVarDimVal67 = base.Columns["VarDimVal67"];
                this.dcVarDimVal70 = base.Columns["VarDimVal70"];
                this.dcVarDimVal75 = base.Columns["VarDimVal75"];
                this.dcVarDimVal76 = base.Columns["VarDimVal76"];
                this.dcVarDimVal79 = base.Columns["VarDimVal79"];
                this.dcVarDimVal80 = base.Columns["VarDimVal80"];
                this.dcVarDimVal81 = base.Columns["VarDimVal81"];
                this.dcVarDimVal86 = base.Columns["VarDimVal86"];
                this.dcVarDimVal87 = base.Columns["VarDimVal87"];
                this.dcVarDimVal88 = base.Columns["VarDimVal88"];
                this.dcVarDimVal89 = base.Columns["VarDimVal89"];
                this.dcVarDimVal91 = base.Columns["VarDimVal91"];
                this.dcVarDimVal92 = base.Columns["VarDimVal92"];
                this.dcVarDimVal93 = base.Columns["VarDimVal93"];
                this.dcVarDimVal94 = base.Columns["VarDimVal94"];
                this.dcVarDivAum = base.Columns["VarDivAum"];
                this.dcVarDivSucc99 = base.Columns["VarDivSucc99"];
                this.dcVariazExArt_c1 = base.Columns["VariazExArt_c1"];
                this.dcVariazExArt_c2 = base.Columns["VariazExArt_c2"];
                this.dcVariazExArt_c3 = base.Columns["VariazExArt_c3"];
            }

            public DataColumn ChiaveCustomColumn
            {
                get { return this.dcChiaveCustom; }
            }

            public DataColumn ChiavePadreColumn
            {
                get { return this.dcChiavePadre; }
            }

            public DataColumn AV_AccTrasC1Column
            {
                get { return this.dcAV_AccTrasC1; }
            }

            public DataColumn AV_CreAltriC1Column
            {
                get { return this.dcAV_CreAltriC1; }
            }

            public DataColumn AV_CreEsteroC1Column
            {
                get { return this.dcAV_CreEsteroC1; }
            }

            public DataColumn AV_CreFondC1Column
            {
                get { return this.dcAV_CreFondC1; }
            }

            public DataColumn AV_EccTrasC1Column
            {
                get { return this.dcAV_EccTrasC1; }
            }

            public DataColumn AV_ImpEstereC1Column
            {
                get { return this.dcAV_ImpEstereC1; }
            }

            public DataColumn AV_ImpSostC1Column
            {
                get { return this.dcAV_ImpSostC1; }
            }

            public DataColumn AV_RitC1Column
            {
                get { return this.dcAV_RitC1; }
            }

            public DataColumn AltreImpIndColumn
            {
                get { return this.dcAltreImpInd; }
            }

            public DataColumn AltreMinusvColumn
            {
                get { return this.dcAltreMinusv; }
            }

            public DataColumn AltreSpSostColumn
            {
                get { return this.dcAltreSpSost; }
            }

            public DataColumn AltreSpeseColumn
            {
                get { return this.dcAltreSpese; }
            }

            public DataColumn AltreSpeseDimColumn
            {
                get { return this.dcAltreSpeseDim; }
            }

            public DataColumn AltriAccSvalColumn
            {
                get { return this.dcAltriAccSval; }
            }

            public DataColumn AltriAmmoIndedColumn
            {
                get { return this.dcAltriAmmoInded; }
            }

            public DataColumn AltriEsPrecColumn
            {
                get { return this.dcAltriEsPrec; }
            }

            public DataColumn AltriIntColumn
            {
                get { return this.dcAltriInt; }
            }

            public DataColumn AltriIntPassiviColumn
            {
                get { return this.dcAltriIntPassivi; }
            }

            public DataColumn AltriProvFinColumn
            {
                get { return this.dcAltriProvFin; }
            }

            public DataColumn AltriRicProvColumn
            {
                get { return this.dcAltriRicProv; }
            }

            public DataColumn AmmImmobImmColumn
            {
                get { return this.dcAmmImmobImm; }
            }

            public DataColumn AmmImmobMatColumn
            {
                get { return this.dcAmmImmobMat; }
            }

            public DataColumn AmmNoDed102bisColumn
            {
                get { return this.dcAmmNoDed102bis; }
            }

            public DataColumn AmmNoDed104Column
            {
                get { return this.dcAmmNoDed104; }
            }

            public DataColumn AmmNoDedBeniMatColumn
            {
                get { return this.dcAmmNoDedBeniMat; }
            }

            public DataColumn AmmNoDedBeniNoMatColumn
            {
                get { return this.dcAmmNoDedBeniNoMat; }
            }

            public DataColumn Art105_c1Column
            {
                get { return this.dcArt105_c1; }
            }

            public DataColumn BILANCI_Ric85Column
            {
                get { return this.dcBILANCI_Ric85; }
            }

            public DataColumn BonusCapEsenteColumn
            {
                get { return this.dcBonusCapEsente; }
            }

            public DataColumn C08C1093Column
            {
                get { return this.dcC08C1093; }
            }

            public DataColumn C08C1094Column
            {
                get { return this.dcC08C1094; }
            }

            public DataColumn C9AttAgri_ENCColumn
            {
                get { return this.dcC9AttAgri_ENC; }
            }

            public DataColumn CR_AmmCompC1Column
            {
                get { return this.dcCR_AmmCompC1; }
            }

            public DataColumn CR_AmmCompC2Column
            {
                get { return this.dcCR_AmmCompC2; }
            }

            public DataColumn CR_RisFinC1Column
            {
                get { return this.dcCR_RisFinC1; }
            }

            public DataColumn CR_RivCreC1Column
            {
                get { return this.dcCR_RivCreC1; }
            }

            public DataColumn CR_SvalC1Column
            {
                get { return this.dcCR_SvalC1; }
            }

            public DataColumn CR_ValoreC1Column
            {
                get { return this.dcCR_ValoreC1; }
            }

            public DataColumn CR_ValoreC2Column
            {
                get { return this.dcCR_ValoreC2; }
            }

            public DataColumn CR_ValoreC2_FlagColumn
            {
                get { return this.dcCR_ValoreC2_Flag; }
            }

            public DataColumn CanoniLeasingColumn
            {
                get { return this.dcCanoniLeasing; }
            }

            public DataColumn CapAtColumn
            {
                get { return this.dcCapAt; }
            }

            public DataColumn CausaEsclStudiColumn
            {
                get { return this.dcCausaEsclStudi; }
            }

            public DataColumn CodComColumn
            {
                get { return this.dcCodCom; }
            }

            public DataColumn ComAtColumn
            {
                get { return this.dcComAt; }
            }

            public DataColumn CompNegSC_SPColumn
            {
                get { return this.dcCompNegSC_SP; }
            }

            public DataColumn CorrIVAColumn
            {
                get { return this.dcCorrIVA; }
            }

            public DataColumn CostiEsPrecColumn
            {
                get { return this.dcCostiEsPrec; }
            }

            public DataColumn CostiIndColumn
            {
                get { return this.dcCostiInd; }
            }

            public DataColumn CreIscrAltriColumn
            {
                get { return this.dcCreIscrAltri; }
            }

            public DataColumn CreIscrImpCollColumn
            {
                get { return this.dcCreIscrImpColl; }
            }

            public DataColumn CreIscrImpContColumn
            {
                get { return this.dcCreIscrImpCont; }
            }

            public DataColumn CreIscrImpControlColumn
            {
                get { return this.dcCreIscrImpControl; }
            }

            public DataColumn CreIscrImpSottColumn
            {
                get { return this.dcCreIscrImpSott; }
            }

            public DataColumn DedAutoRegioneColumn
            {
                get { return this.dcDedAutoRegione; }
            }

            public DataColumn DedForfAutColumn
            {
                get { return this.dcDedForfAut; }
            }

            public DataColumn DiCuiAreaFinanzColumn
            {
                get { return this.dcDiCuiAreaFinanz; }
            }

            public DataColumn DiCuiLeasingColumn
            {
                get { return this.dcDiCuiLeasing; }
            }

            public DataColumn DiffCambiAumColumn
            {
                get { return this.dcDiffCambiAum; }
            }

            public DataColumn DiffCambiDimColumn
            {
                get { return this.dcDiffCambiDim; }
            }

            public DataColumn DiffValCostProdColumn
            {
                get { return this.dcDiffValCostProd; }
            }

            public DataColumn DivEscl_BlackListColumn
            {
                get { return this.dcDivEscl_BlackList; }
            }

            public DataColumn DivEsclusi_DivSuccColumn
            {
                get { return this.dcDivEsclusi_DivSucc; }
            }

            public DataColumn DivInc_BlackListColumn
            {
                get { return this.dcDivInc_BlackList; }
            }

            public DataColumn DivIncassatiColumn
            {
                get { return this.dcDivIncassati; }
            }

            public DataColumn DivSocEstContColumn
            {
                get { return this.dcDivSocEstCont; }
            }

            public DataColumn EccRivDiffAntColumn
            {
                get { return this.dcEccRivDiffAnt; }
            }

            public DataColumn EsNaviPescaC5Column
            {
                get { return this.dcEsNaviPescaC5; }
            }

            public DataColumn EsenteImpSocC3Column
            {
                get { return this.dcEsenteImpSocC3; }
            }

            public DataColumn EsenteImpSocC4Column
            {
                get { return this.dcEsenteImpSocC4; }
            }

            public DataColumn F100CodAColumn
            {
                get { return this.dcF100CodA; }
            }

            public DataColumn F100CodBColumn
            {
                get { return this.dcF100CodB; }
            }

            public DataColumn F100CodCColumn
            {
                get { return this.dcF100CodC; }
            }

            public DataColumn F100CodDColumn
            {
                get { return this.dcF100CodD; }
            }

            public DataColumn F100ImpAColumn
            {
                get { return this.dcF100ImpA; }
            }

            public DataColumn F100ImpBColumn
            {
                get { return this.dcF100ImpB; }
            }

            public DataColumn F100ImpCColumn
            {
                get { return this.dcF100ImpC; }
            }

            public DataColumn F100ImpDColumn
            {
                get { return this.dcF100ImpD; }
            }

            public DataColumn F102CodAColumn
            {
                get { return this.dcF102CodA; }
            }

            public DataColumn F102CodBColumn
            {
                get { return this.dcF102CodB; }
            }

            public DataColumn F102CodCColumn
            {
                get { return this.dcF102CodC; }
            }

            public DataColumn F102CodDColumn
            {
                get { return this.dcF102CodD; }
            }

            public DataColumn F102ImpAColumn
            {
                get { return this.dcF102ImpA; }
            }

            public DataColumn F102ImpBColumn
            {
                get { return this.dcF102ImpB; }
            }

            public DataColumn F102ImpCColumn
            {
                get { return this.dcF102ImpC; }
            }

            public DataColumn F102ImpDColumn
            {
                get { return this.dcF102ImpD; }
            }

            public DataColumn F103CodAColumn
            {
                get { return this.dcF103CodA; }
            }

            public DataColumn F103CodBColumn
            {
                get { return this.dcF103CodB; }
            }

            public DataColumn F103CodCColumn
            {
                get { return this.dcF103CodC; }
            }

            public DataColumn F103CodDColumn
            {
                get { return this.dcF103CodD; }
            }

            public DataColumn F103ImpAColumn
            {
                get { return this.dcF103ImpA; }
            }

            public DataColumn F103ImpBColumn
            {
                get { return this.dcF103ImpB; }
            }

            public DataColumn F103ImpCColumn
            {
                get { return this.dcF103ImpC; }
            }

            public DataColumn F103ImpDColumn
            {
                get { return this.dcF103ImpD; }
            }

            public DataColumn F118_c4Column
            {
                get { return this.dcF118_c4; }
            }

            public DataColumn F119_c5Column
            {
                get { return this.dcF119_c5; }
            }

            public DataColumn F121_NoTrasColumn
            {
                get { return this.dcF121_NoTras; }
            }

            public DataColumn F121_NoTrasAttColumn
            {
                get { return this.dcF121_NoTrasAtt; }
            }

            public DataColumn F121_TrasColumn
            {
                get { return this.dcF121_Tras; }
            }

            public DataColumn F121_TrasAttColumn
            {
                get { return this.dcF121_TrasAtt; }
            }

            public DataColumn F1CodifColumn
            {
                get { return this.dcF1Codif; }
            }

            public DataColumn F1DesAtColumn
            {
                get { return this.dcF1DesAt; }
            }

            public DataColumn F96Column
            {
                get { return this.dcF96; }
            }

            public DataColumn F97Column
            {
                get { return this.dcF97; }
            }

            public DataColumn F98_c1Column
            {
                get { return this.dcF98_c1; }
            }

            public DataColumn F98_c2Column
            {
                get { return this.dcF98_c2; }
            }

            public DataColumn F98_c3Column
            {
                get { return this.dcF98_c3; }
            }

            public DataColumn F99CodAColumn
            {
                get { return this.dcF99CodA; }
            }

            public DataColumn F99CodBColumn
            {
                get { return this.dcF99CodB; }
            }

            public DataColumn F99CodCColumn
            {
                get { return this.dcF99CodC; }
            }

            public DataColumn F99CodDColumn
            {
                get { return this.dcF99CodD; }
            }

            public DataColumn F99ImpAColumn
            {
                get { return this.dcF99ImpA; }
            }

            public DataColumn F99ImpBColumn
            {
                get { return this.dcF99ImpB; }
            }

            public DataColumn F99ImpCColumn
            {
                get { return this.dcF99ImpC; }
            }

            public DataColumn F99ImpDColumn
            {
                get { return this.dcF99ImpD; }
            }

            public DataColumn FlagDedArt66c5Column
            {
                get { return this.dcFlagDedArt66c5; }
            }

            public DataColumn FlagDedRegioneColumn
            {
                get { return this.dcFlagDedRegione; }
            }

            public DataColumn ForzaQuadroColumn
            {
                get { return this.dcForzaQuadro; }
            }

            public DataColumn ImpCorrDiffAntIndColumn
            {
                get { return this.dcImpCorrDiffAntInd; }
            }

            public DataColumn ImpDiffEsPrecColumn
            {
                get { return this.dcImpDiffEsPrec; }
            }

            public DataColumn ImpIndirEsPrecColumn
            {
                get { return this.dcImpIndirEsPrec; }
            }

            public DataColumn ImuVersataColumn
            {
                get { return this.dcImuVersata; }
            }

            public DataColumn IndAtColumn
            {
                get { return this.dcIndAt; }
            }

            public DataColumn IntPassCanLeasingColumn
            {
                get { return this.dcIntPassCanLeasing; }
            }

            public DataColumn IntPassFinAltriColumn
            {
                get { return this.dcIntPassFinAltri; }
            }

            public DataColumn IntPassFinCollColumn
            {
                get { return this.dcIntPassFinColl; }
            }

            public DataColumn IntPassFinContColumn
            {
                get { return this.dcIntPassFinCont; }
            }

            public DataColumn IntPassFinControlColumn
            {
                get { return this.dcIntPassFinControl; }
            }

            public DataColumn IntPassFinSottColumn
            {
                get { return this.dcIntPassFinSott; }
            }

            public DataColumn IntPassImmColumn
            {
                get { return this.dcIntPassImm; }
            }

            public DataColumn MinusvEsentiColumn
            {
                get { return this.dcMinusvEsenti; }
            }

            public DataColumn MinusvNegColumn
            {
                get { return this.dcMinusvNeg; }
            }

            public DataColumn NoROLFiscAumColumn
            {
                get { return this.dcNoROLFiscAum; }
            }

            public DataColumn NoROLFiscDimColumn
            {
                get { return this.dcNoROLFiscDim; }
            }

            public DataColumn OneriAltroColumn
            {
                get { return this.dcOneriAltro; }
            }

            public DataColumn OneriIndedColumn
            {
                get { return this.dcOneriInded; }
            }

            public DataColumn P_OpereColumn
            {
                get { return this.dcP_Opere; }
            }

            public DataColumn P_RimanenzaColumn
            {
                get { return this.dcP_Rimanenza; }
            }

            public DataColumn P_SedeManColumn
            {
                get { return this.dcP_SedeMan; }
            }

            public DataColumn PatentBox_c2Column
            {
                get { return this.dcPatentBox_c2; }
            }

            public DataColumn PatrimonioNettoColumn
            {
                get { return this.dcPatrimonioNetto; }
            }

            public DataColumn PerdNoRil_BilColumn
            {
                get { return this.dcPerdNoRil_Bil; }
            }

            public DataColumn PerdNoRil_FisColumn
            {
                get { return this.dcPerdNoRil_Fis; }
            }

            public DataColumn PerdPart_TOTColumn
            {
                get { return this.dcPerdPart_TOT; }
            }

            public DataColumn PerdPart_c1Column
            {
                get { return this.dcPerdPart_c1; }
            }

            public DataColumn Perd_PNIresColumn
            {
                get { return this.dcPerd_PNIres; }
            }

            public DataColumn PerditaCrediti_BilColumn
            {
                get { return this.dcPerditaCrediti_Bil; }
            }

            public DataColumn PerditaCrediti_FisColumn
            {
                get { return this.dcPerditaCrediti_Fis; }
            }

            public DataColumn PerditaEsercColumn
            {
                get { return this.dcPerditaEserc; }
            }

            public DataColumn PerditaLordoColumn
            {
                get { return this.dcPerditaLordo; }
            }

            public DataColumn PlusvNoIrapColumn
            {
                get { return this.dcPlusvNoIrap; }
            }

            public DataColumn PlusvPartEs_BlackLisColumn
            {
                get { return this.dcPlusvPartEs_BlackLis; }
            }

            public DataColumn PlusvPartEs_DivSuccColumn
            {
                get { return this.dcPlusvPartEs_DivSucc; }
            }

            public DataColumn PlusvPatrColumn
            {
                get { return this.dcPlusvPatr; }
            }

            public DataColumn ProAtColumn
            {
                get { return this.dcProAt; }
            }

            public DataColumn ProvDivImpAltriColumn
            {
                get { return this.dcProvDivImpAltri; }
            }

            public DataColumn ProvDivImpCollColumn
            {
                get { return this.dcProvDivImpColl; }
            }

            public DataColumn ProvDivImpContColumn
            {
                get { return this.dcProvDivImpCont; }
            }

            public DataColumn ProvDivImpControlColumn
            {
                get { return this.dcProvDivImpControl; }
            }

            public DataColumn ProvDivImpSottColumn
            {
                get { return this.dcProvDivImpSott; }
            }

            public DataColumn ProvImmNoStrumColumn
            {
                get { return this.dcProvImmNoStrum; }
            }

            public DataColumn ProvNoCompAltroColumn
            {
                get { return this.dcProvNoCompAltro; }
            }

            public DataColumn ProvPartColumn
            {
                get { return this.dcProvPart; }
            }

            public DataColumn ProvenienzaColumn
            {
                get { return this.dcProvenienza; }
            }

            public DataColumn ProventiC1Column
            {
                get { return this.dcProventiC1; }
            }

            public DataColumn QuadroChiusoColumn
            {
                get { return this.dcQuadroChiuso; }
            }

            public DataColumn QuoLeaseBk_03Column
            {
                get { return this.dcQuoLeaseBk_03; }
            }

            public DataColumn QuoLeaseBk_04Column
            {
                get { return this.dcQuoLeaseBk_04; }
            }

            public DataColumn QuoPlusvCessColumn
            {
                get { return this.dcQuoPlusvCess; }
            }

            public DataColumn RedPartAltroMinColumn
            {
                get { return this.dcRedPartAltroMin; }
            }

            public DataColumn ReddEsenteAltroColumn
            {
                get { return this.dcReddEsenteAltro; }
            }

            public DataColumn ReddPartAltroColumn
            {
                get { return this.dcReddPartAltro; }
            }

            public DataColumn ReddTrust_c1Column
            {
                get { return this.dcReddTrust_c1; }
            }

            public DataColumn RicAltroColumn
            {
                get { return this.dcRicAltro; }
            }

            public DataColumn RicProvAttIst_S25Column
            {
                get { return this.dcRicProvAttIst_S25; }
            }

            public DataColumn RicProv_S24Column
            {
                get { return this.dcRicProv_S24; }
            }

            public DataColumn RicVendPrestColumn
            {
                get { return this.dcRicVendPrest; }
            }

            public DataColumn Rim92_92b_93_94Column
            {
                get { return this.dcRim92_92b_93_94; }
            }

            public DataColumn RimanOp_SP_ENCColumn
            {
                get { return this.dcRimanOp_SP_ENC; }
            }

            public DataColumn RimanenzaSC_SPColumn
            {
                get { return this.dcRimanenzaSC_SP; }
            }

            public DataColumn RisSinistriAltroColumn
            {
                get { return this.dcRisSinistriAltro; }
            }

            public DataColumn RisSinistriC3Column
            {
                get { return this.dcRisSinistriC3; }
            }

            public DataColumn RisSinistriPerPrecColumn
            {
                get { return this.dcRisSinistriPerPrec; }
            }

            public DataColumn RisTecniche_c3Column
            {
                get { return this.dcRisTecniche_c3; }
            }

            public DataColumn RitAttC1Column
            {
                get { return this.dcRitAttC1; }
            }

            public DataColumn RitBonificiColumn
            {
                get { return this.dcRitBonifici; }
            }

            public DataColumn RitPrecC1Column
            {
                get { return this.dcRitPrecC1; }
            }

            public DataColumn RitProvC1Column
            {
                get { return this.dcRitProvC1; }
            }

            public DataColumn SinistriAltroColumn
            {
                get { return this.dcSinistriAltro; }
            }

            public DataColumn SinistriC3Column
            {
                get { return this.dcSinistriC3; }
            }

            public DataColumn Sinistri_c2Column
            {
                get { return this.dcSinistri_c2; }
            }

            public DataColumn SpEccQuoDed_FlagColumn
            {
                get { return this.dcSpEccQuoDed_Flag; }
            }

            public DataColumn SpEccQuotaDedColumn
            {
                get { return this.dcSpEccQuotaDed; }
            }

            public DataColumn SpNewCostEsCorrColumn
            {
                get { return this.dcSpNewCostEsCorr; }
            }

            public DataColumn SpNewCostEsPrecColumn
            {
                get { return this.dcSpNewCostEsPrec; }
            }

            public DataColumn SpeAlbColumn
            {
                get { return this.dcSpeAlb; }
            }

            public DataColumn SpeDedParzialeColumn
            {
                get { return this.dcSpeDedParziale; }
            }

            public DataColumn SpeImmobiliColumn
            {
                get { return this.dcSpeImmobili; }
            }

            public DataColumn SpeRappDed100Column
            {
                get { return this.dcSpeRappDed100; }
            }

            public DataColumn SpeRappIndedColumn
            {
                get { return this.dcSpeRappInded; }
            }

            public DataColumn SpeTrasfContabColumn
            {
                get { return this.dcSpeTrasfContab; }
            }

            public DataColumn SpeseArt164Column
            {
                get { return this.dcSpeseArt164; }
            }

            public DataColumn SpeseCompNeg_S26Column
            {
                get { return this.dcSpeseCompNeg_S26; }
            }

            public DataColumn Sys_NumArcColumn
            {
                get { return this.dcSys_NumArc; }
            }

            public DataColumn Sys_NumDicColumn
            {
                get { return this.dcSys_NumDic; }
            }

            public DataColumn TitIscrAttCircColumn
            {
                get { return this.dcTitIscrAttCirc; }
            }

            public DataColumn TitIscrImpColumn
            {
                get { return this.dcTitIscrImp; }
            }

            public DataColumn TotOnPasColumn
            {
                get { return this.dcTotOnPas; }
            }

            public DataColumn TotRicCompColumn
            {
                get { return this.dcTotRicComp; }
            }

            public DataColumn TotRicNoTasColumn
            {
                get { return this.dcTotRicNoTas; }
            }

            public DataColumn TrasfAzColumn
            {
                get { return this.dcTrasfAz; }
            }

            public DataColumn UtiParColumn
            {
                get { return this.dcUtiPar; }
            }

            public DataColumn UtiTraspUnicoColumn
            {
                get { return this.dcUtiTraspUnico; }
            }

            public DataColumn Util95c6Column
            {
                get { return this.dcUtil95c6; }
            }

            public DataColumn UtilFondo_BilColumn
            {
                get { return this.dcUtilFondo_Bil; }
            }

            public DataColumn UtileEsercColumn
            {
                get { return this.dcUtileEserc; }
            }

            public DataColumn UtileLordoColumn
            {
                get { return this.dcUtileLordo; }
            }

            public DataColumn VarAumVal01Column
            {
                get { return this.dcVarAumVal01; }
            }

            public DataColumn VarAumVal03Column
            {
                get { return this.dcVarAumVal03; }
            }

            public DataColumn VarAumVal04Column
            {
                get { return this.dcVarAumVal04; }
            }

            public DataColumn VarAumVal05Column
            {
                get { return this.dcVarAumVal05; }
            }

            public DataColumn VarAumVal06Column
            {
                get { return this.dcVarAumVal06; }
            }

            public DataColumn VarAumVal07Column
            {
                get { return this.dcVarAumVal07; }
            }

            public DataColumn VarAumVal08Column
            {
                get { return this.dcVarAumVal08; }
            }

            public DataColumn VarAumVal10Column
            {
                get { return this.dcVarAumVal10; }
            }

            public DataColumn VarAumVal11Column
            {
                get { return this.dcVarAumVal11; }
            }

            public DataColumn VarAumVal13Column
            {
                get { return this.dcVarAumVal13; }
            }

            public DataColumn VarAumVal14Column
            {
                get { return this.dcVarAumVal14; }
            }

            public DataColumn VarAumVal15Column
            {
                get { return this.dcVarAumVal15; }
            }

            public DataColumn VarAumVal16Column
            {
                get { return this.dcVarAumVal16; }
            }

            public DataColumn VarAumVal17Column
            {
                get { return this.dcVarAumVal17; }
            }

            public DataColumn VarAumVal18Column
            {
                get { return this.dcVarAumVal18; }
            }

            public DataColumn VarAumVal24Column
            {
                get { return this.dcVarAumVal24; }
            }

            public DataColumn VarAumVal25Column
            {
                get { return this.dcVarAumVal25; }
            }

            public DataColumn VarAumVal29Column
            {
                get { return this.dcVarAumVal29; }
            }

            public DataColumn VarAumVal30Column
            {
                get { return this.dcVarAumVal30; }
            }

            public DataColumn VarAumVal31Column
            {
                get { return this.dcVarAumVal31; }
            }

            public DataColumn VarAumVal32Column
            {
                get { return this.dcVarAumVal32; }
            }

            public DataColumn VarAumVal33Column
            {
                get { return this.dcVarAumVal33; }
            }

            public DataColumn VarAumVal34Column
            {
                get { return this.dcVarAumVal34; }
            }

            public DataColumn VarAumVal35Column
            {
                get { return this.dcVarAumVal35; }
            }

            public DataColumn VarAumVal39Column
            {
                get { return this.dcVarAumVal39; }
            }

            public DataColumn VarAumVal40Column
            {
                get { return this.dcVarAumVal40; }
            }

            public DataColumn VarAumVal42Column
            {
                get { return this.dcVarAumVal42; }
            }

            public DataColumn VarAumVal43Column
            {
                get { return this.dcVarAumVal43; }
            }

            public DataColumn VarAumVal44Column
            {
                get { return this.dcVarAumVal44; }
            }

            public DataColumn VarAumVal47Column
            {
                get { return this.dcVarAumVal47; }
            }

            public DataColumn VarAumVal48Column
            {
                get { return this.dcVarAumVal48; }
            }

            public DataColumn VarAumVal49Column
            {
                get { return this.dcVarAumVal49; }
            }

            public DataColumn VarAumVal50Column
            {
                get { return this.dcVarAumVal50; }
            }

            public DataColumn VarAumVal56Column
            {
                get { return this.dcVarAumVal56; }
            }

            public DataColumn VarAumVal57Column
            {
                get { return this.dcVarAumVal57; }
            }

            public DataColumn VarAumVal58Column
            {
                get { return this.dcVarAumVal58; }
            }

            public DataColumn VarAumVal59Column
            {
                get { return this.dcVarAumVal59; }
            }

            public DataColumn VarAumVal60Column
            {
                get { return this.dcVarAumVal60; }
            }

            public DataColumn VarAumVal67Column
            {
                get { return this.dcVarAumVal67; }
            }

            public DataColumn VarAumVal69Column
            {
                get { return this.dcVarAumVal69; }
            }

            public DataColumn VarAumVal70Column
            {
                get { return this.dcVarAumVal70; }
            }

            public DataColumn VarAumVal71Column
            {
                get { return this.dcVarAumVal71; }
            }

            public DataColumn VarDimVal01Column
            {
                get { return this.dcVarDimVal01; }
            }

            public DataColumn VarDimVal02Column
            {
                get { return this.dcVarDimVal02; }
            }

            public DataColumn VarDimVal04Column
            {
                get { return this.dcVarDimVal04; }
            }

            public DataColumn VarDimVal05Column
            {
                get { return this.dcVarDimVal05; }
            }

            public DataColumn VarDimVal11Column
            {
                get { return this.dcVarDimVal11; }
            }

            public DataColumn VarDimVal14Column
            {
                get { return this.dcVarDimVal14; }
            }

            public DataColumn VarDimVal15Column
            {
                get { return this.dcVarDimVal15; }
            }

            public DataColumn VarDimVal16Column
            {
                get { return this.dcVarDimVal16; }
            }

            public DataColumn VarDimVal17Column
            {
                get { return this.dcVarDimVal17; }
            }

            public DataColumn VarDimVal18Column
            {
                get { return this.dcVarDimVal18; }
            }

            public DataColumn VarDimVal19Column
            {
                get { return this.dcVarDimVal19; }
            }

            public DataColumn VarDimVal20Column
            {
                get { return this.dcVarDimVal20; }
            }

            public DataColumn VarDimVal21Column
            {
                get { return this.dcVarDimVal21; }
            }

            public DataColumn VarDimVal22Column
            {
                get { return this.dcVarDimVal22; }
            }

            public DataColumn VarDimVal24Column
            {
                get { return this.dcVarDimVal24; }
            }

            public DataColumn VarDimVal25Column
            {
                get { return this.dcVarDimVal25; }
            }

            public DataColumn VarDimVal26Column
            {
                get { return this.dcVarDimVal26; }
            }

            public DataColumn VarDimVal30Column
            {
                get { return this.dcVarDimVal30; }
            }

            public DataColumn VarDimVal31Column
            {
                get { return this.dcVarDimVal31; }
            }

            public DataColumn VarDimVal32Column
            {
                get { return this.dcVarDimVal32; }
            }

            public DataColumn VarDimVal34Column
            {
                get { return this.dcVarDimVal34; }
            }

            public DataColumn VarDimVal37Column
            {
                get { return this.dcVarDimVal37; }
            }

            public DataColumn VarDimVal40Column
            {
                get { return this.dcVarDimVal40; }
            }

            public DataColumn VarDimVal42Column
            {
                get { return this.dcVarDimVal42; }
            }

            public DataColumn VarDimVal46Column
            {
                get { return this.dcVarDimVal46; }
            }

            public DataColumn VarDimVal47Column
            {
                get { return this.dcVarDimVal47; }
            }

            public DataColumn VarDimVal48Column
            {
                get { return this.dcVarDimVal48; }
            }

            public DataColumn VarDimVal49Column
            {
                get { return this.dcVarDimVal49; }
            }

            public DataColumn VarDimVal50Column
            {
                get { return this.dcVarDimVal50; }
            }

            public DataColumn VarDimVal51Column
            {
                get { return this.dcVarDimVal51; }
            }

            public DataColumn VarDimVal52Column
            {
                get { return this.dcVarDimVal52; }
            }

            public DataColumn VarDimVal53Column
            {
                get { return this.dcVarDimVal53; }
            }

            public DataColumn VarDimVal55Column
            {
                get { return this.dcVarDimVal55; }
            }

            public DataColumn VarDimVal56Column
            {
                get { return this.dcVarDimVal56; }
            }

            public DataColumn VarDimVal57Column
            {
                get { return this.dcVarDimVal57; }
            }

            public DataColumn VarDimVal58Column
            {
                get { return this.dcVarDimVal58; }
            }

            public DataColumn VarDimVal59Column
            {
                get { return this.dcVarDimVal59; }
            }

            public DataColumn VarDimVal60Column
            {
                get { return this.dcVarDimVal60; }
            }

            public DataColumn VarDimVal61Column
            {
                get { return this.dcVarDimVal61; }
            }

            public DataColumn VarDimVal62Column
            {
                get { return this.dcVarDimVal62; }
            }

            public DataColumn VarDimVal63Column
            {
                get { return this.dcVarDimVal63; }
            }

            public DataColumn VarDimVal64Column
            {
                get { return this.dcVarDimVal64; }
            }

            public DataColumn VarDimVal65Column
            {
                get { return this.dcVarDimVal65; }
            }

            public DataColumn VarDimVal67Column
            {
                get { return this.dcVarDimVal67; }
            }

            public DataColumn VarDimVal70Column
            {
                get { return this.dcVarDimVal70; }
            }

            public DataColumn VarDimVal75Column
            {
                get { return this.dcVarDimVal75; }
            }

            public DataColumn VarDimVal76Column
            {
                get { return this.dcVarDimVal76; }
            }

            public DataColumn VarDimVal79Column
            {
                get { return this.dcVarDimVal79; }
            }

            public DataColumn VarDimVal80Column
            {
                get { return this.dcVarDimVal80; }
            }

            public DataColumn VarDimVal81Column
            {
                get { return this.dcVarDimVal81; }
            }

            public DataColumn VarDimVal86Column
            {
                get { return this.dcVarDimVal86; }
            }

            public DataColumn VarDimVal87Column
            {
                get { return this.dcVarDimVal87; }
            }

            public DataColumn VarDimVal88Column
            {
                get { return this.dcVarDimVal88; }
            }

            public DataColumn VarDimVal89Column
            {
                get { return this.dcVarDimVal89; }
            }

            public DataColumn VarDimVal91Column
            {
                get { return this.dcVarDimVal91; }
            }

            public DataColumn VarDimVal92Column
            {
                get { return this.dcVarDimVal92; }
            }

            public DataColumn VarDimVal93Column
            {
                get { return this.dcVarDimVal93; }
            }

            public DataColumn VarDimVal94Column
            {
                get { return this.dcVarDimVal94; }
            }

            public DataColumn VarDivAumColumn
            {
                get { return this.dcVarDivAum; }
            }

            public DataColumn VarDivSucc99Column
            {
                get { return this.dcVarDivSucc99; }
            }

            public DataColumn VariazExArt_c1Column
            {
                get { return this.dcVariazExArt_c1; }
            }

            public DataColumn VariazExArt_c2Column
            {
                get { return this.dcVariazExArt_c2; }
            }

            public DataColumn VariazExArt_c3Column
            {
                get { return this.dcVariazExArt_c3; }
            }

            public int Count
            {
                get { return this.Rows.Count; }
            }

            public _760_072Row this[int index]
            {
                get { return (_760_072Row)this.Rows[index]; }
            }

            public override DataTable Clone()
            {
                _760_072DataTable cln = (_760_072DataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            public _760_072Row New_760_072Row()
            {
                return (_760_072Row)this.NewRow();
            }

            public void Add_760_072Row(_760_072Row row)
            {
                this.Rows.Add(row);
            }

            public System.Collections.IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new _760_072Row(builder);
            }

            protected override Type GetRowType()
            {
                return typeof(_760_072Row);
            }
        }

        public partial class _760_072Row : DataRowBase
        {
            private _760_072DataTable dt760_072;

            internal _760_072Row(DataRowBuilder rb) : base(rb)
            {
                this.dt760_072 = (_760_072DataTable)this.Table;
            }

            public string ChiaveCustom
            {
                get { return this.GetFieldString(this[this.dt760_072.ChiaveCustomColumn], this.dt760_072.ChiaveCustomColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.ChiaveCustomColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ChiaveCustomColumn.ColumnName);
                    this[this.dt760_072.ChiaveCustomColumn] = objValue;
                }
            }

            public string ChiavePadre
            {
                get { return this.GetFieldString(this[this.dt760_072.ChiavePadreColumn], this.dt760_072.ChiavePadreColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.ChiavePadreColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ChiavePadreColumn.ColumnName);
                    this[this.dt760_072.ChiavePadreColumn] = objValue;
                }
            }

            public long AV_AccTrasC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.AV_AccTrasC1Column], this.dt760_072.AV_AccTrasC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AV_AccTrasC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.AV_AccTrasC1Column.ColumnName);
                    this[this.dt760_072.AV_AccTrasC1Column] = objValue;
                }
            }

            public long AV_CreAltriC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.AV_CreAltriC1Column], this.dt760_072.AV_CreAltriC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AV_CreAltriC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.AV_CreAltriC1Column.ColumnName);
                    this[this.dt760_072.AV_CreAltriC1Column] = objValue;
                }
            }

            public long AV_CreEsteroC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.AV_CreEsteroC1Column], this.dt760_072.AV_CreEsteroC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AV_CreEsteroC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.AV_CreEsteroC1Column.ColumnName);
                    this[this.dt760_072.AV_CreEsteroC1Column] = objValue;
                }
            }

            public long AV_CreFondC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.AV_CreFondC1Column], this.dt760_072.AV_CreFondC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AV_CreFondC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.AV_CreFondC1Column.ColumnName);
                    this[this.dt760_072.AV_CreFondC1Column] = objValue;
                }
            }

            public long AV_EccTrasC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.AV_EccTrasC1Column], this.dt760_072.AV_EccTrasC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AV_EccTrasC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.AV_EccTrasC1Column.ColumnName);
                    this[this.dt760_072.AV_EccTrasC1Column] = objValue;
                }
            }

            public long AV_ImpEstereC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.AV_ImpEstereC1Column], this.dt760_072.AV_ImpEstereC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AV_ImpEstereC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.AV_ImpEstereC1Column.ColumnName);
                    this[this.dt760_072.AV_ImpEstereC1Column] = objValue;
                }
            }

            public long AV_ImpSostC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.AV_ImpSostC1Column], this.dt760_072.AV_ImpSostC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AV_ImpSostC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.AV_ImpSostC1Column.ColumnName);
                    this[this.dt760_072.AV_ImpSostC1Column] = objValue;
                }
            }

            public long AV_RitC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.AV_RitC1Column], this.dt760_072.AV_RitC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AV_RitC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.AV_RitC1Column.ColumnName);
                    this[this.dt760_072.AV_RitC1Column] = objValue;
                }
            }

            public long AltreImpInd
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltreImpIndColumn], this.dt760_072.AltreImpIndColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltreImpIndColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltreImpIndColumn.ColumnName);
                    this[this.dt760_072.AltreImpIndColumn] = objValue;
                }
            }

            public long AltreMinusv
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltreMinusvColumn], this.dt760_072.AltreMinusvColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltreMinusvColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltreMinusvColumn.ColumnName);
                    this[this.dt760_072.AltreMinusvColumn] = objValue;
                }
            }

            public long AltreSpSost
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltreSpSostColumn], this.dt760_072.AltreSpSostColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltreSpSostColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltreSpSostColumn.ColumnName);
                    this[this.dt760_072.AltreSpSostColumn] = objValue;
                }
            }

            public long AltreSpese
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltreSpeseColumn], this.dt760_072.AltreSpeseColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltreSpeseColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltreSpeseColumn.ColumnName);
                    this[this.dt760_072.AltreSpeseColumn] = objValue;
                }
            }

            public long AltreSpeseDim
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltreSpeseDimColumn], this.dt760_072.AltreSpeseDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltreSpeseDimColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltreSpeseDimColumn.ColumnName);
                    this[this.dt760_072.AltreSpeseDimColumn] = objValue;
                }
            }

            public long AltriAccSval
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltriAccSvalColumn], this.dt760_072.AltriAccSvalColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltriAccSvalColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltriAccSvalColumn.ColumnName);
                    this[this.dt760_072.AltriAccSvalColumn] = objValue;
                }
            }

            public long AltriAmmoInded
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltriAmmoIndedColumn], this.dt760_072.AltriAmmoIndedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltriAmmoIndedColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltriAmmoIndedColumn.ColumnName);
                    this[this.dt760_072.AltriAmmoIndedColumn] = objValue;
                }
            }

            public long AltriEsPrec
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltriEsPrecColumn], this.dt760_072.AltriEsPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltriEsPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltriEsPrecColumn.ColumnName);
                    this[this.dt760_072.AltriEsPrecColumn] = objValue;
                }
            }

            public long AltriInt
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltriIntColumn], this.dt760_072.AltriIntColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltriIntColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltriIntColumn.ColumnName);
                    this[this.dt760_072.AltriIntColumn] = objValue;
                }
            }

            public long AltriIntPassivi
            {
                get { return this.GetFieldlong(this[this.dt760_072.AltriIntPassiviColumn], this.dt760_072.AltriIntPassiviColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltriIntPassiviColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltriIntPassiviColumn.ColumnName);
                    this[this.dt760_072.AltriIntPassiviColumn] = objValue;
                }
            }

            public decimal AltriProvFin
            {
                get { return this.GetFieldDec(this[this.dt760_072.AltriProvFinColumn], this.dt760_072.AltriProvFinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltriProvFinColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltriProvFinColumn.ColumnName);
                    this[this.dt760_072.AltriProvFinColumn] = objValue;
                }
            }

            public decimal AltriRicProv
            {
                get { return this.GetFieldDec(this[this.dt760_072.AltriRicProvColumn], this.dt760_072.AltriRicProvColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AltriRicProvColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AltriRicProvColumn.ColumnName);
                    this[this.dt760_072.AltriRicProvColumn] = objValue;
                }
            }

            public decimal AmmImmobImm
            {
                get { return this.GetFieldDec(this[this.dt760_072.AmmImmobImmColumn], this.dt760_072.AmmImmobImmColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AmmImmobImmColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AmmImmobImmColumn.ColumnName);
                    this[this.dt760_072.AmmImmobImmColumn] = objValue;
                }
            }

            public decimal AmmImmobMat
            {
                get { return this.GetFieldDec(this[this.dt760_072.AmmImmobMatColumn], this.dt760_072.AmmImmobMatColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AmmImmobMatColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AmmImmobMatColumn.ColumnName);
                    this[this.dt760_072.AmmImmobMatColumn] = objValue;
                }
            }

            public long AmmNoDed102bis
            {
                get { return this.GetFieldlong(this[this.dt760_072.AmmNoDed102bisColumn], this.dt760_072.AmmNoDed102bisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AmmNoDed102bisColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AmmNoDed102bisColumn.ColumnName);
                    this[this.dt760_072.AmmNoDed102bisColumn] = objValue;
                }
            }

            public long AmmNoDed104
            {
                get { return this.GetFieldlong(this[this.dt760_072.AmmNoDed104Column], this.dt760_072.AmmNoDed104Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AmmNoDed104Column];
                    this.SetField(ref objValue, value, this.dt760_072.AmmNoDed104Column.ColumnName);
                    this[this.dt760_072.AmmNoDed104Column] = objValue;
                }
            }

            public long AmmNoDedBeniMat
            {
                get { return this.GetFieldlong(this[this.dt760_072.AmmNoDedBeniMatColumn], this.dt760_072.AmmNoDedBeniMatColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AmmNoDedBeniMatColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AmmNoDedBeniMatColumn.ColumnName);
                    this[this.dt760_072.AmmNoDedBeniMatColumn] = objValue;
                }
            }

            public long AmmNoDedBeniNoMat
            {
                get { return this.GetFieldlong(this[this.dt760_072.AmmNoDedBeniNoMatColumn], this.dt760_072.AmmNoDedBeniNoMatColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.AmmNoDedBeniNoMatColumn];
                    this.SetField(ref objValue, value, this.dt760_072.AmmNoDedBeniNoMatColumn.ColumnName);
                    this[this.dt760_072.AmmNoDedBeniNoMatColumn] = objValue;
                }
            }

            public long Art105_c1
            {
                get { return this.GetFieldlong(this[this.dt760_072.Art105_c1Column], this.dt760_072.Art105_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.Art105_c1Column];
                    this.SetField(ref objValue, value, this.dt760_072.Art105_c1Column.ColumnName);
                    this[this.dt760_072.Art105_c1Column] = objValue;
                }
            }

            public long BILANCI_Ric85
            {
                get { return this.GetFieldlong(this[this.dt760_072.BILANCI_Ric85Column], this.dt760_072.BILANCI_Ric85Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.BILANCI_Ric85Column];
                    this.SetField(ref objValue, value, this.dt760_072.BILANCI_Ric85Column.ColumnName);
                    this[this.dt760_072.BILANCI_Ric85Column] = objValue;
                }
            }

            public long BonusCapEsente
            {
                get { return this.GetFieldlong(this[this.dt760_072.BonusCapEsenteColumn], this.dt760_072.BonusCapEsenteColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.BonusCapEsenteColumn];
                    this.SetField(ref objValue, value, this.dt760_072.BonusCapEsenteColumn.ColumnName);
                    this[this.dt760_072.BonusCapEsenteColumn] = objValue;
                }
            }

            public long C08C1093
            {
                get { return this.GetFieldlong(this[this.dt760_072.C08C1093Column], this.dt760_072.C08C1093Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.C08C1093Column];
                    this.SetField(ref objValue, value, this.dt760_072.C08C1093Column.ColumnName);
                    this[this.dt760_072.C08C1093Column] = objValue;
                }
            }

            public long C08C1094
            {
                get { return this.GetFieldlong(this[this.dt760_072.C08C1094Column], this.dt760_072.C08C1094Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.C08C1094Column];
                    this.SetField(ref objValue, value, this.dt760_072.C08C1094Column.ColumnName);
                    this[this.dt760_072.C08C1094Column] = objValue;
                }
            }

            public long C9AttAgri_ENC
            {
                get { return this.GetFieldlong(this[this.dt760_072.C9AttAgri_ENCColumn], this.dt760_072.C9AttAgri_ENCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.C9AttAgri_ENCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.C9AttAgri_ENCColumn.ColumnName);
                    this[this.dt760_072.C9AttAgri_ENCColumn] = objValue;
                }
            }

            public long CR_AmmCompC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.CR_AmmCompC1Column], this.dt760_072.CR_AmmCompC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CR_AmmCompC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.CR_AmmCompC1Column.ColumnName);
                    this[this.dt760_072.CR_AmmCompC1Column] = objValue;
                }
            }

            public long CR_AmmCompC2
            {
                get { return this.GetFieldlong(this[this.dt760_072.CR_AmmCompC2Column], this.dt760_072.CR_AmmCompC2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CR_AmmCompC2Column];
                    this.SetField(ref objValue, value, this.dt760_072.CR_AmmCompC2Column.ColumnName);
                    this[this.dt760_072.CR_AmmCompC2Column] = objValue;
                }
            }

            public long CR_RisFinC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.CR_RisFinC1Column], this.dt760_072.CR_RisFinC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CR_RisFinC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.CR_RisFinC1Column.ColumnName);
                    this[this.dt760_072.CR_RisFinC1Column] = objValue;
                }
            }

            public long CR_RivCreC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.CR_RivCreC1Column], this.dt760_072.CR_RivCreC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CR_RivCreC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.CR_RivCreC1Column.ColumnName);
                    this[this.dt760_072.CR_RivCreC1Column] = objValue;
                }
            }

            public long CR_SvalC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.CR_SvalC1Column], this.dt760_072.CR_SvalC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CR_SvalC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.CR_SvalC1Column.ColumnName);
                    this[this.dt760_072.CR_SvalC1Column] = objValue;
                }
            }

            public long CR_ValoreC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.CR_ValoreC1Column], this.dt760_072.CR_ValoreC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CR_ValoreC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.CR_ValoreC1Column.ColumnName);
                    this[this.dt760_072.CR_ValoreC1Column] = objValue;
                }
            }

            public long CR_ValoreC2
            {
                get { return this.GetFieldlong(this[this.dt760_072.CR_ValoreC2Column], this.dt760_072.CR_ValoreC2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CR_ValoreC2Column];
                    this.SetField(ref objValue, value, this.dt760_072.CR_ValoreC2Column.ColumnName);
                    this[this.dt760_072.CR_ValoreC2Column] = objValue;
                }
            }

            public short CR_ValoreC2_Flag
            {
                get { return this.GetFieldShort(this[this.dt760_072.CR_ValoreC2_FlagColumn], this.dt760_072.CR_ValoreC2_FlagColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.CR_ValoreC2_FlagColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CR_ValoreC2_FlagColumn.ColumnName);
                    this[this.dt760_072.CR_ValoreC2_FlagColumn] = objValue;
                }
            }

            public decimal CanoniLeasing
            {
                get { return this.GetFieldDec(this[this.dt760_072.CanoniLeasingColumn], this.dt760_072.CanoniLeasingColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CanoniLeasingColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CanoniLeasingColumn.ColumnName);
                    this[this.dt760_072.CanoniLeasingColumn] = objValue;
                }
            }

            public string CapAt
            {
                get { return this.GetFieldString(this[this.dt760_072.CapAtColumn], this.dt760_072.CapAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.CapAtColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CapAtColumn.ColumnName);
                    this[this.dt760_072.CapAtColumn] = objValue;
                }
            }

            public short CausaEsclStudi
            {
                get { return this.GetFieldShort(this[this.dt760_072.CausaEsclStudiColumn], this.dt760_072.CausaEsclStudiColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.CausaEsclStudiColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CausaEsclStudiColumn.ColumnName);
                    this[this.dt760_072.CausaEsclStudiColumn] = objValue;
                }
            }

            public string CodCom
            {
                get { return this.GetFieldString(this[this.dt760_072.CodComColumn], this.dt760_072.CodComColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.CodComColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CodComColumn.ColumnName);
                    this[this.dt760_072.CodComColumn] = objValue;
                }
            }

            public string ComAt
            {
                get { return this.GetFieldString(this[this.dt760_072.ComAtColumn], this.dt760_072.ComAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.ComAtColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ComAtColumn.ColumnName);
                    this[this.dt760_072.ComAtColumn] = objValue;
                }
            }

            public long CompNegSC_SP
            {
                get { return this.GetFieldlong(this[this.dt760_072.CompNegSC_SPColumn], this.dt760_072.CompNegSC_SPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CompNegSC_SPColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CompNegSC_SPColumn.ColumnName);
                    this[this.dt760_072.CompNegSC_SPColumn] = objValue;
                }
            }

            public long CorrIVA
            {
                get { return this.GetFieldlong(this[this.dt760_072.CorrIVAColumn], this.dt760_072.CorrIVAColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CorrIVAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CorrIVAColumn.ColumnName);
                    this[this.dt760_072.CorrIVAColumn] = objValue;
                }
            }

            public long CostiEsPrec
            {
                get { return this.GetFieldlong(this[this.dt760_072.CostiEsPrecColumn], this.dt760_072.CostiEsPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CostiEsPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CostiEsPrecColumn.ColumnName);
                    this[this.dt760_072.CostiEsPrecColumn] = objValue;
                }
            }

            public long CostiInd
            {
                get { return this.GetFieldlong(this[this.dt760_072.CostiIndColumn], this.dt760_072.CostiIndColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CostiIndColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CostiIndColumn.ColumnName);
                    this[this.dt760_072.CostiIndColumn] = objValue;
                }
            }

            public decimal CreIscrAltri
            {
                get { return this.GetFieldDec(this[this.dt760_072.CreIscrAltriColumn], this.dt760_072.CreIscrAltriColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CreIscrAltriColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CreIscrAltriColumn.ColumnName);
                    this[this.dt760_072.CreIscrAltriColumn] = objValue;
                }
            }

            public decimal CreIscrImpColl
            {
                get { return this.GetFieldDec(this[this.dt760_072.CreIscrImpCollColumn], this.dt760_072.CreIscrImpCollColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CreIscrImpCollColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CreIscrImpCollColumn.ColumnName);
                    this[this.dt760_072.CreIscrImpCollColumn] = objValue;
                }
            }

            public decimal CreIscrImpCont
            {
                get { return this.GetFieldDec(this[this.dt760_072.CreIscrImpContColumn], this.dt760_072.CreIscrImpContColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CreIscrImpContColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CreIscrImpContColumn.ColumnName);
                    this[this.dt760_072.CreIscrImpContColumn] = objValue;
                }
            }

            public decimal CreIscrImpControl
            {
                get { return this.GetFieldDec(this[this.dt760_072.CreIscrImpControlColumn], this.dt760_072.CreIscrImpControlColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CreIscrImpControlColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CreIscrImpControlColumn.ColumnName);
                    this[this.dt760_072.CreIscrImpControlColumn] = objValue;
                }
            }

            public decimal CreIscrImpSott
            {
                get { return this.GetFieldDec(this[this.dt760_072.CreIscrImpSottColumn], this.dt760_072.CreIscrImpSottColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.CreIscrImpSottColumn];
                    this.SetField(ref objValue, value, this.dt760_072.CreIscrImpSottColumn.ColumnName);
                    this[this.dt760_072.CreIscrImpSottColumn] = objValue;
                }
            }

            public long DedAutoRegione
            {
                get { return this.GetFieldlong(this[this.dt760_072.DedAutoRegioneColumn], this.dt760_072.DedAutoRegioneColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DedAutoRegioneColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DedAutoRegioneColumn.ColumnName);
                    this[this.dt760_072.DedAutoRegioneColumn] = objValue;
                }
            }

            public long DedForfAut
            {
                get { return this.GetFieldlong(this[this.dt760_072.DedForfAutColumn], this.dt760_072.DedForfAutColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DedForfAutColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DedForfAutColumn.ColumnName);
                    this[this.dt760_072.DedForfAutColumn] = objValue;
                }
            }

            public long DiCuiAreaFinanz
            {
                get { return this.GetFieldlong(this[this.dt760_072.DiCuiAreaFinanzColumn], this.dt760_072.DiCuiAreaFinanzColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DiCuiAreaFinanzColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DiCuiAreaFinanzColumn.ColumnName);
                    this[this.dt760_072.DiCuiAreaFinanzColumn] = objValue;
                }
            }

            public long DiCuiLeasing
            {
                get { return this.GetFieldlong(this[this.dt760_072.DiCuiLeasingColumn], this.dt760_072.DiCuiLeasingColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DiCuiLeasingColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DiCuiLeasingColumn.ColumnName);
                    this[this.dt760_072.DiCuiLeasingColumn] = objValue;
                }
            }

            public long DiffCambiAum
            {
                get { return this.GetFieldlong(this[this.dt760_072.DiffCambiAumColumn], this.dt760_072.DiffCambiAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DiffCambiAumColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DiffCambiAumColumn.ColumnName);
                    this[this.dt760_072.DiffCambiAumColumn] = objValue;
                }
            }

            public long DiffCambiDim
            {
                get { return this.GetFieldlong(this[this.dt760_072.DiffCambiDimColumn], this.dt760_072.DiffCambiDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DiffCambiDimColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DiffCambiDimColumn.ColumnName);
                    this[this.dt760_072.DiffCambiDimColumn] = objValue;
                }
            }

            public decimal DiffValCostProd
            {
                get { return this.GetFieldDec(this[this.dt760_072.DiffValCostProdColumn], this.dt760_072.DiffValCostProdColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DiffValCostProdColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DiffValCostProdColumn.ColumnName);
                    this[this.dt760_072.DiffValCostProdColumn] = objValue;
                }
            }

            public long DivEscl_BlackList
            {
                get { return this.GetFieldlong(this[this.dt760_072.DivEscl_BlackListColumn], this.dt760_072.DivEscl_BlackListColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DivEscl_BlackListColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DivEscl_BlackListColumn.ColumnName);
                    this[this.dt760_072.DivEscl_BlackListColumn] = objValue;
                }
            }

            public long DivEsclusi_DivSucc
            {
                get { return this.GetFieldlong(this[this.dt760_072.DivEsclusi_DivSuccColumn], this.dt760_072.DivEsclusi_DivSuccColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DivEsclusi_DivSuccColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DivEsclusi_DivSuccColumn.ColumnName);
                    this[this.dt760_072.DivEsclusi_DivSuccColumn] = objValue;
                }
            }

            public long DivInc_BlackList
            {
                get { return this.GetFieldlong(this[this.dt760_072.DivInc_BlackListColumn], this.dt760_072.DivInc_BlackListColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DivInc_BlackListColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DivInc_BlackListColumn.ColumnName);
                    this[this.dt760_072.DivInc_BlackListColumn] = objValue;
                }
            }

            public long DivIncassati
            {
                get { return this.GetFieldlong(this[this.dt760_072.DivIncassatiColumn], this.dt760_072.DivIncassatiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DivIncassatiColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DivIncassatiColumn.ColumnName);
                    this[this.dt760_072.DivIncassatiColumn] = objValue;
                }
            }

            public decimal DivSocEstCont
            {
                get { return this.GetFieldDec(this[this.dt760_072.DivSocEstContColumn], this.dt760_072.DivSocEstContColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.DivSocEstContColumn];
                    this.SetField(ref objValue, value, this.dt760_072.DivSocEstContColumn.ColumnName);
                    this[this.dt760_072.DivSocEstContColumn] = objValue;
                }
            }

            public long EccRivDiffAnt
            {
                get { return this.GetFieldlong(this[this.dt760_072.EccRivDiffAntColumn], this.dt760_072.EccRivDiffAntColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.EccRivDiffAntColumn];
                    this.SetField(ref objValue, value, this.dt760_072.EccRivDiffAntColumn.ColumnName);
                    this[this.dt760_072.EccRivDiffAntColumn] = objValue;
                }
            }

            public long EsNaviPescaC5
            {
                get { return this.GetFieldlong(this[this.dt760_072.EsNaviPescaC5Column], this.dt760_072.EsNaviPescaC5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.EsNaviPescaC5Column];
                    this.SetField(ref objValue, value, this.dt760_072.EsNaviPescaC5Column.ColumnName);
                    this[this.dt760_072.EsNaviPescaC5Column] = objValue;
                }
            }

            public long EsenteImpSocC3
            {
                get { return this.GetFieldlong(this[this.dt760_072.EsenteImpSocC3Column], this.dt760_072.EsenteImpSocC3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.EsenteImpSocC3Column];
                    this.SetField(ref objValue, value, this.dt760_072.EsenteImpSocC3Column.ColumnName);
                    this[this.dt760_072.EsenteImpSocC3Column] = objValue;
                }
            }

            public long EsenteImpSocC4
            {
                get { return this.GetFieldlong(this[this.dt760_072.EsenteImpSocC4Column], this.dt760_072.EsenteImpSocC4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.EsenteImpSocC4Column];
                    this.SetField(ref objValue, value, this.dt760_072.EsenteImpSocC4Column.ColumnName);
                    this[this.dt760_072.EsenteImpSocC4Column] = objValue;
                }
            }

            public string F100CodA
            {
                get { return this.GetFieldString(this[this.dt760_072.F100CodAColumn], this.dt760_072.F100CodAColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F100CodAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F100CodAColumn.ColumnName);
                    this[this.dt760_072.F100CodAColumn] = objValue;
                }
            }

            public string F100CodB
            {
                get { return this.GetFieldString(this[this.dt760_072.F100CodBColumn], this.dt760_072.F100CodBColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F100CodBColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F100CodBColumn.ColumnName);
                    this[this.dt760_072.F100CodBColumn] = objValue;
                }
            }

            public string F100CodC
            {
                get { return this.GetFieldString(this[this.dt760_072.F100CodCColumn], this.dt760_072.F100CodCColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F100CodCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F100CodCColumn.ColumnName);
                    this[this.dt760_072.F100CodCColumn] = objValue;
                }
            }

            public string F100CodD
            {
                get { return this.GetFieldString(this[this.dt760_072.F100CodDColumn], this.dt760_072.F100CodDColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F100CodDColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F100CodDColumn.ColumnName);
                    this[this.dt760_072.F100CodDColumn] = objValue;
                }
            }

            public long F100ImpA
            {
                get { return this.GetFieldlong(this[this.dt760_072.F100ImpAColumn], this.dt760_072.F100ImpAColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F100ImpAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F100ImpAColumn.ColumnName);
                    this[this.dt760_072.F100ImpAColumn] = objValue;
                }
            }

            public long F100ImpB
            {
                get { return this.GetFieldlong(this[this.dt760_072.F100ImpBColumn], this.dt760_072.F100ImpBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F100ImpBColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F100ImpBColumn.ColumnName);
                    this[this.dt760_072.F100ImpBColumn] = objValue;
                }
            }

            public long F100ImpC
            {
                get { return this.GetFieldlong(this[this.dt760_072.F100ImpCColumn], this.dt760_072.F100ImpCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F100ImpCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F100ImpCColumn.ColumnName);
                    this[this.dt760_072.F100ImpCColumn] = objValue;
                }
            }

            public long F100ImpD
            {
                get { return this.GetFieldlong(this[this.dt760_072.F100ImpDColumn], this.dt760_072.F100ImpDColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F100ImpDColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F100ImpDColumn.ColumnName);
                    this[this.dt760_072.F100ImpDColumn] = objValue;
                }
            }

            public string F102CodA
            {
                get { return this.GetFieldString(this[this.dt760_072.F102CodAColumn], this.dt760_072.F102CodAColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F102CodAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F102CodAColumn.ColumnName);
                    this[this.dt760_072.F102CodAColumn] = objValue;
                }
            }

            public string F102CodB
            {
                get { return this.GetFieldString(this[this.dt760_072.F102CodBColumn], this.dt760_072.F102CodBColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F102CodBColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F102CodBColumn.ColumnName);
                    this[this.dt760_072.F102CodBColumn] = objValue;
                }
            }

            public string F102CodC
            {
                get { return this.GetFieldString(this[this.dt760_072.F102CodCColumn], this.dt760_072.F102CodCColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F102CodCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F102CodCColumn.ColumnName);
                    this[this.dt760_072.F102CodCColumn] = objValue;
                }
            }

            public string F102CodD
            {
                get { return this.GetFieldString(this[this.dt760_072.F102CodDColumn], this.dt760_072.F102CodDColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F102CodDColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F102CodDColumn.ColumnName);
                    this[this.dt760_072.F102CodDColumn] = objValue;
                }
            }

            public long F102ImpA
            {
                get { return this.GetFieldlong(this[this.dt760_072.F102ImpAColumn], this.dt760_072.F102ImpAColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F102ImpAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F102ImpAColumn.ColumnName);
                    this[this.dt760_072.F102ImpAColumn] = objValue;
                }
            }

            public long F102ImpB
            {
                get { return this.GetFieldlong(this[this.dt760_072.F102ImpBColumn], this.dt760_072.F102ImpBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F102ImpBColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F102ImpBColumn.ColumnName);
                    this[this.dt760_072.F102ImpBColumn] = objValue;
                }
            }

            public long F102ImpC
            {
                get { return this.GetFieldlong(this[this.dt760_072.F102ImpCColumn], this.dt760_072.F102ImpCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F102ImpCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F102ImpCColumn.ColumnName);
                    this[this.dt760_072.F102ImpCColumn] = objValue;
                }
            }

            public long F102ImpD
            {
                get { return this.GetFieldlong(this[this.dt760_072.F102ImpDColumn], this.dt760_072.F102ImpDColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F102ImpDColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F102ImpDColumn.ColumnName);
                    this[this.dt760_072.F102ImpDColumn] = objValue;
                }
            }

            public string F103CodA
            {
                get { return this.GetFieldString(this[this.dt760_072.F103CodAColumn], this.dt760_072.F103CodAColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F103CodAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F103CodAColumn.ColumnName);
                    this[this.dt760_072.F103CodAColumn] = objValue;
                }
            }

            public string F103CodB
            {
                get { return this.GetFieldString(this[this.dt760_072.F103CodBColumn], this.dt760_072.F103CodBColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F103CodBColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F103CodBColumn.ColumnName);
                    this[this.dt760_072.F103CodBColumn] = objValue;
                }
            }

            public string F103CodC
            {
                get { return this.GetFieldString(this[this.dt760_072.F103CodCColumn], this.dt760_072.F103CodCColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F103CodCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F103CodCColumn.ColumnName);
                    this[this.dt760_072.F103CodCColumn] = objValue;
                }
            }

            public string F103CodD
            {
                get { return this.GetFieldString(this[this.dt760_072.F103CodDColumn], this.dt760_072.F103CodDColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F103CodDColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F103CodDColumn.ColumnName);
                    this[this.dt760_072.F103CodDColumn] = objValue;
                }
            }

            public long F103ImpA
            {
                get { return this.GetFieldlong(this[this.dt760_072.F103ImpAColumn], this.dt760_072.F103ImpAColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F103ImpAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F103ImpAColumn.ColumnName);
                    this[this.dt760_072.F103ImpAColumn] = objValue;
                }
            }

            public long F103ImpB
            {
                get { return this.GetFieldlong(this[this.dt760_072.F103ImpBColumn], this.dt760_072.F103ImpBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F103ImpBColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F103ImpBColumn.ColumnName);
                    this[this.dt760_072.F103ImpBColumn] = objValue;
                }
            }

            public long F103ImpC
            {
                get { return this.GetFieldlong(this[this.dt760_072.F103ImpCColumn], this.dt760_072.F103ImpCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F103ImpCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F103ImpCColumn.ColumnName);
                    this[this.dt760_072.F103ImpCColumn] = objValue;
                }
            }

            public long F103ImpD
            {
                get { return this.GetFieldlong(this[this.dt760_072.F103ImpDColumn], this.dt760_072.F103ImpDColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F103ImpDColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F103ImpDColumn.ColumnName);
                    this[this.dt760_072.F103ImpDColumn] = objValue;
                }
            }

            public long F118_c4
            {
                get { return this.GetFieldlong(this[this.dt760_072.F118_c4Column], this.dt760_072.F118_c4Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F118_c4Column];
                    this.SetField(ref objValue, value, this.dt760_072.F118_c4Column.ColumnName);
                    this[this.dt760_072.F118_c4Column] = objValue;
                }
            }

            public long F119_c5
            {
                get { return this.GetFieldlong(this[this.dt760_072.F119_c5Column], this.dt760_072.F119_c5Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F119_c5Column];
                    this.SetField(ref objValue, value, this.dt760_072.F119_c5Column.ColumnName);
                    this[this.dt760_072.F119_c5Column] = objValue;
                }
            }

            public long F121_NoTras
            {
                get { return this.GetFieldlong(this[this.dt760_072.F121_NoTrasColumn], this.dt760_072.F121_NoTrasColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F121_NoTrasColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F121_NoTrasColumn.ColumnName);
                    this[this.dt760_072.F121_NoTrasColumn] = objValue;
                }
            }

            public long F121_NoTrasAtt
            {
                get { return this.GetFieldlong(this[this.dt760_072.F121_NoTrasAttColumn], this.dt760_072.F121_NoTrasAttColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F121_NoTrasAttColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F121_NoTrasAttColumn.ColumnName);
                    this[this.dt760_072.F121_NoTrasAttColumn] = objValue;
                }
            }

            public long F121_Tras
            {
                get { return this.GetFieldlong(this[this.dt760_072.F121_TrasColumn], this.dt760_072.F121_TrasColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F121_TrasColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F121_TrasColumn.ColumnName);
                    this[this.dt760_072.F121_TrasColumn] = objValue;
                }
            }

            public long F121_TrasAtt
            {
                get { return this.GetFieldlong(this[this.dt760_072.F121_TrasAttColumn], this.dt760_072.F121_TrasAttColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F121_TrasAttColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F121_TrasAttColumn.ColumnName);
                    this[this.dt760_072.F121_TrasAttColumn] = objValue;
                }
            }

            public string F1Codif
            {
                get { return this.GetFieldString(this[this.dt760_072.F1CodifColumn], this.dt760_072.F1CodifColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F1CodifColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F1CodifColumn.ColumnName);
                    this[this.dt760_072.F1CodifColumn] = objValue;
                }
            }

            public string F1DesAt
            {
                get { return this.GetFieldString(this[this.dt760_072.F1DesAtColumn], this.dt760_072.F1DesAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F1DesAtColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F1DesAtColumn.ColumnName);
                    this[this.dt760_072.F1DesAtColumn] = objValue;
                }
            }

            public long F96
            {
                get { return this.GetFieldlong(this[this.dt760_072.F96Column], this.dt760_072.F96Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F96Column];
                    this.SetField(ref objValue, value, this.dt760_072.F96Column.ColumnName);
                    this[this.dt760_072.F96Column] = objValue;
                }
            }

            public long F97
            {
                get { return this.GetFieldlong(this[this.dt760_072.F97Column], this.dt760_072.F97Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F97Column];
                    this.SetField(ref objValue, value, this.dt760_072.F97Column.ColumnName);
                    this[this.dt760_072.F97Column] = objValue;
                }
            }

            public long F98_c1
            {
                get { return this.GetFieldlong(this[this.dt760_072.F98_c1Column], this.dt760_072.F98_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F98_c1Column];
                    this.SetField(ref objValue, value, this.dt760_072.F98_c1Column.ColumnName);
                    this[this.dt760_072.F98_c1Column] = objValue;
                }
            }

            public long F98_c2
            {
                get { return this.GetFieldlong(this[this.dt760_072.F98_c2Column], this.dt760_072.F98_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F98_c2Column];
                    this.SetField(ref objValue, value, this.dt760_072.F98_c2Column.ColumnName);
                    this[this.dt760_072.F98_c2Column] = objValue;
                }
            }

            public long F98_c3
            {
                get { return this.GetFieldlong(this[this.dt760_072.F98_c3Column], this.dt760_072.F98_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F98_c3Column];
                    this.SetField(ref objValue, value, this.dt760_072.F98_c3Column.ColumnName);
                    this[this.dt760_072.F98_c3Column] = objValue;
                }
            }

            public string F99CodA
            {
                get { return this.GetFieldString(this[this.dt760_072.F99CodAColumn], this.dt760_072.F99CodAColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F99CodAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F99CodAColumn.ColumnName);
                    this[this.dt760_072.F99CodAColumn] = objValue;
                }
            }

            public string F99CodB
            {
                get { return this.GetFieldString(this[this.dt760_072.F99CodBColumn], this.dt760_072.F99CodBColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F99CodBColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F99CodBColumn.ColumnName);
                    this[this.dt760_072.F99CodBColumn] = objValue;
                }
            }

            public string F99CodC
            {
                get { return this.GetFieldString(this[this.dt760_072.F99CodCColumn], this.dt760_072.F99CodCColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F99CodCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F99CodCColumn.ColumnName);
                    this[this.dt760_072.F99CodCColumn] = objValue;
                }
            }

            public string F99CodD
            {
                get { return this.GetFieldString(this[this.dt760_072.F99CodDColumn], this.dt760_072.F99CodDColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.F99CodDColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F99CodDColumn.ColumnName);
                    this[this.dt760_072.F99CodDColumn] = objValue;
                }
            }

            public long F99ImpA
            {
                get { return this.GetFieldlong(this[this.dt760_072.F99ImpAColumn], this.dt760_072.F99ImpAColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F99ImpAColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F99ImpAColumn.ColumnName);
                    this[this.dt760_072.F99ImpAColumn] = objValue;
                }
            }

            public long F99ImpB
            {
                get { return this.GetFieldlong(this[this.dt760_072.F99ImpBColumn], this.dt760_072.F99ImpBColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F99ImpBColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F99ImpBColumn.ColumnName);
                    this[this.dt760_072.F99ImpBColumn] = objValue;
                }
            }

            public long F99ImpC
            {
                get { return this.GetFieldlong(this[this.dt760_072.F99ImpCColumn], this.dt760_072.F99ImpCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F99ImpCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F99ImpCColumn.ColumnName);
                    this[this.dt760_072.F99ImpCColumn] = objValue;
                }
            }

            public long F99ImpD
            {
                get { return this.GetFieldlong(this[this.dt760_072.F99ImpDColumn], this.dt760_072.F99ImpDColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.F99ImpDColumn];
                    this.SetField(ref objValue, value, this.dt760_072.F99ImpDColumn.ColumnName);
                    this[this.dt760_072.F99ImpDColumn] = objValue;
                }
            }

            public short FlagDedArt66c5
            {
                get { return this.GetFieldShort(this[this.dt760_072.FlagDedArt66c5Column], this.dt760_072.FlagDedArt66c5Column.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.FlagDedArt66c5Column];
                    this.SetField(ref objValue, value, this.dt760_072.FlagDedArt66c5Column.ColumnName);
                    this[this.dt760_072.FlagDedArt66c5Column] = objValue;
                }
            }

            public short FlagDedRegione
            {
                get { return this.GetFieldShort(this[this.dt760_072.FlagDedRegioneColumn], this.dt760_072.FlagDedRegioneColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.FlagDedRegioneColumn];
                    this.SetField(ref objValue, value, this.dt760_072.FlagDedRegioneColumn.ColumnName);
                    this[this.dt760_072.FlagDedRegioneColumn] = objValue;
                }
            }

            public string ForzaQuadro
            {
                get { return this.GetFieldString(this[this.dt760_072.ForzaQuadroColumn], this.dt760_072.ForzaQuadroColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.ForzaQuadroColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ForzaQuadroColumn.ColumnName);
                    this[this.dt760_072.ForzaQuadroColumn] = objValue;
                }
            }

            public long ImpCorrDiffAntInd
            {
                get { return this.GetFieldlong(this[this.dt760_072.ImpCorrDiffAntIndColumn], this.dt760_072.ImpCorrDiffAntIndColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ImpCorrDiffAntIndColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ImpCorrDiffAntIndColumn.ColumnName);
                    this[this.dt760_072.ImpCorrDiffAntIndColumn] = objValue;
                }
            }

            public long ImpDiffEsPrec
            {
                get { return this.GetFieldlong(this[this.dt760_072.ImpDiffEsPrecColumn], this.dt760_072.ImpDiffEsPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ImpDiffEsPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ImpDiffEsPrecColumn.ColumnName);
                    this[this.dt760_072.ImpDiffEsPrecColumn] = objValue;
                }
            }

            public long ImpIndirEsPrec
            {
                get { return this.GetFieldlong(this[this.dt760_072.ImpIndirEsPrecColumn], this.dt760_072.ImpIndirEsPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ImpIndirEsPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ImpIndirEsPrecColumn.ColumnName);
                    this[this.dt760_072.ImpIndirEsPrecColumn] = objValue;
                }
            }

            public long ImuVersata
            {
                get { return this.GetFieldlong(this[this.dt760_072.ImuVersataColumn], this.dt760_072.ImuVersataColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ImuVersataColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ImuVersataColumn.ColumnName);
                    this[this.dt760_072.ImuVersataColumn] = objValue;
                }
            }

            public string IndAt
            {
                get { return this.GetFieldString(this[this.dt760_072.IndAtColumn], this.dt760_072.IndAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.IndAtColumn];
                    this.SetField(ref objValue, value, this.dt760_072.IndAtColumn.ColumnName);
                    this[this.dt760_072.IndAtColumn] = objValue;
                }
            }

            public decimal IntPassCanLeasing
            {
                get { return this.GetFieldDec(this[this.dt760_072.IntPassCanLeasingColumn], this.dt760_072.IntPassCanLeasingColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.IntPassCanLeasingColumn];
                    this.SetField(ref objValue, value, this.dt760_072.IntPassCanLeasingColumn.ColumnName);
                    this[this.dt760_072.IntPassCanLeasingColumn] = objValue;
                }
            }

            public decimal IntPassFinAltri
            {
                get { return this.GetFieldDec(this[this.dt760_072.IntPassFinAltriColumn], this.dt760_072.IntPassFinAltriColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.IntPassFinAltriColumn];
                    this.SetField(ref objValue, value, this.dt760_072.IntPassFinAltriColumn.ColumnName);
                    this[this.dt760_072.IntPassFinAltriColumn] = objValue;
                }
            }

            public decimal IntPassFinColl
            {
                get { return this.GetFieldDec(this[this.dt760_072.IntPassFinCollColumn], this.dt760_072.IntPassFinCollColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.IntPassFinCollColumn];
                    this.SetField(ref objValue, value, this.dt760_072.IntPassFinCollColumn.ColumnName);
                    this[this.dt760_072.IntPassFinCollColumn] = objValue;
                }
            }

            public decimal IntPassFinCont
            {
                get { return this.GetFieldDec(this[this.dt760_072.IntPassFinContColumn], this.dt760_072.IntPassFinContColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.IntPassFinContColumn];
                    this.SetField(ref objValue, value, this.dt760_072.IntPassFinContColumn.ColumnName);
                    this[this.dt760_072.IntPassFinContColumn] = objValue;
                }
            }

            public decimal IntPassFinControl
            {
                get { return this.GetFieldDec(this[this.dt760_072.IntPassFinControlColumn], this.dt760_072.IntPassFinControlColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.IntPassFinControlColumn];
                    this.SetField(ref objValue, value, this.dt760_072.IntPassFinControlColumn.ColumnName);
                    this[this.dt760_072.IntPassFinControlColumn] = objValue;
                }
            }

            public decimal IntPassFinSott
            {
                get { return this.GetFieldDec(this[this.dt760_072.IntPassFinSottColumn], this.dt760_072.IntPassFinSottColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.IntPassFinSottColumn];
                    this.SetField(ref objValue, value, this.dt760_072.IntPassFinSottColumn.ColumnName);
                    this[this.dt760_072.IntPassFinSottColumn] = objValue;
                }
            }

            public decimal IntPassImm
            {
                get { return this.GetFieldDec(this[this.dt760_072.IntPassImmColumn], this.dt760_072.IntPassImmColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.IntPassImmColumn];
                    this.SetField(ref objValue, value, this.dt760_072.IntPassImmColumn.ColumnName);
                    this[this.dt760_072.IntPassImmColumn] = objValue;
                }
            }

            public long MinusvEsenti
            {
                get { return this.GetFieldlong(this[this.dt760_072.MinusvEsentiColumn], this.dt760_072.MinusvEsentiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.MinusvEsentiColumn];
                    this.SetField(ref objValue, value, this.dt760_072.MinusvEsentiColumn.ColumnName);
                    this[this.dt760_072.MinusvEsentiColumn] = objValue;
                }
            }

            public long MinusvNeg
            {
                get { return this.GetFieldlong(this[this.dt760_072.MinusvNegColumn], this.dt760_072.MinusvNegColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.MinusvNegColumn];
                    this.SetField(ref objValue, value, this.dt760_072.MinusvNegColumn.ColumnName);
                    this[this.dt760_072.MinusvNegColumn] = objValue;
                }
            }

            public long NoROLFiscAum
            {
                get { return this.GetFieldlong(this[this.dt760_072.NoROLFiscAumColumn], this.dt760_072.NoROLFiscAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.NoROLFiscAumColumn];
                    this.SetField(ref objValue, value, this.dt760_072.NoROLFiscAumColumn.ColumnName);
                    this[this.dt760_072.NoROLFiscAumColumn] = objValue;
                }
            }

            public long NoROLFiscDim
            {
                get { return this.GetFieldlong(this[this.dt760_072.NoROLFiscDimColumn], this.dt760_072.NoROLFiscDimColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.NoROLFiscDimColumn];
                    this.SetField(ref objValue, value, this.dt760_072.NoROLFiscDimColumn.ColumnName);
                    this[this.dt760_072.NoROLFiscDimColumn] = objValue;
                }
            }

            public long OneriAltro
            {
                get { return this.GetFieldlong(this[this.dt760_072.OneriAltroColumn], this.dt760_072.OneriAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.OneriAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_072.OneriAltroColumn.ColumnName);
                    this[this.dt760_072.OneriAltroColumn] = objValue;
                }
            }

            public long OneriInded
            {
                get { return this.GetFieldlong(this[this.dt760_072.OneriIndedColumn], this.dt760_072.OneriIndedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.OneriIndedColumn];
                    this.SetField(ref objValue, value, this.dt760_072.OneriIndedColumn.ColumnName);
                    this[this.dt760_072.OneriIndedColumn] = objValue;
                }
            }

            public long P_Opere
            {
                get { return this.GetFieldlong(this[this.dt760_072.P_OpereColumn], this.dt760_072.P_OpereColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.P_OpereColumn];
                    this.SetField(ref objValue, value, this.dt760_072.P_OpereColumn.ColumnName);
                    this[this.dt760_072.P_OpereColumn] = objValue;
                }
            }

            public long P_Rimanenza
            {
                get { return this.GetFieldlong(this[this.dt760_072.P_RimanenzaColumn], this.dt760_072.P_RimanenzaColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.P_RimanenzaColumn];
                    this.SetField(ref objValue, value, this.dt760_072.P_RimanenzaColumn.ColumnName);
                    this[this.dt760_072.P_RimanenzaColumn] = objValue;
                }
            }

            public long P_SedeMan
            {
                get { return this.GetFieldlong(this[this.dt760_072.P_SedeManColumn], this.dt760_072.P_SedeManColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.P_SedeManColumn];
                    this.SetField(ref objValue, value, this.dt760_072.P_SedeManColumn.ColumnName);
                    this[this.dt760_072.P_SedeManColumn] = objValue;
                }
            }

            public long PatentBox_c2
            {
                get { return this.GetFieldlong(this[this.dt760_072.PatentBox_c2Column], this.dt760_072.PatentBox_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PatentBox_c2Column];
                    this.SetField(ref objValue, value, this.dt760_072.PatentBox_c2Column.ColumnName);
                    this[this.dt760_072.PatentBox_c2Column] = objValue;
                }
            }

            public long PatrimonioNetto
            {
                get { return this.GetFieldlong(this[this.dt760_072.PatrimonioNettoColumn], this.dt760_072.PatrimonioNettoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PatrimonioNettoColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PatrimonioNettoColumn.ColumnName);
                    this[this.dt760_072.PatrimonioNettoColumn] = objValue;
                }
            }

            public long PerdNoRil_Bil
            {
                get { return this.GetFieldlong(this[this.dt760_072.PerdNoRil_BilColumn], this.dt760_072.PerdNoRil_BilColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PerdNoRil_BilColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PerdNoRil_BilColumn.ColumnName);
                    this[this.dt760_072.PerdNoRil_BilColumn] = objValue;
                }
            }

            public long PerdNoRil_Fis
            {
                get { return this.GetFieldlong(this[this.dt760_072.PerdNoRil_FisColumn], this.dt760_072.PerdNoRil_FisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PerdNoRil_FisColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PerdNoRil_FisColumn.ColumnName);
                    this[this.dt760_072.PerdNoRil_FisColumn] = objValue;
                }
            }

            public long PerdPart_TOT
            {
                get { return this.GetFieldlong(this[this.dt760_072.PerdPart_TOTColumn], this.dt760_072.PerdPart_TOTColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PerdPart_TOTColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PerdPart_TOTColumn.ColumnName);
                    this[this.dt760_072.PerdPart_TOTColumn] = objValue;
                }
            }

            public long PerdPart_c1
            {
                get { return this.GetFieldlong(this[this.dt760_072.PerdPart_c1Column], this.dt760_072.PerdPart_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PerdPart_c1Column];
                    this.SetField(ref objValue, value, this.dt760_072.PerdPart_c1Column.ColumnName);
                    this[this.dt760_072.PerdPart_c1Column] = objValue;
                }
            }

            public long Perd_PNIres
            {
                get { return this.GetFieldlong(this[this.dt760_072.Perd_PNIresColumn], this.dt760_072.Perd_PNIresColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.Perd_PNIresColumn];
                    this.SetField(ref objValue, value, this.dt760_072.Perd_PNIresColumn.ColumnName);
                    this[this.dt760_072.Perd_PNIresColumn] = objValue;
                }
            }

            public long PerditaCrediti_Bil
            {
                get { return this.GetFieldlong(this[this.dt760_072.PerditaCrediti_BilColumn], this.dt760_072.PerditaCrediti_BilColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PerditaCrediti_BilColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PerditaCrediti_BilColumn.ColumnName);
                    this[this.dt760_072.PerditaCrediti_BilColumn] = objValue;
                }
            }

            public long PerditaCrediti_Fis
            {
                get { return this.GetFieldlong(this[this.dt760_072.PerditaCrediti_FisColumn], this.dt760_072.PerditaCrediti_FisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PerditaCrediti_FisColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PerditaCrediti_FisColumn.ColumnName);
                    this[this.dt760_072.PerditaCrediti_FisColumn] = objValue;
                }
            }

            public long PerditaEserc
            {
                get { return this.GetFieldlong(this[this.dt760_072.PerditaEsercColumn], this.dt760_072.PerditaEsercColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PerditaEsercColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PerditaEsercColumn.ColumnName);
                    this[this.dt760_072.PerditaEsercColumn] = objValue;
                }
            }

            public decimal PerditaLordo
            {
                get { return this.GetFieldDec(this[this.dt760_072.PerditaLordoColumn], this.dt760_072.PerditaLordoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PerditaLordoColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PerditaLordoColumn.ColumnName);
                    this[this.dt760_072.PerditaLordoColumn] = objValue;
                }
            }

            public long PlusvNoIrap
            {
                get { return this.GetFieldlong(this[this.dt760_072.PlusvNoIrapColumn], this.dt760_072.PlusvNoIrapColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PlusvNoIrapColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PlusvNoIrapColumn.ColumnName);
                    this[this.dt760_072.PlusvNoIrapColumn] = objValue;
                }
            }

            public long PlusvPartEs_BlackLis
            {
                get { return this.GetFieldlong(this[this.dt760_072.PlusvPartEs_BlackLisColumn], this.dt760_072.PlusvPartEs_BlackLisColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PlusvPartEs_BlackLisColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PlusvPartEs_BlackLisColumn.ColumnName);
                    this[this.dt760_072.PlusvPartEs_BlackLisColumn] = objValue;
                }
            }

            public long PlusvPartEs_DivSucc
            {
                get { return this.GetFieldlong(this[this.dt760_072.PlusvPartEs_DivSuccColumn], this.dt760_072.PlusvPartEs_DivSuccColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PlusvPartEs_DivSuccColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PlusvPartEs_DivSuccColumn.ColumnName);
                    this[this.dt760_072.PlusvPartEs_DivSuccColumn] = objValue;
                }
            }

            public long PlusvPatr
            {
                get { return this.GetFieldlong(this[this.dt760_072.PlusvPatrColumn], this.dt760_072.PlusvPatrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.PlusvPatrColumn];
                    this.SetField(ref objValue, value, this.dt760_072.PlusvPatrColumn.ColumnName);
                    this[this.dt760_072.PlusvPatrColumn] = objValue;
                }
            }

            public string ProAt
            {
                get { return this.GetFieldString(this[this.dt760_072.ProAtColumn], this.dt760_072.ProAtColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.ProAtColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProAtColumn.ColumnName);
                    this[this.dt760_072.ProAtColumn] = objValue;
                }
            }

            public decimal ProvDivImpAltri
            {
                get { return this.GetFieldDec(this[this.dt760_072.ProvDivImpAltriColumn], this.dt760_072.ProvDivImpAltriColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProvDivImpAltriColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvDivImpAltriColumn.ColumnName);
                    this[this.dt760_072.ProvDivImpAltriColumn] = objValue;
                }
            }

            public decimal ProvDivImpColl
            {
                get { return this.GetFieldDec(this[this.dt760_072.ProvDivImpCollColumn], this.dt760_072.ProvDivImpCollColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProvDivImpCollColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvDivImpCollColumn.ColumnName);
                    this[this.dt760_072.ProvDivImpCollColumn] = objValue;
                }
            }

            public decimal ProvDivImpCont
            {
                get { return this.GetFieldDec(this[this.dt760_072.ProvDivImpContColumn], this.dt760_072.ProvDivImpContColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProvDivImpContColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvDivImpContColumn.ColumnName);
                    this[this.dt760_072.ProvDivImpContColumn] = objValue;
                }
            }

            public decimal ProvDivImpControl
            {
                get { return this.GetFieldDec(this[this.dt760_072.ProvDivImpControlColumn], this.dt760_072.ProvDivImpControlColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProvDivImpControlColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvDivImpControlColumn.ColumnName);
                    this[this.dt760_072.ProvDivImpControlColumn] = objValue;
                }
            }

            public decimal ProvDivImpSott
            {
                get { return this.GetFieldDec(this[this.dt760_072.ProvDivImpSottColumn], this.dt760_072.ProvDivImpSottColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProvDivImpSottColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvDivImpSottColumn.ColumnName);
                    this[this.dt760_072.ProvDivImpSottColumn] = objValue;
                }
            }

            public long ProvImmNoStrum
            {
                get { return this.GetFieldlong(this[this.dt760_072.ProvImmNoStrumColumn], this.dt760_072.ProvImmNoStrumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProvImmNoStrumColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvImmNoStrumColumn.ColumnName);
                    this[this.dt760_072.ProvImmNoStrumColumn] = objValue;
                }
            }

            public long ProvNoCompAltro
            {
                get { return this.GetFieldlong(this[this.dt760_072.ProvNoCompAltroColumn], this.dt760_072.ProvNoCompAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProvNoCompAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvNoCompAltroColumn.ColumnName);
                    this[this.dt760_072.ProvNoCompAltroColumn] = objValue;
                }
            }

            public decimal ProvPart
            {
                get { return this.GetFieldDec(this[this.dt760_072.ProvPartColumn], this.dt760_072.ProvPartColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProvPartColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvPartColumn.ColumnName);
                    this[this.dt760_072.ProvPartColumn] = objValue;
                }
            }

            public short Provenienza
            {
                get { return this.GetFieldShort(this[this.dt760_072.ProvenienzaColumn], this.dt760_072.ProvenienzaColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.ProvenienzaColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ProvenienzaColumn.ColumnName);
                    this[this.dt760_072.ProvenienzaColumn] = objValue;
                }
            }

            public long ProventiC1
            {
                get { return this.GetFieldlong(this[this.dt760_072.ProventiC1Column], this.dt760_072.ProventiC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ProventiC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.ProventiC1Column.ColumnName);
                    this[this.dt760_072.ProventiC1Column] = objValue;
                }
            }

            public string QuadroChiuso
            {
                get { return this.GetFieldString(this[this.dt760_072.QuadroChiusoColumn], this.dt760_072.QuadroChiusoColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.QuadroChiusoColumn];
                    this.SetField(ref objValue, value, this.dt760_072.QuadroChiusoColumn.ColumnName);
                    this[this.dt760_072.QuadroChiusoColumn] = objValue;
                }
            }

            public long QuoLeaseBk_03
            {
                get { return this.GetFieldlong(this[this.dt760_072.QuoLeaseBk_03Column], this.dt760_072.QuoLeaseBk_03Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.QuoLeaseBk_03Column];
                    this.SetField(ref objValue, value, this.dt760_072.QuoLeaseBk_03Column.ColumnName);
                    this[this.dt760_072.QuoLeaseBk_03Column] = objValue;
                }
            }

            public long QuoLeaseBk_04
            {
                get { return this.GetFieldlong(this[this.dt760_072.QuoLeaseBk_04Column], this.dt760_072.QuoLeaseBk_04Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.QuoLeaseBk_04Column];
                    this.SetField(ref objValue, value, this.dt760_072.QuoLeaseBk_04Column.ColumnName);
                    this[this.dt760_072.QuoLeaseBk_04Column] = objValue;
                }
            }

            public long QuoPlusvCess
            {
                get { return this.GetFieldlong(this[this.dt760_072.QuoPlusvCessColumn], this.dt760_072.QuoPlusvCessColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.QuoPlusvCessColumn];
                    this.SetField(ref objValue, value, this.dt760_072.QuoPlusvCessColumn.ColumnName);
                    this[this.dt760_072.QuoPlusvCessColumn] = objValue;
                }
            }

            public long RedPartAltroMin
            {
                get { return this.GetFieldlong(this[this.dt760_072.RedPartAltroMinColumn], this.dt760_072.RedPartAltroMinColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RedPartAltroMinColumn];
                    this.SetField(ref objValue, value, this.dt760_072.RedPartAltroMinColumn.ColumnName);
                    this[this.dt760_072.RedPartAltroMinColumn] = objValue;
                }
            }

            public long ReddEsenteAltro
            {
                get { return this.GetFieldlong(this[this.dt760_072.ReddEsenteAltroColumn], this.dt760_072.ReddEsenteAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ReddEsenteAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ReddEsenteAltroColumn.ColumnName);
                    this[this.dt760_072.ReddEsenteAltroColumn] = objValue;
                }
            }

            public long ReddPartAltro
            {
                get { return this.GetFieldlong(this[this.dt760_072.ReddPartAltroColumn], this.dt760_072.ReddPartAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ReddPartAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_072.ReddPartAltroColumn.ColumnName);
                    this[this.dt760_072.ReddPartAltroColumn] = objValue;
                }
            }

            public long ReddTrust_c1
            {
                get { return this.GetFieldlong(this[this.dt760_072.ReddTrust_c1Column], this.dt760_072.ReddTrust_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.ReddTrust_c1Column];
                    this.SetField(ref objValue, value, this.dt760_072.ReddTrust_c1Column.ColumnName);
                    this[this.dt760_072.ReddTrust_c1Column] = objValue;
                }
            }

            public long RicAltro
            {
                get { return this.GetFieldlong(this[this.dt760_072.RicAltroColumn], this.dt760_072.RicAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RicAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_072.RicAltroColumn.ColumnName);
                    this[this.dt760_072.RicAltroColumn] = objValue;
                }
            }

            public long RicProvAttIst_S25
            {
                get { return this.GetFieldlong(this[this.dt760_072.RicProvAttIst_S25Column], this.dt760_072.RicProvAttIst_S25Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RicProvAttIst_S25Column];
                    this.SetField(ref objValue, value, this.dt760_072.RicProvAttIst_S25Column.ColumnName);
                    this[this.dt760_072.RicProvAttIst_S25Column] = objValue;
                }
            }

            public long RicProv_S24
            {
                get { return this.GetFieldlong(this[this.dt760_072.RicProv_S24Column], this.dt760_072.RicProv_S24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RicProv_S24Column];
                    this.SetField(ref objValue, value, this.dt760_072.RicProv_S24Column.ColumnName);
                    this[this.dt760_072.RicProv_S24Column] = objValue;
                }
            }

            public decimal RicVendPrest
            {
                get { return this.GetFieldDec(this[this.dt760_072.RicVendPrestColumn], this.dt760_072.RicVendPrestColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RicVendPrestColumn];
                    this.SetField(ref objValue, value, this.dt760_072.RicVendPrestColumn.ColumnName);
                    this[this.dt760_072.RicVendPrestColumn] = objValue;
                }
            }

            public long Rim92_92b_93_94
            {
                get { return this.GetFieldlong(this[this.dt760_072.Rim92_92b_93_94Column], this.dt760_072.Rim92_92b_93_94Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.Rim92_92b_93_94Column];
                    this.SetField(ref objValue, value, this.dt760_072.Rim92_92b_93_94Column.ColumnName);
                    this[this.dt760_072.Rim92_92b_93_94Column] = objValue;
                }
            }

            public long RimanOp_SP_ENC
            {
                get { return this.GetFieldlong(this[this.dt760_072.RimanOp_SP_ENCColumn], this.dt760_072.RimanOp_SP_ENCColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RimanOp_SP_ENCColumn];
                    this.SetField(ref objValue, value, this.dt760_072.RimanOp_SP_ENCColumn.ColumnName);
                    this[this.dt760_072.RimanOp_SP_ENCColumn] = objValue;
                }
            }

            public long RimanenzaSC_SP
            {
                get { return this.GetFieldlong(this[this.dt760_072.RimanenzaSC_SPColumn], this.dt760_072.RimanenzaSC_SPColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RimanenzaSC_SPColumn];
                    this.SetField(ref objValue, value, this.dt760_072.RimanenzaSC_SPColumn.ColumnName);
                    this[this.dt760_072.RimanenzaSC_SPColumn] = objValue;
                }
            }

            public long RisSinistriAltro
            {
                get { return this.GetFieldlong(this[this.dt760_072.RisSinistriAltroColumn], this.dt760_072.RisSinistriAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RisSinistriAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_072.RisSinistriAltroColumn.ColumnName);
                    this[this.dt760_072.RisSinistriAltroColumn] = objValue;
                }
            }

            public long RisSinistriC3
            {
                get { return this.GetFieldlong(this[this.dt760_072.RisSinistriC3Column], this.dt760_072.RisSinistriC3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RisSinistriC3Column];
                    this.SetField(ref objValue, value, this.dt760_072.RisSinistriC3Column.ColumnName);
                    this[this.dt760_072.RisSinistriC3Column] = objValue;
                }
            }

            public long RisSinistriPerPrec
            {
                get { return this.GetFieldlong(this[this.dt760_072.RisSinistriPerPrecColumn], this.dt760_072.RisSinistriPerPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RisSinistriPerPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_072.RisSinistriPerPrecColumn.ColumnName);
                    this[this.dt760_072.RisSinistriPerPrecColumn] = objValue;
                }
            }

            public long RisTecniche_c3
            {
                get { return this.GetFieldlong(this[this.dt760_072.RisTecniche_c3Column], this.dt760_072.RisTecniche_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RisTecniche_c3Column];
                    this.SetField(ref objValue, value, this.dt760_072.RisTecniche_c3Column.ColumnName);
                    this[this.dt760_072.RisTecniche_c3Column] = objValue;
                }
            }

            public decimal RitAttC1
            {
                get { return this.GetFieldDec(this[this.dt760_072.RitAttC1Column], this.dt760_072.RitAttC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RitAttC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.RitAttC1Column.ColumnName);
                    this[this.dt760_072.RitAttC1Column] = objValue;
                }
            }

            public decimal RitBonifici
            {
                get { return this.GetFieldDec(this[this.dt760_072.RitBonificiColumn], this.dt760_072.RitBonificiColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RitBonificiColumn];
                    this.SetField(ref objValue, value, this.dt760_072.RitBonificiColumn.ColumnName);
                    this[this.dt760_072.RitBonificiColumn] = objValue;
                }
            }

            public decimal RitPrecC1
            {
                get { return this.GetFieldDec(this[this.dt760_072.RitPrecC1Column], this.dt760_072.RitPrecC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RitPrecC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.RitPrecC1Column.ColumnName);
                    this[this.dt760_072.RitPrecC1Column] = objValue;
                }
            }

            public decimal RitProvC1
            {
                get { return this.GetFieldDec(this[this.dt760_072.RitProvC1Column], this.dt760_072.RitProvC1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.RitProvC1Column];
                    this.SetField(ref objValue, value, this.dt760_072.RitProvC1Column.ColumnName);
                    this[this.dt760_072.RitProvC1Column] = objValue;
                }
            }

            public long SinistriAltro
            {
                get { return this.GetFieldlong(this[this.dt760_072.SinistriAltroColumn], this.dt760_072.SinistriAltroColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SinistriAltroColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SinistriAltroColumn.ColumnName);
                    this[this.dt760_072.SinistriAltroColumn] = objValue;
                }
            }

            public long SinistriC3
            {
                get { return this.GetFieldlong(this[this.dt760_072.SinistriC3Column], this.dt760_072.SinistriC3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SinistriC3Column];
                    this.SetField(ref objValue, value, this.dt760_072.SinistriC3Column.ColumnName);
                    this[this.dt760_072.SinistriC3Column] = objValue;
                }
            }

            public long Sinistri_c2
            {
                get { return this.GetFieldlong(this[this.dt760_072.Sinistri_c2Column], this.dt760_072.Sinistri_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.Sinistri_c2Column];
                    this.SetField(ref objValue, value, this.dt760_072.Sinistri_c2Column.ColumnName);
                    this[this.dt760_072.Sinistri_c2Column] = objValue;
                }
            }

            public short SpEccQuoDed_Flag
            {
                get { return this.GetFieldShort(this[this.dt760_072.SpEccQuoDed_FlagColumn], this.dt760_072.SpEccQuoDed_FlagColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.SpEccQuoDed_FlagColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpEccQuoDed_FlagColumn.ColumnName);
                    this[this.dt760_072.SpEccQuoDed_FlagColumn] = objValue;
                }
            }

            public long SpEccQuotaDed
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpEccQuotaDedColumn], this.dt760_072.SpEccQuotaDedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpEccQuotaDedColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpEccQuotaDedColumn.ColumnName);
                    this[this.dt760_072.SpEccQuotaDedColumn] = objValue;
                }
            }

            public long SpNewCostEsCorr
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpNewCostEsCorrColumn], this.dt760_072.SpNewCostEsCorrColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpNewCostEsCorrColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpNewCostEsCorrColumn.ColumnName);
                    this[this.dt760_072.SpNewCostEsCorrColumn] = objValue;
                }
            }

            public long SpNewCostEsPrec
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpNewCostEsPrecColumn], this.dt760_072.SpNewCostEsPrecColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpNewCostEsPrecColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpNewCostEsPrecColumn.ColumnName);
                    this[this.dt760_072.SpNewCostEsPrecColumn] = objValue;
                }
            }

            public long SpeAlb
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpeAlbColumn], this.dt760_072.SpeAlbColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpeAlbColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpeAlbColumn.ColumnName);
                    this[this.dt760_072.SpeAlbColumn] = objValue;
                }
            }

            public long SpeDedParziale
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpeDedParzialeColumn], this.dt760_072.SpeDedParzialeColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpeDedParzialeColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpeDedParzialeColumn.ColumnName);
                    this[this.dt760_072.SpeDedParzialeColumn] = objValue;
                }
            }

            public long SpeImmobili
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpeImmobiliColumn], this.dt760_072.SpeImmobiliColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpeImmobiliColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpeImmobiliColumn.ColumnName);
                    this[this.dt760_072.SpeImmobiliColumn] = objValue;
                }
            }

            public long SpeRappDed100
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpeRappDed100Column], this.dt760_072.SpeRappDed100Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpeRappDed100Column];
                    this.SetField(ref objValue, value, this.dt760_072.SpeRappDed100Column.ColumnName);
                    this[this.dt760_072.SpeRappDed100Column] = objValue;
                }
            }

            public long SpeRappInded
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpeRappIndedColumn], this.dt760_072.SpeRappIndedColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpeRappIndedColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpeRappIndedColumn.ColumnName);
                    this[this.dt760_072.SpeRappIndedColumn] = objValue;
                }
            }

            public long SpeTrasfContab
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpeTrasfContabColumn], this.dt760_072.SpeTrasfContabColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpeTrasfContabColumn];
                    this.SetField(ref objValue, value, this.dt760_072.SpeTrasfContabColumn.ColumnName);
                    this[this.dt760_072.SpeTrasfContabColumn] = objValue;
                }
            }

            public long SpeseArt164
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpeseArt164Column], this.dt760_072.SpeseArt164Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpeseArt164Column];
                    this.SetField(ref objValue, value, this.dt760_072.SpeseArt164Column.ColumnName);
                    this[this.dt760_072.SpeseArt164Column] = objValue;
                }
            }

            public long SpeseCompNeg_S26
            {
                get { return this.GetFieldlong(this[this.dt760_072.SpeseCompNeg_S26Column], this.dt760_072.SpeseCompNeg_S26Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.SpeseCompNeg_S26Column];
                    this.SetField(ref objValue, value, this.dt760_072.SpeseCompNeg_S26Column.ColumnName);
                    this[this.dt760_072.SpeseCompNeg_S26Column] = objValue;
                }
            }

            public string Sys_NumArc
            {
                get { return this.GetFieldString(this[this.dt760_072.Sys_NumArcColumn], this.dt760_072.Sys_NumArcColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.Sys_NumArcColumn];
                    this.SetField(ref objValue, value, this.dt760_072.Sys_NumArcColumn.ColumnName);
                    this[this.dt760_072.Sys_NumArcColumn] = objValue;
                }
            }

            public int Sys_NumDic
            {
                get { return this.GetFieldInt(this[this.dt760_072.Sys_NumDicColumn], this.dt760_072.Sys_NumDicColumn.ColumnName); }
                set
                {
                    object objValue = this[this.dt760_072.Sys_NumDicColumn];
                    this.SetField(ref objValue, value, this.dt760_072.Sys_NumDicColumn.ColumnName);
                    this[this.dt760_072.Sys_NumDicColumn] = objValue;
                }
            }

            public decimal TitIscrAttCirc
            {
                get { return this.GetFieldDec(this[this.dt760_072.TitIscrAttCircColumn], this.dt760_072.TitIscrAttCircColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.TitIscrAttCircColumn];
                    this.SetField(ref objValue, value, this.dt760_072.TitIscrAttCircColumn.ColumnName);
                    this[this.dt760_072.TitIscrAttCircColumn] = objValue;
                }
            }

            public decimal TitIscrImp
            {
                get { return this.GetFieldDec(this[this.dt760_072.TitIscrImpColumn], this.dt760_072.TitIscrImpColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.TitIscrImpColumn];
                    this.SetField(ref objValue, value, this.dt760_072.TitIscrImpColumn.ColumnName);
                    this[this.dt760_072.TitIscrImpColumn] = objValue;
                }
            }

            public long TotOnPas
            {
                get { return this.GetFieldlong(this[this.dt760_072.TotOnPasColumn], this.dt760_072.TotOnPasColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.TotOnPasColumn];
                    this.SetField(ref objValue, value, this.dt760_072.TotOnPasColumn.ColumnName);
                    this[this.dt760_072.TotOnPasColumn] = objValue;
                }
            }

            public long TotRicComp
            {
                get { return this.GetFieldlong(this[this.dt760_072.TotRicCompColumn], this.dt760_072.TotRicCompColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.TotRicCompColumn];
                    this.SetField(ref objValue, value, this.dt760_072.TotRicCompColumn.ColumnName);
                    this[this.dt760_072.TotRicCompColumn] = objValue;
                }
            }

            public long TotRicNoTas
            {
                get { return this.GetFieldlong(this[this.dt760_072.TotRicNoTasColumn], this.dt760_072.TotRicNoTasColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.TotRicNoTasColumn];
                    this.SetField(ref objValue, value, this.dt760_072.TotRicNoTasColumn.ColumnName);
                    this[this.dt760_072.TotRicNoTasColumn] = objValue;
                }
            }

            public decimal TrasfAz
            {
                get { return this.GetFieldDec(this[this.dt760_072.TrasfAzColumn], this.dt760_072.TrasfAzColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.TrasfAzColumn];
                    this.SetField(ref objValue, value, this.dt760_072.TrasfAzColumn.ColumnName);
                    this[this.dt760_072.TrasfAzColumn] = objValue;
                }
            }

            public long UtiPar
            {
                get { return this.GetFieldlong(this[this.dt760_072.UtiParColumn], this.dt760_072.UtiParColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.UtiParColumn];
                    this.SetField(ref objValue, value, this.dt760_072.UtiParColumn.ColumnName);
                    this[this.dt760_072.UtiParColumn] = objValue;
                }
            }

            public long UtiTraspUnico
            {
                get { return this.GetFieldlong(this[this.dt760_072.UtiTraspUnicoColumn], this.dt760_072.UtiTraspUnicoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.UtiTraspUnicoColumn];
                    this.SetField(ref objValue, value, this.dt760_072.UtiTraspUnicoColumn.ColumnName);
                    this[this.dt760_072.UtiTraspUnicoColumn] = objValue;
                }
            }

            public long Util95c6
            {
                get { return this.GetFieldlong(this[this.dt760_072.Util95c6Column], this.dt760_072.Util95c6Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.Util95c6Column];
                    this.SetField(ref objValue, value, this.dt760_072.Util95c6Column.ColumnName);
                    this[this.dt760_072.Util95c6Column] = objValue;
                }
            }

            public long UtilFondo_Bil
            {
                get { return this.GetFieldlong(this[this.dt760_072.UtilFondo_BilColumn], this.dt760_072.UtilFondo_BilColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.UtilFondo_BilColumn];
                    this.SetField(ref objValue, value, this.dt760_072.UtilFondo_BilColumn.ColumnName);
                    this[this.dt760_072.UtilFondo_BilColumn] = objValue;
                }
            }

            public long UtileEserc
            {
                get { return this.GetFieldlong(this[this.dt760_072.UtileEsercColumn], this.dt760_072.UtileEsercColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.UtileEsercColumn];
                    this.SetField(ref objValue, value, this.dt760_072.UtileEsercColumn.ColumnName);
                    this[this.dt760_072.UtileEsercColumn] = objValue;
                }
            }

            public decimal UtileLordo
            {
                get { return this.GetFieldDec(this[this.dt760_072.UtileLordoColumn], this.dt760_072.UtileLordoColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.UtileLordoColumn];
                    this.SetField(ref objValue, value, this.dt760_072.UtileLordoColumn.ColumnName);
                    this[this.dt760_072.UtileLordoColumn] = objValue;
                }
            }

            public long VarAumVal01
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal01Column], this.dt760_072.VarAumVal01Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal01Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal01Column.ColumnName);
                    this[this.dt760_072.VarAumVal01Column] = objValue;
                }
            }

            public long VarAumVal03
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal03Column], this.dt760_072.VarAumVal03Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal03Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal03Column.ColumnName);
                    this[this.dt760_072.VarAumVal03Column] = objValue;
                }
            }

            public long VarAumVal04
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal04Column], this.dt760_072.VarAumVal04Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal04Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal04Column.ColumnName);
                    this[this.dt760_072.VarAumVal04Column] = objValue;
                }
            }

            public long VarAumVal05
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal05Column], this.dt760_072.VarAumVal05Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal05Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal05Column.ColumnName);
                    this[this.dt760_072.VarAumVal05Column] = objValue;
                }
            }

            public long VarAumVal06
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal06Column], this.dt760_072.VarAumVal06Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal06Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal06Column.ColumnName);
                    this[this.dt760_072.VarAumVal06Column] = objValue;
                }
            }

            public long VarAumVal07
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal07Column], this.dt760_072.VarAumVal07Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal07Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal07Column.ColumnName);
                    this[this.dt760_072.VarAumVal07Column] = objValue;
                }
            }

            public long VarAumVal08
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal08Column], this.dt760_072.VarAumVal08Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal08Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal08Column.ColumnName);
                    this[this.dt760_072.VarAumVal08Column] = objValue;
                }
            }

            public long VarAumVal10
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal10Column], this.dt760_072.VarAumVal10Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal10Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal10Column.ColumnName);
                    this[this.dt760_072.VarAumVal10Column] = objValue;
                }
            }

            public long VarAumVal11
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal11Column], this.dt760_072.VarAumVal11Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal11Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal11Column.ColumnName);
                    this[this.dt760_072.VarAumVal11Column] = objValue;
                }
            }

            public long VarAumVal13
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal13Column], this.dt760_072.VarAumVal13Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal13Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal13Column.ColumnName);
                    this[this.dt760_072.VarAumVal13Column] = objValue;
                }
            }

            public long VarAumVal14
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal14Column], this.dt760_072.VarAumVal14Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal14Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal14Column.ColumnName);
                    this[this.dt760_072.VarAumVal14Column] = objValue;
                }
            }

            public long VarAumVal15
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal15Column], this.dt760_072.VarAumVal15Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal15Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal15Column.ColumnName);
                    this[this.dt760_072.VarAumVal15Column] = objValue;
                }
            }

            public long VarAumVal16
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal16Column], this.dt760_072.VarAumVal16Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal16Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal16Column.ColumnName);
                    this[this.dt760_072.VarAumVal16Column] = objValue;
                }
            }

            public long VarAumVal17
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal17Column], this.dt760_072.VarAumVal17Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal17Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal17Column.ColumnName);
                    this[this.dt760_072.VarAumVal17Column] = objValue;
                }
            }

            public long VarAumVal18
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal18Column], this.dt760_072.VarAumVal18Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal18Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal18Column.ColumnName);
                    this[this.dt760_072.VarAumVal18Column] = objValue;
                }
            }

            public long VarAumVal24
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal24Column], this.dt760_072.VarAumVal24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal24Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal24Column.ColumnName);
                    this[this.dt760_072.VarAumVal24Column] = objValue;
                }
            }

            public long VarAumVal25
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal25Column], this.dt760_072.VarAumVal25Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal25Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal25Column.ColumnName);
                    this[this.dt760_072.VarAumVal25Column] = objValue;
                }
            }

            public long VarAumVal29
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal29Column], this.dt760_072.VarAumVal29Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal29Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal29Column.ColumnName);
                    this[this.dt760_072.VarAumVal29Column] = objValue;
                }
            }

            public long VarAumVal30
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal30Column], this.dt760_072.VarAumVal30Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal30Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal30Column.ColumnName);
                    this[this.dt760_072.VarAumVal30Column] = objValue;
                }
            }

            public long VarAumVal31
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal31Column], this.dt760_072.VarAumVal31Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal31Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal31Column.ColumnName);
                    this[this.dt760_072.VarAumVal31Column] = objValue;
                }
            }

            public long VarAumVal32
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal32Column], this.dt760_072.VarAumVal32Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal32Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal32Column.ColumnName);
                    this[this.dt760_072.VarAumVal32Column] = objValue;
                }
            }

            public long VarAumVal33
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal33Column], this.dt760_072.VarAumVal33Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal33Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal33Column.ColumnName);
                    this[this.dt760_072.VarAumVal33Column] = objValue;
                }
            }

            public long VarAumVal34
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal34Column], this.dt760_072.VarAumVal34Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal34Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal34Column.ColumnName);
                    this[this.dt760_072.VarAumVal34Column] = objValue;
                }
            }

            public long VarAumVal35
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal35Column], this.dt760_072.VarAumVal35Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal35Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal35Column.ColumnName);
                    this[this.dt760_072.VarAumVal35Column] = objValue;
                }
            }

            public long VarAumVal39
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal39Column], this.dt760_072.VarAumVal39Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal39Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal39Column.ColumnName);
                    this[this.dt760_072.VarAumVal39Column] = objValue;
                }
            }

            public long VarAumVal40
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal40Column], this.dt760_072.VarAumVal40Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal40Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal40Column.ColumnName);
                    this[this.dt760_072.VarAumVal40Column] = objValue;
                }
            }

            public long VarAumVal42
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal42Column], this.dt760_072.VarAumVal42Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal42Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal42Column.ColumnName);
                    this[this.dt760_072.VarAumVal42Column] = objValue;
                }
            }

            public long VarAumVal43
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal43Column], this.dt760_072.VarAumVal43Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal43Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal43Column.ColumnName);
                    this[this.dt760_072.VarAumVal43Column] = objValue;
                }
            }

            public long VarAumVal44
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal44Column], this.dt760_072.VarAumVal44Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal44Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal44Column.ColumnName);
                    this[this.dt760_072.VarAumVal44Column] = objValue;
                }
            }

            public long VarAumVal47
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal47Column], this.dt760_072.VarAumVal47Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal47Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal47Column.ColumnName);
                    this[this.dt760_072.VarAumVal47Column] = objValue;
                }
            }

            public long VarAumVal48
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal48Column], this.dt760_072.VarAumVal48Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal48Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal48Column.ColumnName);
                    this[this.dt760_072.VarAumVal48Column] = objValue;
                }
            }

            public long VarAumVal49
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal49Column], this.dt760_072.VarAumVal49Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal49Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal49Column.ColumnName);
                    this[this.dt760_072.VarAumVal49Column] = objValue;
                }
            }

            public long VarAumVal50
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal50Column], this.dt760_072.VarAumVal50Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal50Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal50Column.ColumnName);
                    this[this.dt760_072.VarAumVal50Column] = objValue;
                }
            }

            public long VarAumVal56
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal56Column], this.dt760_072.VarAumVal56Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal56Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal56Column.ColumnName);
                    this[this.dt760_072.VarAumVal56Column] = objValue;
                }
            }

            public long VarAumVal57
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal57Column], this.dt760_072.VarAumVal57Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal57Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal57Column.ColumnName);
                    this[this.dt760_072.VarAumVal57Column] = objValue;
                }
            }

            public long VarAumVal58
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal58Column], this.dt760_072.VarAumVal58Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal58Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal58Column.ColumnName);
                    this[this.dt760_072.VarAumVal58Column] = objValue;
                }
            }

            public long VarAumVal59
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal59Column], this.dt760_072.VarAumVal59Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal59Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal59Column.ColumnName);
                    this[this.dt760_072.VarAumVal59Column] = objValue;
                }
            }

            public long VarAumVal60
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal60Column], this.dt760_072.VarAumVal60Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal60Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal60Column.ColumnName);
                    this[this.dt760_072.VarAumVal60Column] = objValue;
                }
            }

            public long VarAumVal67
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal67Column], this.dt760_072.VarAumVal67Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal67Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal67Column.ColumnName);
                    this[this.dt760_072.VarAumVal67Column] = objValue;
                }
            }

            public long VarAumVal69
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal69Column], this.dt760_072.VarAumVal69Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal69Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal69Column.ColumnName);
                    this[this.dt760_072.VarAumVal69Column] = objValue;
                }
            }

            public long VarAumVal70
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal70Column], this.dt760_072.VarAumVal70Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal70Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal70Column.ColumnName);
                    this[this.dt760_072.VarAumVal70Column] = objValue;
                }
            }

            public long VarAumVal71
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarAumVal71Column], this.dt760_072.VarAumVal71Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarAumVal71Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarAumVal71Column.ColumnName);
                    this[this.dt760_072.VarAumVal71Column] = objValue;
                }
            }

            public long VarDimVal01
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal01Column], this.dt760_072.VarDimVal01Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal01Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal01Column.ColumnName);
                    this[this.dt760_072.VarDimVal01Column] = objValue;
                }
            }

            public long VarDimVal02
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal02Column], this.dt760_072.VarDimVal02Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal02Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal02Column.ColumnName);
                    this[this.dt760_072.VarDimVal02Column] = objValue;
                }
            }

            public long VarDimVal04
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal04Column], this.dt760_072.VarDimVal04Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal04Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal04Column.ColumnName);
                    this[this.dt760_072.VarDimVal04Column] = objValue;
                }
            }

            public long VarDimVal05
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal05Column], this.dt760_072.VarDimVal05Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal05Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal05Column.ColumnName);
                    this[this.dt760_072.VarDimVal05Column] = objValue;
                }
            }

            public long VarDimVal11
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal11Column], this.dt760_072.VarDimVal11Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal11Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal11Column.ColumnName);
                    this[this.dt760_072.VarDimVal11Column] = objValue;
                }
            }

            public long VarDimVal14
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal14Column], this.dt760_072.VarDimVal14Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal14Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal14Column.ColumnName);
                    this[this.dt760_072.VarDimVal14Column] = objValue;
                }
            }

            public long VarDimVal15
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal15Column], this.dt760_072.VarDimVal15Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal15Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal15Column.ColumnName);
                    this[this.dt760_072.VarDimVal15Column] = objValue;
                }
            }

            public long VarDimVal16
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal16Column], this.dt760_072.VarDimVal16Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal16Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal16Column.ColumnName);
                    this[this.dt760_072.VarDimVal16Column] = objValue;
                }
            }

            public long VarDimVal17
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal17Column], this.dt760_072.VarDimVal17Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal17Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal17Column.ColumnName);
                    this[this.dt760_072.VarDimVal17Column] = objValue;
                }
            }

            public long VarDimVal18
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal18Column], this.dt760_072.VarDimVal18Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal18Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal18Column.ColumnName);
                    this[this.dt760_072.VarDimVal18Column] = objValue;
                }
            }

            public long VarDimVal19
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal19Column], this.dt760_072.VarDimVal19Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal19Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal19Column.ColumnName);
                    this[this.dt760_072.VarDimVal19Column] = objValue;
                }
            }

            public long VarDimVal20
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal20Column], this.dt760_072.VarDimVal20Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal20Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal20Column.ColumnName);
                    this[this.dt760_072.VarDimVal20Column] = objValue;
                }
            }

            public long VarDimVal21
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal21Column], this.dt760_072.VarDimVal21Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal21Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal21Column.ColumnName);
                    this[this.dt760_072.VarDimVal21Column] = objValue;
                }
            }

            public long VarDimVal22
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal22Column], this.dt760_072.VarDimVal22Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal22Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal22Column.ColumnName);
                    this[this.dt760_072.VarDimVal22Column] = objValue;
                }
            }

            public long VarDimVal24
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal24Column], this.dt760_072.VarDimVal24Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal24Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal24Column.ColumnName);
                    this[this.dt760_072.VarDimVal24Column] = objValue;
                }
            }

            public long VarDimVal25
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal25Column], this.dt760_072.VarDimVal25Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal25Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal25Column.ColumnName);
                    this[this.dt760_072.VarDimVal25Column] = objValue;
                }
            }

            public long VarDimVal26
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal26Column], this.dt760_072.VarDimVal26Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal26Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal26Column.ColumnName);
                    this[this.dt760_072.VarDimVal26Column] = objValue;
                }
            }

            public long VarDimVal30
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal30Column], this.dt760_072.VarDimVal30Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal30Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal30Column.ColumnName);
                    this[this.dt760_072.VarDimVal30Column] = objValue;
                }
            }

            public long VarDimVal31
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal31Column], this.dt760_072.VarDimVal31Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal31Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal31Column.ColumnName);
                    this[this.dt760_072.VarDimVal31Column] = objValue;
                }
            }

            public long VarDimVal32
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal32Column], this.dt760_072.VarDimVal32Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal32Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal32Column.ColumnName);
                    this[this.dt760_072.VarDimVal32Column] = objValue;
                }
            }

            public long VarDimVal34
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal34Column], this.dt760_072.VarDimVal34Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal34Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal34Column.ColumnName);
                    this[this.dt760_072.VarDimVal34Column] = objValue;
                }
            }

            public long VarDimVal37
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal37Column], this.dt760_072.VarDimVal37Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal37Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal37Column.ColumnName);
                    this[this.dt760_072.VarDimVal37Column] = objValue;
                }
            }

            public long VarDimVal40
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal40Column], this.dt760_072.VarDimVal40Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal40Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal40Column.ColumnName);
                    this[this.dt760_072.VarDimVal40Column] = objValue;
                }
            }

            public long VarDimVal42
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal42Column], this.dt760_072.VarDimVal42Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal42Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal42Column.ColumnName);
                    this[this.dt760_072.VarDimVal42Column] = objValue;
                }
            }

            public long VarDimVal46
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal46Column], this.dt760_072.VarDimVal46Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal46Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal46Column.ColumnName);
                    this[this.dt760_072.VarDimVal46Column] = objValue;
                }
            }

            public long VarDimVal47
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal47Column], this.dt760_072.VarDimVal47Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal47Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal47Column.ColumnName);
                    this[this.dt760_072.VarDimVal47Column] = objValue;
                }
            }

            public long VarDimVal48
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal48Column], this.dt760_072.VarDimVal48Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal48Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal48Column.ColumnName);
                    this[this.dt760_072.VarDimVal48Column] = objValue;
                }
            }

            public long VarDimVal49
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal49Column], this.dt760_072.VarDimVal49Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal49Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal49Column.ColumnName);
                    this[this.dt760_072.VarDimVal49Column] = objValue;
                }
            }

            public long VarDimVal50
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal50Column], this.dt760_072.VarDimVal50Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal50Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal50Column.ColumnName);
                    this[this.dt760_072.VarDimVal50Column] = objValue;
                }
            }

            public long VarDimVal51
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal51Column], this.dt760_072.VarDimVal51Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal51Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal51Column.ColumnName);
                    this[this.dt760_072.VarDimVal51Column] = objValue;
                }
            }

            public long VarDimVal52
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal52Column], this.dt760_072.VarDimVal52Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal52Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal52Column.ColumnName);
                    this[this.dt760_072.VarDimVal52Column] = objValue;
                }
            }

            public long VarDimVal53
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal53Column], this.dt760_072.VarDimVal53Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal53Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal53Column.ColumnName);
                    this[this.dt760_072.VarDimVal53Column] = objValue;
                }
            }

            public long VarDimVal55
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal55Column], this.dt760_072.VarDimVal55Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal55Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal55Column.ColumnName);
                    this[this.dt760_072.VarDimVal55Column] = objValue;
                }
            }

            public long VarDimVal56
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal56Column], this.dt760_072.VarDimVal56Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal56Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal56Column.ColumnName);
                    this[this.dt760_072.VarDimVal56Column] = objValue;
                }
            }

            public long VarDimVal57
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal57Column], this.dt760_072.VarDimVal57Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal57Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal57Column.ColumnName);
                    this[this.dt760_072.VarDimVal57Column] = objValue;
                }
            }

            public long VarDimVal58
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal58Column], this.dt760_072.VarDimVal58Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal58Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal58Column.ColumnName);
                    this[this.dt760_072.VarDimVal58Column] = objValue;
                }
            }

            public long VarDimVal59
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal59Column], this.dt760_072.VarDimVal59Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal59Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal59Column.ColumnName);
                    this[this.dt760_072.VarDimVal59Column] = objValue;
                }
            }

            public long VarDimVal60
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal60Column], this.dt760_072.VarDimVal60Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal60Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal60Column.ColumnName);
                    this[this.dt760_072.VarDimVal60Column] = objValue;
                }
            }

            public long VarDimVal61
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal61Column], this.dt760_072.VarDimVal61Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal61Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal61Column.ColumnName);
                    this[this.dt760_072.VarDimVal61Column] = objValue;
                }
            }

            public long VarDimVal62
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal62Column], this.dt760_072.VarDimVal62Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal62Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal62Column.ColumnName);
                    this[this.dt760_072.VarDimVal62Column] = objValue;
                }
            }

            public long VarDimVal63
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal63Column], this.dt760_072.VarDimVal63Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal63Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal63Column.ColumnName);
                    this[this.dt760_072.VarDimVal63Column] = objValue;
                }
            }

            public long VarDimVal64
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal64Column], this.dt760_072.VarDimVal64Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal64Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal64Column.ColumnName);
                    this[this.dt760_072.VarDimVal64Column] = objValue;
                }
            }

            public long VarDimVal65
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal65Column], this.dt760_072.VarDimVal65Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal65Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal65Column.ColumnName);
                    this[this.dt760_072.VarDimVal65Column] = objValue;
                }
            }

            public long VarDimVal67
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal67Column], this.dt760_072.VarDimVal67Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal67Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal67Column.ColumnName);
                    this[this.dt760_072.VarDimVal67Column] = objValue;
                }
            }

            public long VarDimVal70
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal70Column], this.dt760_072.VarDimVal70Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal70Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal70Column.ColumnName);
                    this[this.dt760_072.VarDimVal70Column] = objValue;
                }
            }

            public long VarDimVal75
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal75Column], this.dt760_072.VarDimVal75Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal75Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal75Column.ColumnName);
                    this[this.dt760_072.VarDimVal75Column] = objValue;
                }
            }

            public long VarDimVal76
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal76Column], this.dt760_072.VarDimVal76Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal76Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal76Column.ColumnName);
                    this[this.dt760_072.VarDimVal76Column] = objValue;
                }
            }

            public long VarDimVal79
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal79Column], this.dt760_072.VarDimVal79Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal79Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal79Column.ColumnName);
                    this[this.dt760_072.VarDimVal79Column] = objValue;
                }
            }

            public long VarDimVal80
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal80Column], this.dt760_072.VarDimVal80Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal80Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal80Column.ColumnName);
                    this[this.dt760_072.VarDimVal80Column] = objValue;
                }
            }

            public long VarDimVal81
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal81Column], this.dt760_072.VarDimVal81Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal81Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal81Column.ColumnName);
                    this[this.dt760_072.VarDimVal81Column] = objValue;
                }
            }

            public long VarDimVal86
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal86Column], this.dt760_072.VarDimVal86Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal86Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal86Column.ColumnName);
                    this[this.dt760_072.VarDimVal86Column] = objValue;
                }
            }

            public long VarDimVal87
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal87Column], this.dt760_072.VarDimVal87Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal87Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal87Column.ColumnName);
                    this[this.dt760_072.VarDimVal87Column] = objValue;
                }
            }

            public long VarDimVal88
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal88Column], this.dt760_072.VarDimVal88Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal88Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal88Column.ColumnName);
                    this[this.dt760_072.VarDimVal88Column] = objValue;
                }
            }

            public long VarDimVal89
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal89Column], this.dt760_072.VarDimVal89Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal89Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal89Column.ColumnName);
                    this[this.dt760_072.VarDimVal89Column] = objValue;
                }
            }

            public long VarDimVal91
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal91Column], this.dt760_072.VarDimVal91Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal91Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal91Column.ColumnName);
                    this[this.dt760_072.VarDimVal91Column] = objValue;
                }
            }

            public long VarDimVal92
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal92Column], this.dt760_072.VarDimVal92Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal92Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal92Column.ColumnName);
                    this[this.dt760_072.VarDimVal92Column] = objValue;
                }
            }

            public long VarDimVal93
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal93Column], this.dt760_072.VarDimVal93Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal93Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal93Column.ColumnName);
                    this[this.dt760_072.VarDimVal93Column] = objValue;
                }
            }

            public long VarDimVal94
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDimVal94Column], this.dt760_072.VarDimVal94Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDimVal94Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDimVal94Column.ColumnName);
                    this[this.dt760_072.VarDimVal94Column] = objValue;
                }
            }

            public long VarDivAum
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDivAumColumn], this.dt760_072.VarDivAumColumn.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDivAumColumn];
                    this.SetField(ref objValue, value, this.dt760_072.VarDivAumColumn.ColumnName);
                    this[this.dt760_072.VarDivAumColumn] = objValue;
                }
            }

            public long VarDivSucc99
            {
                get { return this.GetFieldlong(this[this.dt760_072.VarDivSucc99Column], this.dt760_072.VarDivSucc99Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VarDivSucc99Column];
                    this.SetField(ref objValue, value, this.dt760_072.VarDivSucc99Column.ColumnName);
                    this[this.dt760_072.VarDivSucc99Column] = objValue;
                }
            }

            public long VariazExArt_c1
            {
                get { return this.GetFieldlong(this[this.dt760_072.VariazExArt_c1Column], this.dt760_072.VariazExArt_c1Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VariazExArt_c1Column];
                    this.SetField(ref objValue, value, this.dt760_072.VariazExArt_c1Column.ColumnName);
                    this[this.dt760_072.VariazExArt_c1Column] = objValue;
                }
            }

            public long VariazExArt_c2
            {
                get { return this.GetFieldlong(this[this.dt760_072.VariazExArt_c2Column], this.dt760_072.VariazExArt_c2Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VariazExArt_c2Column];
                    this.SetField(ref objValue, value, this.dt760_072.VariazExArt_c2Column.ColumnName);
                    this[this.dt760_072.VariazExArt_c2Column] = objValue;
                }
            }

            public long VariazExArt_c3
            {
                get { return this.GetFieldlong(this[this.dt760_072.VariazExArt_c3Column], this.dt760_072.VariazExArt_c3Column.ColumnName, false); }
                set
                {
                    object objValue = this[this.dt760_072.VariazExArt_c3Column];
                    this.SetField(ref objValue, value, this.dt760_072.VariazExArt_c3Column.ColumnName);
                    this[this.dt760_072.VariazExArt_c3Column] = objValue;
                }
            }
        }
    }
}
