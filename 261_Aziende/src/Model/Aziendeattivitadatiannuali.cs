/*
 * Bindable per-year settings record tied to an Aziendeattivita through Attivita and distinguished
 * by Anno. It mixes one-character code strings, nullable flags, nullable decimals and two
 * Anagrafica references. The nullable types let an unanswered option stay null instead of
 * collapsing to false or 0, so any code reading them has to handle three states. No validation is
 * implemented here; this class does not implement IDataErrorInfo.
 */
using Libreria;
using GestioneAnagrafica.Model;
namespace Aziende.Model
    {
    /// <summary>
    /// One year's tax and VAT settings for a business activity. Every setter raises
    /// OnPropertyChanged with the property's own name, so a renamed property must have bridator string
    /// renamed too or bindings stop refreshing.
    /// </summary>
    public class Aziendeattivitadatiannuali:ZENRELORModel
        {
        /// <summary>
        /// Id and Anno are plain ints, so an unsaved record reads 0 for both until they are set.
        /// </summary>
        int id;
        Aziendeattivita attivita;
        int anno;
        string regimecontabile;
        string regimeiva;
        string regimeagrario;
        /// <summary>
        /// Nullable flag in which null, true and false are three distinct states. The same holds
        /// for every bool? field below.
        /// </summary>
        bool? swventilazione;
        decimal? forfetizzazioneiva;
        decimal? prorata;
        bool? versamentoivtrimestre;
        bool? swivasospensione;
        decimal? plafonannuo;
        /// <summary>
        /// Nullable byte, so only values from 0 to 255 can be stored. The CifreIntere(1) on its
        /// property is not checked by the setter.
        /// </summary>
        byte? tipoinviotelematico;
        string modelloivaannuale;
        string modelloredditi;
        bool? aperturaeffettuata;
        bool? chiusuraeffettuata;
        decimal? aliquotairap;
        string intraperiodoacquisti;
        string intraperiodovendite;
        string periodicitaiva;
        bool? contabilitapressoterzi;
        bool? primoannocontabilitapressoterzi;
        bool? intraprimoanno;
        bool? intracessazionevariazioneattivita;
        bool? intravaloreannuoarrivi;
        bool? intravaloreannuospedizioni;
        int? intrasezionedogana;
        /// <summary>
        /// References to whole Anagrafica objects. The RagSoc strings below are separate fields and
        /// are not derived from these references.
        /// </summary>
        Anagrafica anagraficaobbligato;
        Anagrafica anagraficadelegato;
        /// <summary>
        /// Stored independently of anagraficaobbligato and anagraficadelegato, so keeping name and
        /// object consistent is up to whoever sets them.
        /// </summary>
        string ragsocanagraficaobbligato;
        string ragsocanagraficadelegato;
        byte? attivitabollato;
        string tipocalcoloplafond;
        string feregimefiscale;
        bool? swesclusioneinviodatifatture;
        string ufficiodogana;

        public int Id
            {
            get { return id; }
            set { id = value;OnPropertyChanged("Id"); }
            }

        /// <summary>
        /// Reference to the owning activity. It is null until assigned, so code reading Attivita
        /// must handle a record that is not yet attached.
        /// </summary>
        public Aziendeattivita Attivita
            {
            get { return attivita; }
            set { attivita = value;OnPropertyChanged("Attivita"); }
            }

        /// <summary>
        /// Anno carries CifreIntere(4), but the setter accepts any int. For example, 20250 is
        /// stored as given.
        /// </summary>
        [CifreIntere(4)]
        public int Anno
            {
            get { return anno; }
            set { anno = value;OnPropertyChanged("Anno"); }
            }

        /// <summary>
        /// Several code strings carry LunghezzaMax(1), but the setter stores the full string
        /// whatever its length. Assigning "AB" keeps both characters.
        /// </summary>
        [LunghezzaMax(1)]
        public string RegimeContabile
            {
            get { return regimecontabile; }
            set { regimecontabile = value;OnPropertyChanged("RegimeContabile"); }
            }

        [LunghezzaMax(1)]
        public string RegimeIVA
            {
            get { return regimeiva; }
            set { regimeiva = value;OnPropertyChanged("RegimeIVA"); }
            }

        [LunghezzaMax(1)]
        public string RegimeAgrario
            {
            get { return regimeagrario; }
            set { regimeagrario = value;OnPropertyChanged("RegimeAgrario"); }
            }

        /// <summary>
        /// The setter calls OnPropertyChanged without comparing old and new values, so assigning
        /// the same value still raises the notification. Every setter in this class works this way.
        /// </summary>
        public bool? swVentilazione
            {
            get { return swventilazione; }
            set { swventilazione = value;OnPropertyChanged("swVentilazione"); }
            }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? ForfetizzazioneIVA
            {
            get { return forfetizzazioneiva; }
            set { forfetizzazioneiva = value;OnPropertyChanged("ForfetizzazioneIVA"); }
            }

        /// <summary>
        /// ProRata carries CifreIntere(3) where ForfetizzazioneIVA carries CifreIntere(2). Neither
        /// setter applies these numbers.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? ProRata
            {
            get { return prorata; }
            set { prorata = value;OnPropertyChanged("ProRata"); }
            }

        public bool? VersamentoIVTrimestre
            {
            get { return versamentoivtrimestre; }
            set { versamentoivtrimestre = value;OnPropertyChanged("VersamentoIVTrimestre"); }
            }

        public bool? swIvaSospensione
            {
            get { return swivasospensione; }
            set { swivasospensione = value;OnPropertyChanged("swIvaSospensione"); }
            }

        /// <summary>
        /// PlafonAnnuo has the largest CifreIntere argument in this class, 8, together with
        /// CifreDecimali(2).
        /// </summary>
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? PlafonAnnuo
            {
            get { return plafonannuo; }
            set { plafonannuo = value;OnPropertyChanged("PlafonAnnuo"); }
            }

        [CifreIntere(1)]
        public byte? TipoInvioTelematico
            {
            get { return tipoinviotelematico; }
            set { tipoinviotelematico = value;OnPropertyChanged("TipoInvioTelematico"); }
            }

        [LunghezzaMax(1)]
        public string ModelloIvaAnnuale
            {
            get { return modelloivaannuale; }
            set { modelloivaannuale = value;OnPropertyChanged("ModelloIvaAnnuale"); }
            }

        [LunghezzaMax(1)]
        public string ModelloRedditi
            {
            get { return modelloredditi; }
            set { modelloredditi = value;OnPropertyChanged("ModelloRedditi"); }
            }

        public bool? AperturaEffettuata
            {
            get { return aperturaeffettuata; }
            set { aperturaeffettuata = value;OnPropertyChanged("AperturaEffettuata"); }
            }

        public bool? ChiusuraEffettuata
            {
            get { return chiusuraeffettuata; }
            set { chiusuraeffettuata = value;OnPropertyChanged("ChiusuraEffettuata"); }
            }

        [CifreIntere(1)]
        [CifreDecimali(2)]
        public decimal? AliquotaIRAP
            {
            get { return aliquotairap; }
            set { aliquotairap = value;OnPropertyChanged("AliquotaIRAP"); }
            }

        [LunghezzaMax(1)]
        public string IntraPeriodoAcquisti
            {
            get { return intraperiodoacquisti; }
            set { intraperiodoacquisti = value;OnPropertyChanged("IntraPeriodoAcquisti"); }
            }

        [LunghezzaMax(1)]
        public string IntraPeriodoVendite
            {
            get { return intraperiodovendite; }
            set { intraperiodovendite = value;OnPropertyChanged("IntraPeriodoVendite"); }
            }

        [LunghezzaMax(1)]
        public string PeriodicitaIva
            {
            get { return periodicitaiva; }
            set { periodicitaiva = value;OnPropertyChanged("PeriodicitaIva"); }
            }

        public bool? ContabilitaPressoTerzi
            {
            get { return contabilitapressoterzi; }
            set { contabilitapressoterzi = value;OnPropertyChanged("ContabilitaPressoTerzi"); }
            }

        public bool? PrimoAnnoContabilitaPressoTerzi
            {
            get { return primoannocontabilitapressoterzi; }
            set { primoannocontabilitapressoterzi = value;OnPropertyChanged("PrimoAnnoContabilitaPressoTerzi"); }
            }

        public bool? IntraPrimoAnno
            {
            get { return intraprimoanno; }
            set { intraprimoanno = value;OnPropertyChanged("IntraPrimoAnno"); }
            }

        public bool? IntraCessazioneVariazioneAttivita
            {
            get { return intracessazionevariazioneattivita; }
            set { intracessazionevariazioneattivita = value;OnPropertyChanged("IntraCessazioneVariazioneAttivita"); }
            }

        public bool? IntraValoreAnnuoArrivi
            {
            get { return intravaloreannuoarrivi; }
            set { intravaloreannuoarrivi = value;OnPropertyChanged("IntraValoreAnnuoArrivi"); }
            }

        public bool? IntraValoreAnnuoSpedizioni
            {
            get { return intravaloreannuospedizioni; }
            set { intravaloreannuospedizioni = value;OnPropertyChanged("IntraValoreAnnuoSpedizioni"); }
            }

        /// <summary>
        /// IntraSezioneDogana is an int? with CifreIntere(6). The separate UfficioDogana below is
        /// an unrestricted string, and the class does not link the two.
        /// </summary>
        [CifreIntere(6)]
        public int? IntraSezioneDogana
            {
            get { return intrasezionedogana; }
            set { intrasezionedogana = value;OnPropertyChanged("IntraSezioneDogana"); }
            }

        /// <summary>
        /// Assigning a new Anagrafica raises only AnagraficaObbligato. RagSocAnagraficaObbligato
        /// keeps its old text until it is set separately.
        /// </summary>
        public Anagrafica AnagraficaObbligato
            {
            get { return anagraficaobbligato; }
            set { anagraficaobbligato = value;OnPropertyChanged("AnagraficaObbligato"); }
            }

        public Anagrafica AnagraficaDelegato
            {
            get { return anagraficadelegato; }
            set { anagraficadelegato = value;OnPropertyChanged("AnagraficaDelegato"); }
            }

        public string RagSocAnagraficaObbligato
            {
            get { return ragsocanagraficaobbligato; }
            set { ragsocanagraficaobbligato = value;OnPropertyChanged("RagSocAnagraficaObbligato"); }
            }

        public string RagSocAnagraficaDelegato
            {
            get { return ragsocanagraficadelegato; }
            set { ragsocanagraficadelegato = value;OnPropertyChanged("RagSocAnagraficaDelegato"); }
            }

        /// <summary>
        /// Unlike TipoInvioTelematico, AttivitaBollato carries no attribute, so no digit limit is
        /// declared for it.
        /// </summary>
        public byte? AttivitaBollato
            {
            get { return attivitabollato; }
            set { attivitabollato = value;OnPropertyChanged("AttivitaBollato"); }
            }

        [LunghezzaMax(1)]
        public string TipoCalcoloPlafond
            {
            get { return tipocalcoloplafond; }
            set { tipocalcoloplafond = value;OnPropertyChanged("TipoCalcoloPlafond"); }
            }

        /// <summary>
        /// FERegimeFiscale is the only string property here declared with LunghezzaMax(10); every
        /// other limited string declares 1.
        /// </summary>
        [LunghezzaMax(10)]
        public string FERegimeFiscale
            {
            get { return feregimefiscale; }
            set { feregimefiscale = value;OnPropertyChanged("FERegimeFiscale"); }
            }

        public bool? swEsclusioneInvioDatiFatture
            {
            get { return swesclusioneinviodatifatture; }
            set { swesclusioneinviodatifatture = value;OnPropertyChanged("swEsclusioneInvioDatiFatture"); }
            }

        /// <summary>
        /// UfficioDogana has no attribute, so no length limit is declared for it.
        /// </summary>
        public string UfficioDogana
            {
            get { return ufficiodogana; }
            set { ufficiodogana = value;OnPropertyChanged("UfficioDogana"); }
            }
        }
    }
