using Controlli;
using System.Collections.ObjectModel;
using Libreria;
using System.Windows;
using Controlli.Command;
using System.Windows.Controls;
using Aziende.Reports;
using Aziende.DataAccess;
using Aziende.Model;
using Aziende.Validations;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using GestioneAnagrafica.Model;
using Aziende.Functions;
using System.Collections;
using Aziende.Forms;
using Aziende.File;

using System.ComponentModel;
using System.Windows.Controls.Primitives;
using Aziende.UserControls.Authority;
using Aziende.UserControls.Authority.Displays;
using Aziende.Reports.ExportCommands;
using Aziende.UserControls.Melvotia.Displays.Export;
using Aziende.UserControls.Melvotia.Views.Export;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Aziende.Functions.Estero;
using System.Collections.Concurrent;
using Aziende.Forms.Estero;
using Aziende.Forms.CodaModifica;
using LibreriaPaghe;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : Libreria.ZENRELORModel
    {
        private ObservableCollection<Aziende.Model.Testalistinoparcella> listinicedolini;
        /// <summary>
        /// Each notifying property raises OnPropertyChanged with bridator own name as a string literal.
        /// If the property is renamed, the string must be renamed with it, or WPF bindings stop
        /// refreshing when a new collection is assigned.
        /// </summary>
        public ObservableCollection<Testalistinoparcella> ListiniCedolini { get => listinicedolini; set { listinicedolini = value; OnPropertyChanged("ListiniCedolini"); } }
        /// <summary>
        /// These auto-properties raise no change notification. A binding reads them once, so a new
        /// collection assigned after the view has bound will not appear on screen. Adding and
        /// removing items still shows, because ObservableCollection raises bridator own collection
        /// events.
        /// </summary>
        public ObservableCollection<Tabelle> ListaDocumentiEC { get; set; }
        public ObservableCollection<Tabelle> ListaTipiDocumento { get; set; }
        public ObservableCollection<Tabelle> Questure { get; set; }
        public ObservableCollection<Tabelle> ListaMotiviPermessoEC { get; set; }

        /// <summary>
        /// swModificaContratto is a notifying flag, so bound controls react when it is set or
        /// cleared.
        /// </summary>
        private bool swmodificacontratto;
        public bool swModificaContratto { get { return swmodificacontratto; } set { swmodificacontratto = value; OnPropertyChanged("swModificaContratto"); } }
        public ObservableCollection<Tabelle> ListaUfficioDogane { get; set; }
        public ObservableCollection<Tabelle> ListaRegimiFiscaliFE { get; set; }
        public ObservableCollection<Tabelle> ListaFondiSolidarieta { get; set; }
        private ObservableCollection<Tabelle> tipilavorice;

        /// <summary>
        /// Assigning a new collection through this setter swaps the whole list shown by the bound
        /// controls. Changing the items of the existing list updates them through the
        /// ObservableCollection events.
        /// </summary>
        public ObservableCollection<Tabelle> TipiLavoriCE { get { return tipilavorice; } set { tipilavorice = value; OnPropertyChanged("TipiLavoriCE"); } }
        private ObservableCollection<Tabelle> tipifatturazioneparcellazione;

        public ObservableCollection<Tabelle> TipiFatturazioneParcellazione { get { return tipifatturazioneparcellazione; } set { tipifatturazioneparcellazione = value; OnPropertyChanged("TipiFatturazioneParcellazione"); } }
        private ObservableCollection<Tabelle> tipiritenutaacconto;

        public ObservableCollection<Tabelle> TipiRitenutaAcconto { get { return tipiritenutaacconto; } set { tipiritenutaacconto = value; OnPropertyChanged("TipiRitenutaAcconto"); } }

        public ObservableCollection<TipiPresenze> LTipiPresenze { get; set; }
        private ObservableCollection<Aziende.Model.Aziendeenti> casseedili;
        public ObservableCollection<Aziende.Model.Aziendeenti> CasseEdili { get => casseedili; set { casseedili = value; OnPropertyChanged("CasseEdili"); } }

        private Aziende.Model.Codicidm codicedmcorrente;
        public Aziende.Model.Codicidm CodiceDmCorrente { get => codicedmcorrente; set { codicedmcorrente = value; OnPropertyChanged("CodiceDmCorrente"); } }

        private Aziende.Model.Aziendeentiintegrazioni integrazionecorrente;
        public Aziende.Model.Aziendeentiintegrazioni IntegrazioneCorrente { get => integrazionecorrente; set { integrazionecorrente = value; OnPropertyChanged("IntegrazioneCorrente"); } }

        private ObservableCollection<Aziende.Model.Aziendeentiintegrazioni> integrazionidm;
        public ObservableCollection<Aziende.Model.Codicidm> CodiciDM { get; set; }
        public ObservableCollection<Aziende.Model.Aziendeentiintegrazioni> IntegrazioniDM { get => integrazionidm; set { integrazionidm = value; OnPropertyChanged("IntegrazioniDM"); } }

        private Aziende.Model.Aziendeentireferenteunico aziendeentireferenteunicocorrente;
        private ObservableCollection<Aziende.Model.Aziendeentireferenteunico> listaaziendeentireferenteunico;
        public Aziende.Model.Aziendeentireferenteunico AziendeEntiReferenteUnicoCorrente { get => aziendeentireferenteunicocorrente; set { aziendeentireferenteunicocorrente = value; OnPropertyChanged("AziendeEntiReferenteUnicoCorrente"); } }
        public ObservableCollection<Aziende.Model.Aziendeentireferenteunico> ListaAziendeEntiReferenteUnico { get => listaaziendeentireferenteunico; set { listaaziendeentireferenteunico = value; OnPropertyChanged("ListaAziendeEntiReferenteUnico"); } }

        /// <summary>
        /// Pannello, ChiudiCommand and EsciCommand are bound by the view like the other commands.
        /// The commands have private setters, so only this class can assign them.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        
        /// <summary>
        /// Private, so XAML cannot bind to it; it is only read inside this class.
        /// </summary>
        private string PannelloAttivo { get; set; }
        private double altezzapannello;
        public UCAziendeAppalti ucappalto;
        /// <summary>
        /// A Stack is last-in-first-out: Peek and Pop return the user control pushed most recently,
        /// so controls come back in the reverse of the order they were pushed.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Notifies on every assignment, so a bound height is re-applied even when the new value
        /// matches the old one.
        /// </summary>
        public double AltezzaPannello { get => altezzapannello; set { altezzapannello = value; OnPropertyChanged("AltezzaPannello"); } }
        /// <summary>
        /// Commands come in groups for each kind of record: Nuovo, Aggiorna and Cancella act on the
        /// record currently selected in the matching list. Private setters mean they are assigned
        /// only inside this class.
        /// </summary>
        public DelegateCommand NuovaAziendeCommand { get; private set; }
        public DelegateCommand RicercaAziendeCommand { get; private set; }
        public DelegateCommand AggiornaAziendeCommand { get; private set; }
        public DelegateCommand CancellaAziendeCommand { get; private set; }
        public DelegateCommand DomiciliazioneAttiAziendeCommand { get; private set; }
        public DelegateCommand CancDomiciliazioneAttiAziendeCommand { get; private set; }
        public DelegateCommand CambiaAnagraficaAziendaCommand { get; private set; }
        public DelegateCommand NuovoAziendeCSCommand { get; private set; }
        public DelegateCommand AggiornaAziendeCSCommand { get; private set; }
        public DelegateCommand CancellaAziendeCSCommand { get; private set; }
        public DelegateCommand AllegatiCSCommand { get; private set; }
        public DelegateCommand NuovoAziendeDACommand { get; private set; }
        public DelegateCommand AggiornaAziendeDACommand { get; private set; }
        public DelegateCommand CancellaAziendeDACommand { get; private set; }
        public DelegateCommand NuovoAziendeCCCommand { get; private set; }
        public DelegateCommand AggiornaAziendeCCCommand { get; private set; }
        public DelegateCommand CancellaAziendeCCCommand { get; private set; }
        public DelegateCommand NuovoAziendeCantieriCommand { get; private set; }
        public DelegateCommand AggiornaAziendeCantieriCommand { get; private set; }
        public DelegateCommand CancellaAziendeCantieriCommand { get; private set; }
        public DelegateCommand NuovoAziendeAppaltiCommand { get; private set; }
        public DelegateCommand AggiornaAziendeAppaltiCommand { get; private set; }
        public DelegateCommand CancellaAziendeAppaltiCommand { get; private set; }
        public DelegateCommand NuovoAziendeAppaltiCommesseCommand { get; private set; }
        public DelegateCommand AggiornaAziendeAppaltiCommesseCommand { get; private set; }
        public DelegateCommand CancellaAziendeAppaltiCommesseCommand { get; private set; }
        public DelegateCommand NuovoAziendeEntiCommand { get; private set; }
        public DelegateCommand AggiornaAziendeEntiCommand { get; private set; }
        public DelegateCommand CancellaAziendeEntiCommand { get; private set; }
        public DelegateCommand ComuneDAAziendeEntiCommand { get; private set; }
        public DelegateCommand IntegrazioneEntiCommand { get; private set; }
        public DelegateCommand NuovoEnteIntegrazioneCommand { get; private set; }
        public DelegateCommand AggiornaEnteIntegrazioneCommand { get; private set; }
        public DelegateCommand CancellaEnteIntegrazioneCommand { get; private set; }
        public DelegateCommand EsciIntegrazioneCommand { get; private set; }
        public DelegateCommand AziendeEntiReferenteCommand { get; private set; }
        public DelegateCommand NuovoEntiReferenteCommand { get; private set; }
        public DelegateCommand AggiornaEntiReferenteCommand { get; private set; }
        public DelegateCommand CancellaEntiReferenteCommand { get; private set; }
        public DelegateCommand AziendeEntiRecCarattCommand { get; private set; }
        public DelegateCommand NuovoAziendeInailPosizioniCommand { get; private set; }
        public DelegateCommand AggiornaAziendeInailPosizioniCommand { get; private set; }
        public DelegateCommand CancellaAziendeInailPosizioniCommand { get; private set; }
        public DelegateCommand NuovoAziendeInailPosizioniAnniCommand { get; private set; }
        public DelegateCommand AggiornaAziendeInailPosizioniAnniCommand { get; private set; }
        public DelegateCommand CancellaAziendeInailPosizioniAnniCommand { get; private set; }
        public DelegateCommand NuovoAziendeInailArtigianiCommand { get; private set; }
        public DelegateCommand AggiornaAziendeInailArtigianiCommand { get; private set; }
        public DelegateCommand CancellaAziendeInailArtigianiCommand { get; private set; }
        public DelegateCommand NuovoAziendeInailContributiCommand { get; private set; }
        public DelegateCommand AggiornaAziendeInailContributiCommand { get; private set; }
        public DelegateCommand CancellaAziendeInailContributiCommand { get; private set; }
        public DelegateCommand NuovoAziendeSediCommand { get; private set; }
        public DelegateCommand AggiornaAziendeSediCommand { get; private set; }
        public DelegateCommand CancellaAziendeSediCommand { get; private set; }
        public DelegateCommand ComuneDAAziendeSediCommand { get; private set; }
        public DelegateCommand NuovoAziendeAttivitaCommand { get; private set; }
        public DelegateCommand AggiornaAziendeAttivitaCommand { get; private set; }
        public DelegateCommand CancellaAziendeAttivitaCommand { get; private set; }
        public DelegateCommand ComuneDAAziendeAttivitaCommand { get; private set; }
        public DelegateCommand RUAziendeAttivitaCommand { get; private set; }
        public DelegateCommand NuovoAziendeAACommand { get; private set; }
        public DelegateCommand AggiornaAziendeAACommand { get; private set; }
        public DelegateCommand CancellaAziendeAACommand { get; private set; }
        public DelegateCommand DuplicaAziendeAACommand { get; private set; }
        public DelegateCommand ObbligatoAziendeAACommand { get; private set; }
        public DelegateCommand CancObbligatoAziendeAACommand { get; private set; }
        public DelegateCommand DelegatoAziendeAACommand { get; private set; }
        public DelegateCommand CancDelegatoAziendeAACommand { get; private set; }
        /// <summary>
        /// The data-access provider used by this view-model.
        /// </summary>
        private AziendeProvider provider;
        /// <summary>
        /// Backing field for StackPanelBoolProperty, which notifies with the name
        /// "StackPanelBoolProperty".
        /// </summary>
        private bool stackpanelboolProperty;

        /// <summary>
        /// Lookup lists follow one pattern: a lowercase private backing field paired with a
        /// notifying property whose name is passed to OnPropertyChanged.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lnaturagiuridica;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LNaturaGiuridica { get => lnaturagiuridica; set { lnaturagiuridica = value; OnPropertyChanged("LNaturaGiuridica"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lformagiuridica;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LFormaGiuridica { get => lformagiuridica; set { lformagiuridica = value; OnPropertyChanged("LFormaGiuridica"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lstatosocieta;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LStatoSocieta { get => lstatosocieta; set { lstatosocieta = value; OnPropertyChanged("LStatoSocieta"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lsituazioneimposta;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LSituazioneImposta { get => lsituazioneimposta; set { lsituazioneimposta = value; OnPropertyChanged("LSituazioneImposta"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacritericassa;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCriteriCassa { get => listacritericassa; set { listacritericassa = value; OnPropertyChanged("ListaCriteriCassa"); } }
        private ObservableCollection<Aziende.Model.PianoDeiConti> lstrutturabilancio;
        public ObservableCollection<Aziende.Model.PianoDeiConti> LStrutturaBilancio { get => lstrutturabilancio; set { lstrutturabilancio = value; OnPropertyChanged("LStrutturaBilancio"); } }
        private ObservableCollection<Aziende.Model.CespitiGruppi> lcespitigruppi;
        public ObservableCollection<Aziende.Model.CespitiGruppi> LCespitiGruppi { get => lcespitigruppi; set { lcespitigruppi = value; OnPropertyChanged("LCespitiGruppi"); } }
        private ObservableCollection<Aziende.Model.CespitiGruppi> lcespitispecie;
        public ObservableCollection<Aziende.Model.CespitiGruppi> LCespitiSpecie { get => lcespitispecie; set { lcespitispecie = value; OnPropertyChanged("LCespitiSpecie"); } }
        private ObservableCollection<Aziende.Model.CespitiGruppi> lcespitispeciegruppi;
        public ObservableCollection<Aziende.Model.CespitiGruppi> LCespitiSpecieGruppi { get => lcespitispeciegruppi; set { lcespitispeciegruppi = value; OnPropertyChanged("LCespitiSpecieGruppi"); } }
        private ObservableCollection<Aziende.Model.Studio> lstudio;
        public ObservableCollection<Aziende.Model.Studio> LStudio { get => lstudio; set { lstudio = value; OnPropertyChanged("LStudio"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipoversamentof24;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LTipoVersamentoF24 { get => ltipoversamentof24; set { ltipoversamentof24 = value; OnPropertyChanged("LTipoVersamentoF24"); } }
        /// <summary>
        /// The backing field is itself public, so code can assign it directly. A direct assignment
        /// skips the LSesso setter and raises no notification.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> lsesso;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LSesso { get => lsesso; set { lsesso = value; OnPropertyChanged("LSesso"); } }
        /// <summary>
        /// These lists are exposed only as public fields. WPF data binding works with properties,
        /// not fields, so a binding path cannot reach them as they stand.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltiposoggetto;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipiindirizzi;
        public ObservableCollection<Aziende.Model.TAppoggio> lsediinail;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> lcarichprinevani;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ldatiporegistro;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ldatipoagevolazione;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipiversamentiance;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> luoghiiscrizionenave;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LuoghiIscrizioneNavi { get => luoghiiscrizionenave; set { luoghiiscrizionenave = value; OnPropertyChanged("LuoghiIscrizioneNavi"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipinave;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiNave { get => tipinave; set { tipinave = value; OnPropertyChanged("TipiNave"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> classificazioninave;
        /// <summary>
        /// Unlike bridator neighbours, this setter raises no change notification. Bound controls show a
        /// newly assigned collection only if it is set before the binding first reads the property.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ClassificazioniNave { get => classificazioninave; set { classificazioninave = value; } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> caricherevisione;
        public bool StackPanelBoolProperty
        {
            get { return stackpanelboolProperty; }
            set { stackpanelboolProperty = value; OnPropertyChanged("StackPanelBoolProperty"); }
        }

        /// <summary>
        /// Each "...corrente" field holds the record selected in the matching "l..." list, for
        /// example aziendasedecorrente for laziendesedi. The commands for that kind of record act
        /// on it.
        /// </summary>
        private Aziende.Model.Aziende aziendacorrente;
        private Aziende.Model.Aziendecarichprinevani aziendacscorrente;
        private ObservableCollection<Aziende.Model.Aziendecarichprinevani> laziendecs;
        /// <summary>
        /// A collection view over laziendecs; sorting and filtering applied here change what the
        /// bound grid shows without changing the underlying list.
        /// </summary>
        public ICollectionView LAziendeCSView;
        private Aziende.Model.Aziendedatiannuali aziendadacorrente;
        private ObservableCollection<Aziende.Model.Aziendedatiannuali> laziendeda;
        private Aziende.Model.Conticorrenti aziendacccorrente;
        private ObservableCollection<Aziende.Model.Conticorrenti> laziendecc;
        private Aziende.Model.Aziendecantieri aziendacantierecorrente;
        private ObservableCollection<Aziende.Model.Aziendecantieri> laziendecantieri;
        private Aziende.Model.Aziendeappalto aziendaappaltocorrente;
        private ObservableCollection<Aziende.Model.Aziendeappalto> laziendeappalti;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lattivitace;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipoentece;
        private Aziende.Model.Aziendeappaltocommessa aziendaappaltocommessacorrente;
        private ObservableCollection<Aziende.Model.Aziendeappaltocommessa> laziendeappalticommesse;
        private ObservableCollection<Province> lprovince;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lsituazione;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lattivitafino2007;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lattivitada2007;
        private Aziende.Model.Aziendeenti aziendaentecorrente;
        private ObservableCollection<Aziende.Model.Aziendeenti> laziendeenti;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipienti;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipoposizioni;
        private ObservableCollection<Aziende.Model.Casseedili> lcasseedili;
        private Aziende.Model.Casseedili cassaedilecorrente;
        private Aziende.Model.Aziendeinailposizioni aziendainailposizionicorrente;
        private ObservableCollection<Aziende.Model.Aziendeinailposizioni> laziendeinailposizioni;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipoinailposizioni;
        private Aziende.Model.Aziendeinailposizionianno aziendainailposizioniannicorrente;
        private ObservableCollection<Aziende.Model.Aziendeinailposizionianno> laziendeinailposizionianni;
        private Aziende.Model.Aziendeinailartigiani aziendainailartigianicorrente;
        private ObservableCollection<Aziende.Model.Aziendeinailartigiani> laziendeinailartigiani;
        private Aziende.Model.Aziendeinailcontributi aziendainailcontributicorrente;
        private ObservableCollection<Aziende.Model.Aziendeinailcontributi> laziendeinailcontributi;
        private Aziende.Model.Aziendesedi aziendasedecorrente;
        private ObservableCollection<Aziende.Model.Aziendesedi> laziendesedi;
        /// <summary>
        /// A view over laziendesedi. filtrosedi holds the text used to filter it.
        /// </summary>
        public ICollectionView LAziendeSediView;
        private string filtrosedi;
        private Aziende.Model.Aziendeattivita aziendaattivitacorrente;
        private ObservableCollection<Aziende.Model.Aziendeattivita> laziendeattivita;
        /// <summary>
        /// The year in each name tells these lists apart: 2004, 2007 and 2025.
        /// </summary>
        private ObservableCollection<Aziende.Model.TAppoggio> latecofin2004;
        private ObservableCollection<Aziende.Model.TAppoggio> latecofin2007;
        private ObservableCollection<Aziende.Model.TAppoggio> latecofin2025;
        private ObservableCollection<Aziende.Model.Ufficifinanziari> lufficiiva;
        private ObservableCollection<Tabelle> ltipopatunilav;
        private ObservableCollection<Tabelle> ltipoattivitapaghe;
        private ObservableCollection<Tabelle> ltipostamparatei;
        private ObservableCollection<Aziende.Model.TAppoggio> lentibilaterali;
        private ObservableCollection<Aziende.Model.TAppoggio> lritenuteenti;
        /// <summary>
        /// A view over laziendeattivita. filtroattivita holds the text used to filter it.
        /// </summary>
        public ICollectionView LAziendeAttivitaView;
        private string filtroattivita;
        /// <summary>
        /// aziendaaacorrente is the yearly-data row selected in laziendeaa, the yearly data of an
        /// activity.
        /// </summary>
        private Aziende.Model.Aziendeattivitadatiannuali aziendaaacorrente;
        private ObservableCollection<Aziende.Model.Aziendeattivitadatiannuali> laziendeaa;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lregimecontabile;
        private ObservableCollection<Tabelle> lperiodicitaiva;
        private ObservableCollection<Tabelle> lregimeiva;
        private ObservableCollection<Tabelle> lregimeagrario;
        private ObservableCollection<Tabelle> ltipoinviotelematico;
        private ObservableCollection<Tabelle> lmodelloivaannuale;
        private ObservableCollection<Tabelle> lmodelloredditi;
        private ObservableCollection<Tabelle> lintraperiodoacquisti;
        private ObservableCollection<Tabelle> lintraperiodovendite;
        private ObservableCollection<Tabelle> ltipoplafond;
        /// <summary>
        /// Contracts of an activity: aziendaaccorrente is the row selected in laziendeac, and
        /// lcontratti is the lookup list to pick from.
        /// </summary>
        private Aziende.Model.Aziendeattivitacontratti aziendaaccorrente;
        private ObservableCollection<Aziende.Model.Aziendeattivitacontratti> laziendeac;
        private ObservableCollection<Aziende.Model.TAppoggio> lcontratti;
        public DelegateCommand NuovoAziendeACCommand { get; private set; }
        public DelegateCommand AggiornaAziendeACCommand { get; private set; }
        public DelegateCommand CancellaAziendeACCommand { get; private set; }
        /// <summary>
        /// Agencies of an activity: aziendaaecorrente is the row selected in laziendeae.
        /// </summary>
        private Aziende.Model.Aziendeattivitaenti aziendaaecorrente;
        private ObservableCollection<Aziende.Model.Aziendeattivitaenti> laziendeae;
        public DelegateCommand NuovoAziendeAECommand { get; private set; }
        public DelegateCommand AggiornaAziendeAECommand { get; private set; }
        public DelegateCommand CancellaAziendeAECommand { get; private set; }
        /// <summary>
        /// Single records, each with no list of bridator own.
        /// </summary>
        private Aziende.Model.Aziendeparcellazione datiparcellazione;
        private Aziende.Model.Anagraficadati770 dati770;
        private Aziende.Model.RiduzioneEdili riduzioneedilecorrente;

        private ObservableCollection<Aziende.Model.AziendeStampa> listaaziendestampa;

        #region Gestione Paghe (da importare)
        /// <summary>
        /// Lookup lists for the payroll settings.
        /// </summary>
        private ObservableCollection<Tabelle> tipistagionali;
        private ObservableCollection<Tabelle> tipimaturazioneferie;
        private ObservableCollection<Tabelle> tipimaturazionepermessi;
        private ObservableCollection<Tabelle> tipisceltatfr;
        private ObservableCollection<Tabelle> tipiretribuzione;
        private ObservableCollection<Tabelle> tipiorarisettimanali;
        private ObservableCollection<Aziende.Model.VociPagaSelezioni> listastrutture;
        private ObservableCollection<Tabelle> listacentricosto;
        private ObservableCollection<Tabelle> tipiintegrazioni;
        private ObservableCollection<Tabelle> tipologiecontrattuali;
        /// <summary>
        /// swmodificaaziendainailartigianianno is a flag kept next to the selected artisan-year
        /// record.
        /// </summary>
        private Aziendeinailartigianianno aziendainailartigianiannocorrente;
        private bool swmodificaaziendainailartigianianno;


        #endregion
        #region Studi di settore
        /// <summary>
        /// aziendastudiocorrente is the row selected in lazienderuolistudio, and listaruolistudio
        /// is the lookup list of roles.
        /// </summary>
        private ObservableCollection<Aziendestudio> lazienderuolistudio;
        private Aziendestudio aziendastudiocorrente;
        private ObservableCollection<Tabelle> listaruolistudio;
        private bool swabilitaruolo;
        /// <summary>
        /// listaposizioniaccorpabili is a separate list of the same type as laziendeinailposizioni.
        /// </summary>
        private ObservableCollection<Aziende.Model.Aziendeinailposizioni> listaposizioniaccorpabili;
        /// <summary>
        /// fe and feanno hold the rows selected in listafe and listafeanno.
        /// </summary>
        private ObservableCollection<FE> listafe;
        private ObservableCollection<FEAnno> listafeanno;
        private FE fe;
        private FEAnno feanno;
        #endregion
    }
}
