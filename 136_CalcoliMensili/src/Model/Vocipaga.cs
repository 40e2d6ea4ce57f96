/*
 * Describes one pay item, identified by the short Codice and optionally tied to IdContratto. It
 * carries one-character type codes, the Imponibile flags, types and percentages, daily limits, the
 * Detassazione flags, the Collegamento links and the ProspettoContabile group. Each property
 * stores its value and calls OnPropertyChanged with its own name. None of them validates, defaults
 * or derives anything, so related settings, such as a type and its percentage, agree only if they
 * are assigned to agree.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Observable pay item definition with bridator tax and contribution flags. Almost every flag is a
    /// nullable bool, so code that reads them must decide what null means, separately from false.
    /// </summary>
    public class Vocipaga : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// IdContratto is nullable, while Codice is a non-nullable short that defaults to 0 on a
        /// new instance.
        /// </summary>
        private int? idcontratto;
        private short codice;
        private string descrizione;
        private string tipo;
        private string tipocompetenza;
        private short? registro;
        private string tipoanzianita;
        private string quadrodm;
        private string codicedm;
        private bool? swesclusionestampa;
        private short? vocerichiamata;
        private short? tipoimponibilprinevane;
        private short? percentualeimponibilprinevane;
        private bool? swimponibile1;
        private bool? swimponibile2;
        private bool? swimponibile3;
        private bool? swimponibile4;
        private bool? swimponibile5;
        private bool? swimponibile6;
        private short? tipoimponibilefiscale;
        private short? percentualeimponibilefiscale;
        private decimal? limitediaria;
        private bool? swdetassazionepremi;
        private decimal? esenzionegiornaliera;
        private bool? swretribuzioniaccessorieinpdap;
        private bool? swimponibilemalattia;
        private bool? swforzaturadisoccupazione;
        private short? tipomoltiplicatore;
        private string tipovoceautomatica;
        private int? collegamentopresenze;
        private int? collegamentoelemento;
        private int? collegamentomaggiorazione;
        private decimal? percentualeretribuzione;
        private string prospettocontabilesezione;
        private short? prospettocontabilerigo;
        private bool? prospettocontabilesottrazione;
        private bool? swesclusionedm;
        private string tiporetribuzionepm;
        private bool? swbonuscarburante;
        private bool? swfringebenefits;
        private bool? swdetassazionemance;
        private bool? swdetassazioneturismo;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public int? IdContratto
        {
            get { return idcontratto; }
            set { idcontratto = value; OnPropertyChanged("IdContratto"); }
        }
        public short Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        /// <summary>
        /// Descrizione carries a 30-character attribute, but the setter stores a string of any
        /// length, and null.
        /// </summary>
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        /// <summary>
        /// Tipo, TipoCompetenza, TipoAnzianita, QuadroDm, TipoVoceAutomatica and TipoRetribuzionePM
        /// are declared as one-character codes; their setters accept longer strings and null alike.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        [LunghezzaMax(1)]
        public string TipoCompetenza
        {
            get { return tipocompetenza; }
            set { tipocompetenza = value; OnPropertyChanged("TipoCompetenza"); }
        }
        public short? Registro
        {
            get { return registro; }
            set { registro = value; OnPropertyChanged("Registro"); }
        }
        [LunghezzaMax(1)]
        public string TipoAnzianita
        {
            get { return tipoanzianita; }
            set { tipoanzianita = value; OnPropertyChanged("TipoAnzianita"); }
        }
        [LunghezzaMax(1)]
        public string QuadroDm
        {
            get { return quadrodm; }
            set { quadrodm = value; OnPropertyChanged("QuadroDm"); }
        }
        [LunghezzaMax(4)]
        public string CodiceDm
        {
            get { return codicedm; }
            set { codicedm = value; OnPropertyChanged("CodiceDm"); }
        }
        public bool? swEsclusioneStampa
        {
            get { return swesclusionestampa; }
            set { swesclusionestampa = value; OnPropertyChanged("swEsclusioneStampa"); }
        }
        public short? VoceRichiamata
        {
            get { return vocerichiamata; }
            set { vocerichiamata = value; OnPropertyChanged("VoceRichiamata"); }
        }
        /// <summary>
        /// TipoImponibilprineVane and PercentualeImponibilprineVane are nullable shorts, so the
        /// percentage takes whole numbers only: 50 fits, but 12.5 cannot be stored.
        /// </summary>
        public short? TipoImponibilprineVane
        {
            get { return tipoimponibilprinevane; }
            set { tipoimponibilprinevane = value; OnPropertyChanged("TipoImponibilprineVane"); }
        }
        public short? PercentualeImponibilprineVane
        {
            get { return percentualeimponibilprinevane; }
            set { percentualeimponibilprinevane = value; OnPropertyChanged("PercentualeImponibilprineVane"); }
        }
        /// <summary>
        /// The six swImponibile flags are separate fields with separate notifications; setting one
        /// does not touch the others, so any combination can be stored.
        /// </summary>
        public bool? swImponibile1
        {
            get { return swimponibile1; }
            set { swimponibile1 = value; OnPropertyChanged("swImponibile1"); }
        }
        public bool? swImponibile2
        {
            get { return swimponibile2; }
            set { swimponibile2 = value; OnPropertyChanged("swImponibile2"); }
        }
        public bool? swImponibile3
        {
            get { return swimponibile3; }
            set { swimponibile3 = value; OnPropertyChanged("swImponibile3"); }
        }
        public bool? swImponibile4
        {
            get { return swimponibile4; }
            set { swimponibile4 = value; OnPropertyChanged("swImponibile4"); }
        }
        public bool? swImponibile5
        {
            get { return swimponibile5; }
            set { swimponibile5 = value; OnPropertyChanged("swImponibile5"); }
        }
        public bool? swImponibile6
        {
            get { return swimponibile6; }
            set { swimponibile6 = value; OnPropertyChanged("swImponibile6"); }
        }
        /// <summary>
        /// TipoImponibileFiscale and PercentualeImponibileFiscale mirror the pair above, with the
        /// same whole-number limit on the percentage.
        /// </summary>
        public short? TipoImponibileFiscale
        {
            get { return tipoimponibilefiscale; }
            set { tipoimponibilefiscale = value; OnPropertyChanged("TipoImponibileFiscale"); }
        }
        public short? PercentualeImponibileFiscale
        {
            get { return percentualeimponibilefiscale; }
            set { percentualeimponibilefiscale = value; OnPropertyChanged("PercentualeImponibileFiscale"); }
        }
        /// <summary>
        /// LimiteDiaria and EsenzioneGiornaliera are nullable decimals, so a null limit and a 0
        /// limit remain different values. The class treats neither specially, and the setters do
        /// not enforce the digit attributes.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? LimiteDiaria
        {
            get { return limitediaria; }
            set { limitediaria = value; OnPropertyChanged("LimiteDiaria"); }
        }
        /// <summary>
        /// swDetassazionePremi is one of three Detassazione flags, with swDetassazioneMance and
        /// swDetassazioneTurismo further down. Each is stored independently, so several can be true
        /// at once.
        /// </summary>
        public bool? swDetassazionePremi
        {
            get { return swdetassazionepremi; }
            set { swdetassazionepremi = value; OnPropertyChanged("swDetassazionePremi"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? EsenzioneGiornaliera
        {
            get { return esenzionegiornaliera; }
            set { esenzionegiornaliera = value; OnPropertyChanged("EsenzioneGiornaliera"); }
        }
        public bool? swRetribuzioniAccessorieInpdap
        {
            get { return swretribuzioniaccessorieinpdap; }
            set { swretribuzioniaccessorieinpdap = value; OnPropertyChanged("swRetribuzioniAccessorieInpdap"); }
        }
        public bool? swImponibilemalattia
        {
            get { return swimponibilemalattia; }
            set { swimponibilemalattia = value; OnPropertyChanged("swImponibilemalattia"); }
        }
        public bool? swForzaturaDisoccupazione
        {
            get { return swforzaturadisoccupazione; }
            set { swforzaturadisoccupazione = value; OnPropertyChanged("swForzaturaDisoccupazione"); }
        }
        /// <summary>
        /// TipoMoltiplicatore is a nullable short code with no range check in its setter.
        /// </summary>
        public short? TipoMoltiplicatore
        {
            get { return tipomoltiplicatore; }
            set { tipomoltiplicatore = value; OnPropertyChanged("TipoMoltiplicatore"); }
        }
        [LunghezzaMax(1)]
        public string TipoVoceAutomatica
        {
            get { return tipovoceautomatica; }
            set { tipovoceautomatica = value; OnPropertyChanged("TipoVoceAutomatica"); }
        }
        /// <summary>
        /// The three Collegamento fields are independent nullable ints: any, all or none may be
        /// set, and no setter checks them against one another.
        /// </summary>
        public int? CollegamentoPresenze
        {
            get { return collegamentopresenze; }
            set { collegamentopresenze = value; OnPropertyChanged("CollegamentoPresenze"); }
        }
        public int? CollegamentoElemento
        {
            get { return collegamentoelemento; }
            set { collegamentoelemento = value; OnPropertyChanged("CollegamentoElemento"); }
        }
        public int? CollegamentoMaggiorazione
        {
            get { return collegamentomaggiorazione; }
            set { collegamentomaggiorazione = value; OnPropertyChanged("CollegamentoMaggiorazione"); }
        }
        /// <summary>
        /// Unlike the short percentages above, PercentualeRetribuzione is a decimal and can hold
        /// fractions such as 12.5.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeRetribuzione
        {
            get { return percentualeretribuzione; }
            set { percentualeretribuzione = value; OnPropertyChanged("PercentualeRetribuzione"); }
        }
        /// <summary>
        /// ProspettoContabileSezione, ProspettoContabileRigo and ProspettoContabileSottrazione
        /// belong together by name only. Each can be set or left null without the others.
        /// </summary>
        [LunghezzaMax(2)]
        public string ProspettoContabileSezione
        {
            get { return prospettocontabilesezione; }
            set { prospettocontabilesezione = value; OnPropertyChanged("ProspettoContabileSezione"); }
        }
        public short? ProspettoContabileRigo
        {
            get { return prospettocontabilerigo; }
            set { prospettocontabilerigo = value; OnPropertyChanged("ProspettoContabileRigo"); }
        }
        public bool? ProspettoContabileSottrazione
        {
            get { return prospettocontabilesottrazione; }
            set { prospettocontabilesottrazione = value; OnPropertyChanged("ProspettoContabileSottrazione"); }
        }
        /// <summary>
        /// swEsclusioneDm is stored apart from QuadroDm and CodiceDm; setting it leaves those two
        /// values as they were.
        /// </summary>
        public bool? swEsclusioneDm
        {
            get { return swesclusionedm; }
            set { swesclusionedm = value; OnPropertyChanged("swEsclusioneDm"); }
        }
        [LunghezzaMax(1)]
        public string TipoRetribuzionePM
        {
            get { return tiporetribuzionepm; }
            set { tiporetribuzionepm = value; OnPropertyChanged("TipoRetribuzionePM"); }
        }
        /// <summary>
        /// swBonusCarburante and swFringeBenefits, like the Detassazione flags below, are separate
        /// nullable flags. Nothing in this class prevents two of them being true together.
        /// </summary>
        public bool? swBonusCarburante
        {
            get { return swbonuscarburante; }
            set { swbonuscarburante = value; OnPropertyChanged("swBonusCarburante"); }
        }
        public bool? swFringeBenefits
        {
            get { return swfringebenefits; }
            set { swfringebenefits = value; OnPropertyChanged("swFringeBenefits"); }
        }
        public bool? swDetassazioneMance
        {
            get { return swdetassazionemance; }
            set { swdetassazionemance = value; OnPropertyChanged("swDetassazioneMance"); }
        }
        public bool? swDetassazioneTurismo
        {
            get { return swdetassazioneturismo; }
            set { swdetassazioneturismo = value; OnPropertyChanged("swDetassazioneTurismo"); }
        }

    }
}
