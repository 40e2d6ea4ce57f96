/*
 * Runs the guest registration-card workflow in WPF. It loads the guests due for registration on
 * the working date, lets the user pick a declarant and companions, checks their personal data,
 * numbers and stores a card, and exports the card holders to XML. For a chosen arrival date it
 * also lists saved cards, prints an arrivals report, writes fixed-width text records for the
 * selected cards and sends them through the Alloggiati Web SOAP client, saving the daily receipt
 * as a PDF. Most methods share ListaOspiti, ListaSelezione (declarant at index 0), Dichiarante,
 * ComponenteCorrente and the Resoconto log. Opening a card locks its reservations and leaving it
 * unlocks them, and a document scanner is driven by writing a request XML to a folder and polling
 * for a response XML on a BackgroundWorker.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Xml;
using System.Xml.Serialization;
using Libreria;
using Main;
using Controlli;
using Libreria.GestioneTabelle;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using LibreriaWS;
using LibreriaWS.WSAlloggiatiWeb;
using SchedeNotifica.DataAccess;
using SchedeNotifica.Model;
using GestioneAnagrafica.Model;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using LibreriaHotel;
using System.Xml.Linq;
using GestioneAnagrafica.DataAccess;
using Schedearrivo = LibreriaModelStampe.Model.Schedearrivo;

namespace SchedeNotifica.VVModel
{
    /// <summary>
    /// Every settable property below stores its backing field and then raises PropertyChanged with
    /// its own name through OnPropertyChanged, so WPF bindings refresh. A few setters also do extra
    /// work: CameraFiltro re-applies the arrivals filter, ComponenteCorrente re-checks whether a
    /// scanned document exists, and DataArriviFiltro recomputes the declarant age thresholds.
    /// </summary>
    public class SchedeNotificaVVM: INotifyPropertyChanged
    {
        /// <summary>
        /// Loaded once in the constructor for the first structure in ListaStrutture with the
        /// interfacing type "SD". This happens before StrutturaCorrente may be switched to the
        /// globally selected structure, and nothing shown reloads it when the structure changes.
        /// swpassportscan reads its two key fields.
        /// </summary>
        private SchedeNotifica.Model.StrutturericettiveInterfacciamenti interfacciamentoscansione;
        public SchedeNotifica.Model.StrutturericettiveInterfacciamenti InterfacciamentoScansione
        {
            get { return interfacciamentoscansione; }
            set
            {
                interfacciamentoscansione = value;
                OnPropertyChanged("InterfacciamentoScansione");
            }
        }

        /// <summary>
        /// indica se il cliente ha acquistato il servizio di scansione documenti
        /// </summary>
        public bool swservizioscansione { get; set; }

        /// <summary>
        /// Caption for the scan synchronisation button, chosen in the constructor from one of two
        /// fixed strings according to swpassportscan. The leading underscore is the WPF access-key
        /// marker.
        /// </summary>
        private string descrizionetastoscansione;
        public string DescrizioneTastoScansione
        {
            get
            {
                return descrizionetastoscansione;
            }
            set
            {
                descrizionetastoscansione = value;
                OnPropertyChanged("DescrizioneTastoScansione");
            }
        }

        /// <summary>
        /// Visible when the scan service is active and Hidden otherwise. Hidden keeps the layout
        /// space of the control, unlike Collapsed.
        /// </summary>
        private Visibility swabilitaacquisizione;
        public Visibility swAbilitaAcquisizione
        {
            get
            {
                return swabilitaacquisizione;
            }
            set
            {
                swabilitaacquisizione = value;
                OnPropertyChanged("swAbilitaAcquisizione");
            }
        }

        /// <summary>
        /// Recomputed by the ComponenteCorrente setter from provider.EsisteDocumento for the
        /// component's Id. When ComponenteCorrente is set to null it keeps its previous value.
        /// </summary>
        private Visibility swvisualizzadocumento;
        public Visibility swVisualizzaDocumento
        {
            get
            {
                return swvisualizzadocumento;
            }
            set
            {
                swvisualizzadocumento = value;
                OnPropertyChanged("swVisualizzaDocumento");
            }
        }

        /// <summary>
        /// Scan state: RichiediScansione replaces the wait window and the worker on every request,
        /// and waitAcquisizione sets worker to null when polling ends. scanFolder is the exchange
        /// folder read in the constructor, and the request and response file names are appended to
        /// it directly.
        /// </summary>
        private WPFWaitScan wpfWaitScan = new WPFWaitScan();
        string scanFolder;
        private BackgroundWorker worker = new BackgroundWorker();

        /// <summary>
        /// Initialised with an empty delegate so it can be invoked without a null check.
        /// Worker_RunWorkerCompleted raises it after closing the wait window, which lets the view
        /// refresh once the scan data have been applied.
        /// </summary>
        public delegate void ScanCompleted();
        public event ScanCompleted OnScanCompleted = delegate { };
        /// <summary>
        /// Built by ImpostaFiltroAnagrafica over ListaAnagrafica. It stays null until that method
        /// runs with a loaded list.
        /// </summary>
        public ICollectionView ListaAnagraficaView;



        /// <summary>
        /// Filled once in the constructor from provider.CaricaStrutture. The constructor reads
        /// element 0, so an empty list throws there, and RichiamoElenco reads element 2 under one
        /// licence code.
        /// </summary>
        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        /// <summary>
        /// The structure every load, numbering, path and web-service call uses. Its Id, its company
        /// and activity codes and its web-service credentials all feed the methods below.
        /// </summary>
        private Strutturericettive strutturacorrente;
        public Strutturericettive StrutturaCorrente
        {
            get { return strutturacorrente; }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }

        /// <summary>
        /// Rebuilt by RichiamoElenco as a new collection copied from ListaStrutture, possibly with
        /// one extra cloned entry. This lets the list page show an entry that ListaStrutture itself
        /// does not contain.
        /// </summary>
        private ObservableCollection<Strutturericettive> listastruttureelenco;
        public ObservableCollection<Strutturericettive> ListaStruttureElenco
        {
            get { return listastruttureelenco; }
            set
            {
                listastruttureelenco = value;
                OnPropertyChanged("ListaStruttureElenco");
            }
        }
        
        /// <summary>
        /// Zero means a card not yet numbered. SelezioneScheda sets it to the number of an existing
        /// card. ConfermaDati only draws a new number and calls RegistraScheda when it is zero, and
        /// CancellaScheda deletes and renumbers using it.
        /// </summary>
        private int progressivoscheda;
        public int ProgressivoScheda
        {
            get { return progressivoscheda; }
            set
            {
                progressivoscheda = value;
                OnPropertyChanged("ProgressivoScheda");
            }
        }

        /// <summary>
        /// View controls handed in by the page. CreaPannello, CompilazioneScheda, AbilitaCampi and
        /// ProssimoComponente call them directly, so they must be assigned before those methods
        /// run.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        public Controlli.ListView lstSelezione { get; set; }
        public Controlli.TextBox txtCognome { get; set; }

        /// <summary>
        /// Set by ConfermaDati and StampaElenco from provider.LeggiAzienda. The ZTL request takes
        /// its tax code, and the privacy sheets and report header take its name and address.
        /// </summary>
        private Anagrafica anagraficaazienda;
        public Anagrafica AnagraficaAzienda
        {
            get { return anagraficaazienda; }
            set
            {
                anagraficaazienda = value;
                OnPropertyChanged("AnagraficaAzienda");
            }
        }

        /// <summary>
        /// The establishment record resolved in the numbered part of ConfermaDati. It is assigned
        /// only when an activity seat or company record is found, and AggiungiComponente reads it
        /// for the privacy sheets.
        /// </summary>
        private Anagrafica anagraficaesercizio;
        public Anagrafica AnagraficaEsercizio
        {
            get { return anagraficaesercizio; }
            set
            {
                anagraficaesercizio = value;
                OnPropertyChanged("AnagraficaEsercizio");
            }
        }

        /// <summary>
        /// Plain-text log built by AggiungiaResoconto and by direct appends in the sending methods.
        /// ControlloDati and FileTelematico treat a non-empty value after their checks as a
        /// validation failure, so each check run starts by clearing it.
        /// </summary>
        private string resoconto;
        public string Resoconto
        {
            get { return resoconto; }
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }

        /// <summary>
        /// Passed unchanged to provider.AggiornaDati whenever the selection is saved.
        /// </summary>
        private bool swregistrafamiliari;
        public bool swRegistrafamiliari
        {
            get { return swregistrafamiliari; }
            set
            {
                swregistrafamiliari = value;
                OnPropertyChanged("swRegistrafamiliari");
            }
        }

        /// <summary>
        /// AbilitaCampi sets it to true only while ComponenteCorrente is the declarant, so bindings
        /// can limit some fields to the declarant.
        /// </summary>
        private bool swabilitati;
        public bool swAbilitati
        {
            get { return swabilitati; }
            set
            {
                swabilitati = value;
                OnPropertyChanged("swAbilitati");
            }
        }

        /// <summary>
        /// Assigning the filter again on every change makes the view re-evaluate its rows.
        /// ListaArriviView must already exist, which the constructor ensures before any binding can
        /// write here.
        /// </summary>
        private string camerafiltro;
        public string CameraFiltro
        {
            get { return camerafiltro; }
            set
            {
                camerafiltro = value;
                ListaArriviView.Filter = ListaArriviViewFiltro;
                OnPropertyChanged("CameraFiltro");
            }
        }

        public ICollectionView ListaArriviView;
        /// <summary>
        /// Keeps a row only when CameraFiltro is empty or equal to the row's Camera, compared as
        /// exact, case-sensitive strings. For example, with CameraFiltro "12" a guest in "12" stays
        /// and one in "012" is hidden; a null item is always dropped.
        /// </summary>
        private bool ListaArriviViewFiltro(object item)
        {
            Prenotazionicomponenti o = (Prenotazionicomponenti)item;
            if (o == null) return false;

            if (!string.IsNullOrEmpty(CameraFiltro))
                if (o.Camera != CameraFiltro) return false;

            return true;
        }

        /// <summary>
        /// The guest whose document and details head the card. CompilazioneScheda and
        /// SelezioneScheda set it, and it is also kept at index 0 of ListaSelezione.
        /// </summary>
        private Prenotazionicomponenti dichiarante;
        public Prenotazionicomponenti Dichiarante
        {
            get { return dichiarante; }
            set
            {
                dichiarante = value;
                OnPropertyChanged("Dichiarante");
            }
        }


        /// <summary>
        /// Every non-null assignment asks the provider whether a scanned document exists for that
        /// component, so setting it costs a database round trip.
        /// </summary>
        private Prenotazionicomponenti componentecorrente;
        public Prenotazionicomponenti ComponenteCorrente
        {
            get { return componentecorrente; }
            set
            {
                componentecorrente = value;
                if (componentecorrente != null)
                {
                    swVisualizzaDocumento = provider.EsisteDocumento(ComponenteCorrente.Id) ? Visibility.Visible : Visibility.Hidden;
                }
                OnPropertyChanged("ComponenteCorrente");
            }
        }

        /// <summary>
        /// Besides notifying, the setter derives the two declarant age limits, 14 and 18 years
        /// before the chosen date. For example, moving the filter forward one day moves both limits
        /// forward one day. ControlloDati compares the declarant's birth date with them. The limits
        /// are plain auto-properties and raise no change notification.
        /// </summary>
        private DateTime dataarrivifiltro;
        public DateTime DataArriviFiltro
        {
            get { return dataarrivifiltro; }
            set
            {
                dataarrivifiltro = value;
                OnPropertyChanged("DataArriviFiltro");
                DataMinimaDichiarante = dataarrivifiltro.AddYears(-14);
                DataMinimaDichiaranteAvviso = dataarrivifiltro.AddYears(-18);
            }
        }

        public DateTime DataMinimaDichiarante { get; set; }
        public DateTime DataMinimaDichiaranteAvviso { get; set; }

        /// <summary>
        /// Navigation stack of the page user controls, handed to InfoPage for every page change.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        #region Interfaccia INotifyPropertyChanged
        public event PropertyChangedEventHandler PropertyChanged;
        #endregion

        private SchedeNotifica.Model.Risorse cameracorrente;
        public SchedeNotifica.Model.Risorse CameraCorrente
        {
            get { return cameracorrente; }
            set
            {
                cameracorrente = value;
                OnPropertyChanged("CameraCorrente");
            }
        }

        /// <summary>
        /// Data-access object for every database read and write made below. The lookup tables that
        /// follow are filled in the constructor from GestoreTabelle and stay fixed afterwards.
        /// </summary>
        private SchedeNotificaProvider provider;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoSoggetto { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiIndirizzi { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipologiaRid { get; set; }

        private ObservableCollection<Comuni> listacomuni;
        public ObservableCollection<Comuni> ListaComuni
        {
            get { return listacomuni; }
            set
            {
                listacomuni = value;
                OnPropertyChanged("ListaComuni");
            }
        }

        private ObservableCollection<Comuni> listacomuninascita;
        public ObservableCollection<Comuni> ListaComuniNascita
        {
            get { return listacomuninascita; }
            set
            {
                listacomuninascita = value;
                OnPropertyChanged("ListaComuniNascita");
            }
        }

        private ObservableCollection<Comuni> listanazioni;
        public ObservableCollection<Comuni> ListaNazioni
        {
            get { return listanazioni; }
            set
            {
                listanazioni = value;
                OnPropertyChanged("ListaNazioni");
            }
        }

        /// <summary>
        /// Global hotel settings read once in the constructor. DataLavoro, the working date, is the
        /// base for the guest load, the date filters and the exemption ages; other fields hold the
        /// parking service id and the scanner keys.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        /// <summary>
        /// Guests due for registration on the working date, reloaded by GetOspitiDaRegistrare.
        /// Their swSelezionato flags mark who belongs to the card being built and are cleared when
        /// the card page is left.
        /// </summary>
        private ObservableCollection<Prenotazionicomponenti> listaospiti;
        public ObservableCollection<Prenotazionicomponenti> ListaOspiti
        {
            get { return listaospiti; }
            set
            {
                listaospiti = value;
                OnPropertyChanged("ListaOspiti");
            }
        }

        /// <summary>
        /// Guests on the card being edited or sent. After CompilazioneScheda and SelezioneScheda
        /// the declarant is element 0, which ConfermaDati, RecuperoFamiliari, StampaSchedePrivacy
        /// and AggiungiComponente rely on.
        /// </summary>
        private ObservableCollection<Prenotazionicomponenti> listaselezione;
        public ObservableCollection<Prenotazionicomponenti> ListaSelezione
        {
            get { return listaselezione; }
            set
            {
                listaselezione = value;
                OnPropertyChanged("ListaSelezione");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipidocumento;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiDocumento
        {
            get { return listatipidocumento; }
            set
            {
                listatipidocumento = value;
                OnPropertyChanged("ListaTipiDocumento");
            }
        }

        /// <summary>
        /// Print mode read by ConfermaDati. "V" skips validation and fills only the header block
        /// with the reservation description. "N" fills only the numbered block. The default "C"
        /// fills both, using the declarant's full name in the header.
        /// </summary>
        private string tipostampa = "C";
        public string TipoStampa
        {
            get
            {
                return tipostampa;
            }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }

        private ObservableCollection<ComponentiGruppo> listacomponenti;
        public ObservableCollection<ComponentiGruppo> ListaComponenti
        {
            get { return listacomponenti; }
            set
            {
                listacomponenti = value;
                OnPropertyChanged("ListaComponenti");
            }
        }


        /// <summary>
        /// Cards for the chosen structure and date loaded by CaricaSchede. Each entry carries its
        /// components, a Selezionato flag used for sending, a swInviato flag, its progressive
        /// number and an apartment id.
        /// </summary>
        private ObservableCollection<Schedine> listaschedine;
        public ObservableCollection<Schedine> ListaSchedine
        {
            get { return listaschedine; }
            set
            {
                listaschedine = value;
                OnPropertyChanged("ListaSchedine");
            }
        }


        /// <summary>
        /// Rows for the arrivals report, rebuilt by StampaElenco with one row per card component.
        /// The sending methods reset it to an empty collection.
        /// </summary>
        private ObservableCollection<Schedearrivo> listaschedearrivo;
        public ObservableCollection<Schedearrivo> ListaSchedearrivo
        {
            get { return listaschedearrivo; }
            set
            {
                listaschedearrivo = value;
                OnPropertyChanged("ListaSchedearrivo");
            }
        }

        /// <summary>
        /// Exemption codes configured for the current structure. ControlloEsenzione only assigns a
        /// code that appears here, so a structure without "M14" never gets that code.
        /// </summary>
        private ObservableCollection<Struttureesenzionitassa> listaesenzioni;
        public ObservableCollection<Struttureesenzionitassa> ListaEsenzioni
        {
            get { return listaesenzioni; }
            set
            {
                listaesenzioni = value;
                OnPropertyChanged("ListaEsenzioni");
            }
        }

        /// <summary>
        /// Default birth place and residence codes copied into empty fields by AbilitaCampi.
        /// RichiamoCompilazione and CompilazioneScheda reset both to empty.
        /// </summary>
        private string ultimanascita;
        public string UltimaNascita
        {
            get { return ultimanascita; }
            set
            {
                ultimanascita = value;
                OnPropertyChanged("UltimaNascita");
            }
        }

        private string ultimaresidenza;
        public string UltimaResidenza
        {
            get { return ultimaresidenza; }
            set
            {
                ultimaresidenza = value;
                OnPropertyChanged("UltimaResidenza");
            }
        }

        /// <summary>
        /// Toggled together with VisibilitaListaAnagrafica so the page shows either the registry
        /// list or the Resoconto log.
        /// </summary>
        private Visibility visibilitaresoconto;
        public Visibility VisibilitaResoconto
        {
            get { return visibilitaresoconto; }
            set
            {
                visibilitaresoconto = value;
                OnPropertyChanged("VisibilitaResoconto");
            }
        }

        private Visibility visibilitalistaanagrafica;
        public Visibility VisibilitaListaAnagrafica
        {
            get { return visibilitalistaanagrafica; }
            set
            {
                visibilitalistaanagrafica = value;
                OnPropertyChanged("VisibilitaListaAnagrafica");
            }
        }

        /// <summary>
        /// Candidate registry records for the card page, loaded off the calling thread by
        /// PrendiAnagrafiche and narrowed by ListaAnagraficaFiltro.
        /// </summary>
        private ObservableCollection<AnagraficaScheda> listaanagrafica;
        public ObservableCollection<AnagraficaScheda> ListaAnagrafica
        {
            get { return listaanagrafica; }
            set
            {
                listaanagrafica = value;
                OnPropertyChanged("ListaAnagrafica");
            }
        }
        
        private ObservableCollection<Tabelle> listadenominazioneurbanistica;
        public ObservableCollection<Tabelle> ListaDenominazioneUrbanistica
        {
            get
            {
                return listadenominazioneurbanistica;
            }
            set
            {
                listadenominazioneurbanistica = value;
                OnPropertyChanged("ListaDenominazioneUrbanistica");
            }
        }

        /// <summary>
        /// Shown only when the declarant has swTassaSoggiornoPerConto set. CompilazioneScheda and
        /// SelezioneScheda first reset it to Hidden.
        /// </summary>
        private Visibility visilibilitaforzaturatassacliente;
        public Visibility VisilibilitaForzaturaTassaCliente
        {
            get { return visilibilitaforzaturatassacliente; }
            set
            {
                visilibilitaforzaturatassacliente = value;
                OnPropertyChanged("VisilibilitaForzaturaTassaCliente");
            }
        }

        private ObservableCollection<Lingue> listalingue;
        public ObservableCollection<Lingue> ListaLingue
        {
            get { return listalingue; }
            set
            {
                listalingue = value;
                OnPropertyChanged("ListaLingue");
            }
        }

        /// <summary>
        /// IdLingua is reset to 0 by RichiamoCompilazione, and while non-zero AbilitaCampi copies
        /// it to components without a language. swRichiamoEsterno is set by the two entry points
        /// called from outside, SchedaEsterno and InvioFileEsterno.
        /// </summary>
        public int IdLingua { get; set; }
        public bool swRichiamoEsterno { get; set; }

        /// <summary>
        /// Group-wide exemption code applied to the selection by EsenzioneGruppo.
        /// </summary>
        private string esenzionetassasoggiorno;
        public string EsenzioneTassaSoggiorno
        {
            get { return esenzionetassasoggiorno; }
            set
            {
                esenzionetassasoggiorno = value;
                OnPropertyChanged("EsenzioneTassaSoggiorno");
            }
        }

        /// <summary>
        /// Filled in the constructor with ids 0 to 3, where 0 has a blank description. The ZTL
        /// request in ConfermaDati uses a stored TipoVeicolo only when it is 2 or 3 and sends 1
        /// otherwise.
        /// </summary>
        private ObservableCollection<Tabelle> listatipiveicoli;
        public ObservableCollection<Tabelle> ListaTipiVeicoli
        {
            get
            {
                return listatipiveicoli;
            }
            set
            {
                listatipiveicoli = value;
                OnPropertyChanged("ListaTipiVeicoli");
            }
        }

        /// <summary>
        /// Starts Collapsed. AbilitaCampi can switch it to Visible, and nothing shown sets it back.
        /// </summary>
        private Visibility visibilitaztl = Visibility.Collapsed;
        public Visibility VisibilitaZTL
        {
            get { return visibilitaztl; }
            set
            {
                visibilitaztl = value;
                OnPropertyChanged("VisibilitaZTL");
            }
        }

        /// <summary>
        /// True while the current component has no permit timestamp, so a permit can be requested
        /// only once per component.
        /// </summary>
        private bool abilitapermessoztl;
        public bool AbilitaPermessoZtl
        {
            get { return abilitapermessoztl; }
            set
            {
                abilitapermessoztl = value;
                OnPropertyChanged("AbilitaPermessoZtl");
            }
        }

        /// <summary>
        /// The order of the steps matters. StrutturaCorrente starts as the first structure, the
        /// scan interfacing is read for it, and then it may move to the globally selected one.
        /// DatiGeneraliHotel must be loaded before DataArriviFiltro, GetOspitiDaRegistrare and
        /// swpassportscan, which all read it.
        /// </summary>
        public SchedeNotificaVVM(SchedeNotificaProvider provider)
        {
            this.provider = provider;

            ListaStrutture = this.provider.CaricaStrutture();
            StrutturaCorrente = ListaStrutture[0];
            InterfacciamentoScansione = provider.GetInterfacciamento(StrutturaCorrente.Id, "SD");

            // Switches only when the global id is set and present in the list, otherwise the first
            // structure stays current.
            if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                StrutturaCorrente = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);

            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.Si);
            ListaTipologiaRid = GestoreTabelle.GetTabelle(19, OrdineTabelle.Numerico, ValoreNullo.Si);
            ListaTipiDocumento = GestoreTabelle.GetTabelle(73);
            ListaComuniNascita = RicercaComuneProvider.ListaComuniNascita;
            ListaComuni = RicercaComuneProvider.ListaComuni;
            ListaNazioni = RicercaComuneProvider.GetNazioni();
            ListaLingue = RicercaComuneProvider.ListaLingue;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            DataArriviFiltro = DatiGeneraliHotel.DataLavoro;
            GetOspitiDaRegistrare();
            ListaArriviView = CollectionViewSource.GetDefaultView(ListaOspiti);

            ListaEsenzioni = this.provider.CaricaEsenzioniTax(StrutturaCorrente.Id);

            ListaDenominazioneUrbanistica = this.provider.CaricaListaDenominazioneUrbanistica();

            // The null result of the activation check is turned into false.
            swservizioscansione = Varie.controlloattivazionemodulo(DateTime.Today, 60) ?? false;
            swAbilitaAcquisizione = swservizioscansione ? Visibility.Visible : Visibility.Hidden;

            if (swpassportscan())
                DescrizioneTastoScansione = "_Sincronizza PassportScan";
            else
                DescrizioneTastoScansione = "_Sincronizza FacileCheckin";

            // A non-empty folder that does not end with "/" gets "//" appended, and the
            // machine-specific request and response names are then concatenated to it. An empty
            // setting stays empty, and RichiediScansione rejects that case.
            scanFolder = VarieHotel.GetObviTix().PathAcquisizioneDocumenti;
            if (!string.IsNullOrEmpty(scanFolder) && !scanFolder.EndsWith("/"))
                scanFolder = scanFolder + "//";

            // Fixed vehicle list with a blank entry at id 0, so an unset vehicle has a matching
            // row to bind to.
            ListaTipiVeicoli = new ObservableCollection<Tabelle>();
            ListaTipiVeicoli.Add(new Tabelle
            {
                Id = 0,
                Descrizione = ""
            });
            ListaTipiVeicoli.Add(new Tabelle
            {
                Id = 1,
                Descrizione = "AUTOVETTURA"
            });
            ListaTipiVeicoli.Add(new Tabelle
            {
                Id = 2,
                Descrizione = "AUTOCARRO"
            });
            ListaTipiVeicoli.Add(new Tabelle
            {
                Id = 3,
                Descrizione = "MOTOVEICOLO"
            });
        }

        /// <summary>
        /// Opens the card for the guest with the lowest Id in the given room. When no guest has
        /// that room nothing opens, but swRichiamoEsterno is still set.
        /// </summary>
        public void SchedaEsterno(string numerocamera)
        {
            Prenotazionicomponenti hospiteselezionato = ListaOspiti.OrderBy(x => x.Id).FirstOrDefault(x => x.Camera == numerocamera);
            if (hospiteselezionato != null)
            {
                hospiteselezionato.swSelezionato = true;
                CompilazioneScheda(hospiteselezionato);
            }
            swRichiamoEsterno = true;
        }

        /// <summary>
        /// Opens the list page, which moves the date to the day before the working date and loads
        /// that day's cards, then runs the non-test send for that date.
        /// </summary>
        public void InvioFileEsterno()
        {
            RichiamoElenco();
            FileTelematico();
            swRichiamoEsterno = true;
        }

        /// <summary>
        /// Always loads for the working date, not for DataArriviFiltro, and rebuilds the arrivals
        /// view over the new collection so the filter applies to it. The exemption list is reloaded
        /// too, since the structure may have changed.
        /// </summary>
        internal void GetOspitiDaRegistrare()
        {
            ListaOspiti = provider.GetOspitiDaRegistrare(StrutturaCorrente.Id, DatiGeneraliHotel.DataLavoro);
            ListaArriviView = CollectionViewSource.GetDefaultView(ListaOspiti);

            ListaEsenzioni = provider.CaricaEsenzioniTax(StrutturaCorrente.Id);
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Rebuilds the three navigation buttons and makes the panel visible again if a card page
        /// had collapsed it.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed)
                Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Compilazione", RichiamoCompilazione);
            Pannello.AggiungiBottone("Gestione", RichiamoGestione);
            Pannello.AggiungiBottone("Elenco", RichiamoElenco);
        }

        /// <summary>
        /// Resets the date, the defaults and the language, reloads the guests, starts the registry
        /// load and then opens the compilation page.
        /// </summary>
        private void RichiamoCompilazione()
        {
            DataArriviFiltro = DatiGeneraliHotel.DataLavoro;
            UltimaResidenza = string.Empty;
            UltimaNascita = string.Empty;
            GetOspitiDaRegistrare();
            PrendiAnagrafiche();
            ListaArriviView = CollectionViewSource.GetDefaultView(ListaOspiti);
            VisibilitaListaAnagrafica = Visibility.Visible;
            VisibilitaResoconto = Visibility.Collapsed;
            IdLingua = 0;
            InfoPage.CambiaPage<UCSchedeNotifica>(ListaUC, this);
        }

        /// <summary>
        /// Starts a plain thread and returns at once. ListaAnagrafica keeps its previous value
        /// until the load ends, so ImpostaFiltroAnagrafica returns early while it is still null.
        /// </summary>
        private void PrendiAnagrafiche()
        {
            Thread newThread = new Thread(bw_DoWork);
            newThread.Start();
        }

        /// <summary>
        /// Does nothing until ListaAnagrafica has been loaded; after that it attaches the name
        /// filter to the list's default view.
        /// </summary>
        internal void ImpostaFiltroAnagrafica()
        {
            if (ListaAnagrafica == null) return;
            ListaAnagraficaView = CollectionViewSource.GetDefaultView(ListaAnagrafica);
            ListaAnagraficaView.Filter = ListaAnagraficaFiltro;
        }

        /// <summary>
        /// Case-insensitive substring match of each candidate's full name against the name being
        /// typed for ComponenteCorrente. For example, a typed "an" keeps every entry whose name
        /// contains "AN" in any case. ComponenteCorrente and its Anagrafica must be non-null.
        /// </summary>
        private bool ListaAnagraficaFiltro(object item)
        {
            AnagraficaScheda o = (AnagraficaScheda)item;
            if (o == null) return false;

            if (!o.RagionprineVane.ToUpper().Contains(ComponenteCorrente.Anagrafica.RagionprineVane.ToUpper()))
                return false;

            return true;
        }

        /// <summary>
        /// Runs on the thread started by PrendiAnagrafiche. The birth-place list is passed so the
        /// provider can resolve place names.
        /// </summary>
        void bw_DoWork()
        {
            ListaAnagrafica = provider.GetAnagraficaScheda(ListaComuniNascita);
        }

        private void RichiamoGestione()
        {
            VisibilitaListaAnagrafica = Visibility.Visible;
            VisibilitaResoconto = Visibility.Collapsed;
            DataArriviFiltro = DatiGeneraliHotel.DataLavoro;
            InfoPage.CambiaPage<UCSchedeNotificaGestione>(ListaUC, this);
        }

        /// <summary>
        /// The list page works on the day before the working date. Under one licence code a clone
        /// of the third structure, with a fixed Id and a suffix on its description, is added to the
        /// list, which then needs at least three structures.
        /// </summary>
        private void RichiamoElenco()
        {
            DataArriviFiltro = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            ListaStruttureElenco = new ObservableCollection<Strutturericettive>(ListaStrutture);
            if (Libreria.InfoGlobali.LicenzaUso == "855")
            {
                Strutturericettive s = ListaStrutture[2].Clone() as Strutturericettive;
                s.Id = 212;
                s.Descrizione += " MEDITERRANEA";
                ListaStruttureElenco.Add(s);
            }
            ListaSchedine = provider.CaricaSchede(StrutturaCorrente, DataArriviFiltro);
            InfoPage.CambiaPage<UCSchedeNotificaElenco>(ListaUC, this);
        }

        /// <summary>
        /// Builds the card selection around the chosen guest. When only the declarant is selected
        /// and others share its room or reservation progressive, a reservation flagged as an
        /// effective group is selected whole. Otherwise the user is asked. For example, with 2
        /// guests in the room and 4 on the reservation, the code asks about the group first and, if
        /// that is declined, about the room.
        /// </summary>
        internal void CompilazioneScheda(Prenotazionicomponenti prenotazionicomponenti)
        {
            
            Dichiarante = prenotazionicomponenti;
            ComponenteCorrente = prenotazionicomponenti;
            if (Dichiarante.Anagrafica == null) Dichiarante.Anagrafica = new Anagrafica();
            if (!Dichiarante.swSelezionato) Dichiarante.swSelezionato = true;

            string camera = Dichiarante.Camera;
            int prg = prenotazionicomponenti.ProgressivoPrenotazione;

            // The counts are taken after the declarant is flagged, so selezionati is at least 1,
            // and only a selection of the declarant alone triggers the prompts.
            int selezionati = ListaOspiti.Where(x => x.swSelezionato).Count();
            int stessacamera = ListaOspiti.Where(x => x.Camera == camera).Count();
            int stessoprg = ListaOspiti.Where(x => x.ProgressivoPrenotazione == prg).Count();
            if (selezionati <= 1)
            {
                if (stessacamera > 1 || stessoprg > 1)
                {
                    if (Dichiarante.swGruppoEffettivo ?? false)
                    {
                        foreach (Prenotazionicomponenti p in ListaOspiti.Where(x => x.ProgressivoPrenotazione == prg))
                        {
                            p.swSelezionato = true;
                            ControlloEsenzione(p);
                        }
                    }
                    else
                    {
                        bool swgruppoeffettivo = false;
                        // The group prompt appears only when the reservation has more guests than
                        // the room; when both counts are equal, only the room prompt can appear.
                        if (stessoprg > stessacamera)
                        {
                            if (MessageBox.Show("Vuoi selezionare tutto il gruppo di prenotati?",
                                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                                MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            {
                                swgruppoeffettivo = true;
                                foreach (Prenotazionicomponenti p in ListaOspiti.Where(x => x.ProgressivoPrenotazione == prg))
                                {
                                    p.swSelezionato = true;
                                    ControlloEsenzione(p);
                                }
                            }
                        }
                        if (!swgruppoeffettivo && stessacamera > 1)
                        {
                            if (MessageBox.Show("Vuoi selezionare tutti gli ospiti in camera?", InfoGlobali.TitoloMessaggio,
                                    MessageBoxButton.YesNo, MessageBoxImage.Question,MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            {
                                foreach (Prenotazionicomponenti p in ListaOspiti.Where(x => x.Camera == camera))
                                {
                                    p.swSelezionato = true;
                                    ControlloEsenzione(p);
                                }
                            }
                        }
                    }
                }
            }

            // Companions are sorted by room and then Id, and the declarant is left out so it can
            // be inserted at index 0 after the lock check.
            ListaSelezione =
                new ObservableCollection<Prenotazionicomponenti>(
                    ListaOspiti.Where(x => x.swSelezionato && x.Id != Dichiarante.Id).OrderBy(o => o.Camera)
                        .ThenBy(o => o.Id));

            // Locks every reservation in the selection; when one is open elsewhere the page does
            // not open.
            if (!ControlloPrenotazioniAperte())
                return;

            // Restores the invariant that ListaSelezione[0] is the declarant, then refreshes each
            // guest's exemption.
            ListaSelezione.Insert(0,Dichiarante);
            foreach(Prenotazionicomponenti p in ListaSelezione)
                ControlloEsenzione(p);

            // ProgressivoScheda set to zero marks a new card, so ConfermaDati will draw a number
            // and register it.
            ProgressivoScheda = 0;
            Resoconto = string.Empty;
            UltimaResidenza = string.Empty;
            UltimaNascita = string.Empty;
            PrendiAnagrafiche();
            VisibilitaListaAnagrafica = Visibility.Visible;
            VisibilitaResoconto = Visibility.Collapsed;
            VisilibilitaForzaturaTassaCliente = Visibility.Hidden;
            if (Dichiarante.swTassaSoggiornoPerConto ?? false)
                VisilibilitaForzaturaTassaCliente = Visibility.Visible;
            InfoPage.VediPage<UCSchedeNotificaCompilazione>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;

            lstSelezione.SelectedItem = Dichiarante;
            // The declarant is marked compiled before AbilitaCampi, so it takes the
            // already-compiled branch there and keeps its registry data unless that client is in
            // house or used twice.
            Dichiarante.swCompilato = true;
            AbilitaCampi();
        }

        /// <summary>
        /// True when another entry of ListaSelezione carries a registry record with the same Id, so
        /// one person cannot sit on two lines of a card. A guest without a registry record gives
        /// false.
        /// </summary>
        private bool PresenteInLista(Prenotazionicomponenti Dichiarante)
        {
            bool swpresente = false;
            if(Dichiarante.Anagrafica!=null)
            {
                if (ListaSelezione.FirstOrDefault(x => x != Dichiarante && x.Anagrafica != null &&
                    x.Anagrafica.Id == Dichiarante.Anagrafica.Id) != null)
                    swpresente = true;
            }
            return swpresente;
        }

        /// <summary>
        /// Prepares ComponenteCorrente for editing. On its first visit a missing record, a client
        /// already in house or a record used elsewhere on the card is replaced by an empty one and
        /// the component is marked compiled. On later visits the in-house and duplicate checks
        /// still reset it. Then the empty fields get defaults.
        /// </summary>
        private void AbilitaCampi()
        {
            swAbilitati = false;
            if (ComponenteCorrente == Dichiarante)
                swAbilitati = true;
            
            if (!ComponenteCorrente.swCompilato)
            {
                // Reads as: no record, or a record whose client is in house, or a record already
                // used by another line. A null record short-circuits before any provider call.
                if (!(ComponenteCorrente.Anagrafica != null && 
                    !provider.ClienteInCasa(ComponenteCorrente.Id, ComponenteCorrente.Anagrafica.Id)) || PresenteInLista(ComponenteCorrente))
                {
                    ComponenteCorrente.Anagrafica = new Anagrafica();
                    ComponenteCorrente.swCompilato = true;
                }
            }
            else
            {
                // This branch expects a non-null Anagrafica, which the first visit guarantees by
                // creating one.
                if (provider.ClienteInCasa(ComponenteCorrente.Id, ComponenteCorrente.Anagrafica.Id) ||
                    PresenteInLista(ComponenteCorrente))
                {
                    ComponenteCorrente.Anagrafica = new Anagrafica();
                }
            }
            // Only the declarant gets the reservation description as a default surname, and only
            // when it is shorter than 25 characters; DescrizionePrenotazione must be non-null
            // here.
            if (ComponenteCorrente == Dichiarante && 
                    string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Cognome) && 
                    ComponenteCorrente.DescrizionePrenotazione.Length < 25)
                ComponenteCorrente.Anagrafica.Cognome = ComponenteCorrente.DescrizionePrenotazione;
            if (string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.LuogoNascita))
                ComponenteCorrente.Anagrafica.LuogoNascita = UltimaNascita;
            if (string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.ComuneLegale))
                ComponenteCorrente.Anagrafica.ComuneLegale = UltimaResidenza;
            // An empty sex defaults to "M"; the later validation only reports a missing value, so
            // the default keeps that check quiet.
            if (string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Sesso))
                ComponenteCorrente.Anagrafica.Sesso = "M";
            if (IdLingua != 0 && ComponenteCorrente.Anagrafica.IdLingua.IsNullOrZero())
                ComponenteCorrente.Anagrafica.IdLingua = IdLingua;

            // Selecting, scrolling and updating the layout before focusing makes the list show the
            // row being edited when the surname box gets the keyboard.
            lstSelezione.SelectedItem = ComponenteCorrente;
            lstSelezione.ScrollIntoView(ComponenteCorrente);
            lstSelezione.UpdateLayout();
            txtCognome.Focus();

            // The ZTL section appears only for a structure with a ZTL user name and one fixed seat
            // town.
            if (!string.IsNullOrEmpty(StrutturaCorrente.UsernameZtl) && StrutturaCorrente.ComuneSede == "FIRENZE")
                VisibilitaZTL = Visibility.Visible;
            if (ComponenteCorrente.DataOraPermessoZtl.IsNullOrZero())
                AbilitaPermessoZtl = true;
            else
                AbilitaPermessoZtl = false;
        }

        /// <summary>
        /// Leaves the card page, clears every guest's selection flag so the next card starts fresh,
        /// and unlocks the reservations of the current selection.
        /// </summary>
        internal void EsciPageCompilazione()
        {
            InfoPage.EsciPage(ListaUC);
            Pannello.Visibility = Visibility.Visible;
            foreach(Prenotazionicomponenti p in ListaOspiti)
                p.swSelezionato = false;
            RilasciaPrenotazioni();
        }

        /// <summary>
        /// Switches editing to the row picked in the list and applies the same field preparation as
        /// the first visit.
        /// </summary>
        internal void ModificaComponente()
        {
            if (lstSelezione.SelectedItem != null)
            {
                ComponenteCorrente = lstSelezione.SelectedItem as Prenotazionicomponenti;
                AbilitaCampi();
            }
        }

        /// <summary>
        /// Moves to the next line of the card, doing nothing on the last one. For example, with 3
        /// lines and the current line at index 0 it moves to index 1, and at index 2 it returns. A
        /// current component not found in the list gives index -1 and moves to element 0.
        /// </summary>
        internal void ProssimoComponente()
        {
            int index = ListaSelezione.IndexOf(ComponenteCorrente);
            if (index == ListaSelezione.Count() - 1)
                return;
            ComponenteCorrente = ListaSelezione[index + 1];
            lstSelezione.SelectedItem = ComponenteCorrente;
            AbilitaCampi();
        }

        internal void AggiornaDati()
        {
            provider.AggiornaDati(ListaSelezione,swRegistrafamiliari);
        }

        /// <summary>
        /// Unlocks each distinct reservation of the selection once, on the "PrenotazioniPS" key
        /// that ControlloPrenotazioniAperte locked.
        /// </summary>
        private void RilasciaPrenotazioni()
        {
            IEnumerable<int> Preobj = ListaSelezione.Select(Tcomp => Tcomp.IdPrenotazioni).Distinct();

            foreach (int i in Preobj)
                Lock.UnLockTable("PrenotazioniPS", i);
        }

        /// <summary>
        /// Completes a card: licence-specific checks, saving the guest data, parking prompts,
        /// checks on the company numbering and on placeholder names, validation, building the print
        /// record, numbering and registration, ZTL permits and the XML export. Any check that fails
        /// returns early and leaves the reservations locked and the page open.
        /// </summary>
        internal void ConfermaDati()
        {
            if (InfoGlobali.LicenzaUso == "994" && string.IsNullOrEmpty(ListaSelezione[0].Anagrafica.IndirizzoEmail))
            {
                MessageBox.Show("Inserire l'indirizzo di posta elettronica sul dichiarante!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            if (InfoGlobali.LicenzaUso == "1062" && string.IsNullOrEmpty(Dichiarante.Anagrafica.VeicoloTarga))
            {
                if (MessageBox.Show("Confermi l'arrivo senza veicolo?",Libreria.InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) ==MessageBoxResult.No)
                    return;
            }
            // The data are saved before the numbering and validation checks, so edits reach the
            // database even when a later step returns.
            provider.AggiornaDati(ListaSelezione, swRegistrafamiliari);
            if (InfoGlobali.LicenzaUso == "616" && !provider.CheckParcheggio(ListaSelezione[0]))
            {
                if (MessageBox.Show("Vuoi l'addebito del parcheggio?",
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) ==
                    MessageBoxResult.Yes)
                {
                    provider.AddebitoParcheggio(ListaSelezione[0], DatiGeneraliHotel.DataLavoro);
                }
            }
            // Offers the parking charge only when a parking service is configured and the
            // selection has no charge for it yet.
            if (DatiGeneraliHotel.IdServizioParcheggio!=null && !provider.CheckParcheggioPrenotazione(ListaSelezione, DatiGeneraliHotel.IdServizioParcheggio))
            {
                if (MessageBox.Show("Vuoi l'addebito del parcheggio?",
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) ==
                    MessageBoxResult.Yes)
                {
                    provider.AddebitoParcheggioServizio(ListaSelezione[0], DatiGeneraliHotel.DataLavoro,
                        DatiGeneraliHotel.IdServizioParcheggio);
                }
            }
            AnagraficaAzienda = provider.LeggiAzienda(StrutturaCorrente.IdAzienda);
            // Without company and activity codes the card cannot be numbered, so the method stops
            // here.
            if(StrutturaCorrente.CodiceAzienda == 0 || StrutturaCorrente.CodiceAttivita == 0 )
            {
                MessageBox.Show("Mancano parametri numerazione!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            
            // Stops when any guest still has both first name "nome" and surname "cognome",
            // compared without case, as left in a record that was never filled.
            foreach (Anagrafica anagrafica in ListaSelezione.Select(x => x.Anagrafica))
            {
                if (anagrafica != null && anagrafica.Nome != null && anagrafica.Cognome != null &&
                    anagrafica.Nome.ToLower() == "nome" && anagrafica.Cognome.ToLower() == "cognome")
                {
                    MessageBox.Show("Controllare l'anagrafica degli ospiti legati alla scheda");
                    return;
                }
            }

            // Print mode "V" prints reservation data only, so the personal-data validation is
            // skipped for it.
            if (TipoStampa != "V")
                if (!ControlloDati()) return;
            VisibilitaListaAnagrafica = Visibility.Collapsed;
            VisibilitaResoconto = Visibility.Visible;
            ObservableCollection<Schedearrivo> listaarrivistampa = new ObservableCollection<Schedearrivo>();
            Schedearrivo s = new Schedearrivo();
            if (TipoStampa == "V" || TipoStampa == "C")
            {
                s.NomeAzienda = Libreria.InfoGlobali.AziendaCorrente;
                s.Progressivo = Dichiarante.ProgressivoPrenotazione.ToString();
                if (TipoStampa == "V")
                    s.Descrizione = Dichiarante.DescrizionePrenotazione;
                else
                    s.Descrizione = Dichiarante.Anagrafica.RagionprineVane;
                s.DataArrivo = Dichiarante.DataArrivo.ToShortDateString();
                s.DataPartenza = Dichiarante.DataPartenza.ToShortDateString();
                s.Camera = Dichiarante.Camera;
                // Keeps the first five characters of the arrival time's text, for example "14:30"
                // from "14:30:00".
                if (Dichiarante.OraArrivoPrenotazione != null)
                    s.OraArrivo = Dichiarante.OraArrivoPrenotazione.Value.ToString().Substring(0, 5);
                // Under one licence code a missing arrival time is replaced by the current hour
                // and minute with two digits each, and the user code is printed as the employee.
                if (InfoGlobali.LicenzaUso == "629")
                {
                    if (Dichiarante.OraArrivoPrenotazione == null)
                        s.OraArrivo = DateTime.Now.Hour.ToString("00") + ":" + DateTime.Now.Minute.ToString("00");
                    s.Impiegato = InfoGlobali.CodiceUtente;
                }
            }

            if (TipoStampa == "N" || TipoStampa == "C")
            {
                // An existing card keeps its number; a new one draws the next value of the "PS"
                // counter for the company, the activity and the year of DataArriviFiltro.
                int prg = ProgressivoScheda;
                if (prg == 0)
                    prg = Libreria.Varie.GetNumerazione("PS", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita,
                        DataArriviFiltro.Year, 0, "", true);

                s.NomeEsercizio = InfoGlobali.AziendaCorrente;
                // The establishment details come from the activity's seat record when the activity
                // has one, and otherwise from the company record. The printed name falls back to
                // the current company name when neither is found.
                Aziende aziende = RicercaAziendaProvider.GetAzienda(StrutturaCorrente.CodiceAzienda);
                Sedi sede = null;
                Anagrafica anagrafica = null;
                Attivita attivita =
                    RicercaAttivitaProvider.GetAttivita((short) StrutturaCorrente.CodiceAzienda).FirstOrDefault(
                        x => x.Codice == (byte) StrutturaCorrente.CodiceAttivita);
                if (attivita!=null && !attivita.IdSede.IsNullOrZero())
                    sede =
                        RicercaSedeProvider.GetSedi((short) StrutturaCorrente.CodiceAzienda)
                            .FirstOrDefault(x => x.Id == attivita.IdSede);
                if (sede != null)
                    anagrafica = GestioneAnagraficaProvider.GetAnagrafica(sede.IdAnagrafica);
                else if (aziende != null)
                    anagrafica = GestioneAnagraficaProvider.GetAnagrafica(aziende.IdAnagrafica);
                if (anagrafica != null)
                {
                    s.NomeEsercizio = anagrafica.RagionprineVane;
                    s.IndirizzoEsercizio = anagrafica.IndirizzoLegaleCompleto;
                    s.LocalitaEsercizio = anagrafica.DescrizioneComuneLegale;
                    AnagraficaEsercizio = anagrafica;
                }

                s.CameraScheda = Dichiarante.Camera;
                // The card number is the progressive and the four-digit year joined by a slash,
                // for example 37 becomes "37/" followed by the year. The XML file name later keeps
                // only the part before the slash.
                s.NumeroScheda = prg + "/" + DataArriviFiltro.Year.ToString("0000");
                s.DataScheda = DataArriviFiltro.ToShortDateString();
                s.NomeCompleto = Dichiarante.Anagrafica.RagionprineVane;
                // First throws when a stored place or citizenship code is missing from the lookup
                // list, so these codes must exist there.
                if (!string.IsNullOrEmpty(Dichiarante.Anagrafica.LuogoNascita))
                    s.LuogoNascita = ListaComuniNascita.First(
                        x => x.CodiceCatastale == Dichiarante.Anagrafica.LuogoNascita).Descrizione;
                if (Dichiarante.Anagrafica.DataNascita != null)
                    s.DataNascita = Dichiarante.Anagrafica.DataNascita.Value.ToShortDateString();
                if (!string.IsNullOrEmpty(Dichiarante.Anagrafica.Cittadinanza))
                    s.Nazionalita =
                        ListaComuni.First(x => x.CodiceCatastale == Dichiarante.Anagrafica.Cittadinanza).Descrizione;
                // Composes the printed address: with a street-type description T found for the
                // stored type code, street S and number N, the result is "T S N". Without a type
                // code it is the plain street.
                Dichiarante.Anagrafica.IndirizzoLegaleCompleto = Dichiarante.Anagrafica.IndirizzoLegale;
                if (!Dichiarante.Anagrafica.TipologiaIndirizzoLegale.IsNullOrZero())
                {
                    Tabelle tipoindirizzo =
                        listadenominazioneurbanistica.FirstOrDefault(
                            z => z.Id == Dichiarante.Anagrafica.TipologiaIndirizzoLegale);
                    if (tipoindirizzo != null)
                        Dichiarante.Anagrafica.IndirizzoLegaleCompleto = tipoindirizzo.Descrizione.TrimEnd() + " ";
                    Dichiarante.Anagrafica.IndirizzoLegaleCompleto += Dichiarante.Anagrafica.IndirizzoLegale;
                    if (!string.IsNullOrEmpty(Dichiarante.Anagrafica.NumeroCivicoLegale))
                        Dichiarante.Anagrafica.IndirizzoLegaleCompleto += " " +
                                                                          Dichiarante.Anagrafica.NumeroCivicoLegale;
                }
                s.IndirizzoResidenza = Dichiarante.Anagrafica.IndirizzoLegaleCompleto;
                // A free-text locality overrides the town looked up from the residence code.
                if (!string.IsNullOrEmpty(Dichiarante.Anagrafica.ComuneLegale))
                    s.LocalitaResidenza =
                        ListaComuni.First(x => x.CodiceCatastale == Dichiarante.Anagrafica.ComuneLegale).Descrizione;
                if (!string.IsNullOrEmpty(Dichiarante.Anagrafica.LocalitaLegale))
                    s.LocalitaResidenza = Dichiarante.Anagrafica.LocalitaLegale;
                if (!string.IsNullOrEmpty(Dichiarante.Anagrafica.DocumentoTipo))
                    s.TipoDocumento =
                        ListaTipiDocumento.First(x => x.Codice == Dichiarante.Anagrafica.DocumentoTipo).Descrizione;
                s.NumeroDocumento = Dichiarante.Anagrafica.DocumentoNumero;
                if (Dichiarante.Anagrafica.DocumentoData != null)
                    s.DataDocumento = Dichiarante.Anagrafica.DocumentoData.Value.ToShortDateString();
                if (!string.IsNullOrEmpty(Dichiarante.Anagrafica.DocumentoLuogoRilascio))
                    s.LuogoDocumento =
                        ListaComuni.First(
                            x => x.CodiceCatastale == Dichiarante.Anagrafica.DocumentoLuogoRilascio).Descrizione;
                // Companions are printed on the card only when it is not an effective group and it
                // has between 2 and 10 lines. The values go through reflection into
                // AltroComponente1 to AltroComponente9, so those properties must exist on the
                // print record.
                if (!(dichiarante.swGruppoEffettivo ?? false) && ListaSelezione.Count() > 1 && !(ListaSelezione.Count() > 10))
                {
                    int n = 0;
                    foreach (Prenotazionicomponenti item in ListaSelezione.Skip(1))
                    {
                        n++;
                        // Each companion line reads "NAME - birth place - birth date", and a
                        // companion without a registry record prints "Dati mancanti". For example,
                        // a companion born in an unlisted place still gets both separators around
                        // an empty place.
                        string stringaopzionale = string.Empty;
                        string comune = string.Empty;
                        if (item.Anagrafica == null)
                            stringaopzionale = "Dati mancanti";
                        else
                        {
                            stringaopzionale = item.Anagrafica.RagionprineVane;
                            if (!string.IsNullOrEmpty(item.Anagrafica.LuogoNascita))
                                comune = ListaComuniNascita.First(
                                    x => x.CodiceCatastale == item.Anagrafica.LuogoNascita).Descrizione;
                            stringaopzionale = stringaopzionale + " - " + comune + " - ";
                            if(item.Anagrafica.DataNascita!=null)
                                stringaopzionale = stringaopzionale + item.Anagrafica.DataNascita.Value.ToShortDateString();
                            
                        }
                        s.GetType().GetProperty("AltroComponente" + n.ToString("0")).SetValue(s, stringaopzionale, null);
                    }
                }
                // Only a new card is written to the database, so reprinting an existing card does
                // not register it again.
                if (ProgressivoScheda == 0) provider.RegistraScheda(StrutturaCorrente.Id, ListaSelezione, prg);

                // Requests a traffic-zone permit for each guest flagged for it who has no permit
                // timestamp yet. The loop variable hides the Dichiarante property inside the loop.
                // A success stores the timestamp, and an error is shown for that guest while the
                // loop continues.
                if (
                    ListaSelezione.Count(
                        x => x.swPermessoZtl.GetValueOrDefault() && !x.DataOraPermessoZtl.HasValue) != 0)
                {
                    foreach (
                        Prenotazionicomponenti Dichiarante in
                            ListaSelezione.Where(
                                x => x.swPermessoZtl.GetValueOrDefault() && !x.DataOraPermessoZtl.HasValue))
                    {
                        // Vehicle type 1 is sent unless the stored type is 2 or 3. The
                        // softwaremediaasset value starts at 1 and becomes 0 for a foreign plate.
                        int TipoVeicolo = 1;
                        int softwaremediaasset = 1;
                        if (!Dichiarante.Anagrafica.TipoVeicolo.IsNullOrZero() &&
                            Dichiarante.Anagrafica.TipoVeicolo > 1 &&
                            Dichiarante.Anagrafica.TipoVeicolo <= 3)
                            TipoVeicolo = Dichiarante.Anagrafica.TipoVeicolo.Value;
                        if (Dichiarante.Anagrafica.swTargaStraniera.GetValueOrDefault())
                            softwaremediaasset = 0;
                        string error = Sender.RilascioPermessi(StrutturaCorrente.UsernameZtl,
                            StrutturaCorrente.PasswordZtl,
                            AnagraficaAzienda.CodiceFiscale, Dichiarante.Anagrafica.VeicoloTarga,
                            softwaremediaasset, TipoVeicolo);
                        if (error != null)
                            MessageBox.Show(error, "Richiesta permesso errata!");
                        else
                            provider.AggiornaOraPermessoZtl(Dichiarante.Id);
                    }
                }
            }
            listaarrivistampa.Add(s);

            List<Anagrafica> ListaAnagrafiche = ListaSelezione.Select(x => x.Anagrafica).ToList();


            // Writes the card holders' registry records to the shared telematics folder as
            // "structureId.year.number.xml". FileMode.Create overwrites an earlier export with the
            // same name, for example when an existing card is confirmed again.
            XmlSerializer ser = new XmlSerializer(typeof (List<Anagrafica>));
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\SchedePsXml";
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            string nomefile = cartella + @"\" + StrutturaCorrente.Id + "." + DataArriviFiltro.Year + "." +
                              listaarrivistampa[0].NumeroScheda.Substring(0, listaarrivistampa[0].NumeroScheda.IndexOf("/")) +
                              ".xml";
            FileStream fileStream = new FileStream(nomefile, FileMode.Create);
            // Control characters are removed from the name fields before serialising, because XML
            // 1.0 does not allow them in text.
            foreach (Anagrafica a in ListaAnagrafiche)
            {
                a.RagionprineVane = ReplaceHexadecimalSymbols(a.RagionprineVane);
                a.Cognome = ReplaceHexadecimalSymbols(a.Cognome);
                a.Nome = ReplaceHexadecimalSymbols(a.Nome);
            }
            ser.Serialize(fileStream, ListaAnagrafiche);
            fileStream.Close();

            MessageBox.Show("Scheda registrata con il numero " + listaarrivistampa[0].NumeroScheda,
                Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            // Privacy sheets are printed automatically only for three licence codes.
            if ((InfoGlobali.LicenzaUso == "713") || (InfoGlobali.LicenzaUso == "88") || (InfoGlobali.LicenzaUso == "959"))
                StampaSchedePrivacy();
            
            
            // Unlocks, closes the page, brings back the navigation panel and reloads the guests
            // still to be registered, so the card just confirmed drops out of the arrivals list.
            RilasciaPrenotazioni();
            InfoPage.EsciPage(ListaUC);
            Pannello.Visibility = Visibility.Visible;

            GetOspitiDaRegistrare();
            ListaArriviView = CollectionViewSource.GetDefaultView(ListaOspiti);
        }

        /// <summary>
        /// Removes the characters from 0x00 to 0x1F except tab, line feed and carriage return.
        /// Regex.Replace throws on a null input, so each name field passed here must be non-null.
        /// </summary>
        private static string ReplaceHexadecimalSymbols(string txt)
        {
            const string r = @"[\x00-\x08\x0B\x0C\x0E-\x1F]";
            return Regex.Replace(txt, r, "", RegexOptions.Compiled);
        }
        
        /// <summary>
        /// Builds one privacy sheet per card line and flags the first so the print routine can open
        /// its window once. Printing is handed by name to the customisation layer.
        /// AnagraficaAzienda and AnagraficaEsercizio must already be set, which ConfermaDati does
        /// before calling it.
        /// </summary>
        internal void StampaSchedePrivacy()
        {
            ObservableCollection<Schedeprivacy> listaprivacy = new ObservableCollection<Schedeprivacy>();
            foreach(Prenotazionicomponenti componenti in ListaSelezione)
            {
                string nomecompleto = string.Empty;
                if (componenti.Anagrafica != null)
                    nomecompleto = componenti.Anagrafica.RagionprineVane;
                listaprivacy.Add(AggiungiComponente(componenti.Camera, nomecompleto));
            }
            listaprivacy[0].swFinestra = true;
            ControlloPersonalizzazioni.RichiamoMetodo(this, listaprivacy, "Hotel.SchedaPS", "StampaSchedaPrivacy");
        }

        /// <summary>
        /// Fills the sheet header from the company, the structure and the establishment records,
        /// and the reservation data from the declarant at index 0; only the room and the name vary
        /// per guest.
        /// </summary>
        private Schedeprivacy AggiungiComponente(string camera, string nome)
        {
            Schedeprivacy schedaprivacy = new Schedeprivacy();
            schedaprivacy.NomeAzienda = AnagraficaAzienda.RagionprineVane;
            schedaprivacy.NomeEsercizio = StrutturaCorrente.Descrizione;
            schedaprivacy.IndirizzoEsercizio = AnagraficaEsercizio.IndirizzoLegaleCompleto;
            schedaprivacy.LocalitaEsercizio = AnagraficaEsercizio.DescrizioneComuneLegale;
            schedaprivacy.ProgressivoPrenotazione = ListaSelezione[0].ProgressivoPrenotazione;
            schedaprivacy.DescrizionePrenotazione = ListaSelezione[0].DescrizionePrenotazione;
            schedaprivacy.DataArrivo = DataArriviFiltro.ToShortDateString();
            schedaprivacy.Camera = camera;
            schedaprivacy.NomeCompleto = nome;
            return schedaprivacy;
        }

        /// <summary>
        /// Appends one log line. For example, room "12", guest "X Y" and the text "Manca il nome"
        /// give "Camera 12 ospite X Y Manca il nome" and a newline. With both room and guest empty
        /// the line is the text with a leading space.
        /// </summary>
        private void AggiungiaResoconto(string camera, string ospite, string stringa)
        {
            if (!string.IsNullOrEmpty(camera))
                Resoconto = Resoconto + "Camera " + camera;
            if (!string.IsNullOrEmpty(ospite))
                Resoconto = Resoconto + " ospite " + ospite;
            Resoconto = Resoconto + " " + stringa + Environment.NewLine;
        }

        /// <summary>
        /// Fills companions that lack a registry record, or whose record has Id 0, with the
        /// declarant's family records in the order returned. This runs only while the declarant is
        /// being edited. For example, three records and companions [empty, filled, empty] give
        /// records 0 and 1 to the first and third, and record 2 stays unused.
        /// </summary>
        internal void RecuperoFamiliari()
        {
            if (Dichiarante.Anagrafica == null) return;
            ObservableCollection<Anagrafica> listaanagrafiche = provider.RecuperoFamiliari(Dichiarante);
            int idanagraficavicina = 0;
            
            if (listaanagrafiche.Count() == 0) return;
            if (ComponenteCorrente == Dichiarante)
            {
                foreach (Prenotazionicomponenti componenti in ListaSelezione.Skip(1))
                {
                    if (componenti.Anagrafica == null || componenti.Anagrafica.Id == 0)
                    {
                        componenti.Anagrafica = listaanagrafiche[idanagraficavicina];
                        ControlloEsenzione(componenti);

                        idanagraficavicina++;
                        if (idanagraficavicina == listaanagrafiche.Count())
                        {
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Checks every card line and then the declarant's age. A birth after the 14-year limit is
        /// an error. A birth between the 14 and 18-year limits asks for confirmation, and answering
        /// No makes it an error. A missing birth date makes both lifted comparisons false, so no
        /// age message appears.
        /// </summary>
        public bool ControlloDati()
        {
            Resoconto = string.Empty;
            foreach (Prenotazionicomponenti componente in ListaSelezione)
                ControlloDatiOspite(componente);

            if (Dichiarante.Anagrafica.DataNascita > DataMinimaDichiarante)
                AggiungiaResoconto(Dichiarante.Camera, null, "Dichiarante minorenne");
            else if (Dichiarante.Anagrafica.DataNascita > DataMinimaDichiaranteAvviso)
            {
                if (MessageBox.Show("Dichiarante minorenne! Confermi?", InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    AggiungiaResoconto(Dichiarante.Camera, null, "Dichiarante minorenne");
            }
            // The log is shown while the error box is open and the registry list comes back
            // afterwards; false tells ConfermaDati to stop.
            if (!string.IsNullOrEmpty(Resoconto))
            {
                VisibilitaListaAnagrafica = Visibility.Collapsed;
                VisibilitaResoconto = Visibility.Visible;
                MessageBox.Show("Esistono errori nella compilazione della schedina!",
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                VisibilitaListaAnagrafica = Visibility.Visible;
                VisibilitaResoconto = Visibility.Collapsed;
                return false;
            }
            else
                return true;
        }

        /// <summary>
        /// Appends to Resoconto every problem found on one card line. Document fields are required
        /// only for the declarant. Places count as unusable when their code has a zero ISTAT code,
        /// and citizenship and residence also when their code is "Z000". A line without a registry
        /// record gets one message and no further checks.
        /// </summary>
        private void ControlloDatiOspite(Prenotazionicomponenti componente)
        {
            if (componente.Anagrafica == null)
            {
                AggiungiaResoconto(componente.Camera, null, "Mancano dati anagrafici");
                return;
            }
            else if (string.IsNullOrEmpty(componente.Anagrafica.Cognome) && 
                  string.IsNullOrEmpty(componente.Anagrafica.Nome))
            {
                AggiungiaResoconto(componente.Camera, null, "Mancano cognome e nome");
            }
            else
            {
                if (string.IsNullOrEmpty(componente.Anagrafica.Cognome))
                    AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane, "Manca il cognome");
                if (string.IsNullOrEmpty(componente.Anagrafica.Nome))
                    AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane, "Manca il nome");
            }
            if (string.IsNullOrEmpty(componente.Anagrafica.Sesso))
                AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane, "Manca il sesso");                   
            if (componente.Anagrafica.DataNascita.IsNullOrZero())
                AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane, "Manca la data di nascita");
            if (string.IsNullOrEmpty(componente.Anagrafica.LuogoNascita))
                AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane, "Manca il luogo di nascita");
            else
            {
                // First throws when the birth-place code is missing from the birth-place list;
                // residence uses FirstOrDefault instead and reports a missing code as unusable.
                Comuni comune = ListaComuniNascita.First(x => x.CodiceCatastale == componente.Anagrafica.LuogoNascita);
                if(comune.CodiceIstat==0)
                    AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane, "Luogo di nascita non utilizzabile");
            }
            if (!string.IsNullOrEmpty(componente.Anagrafica.Cittadinanza))
            {
                Comuni comune = ListaComuni.First(x => x.CodiceCatastale == componente.Anagrafica.Cittadinanza);
                if(comune.CodiceIstat==0 || comune.CodiceCatastale=="Z000")
                    AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane,
                        "Cittadinanza non utilizzabile");
            }
            if (string.IsNullOrEmpty(componente.Anagrafica.ComuneLegale))
            {
                AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane, 
                    "Manca il luogo di residenza");
            }
            else
            {
                Comuni comunelegale =
                    ListaComuni.FirstOrDefault(x => x.CodiceCatastale == componente.Anagrafica.ComuneLegale);
                if ((comunelegale == null) || (comunelegale.CodiceIstat == 0) || (comunelegale.CodiceCatastale == "Z000"))
                    AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane,
                        "Luogo di residenza non utilizzabile");
            }                            
            if (componente == Dichiarante)
            {
                if (string.IsNullOrEmpty(componente.Anagrafica.DocumentoTipo))
                    AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane,
                    "Manca il tipo di documento");
                if (string.IsNullOrEmpty(componente.Anagrafica.DocumentoNumero))
                    AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane,
                    "Manca il numero del documento");                   
                if (string.IsNullOrEmpty(componente.Anagrafica.DocumentoLuogoRilascio) ||
                    ListaComuni.FirstOrDefault(x => x.CodiceCatastale == componente.Anagrafica.DocumentoLuogoRilascio) == null)
                    AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane,
                    "Manca il luogo di rilascio del documento");
                else
                {
                    Comuni comunedoc =
                        ListaComuni.First(x => x.CodiceCatastale == componente.Anagrafica.DocumentoLuogoRilascio);
                    if (comunedoc.CodiceIstat == 0)
                        AggiungiaResoconto(componente.Camera, componente.Anagrafica.RagionprineVane,
                        "Luogo di rilascio del documento non utilizzabile");
                }
                
            }
            if (!componente.Anagrafica.DataNascita.IsNullOrZero())
                if (componente.Anagrafica.DataNascita.Value>DateTime.Now)
                    AggiungiaResoconto(componente.Camera, null, "Data di nascita maggiore di data odierna");
            // Counts the lines of ListaSelezione with the same first name and surname, compared
            // without case, and the same birth date. The line itself is counted, so more than one
            // means a duplicate, and each of two matching lines adds its own message.
            List<Prenotazionicomponenti> controllodupli = new List<Prenotazionicomponenti>(ListaSelezione.Where(x => x.Anagrafica != null &&
                    x.Anagrafica.DataNascita != null && x.Anagrafica.Cognome != null && x.Anagrafica.Nome != null &&
                    componente.Anagrafica.Cognome != null && componente.Anagrafica.Nome != null &&
                    x.Anagrafica.Cognome.ToLower() == componente.Anagrafica.Cognome.ToLower() &&
                    x.Anagrafica.Nome.ToLower() == componente.Anagrafica.Nome.ToLower() &&
                    x.Anagrafica.DataNascita == componente.Anagrafica.DataNascita));
            if (controllodupli.Count() > 1)
            {
                AggiungiaResoconto(componente.Camera, null,
                    "Duplicati dati anagrafici " + componente.Anagrafica.RagionprineVane);
            }
        }

        /// <summary>
        /// Opens an existing card for editing. Its progressive becomes ProgressivoScheda, so
        /// ConfermaDati will not renumber it, and its components become the selection with the
        /// first one as declarant. Locking works as for a new card.
        /// </summary>
        internal void SelezioneScheda(Schedine schedina)
        {
            ProgressivoScheda = schedina.Progressivo;
            ListaSelezione = new ObservableCollection<Prenotazionicomponenti>();
            foreach (Schedeps componente in schedina.Componenti)
            {
                ListaSelezione.Add(componente.Componente);
            }
            Dichiarante = ListaSelezione[0];
            if (!ControlloPrenotazioniAperte())
                return;
            
            ComponenteCorrente = Dichiarante;
            Resoconto = string.Empty;
            VisilibilitaForzaturaTassaCliente = Visibility.Hidden;
            if (Dichiarante.swTassaSoggiornoPerConto ?? false)
                VisilibilitaForzaturaTassaCliente = Visibility.Visible;
            InfoPage.VediPage<UCSchedeNotificaCompilazione>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;

            lstSelezione.SelectedItem = Dichiarante;
            AbilitaCampi();
        }

        /// <summary>
        /// For each distinct reservation, an entry found open or locked in "Prenotazioni" stops the
        /// check with a message. Lock shows a fixed text and Aperto shows Lock.InfoLock().
        /// Otherwise the reservation is locked on "PrenotazioniPS".
        /// </summary>
        private bool ControlloPrenotazioniAperte()
        {
            IEnumerable<int> Preobj = ListaSelezione.Select(Tcomp => Tcomp.IdPrenotazioni).Distinct();

            foreach (int i in Preobj)
            {
                var stato = Lock.IsLocked("Prenotazioni", i);
                if (stato == StatoLock.Aperto || stato == StatoLock.Lock)
                {
                    if (stato == StatoLock.Lock)
                        MessageBox.Show("Attenzione bisogna chiudere prima la prenotazione interessata.",
                            Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    else
                        MessageBox.Show(Lock.InfoLock(),
                            Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return false;

                }
                Lock.LockTable("PrenotazioniPS", i);
            }

            return true;
        }

        /// <summary>
        /// After confirmation deletes the card, removes it from ListaSchedine and steps the "PS"
        /// counter back with ScalaNumerazione, then leaves the page, which also unlocks. First
        /// throws if the card is not in the loaded list.
        /// </summary>
        internal void CancellaScheda()
        {
            if (
                MessageBox.Show("Confermi la cancellazione della scheda di P.S.?",InfoGlobali.TitoloMessaggio, 
                    MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.Yes)==MessageBoxResult.No)
                return;
            provider.CancellaScheda(DataArriviFiltro, StrutturaCorrente.Id, ProgressivoScheda);
            Schedine schedinarimossa = ListaSchedine.First(x => x.Progressivo == ProgressivoScheda);
            ListaSchedine.Remove(schedinarimossa);
            Libreria.Varie.ScalaNumerazione("PS", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DataArriviFiltro.Year, 0, "", ProgressivoScheda);
            EsciPageCompilazione();
        }

        /// <summary>
        /// Shows the wait cursor during the reload; the exemption list is refreshed together with
        /// the cards.
        /// </summary>
        internal void CaricaSchede()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            ListaSchedine = provider.CaricaSchede(StrutturaCorrente, DataArriviFiltro);
            ListaEsenzioni = provider.CaricaEsenzioniTax(StrutturaCorrente.Id);
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Builds one report row per card component for the chosen date and shows the arrivals
        /// report. The card number, padded to five digits such as 37 to "00037", appears only on
        /// the first row of each card. Document type is printed as the stored code here, not as its
        /// description.
        /// </summary>
        internal void StampaElenco()
        {
            AnagraficaAzienda = provider.LeggiAzienda(StrutturaCorrente.IdAzienda);
            CaricaSchede();
            ListaSchedearrivo = new ObservableCollection<Schedearrivo>();
            foreach (Schedine scheda in ListaSchedine)
            {
                int n = 0;
                foreach (Schedeps elemento in scheda.Componenti)
                {
                    n++;
                    Schedearrivo s = new Schedearrivo();
                    s.CameraScheda = elemento.Componente.Camera;
                    if (n == 1)
                        s.NumeroScheda = scheda.Progressivo.ToString("00000");
                    s.DataScheda = DataArriviFiltro.ToShortDateString();
                    s.NomeCompleto = elemento.Componente.Anagrafica.RagionprineVane;
                    s.Sesso = elemento.Componente.Anagrafica.Sesso;
                    if (!string.IsNullOrEmpty(elemento.Componente.Anagrafica.LuogoNascita))
                        s.LuogoNascita = ListaComuniNascita.First(
                            x => x.CodiceCatastale == elemento.Componente.Anagrafica.LuogoNascita).Descrizione;
                    if (elemento.Componente.Anagrafica.DataNascita != null)
                        s.DataNascita = elemento.Componente.Anagrafica.DataNascita.Value.ToShortDateString();
                    if (!string.IsNullOrEmpty(elemento.Componente.Anagrafica.Cittadinanza))
                        s.Nazionalita =
                            ListaComuni.First(x => x.CodiceCatastale == elemento.Componente.Anagrafica.Cittadinanza).
                                Descrizione;
                    s.IndirizzoResidenza = elemento.Componente.Anagrafica.IndirizzoLegale;
                    if (!string.IsNullOrEmpty(elemento.Componente.Anagrafica.ComuneLegale))
                        s.LocalitaResidenza =
                            ListaComuni.First(x => x.CodiceCatastale == elemento.Componente.Anagrafica.ComuneLegale).
                                Descrizione;
                    if (!string.IsNullOrEmpty(elemento.Componente.Anagrafica.LocalitaLegale))
                        s.LocalitaResidenza = elemento.Componente.Anagrafica.LocalitaLegale;
                    s.TipoDocumento = elemento.Componente.Anagrafica.DocumentoTipo;
                    s.NumeroDocumento = elemento.Componente.Anagrafica.DocumentoNumero;
                    if (elemento.Componente.Anagrafica.DocumentoData != null)
                        s.DataDocumento = elemento.Componente.Anagrafica.DocumentoData.Value.ToShortDateString();
                    if (!string.IsNullOrEmpty(elemento.Componente.Anagrafica.DocumentoLuogoRilascio))
                        s.LuogoDocumento =
                            ListaComuni.First(
                                x => x.CodiceCatastale == elemento.Componente.Anagrafica.DocumentoLuogoRilascio).
                                Descrizione;

                    ListaSchedearrivo.Add(s);
                }
            }
            // With no rows the report is not shown at all.
            if (ListaSchedearrivo.Count() == 0) return;
            List<ParametriReport> parametri = new List<ParametriReport>();
            ParametriReport parametro = new ParametriReport();
            parametro = new ParametriReport();
            parametro.Nome = "Intestazione";
            parametro.Valore = "Lista arrivi delle schedine di P.S. del giorno " +DataArriviFiltro.ToShortDateString();
            parametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "IntestazioneAzienda1";
            parametro.Valore = AnagraficaAzienda.RagionprineVane;
            parametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "IntestazioneAzienda2";
            parametro.Valore = StrutturaCorrente.Descrizione;
            parametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "IntestazioneAzienda3";
            parametro.Valore = AnagraficaAzienda.IndirizzoLegale;
            parametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "IntestazioneAzienda4";
            parametro.Valore = AnagraficaAzienda.LocalitaLegale;
            // The header locality falls back to the description of the company's residence code
            // when no free-text locality is stored.
            if (string.IsNullOrEmpty(AnagraficaAzienda.LocalitaLegale) && !string.IsNullOrEmpty(AnagraficaAzienda.ComuneLegale))
                parametro.Valore = ListaComuni.First(x => x.CodiceCatastale == AnagraficaAzienda.ComuneLegale).Descrizione;
            parametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "IntestazioneAzienda5";
            parametro.Valore = "Partita IVA " + AnagraficaAzienda.PartitaIva;
            parametri.Add(parametro);



            // The report is bound to the SchedeNotifica model type, so each row is copied property
            // by property into it.
            ObservableCollection<SchedeNotifica.Model.Schedearrivo> Listahotel = new ObservableCollection<SchedeNotifica.Model.Schedearrivo>();

            foreach (Schedearrivo da in listaschedearrivo)
            {
                SchedeNotifica.Model.Schedearrivo v = new SchedeNotifica.Model.Schedearrivo();
                GestioneDB.CopiaProprieta(da, v);
                Listahotel.Add(v);
            }

            ElsatixRepo stampa = new ElsatixRepo("SchedeNotifica", Listahotel, "ElencoArrivi.rdlc", parametri);
            stampa.ShowDialog();

        }

        internal void FileTelematico()
        {
            FileTelematico(false);
        }

        /// <summary>
        /// Checks and then sends the selected cards. The cards are reloaded when none are loaded or
        /// the first one belongs to another date. Errors in the log or an already-sent card stop
        /// the send, and the structure's apartment flag picks the per-apartment or the single-file
        /// path.
        /// </summary>
        internal void FileTelematico(bool swTest)
        {
            if (ListaSchedine == null || ListaSchedine.Count() == 0 || ListaSchedine.First().Data != DataArriviFiltro)
                CaricaSchede();
            Resoconto = string.Empty;
            bool swinviato = false;
            // ListaSelezione temporarily holds every component of the selected cards, so the
            // duplicate check spans all of them. It is left null afterwards, and code that reads
            // it must not run until a card is opened again.
            ListaSelezione = new ObservableCollection<Prenotazionicomponenti>();
            foreach (
                Schedine elemento in
                    ListaSchedine.Where(x => x.Selezionato))
            {
                foreach (Schedeps item in elemento.Componenti)
                {
                    ListaSelezione.Add(item.Componente);
                }
            }
            foreach (Schedine elemento in ListaSchedine.Where(x => x.Selezionato))
            {
                foreach (Schedeps item in elemento.Componenti)
                {
                    ControlloDatiOspite(item.Componente);
                }
                if (elemento.swInviato) swinviato = true;

            }
            ListaSelezione = null;
            // Only the first component of each card must carry document type, number and place of
            // issue.
            foreach (Schedine elemento in ListaSchedine.Where(x => x.Selezionato))
            {
                int n = 0;
                foreach (Schedeps item in elemento.Componenti)
                {
                    n++;
                    if (n == 1)
                    {
                        if (string.IsNullOrEmpty(item.Componente.Anagrafica.DocumentoTipo))
                            AggiungiaResoconto(item.Componente.Camera, item.Componente.Anagrafica.RagionprineVane,
                                "Manca tipo di documento");
                        if (string.IsNullOrEmpty(item.Componente.Anagrafica.DocumentoNumero))
                            AggiungiaResoconto(item.Componente.Camera, item.Componente.Anagrafica.RagionprineVane,
                                "Manca il numero del documento");
                        if (string.IsNullOrEmpty(item.Componente.Anagrafica.DocumentoLuogoRilascio))
                            AggiungiaResoconto(item.Componente.Camera, item.Componente.Anagrafica.RagionprineVane,
                                "Manca il luogo di rilascio del documento");
                    }
                }

            }

            if (!string.IsNullOrEmpty(Resoconto))
            {
                MessageBox.Show("Esistono errori nelle schedine!",
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            else if (swinviato)
            {
                MessageBox.Show(
                    "Risultano selezionate schedine già inviate! Un nuovo invio raddoppierebbe le schedine sul portale!",
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (StrutturaCorrente.swPSAppartamenti ?? false)
            {
                InvioSchedineAppartamenti(swTest);
            }
            else
            {
                InvioSchedine(swTest);

            }
        }

        /// <summary>
        /// Writes one fixed-width record per component of the selected cards into a file named
        /// after the date, under the telematics folder. The folder gains a per-structure subfolder
        /// when there are several structures, and a fixed subfolder chosen by database name under
        /// two licence codes. The file is then validated and sent through the web service when
        /// credentials exist.
        /// </summary>
        internal void InvioSchedine(bool swTest)
        {
            string separatore = "100000100";
            string pathinvio = @"\\" + InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\SchedePS";
            if (ListaStrutture.Count() > 1)
                pathinvio = pathinvio + @"\" + StrutturaCorrente.Descrizione;
            if (Libreria.InfoGlobali.LicenzaUso == "846")
            {
                if (InfoGlobali.DatabaseCorrente == "BRAVIRIA")
                    pathinvio += @"\Angelina";
                else
                    pathinvio += @"\Club";

            }
            if (Libreria.InfoGlobali.LicenzaUso == "662")
            {
                if (InfoGlobali.DatabaseCorrente == "DB")
                    pathinvio += @"\Campeggio";
                else
                    pathinvio += @"\Neffola";

            }
            string filetelematico = pathinvio + @"\" + DataArriviFiltro.ToString("yyyyMMdd") + ".TXT";
            if (!Directory.Exists(pathinvio))
                Directory.CreateDirectory(pathinvio);
            StreamWriter filess = new StreamWriter(filetelematico);
            string stringatrasmissione = string.Empty;
            ListaSchedearrivo = new ObservableCollection<Schedearrivo>();
            bool swgruppoeffettivo = false;
            foreach (Schedine elemento in ListaSchedine.Where(x => x.Selezionato))
            {
                int n = 0;
                foreach (Schedeps item in elemento.Componenti)
                {
                    n++;
                    string schedina = string.Empty;
                    string tiposchedina = string.Empty;
                    // A stored TipoAlloggiato wins. Otherwise the first component decides from the
                    // card: one component gives "16", several with the group flag give "18" and
                    // several without it give "17". Later components give "20" for a group and
                    // "19" otherwise.
                    if (item.TipoAlloggiato != null)
                        tiposchedina = item.TipoAlloggiato.ToString();
                    else
                    {
                        if (n == 1)
                        {
                            if (elemento.Componenti[0].Componente.swGruppoEffettivo != null &&
                                elemento.Componenti[0].Componente.swGruppoEffettivo == true)
                                swgruppoeffettivo = true;
                            else
                                swgruppoeffettivo = false;
                            if (swgruppoeffettivo)
                                if (elemento.Componenti.Count() == 1)
                                    tiposchedina = "16";
                                else
                                    tiposchedina = "18";
                            else if (elemento.Componenti.Count() == 1)
                                tiposchedina = "16";
                            else
                                tiposchedina = "17";
                        }
                        else
                        {
                            if (swgruppoeffettivo)
                                tiposchedina = "20";
                            else
                                tiposchedina = "19";
                        }
                    }

                    schedina += tiposchedina;
                    schedina += DataArriviFiltro.ToShortDateString();
                    // Nights are clamped to the range 1 to 30 and written with two digits. For
                    // example, a stay of 3 days gives "03", a same-day departure gives "01" and a
                    // stay of 45 days gives "30".
                    int numeropernotti = item.Componente.DataPartenza.Subtract(item.Componente.DataArrivo).Days;
                    if (numeropernotti < 1) numeropernotti = 1;
                    if (numeropernotti > 30) numeropernotti = 30;
                    schedina += numeropernotti.ToString("00");
                    // PadRight fills the surname to 50 and the first name to 30 characters but
                    // never cuts, so a longer value lengthens the record.
                    schedina += Varie.CorreggiDescrizione(item.Componente.Anagrafica.Cognome).PadRight(50);
                    schedina += Varie.CorreggiDescrizione(item.Componente.Anagrafica.Nome).PadRight(30);
                    // Sex is written as "2" for "F" and "1" for any other value.
                    if (item.Componente.Anagrafica.Sesso.PadRight(1) == "F")
                        schedina += "2";
                    else
                        schedina += "1";
                    schedina += item.Componente.Anagrafica.DataNascita.Value.ToShortDateString();
                    // Codes starting with "Z" take the state path, with 11 spaces before the state
                    // code. Other codes take the town code followed by the separatore constant.
                    if (!item.Componente.Anagrafica.LuogoNascita.StartsWith("Z"))
                    {
                        schedina += RicercaComuneProvider.FormaCodiceComune(
                            item.Componente.Anagrafica.LuogoNascita, true);
                        schedina += separatore;
                    }
                    else
                    {
                        schedina += new string(' ', 11);
                        schedina += RicercaComuneProvider.FormaCodiceStato(item.Componente.Anagrafica.LuogoNascita);
                    }
                    if (string.IsNullOrEmpty(item.Componente.Anagrafica.Cittadinanza))
                        schedina += separatore;
                    else
                        schedina += RicercaComuneProvider.FormaCodiceStato(item.Componente.Anagrafica.Cittadinanza);
                    // For the two companion types the document block is left as spaces.
                    if ((tiposchedina == "19") || (tiposchedina == "20"))
                    {
                        schedina += new string(' ', 34);
                    }
                    else
                    {
                        schedina += item.Componente.Anagrafica.DocumentoTipo.PadRight(5);
                        schedina += item.Componente.Anagrafica.DocumentoNumero.PadRight(20);
                        if (!item.Componente.Anagrafica.DocumentoLuogoRilascio.StartsWith("Z"))
                        {
                            schedina += RicercaComuneProvider.FormaCodiceComune(
                                item.Componente.Anagrafica.DocumentoLuogoRilascio);
                        }
                        else
                        {
                            schedina += RicercaComuneProvider.FormaCodiceStato(
                                item.Componente.Anagrafica.DocumentoLuogoRilascio);
                        }

                    }

                    // Records are joined by newlines without a trailing one, and each is echoed
                    // into the log.
                    if (!string.IsNullOrEmpty(stringatrasmissione))
                        stringatrasmissione += Environment.NewLine;
                    stringatrasmissione += schedina;
                    AggiungiaResoconto("", "", schedina);
                }
            }

            filess.Write(stringatrasmissione);
            filess.Close();

            AggiungiaResoconto("", "", "*** Generazione terminata ***");
            // The web-service path runs only when user, password and key are all set. The token is
            // requested before the confirmation, and its result is checked after it.
            if (!(string.IsNullOrEmpty(StrutturaCorrente.PSWSUtente) || string.IsNullOrEmpty(StrutturaCorrente.PSWSPassword) || string.IsNullOrEmpty(StrutturaCorrente.PSWSWsKey)))
            {
                EsitoOperazioneServizio esito = new EsitoOperazioneServizio();
                ServiceSoapClient client = EndPoints.CreaIstanzaWSAlloggiatiWeb();
                TokenInfo atok = client.GenerateToken(StrutturaCorrente.PSWSUtente, StrutturaCorrente.PSWSPassword, StrutturaCorrente.PSWSWsKey, ref esito);
                if (ListaSchedine.Count(x => x.Selezionato) != 0)
                {
                    if (!swTest)
                    {
                        if (MessageBox.Show("Confermi l'invio delle schedine selezionate?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

                    }
                    if (!esito.esito)
                    {
                        MessageBox.Show("Errore nella generazione del token: " + esito.ErroreCod + " " +
                                        esito.ErroreDes + " " + esito.ErroreDettaglio,
                            Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    // The file is read back line by line, so n is the number of records sent. The
                    // check passes only when the service accepts the call and reports exactly n
                    // valid records.
                    int n = 0;
                    string[] lista = File.ReadAllLines(filetelematico);
                    ArrayOfString arrayOfStrings = new ArrayOfString();
                    foreach (string da in lista)
                    {
                        arrayOfStrings.Add(da);
                        n++;
                    }
                    ElencoSchedineEsito elencoSchedineEsito = new ElencoSchedineEsito();
                    esito = client.Test(StrutturaCorrente.PSWSUtente, atok.token, arrayOfStrings, ref elencoSchedineEsito);
                    if (!esito.esito || n != elencoSchedineEsito.SchedineValide)
                    {
                        Resoconto += @"LISTA ERRORI CONTROLLO" + Environment.NewLine;
                        Resoconto += @"".PadRight(80, '-') + Environment.NewLine;
                        n = 0;
                        // The detail entries are taken as parallel to the sent lines: entry n with
                        // an error code is logged under line n.
                        foreach (EsitoOperazioneServizio da in elencoSchedineEsito.Dettaglio)
                        {
                            if (!string.IsNullOrEmpty(da.ErroreCod))
                            {
                                Resoconto += " " + @lista[n] + Environment.NewLine;
                                Resoconto += " E." + da.ErroreCod + " " + da.ErroreDes + " " + da.ErroreDettaglio + Environment.NewLine;
                            }
                            n++;
                        }
                        MessageBox.Show("Errore nel controllo delle schedine: " + esito.ErroreCod + " " +
                                        esito.ErroreDes + " " + esito.ErroreDettaglio,
                            Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                    if (!swTest)
                    {
                        elencoSchedineEsito = new ElencoSchedineEsito();
                        esito = client.Send(StrutturaCorrente.PSWSUtente, atok.token, arrayOfStrings, ref elencoSchedineEsito);
                        if (!esito.esito || n != elencoSchedineEsito.SchedineValide)
                        {
                            Resoconto += @"LISTA ERRORI" + Environment.NewLine;
                            Resoconto += @"".PadRight(80, '-') + Environment.NewLine;
                            n = 0;
                            foreach (EsitoOperazioneServizio da in elencoSchedineEsito.Dettaglio)
                            {
                                if (!string.IsNullOrEmpty(da.ErroreCod))
                                {
                                    Resoconto += " " + @lista[n] + Environment.NewLine;
                                    Resoconto += " E." + da.ErroreCod + " " + da.ErroreDes + " " + da.ErroreDettaglio + Environment.NewLine;
                                }
                                n++;
                            }
                            MessageBox.Show("Errore nell'invio delle schedine: " + esito.ErroreCod + " " +
                                            esito.ErroreDes + " " + esito.ErroreDettaglio,
                                Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return;
                        }

                    }
                }

                // In test mode the method ends after the check, so no receipt is downloaded and
                // the cards are not marked as sent.
                if (swTest)
                {
                    if (ListaSchedine.Count(x => x.Selezionato) != 0)
                    {
                        AggiungiaResoconto("", "", "*** Test effettuato correttamente ***");
                    }
                    return;
                }
                else
                {
                    byte[] ricevuta = new byte[] { };
                    // The receipt asked for is the one for the day before DataArriviFiltro. A "no
                    // receipt" answer only goes into the log; any other failure is shown in a
                    // message box.
                    DateTime dataricezione = DataArriviFiltro.AddDays(-1);
                    esito = client.Ricevuta(StrutturaCorrente.PSWSUtente, atok.token, dataricezione, ref ricevuta);
                    if (!esito.esito)
                    {
                        if (esito.ErroreDettaglio.ToLower().Contains("nessuna ricevuta per la data indicata"))
                            Resoconto += " Nessuna ricevuta per il giorno " + dataricezione.ToShortDateString() + Environment.NewLine;
                        else
                            MessageBox.Show("Errore nello scarico delle ricevute del giorno " + dataricezione.ToShortDateString() + ":" + esito.ErroreCod + " " +
                                        esito.ErroreDes + " " + esito.ErroreDettaglio,
                            Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                    else
                    {
                        Resoconto += " Scarico ricevute del " + dataricezione.ToShortDateString() + Environment.NewLine;
                        pathinvio = @"\\" + InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\RicevutePS";
                        if (ListaStrutture.Count() > 1)
                            pathinvio = pathinvio + @"\" + StrutturaCorrente.Descrizione;
                        if (Libreria.InfoGlobali.LicenzaUso == "846")
                        {
                            if (InfoGlobali.DatabaseCorrente == "BRAVIRIA")
                                pathinvio += @"\Angelina";
                            else
                                pathinvio += @"\Club";
                        }
                        if (Libreria.InfoGlobali.LicenzaUso == "662")
                        {
                            if (InfoGlobali.DatabaseCorrente == "DB")
                                pathinvio += @"\Campeggio";
                            else
                                pathinvio += @"\Neffola";
                        }
                        if (!Directory.Exists(pathinvio))
                            Directory.CreateDirectory(pathinvio);
                        string nomefileric = pathinvio + @"\" + dataricezione.ToString("yyyyMMdd") + ".PDF";
                        File.WriteAllBytes(nomefileric, ricevuta);
                    }
                }
            }
            else
            {
                // Without credentials the user may open the police portal, which requires a URL
                // that is not shown here. Declining returns, while accepting goes on to mark the
                // selected cards as sent.
                if (
                    MessageBox.Show("Vuoi collegarti al sito della P.S.?", Libreria.InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                Varie.ProcessStart("https://alloggiatiweb.poliziadistato.it/AlloggiatiWeb");
            }

            // Marks every selected card as sent, which the swInviato check in FileTelematico later
            // uses to block a second send.
            provider.AggiornaInvio(new ObservableCollection<Schedine>(ListaSchedine.Where(x => x.Selezionato)));
            AggiungiaResoconto("", "", "*** Registrazione invii ***");
        }

        /// <summary>
        /// Per-apartment sending. It confirms first, gets one token, and then for each selected
        /// card writes a file named by date and apartment id, checks it and sends it with that
        /// apartment id. Each card is marked sent right after its own successful send, so a failure
        /// on a later card leaves earlier ones marked. The receipt for the previous day is
        /// downloaded at the end.
        /// </summary>
        internal void InvioSchedineAppartamenti(bool swTest)
        {
            if (!swTest)
            {
                if (MessageBox.Show("Confermi l'invio delle schedine selezionate?",
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                    MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
            }
            EsitoOperazioneServizio esito = new EsitoOperazioneServizio();
            ServiceSoapClient client = EndPoints.CreaIstanzaWSAlloggiatiWeb();
            TokenInfo atok = client.GenerateToken(StrutturaCorrente.PSWSUtente, StrutturaCorrente.PSWSPassword, StrutturaCorrente.PSWSWsKey, ref esito);
            if (!esito.esito)
            {
                MessageBox.Show("Errore nella generazione del token: " + esito.ErroreCod + " " +
                                esito.ErroreDes + " " + esito.ErroreDettaglio,
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            else
            {
                string separatore = "100000100";
                
                string pathinvio = @"\\" + InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\SchedePS";
                if (ListaStrutture.Count() > 1)
                    pathinvio = pathinvio + @"\" + StrutturaCorrente.Descrizione;
                if (!Directory.Exists(pathinvio))
                    Directory.CreateDirectory(pathinvio);

                ListaSchedearrivo = new ObservableCollection<Schedearrivo>();
                foreach (Schedine elemento in ListaSchedine.Where(x => x.Selezionato))
                {
                    string stringatrasmissione = string.Empty;
                    string filetelematico = pathinvio + @"\" + DataArriviFiltro.ToString("yyyyMMdd") + "-" + elemento.IdAppartamento + ".TXT";
                    StreamWriter filess = new StreamWriter(filetelematico);

                    int n = 0;
                    foreach (Schedeps item in elemento.Componenti)
                    {
                        n++;
                        string schedina = string.Empty;
                        string tiposchedina = string.Empty;
                        // Here the type always comes from the stored TipoAlloggiato; the
                        // group-based choice of InvioSchedine is not applied.
                        tiposchedina = item.TipoAlloggiato.ToString();
                        schedina += tiposchedina;
                        schedina += DataArriviFiltro.ToShortDateString();
                        int numeropernotti = item.Componente.DataPartenza.Subtract(item.Componente.DataArrivo).Days;
                        if (numeropernotti < 1) numeropernotti = 1;
                        if (numeropernotti > 30) numeropernotti = 30;
                        schedina += numeropernotti.ToString("00");
                        schedina += Varie.CorreggiDescrizione(item.Componente.Anagrafica.Cognome).PadRight(50);
                        schedina += Varie.CorreggiDescrizione(item.Componente.Anagrafica.Nome).PadRight(30);
                        if (item.Componente.Anagrafica.Sesso.PadRight(1) == "F")
                            schedina += "2";
                        else
                            schedina += "1";
                        schedina += item.Componente.Anagrafica.DataNascita.Value.ToShortDateString();
                        if (!item.Componente.Anagrafica.LuogoNascita.StartsWith("Z"))
                        {
                            schedina += RicercaComuneProvider.FormaCodiceComune(
                                item.Componente.Anagrafica.LuogoNascita, true);
                            schedina += separatore;
                        }
                        else
                        {
                            schedina += new string(' ', 11);
                            schedina += RicercaComuneProvider.FormaCodiceStato(item.Componente.Anagrafica.LuogoNascita);
                        }
                        if (string.IsNullOrEmpty(item.Componente.Anagrafica.Cittadinanza))
                            schedina += separatore;
                        else
                            schedina += RicercaComuneProvider.FormaCodiceStato(item.Componente.Anagrafica.Cittadinanza);
                        if ((tiposchedina == "19") || (tiposchedina == "20"))
                        {
                            schedina += new string(' ', 34);
                        }
                        else
                        {
                            schedina += item.Componente.Anagrafica.DocumentoTipo.PadRight(5);
                            schedina += item.Componente.Anagrafica.DocumentoNumero.PadRight(20);
                            if (!item.Componente.Anagrafica.DocumentoLuogoRilascio.StartsWith("Z"))
                            {
                                schedina += RicercaComuneProvider.FormaCodiceComune(
                                    item.Componente.Anagrafica.DocumentoLuogoRilascio);
                            }
                            else
                            {
                                schedina += RicercaComuneProvider.FormaCodiceStato(
                                    item.Componente.Anagrafica.DocumentoLuogoRilascio);
                            }

                        }

                        if (!string.IsNullOrEmpty(stringatrasmissione))
                            stringatrasmissione += Environment.NewLine;
                        stringatrasmissione += schedina;
                        AggiungiaResoconto("", "", schedina);
                    }
                    filess.Write(stringatrasmissione);
                    filess.Close();
                    AggiungiaResoconto("", "", "*** Generazione terminata ***");

                    
                    n = 0;
                    string[] lista = File.ReadAllLines(filetelematico);
                    ArrayOfString arrayOfStrings = new ArrayOfString();
                    foreach (string da in lista)
                    {
                        arrayOfStrings.Add(da);
                        n++;
                    }
                    ElencoSchedineEsito elencoSchedineEsito = new ElencoSchedineEsito();
                    esito = client.GestioneAppartamenti_Test(StrutturaCorrente.PSWSUtente, atok.token, arrayOfStrings,
                        elemento.IdAppartamento, ref elencoSchedineEsito);
                    if (!esito.esito || n != elencoSchedineEsito.SchedineValide)
                    {
                        Resoconto += @"LISTA ERRORI CONTROLLO" + Environment.NewLine;
                        Resoconto += @"".PadRight(80, '-') + Environment.NewLine;
                        n = 0;
                        foreach (EsitoOperazioneServizio da in elencoSchedineEsito.Dettaglio)
                        {
                            if (!string.IsNullOrEmpty(da.ErroreCod))
                            {
                                Resoconto += " " + @lista[n] + Environment.NewLine;
                                Resoconto += " E." + da.ErroreCod + " " + da.ErroreDes + " " + da.ErroreDettaglio + Environment.NewLine;
                            }
                            n++;
                        }
                        MessageBox.Show("Errore nel controllo delle schedine: " + esito.ErroreCod + " " +
                                        esito.ErroreDes + " " + esito.ErroreDettaglio,
                            Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                    if (!swTest)
                    {
                        elencoSchedineEsito = new ElencoSchedineEsito();
                        esito = client.GestioneAppartamenti_Send(StrutturaCorrente.PSWSUtente, atok.token, arrayOfStrings, elemento.IdAppartamento, ref elencoSchedineEsito);
                        if (!esito.esito || n != elencoSchedineEsito.SchedineValide)
                        {
                            Resoconto += @"LISTA ERRORI" + Environment.NewLine;
                            Resoconto += @"".PadRight(80, '-') + Environment.NewLine;
                            n = 0;
                            foreach (EsitoOperazioneServizio da in elencoSchedineEsito.Dettaglio)
                            {
                                if (!string.IsNullOrEmpty(da.ErroreCod))
                                {
                                    Resoconto += " " + @lista[n] + Environment.NewLine;
                                    Resoconto += " E." + da.ErroreCod + " " + da.ErroreDes + " " + da.ErroreDettaglio + Environment.NewLine;
                                }
                                n++;
                            }
                            MessageBox.Show("Errore nell'invio delle schedine: " + esito.ErroreCod + " " +
                                            esito.ErroreDes + " " + esito.ErroreDettaglio,
                                Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return;
                        }
                        ObservableCollection<Schedine> listaschedinedainviare = new ObservableCollection<Schedine>();
                        listaschedinedainviare.Add(elemento);
                        provider.AggiornaInvio(listaschedinedainviare);
                        AggiungiaResoconto("", "", "*** Registrazione invii ***");
                    }
                    else
                    {
                        if (ListaSchedine.Count(x => x.Selezionato) != 0)
                        {
                            AggiungiaResoconto("", "", "*** Test effettuato correttamente ***");
                        }
                    }
                }
                if (swTest) return;
                byte[] ricevuta = new byte[] { };
                DateTime dataricezione = DataArriviFiltro.AddDays(-1);
                esito = client.Ricevuta(StrutturaCorrente.PSWSUtente, atok.token, dataricezione, ref ricevuta);
                if (!esito.esito)
                {
                    if (esito.ErroreDettaglio.ToLower().Contains("nessuna ricevuta per la data indicata"))
                        Resoconto += " Nessuna ricevuta per il giorno " + dataricezione.ToShortDateString() + Environment.NewLine;
                    else
                        MessageBox.Show("Errore nello scarico delle ricevute del giorno " + dataricezione.ToShortDateString() + ":" + esito.ErroreCod + " " +
                                        esito.ErroreDes + " " + esito.ErroreDettaglio,
                        Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
                else
                {
                    Resoconto += " Scarico ricevute del " + dataricezione.ToShortDateString() + Environment.NewLine;
                    pathinvio = @"\\" + InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\RicevutePS";
                    if (ListaStrutture.Count() > 1)
                        pathinvio = pathinvio + @"\" + StrutturaCorrente.Descrizione;
                    if (!Directory.Exists(pathinvio))
                        Directory.CreateDirectory(pathinvio);
                    string nomefileric = pathinvio + @"\" + dataricezione.ToString("yyyyMMdd") + ".PDF";
                    File.WriteAllBytes(nomefileric, ricevuta);
                }
            }
        }

        /// <summary>
        /// Downloads the receipt for DataArriviFiltro itself, not the previous day, and overwrites
        /// any PDF of the same date in the receipts folder.
        /// </summary>
        internal void ScaricoRicevute()
        {
            EsitoOperazioneServizio esito = new EsitoOperazioneServizio();
            ServiceSoapClient client = EndPoints.CreaIstanzaWSAlloggiatiWeb();
            TokenInfo atok = client.GenerateToken(StrutturaCorrente.PSWSUtente, StrutturaCorrente.PSWSPassword, StrutturaCorrente.PSWSWsKey, ref esito);
            if (!esito.esito)
            {
                MessageBox.Show("Errore nella generazione del token: " + esito.ErroreCod + " " +
                                esito.ErroreDes + " " + esito.ErroreDettaglio,
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            byte[] ricevuta = new byte[] { };
            DateTime dataricezione = DataArriviFiltro;
            esito = client.Ricevuta(StrutturaCorrente.PSWSUtente, atok.token, dataricezione, ref ricevuta);
            if (!esito.esito)
            {
                if (esito.ErroreDettaglio.ToLower().Contains("nessuna ricevuta per la data indicata"))
                    Resoconto += " Nessuna ricevuta per il giorno " + dataricezione.ToShortDateString() + Environment.NewLine;
                else
                    MessageBox.Show("Errore nello scarico delle ricevute del giorno " + dataricezione.ToShortDateString() + ":" + esito.ErroreCod + " " +
                                    esito.ErroreDes + " " + esito.ErroreDettaglio,
                    Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                Resoconto += " Scarico ricevute del " + dataricezione.ToShortDateString() + Environment.NewLine;
                string pathinvio = @"\\" + InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\RicevutePS";
                if (ListaStrutture.Count() > 1)
                    pathinvio = pathinvio + @"\" + StrutturaCorrente.Descrizione;
                if (Libreria.InfoGlobali.LicenzaUso == "846")
                {
                    if (InfoGlobali.DatabaseCorrente == "BRAVIRIA")
                        pathinvio += @"\Angelina";
                    else
                        pathinvio += @"\Club";
                }
                if (Libreria.InfoGlobali.LicenzaUso == "662")
                {
                    if (InfoGlobali.DatabaseCorrente == "DB")
                        pathinvio += @"\Campeggio";
                    else
                        pathinvio += @"\Neffola";
                }
                if (!Directory.Exists(pathinvio))
                    Directory.CreateDirectory(pathinvio);
                string nomefileric = pathinvio + @"\" + dataricezione.ToString("yyyyMMdd") + ".PDF";
                File.WriteAllBytes(nomefileric, ricevuta);
            }
        }

        /// <summary>
        /// Recomputes a guest's tourist-tax exemption. "RES" is set when the residence code matches
        /// the structure's seat code and "RES" is configured, and it is removed when the match no
        /// longer holds. Then, for a guest with a birth date, age codes starting with "M1" or "M7"
        /// are cleared and re-derived, and a residence starting with "Z" fills a missing
        /// citizenship.
        /// </summary>
        internal void ControlloEsenzione(Prenotazionicomponenti componente)
        {
            if (componente.Anagrafica != null)
            {
                if (!componente.Anagrafica.DataNascita.IsNullOrZero())
                {
                    if (ListaEsenzioni.FirstOrDefault(x => x.Codice == "RES") != null)
                    {
                        if (!string.IsNullOrEmpty(componente.Anagrafica.ComuneLegale) && !string.IsNullOrEmpty(StrutturaCorrente.CodiceCatastaleSede) && componente.Anagrafica.ComuneLegale == StrutturaCorrente.CodiceCatastaleSede)
                        {
                            componente.EsenzioneTassaSoggiorno = "RES";
                        }
                        else
                        {
                            if (componente.EsenzioneTassaSoggiorno == "RES")
                                componente.EsenzioneTassaSoggiorno = null;
                        }
                    }
                    DateTime dataodierna = DatiGeneraliHotel.DataLavoro;
                    DateTime datanascita = componente.Anagrafica.DataNascita.Value;
                    decimal eta;
                    // The age is fractional: years, plus the month difference over 12, plus the
                    // day difference over 365. For example, 14 years with the month 2 behind and
                    // the day 10 behind gives 14 - 0.1667 - 0.0274 = 13.806.
                    eta = dataodierna.Year - datanascita.Year;
                    decimal rispettomese = ((decimal)(dataodierna.Month - datanascita.Month) / 12);
                    decimal rispettogiorno = ((decimal)(dataodierna.Day - datanascita.Day) / 365);
                    eta = eta + rispettomese + rispettogiorno;
                    if (componente.EsenzioneTassaSoggiorno != null && (componente.EsenzioneTassaSoggiorno.StartsWith("M1") || componente.EsenzioneTassaSoggiorno.StartsWith("M7")))
                        componente.EsenzioneTassaSoggiorno = null;
                    // Only an empty code is filled, so a manual code that does not start with M1
                    // or M7 survives. The thresholds are tested from 18 down to 10, so the lowest
                    // configured one that applies wins. For example, 13.806 with only "M18" and
                    // "M14" configured ends as "M14", and ages over 75 get "M75".
                    if (string.IsNullOrEmpty(componente.EsenzioneTassaSoggiorno))
                    {
                        if ((eta < 18) && ListaEsenzioni.FirstOrDefault(x => x.Codice == "M18") != null)
                            componente.EsenzioneTassaSoggiorno = "M18";
                        if ((eta < 16)  && ListaEsenzioni.FirstOrDefault(x => x.Codice == "M16") != null)
                            componente.EsenzioneTassaSoggiorno = "M16";
                        if ((eta < 15)  && ListaEsenzioni.FirstOrDefault(x => x.Codice == "M15") != null)
                            componente.EsenzioneTassaSoggiorno = "M15";
                        if ((eta < 14)  && ListaEsenzioni.FirstOrDefault(x => x.Codice == "M14") != null)
                            componente.EsenzioneTassaSoggiorno = "M14";
                        if ((eta < 13)  && ListaEsenzioni.FirstOrDefault(x => x.Codice == "M13") != null)
                            componente.EsenzioneTassaSoggiorno = "M13";
                        if ((eta < 12)  && ListaEsenzioni.FirstOrDefault(x => x.Codice == "M12") != null)
                            componente.EsenzioneTassaSoggiorno = "M12";
                        if ((eta < 10)  && ListaEsenzioni.FirstOrDefault(x => x.Codice == "M10") != null)
                            componente.EsenzioneTassaSoggiorno = "M10";
                        if ((eta > 75)  && ListaEsenzioni.FirstOrDefault(x => x.Codice == "M75") != null)
                            componente.EsenzioneTassaSoggiorno = "M75";
                    }
                }
                if (string.IsNullOrEmpty(componente.Anagrafica.Cittadinanza) && !string.IsNullOrEmpty(componente.Anagrafica.ComuneLegale) && componente.Anagrafica.ComuneLegale.StartsWith("Z"))
                    componente.Anagrafica.Cittadinanza = componente.Anagrafica.ComuneLegale;
            }
            
        }

        /// <summary>
        /// Runs on the BackgroundWorker and polls the response file every 200 ms until
        /// cancellation. A response found is loaded, retrying while an IOException reports it in
        /// use. Its guests are matched to the card and copied into their registry records. Then the
        /// file is deleted and the loop is cancelled. After the loop, exemptions are recomputed and
        /// the selection is saved.
        /// </summary>
        private void waitAcquisizione(object sender, DoWorkEventArgs e)
        {
            while (!worker.CancellationPending)
            {
                string filerisposta = scanFolder + Environment.MachineName + "_response.xml";
                if (File.Exists(filerisposta))
                {
                    XDocument xdoc = new XDocument();
                    bool swterminato = false;
                    while (!swterminato)
                    {
                        try
                        {
                            xdoc = XDocument.Load(filerisposta);
                            swterminato = true;
                        }
                        catch (IOException)
                        {
                            swterminato = false;
                        }
                    }
                    XElement reservation = XMLHelper.getDescendants(xdoc, "RESERVATION").FirstOrDefault();
                    IEnumerable<XElement> guestslist = XMLHelper.getExactDescendants(xdoc, "Guests");
                    // A response without a RESERVATION or Guests element, or for a guest or
                    // reservation other than the current one, shows a message and returns at once.
                    // The file is not deleted and the closing recompute and save do not run.
                    if (reservation == null || guestslist == null)
                    {
                        alertWrongData("Dati in formato errato, ripetere la scansione del cocumento");
                        return;
                    }
                    // PmsID values are parsed with int.Parse and throw when not numeric; the
                    // reservation id must equal the IdPrenotazioni written in the request.
                    int idreservation = int.Parse(XMLHelper.getDescendantValue(reservation, "PmsID"));
                    foreach (XElement guests in guestslist)
                    {
                        int idguest = int.Parse(XMLHelper.getDescendantValue(guests, "PmsID"));
                        if (ListaSelezione.FirstOrDefault(x => x.Id == idguest) == null ||
                            componentecorrente.IdPrenotazioni != idreservation)
                        {
                            alertWrongData("I dati scansionati si riferiscono ad un cliente diverso da quello corrente");
                            return;
                        }
                        Prenotazionicomponenti p = ListaSelezione.FirstOrDefault(x => x.Id == idguest);
                        if (p == null)
                        {
                            MessageBox.Show("Componente " + idguest + " non richiesto");
                            continue;
                        }

                        if (p.Anagrafica == null)
                            p.Anagrafica = new Anagrafica();
                        p.Anagrafica.Nome = XMLHelper.getDescendantValue(guests, "FirstName");
                        p.Anagrafica.Cognome = XMLHelper.getDescendantValue(guests, "LastName");
                        p.Anagrafica.Sesso = XMLHelper.getDescendantValue(guests, "Sex");
                        p.Anagrafica.RagionprineVane = p.Anagrafica.Cognome + " " + p.Anagrafica.Nome;
                        string nationality = XMLHelper.getDescendantValue(guests, "Nationality");
                        
                        // Non-Italian nationality and birth nation are looked up by ISO3 code and
                        // ignored when missing or equal to "Z000". Residence uses the Nation
                        // element by ISO3 code, or, for "ITA", the City value matched against
                        // upper-case town descriptions.
                        if (nationality != "ITA")
                        {
                            Comuni nazione = RicercaComuneProvider.ListaComuni.FirstOrDefault(x =>x.CodiceIso3 == nationality);
                            if (nazione != null && nazione.CodiceCatastale!="Z000")
                                p.Anagrafica.Cittadinanza = nazione.CodiceCatastale;
                        }
                        string nazionenasci = XMLHelper.getDescendantValue(guests, "BirthNation");
                        if (nazionenasci != "ITA")
                        {
                            Comuni nazione = RicercaComuneProvider.ListaComuni.FirstOrDefault(
                                    x => x.CodiceIso3 == nazionenasci);
                            if (nazione != null && nazione.CodiceCatastale != "Z000")
                                p.Anagrafica.LuogoNascita = nazione.CodiceCatastale;
                        }
                        string nation = XMLHelper.getDescendantValue(guests, "Nation");
                        if (nation != "ITA")
                        {
                            Comuni resistato =
                                RicercaComuneProvider.ListaComuni.FirstOrDefault(
                                    x => x.CodiceIso3 == XMLHelper.getDescendantValue(guests, "Nation"));
                            if (resistato != null && resistato.CodiceCatastale != "Z000")
                                p.Anagrafica.ComuneLegale = resistato.CodiceCatastale;
                        }
                        else
                        {
                            string city = XMLHelper.getDescendantValue(guests, "City");
                            if (city != null)
                            {
                                Comuni rescomune =
                                    RicercaComuneProvider.ListaComuni.FirstOrDefault(
                                        x => x.Descrizione == city.ToUpper());
                                if (rescomune != null)
                                    p.Anagrafica.ComuneLegale = rescomune.CodiceCatastale;
                            }
                        }
                        Comuni docstato =
                            RicercaComuneProvider.ListaComuni.FirstOrDefault(
                                x => x.CodiceIso3 == XMLHelper.getDescendantValue(guests, "IssueNation"));
                        if (docstato != null && docstato.CodiceCatastale != "Z000")
                            p.Anagrafica.DocumentoLuogoRilascio = docstato.CodiceCatastale;
                        // Dates arrive as eight digits laid out year, month, day, the same layout
                        // the request writes with yyyyMMdd, and are cut by position.
                        string strdatanasc = XMLHelper.getDescendantValue(guests, "BirthDate");
                        if (!string.IsNullOrWhiteSpace(strdatanasc))
                        {
                            DateTime datanasc = new DateTime(int.Parse(strdatanasc.Substring(0, 4)),
                                int.Parse(strdatanasc.Substring(4, 2)),
                                int.Parse(strdatanasc.Substring(6, 2)));
                            p.Anagrafica.DataNascita = datanasc;
                        }
                        p.Anagrafica.DocumentoTipo = XMLHelper.getDescendantValue(guests, "DocType");
                        string strdatadoc = XMLHelper.getDescendantValue(guests, "IssueDate");
                        if (!string.IsNullOrWhiteSpace(strdatadoc))
                        {
                            DateTime datadoc = new DateTime(int.Parse(strdatadoc.Substring(0, 4)),
                                int.Parse(strdatadoc.Substring(4, 2)),
                                int.Parse(strdatadoc.Substring(6, 2)));
                            p.Anagrafica.DocumentoData = datadoc;
                        }
                        p.Anagrafica.DocumentoNumero = XMLHelper.getDescendantValue(guests, "DocNumber");
                        // The birth town is matched by description only when the Nation element is
                        // "ITA". The place of issue matched by description overrides the issuing
                        // nation set above.
                        if (nation == "ITA")
                        {
                            string comunenascita = XMLHelper.getDescendantValue(guests, "BirthPlace");
                            Comuni nascitacom =
                                RicercaComuneProvider.ListaComuni.FirstOrDefault(
                                    x => x.Descrizione == comunenascita.ToUpper());
                            if (nascitacom != null)
                                p.Anagrafica.LuogoNascita = nascitacom.CodiceCatastale;
                        }
                        Comuni rilascio =
                            RicercaComuneProvider.ListaComuni.FirstOrDefault(
                                x => x.Descrizione == XMLHelper.getDescendantValue(guests, "IssuePlace").ToUpper());
                        if (rilascio != null)
                            p.Anagrafica.DocumentoLuogoRilascio = rilascio.CodiceCatastale;
                        StringBuilder indirizzo = new StringBuilder(XMLHelper.getDescendantValue(guests, "Address1"));
                        indirizzo.Append(XMLHelper.getDescendantValue(guests, "Address2"));
                        indirizzo.Append(XMLHelper.getDescendantValue(guests, "Address3"));
                        p.Anagrafica.IndirizzoLegale = indirizzo.ToString().SubString(0,35);
                        // A zip code must be numeric for int.Parse. A town with that postal code
                        // fills the domicile and the locality, and otherwise the City value
                        // becomes the locality.
                        string zipcode = XMLHelper.getDescendantValue(guests, "ZipCode");
                        if (!string.IsNullOrEmpty(zipcode))
                        {
                            Comuni localita =
                                RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Cap == int.Parse(zipcode));
                            if (localita != null)
                            {
                                p.Anagrafica.ComuneDomicilio = localita.CodiceCatastale;
                                p.Anagrafica.LocalitaLegale = localita.Descrizione;
                            }
                            else
                            {
                                p.Anagrafica.LocalitaLegale = XMLHelper.getDescendantValue(guests, "City");
                            }
                        }
                        p.Anagrafica.IndirizzoEmail = XMLHelper.getDescendantValue(guests, "EMail");
                        p.Anagrafica.NumeroCellulare = XMLHelper.getDescendantValue(guests, "Mobile");
                        p.CodiceResidenzaIstat = p.Anagrafica.ComuneLegale;
                        // Each Sign element equal to 0 sets the matching consent flag to true.
                        if (int.Parse(XMLHelper.getDescendantValue(guests, "Sign0")) == 0)
                            p.Anagrafica.swConsensoConservazione = true;
                        else
                            p.Anagrafica.swConsensoConservazione = false;
                        if (int.Parse(XMLHelper.getDescendantValue(guests, "Sign1")) == 0)
                            p.Anagrafica.swConsensoMarketing = true;
                        else
                            p.Anagrafica.swConsensoConservazione = false;
                        if (int.Parse(XMLHelper.getDescendantValue(guests, "Sign2")) == 0)
                            p.Anagrafica.swConsensoMessaggi = true;
                        else
                            p.Anagrafica.swConsensoConservazione = false;
                        if (int.Parse(XMLHelper.getDescendantValue(guests, "Sign3")) == 0)
                            p.Anagrafica.swConsensoComunicazioneEsterni = true;
                        else
                            p.Anagrafica.swConsensoConservazione = false;
                    }
                    // Requesting cancellation ends the outer loop after the sleep. The property
                    // notification makes bindings reread the updated selection.
                    worker.CancelAsync();
                    OnPropertyChanged("ListaSelezione");
                    File.Delete(filerisposta);
                }
                Thread.Sleep(200);
            }
            worker = null;
            foreach (Prenotazionicomponenti componente in ListaSelezione)
            {
                ControlloEsenzione(componente);
            }
            AggiornaDati();

        }


        /// <summary>
        /// Shows the problem and asks the worker to stop, and the caller returns right after.
        /// </summary>
        private void alertWrongData(string messaggio)
        {
            MessageBox.Show(messaggio);
            worker.CancelAsync();
        }

        void Wpf_Closed(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// True when the scan interfacing record has a non-empty private key and a non-blank public
        /// key, or when the general hotel settings have both. A null interfacing record falls
        /// through to the hotel settings.
        /// </summary>
        public bool swpassportscan()
        {
            return !((InterfacciamentoScansione == null || string.IsNullOrEmpty(InterfacciamentoScansione.PrivateKeyPassportScan)) ||
                string.IsNullOrWhiteSpace(InterfacciamentoScansione.PublicKeyPassportScan)) || 
                (!string.IsNullOrEmpty(DatiGeneraliHotel.PrivateKeyPassportScan) && !string.IsNullOrWhiteSpace(DatiGeneraliHotel.PublicKeyPassportScan));
            
        }

        /// <summary>
        /// Starts a scan. It deletes any stale response, writes a request XML describing the
        /// current reservation and guests, starts the polling worker and shows a modeless wait
        /// window whose closing cancels the worker. When swsingle is true only the current guest is
        /// listed, but Adult still counts the whole selection.
        /// </summary>
        public void RichiediScansione(bool swsingle)
        {
            string filerisposta = scanFolder + Environment.MachineName + "_response.xml";
            if (File.Exists(filerisposta))
                File.Delete(filerisposta);
            if (String.IsNullOrEmpty(scanFolder))
            {
                MessageBox.Show("Path di scambio non impostato");
                worker.CancelAsync();
            }
            else
            {
                XmlDocument xdoc = new XmlDocument();
                XmlElement PASSPORTSCAN = xdoc.CreateElement("PASSPORTSCAN");
                xdoc.AppendChild(PASSPORTSCAN);
                XmlElement RESERVATION = xdoc.CreateElement("RESERVATION");
                PASSPORTSCAN.AppendChild(RESERVATION);

                // The reservation PmsID carries IdPrenotazioni, which waitAcquisizione compares
                // with the returned value before applying any data.
                XmlNode nfield2 = xdoc.CreateElement("PmsID");
                nfield2.InnerText = ComponenteCorrente.IdPrenotazioni.ToString();
                RESERVATION.AppendChild(nfield2);
                XmlNode nfield3 = xdoc.CreateElement("GroupName");
                nfield3.InnerText = ComponenteCorrente.DescrizionePrenotazione;
                RESERVATION.AppendChild(nfield3);
                XmlNode nfield4 = xdoc.CreateElement("Arrival");
                nfield4.InnerText = ComponenteCorrente.DataArrivo.ToString("yyyyMMdd");
                RESERVATION.AppendChild(nfield4);
                XmlNode nfield5 = xdoc.CreateElement("Departure");
                nfield5.InnerText = ComponenteCorrente.DataPartenza.ToString("yyyyMMdd");
                RESERVATION.AppendChild(nfield5);

                XmlElement field6 = xdoc.CreateElement("Room");
                RESERVATION.AppendChild(field6);
                XmlElement field7 = xdoc.CreateElement("RoomType");
                RESERVATION.AppendChild(field7);
                XmlElement field8 = xdoc.CreateElement("Rate");
                RESERVATION.AppendChild(field8);
                XmlElement field9 = xdoc.CreateElement("Adult");
                field9.InnerText = ListaSelezione.Count.ToString();
                RESERVATION.AppendChild(field9);
                XmlElement field10 = xdoc.CreateElement("Child");
                RESERVATION.AppendChild(field10);

                List<int> listaord = new List<int>(ListaSelezione.Select(x => x.Id));
                if (swsingle)
                {
                    listaord = new List<int>(listaord.Where(x => x == ComponenteCorrente.Id));
                }
                foreach (int item in listaord)
                {

                    // Each Guests element carries the component Id as PmsID and the known first
                    // name and surname. The remaining elements are written empty, for the scanner
                    // to fill in the response.
                    XmlNode nfield20 = xdoc.CreateElement("Guests");
                    XmlNode nfield21 = xdoc.CreateElement("PmsID");
                    nfield21.InnerText = item.ToString();
                    nfield20.AppendChild(nfield21);
                    nfield20.AppendChild(xdoc.CreateElement("PSID"));
                    nfield20.AppendChild(xdoc.CreateElement("GuestsType"));
                    nfield20.AppendChild(xdoc.CreateElement("Title"));
                    XmlElement nfield22 = xdoc.CreateElement("FirstName");

                    Anagrafica anagrafica = ListaSelezione.FirstOrDefault(x => x.Id == item).Anagrafica;
                    if (anagrafica != null && !string.IsNullOrEmpty(anagrafica.Nome)) nfield22.InnerText = anagrafica.Nome;
                    nfield20.AppendChild(nfield22);
                    XmlElement nfield23 = xdoc.CreateElement("LastName");
                    if (anagrafica != null && !string.IsNullOrEmpty(anagrafica.Cognome)) nfield23.InnerText = anagrafica.Cognome;
                    nfield20.AppendChild(nfield23);
                    nfield20.AppendChild(xdoc.CreateElement("MiddleName"));

                    nfield20.AppendChild(xdoc.CreateElement("Sex"));
                    nfield20.AppendChild(xdoc.CreateElement("Nationality"));
                    nfield20.AppendChild(xdoc.CreateElement("BirthNation"));
                    nfield20.AppendChild(xdoc.CreateElement("Nation"));
                    nfield20.AppendChild(xdoc.CreateElement("IssueNation"));
                    nfield20.AppendChild(xdoc.CreateElement("BirthDate"));
                    nfield20.AppendChild(xdoc.CreateElement("IssueDate"));
                    nfield20.AppendChild(xdoc.CreateElement("Expiration"));
                    nfield20.AppendChild(xdoc.CreateElement("DocType"));
                    nfield20.AppendChild(xdoc.CreateElement("DocNumber"));
                    nfield20.AppendChild(xdoc.CreateElement("BirthPlace"));
                    nfield20.AppendChild(xdoc.CreateElement("BirthProvince"));
                    nfield20.AppendChild(xdoc.CreateElement("IssuePlace"));
                    nfield20.AppendChild(xdoc.CreateElement("IssueProvince"));
                    nfield20.AppendChild(xdoc.CreateElement("Address1"));
                    nfield20.AppendChild(xdoc.CreateElement("Address2"));
                    nfield20.AppendChild(xdoc.CreateElement("Address3"));
                    nfield20.AppendChild(xdoc.CreateElement("City"));
                    nfield20.AppendChild(xdoc.CreateElement("Province"));
                    nfield20.AppendChild(xdoc.CreateElement("State"));
                    nfield20.AppendChild(xdoc.CreateElement("EMail"));
                    nfield20.AppendChild(xdoc.CreateElement("Mobile"));
                    nfield20.AppendChild(xdoc.CreateElement("Sign0"));
                    nfield20.AppendChild(xdoc.CreateElement("Sign1"));
                    nfield20.AppendChild(xdoc.CreateElement("Sign2"));
                    nfield20.AppendChild(xdoc.CreateElement("Sign3"));
                    
                    PASSPORTSCAN.AppendChild(nfield20);
                }

                // The request is saved under the machine name, so several workstations can share
                // one exchange folder without clashing.
                xdoc.Save(scanFolder + Environment.MachineName + "_request.xml");
                worker = new BackgroundWorker();
                worker.DoWork += new DoWorkEventHandler(waitAcquisizione);
                worker.WorkerSupportsCancellation = true;
                worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(Worker_RunWorkerCompleted);
                worker.RunWorkerAsync();
                wpfWaitScan = new WPFWaitScan();
                wpfWaitScan.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                wpfWaitScan.Show();
                wpfWaitScan.Closed += new EventHandler(StopWaitScan);
            }
            
        }

        /// <summary>
        /// Closing the wait window by hand cancels a running worker, so waiting for a scan can be
        /// abandoned.
        /// </summary>
        private void StopWaitScan(object sender, EventArgs e)
        {
            if (worker != null && worker.IsBusy)
                worker.CancelAsync();
        }

        /// <summary>
        /// Runs when polling ends, whether by a response, an error or cancellation: it closes the
        /// wait window and raises OnScanCompleted.
        /// </summary>
        void Worker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            wpfWaitScan.Close();
            OnScanCompleted();
        }

        /// <summary>
        /// Returns what the provider stores for the current component's scanned document.
        /// </summary>
        internal string getpdfDocumento()
        {
            return provider.getPdf(ComponenteCorrente.Id);
        }

        /// <summary>
        /// Opens the group exemption dialog on this view model and applies the result only on OK.
        /// An empty group value clears every line's exemption. A non-empty value fills only lines
        /// that have none; for example, a group code set over lines with "M14" and none leaves
        /// "M14" and fills the other.
        /// </summary>
        internal void EsenzioneGruppo()
        {
            WPFEsenzioneGruppo WPFEsenzioneGruppo = new WPFEsenzioneGruppo(this);
            WPFEsenzioneGruppo.ShowDialog();
            if (WPFEsenzioneGruppo.DialogResult == null || WPFEsenzioneGruppo.DialogResult.Value == false)
                return;
            foreach (Prenotazionicomponenti item in ListaSelezione)
            {
                if (string.IsNullOrEmpty(EsenzioneTassaSoggiorno))
                    item.EsenzioneTassaSoggiorno = EsenzioneTassaSoggiorno;
                else if (string.IsNullOrEmpty(item.EsenzioneTassaSoggiorno))
                    item.EsenzioneTassaSoggiorno = EsenzioneTassaSoggiorno;
            }
        }

        /// <summary>
        /// Passes the registry id to the provider and returns its count of stay days in the year.
        /// </summary>
        internal int VerificaGiorniPermanzaAnno(int idanagrafica)
        {
            return provider.VerificaGiorniPermanzaAnno(idanagrafica);
        }
    }


}
