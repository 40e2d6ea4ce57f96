/*
 * Holds one activity record as a bindable model. Each stored setting sits in a private field
 * behind a property. The property's setter assigns the value and then calls OnPropertyChanged with
 * the property's own name. It does no equality check, so re-assigning an unchanged value still
 * notifies. Apart from the nested ListaEnti of Aziendeenti and the EnteBilaterale reference, the
 * properties are independent, and no property reads another. Validation through IDataErrorInfo
 * always reports no error. The LunghezzaMax and CifreIntere attributes are the only length or
 * digit limits declared here, and no setter enforces them.
 */
using CalcoloCedolini.VVModel;
using Libreria;
using LibreriaPaghe;
using Presenze;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Template per la gestione di Aziendeattivita in formato VM.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Backing fields for the activity record; each public property raises PropertyChanged
        /// under bridator own name so bindings refresh.
        /// </summary>
        private int id;
        /// <summary>
        /// Same short type as IdAziende in Aziendeenti, so values pass between the two without
        /// conversion; the range is -32768 to 32767.
        /// </summary>
        private short idaziende;
        /// <summary>
        /// A byte, so Codice holds only 0 to 255.
        /// </summary>
        private byte codice;
        /// <summary>
        /// Declared as a non-nullable string but never initialized, so it is null until a value is
        /// assigned.
        /// </summary>
        private string descrizione;
        /// <summary>
        /// Start and end dates are nullable and independent: neither setter compares them, so an
        /// end earlier than the start is stored as given.
        /// </summary>
        private DateTime? datainizioattivita;
        private DateTime? datafineattivita;
        private string? atecofin2004;
        private string descrizioneattivita;
        private string? atecofin2007;
        private string descrizioneattivita2007;
        private int? idufficioiva;
        /// <summary>
        /// Every sw flag is a bool?, so each has three states: null until set, true, or an explicit
        /// false that differs from null.
        /// </summary>
        private bool? swanticipoinfortunio;
        private bool? swarrotondamento;
        private bool? swintegrazionemalattia;
        private string? tipostamparatei;
        private int? tab1modap1;
        private int? tab2modap1;
        private bool? swcalcoloratei;
        private bool? swnoststudiocedolino;
        private string? laserautorizzazione;
        private DateTime? laserautodata;
        private string? lasersede;
        private int? lasernumeratore;
        private DateTime? dataconferimento;
        private string? inailindicpat;
        private int? entibilateralisigla;
        private int? unitarls;
        private bool? swanft4;
        private int? idsede;
        private int? cespitigruppo;
        private int? cespitispecie;
        private int? giornopatrono;
        private int? provinciasede;
        private string? tipopaghe;
        /// <summary>
        /// Starts null; a collection exists only once a caller assigns one through ListaEnti.
        /// </summary>
        private ObservableCollection<Aziendeenti> listaenti;
        private string? criteriocassa;
        private string? tipoversamentoance;
        private bool? swraggruppamentocedolini;
        private bool? swnopresenzecedolinodomestici;
        private bool? swcalendariosfasato;
        private bool? swmensilitaaggiuntiveseparate;
        private string? atecofin2025;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public short IdAziende
        {
            get { return idaziende; }
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }

        public byte Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// LunghezzaMax(50) is only metadata here: the setter below stores a string of any length
        /// unchanged, and nothing in this class reads the attribute.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public DateTime? DataInizioAttivita
        {
            get { return datainizioattivita; }
            set
            {
                datainizioattivita = value;
                OnPropertyChanged("DataInizioAttivita");
            }
        }

        public DateTime? DataFineAttivita
        {
            get { return datafineattivita; }
            set
            {
                datafineattivita = value;
                OnPropertyChanged("DataFineAttivita");
            }
        }

        /// <summary>
        /// Atecofin2004, Atecofin2007 and Atecofin2025 are stored side by side; setting one never
        /// updates the others, and only the 2004 and 2007 codes have a matching description
        /// property.
        /// </summary>
        public string? Atecofin2004
        {
            get { return atecofin2004; }
            set
            {
                atecofin2004 = value;
                OnPropertyChanged("Atecofin2004");
            }
        }

        /// <summary>
        /// DescrizioneAttivita and DescrizioneAttivita2007 are paired with Atecofin2004 and
        /// Atecofin2007 only by name; no code ties a description to its code.
        /// </summary>
        [LunghezzaMax(50)]
        public string DescrizioneAttivita
        {
            get { return descrizioneattivita; }
            set
            {
                descrizioneattivita = value;
                OnPropertyChanged("DescrizioneAttivita");
            }
        }

        public string? Atecofin2007
        {
            get { return atecofin2007; }
            set
            {
                atecofin2007 = value;
                OnPropertyChanged("Atecofin2007");
            }
        }

        [LunghezzaMax(50)]
        public string DescrizioneAttivita2007
        {
            get { return descrizioneattivita2007; }
            set
            {
                descrizioneattivita2007 = value;
                OnPropertyChanged("DescrizioneAttivita2007");
            }
        }

        public int? IdUfficioIva
        {
            get { return idufficioiva; }
            set
            {
                idufficioiva = value;
                OnPropertyChanged("IdUfficioIva");
            }
        }

        public bool? swAnticipoInfortunio
        {
            get { return swanticipoinfortunio; }
            set
            {
                swanticipoinfortunio = value;
                OnPropertyChanged("swAnticipoInfortunio");
            }
        }

        public bool? swArrotondamento
        {
            get { return swarrotondamento; }
            set
            {
                swarrotondamento = value;
                OnPropertyChanged("swArrotondamento");
            }
        }

        public bool? swIntegrazioneMalattia
        {
            get { return swintegrazionemalattia; }
            set
            {
                swintegrazionemalattia = value;
                OnPropertyChanged("swIntegrazioneMalattia");
            }
        }

        public string? TipoStampaRatei
        {
            get { return tipostamparatei; }
            set
            {
                tipostamparatei = value;
                OnPropertyChanged("TipoStampaRatei");
            }
        }

        /// <summary>
        /// The CifreIntere arguments differ between the two tables: 2 here and 3 on Tab2ModAP1. As
        /// int? both setters accept any value, e.g. 1234, and nothing in this class compares it
        /// with the attribute.
        /// </summary>
        [CifreIntere(2)]
        public int? Tab1ModAP1
        {
            get { return tab1modap1; }
            set
            {
                tab1modap1 = value;
                OnPropertyChanged("Tab1ModAP1");
            }
        }

        [CifreIntere(3)]
        public int? Tab2ModAP1
        {
            get { return tab2modap1; }
            set
            {
                tab2modap1 = value;
                OnPropertyChanged("Tab2ModAP1");
            }
        }

        public bool? swCalcoloRatei
        {
            get { return swcalcoloratei; }
            set
            {
                swcalcoloratei = value;
                OnPropertyChanged("swCalcoloRatei");
            }
        }

        public bool? swNoStStudioCedolino
        {
            get { return swnoststudiocedolino; }
            set
            {
                swnoststudiocedolino = value;
                OnPropertyChanged("swNoStStudioCedolino");
            }
        }

        /// <summary>
        /// LaserAutorizzazione, LaserAutoData, LaserSede and LaserNumeratore form a group limited
        /// to 10 characters, a date, 5 characters and CifreIntere(4); each is nullable and set on
        /// its own.
        /// </summary>
        [LunghezzaMax(10)]
        public string? LaserAutorizzazione
        {
            get { return laserautorizzazione; }
            set
            {
                laserautorizzazione = value;
                OnPropertyChanged("LaserAutorizzazione");
            }
        }

        public DateTime? LaserAutoData
        {
            get { return laserautodata; }
            set
            {
                laserautodata = value;
                OnPropertyChanged("LaserAutoData");
            }
        }

        [LunghezzaMax(5)]
        public string? LaserSede
        {
            get { return lasersede; }
            set
            {
                lasersede = value;
                OnPropertyChanged("LaserSede");
            }
        }

        [CifreIntere(4)]
        public int? LaserNumeratore
        {
            get { return lasernumeratore; }
            set
            {
                lasernumeratore = value;
                OnPropertyChanged("LaserNumeratore");
            }
        }

        public DateTime? DataConferimento
        {
            get { return dataconferimento; }
            set
            {
                dataconferimento = value;
                OnPropertyChanged("DataConferimento");
            }
        }

        /// <summary>
        /// A string rather than a number, so leading zeros and letters survive; the 4-character
        /// limit is declared, not applied by the setter.
        /// </summary>
        [LunghezzaMax(4)]
        public string? InailIndicPat
        {
            get { return inailindicpat; }
            set
            {
                inailindicpat = value;
                OnPropertyChanged("InailIndicPat");
            }
        }

        /// <summary>
        /// EntiBilateraliSigla is an int? and EnteBilaterale is an Entibilaterali object; assigning
        /// one leaves the other untouched, and nothing here keeps them in step.
        /// </summary>
        public int? EntiBilateraliSigla
        {
            get { return entibilateralisigla; }
            set
            {
                entibilateralisigla = value;
                OnPropertyChanged("EntiBilateraliSigla");
            }
        }

        [CifreIntere(3)]
        public int? UnitaRls
        {
            get { return unitarls; }
            set
            {
                unitarls = value;
                OnPropertyChanged("UnitaRls");
            }
        }

        public bool? swAnft4
        {
            get { return swanft4; }
            set
            {
                swanft4 = value;
                OnPropertyChanged("swAnft4");
            }
        }

        public int? IdSede
        {
            get { return idsede; }
            set
            {
                idsede = value;
                OnPropertyChanged("IdSede");
            }
        }

        public int? CespitiGruppo
        {
            get { return cespitigruppo; }
            set
            {
                cespitigruppo = value;
                OnPropertyChanged("CespitiGruppo");
            }
        }

        public int? CespitiSpecie
        {
            get { return cespitispecie; }
            set
            {
                cespitispecie = value;
                OnPropertyChanged("CespitiSpecie");
            }
        }

        public int? GiornoPatrono
        {
            get { return giornopatrono; }
            set
            {
                giornopatrono = value;
                OnPropertyChanged("GiornoPatrono");
            }
        }

        public int? ProvinciaSede
        {
            get { return provinciasede; }
            set
            {
                provinciasede = value;
                OnPropertyChanged("ProvinciaSede");
            }
        }

        public string? TipoPaghe
        {
            get { return tipopaghe; }
            set
            {
                tipopaghe = value;
                OnPropertyChanged("TipoPaghe");
            }
        }

        /// <summary>
        /// Plain auto-property: changing it raises no PropertyChanged, so the view does not refresh
        /// on bridator own.
        /// </summary>
        public Entibilaterali EnteBilaterale { get; set; }

        /// <summary>
        /// Replacing the whole collection notifies ListaEnti. Adding or removing items on the
        /// current collection bypasses this setter and surfaces only through the collection's own
        /// CollectionChanged event.
        /// </summary>
        public ObservableCollection<Aziendeenti> ListaEnti
        {
            get { return listaenti; }
            set
            {
                listaenti = value;
                OnPropertyChanged("ListaEnti");
            }
        }

        /// <summary>
        /// LunghezzaMax(1) marks CriterioCassa as a single-character code, yet any string is still
        /// stored as given.
        /// </summary>
        [LunghezzaMax(1)]
        public string? CriterioCassa
        {
            get { return criteriocassa; }
            set
            {
                criteriocassa = value;
                OnPropertyChanged("CriterioCassa");
            }
        }

        /// <summary>
        /// DescrizioneSedeLavoro, IndirizzoSedeLavoro and LocalitaSedeLavoro are auto-properties
        /// without notification, unlike IdSede and ProvinciaSede. A view bound to them does not
        /// refresh when they change after binding.
        /// </summary>
        public string DescrizioneSedeLavoro { get; set; }

        public string IndirizzoSedeLavoro { get; set; }

        public string LocalitaSedeLavoro { get; set; }

        public string? TipoVersamentoANCE
        {
            get { return tipoversamentoance; }
            set
            {
                tipoversamentoance = value;
                OnPropertyChanged("TipoVersamentoANCE");
            }
        }

        public bool? swRaggruppamentoCedolini
        {
            get { return swraggruppamentocedolini; }
            set
            {
                swraggruppamentocedolini = value;
                OnPropertyChanged("swRaggruppamentoCedolini");
            }
        }

        public bool? swNoPresenzeCedolinoDomestici
        {
            get { return swnopresenzecedolinodomestici; }
            set
            {
                swnopresenzecedolinodomestici = value;
                OnPropertyChanged("swNoPresenzeCedolinoDomestici");
            }
        }

        public bool? swCalendarioSfasato
        {
            get { return swcalendariosfasato; }
            set
            {
                swcalendariosfasato = value;
                OnPropertyChanged("swCalendarioSfasato");
            }
        }

        public bool? swMensilitaAggiuntiveSeparate
        {
            get { return swmensilitaaggiuntiveseparate; }
            set
            {
                swmensilitaaggiuntiveseparate = value;
                OnPropertyChanged("swMensilitaAggiuntiveSeparate");
            }
        }

        public string? Atecofin2025
        {
            get { return atecofin2025; }
            set
            {
                atecofin2025 = value;
                OnPropertyChanged("Atecofin2025");
            }
        }
        /// <summary>
        /// Always null, so IDataErrorInfo never reports an object-level error.
        /// </summary>
        public string? Error { get { return null; } }
        /// <summary>
        /// Called per column by data-error validation. Whatever the column, each lookup sets the
        /// inherited IsValid to true and returns null, so no property ever reports an error through
        /// this indexer.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Runs on every lookup, so querying any column overwrites a false that something
                // else may have left in IsValid.
                IsValid = true;
                // Never reassigned, so the indexer always returns null, which means the column has
                // no error.
                string result = null;

                return result;
            }
        }

    }
}
