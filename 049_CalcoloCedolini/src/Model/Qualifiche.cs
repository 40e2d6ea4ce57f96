/*
 * Bindable record keyed by Id with an IdSettore, short code strings, three-state sw flags,
 * optional INPS and INAIL exemption percentages and codes, and two child members, Contributi and
 * Enti. Every backing-field property stores its value and then raises OnPropertyChanged through
 * ZENRELORModel, even when the value is unchanged. The two child members are auto-properties that
 * raise nothing and start null. Length limits sit only in LunghezzaMax attributes; the setters
 * neither truncate nor check. No method computes anything, so callers own every lookup between
 * these ids and the related records.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Holds a job role within a sector (IdSettore), with bridator contribution codes, flags and
    /// exemptions; the dated rates are in Contributi.
    /// </summary>
    public class Qualifiche : ZENRELORModel
    {
        /// <summary>
        /// Id and IdSettore default to 0 until set; nothing here checks that IdSettore matches any
        /// Settori.Id.
        /// </summary>
        int id;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        int idsettore;

        public int IdSettore
        {
            get
            {
                return idsettore;
            }

            set
            {
                idsettore = value;
                OnPropertyChanged(nameof(IdSettore));
            }
        }

        string codice;
        /// <summary>
        /// The setter accepts a string longer than the LunghezzaMax value, or null, and raises the
        /// notification regardless; the attribute takes effect only where it is read.
        /// </summary>
        [LunghezzaMax(4)]
        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        string descrizione;

        [LunghezzaMax(30)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        /// <summary>
        /// The four CodiceCtr strings (Malattia, Maternita, Aggiuntivo1, Aggiuntivo2) line up by
        /// name with the CtrMalattia, CtrMaternita, CtrAggiuntivo1 and CtrAggiuntivo2 rates in
        /// Qualifichecontributi; nothing in this class ties one to the other.
        /// </summary>
        string codicectrmalattia;

        [LunghezzaMax(4)]
        public string CodiceCtrMalattia
        {
            get
            {
                return codicectrmalattia;
            }

            set
            {
                codicectrmalattia = value;
                OnPropertyChanged(nameof(CodiceCtrMalattia));
            }
        }

        string codicectrmaternita;

        [LunghezzaMax(4)]
        public string CodiceCtrMaternita
        {
            get
            {
                return codicectrmaternita;
            }

            set
            {
                codicectrmaternita = value;
                OnPropertyChanged(nameof(CodiceCtrMaternita));
            }
        }

        string codicectraggiuntivo1;

        [LunghezzaMax(4)]
        public string CodiceCtrAggiuntivo1
        {
            get
            {
                return codicectraggiuntivo1;
            }

            set
            {
                codicectraggiuntivo1 = value;
                OnPropertyChanged(nameof(CodiceCtrAggiuntivo1));
            }
        }

        string codicectraggiuntivo2;

        [LunghezzaMax(4)]
        public string CodiceCtrAggiuntivo2
        {
            get
            {
                return codicectraggiuntivo2;
            }

            set
            {
                codicectraggiuntivo2 = value;
                OnPropertyChanged(nameof(CodiceCtrAggiuntivo2));
            }
        }

        /// <summary>
        /// Flags named sw are nullable bool, so null is a third state besides true and false; code
        /// that reads them has to handle null on bridator own.
        /// </summary>
        bool? swversamentomarche;


        public bool? swVersamentoMarche
        {
            get
            {
                return swversamentomarche;
            }

            set
            {
                swversamentomarche = value;
                OnPropertyChanged(nameof(swVersamentoMarche));
            }
        }

        string qualificaassicurativa;

        /// <summary>
        /// Single-character code per its attribute; an empty string and null are both accepted and
        /// stored as given.
        /// </summary>
        [LunghezzaMax(1)]
        public string QualificaAssicurativa
        {
            get
            {
                return qualificaassicurativa;
            }

            set
            {
                qualificaassicurativa = value;
                OnPropertyChanged(nameof(QualificaAssicurativa));
            }
        }

        string tipocontribuzione;

        [LunghezzaMax(2)]
        public string TipoContribuzione
        {
            get
            {
                return tipocontribuzione;
            }

            set
            {
                tipocontribuzione = value;
                OnPropertyChanged(nameof(TipoContribuzione));
            }
        }

        /// <summary>
        /// A nullable byte holds only null or 0 to 255; assigning a larger int needs an explicit
        /// cast, which wraps in an unchecked context and throws in a checked one.
        /// </summary>
        byte? mesipermanenza;

        public byte? MesiPermanenza
        {
            get
            {
                return mesipermanenza;
            }

            set
            {
                mesipermanenza = value;
                OnPropertyChanged(nameof(MesiPermanenza));
            }
        }

        string tipominimale;

        [LunghezzaMax(1)]
        public string TipoMinimale
        {
            get
            {
                return tipominimale;
            }

            set
            {
                tipominimale = value;
                OnPropertyChanged(nameof(TipoMinimale));
            }
        }

        /// <summary>
        /// CodiceEnpals and CodiceAgevolazioneEnpals further down are independent strings; setting
        /// one does not touch the other.
        /// </summary>
        string codiceenpals;

        [LunghezzaMax(2)]
        public string CodiceEnpals
        {
            get
            {
                return codiceenpals;
            }

            set
            {
                codiceenpals = value;
                OnPropertyChanged(nameof(CodiceEnpals));
            }
        }

        string tipomalattia;

        [LunghezzaMax(1)]
        public string TipoMalattia
        {
            get
            {
                return tipomalattia;
            }

            set
            {
                tipomalattia = value;
                OnPropertyChanged(nameof(TipoMalattia));
            }
        }

        /// <summary>
        /// Another three-state flag, read under the same null rule as swVersamentoMarche.
        /// </summary>
        bool? swesenzionefptfr;

        public bool? swEsenzioneFPTfr
        {
            get
            {
                return swesenzionefptfr;
            }

            set
            {
                swesenzionefptfr = value;
                OnPropertyChanged(nameof(swEsenzioneFPTfr));
            }
        }

        bool? swcongedomatrimonialeente;

        public bool? swCongedoMatrimonialeEnte
        {
            get
            {
                return swcongedomatrimonialeente;
            }

            set
            {
                swcongedomatrimonialeente = value;
                OnPropertyChanged(nameof(swCongedoMatrimonialeEnte));
            }
        }

        decimal? percentualeesenzioneinps;

        /// <summary>
        /// Declared with CifreIntere(3) where the Ctr rates use CifreIntere(2); the setter itself
        /// stores any decimal or null, so a value such as 150 is kept as given.
        /// </summary>
        [CifreIntere(3)]

        [CifreDecimali(2)]
        public decimal? PercentualeEsenzioneInps
        {
            get
            {
                return percentualeesenzioneinps;
            }

            set
            {
                percentualeesenzioneinps = value;
                OnPropertyChanged(nameof(PercentualeEsenzioneInps));
            }
        }

        /// <summary>
        /// The INPS exemption is a percentage plus a code set independently, so a percentage may
        /// exist with a null code and the reverse.
        /// </summary>
        string codiceesenzioneinps;

        [LunghezzaMax(4)]
        public string CodiceEsenzioneInps
        {
            get
            {
                return codiceesenzioneinps;
            }

            set
            {
                codiceesenzioneinps = value;
                OnPropertyChanged(nameof(CodiceEsenzioneInps));
            }
        }

        /// <summary>
        /// Same shape as the INPS pair above, except the matching code is limited to one character
        /// instead of four.
        /// </summary>
        decimal? percentualeesenzioneinail;

        [CifreIntere(3)]

        [CifreDecimali(2)]
        public decimal? PercentualeEsenzioneInail
        {
            get
            {
                return percentualeesenzioneinail;
            }

            set
            {
                percentualeesenzioneinail = value;
                OnPropertyChanged(nameof(PercentualeEsenzioneInail));
            }
        }

        string codiceesenzioneinail;

        [LunghezzaMax(1)]
        public string CodiceEsenzioneInail
        {
            get
            {
                return codiceesenzioneinail;
            }

            set
            {
                codiceesenzioneinail = value;
                OnPropertyChanged(nameof(CodiceEsenzioneInail));
            }
        }

        string codiceagevolazioneenpals;

        [LunghezzaMax(3)]
        public string CodiceAgevolazioneEnpals
        {
            get
            {
                return codiceagevolazioneenpals;
            }

            set
            {
                codiceagevolazioneenpals = value;
                OnPropertyChanged(nameof(CodiceAgevolazioneEnpals));
            }
        }

        /// <summary>
        /// Contributi starts null and raises no notification on change, so code reading its rates
        /// must check for null first. It holds a single Qualifichecontributi, so only one
        /// Decorrenza row is attached at a time.
        /// </summary>
        public Qualifichecontributi Contributi { get; set; }

        /// <summary>
        /// Enti is also null until assigned; replacing the collection raises no notification,
        /// though the ObservableCollection itself reports item additions and removals to its own
        /// listeners.
        /// </summary>
        public ObservableCollection<Qualificheenti> Enti { get; set; }
    }
}
