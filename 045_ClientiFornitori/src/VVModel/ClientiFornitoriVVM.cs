/*
 * Backs the customer and supplier screens of a WPF application. The constructor loads the master
 * list and every lookup collection the edit pages bind to, and the grid side offers jump-to,
 * filtering and printing over ListaClientiFornitori. Editing runs through Aggiungi or Modifica,
 * which set ItemCorrente and NuovoItem and then call VediPageGestione to push the edit page,
 * recreate the five record commands and rebuild the side button panel. Aggiorna, Cancella and
 * EsciPageGestione close that loop by saving or deleting through the provider, reloading the list
 * and disposing the commands. Destination handling, record merging and a set of spreadsheet
 * imports all reuse the same ItemCorrente and provider, so after an import ItemCorrente holds the
 * last row it processed. Properties with a backing field raise PropertyChanged by name;
 * auto-properties do not, so replacing one of those lists is not announced to bindings.
 */
using System;
using System.Windows;
using System.Windows.Media;
using System.Windows.Controls;
using System.Windows.Data;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Input;
using System.Collections.Generic;
using System.Linq;
using ClientiFornitori.DataAccess;
using ClientiFornitori.Model;
using Controlli.Command;
using Libreria;
using Controlli;
using System.Data;
using LibreriaContabilita.PianoConti;
using Libreria.GestioneTabelle;
using Main;

namespace ClientiFornitori.VVModel 
{
	/// <summary>
	/// Implements INotifyPropertyChanged by hand through OnPropertyChanged. Every edit page pushed
	/// through InfoPage receives this same instance, so all tabs of one record share ItemCorrente,
	/// the lookup lists and the commands.
	/// </summary>
	public class ClientiFornitoriVVM : INotifyPropertyChanged
	{   
        /// <summary>
        /// Rows of the main grid. LeggiClifor and FiltraClienti replace this collection instead of
        /// changing it in place, so a binding follows them only through the ListaClientiFornitori
        /// notification. Import919 is the only code here that adds items directly.
        /// </summary>
        private ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> listaClientiFornitori = null;

        #region Commands

        /// <summary>
        /// The five record commands (merge, usage report, documents, save, delete) are recreated by
        /// VediPageGestione each time the edit page opens and disposed by EsciPageGestione. Their
        /// setters raise no notification, and their can-execute predicates read ItemCorrente, so
        /// ItemCorrente must be set while they are live.
        /// </summary>
        public DelegateCommand AccorpaCommand { get; private set; }
        public DelegateCommand UtilizzoCommand { get; private set; }
        public DelegateCommand DocumentiCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        /// <summary>
        /// The two destination commands are built by AbilitazioneCommandDestinazioni, not by
        /// VediPageGestione, and EsciPageGestione does not dispose them.
        /// </summary>
        public DelegateCommand AggiornaDestinazioneCommand { get; private set; }
        public DelegateCommand CancellaDestinazioneCommand { get; private set; }

        #endregion

        public event PropertyChangedEventHandler PropertyChanged;
        
        #region Proprieta'
        /// <summary>
        /// Side panel of section buttons. Aggiungi, Aggiorna and CreaPannello dereference it, so it
        /// has to be assigned before any record is opened. IsEnabled doubles as the marker that the
        /// record has already been saved once.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        /// <summary>
        /// Search text typed by the user. GetCliente matches it as a prefix,
        /// GetClientiFornitoriFiltrati as a substring, and Accorpa copies it as the starting filter
        /// of the merge dialog.
        /// </summary>
        public string StringaVaiA { get; set; }
        public LibreriaContabilita.Model.Dgcontabilita DgContabilita { get; set; }
        /// <summary>
        /// Rows of table 14. Their Codice picks the field to search: "C" compares Codice, "R"
        /// RagionprineVane, "P" PartitaIva, "F" CodiceFiscale and "I" DescrizioneInterna.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiRicerca { get; set; }
        public ObservableCollection<Tabelle> ListaDocmagPdf { get; set; }
        public ObservableCollection<Tabelle> ListaTipiInvoiceJet2 { get; set; }
        /// <summary>
        /// Chosen search type. GetCliente and FiltraClienti read its Codice, so it must not be left
        /// null when the configured code has no matching table row.
        /// </summary>
        public Tabelle TipoRicercaAnagrafica { get; set; }
        /// <summary>
        /// Chosen PDF filter. The constructor sets it to the entry whose Codice is null, which
        /// means no filter.
        /// </summary>
        public Tabelle DocmagPdf { get; set; }
        private string ordinamento;
        /// <summary>
        /// Print sort code passed to provider.GetCliforStampa. The values come from
        /// ListaOrdineStampa, and Stampa resets it to "R".
        /// </summary>
        public string Ordinamento
        {
            get { return ordinamento; }
            set
            {
                ordinamento = value;
                OnPropertyChanged("Ordinamento");
            }
        }
        private bool swhotel;
        /// <summary>
        /// Print option forwarded to GetCliforStampa. Stampa resets it to false on every call.
        /// </summary>
        public bool swHotel
        {
            get { return swhotel; }
            set
            {
                swhotel = value;
                OnPropertyChanged("swHotel");
            }
        }
        private Visibility swvisibilitahotel;
        /// <summary>
        /// Shown only when ModuloUtente is 6. Both the constructor and Stampa apply this rule.
        /// </summary>
        public Visibility swVisibilitaHotel
        {
            get { return swvisibilitahotel; }
            set
            {
                swvisibilitahotel = value;
                OnPropertyChanged("swVisibilitaHotel");
            }
        }
        private bool swsoloagenzie;
        /// <summary>
        /// Set only by the constructor, for module 6 with licence "121". When true, LeggiClifor and
        /// GetClientiFornitoriFiltrati keep only rows whose htlTipoCliente is 12971.
        /// </summary>
        public bool swSoloAgenzie
        {
            get { return swsoloagenzie; }
            set
            {
                swsoloagenzie = value;
                OnPropertyChanged("swSoloAgenzie");
            }
        }
        private string tipoclifor;
        /// <summary>
        /// Print filter forwarded to GetCliforStampa. Stampa resets it to null.
        /// </summary>
        public string TipoClifor
        {
            get { return tipoclifor; }
            set
            {
                tipoclifor = value;
                OnPropertyChanged("TipoClifor");
            }
        }
        private Visibility swvisibilitacontab;
        /// <summary>
        /// Set by Stampa to Visible for modules 2 and 6 and to Hidden otherwise.
        /// </summary>
        public Visibility swVisibilitaContab
        {
            get { return swvisibilitacontab; }
            set
            {
                swvisibilitacontab = value;
                OnPropertyChanged("swVisibilitaContab");
            }
        }
        private Visibility swvisibilitamagazz;
        /// <summary>
        /// Set by the constructor to Visible for modules 3 and 13 and to Hidden otherwise.
        /// </summary>
        public Visibility swVisibilitaMagazz
        {
            get { return swvisibilitamagazz; }
            set
            {
                swvisibilitamagazz = value;
                OnPropertyChanged("swVisibilitaMagazz");
            }
        }
        private Visibility swvisibilitaagenti;
        public Visibility swVisibilitaAgenti
        {
            get { return swvisibilitaagenti; }
            set
            {
                swvisibilitaagenti = value;
                OnPropertyChanged("swVisibilitaAgenti");
            }
        }
        private int esercizio;
        /// <summary>
        /// Fiscal year for the printout. Stampa resets it to InfoGlobali.AnnoCorrente.
        /// </summary>
        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
            }
        }
        private bool swsoloesteri;
        /// <summary>
        /// Print option forwarded to GetCliforStampa. Stampa resets it, and swSenzaAgenti, to
        /// false.
        /// </summary>
        public bool swSoloEsteri
        {
            get { return swsoloesteri; }
            set
            {
                swsoloesteri = value;
                OnPropertyChanged("swSoloEsteri");
            }
        }
        private bool swsenzaagenti;
        public bool swSenzaAgenti
        {
            get { return swsenzaagenti; }
            set
            {
                swsenzaagenti = value;
                OnPropertyChanged("swSenzaAgenti");
            }
        }
        private ObservableCollection<CliforStampa> listacliforstampa;
        /// <summary>
        /// Printed rows. StampaClifor rebuilds this collection and keeps only the rows accepted by
        /// ControlloFiltriClifor.
        /// </summary>
        public ObservableCollection<CliforStampa> ListaCliforStampa
        {
            get { return listacliforstampa; }
            set
            {
                listacliforstampa = value;
                OnPropertyChanged("ListaCliforStampa");
            }
        }
        private GestioneAnagrafica.Model.FiltroClientiFornitori filtriclifor;
        /// <summary>
        /// Filter set returned by the WPFFiltriClientiFornitori dialog. StampaClifor reads its
        /// IdAgente and passes the whole set to ControlloFiltriClifor.
        /// </summary>
        public GestioneAnagrafica.Model.FiltroClientiFornitori FiltriClifor
        {
            get { return filtriclifor; }
            set
            {
                filtriclifor = value;
                OnPropertyChanged("FiltriClifor");
            }
        }
        private bool swuftfocusable;
        public bool swUftFocusable
        {
            get { return swuftfocusable; }
            set
            {
                swuftfocusable = value;
                OnPropertyChanged("swUftFocusable");
            }
        }
        private bool statoesenzione;
        public bool StatoEsenzione
        {
            get { return statoesenzione; }
            set
            {
                statoesenzione = value;
                OnPropertyChanged("StatoEsenzione");
            }
        }
        private bool swfido;
        public bool swFido
        {
            get { return swfido; }
            set
            {
                swfido = value;
                OnPropertyChanged("swFido");
            }
        }
        private Clifor itemcorrente;
		/// <summary>
		/// Record being edited, with its Anagrafica. Aggiungi, Modifica and every import row
		/// replace it, and the can-execute predicates dereference it without a null check.
		/// </summary>
		public Clifor ItemCorrente
		{
			get { return itemcorrente; }
			set
			{
				itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
			}
		}
        private Clifordestinazioni destinazionecorrente;
        /// <summary>
        /// Selected destination of the current record. The cancel predicate and AccorpaDestinazione
        /// check it for null, but AggiornaDestinazione reads it directly.
        /// </summary>
        public Clifordestinazioni DestinazioneCorrente
        {
            get { return destinazionecorrente; }
            set
            {
                destinazionecorrente = value;
                OnPropertyChanged("DestinazioneCorrente");
            }
        }
        private GestioneAnagrafica.Model.Anagrafica anagraficacorrente;
        /// <summary>
        /// Personal data edited for the destination. AggiornaDestinazione attaches it to
        /// DestinazioneCorrente.AnagraficaDestinazione just before saving.
        /// </summary>
        public GestioneAnagrafica.Model.Anagrafica AnagraficaCorrente
        {
            get { return anagraficacorrente; }
            set
            {
                anagraficacorrente = value;
                OnPropertyChanged("AnagraficaCorrente");
            }
        }
        private double altezzapannello;
        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }
        private Visibility swdestinazioni;
        /// <summary>
        /// Visibility returned by provider.PresenzaDestinazioni. It is refreshed each time
        /// LeggiClifor runs.
        /// </summary>
        public Visibility swDestinazioni
        {
            get { return swdestinazioni; }
            set
            {
                swdestinazioni = value;
                OnPropertyChanged("swDestinazioni");
            }
        }
        private bool swinputdestinazione;
        /// <summary>
        /// GetDestinazioni resets this to false after every reload of the destination list.
        /// </summary>
        public bool swInputDestinazione
        {
            get { return swinputdestinazione; }
            set
            {
                swinputdestinazione = value;
                OnPropertyChanged("swInputDestinazione");
            }
        }
        private Visibility swfatturaelettronica;
        /// <summary>
        /// Starts Visible in the constructor and is hidden when either module 57 or module 3 is not
        /// active, so both modules are needed.
        /// </summary>
        public Visibility swFatturaElettronica
        {
            get { return swfatturaelettronica; }
            set
            {
                swfatturaelettronica = value;
                OnPropertyChanged("swFatturaElettronica");
            }
        }
        private Agenti agentecorrente;
        /// <summary>
        /// Agent link of the current record. Aggiungi starts it as an empty Agenti and Modifica
        /// loads it from ListaAgenti. Aggiorna saves it after the record is saved, and
        /// CtrLineService treats null or Id 0 as having no agent.
        /// </summary>
        public Agenti AgenteCorrente
        {
            get { return agentecorrente;}
            set
            {
                agentecorrente = value;
                OnPropertyChanged("AgenteCorrente");
            }
        }
        private ObservableCollection<Cancellationpolicy> listatipipolitiche;
        public ObservableCollection<Cancellationpolicy> ListaTipiPolitiche
        {
            get { return listatipipolitiche; }
            set
            {
                listatipipolitiche = value;
                OnPropertyChanged("ListaTipiPolitiche");
            }
        }
        private ObservableCollection<Cancellationpolicy> listatipipolitichecompleta;
        /// <summary>
        /// Full list of policies, loaded once by the constructor from provider.GetPolitiche.
        /// </summary>
        public ObservableCollection<Cancellationpolicy> ListaTipiPoliticheCompleta
        {
            get { return listatipipolitichecompleta; }
            set
            {
                listatipipolitichecompleta = value;
                OnPropertyChanged("ListaTipiPoliticheCompleta");
            }
        }

        /// <summary>
        /// The auto-property lookup lists below are loaded once by the constructor. Assigning any
        /// of them later raises no change notification.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaSottoconti { get; set; }
        /// <summary>
        /// Also reloaded by AggiungiAnagrafica after a new personal record is created. That reload
        /// goes through the same notification-free setter.
        /// </summary>
        public ObservableCollection<ListaAnagrafica> ListaAnagrafica { get; set; }
        public ObservableCollection<Tabelle> ListaBlackList { get; set; }
        public ObservableCollection<Tabelle> ListaCtrSaldo { get; set; }
        public ObservableCollection<Tabelle> ListaInsoluto { get; set; }
        public ObservableCollection<Tabelle> ListaFido { get; set; }
        public ObservableCollection<Tabelle> ListaTipologiaRid { get; set; }
        public ObservableCollection<Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Tabelle> ListaTipoSoggetto { get; set; }
        public ObservableCollection<Tabelle> ListaTipiIndirizzi { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTipoOperatore { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaAcciseStato { get; set; }
        public ObservableCollection<Tabelle> ListaTributi { get; set; }
        public ObservableCollection<Tabelle> ListaCausali770 { get; set; }
        public ObservableCollection<Tabelle> ListaTipoCassa770 { get; set; }
        public ObservableCollection<Tabelle> ListaTipoInserimento { get; set; }
        public ObservableCollection<Tabelle> ListaTipoEsercizio { get; set; }
        public ObservableCollection<Tabelle> ListaSagitTippag { get; set; }
        public ObservableCollection<Tabelle> ListaClasseCliente { get; set; }
        public ObservableCollection<Tabelle> ListaCausaleInserimento { get; set; }
        public ObservableCollection<Tabelle> ListaCausaleCessione { get; set; }
        public ObservableCollection<Tabelle> ListaDivisioneVendita { get; set; }
        public ObservableCollection<Tabelle> ListaTipoCliente { get; set; }
        public ObservableCollection<Tabelle> ListaTipoRapporto { get; set; }
        public ObservableCollection<Tabelle> ListaOrdineStampa { get; set; }
        public ObservableCollection<Tabelle> ListaTipoClifor { get; set; }
        /// <summary>
        /// The first entry has Id 99 and a null description. It is followed by Ids 0 through 6,
        /// with names from InfoGlobali.GiornoSettimana.
        /// </summary>
        public ObservableCollection<Tabelle> GiorniSettimana { get; set; }        
        public ObservableCollection<Vettori> ListaVettori { get; set; }

        private ObservableCollection<Tabelle> listacolori;
        /// <summary>
        /// Filled from provider.GetCaricaColoriZENRELOR in the constructor.
        /// </summary>
        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori;}
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }

        private ObservableCollection<Canali> listacanali;
        /// <summary>
        /// ListaCanali and ListaMercati both come from provider.GetCanali: the argument "C" gives
        /// the channels and "M" the markets.
        /// </summary>
        public ObservableCollection<Canali> ListaCanali
        {
            get { return listacanali; }
            set
            {
                listacanali = value;
                OnPropertyChanged("ListaCanali");
            }
        }
        private ObservableCollection<Canali> listamercati;
        public ObservableCollection<Canali> ListaMercati
        {
            get { return listamercati; }
            set
            {
                listamercati = value;
                OnPropertyChanged("ListaMercati");
            }
        }
        public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaClientiFornitori
        {
            get { return listaClientiFornitori; }
            set
            {
                listaClientiFornitori = value;
                OnPropertyChanged("ListaClientiFornitori");
            }
        }
        public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaCliforRicerca { get; set; }
        /// <summary>
        /// Shared list from RicercaComuneProvider. The imports match a spreadsheet town name
        /// against Descrizione, ignoring case, and store its CodiceCatastale.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Comuni> ListaComuni { get; set; }
        /// <summary>
        /// Rebuilt by VediPageGestione from the grid list, leaving out the record being edited.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaCessionari { get; set; }
        /// <summary>
        /// ctrSettoreAttivita makes sure one entry is flagged swPredefinito. Aggiungi and every
        /// import take First of those, which throws when no entry is flagged.
        /// </summary>
        public ObservableCollection<SettoriAttivita> ListaSettoriAttivita { get; set; }
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<CondizioniPagamento> ListaCondizioniPagamento { get; set; }
        public ObservableCollection<Zone> ListaZone { get; set; }
        public ObservableCollection<Listinovendita> ListaListiniVendita { get; set; }
        public ObservableCollection<Portospedizioni> ListaPortoSpedizioni { get; set; }
        public ObservableCollection<Listinihotel> ListaListiniHotel { get; set; }

        private ObservableCollection<Clifordestinazioni> listadestinazioni;
        /// <summary>
        /// Destinations of ItemCorrente. GetDestinazioni reloads them by record Id after every save
        /// or delete.
        /// </summary>
        public ObservableCollection<Clifordestinazioni> ListaDestinazioni
        {
            get { return listadestinazioni; }
            set
            {
                listadestinazioni = value;
                OnPropertyChanged("ListaDestinazioni");
            }
        }
        /// <summary>
        /// Import919 appends new agents here and then reloads the whole list from the provider.
        /// </summary>
        public ObservableCollection<Agenti> ListaAgenti { get; set; }

        private ObservableCollection<Housekeepingtipicambio> listatipicambio;
        public ObservableCollection<Housekeepingtipicambio> ListaTipiCambio
        {
            get { return listatipicambio; }
            set
            {
                listatipicambio = value;
                OnPropertyChanged("ListaTipiCambio");
            }
        }
        public ObservableCollection<Tabelle> ListaTipiIncassi { get; set; }
        /// <summary>
        /// ListaCausaliAcquisto and ListaCausaliVendita come from two separate GetCausali(false)
        /// calls, filtered on RegistroIVA "A" and "V" respectively.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Causalicontabili> ListaCausaliAcquisto { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Causalicontabili> ListaCausaliVendita { get; set; }
        /// <summary>
        /// The first entry has an empty code and description, which gives the combo a blank choice.
        /// </summary>
        public ObservableCollection<Tabelle> ListaSezioniFE { get; set; }
                
        #endregion

        #region Variabili Generali
        /// <summary>
        /// Page stack shared with InfoPage. VediPage pushes a page, CambiaPage swaps the top one
        /// and EsciPage pops it, so this must be assigned before any page is shown.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public UCClientiFornitoriDatiHotel UCDH;
        /// <summary>
        /// When set, GetDestinazioni disables its UCAnagraficaPgr after each reload.
        /// </summary>
        public UCClientiFornitoriDestinazioni UCD;
		/// <summary>
		/// Every read and write of records, destinations, agents and sectors goes through this
		/// provider.
		/// </summary>
		private ClientiFornitoriProvider provider;
        /// <summary>
        /// True from Aggiungi until the first successful Aggiorna. It selects insert or update in
        /// provider.Aggiorna, enables the duplicate-code check in Aggiorna, and keeps the panel
        /// disabled.
        /// </summary>
        public bool NuovoItem = false;
        #endregion

        /// <summary>
        /// The order matters here. swSoloAgenzie is set before LeggiClifor so the first load is
        /// already filtered, and ListaSettoriAttivita is loaded before ctrSettoreAttivita runs at
        /// the end.
        /// </summary>
        public ClientiFornitoriVVM(ClientiFornitoriProvider provider)
        {
            this.provider = provider;
            // Module 6 shows the hotel fields. Within it, licence "121" switches on the filter
            // applied by LeggiClifor.
            if (InfoGlobali.ModuloUtente == 6)
            {
                swVisibilitaHotel = Visibility.Visible;
                if (InfoGlobali.LicenzaUso == "121")
                    swSoloAgenzie = true;
            }
            else
                swVisibilitaHotel = Visibility.Hidden;
            // Accounting settings. Aggiorna reads swControlliClifor from them.
            DgContabilita = LibreriaContabilita.DataAccess.ArchiviProvider.GetDgContabilita();
            ListaTipiRicerca = GestoreTabelle.GetTabelle(14, OrdineTabelle.Id, ValoreNullo.Nessuno);
            // FirstOrDefault leaves the selection null when the configured search code has no row
            // in table 14.
            TipoRicercaAnagrafica = ListaTipiRicerca.FirstOrDefault(x => x.Codice == InfoGlobali.TipoRicercaAnagrafica);

            if (InfoGlobali.TipoRicercaAnagrafica == "C")
                TipoRicercaAnagrafica = ListaTipiRicerca.First(x => x.Codice == "C");

            // Loads the grid once swSoloAgenzie is settled.
            LeggiClifor();
            ListaAnagrafica = provider.LeggiAnagrafica();
            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.Immissione);
            ListaTipoOperatore = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TO",true);
            ListaTipoInserimento = GestoreTabelle.GetTabelle("SAGIT00", ValoreNullo.Immissione);
            ListaTipoEsercizio = GestoreTabelle.GetTabelle("SAGIT02", ValoreNullo.Immissione);
            ListaSagitTippag = GestoreTabelle.GetTabelle("SAGIT04", ValoreNullo.Immissione);
            ListaClasseCliente = GestoreTabelle.GetTabelle("SAGIT01", ValoreNullo.Immissione);
            ListaCausaleInserimento = GestoreTabelle.GetTabelle("SAGIT05", ValoreNullo.Immissione);
            ListaCausaleCessione = GestoreTabelle.GetTabelle("SAGIT06", ValoreNullo.Immissione);
            ListaDivisioneVendita = GestoreTabelle.GetTabelle("SAGIT09", ValoreNullo.Immissione);
            ListaTipoCliente = GestoreTabelle.GetTabelle(78, ValoreNullo.Immissione);
            ListaTipoRapporto = GestoreTabelle.GetTabelle(79, ValoreNullo.Immissione);
            ListaTipoClifor = GestoreTabelle.GetTabelle(97, ValoreNullo.Immissione, "A");
            // The fixed lists below are built in code. In ListaDocmagPdf a null Codice means every
            // record, "S" means only records that send PDFs and "N" means the rest.
            ListaDocmagPdf = new ObservableCollection<Tabelle>();
            ListaDocmagPdf.Add(new Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaDocmagPdf.Add(new Tabelle() { Codice = "S", Descrizione = "Solo Pdf" });
            ListaDocmagPdf.Add(new Tabelle() { Codice = "N", Descrizione = "Escludi PDF" });
            // In ListaBlackList, ListaCtrSaldo, ListaInsoluto, ListaFido and ListaTributi, the
            // first entry has a null Codice, so choosing it stores null.
            ListaBlackList = new ObservableCollection<Tabelle>();
            ListaBlackList.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaBlackList.Add(new Tabelle() { Codice = "S", Descrizione = "Servizi" });
            ListaBlackList.Add(new Tabelle() { Codice = "B", Descrizione = "Beni" });
            ListaCtrSaldo = new ObservableCollection<Tabelle>();
            ListaCtrSaldo.Add(new Tabelle() { Codice = null,   Descrizione = "Non gestito" });
            ListaCtrSaldo.Add(new Tabelle() { Codice = "P",    Descrizione = "Saldo positivo" });
            ListaCtrSaldo.Add(new Tabelle() { Codice = "N",    Descrizione = "Saldo negativo" });
            ListaCtrSaldo.Add(new Tabelle() { Codice = "S",    Descrizione = "Saldo" });
            ListaInsoluto = new ObservableCollection<Tabelle>();
            ListaInsoluto.Add(new Tabelle() { Codice = null,     Descrizione = "Non gestito" });
            ListaInsoluto.Add(new Tabelle() { Codice = "B",      Descrizione = "Gestione con blocco" });
            ListaInsoluto.Add(new Tabelle() { Codice = "I",      Descrizione = "Gestione senza blocco" });
            ListaFido = new ObservableCollection<Tabelle>();
            ListaFido.Add(new Tabelle() { Codice = null,      Descrizione = "Non gestito" });
            ListaFido.Add(new Tabelle() { Codice = "C",       Descrizione = "Controllo" });
            ListaFido.Add(new Tabelle() { Codice = "B",       Descrizione = "Cliente bloccato" });
            ListaTributi = new ObservableCollection<Tabelle>();
            ListaTributi.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaTributi.Add(new Tabelle() { Codice = "1040",  Descrizione = "1040" });
            // Codes accepted as Ordinamento. Stampa selects "R" by default.
            ListaOrdineStampa = new ObservableCollection<Tabelle>();
            ListaOrdineStampa.Add(new Tabelle() { Codice = "C", Descrizione = "Codice" });
            ListaOrdineStampa.Add(new Tabelle() { Codice = "R", Descrizione = "Ragione sociale" });
            ListaOrdineStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Partita Iva" });
            ListaOrdineStampa.Add(new Tabelle() { Codice = "F", Descrizione = "Codice fiscale" });
            GiorniSettimana = new ObservableCollection<Tabelle>();
            GiorniSettimana.Add(new Tabelle() { Id=99, Descrizione = null });
            // Adds seven entries with Ids 0 to 6 after the Id 99 placeholder.
            for (int intseg = 0; intseg < 7; intseg++)
            {
                GiorniSettimana.Add(new Tabelle() { Id = intseg, Descrizione = InfoGlobali.GiornoSettimana(intseg) });
            }
            // First cannot throw here, because the first entry added above has a null Codice.
            DocmagPdf = ListaDocmagPdf.First(x => x.Codice is null);
			ListaColori = this.provider.GetCaricaColoriZENRELOR();
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, "E","S",null);
            ListaCodiciIva = this.provider.GetCodiciIva();
            ListaSettoriAttivita = this.provider.GetSettoriAttivita();
            ListaCondizioniPagamento = this.provider.GetCondizioniPagamento();
            ListaListiniVendita = provider.GetListiniVendita();
            ListaPortoSpedizioni = provider.GetPortoSpedizioni();
            ListaListiniHotel = provider.GetListiniHotel();
            ListaZone = this.provider.GetZone();
            ListaTipologiaRid = GestoreTabelle.GetTabelle(19, OrdineTabelle.Descrizione, ValoreNullo.Immissione);
            ListaCausali770 = GestoreTabelle.GetTabelle(45, OrdineTabelle.Descrizione);
            ListaTipoCassa770 = GestoreTabelle.GetTabelle(136, OrdineTabelle.Descrizione);
            ListaComuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            ListaAcciseStato = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TA06", true);
            ListaCanali = this.provider.GetCanali("C");
            ListaMercati = this.provider.GetCanali("M");
            ListaTipiCambio = this.provider.GetTipiCambio();
            ListaTipiIncassi = this.provider.GetTipiIncassi();
            ListaVettori = provider.GetVettori();
            ListaAgenti = provider.GetAgenti();
            // GetCausali is called once per list, and each result is filtered to one register.
            ListaCausaliAcquisto = new ObservableCollection<LibreriaContabilita.Model.Causalicontabili>(LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false).Where(x => x.RegistroIVA == "A"));
            ListaCausaliVendita = new ObservableCollection<LibreriaContabilita.Model.Causalicontabili>(LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false).Where(x => x.RegistroIVA == "V"));
            ListaTipiPoliticheCompleta = this.provider.GetPolitiche();
            // Codes offered for electronic-invoice sections. The empty first entry is the blank
            // choice.
            ListaSezioniFE = new ObservableCollection<Tabelle>();
            ListaSezioniFE.Add(new Tabelle() { Codice = "", Descrizione = ""});
            ListaSezioniFE.Add(new Tabelle() { Codice = "OA", Descrizione = "Ordine acquisto" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "CO", Descrizione = "Dati contratto" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "CV", Descrizione = "Dati convenzione" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "RI", Descrizione = "Dati ricezione" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "FC", Descrizione = "Fatture collegate" });
            ListaSezioniFE.Add(new Tabelle() { Codice = "BO", Descrizione = "Dati DDT" });
            ListaTipiInvoiceJet2 = new ObservableCollection<Tabelle>();
            ListaTipiInvoiceJet2.Add(new Tabelle() { Codice = "EF", Descrizione = "EMISSIONE FATTURA" });
            ListaTipiInvoiceJet2.Add(new Tabelle() { Codice = "RF", Descrizione = "DA RICEVUTE FISCALI" });

            // The warehouse fields appear only for modules 3 and 13.
            if (InfoGlobali.ModuloUtente == 3 || InfoGlobali.ModuloUtente == 13)
                swVisibilitaMagazz = Visibility.Visible;
            else
                swVisibilitaMagazz = Visibility.Hidden;
            // Both checks below can only hide, so the section stays visible only when modules 57
            // and 3 are both active.
            swFatturaElettronica = Visibility.Visible;
            if (!Varie.controlloattivazionemodulo(57))
                swFatturaElettronica = Visibility.Hidden;
            if (!Varie.controlloattivazionemodulo(3))
                swFatturaElettronica = Visibility.Hidden;
            // Runs last because it needs ListaSettoriAttivita from above. It may write to the
            // provider and reload that list.
            ctrSettoreAttivita();
        }

        #region Metodi Clifor

        /// <summary>
        /// Reloads every record from RicercaClientiFornitoriProvider and sorts it by
        /// RagionprineVane. It paints each row, refreshes swDestinazioni, and applies the
        /// swSoloAgenzie filter last. Each assignment replaces the collection and raises a
        /// notification, so the grid can refresh up to three times in one call.
        /// </summary>
        public void LeggiClifor()
        {
            ListaClientiFornitori = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
            ListaClientiFornitori = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(ListaClientiFornitori.OrderBy(x => x.RagionprineVane));
            foreach (GestioneAnagrafica.Model.ClientiFornitori cf in ListaClientiFornitori)
            {
                // Rows default to black and turn red once DataFineUtilizzo holds a non-zero value.
                // The imports and EsciPageGestione call this method, which keeps the colours in
                // step with the stored data.
                cf.ColoreFineUtilizzoBack = Brushes.Black;
                if (!cf.DataFineUtilizzo.IsNullOrZero())
                    cf.ColoreFineUtilizzoBack = Brushes.Red;
            }
            // Read again on every reload, so the destinations flag follows records that were added
            // or deleted.
            swDestinazioni = provider.PresenzaDestinazioni();
            if (swSoloAgenzie)
                ListaClientiFornitori = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(ListaClientiFornitori.Where(c => c.htlTipoCliente == 12971));
        }
        /// <summary>
        /// Makes sure exactly one business sector can serve as the default. The subtraction and the
        /// Id != 0 filters treat one entry with Id 0 as not being a real sector. For example, a
        /// list with the Id 0 entry plus two sectors gives numsetatt 2 and takes the last branch.
        /// An empty list gives -1 and changes nothing.
        /// </summary>
        private void ctrSettoreAttivita()
        {
            int numsetatt = ListaSettoriAttivita.Count() - 1;
            SettoriAttivita setatt = new SettoriAttivita();
            // With no real sector, a "CLIFOR" sector is created already flagged as default, and
            // the list is reloaded so the new Id is available.
            if (numsetatt == 0)
            {
                setatt.Codice = "CLIFOR";
                setatt.Descrizione = "Clienti/Fornitori";
                setatt.swPredefinito = true;
                provider.AggiornaSettore(setatt);
                ListaSettoriAttivita = provider.GetSettoriAttivita();
            }
            // With one real sector, that sector becomes the default if it is not one already.
            if (numsetatt == 1)
            {
                setatt = ListaSettoriAttivita.First(x => x.Id != 0);
                if (!(setatt.swPredefinito ?? false))
                {
                    setatt.swPredefinito = true;
                    provider.AggiornaSettore(setatt);
                    ListaSettoriAttivita = provider.GetSettoriAttivita();
                }
            }
            // With several sectors, nothing changes when one is already flagged. Otherwise the
            // first sector whose description contains "CLI" in any case is chosen. For example,
            // "Clienti Italia" would match.
            if (numsetatt>1)
            {
                setatt = null;
                if (ListaSettoriAttivita.Where(x=>x.swPredefinito??false).Count()==0)
                {
                    foreach(SettoriAttivita sa in ListaSettoriAttivita.Where(x => x.Id != 0))
                    {
                        if (sa.Descrizione.ToUpper().Contains("CLI"))
                        {
                            setatt = sa;
                            break;
                        }
                    }
                    // No description matched, so a new "CLIFOR" default sector is created, as in
                    // the empty case.
                    if (setatt is null)
                    {
                        setatt = new SettoriAttivita();
                        setatt.Codice = "CLIFOR";
                        setatt.Descrizione = "Clienti/Fornitori";
                        setatt.swPredefinito = true;
                        provider.AggiornaSettore(setatt);
                        ListaSettoriAttivita = provider.GetSettoriAttivita();
                    }
                    else
                    {
                        if (!(setatt.swPredefinito ?? false))
                        {
                            setatt.swPredefinito = true;
                            provider.AggiornaSettore(setatt);
                            ListaSettoriAttivita = provider.GetSettoriAttivita();
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Opens the destination search from the warehouse library. When the chosen destination
        /// belongs to a record, which means IdClifor is not 0, that record is opened for editing
        /// through Modifica.
        /// </summary>
        public void RicercaDestinazione()
        {
            LibreriaMagazzino.Model.Destinazione d = new LibreriaMagazzino.Model.Destinazione();
            d = LibreriaMagazzino.DataAccess.CliforProvider.RicercaDestinazione();
            if (d.IdClifor != 0)
                Modifica(d.IdClifor);
        }
        /// <summary>
        /// Jump-to lookup over the list as currently shown, so an earlier filter narrows it. It
        /// returns the first row whose chosen field starts with StringaVaiA, ignoring case. It
        /// returns null when nothing matches, when the search code is unknown, or when "C" is used
        /// with non-numeric text. For example, "ros" with "R" returns the alphabetically first name
        /// beginning with "ROS".
        /// </summary>
        internal GestioneAnagrafica.Model.ClientiFornitori GetCliente()
        {
            GestioneAnagrafica.Model.ClientiFornitori clifor = null;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    // Code search needs a number, and compares it exactly rather than as a prefix.
                    if (FunzioniNumeriche.IsNumeric(StringaVaiA))
                        clifor = ListaClientiFornitori.FirstOrDefault(c => c.Codice == Convert.ToInt32(StringaVaiA));
                    break;
                case "R":
                    clifor = ListaClientiFornitori.FirstOrDefault(c => c.RagionprineVane.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "P":
                    clifor = ListaClientiFornitori.FirstOrDefault(c => c.PartitaIva != null && c.PartitaIva.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "F":
                    clifor = ListaClientiFornitori.FirstOrDefault(c => c.CodiceFiscale != null && c.CodiceFiscale.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "I":
                    clifor = ListaClientiFornitori.FirstOrDefault(c => c.DescrizioneInterna.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
            }
            return clifor;
        }
        /// <summary>
        /// Replaces the grid with a fresh provider read filtered on the search type, the text and
        /// the PDF option. It then sorts by name, which the filtering method does not do.
        /// </summary>
        internal void FiltraClienti()
        {
            ListaClientiFornitori = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(GetClientiFornitoriFiltrati(TipoRicercaAnagrafica.Codice, StringaVaiA, DocmagPdf.Codice));
            ListaClientiFornitori = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(ListaClientiFornitori.OrderBy(x => x.RagionprineVane));
        }

        /// <summary>
        /// Always starts from a new full read, not from the rows in the grid. The parameter named
        /// StringaVaiA hides the property of the same name inside this method. Text matching here
        /// is a case-insensitive substring, so "ross" with "R" keeps both "ROSSI SRL" and
        /// "BAROSSI".
        /// </summary>
        internal ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> GetClientiFornitoriFiltrati(string tiporicerca ,string StringaVaiA, string docmagpdf)
        {
            ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> cli = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
            // Empty text skips the text filter, so only the PDF and swSoloAgenzie filters apply.
            if (!string.IsNullOrEmpty(StringaVaiA))
            {
                switch (tiporicerca)
                {
                    case "C":
                        // Non-numeric text with the code search gives an empty list instead of
                        // ignoring the filter.
                        if (FunzioniNumeriche.IsNumeric(StringaVaiA))
                            cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(cli.Where(c => c.Codice == Convert.ToInt32(StringaVaiA)));
                        else
                            cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>();
                        break;
                    case "R":
                        cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(cli.Where(c => c.RagionprineVane.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                    case "P":
                        cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(cli.Where(c => c.PartitaIva != null && c.PartitaIva.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                    case "F":
                        cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(cli.Where(c => c.CodiceFiscale != null && c.CodiceFiscale.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                    case "I":
                        cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(cli.Where(c => c.DescrizioneInterna != null && c.DescrizioneInterna.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                }
            }
            // "S" keeps records with swInvioDocumentiPdf true. "N" keeps false or null, so the two
            // options split the records between them. A null code or any other code keeps
            // everyone.
            switch (docmagpdf)
            {
                case "S":
                    cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(cli.Where(c => (c.swInvioDocumentiPdf??false)));
                    break;
                case "N":
                    cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(cli.Where(c => c.swInvioDocumentiPdf == false || c.swInvioDocumentiPdf == null));
                    break;
            }
            if (swSoloAgenzie)
                cli = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(cli.Where(c => c.htlTipoCliente == 12971));
            // The colour rule matches LeggiClifor, so filtered rows look the same as unfiltered
            // ones.
            foreach (GestioneAnagrafica.Model.ClientiFornitori cf in cli)
            {
                cf.ColoreFineUtilizzoBack = Brushes.Black;
                if (!cf.DataFineUtilizzo.IsNullOrZero())
                    cf.ColoreFineUtilizzoBack = Brushes.Red;
            }
            return cli;
        }

        /// <summary>
        /// Merge, usage report, documents and delete are all disabled while ItemCorrente.Id is 0,
        /// which is the case for a new record that has not been saved yet.
        /// </summary>
        private bool AbilitaAccorpaCommand()
        {
            if (ItemCorrente.Id == 0)
                return false;
            return true;
        }

        private bool AbilitaUtilizzoCommand()
        {
            if (ItemCorrente.Id == 0)
                return false;
            return true;
        }
        private bool AbilitaDocumentiCommand()
        {
            if (ItemCorrente.Id == 0)
                return false;
            return true;
        }
        /// <summary>
        /// Save is enabled only when the record and its Anagrafica both pass IsValid and no other
        /// row in ListaClientiFornitori has the same Codice. As a side effect it sets
        /// ItemCorrente.IsDuplicate each time WPF re-queries. For example, editing Id 5 with code
        /// 120 while Id 9 also has code 120 gives a count of 1, so save is disabled and IsDuplicate
        /// is true. Only rows currently in the grid list are compared.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            ItemCorrente.IsDuplicate = false;
            int clifor = ListaClientiFornitori.Where(x => x.Codice == ItemCorrente.Codice && x.Id != ItemCorrente.Id).Count();
            bool abilitaaggiorna = ItemCorrente.IsValid;
            // A missing Anagrafica also disables saving, whatever the record's own IsValid says.
            if (ItemCorrente.Anagrafica is null || !(ItemCorrente.Anagrafica.IsValid))
                abilitaaggiorna = false;
            if (clifor != 0)
            {
                abilitaaggiorna = false;
                ItemCorrente.IsDuplicate = true;
            }
            else 
            {
                ItemCorrente.IsDuplicate = false;
            }
           return abilitaaggiorna;
        }
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;
            return false;
        }
        /// <summary>
        /// Shared by the delete predicate: deletion needs a saved record with a non-zero Id.
        /// </summary>
        private bool ControlloCommand()
        {
            if (ItemCorrente.Id == 0)
                return false;
            return true;
        }

        /// <summary>
        /// Raises PropertyChanged with the given name. The string has to match the property name
        /// exactly, or bindings will not refresh.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        #region Destinazioni Cliente

        /// <summary>
        /// The destination save is enabled when AnagraficaCorrente is valid and no other
        /// destination in ListaDestinazioni has the same IdAnagrafica. A hit also sets
        /// AnagraficaCorrente.IsDuplicate. When DestinazioneCorrente is null the duplicate count
        /// stays 0.
        /// </summary>
        private bool AbilitaAggiornaDestinazioneCommand()
        {
            AnagraficaCorrente.IsDuplicate = false;
            int anadestinazioni = 0;
            if (DestinazioneCorrente!=null)
                anadestinazioni = ListaDestinazioni.Where(x => x.IdAnagrafica == DestinazioneCorrente.IdAnagrafica && x.Id != DestinazioneCorrente.Id).Count();
            bool abilitaaggiorna = true;
            if (AnagraficaCorrente is null || !(AnagraficaCorrente.IsValid))
                abilitaaggiorna = false;
            if (anadestinazioni != 0)
            {
                abilitaaggiorna = false;
                AnagraficaCorrente.IsDuplicate = true;
            }
            return abilitaaggiorna;
        }
        /// <summary>
        /// A destination can be deleted only once it has been stored, which means a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaDestinazioneCommand()
        {
            if (DestinazioneCorrente is null || DestinazioneCorrente.Id == 0)
                return false;
            return true;
        }
        /// <summary>
        /// Fresh provider list of every record except the one being edited. The list is used as a
        /// choice of other records.
        /// </summary>
        internal void GetCliforRicerca()
        {
            ListaCliforRicerca = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori().Where(x=>x.Id!=ItemCorrente.Id));
        }

        #endregion


        #region Comandi

        /// <summary>
        /// Text that filters the merge dialog, applied by
        /// ListaClientiFornitoriAccorpabiliViewFiltro.
        /// </summary>
        private string filtroclientifornitoriaccorpabili = null;

        /// <summary>
        /// Default collection view over ListaClientiFornitoriAccorpabili. Accorpa creates it before
        /// setting the filter text, because the filter setter dereferences this view.
        /// </summary>
        public ICollectionView ListaClientiFornitoriAccorpabiliView;
        private ObservableCollection<Clifor> listaclientifornitoriaccorpabili;
        /// <summary>
        /// Copies of the other records, shown in the merge dialog with a Selezionato tick. They are
        /// copies, so ticking them does not touch the grid rows.
        /// </summary>
        public ObservableCollection<Clifor> ListaClientiFornitoriAccorpabili
        {
            get { return listaclientifornitoriaccorpabili; }
            set
            {
                listaclientifornitoriaccorpabili = value;
                OnPropertyChanged("ListaClientiFornitoriAccorpabili");
            }
        }

        private ObservableCollection<Clifordestinazioni> listadestinazioniccorpabili;
        /// <summary>
        /// Copies of the other destinations of the same record, built by AccorpaDestinazione for
        /// its dialog.
        /// </summary>
        public ObservableCollection<Clifordestinazioni> ListaDestinazioniAccorpabili
        {
            get { return listadestinazioniccorpabili; }
            set
            {
                listadestinazioniccorpabili = value;
                OnPropertyChanged("ListaDestinazioniAccorpabili");
            }
        }

        /// <summary>
        /// View filter. A null item is hidden, an empty filter shows every item, and otherwise an
        /// item is kept when its RagionprineVane contains the filter text, ignoring case.
        /// </summary>
        private bool ListaClientiFornitoriAccorpabiliViewFiltro(object item)
        {
            Clifor c = (Clifor)item;
            if (c == null)
                return false;
            else
            {
                if (!string.IsNullOrEmpty(FiltroClientiFornitoriAccorpabili))
                {
                    if (!(c.RagionprineVane.ToUpper().Contains(FiltroClientiFornitoriAccorpabili.ToUpper())))
                        return false;
                }
                return true;
            }

        }

        /// <summary>
        /// Assigning a new Filter predicate makes the view re-evaluate every item, so each
        /// keystroke refilters the merge list.
        /// </summary>
        public string FiltroClientiFornitoriAccorpabili
        {
            get => filtroclientifornitoriaccorpabili;
            set
            {
                filtroclientifornitoriaccorpabili = value;
                ListaClientiFornitoriAccorpabiliView.Filter = new Predicate<object>(ListaClientiFornitoriAccorpabiliViewFiltro);
                OnPropertyChanged("FiltroClientiFornitoriAccorpabili");
            }
        }

        /// <summary>
        /// Starts a new record with an empty Anagrafica, subject type "05", the code from
        /// Varie.GetNumerazione for "CLIFOR", and the default sector. NuovoItem is set before
        /// VediPageGestione, so the page opens with the panel disabled.
        /// </summary>
        public void Aggiungi()
        {
			ItemCorrente = new Clifor() { Anagrafica = new GestioneAnagrafica.Model.Anagrafica() };
            ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            ItemCorrente.Anagrafica.TipoSoggetto = "05";
            AgenteCorrente = new Agenti();
            NuovoItem = true;
            // The code is assigned before saving. Aggiorna still checks it against the grid list,
            // because NuovoItem is true.
            ItemCorrente.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
            ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
            VediPageGestione();
            Pannello.IsEnabled = false;
        }
		/// <summary>
		/// Loads the full record and its agent by Id, then opens the edit page in update mode.
		/// </summary>
		public void Modifica(int Id)
		{
			ItemCorrente = provider.GetClienteFornitore(Id);
            AgenteCorrente = provider.GetAgente(Id,ListaAgenti);
			NuovoItem = false;
            VediPageGestione();
		}
		/// <summary>
		/// Saves ItemCorrente. First it normalises the PA office code, then runs licence-specific
		/// and configured checks, a duplicate-code test for new records and a channel warning.
		/// After the provider saves the record, the agent link is saved with it. A failed check or
		/// a false result from provider.Aggiorna returns and leaves the page open.
		/// </summary>
		public void Aggiorna()
		{
            // The code is trimmed, and "0000000" and "XXXXXXX" are both stored as null.
            if (!string.IsNullOrEmpty(ItemCorrente.Anagrafica.FECodiceUfficioPA))
            {
                ItemCorrente.Anagrafica.FECodiceUfficioPA = ItemCorrente.Anagrafica.FECodiceUfficioPA.Trim();
                if (ItemCorrente.Anagrafica.FECodiceUfficioPA == "0000000")
                    ItemCorrente.Anagrafica.FECodiceUfficioPA = null;
                if (ItemCorrente.Anagrafica.FECodiceUfficioPA == "XXXXXXX")
                    ItemCorrente.Anagrafica.FECodiceUfficioPA = null;
            }
            // Licence "176" adds the field-by-field checks of CtrLineService. Any refusal there
            // stops the save.
            if (InfoGlobali.LicenzaUso == "176")
            {
                if (!CtrLineService())
                    return;
            }
            // With swControlliClifor on, a failed ControlloClifor blocks saving only for records
            // with swInvioDatiFatture set. Other records save anyway.
            if (DgContabilita.swControlliClifor ?? false)
            {
                if (!GestioneAnagrafica.Varie.ControlloClifor(ItemCorrente.Anagrafica))
                {
                    if (ItemCorrente.swInvioDatiFatture??false)
                        return;
                }
            }
            else
            {
                // Without that setting, module 6 still runs ControlloClifor but ignores its
                // result.
                if (InfoGlobali.ModuloUtente == 6)
                    GestioneAnagrafica.Varie.ControlloClifor(ItemCorrente.Anagrafica);
            }
            // Only new records are checked here. The check covers the rows currently in the grid
            // list.
            if (NuovoItem && ListaClientiFornitori.Where(z => z.Codice == ItemCorrente.Codice).Count()>0)
            {
                MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            // A record with a hotel customer type but no channel asks for confirmation, and the
            // default answer is No.
            if (!(ItemCorrente.htlTipoCliente.IsNullOrZero()) && (ItemCorrente.htlCanale.IsNullOrZero()))
            {
                if (MessageBox.Show("Canale non inserito, continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
				return;
            // Uses ItemCorrente.Id as left by provider.Aggiorna, so a new record's agent is
            // attached to the Id it just received.
            provider.AggiornaAgente(ItemCorrente.Id, AgenteCorrente);
            // A disabled panel marks the first save of a new record. The page stays open and the
            // panel is enabled so the other tabs can be used. For an existing record, or a second
            // save, the page closes through EsciPageGestione. For example, Aggiungi followed by a
            // save stays on the page, and a further save leaves it.
            if (Pannello.IsEnabled)
                EsciPageGestione();
            else
                Pannello.IsEnabled = true;
			NuovoItem = false;
            Pannello.IsEnabled = true;
		}
        /// <summary>
        /// Shows one error box per missing mandatory field instead of stopping at the first, so the
        /// user sees every problem in one pass. The soft checks ask "confermi" with No as the
        /// default, and answering No fails the check. For example, a missing address plus a missing
        /// zone confirmed with Yes still returns false because of the address.
        /// </summary>
        private bool CtrLineService()
        {
            bool ctr = true;
            if (string.IsNullOrEmpty(ItemCorrente.Anagrafica.RagionprineVane))
            {
                MessageBox.Show("Manca ragione sociale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ctr = false;
            }
            // VAT number or fiscal code is required only when a legal town code is set and does
            // not start with "Z". With no town at all this check does not fire, but the town check
            // further down does.
            if (string.IsNullOrEmpty(ItemCorrente.Anagrafica.PartitaIva) && string.IsNullOrEmpty(ItemCorrente.Anagrafica.CodiceFiscale) && !string.IsNullOrEmpty(ItemCorrente.Anagrafica.ComuneLegale) && !ItemCorrente.Anagrafica.ComuneLegale.StartsWith("Z"))
            {
                MessageBox.Show("Manca partita iva e/o codice fiscale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ctr = false;
            }
            if (string.IsNullOrEmpty(ItemCorrente.Anagrafica.IndirizzoLegale))
            {
                MessageBox.Show("Manca indirizzo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ctr = false;
            }
            if (string.IsNullOrEmpty(ItemCorrente.Anagrafica.CapLegale))
            {
                MessageBox.Show("Manca cap", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ctr = false;
            }
            if (string.IsNullOrEmpty(ItemCorrente.Anagrafica.ComuneLegale))
            {
                MessageBox.Show("Manca località", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ctr = false;
            }
            // At least one of landline, mobile or e-mail is enough.
            if (string.IsNullOrEmpty(ItemCorrente.Anagrafica.NumeroTelefono1) && string.IsNullOrEmpty(ItemCorrente.Anagrafica.NumeroCellulare) && string.IsNullOrEmpty(ItemCorrente.Anagrafica.IndirizzoEmail))
            {
                MessageBox.Show("Manca telefono e/o cellulare e/o e-mail", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ctr = false;
            }
            if (ItemCorrente.IdSettoreAttivita.IsNullOrZero())
            {
                MessageBox.Show("Manca settore attivita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ctr = false;
            }
            if (string.IsNullOrEmpty(ItemCorrente.CondizionePagamento))
            {
                MessageBox.Show("Manca condizione pagamento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                ctr = false;
            }
            if (string.IsNullOrEmpty(ItemCorrente.Zona))
            {
                if (MessageBox.Show("Manca zona, confermi ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    ctr = false;
            }
            if (ItemCorrente.IdListinoVendita.IsNullOrZero())
            {
                if (MessageBox.Show("Manca Listino vendita, confermi ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    ctr = false;
            }
            if (ItemCorrente.IdTipoPorto.IsNullOrZero())
            {
                if (MessageBox.Show("Manca tipo porto, confermi ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    ctr = false;
            }
            if (ItemCorrente.IdTipoSpedizione.IsNullOrZero())
            {
                if (MessageBox.Show("Manca tipo spedizione, confermi ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    ctr = false;
            }
            if (AgenteCorrente is null || AgenteCorrente.Id == 0)
            {
                if (MessageBox.Show("Manca agente, confermi ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    ctr = false;
            }
            return ctr;
        }
        /// <summary>
        /// Deletion asks first, with No as the default. A false result from provider.Cancella
        /// leaves the page open. On success EsciPageGestione reloads the grid and disposes the
        /// commands.
        /// </summary>
        public void Cancella()
		{
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;
            if (!provider.Cancella(ItemCorrente))
				return;
            EsciPageGestione();
        }
        /// <summary>
        /// Restores every print option to its default each time, so nothing is kept from the
        /// previous printout. Then it pushes the print page.
        /// </summary>
        internal void Stampa()
        {
            Ordinamento = "R";
            swHotel = false;
            if (InfoGlobali.ModuloUtente == 6)
                swVisibilitaHotel = Visibility.Visible;
            else
                swVisibilitaHotel = Visibility.Hidden;
            TipoClifor = null;
            if (InfoGlobali.ModuloUtente == 2 || InfoGlobali.ModuloUtente == 6)
                swVisibilitaContab = Visibility.Visible;
            else
                swVisibilitaContab = Visibility.Hidden;
            Esercizio = InfoGlobali.AnnoCorrente;
            swSoloEsteri = false;
            swSenzaAgenti = false;
            InfoPage.VediPage<UCClientiFornitoriStampa>(ListaUC, this);
        }

        /// <summary>
        /// Asks for extra filters, reads the base rows with the current print options, marks
        /// invalid tax codes, keeps only rows accepted by ControlloFiltriClifor, and shows the
        /// "ClientiFornitori.rdlc" report.
        /// </summary>
        internal void StampaClifor()
        {
            FiltriClifor = new GestioneAnagrafica.Model.FiltroClientiFornitori();
            GestioneAnagrafica.WPFFiltriClientiFornitori f = new GestioneAnagrafica.WPFFiltriClientiFornitori();
            FiltriClifor = f.ShowDialog();
            // Only an explicit false stops here. A dialog that returns no result still continues
            // to the report.
            if (f.DialogResult.HasValue)
                if (!(f.DialogResult.Value))
                    return;
            ObservableCollection<CliforStampa> Lista = new ObservableCollection<CliforStampa>();
            ObservableCollection<CliforStampa> ListaFiltrata = new ObservableCollection<CliforStampa>();
            ListaCliforStampa = new ObservableCollection<CliforStampa>();
            Lista = provider.GetCliforStampa(swHotel, TipoClifor, Esercizio, swSoloEsteri, Ordinamento,DocmagPdf.Codice, swSenzaAgenti);
            bool swEstrai = true;
            GestioneAnagrafica.Model.Agenti agente = new GestioneAnagrafica.Model.Agenti();
            // Without an agent filter, an empty Agenti is used, and its Listaclienti is what
            // ControlloFiltriClifor receives.
            if (FiltriClifor.IdAgente.HasValue)
                agente = GestioneAnagrafica.DataAccess.RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);
            foreach (CliforStampa c in Lista)
            {
                // A VAT number that fails CodiceFiscale.Validita is marked "*" when it has 11
                // characters and "#" otherwise. For example, an invalid "12345678901" prints as
                // "12345678901*" and "ABC" prints as "ABC#". The marks change only the printed
                // objects.
                if (!string.IsNullOrEmpty(c.PartitaIva))
                    if (!GestioneAnagrafica.Varie.CodiceFiscale.Validita(c.PartitaIva))
                    {
                        if (c.PartitaIva.Length == 11)
                            c.PartitaIva += "*";
                        else
                            c.PartitaIva += "#";
                    }
                // An invalid fiscal code is always marked with "*", whatever its length.
                if (!string.IsNullOrEmpty(c.CodiceFiscale))
                    if (!GestioneAnagrafica.Varie.CodiceFiscale.Validita(c.CodiceFiscale))
                        c.CodiceFiscale += "*";
                swEstrai = GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor,c.Zona,c.Nazione,c.IdRegione,c.IdProvincia,c.IdSettoreAttivita,c.Id,agente.Listaclienti);
                if (swEstrai)
                    ListaCliforStampa.Add(c);
            }
            ElsatixRepo r = new ElsatixRepo("ClientiFornitori", ListaCliforStampa, "ClientiFornitori.rdlc");
            r.ShowDialog();
        }

        /// <summary>
        /// Only warns. A bad IBAN is neither cleared nor blocked from saving.
        /// </summary>
        internal void ControlloIban()
        {
            if (!string.IsNullOrEmpty(ItemCorrente.Iban))
            {
                if (!Varie.ControlloIban(ItemCorrente.Iban))
                {
                    MessageBox.Show("Codice IBAN incorretto");
                }
            }
        }
        /// <summary>
        /// Reloads the destinations of the current record, closes destination input and, when the
        /// destinations control is known, disables its personal-data area until a new edit begins.
        /// </summary>
        internal void GetDestinazioni()
        {
            ListaDestinazioni = provider.GetDestinazioni(ItemCorrente.Id);
            swInputDestinazione = false;
            if (UCD != null)
                UCD.UCAnagraficaPgr.IsEnabled = false;
        }
        /// <summary>
        /// Creates new destination commands on each call. The page has to bind after this runs,
        /// because the setters raise no notification.
        /// </summary>
        internal void AbilitazioneCommandDestinazioni()
        {
            AggiornaDestinazioneCommand = new DelegateCommand(delegate(object o) { AggiornaDestinazione(); },
                                                              delegate(object o) { return AbilitaAggiornaDestinazioneCommand(); });
            CancellaDestinazioneCommand = new DelegateCommand(delegate (object o) { CancellaDestinazione(); },
                                                              delegate (object o) { return AbilitaCancellaDestinazioneCommand(); });
        }
        /// <summary>
        /// Checks for a duplicate IdAnagrafica, attaches AnagraficaCorrente, and saves through the
        /// provider with NuovoItem choosing insert or update. On success the list is reloaded. A
        /// false result from the provider leaves the list unchanged.
        /// </summary>
        public void AggiornaDestinazione()
        {
            if (NuovoItem && ListaDestinazioni.Where(z => z.IdAnagrafica == DestinazioneCorrente.IdAnagrafica).Count() > 0)
            {
                MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            DestinazioneCorrente.AnagraficaDestinazione = AnagraficaCorrente;
            if (!provider.AggiornaDestinazioni(DestinazioneCorrente, NuovoItem))
                return;
            GetDestinazioni();
        }
        /// <summary>
        /// Asks first with No as the default, deletes through the provider, and reloads the list
        /// only on success.
        /// </summary>
        public void CancellaDestinazione()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.CancellaDestinazione(DestinazioneCorrente))
                return;
            GetDestinazioni();
        }
        /// <summary>
        /// Merges the destinations the user ticks into the selected one. A null or unsaved
        /// selection does nothing. Each ticked destination goes to provider.AccorpaDestinazione as
        /// the source, with DestinazioneCorrente.Id as the target.
        /// </summary>
        public void AccorpaDestinazione()
        {
            if (DestinazioneCorrente is null || DestinazioneCorrente.Id==0)
                return;
            ListaDestinazioniAccorpabili = new ObservableCollection<Clifordestinazioni>();
            // CopiaProprieta fills new objects, so the Selezionato ticks in the dialog stay off
            // the items of ListaDestinazioni.
            foreach (Clifordestinazioni c in ListaDestinazioni.Where(x => x.Id != DestinazioneCorrente.Id))
            {
                Clifordestinazioni a = new Clifordestinazioni();
                GestioneDB.CopiaProprieta(c, a);
                ListaDestinazioniAccorpabili.Add(a);
            }
            WPFDestinazioniAccorpa f = new WPFDestinazioniAccorpa(this);
            f.ShowDialog();
            // Closing the dialog with nothing ticked ends here without asking anything.
            if (ListaDestinazioniAccorpabili.Count(x => x.Selezionato) == 0)
                return;
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                return;
            // Shows the wait cursor for the whole loop and restores the arrow afterwards.
            Mouse.OverrideCursor = Cursors.Wait;
            foreach (Clifordestinazioni c in ListaDestinazioniAccorpabili.Where(x => x.Selezionato))
                provider.AccorpaDestinazione(c.Id, DestinazioneCorrente.Id);
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Operazione Completata");
        }
        /// <summary>
        /// Opens the new-personal-record dialog and returns the new Id. A cancelled or closed
        /// dialog returns 0. On success ListaAnagrafica is reloaded so the new entry can be chosen.
        /// </summary>
        internal int AggiungiAnagrafica()
        {
            GestioneAnagrafica.WPFNuovaAnagrafica f = new GestioneAnagrafica.WPFNuovaAnagrafica();
            f.TipoClifor = 0;
            f.ShowDialog();
            if (!f.DialogResult.HasValue || f.DialogResult == false)
                return 0;
            ListaAnagrafica = provider.LeggiAnagrafica();
            return f.AnagraficaCorrente.Id;
        }
        #endregion

        #region Import....
        /// <summary>
        /// Imports records from an .xlsx file. Each row is read as one range A:P starting at row 2,
        /// and the loop stops at the first row whose column A is empty. The array is 1-based, so
        /// [1,1] is column A and [1,16] is column P. Existing codes are reloaded and updated, and
        /// new codes start from an empty record.
        /// </summary>
        internal void Import842()
        {
            string[] listaf = Varie.SceltaFile(@"c:\", "xlsx");
            // Only the first chosen file is used. An empty name ends the import before the wait
            // cursor is set.
            string nomefile = listaf[0];
            if (string.IsNullOrEmpty(nomefile))
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            Libreria.FunzioniExcel f = new FunzioniExcel(nomefile);
            string rg = string.Empty;
            string ArrRg = string.Empty;
            int numriga = 2;
            int codice = 0;
            while (true)
            {
                rg = "A" + numriga.ToString();
                ArrRg = "P" + numriga.ToString();
                object[,] arr;
                arr = f.LeggiCelle(rg, ArrRg);
                if (arr[1,1]==null)
                {
                    break;
                }
                // A non-zero code selects or creates the record. With code 0, ItemCorrente keeps
                // the record from the previous row.
                codice = 0;
                if (arr[1, 1] != null)
                    codice = Convert.ToInt32(arr[1, 1].ToString());
                if (codice!=0)
                {
                    GestioneAnagrafica.Model.ClientiFornitori cf = ListaClientiFornitori.FirstOrDefault(x => x.Codice == codice);
                    if (cf!=null)
                        ItemCorrente = provider.GetClienteFornitore(cf.Id);
                    else
                    {
                        ItemCorrente = new Clifor();
                        ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                        ItemCorrente.Anagrafica.TipoSoggetto = "05";
                        ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
                        ItemCorrente.Codice = codice;
                    }
                }
                string rag = string.Empty;
                if (arr[1, 2] != null)
                    rag = arr[1, 2].ToString().TrimEnd();
                ItemCorrente.Anagrafica.RagionprineVane = rag;
                if (arr[1, 4] != null)
                    ItemCorrente.Anagrafica.IndirizzoLegale = arr[1, 4].ToString().TrimEnd();
                if (arr[1, 5] != null)
                    ItemCorrente.Anagrafica.CapLegale = arr[1, 5].ToString().TrimEnd();
                // An unknown town stops the whole import with its name. Earlier rows are already
                // saved, and this row is not.
                if (arr[1, 6] != null && !string.IsNullOrEmpty(arr[1, 6].ToString()))
                {
                    string descomune = arr[1, 6].ToString().TrimEnd();
                    GestioneAnagrafica.Model.Comuni com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper()==descomune.ToUpper());
                    if (com!=null)
                        ItemCorrente.Anagrafica.ComuneLegale = com.CodiceCatastale;
                    else
                    {
                        MessageBox.Show("Legale " + descomune);
                        break;
                    }
                }
                if (arr[1, 8] != null)
                    ItemCorrente.Anagrafica.IndirizzoDomicilio = arr[1, 8].ToString().TrimEnd();
                if (arr[1, 9] != null && !string.IsNullOrEmpty(arr[1, 9].ToString()))
                    ItemCorrente.Anagrafica.CapDomicilio = Convert.ToInt32(arr[1, 9].ToString());
                if (arr[1, 10] != null && !string.IsNullOrEmpty(arr[1, 10].ToString()))
                {
                    string descomune = arr[1, 10].ToString().TrimEnd();
                    GestioneAnagrafica.Model.Comuni com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descomune.ToUpper());
                    if (com!=null)
                        ItemCorrente.Anagrafica.ComuneDomicilio = com.CodiceCatastale;
                    else
                    {
                        MessageBox.Show("Domicilio " + descomune);
                        break;
                    }
                }
                if (arr[1, 12] != null)
                    ItemCorrente.Anagrafica.NumeroTelefono1 = arr[1, 12].ToString().TrimEnd();
                if (arr[1, 13] != null)
                    ItemCorrente.Anagrafica.NumeroTelefono2 = arr[1, 13].ToString().TrimEnd();
                if (arr[1, 14] != null)
                    ItemCorrente.Anagrafica.NumeroFax = arr[1, 14].ToString().TrimEnd();
                if (arr[1, 15] != null)
                    ItemCorrente.Anagrafica.IndirizzoEmail = arr[1, 15].ToString().TrimEnd();
                // Column P holds one tax identifier, and its length decides which field it goes
                // to. A value longer than 12 characters, such as a 16-character fiscal code, goes
                // to CodiceFiscale. An 11-digit VAT number goes to PartitaIva.
                if (arr[1, 16] != null)
                {
                    string ragiva = arr[1, 16].ToString().TrimEnd();
                    if (ragiva.Length > 12)
                        ItemCorrente.Anagrafica.CodiceFiscale = arr[1, 16].ToString().TrimEnd();
                    else
                        ItemCorrente.Anagrafica.PartitaIva = arr[1, 16].ToString().TrimEnd();
                }
                provider.Aggiorna(ItemCorrente, true);
                numriga += 1;
            }
            // After the loop, the workbook is closed, the cursor restored and the grid reloaded,
            // so imported codes appear and later code lookups see them.
            f.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            LeggiClifor();
            MessageBox.Show("Acquisizione terminata!");
        }
        /// <summary>
        /// Imports records from an .xls file one cell at a time, starting at row 2 and stopping at
        /// the first empty column A. New and existing records are told apart by whether
        /// ItemCorrente.Id is 0.
        /// </summary>
        internal void Import843()
        {
            string[] listaf = Varie.SceltaFile(@"c:\", "xls");
            string nomefile = listaf[0];
            if (string.IsNullOrEmpty(nomefile))
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            Libreria.FunzioniExcel f = new FunzioniExcel(nomefile);
            int numriga = 2;
            int codice = 0;
            object xl = null;
            while (true)
            {
                xl = f.LeggiCella("A" + numriga.ToString());
                if (xl==null)
                {
                    break;
                }
                codice = 0;
                // The code is the eight characters after the first one. For example, "C00001234"
                // gives "00001234" and then 1234. A cell shorter than nine characters makes
                // Substring throw.
                if (xl != null)
                    codice = Convert.ToInt32(xl.ToString().Substring(1, 8));
                if (codice != 0)
                {
                    GestioneAnagrafica.Model.ClientiFornitori cf = ListaClientiFornitori.FirstOrDefault(x => x.Codice == codice);
                    if (cf != null)
                        ItemCorrente = provider.GetClienteFornitore(cf.Id);
                    else
                    {
                        ItemCorrente = new Clifor();
                        ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                        ItemCorrente.Anagrafica.TipoSoggetto = "05";
                        ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
                        ItemCorrente.Codice = codice;
                    }
                }
                string rag = string.Empty;
                xl = f.LeggiCella("B" + numriga.ToString());
                if (xl != null)
                    rag = xl.ToString().TrimEnd();
                ItemCorrente.Anagrafica.RagionprineVane = rag;
                xl = f.LeggiCella("C" + numriga.ToString());
                if (xl != null)
                {
                    // Addresses are cut to 35 characters.
                    if (xl.ToString().TrimEnd().Length>35)
                        ItemCorrente.Anagrafica.IndirizzoLegale = xl.ToString().TrimEnd().Substring(0,35);
                    else
                        ItemCorrente.Anagrafica.IndirizzoLegale = xl.ToString().TrimEnd();
                }
                xl = f.LeggiCella("E" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.CapLegale = xl.ToString().TrimEnd();
                // The town is looked up from column F first and column H second. When neither
                // matches, the import stops and shows the name and the row number.
                xl = f.LeggiCella("F" + numriga.ToString());
                if (xl != null && !string.IsNullOrEmpty(xl.ToString()))
                {
                    string descomune = xl.ToString().TrimEnd();
                    GestioneAnagrafica.Model.Comuni com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descomune.ToUpper());
                    if (com != null)
                        ItemCorrente.Anagrafica.ComuneLegale = com.CodiceCatastale;
                    else
                    {
                        xl = f.LeggiCella("H" + numriga.ToString());
                        if (xl != null)
                        {
                            descomune = xl.ToString().TrimEnd();
                            com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descomune.ToUpper());
                            if (com != null)
                                ItemCorrente.Anagrafica.ComuneLegale = com.CodiceCatastale;
                            else
                            {
                                MessageBox.Show("Legale " + descomune + " - " + numriga.ToString());
                                break;
                            }
                        }
                        else
                        {
                            MessageBox.Show("Legale " + descomune + " - " + numriga.ToString());
                            break;
                        }
                    }
                }
                string str = string.Empty;
                xl = f.LeggiCella("I" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                xl = f.LeggiCella("J" + numriga.ToString());
                if (xl != null)
                    str += xl.ToString().TrimEnd();
                if (str.Length>15)
                    ItemCorrente.Anagrafica.NumeroTelefono1 = str.Substring(0,15);
                else
                    ItemCorrente.Anagrafica.NumeroTelefono1 = str;
                str = string.Empty;
                xl = f.LeggiCella("K" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                xl = f.LeggiCella("L" + numriga.ToString());
                if (xl != null)
                    str += xl.ToString().TrimEnd();
                if (str.Length > 15)
                    ItemCorrente.Anagrafica.NumeroFax = str.Substring(0, 15);
                else
                    ItemCorrente.Anagrafica.NumeroFax = str;
                xl = f.LeggiCella("M" + numriga.ToString());
                if (xl != null)
                {
                    str = xl.ToString().TrimEnd();
                    if (str.Length > 15)
                        ItemCorrente.Anagrafica.NumeroCellulare = xl.ToString().TrimEnd().Substring(0,15);
                    else
                       ItemCorrente.Anagrafica.NumeroCellulare = xl.ToString().TrimEnd();
                }
                xl = f.LeggiCella("O" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.IndirizzoEmail = xl.ToString().TrimEnd();
                xl = f.LeggiCella("R" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.CodiceFiscale = xl.ToString().TrimEnd();
                xl = f.LeggiCella("T" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.PartitaIva = xl.ToString().TrimEnd();
                // Column AW fills the IBAN.
                xl = f.LeggiCella("AW" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Iban = xl.ToString().TrimEnd();
                bool swnew = true;
                if (ItemCorrente.Id != 0)
                    swnew = false;
                provider.Aggiorna(ItemCorrente, swnew);
                numriga += 1;
            }
            f.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            LeggiClifor();
            MessageBox.Show("Acquisizione terminata!");
        }
        /// <summary>
        /// Imports an .xlsx file in which records are matched by content, not by code. A row
        /// updates the first record with the same name, or else the same VAT number, or else the
        /// same fiscal code. Otherwise it creates a new record numbered after the current highest
        /// code. For example, with 500 as the highest code, the first new row gets 501 and the next
        /// 502.
        /// </summary>
        internal void Import859()
        {
            string[] listaf = Varie.SceltaFile(@"c:\", "xlsx");
            string nomefile = listaf[0];
            if (string.IsNullOrEmpty(nomefile))
                return;
            // Taking First of the descending order gives the highest existing code, which needs a
            // non-empty grid list.
            int codice = ListaClientiFornitori.OrderByDescending(x=>x.Codice).First().Codice;
            Mouse.OverrideCursor = Cursors.Wait;
            Libreria.FunzioniExcel f = new FunzioniExcel(nomefile);
            int numriga = 2;
            object xl = null;
            while (true)
            {
                xl = f.LeggiCella("A" + numriga.ToString());
                if (xl == null)
                {
                    break;
                }
                string partitaiva = string.Empty;
                xl = f.LeggiCella("E" + numriga.ToString());
                if (xl != null)
                    partitaiva = xl.ToString().TrimEnd();
                string codfis = string.Empty;
                xl = f.LeggiCella("F" + numriga.ToString());
                if (xl != null)
                    codfis = xl.ToString().TrimEnd();
                string ragsoc = string.Empty;
                xl = f.LeggiCella("B" + numriga.ToString());
                if (xl != null)
                    ragsoc = xl.ToString().TrimEnd();
                // Name matching ignores case. VAT and fiscal code are tried only when the sheet
                // cell is not empty.
                if (ListaClientiFornitori.FirstOrDefault(x => x.RagionprineVane.ToUpper() == ragsoc.ToUpper())!=null)
                    ItemCorrente = provider.GetClienteFornitore(ListaClientiFornitori.FirstOrDefault(x => x.RagionprineVane.ToUpper() == ragsoc.ToUpper()).Id);
                else if (!string.IsNullOrEmpty(partitaiva) && ListaClientiFornitori.FirstOrDefault(x => x.PartitaIva != null && x.PartitaIva.ToUpper() == partitaiva.ToUpper())!=null)
                    ItemCorrente = provider.GetClienteFornitore(ListaClientiFornitori.FirstOrDefault(x => x.PartitaIva != null && x.PartitaIva.ToUpper() == partitaiva.ToUpper()).Id);
                else if (!string.IsNullOrEmpty(codfis) && ListaClientiFornitori.FirstOrDefault(x => x.CodiceFiscale != null && x.CodiceFiscale.ToUpper() == codfis.ToUpper())!=null)
                    ItemCorrente = provider.GetClienteFornitore(ListaClientiFornitori.FirstOrDefault(x => x.CodiceFiscale != null && x.CodiceFiscale.ToUpper() == codfis.ToUpper()).Id);
                else
                {
                    codice ++;
                    ItemCorrente = new Clifor();
                    ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                    ItemCorrente.Anagrafica.TipoSoggetto = "05";
                    ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
                    ItemCorrente.Codice = codice;
                }
                // The name, address, phone, VAT number and fiscal code from the sheet overwrite
                // the values of a matched record.
                ItemCorrente.Anagrafica.RagionprineVane = ragsoc;
                xl = f.LeggiCella("C" + numriga.ToString());
                if (xl != null)
                {
                    if (xl.ToString().TrimEnd().Length > 35)
                        ItemCorrente.Anagrafica.IndirizzoLegale = xl.ToString().TrimEnd().Substring(0, 35);
                    else
                        ItemCorrente.Anagrafica.IndirizzoLegale = xl.ToString().TrimEnd();
                }
                string str = string.Empty;
                xl = f.LeggiCella("D" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                if (str.Length > 15)
                    ItemCorrente.Anagrafica.NumeroTelefono1 = str.Substring(0, 15);
                else
                    ItemCorrente.Anagrafica.NumeroTelefono1 = str;
                ItemCorrente.Anagrafica.PartitaIva = partitaiva;
                ItemCorrente.Anagrafica.CodiceFiscale = codfis;
                xl = f.LeggiCella("G" + numriga.ToString());
                // A known town stores its cadastral code. An unknown one is kept as free text in
                // LocalitaLegale, and column I, when not "IT", is mapped through the fixed table
                // below to a town code, which must then exist in ListaComuni.
                if (xl != null && !string.IsNullOrEmpty(xl.ToString()))
                {
                    string descomune = xl.ToString().TrimEnd();
                    GestioneAnagrafica.Model.Comuni com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descomune.ToUpper());
                    if (com != null)
                        ItemCorrente.Anagrafica.ComuneLegale = com.CodiceCatastale;
                    else
                    {
                        xl = f.LeggiCella("I" + numriga.ToString());
                        if (xl.ToString().Trim().ToUpper() != "IT")
                        {
                            ItemCorrente.Anagrafica.LocalitaLegale = descomune;
                            switch (xl.ToString().Trim().ToUpper())
                            {
                                case "B":
                                    ItemCorrente.Anagrafica.ComuneLegale = "Z103";
                                    break;
                                case "D":
                                    ItemCorrente.Anagrafica.ComuneLegale = "Z112";
                                    break;
                                case "ES":
                                    ItemCorrente.Anagrafica.ComuneLegale = "Z131";
                                    break;
                                case "F":
                                    ItemCorrente.Anagrafica.ComuneLegale = "Z110";
                                    break;
                                case "J":
                                    ItemCorrente.Anagrafica.ComuneLegale = "Z219";
                                    break;
                                case "NL":
                                    ItemCorrente.Anagrafica.ComuneLegale = "Z126";
                                    break;
                                case "UK":
                                    ItemCorrente.Anagrafica.ComuneLegale = "Z114";
                                    break;
                                case "US":
                                    ItemCorrente.Anagrafica.ComuneLegale = "Z404";
                                    break;
                            }
                            com = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == ItemCorrente.Anagrafica.ComuneLegale);
                        }
                    }
                    // The import stops on a town that cannot be resolved, including an unknown
                    // town with "IT" in column I.
                    if (com == null)
                    {
                        MessageBox.Show("Legale " + descomune + " - " + numriga.ToString());
                        break;
                    }
                }
                bool swnew = true;
                if (ItemCorrente.Id != 0)
                    swnew = false;
                provider.Aggiorna(ItemCorrente, swnew);
                numriga += 1;
            }
            f.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            LeggiClifor();
            MessageBox.Show("Acquisizione terminata!");
        }
        /// <summary>
        /// Imports a report-style .xls file starting at row 12. Each record spans four rows
        /// followed by one gap row, and each codice from the sheet gets 1000 added to it, so sheet
        /// code 25 becomes record 1025. The loop stops when column B is empty where a record should
        /// start.
        /// </summary>
        internal void Import895()
        {
            string[] listaf = Varie.SceltaFile(@"c:\", "xls");
            string nomefile = listaf[0];
            if (string.IsNullOrEmpty(nomefile))
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            Libreria.FunzioniExcel f = new FunzioniExcel(nomefile);
            int numriga = 12;
            int codice = 0;
            object xl = null;
            while (true)
            {
                // A "Cod." header in column C marks a repeated page heading, and the reader jumps
                // 6 rows to the next record.
                xl = f.LeggiCella("C" + numriga.ToString());
                if (xl != null)
                    if (xl.ToString() == "Cod.")
                        numriga += 6;
                xl = f.LeggiCella("B" + numriga.ToString());
                if (xl == null)
                {
                    break;
                }
                codice = 0;
                if (xl != null)
                    codice = Convert.ToInt32(xl.ToString());
                if (codice != 0)
                {
                    codice += 1000;
                    GestioneAnagrafica.Model.ClientiFornitori cf = ListaClientiFornitori.FirstOrDefault(x => x.Codice == codice);
                    if (cf != null)
                        ItemCorrente = provider.GetClienteFornitore(cf.Id);
                    else
                    {
                        ItemCorrente = new Clifor();
                        ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                        ItemCorrente.Anagrafica.TipoSoggetto = "05";
                        ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
                        ItemCorrente.Codice = codice;
                    }
                }
                // First row: G name, P VAT number, V phone and W e-mail.
                string rag = string.Empty;
                xl = f.LeggiCella("G" + numriga.ToString());
                if (xl != null)
                    rag = xl.ToString().TrimEnd();
                ItemCorrente.Anagrafica.RagionprineVane = rag;
                xl = f.LeggiCella("P" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.PartitaIva = xl.ToString().TrimEnd();
                string str = string.Empty;
                xl = f.LeggiCella("V" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                if (str.Length > 15)
                    ItemCorrente.Anagrafica.NumeroTelefono1 = str.Substring(0, 15);
                else
                    ItemCorrente.Anagrafica.NumeroTelefono1 = str;
                xl = f.LeggiCella("W" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.IndirizzoEmail = xl.ToString().TrimEnd();
                // Second row: P fiscal code and V second phone.
                numriga += 1;
                xl = f.LeggiCella("P" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.CodiceFiscale = xl.ToString().TrimEnd();                
                str = string.Empty;
                xl = f.LeggiCella("V" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                if (str.Length > 15)
                    ItemCorrente.Anagrafica.NumeroTelefono2 = str.Substring(0, 15);
                else
                    ItemCorrente.Anagrafica.NumeroTelefono2 = str;
                // Third row: G address, cut to 35 characters, and V mobile.
                numriga += 1;
                xl = f.LeggiCella("G" + numriga.ToString());
                if (xl != null)
                {
                    if (xl.ToString().TrimEnd().Length > 35)
                        ItemCorrente.Anagrafica.IndirizzoLegale = xl.ToString().TrimEnd().Substring(0, 35);
                    else
                        ItemCorrente.Anagrafica.IndirizzoLegale = xl.ToString().TrimEnd();
                }
                str = string.Empty;
                xl = f.LeggiCella("V" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                if (str.Length > 15)
                    ItemCorrente.Anagrafica.NumeroCellulare = str.Substring(0, 15);
                else
                    ItemCorrente.Anagrafica.NumeroCellulare = str;
                // Fourth row: G postcode, K town and V fax. An unknown town stops the import and
                // shows the row number.
                numriga += 1;
                xl = f.LeggiCella("G" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.CapLegale = xl.ToString().TrimEnd();
                xl = f.LeggiCella("K" + numriga.ToString());
                if (xl != null && !string.IsNullOrEmpty(xl.ToString()))
                {
                    string descomune = xl.ToString().TrimEnd();
                    GestioneAnagrafica.Model.Comuni com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descomune.ToUpper());
                    if (com != null)
                        ItemCorrente.Anagrafica.ComuneLegale = com.CodiceCatastale;
                    else
                    {
                        MessageBox.Show("Legale " + descomune + " - " + numriga.ToString());
                        break;
                    }
                }
                str = string.Empty;
                xl = f.LeggiCella("V" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                if (str.Length > 15)
                    ItemCorrente.Anagrafica.NumeroFax = str.Substring(0, 15);
                else
                    ItemCorrente.Anagrafica.NumeroFax = str;
                bool swnew = true;
                if (ItemCorrente.Id != 0)
                    swnew = false;
                provider.Aggiorna(ItemCorrente, swnew);
                // The two increments step past the fourth data row and the gap row, so the next
                // record starts five rows below the previous one.
                numriga += 1;
                numriga += 1;
            }
            f.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            LeggiClifor();
            MessageBox.Show("Acquisizione terminata!");
        }
        /// <summary>
        /// Reads a workbook at a fixed path. The tipoana value picks the pass. "C" or "F" creates
        /// one record per row, tagged in DescrizioneInterna with tipoana plus the sheet code. "A"
        /// creates agents and links them to the records tagged "C" earlier.
        /// </summary>
        internal void Import919()
        {
            string nomefile = @"C:\Users\operatore\Desktop\Sospesi\Talmeza\Clienti agenti.xlsx";
            string tipoana = "A";
            if (string.IsNullOrEmpty(nomefile))
                return;
            int codice = 0;
            // Numbering continues from the highest existing code, or from 0 when the grid list is
            // empty.
            if (ListaClientiFornitori != null && ListaClientiFornitori.Count() != 0)
                codice = ListaClientiFornitori.OrderByDescending(x => x.Codice).First().Codice;
            Mouse.OverrideCursor = Cursors.Wait;
            Libreria.FunzioniExcel f = new FunzioniExcel(nomefile);
            string rg = string.Empty;
            string ArrRg = string.Empty;
            int numriga = 2;
            object[,] arr;

            ///////////////////////////////Agenti
            switch (tipoana)
            {
            // Agent pass over the range A:G. It stops at the first empty column B. Column G holds
            // the agent's name and column B the code of the client it serves.
            case "A":
                while (true)
                {
                    rg = "A" + numriga.ToString();
                    ArrRg = "G" + numriga.ToString();
                    arr = f.LeggiCelle(rg, ArrRg);
                    if (arr[1, 2] == null)
                        break;
                    if (arr[1, 7] != null)
                    {
                        int idagente = 0;
                        string ragsoc = arr[1, 7].ToString().Trim();
                        string codiceclifor = arr[1, 2].ToString().Trim();
                        // The exact name, compared with case, decides whether the agent already
                        // exists as a record. A new one is also added to the grid list, so later
                        // rows for the same agent find it.
                        if (ListaClientiFornitori.FirstOrDefault(x => x.RagionprineVane == ragsoc) == null)
                        {
                            codice += 1;
                            ItemCorrente = new Clifor();
                            ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                            ItemCorrente.Anagrafica.TipoSoggetto = "05";
                            ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
                            ItemCorrente.Codice = codice;
                            ItemCorrente.Anagrafica.RagionprineVane = ragsoc;
                            provider.Aggiorna(ItemCorrente, true);
                            idagente = ItemCorrente.Id;
                            GestioneAnagrafica.Model.ClientiFornitori x = new GestioneAnagrafica.Model.ClientiFornitori();
                            x.Id = ItemCorrente.Id;
                            x.Codice = codice;
                            x.RagionprineVane = ragsoc;
                            ListaClientiFornitori.Add(x);
                        }
                        else
                        {
                            idagente = ListaClientiFornitori.First(x => x.RagionprineVane == ragsoc).Id;
                        }
                        // An agent row is created only once per record, with TipoAgente "D",
                        // CalcoloProvvigioni "E" and the current company. It is added to
                        // ListaAgenti so the next row can reuse it.
                        Agenti a = ListaAgenti.FirstOrDefault(x => x.IdClifor == idagente);
                        if (a is null)
                        {
                            a = new Agenti();
                            a.IdAziende = InfoGlobali.IdAziendaCorrente.Value;
                            a.IdClifor = idagente;
                            a.TipoAgente = "D";
                            a.CalcoloProvvigioni = "E";
                            ListaAgenti.Add(a);
                        }
                        // The client is found through the "C" tag written by the client pass. Rows
                        // whose client has no such tag are skipped without a message.
                        if (ListaClientiFornitori.FirstOrDefault(x => x.DescrizioneInterna == "C" + codiceclifor) != null)
                        {
                            int idclifor = ListaClientiFornitori.FirstOrDefault(x => x.DescrizioneInterna == "C" + codiceclifor).Id;
                            provider.AggiornaAgente(idclifor, a);
                        }
                    }
                    numriga += 1;
                }
                f.Close();
                // Reloads the agents so the list carries the Ids assigned by the provider.
                ListaAgenti = provider.GetAgenti();
                break;
            ///////////////////////////////////////Clifor agenti
            case "C":
            case "F":
                // Record pass over A:AU. Column A is the sheet code and B the name; D, E, F, I, J,
                // P, Q and AU give address, postcode, town, phone, fax, fiscal code, VAT number
                // and mobile. AU is index 47 in the 1-based array.
                while (true)
                {
                    rg = "A" + numriga.ToString();
                    ArrRg = "AU" + numriga.ToString();
                    arr = f.LeggiCelle(rg, ArrRg);
                    if (arr[1, 1] == null)
                    {
                        break;
                    }
                    codice += 1;
                    ItemCorrente = new Clifor();
                    ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                    ItemCorrente.Anagrafica.TipoSoggetto = "05";
                    ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
                    ItemCorrente.Codice = codice;

                    string rag = arr[1, 2].ToString().Trim();
                    ItemCorrente.Anagrafica.RagionprineVane = rag;
                    string codiceclifor = arr[1, 1].ToString().Trim();
                    ItemCorrente.Anagrafica.DescrizioneInterna = tipoana + codiceclifor;
                    string capcarlegale = string.Empty;
                    if (arr[1, 5] != null && !string.IsNullOrEmpty(arr[1, 5].ToString()))
                        capcarlegale = arr[1, 5].ToString().Trim();
                    // The town text is always kept in LocalitaLegale. A matched town also sets its
                    // cadastral code and, when non-zero, its postcode. An unmatched town stops the
                    // pass.
                    if (arr[1, 6] != null && !string.IsNullOrEmpty(arr[1, 6].ToString()))
                    {
                        string descomune = arr[1, 6].ToString().Trim();
                        ItemCorrente.Anagrafica.LocalitaLegale = descomune;
                        GestioneAnagrafica.Model.Comuni com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descomune.ToUpper());
                        if (com != null)
                        {
                            ItemCorrente.Anagrafica.ComuneLegale = com.CodiceCatastale;
                            if (com.Cap != 0)
                                ItemCorrente.Anagrafica.CapLegale = com.Cap.ToString();
                        }
                        else
                        {
                            MessageBox.Show("Legale " + descomune);
                            break;
                        }
                    }
                    // The sheet postcode always wins in the end, even when it is empty, so a
                    // postcode taken from the town only survives when the sheet has the same
                    // value.
                    if (ItemCorrente.Anagrafica.CapLegale != capcarlegale)
                        ItemCorrente.Anagrafica.CapLegale = capcarlegale;
                    if (arr[1, 4] != null)
                        ItemCorrente.Anagrafica.IndirizzoLegale = arr[1, 4].ToString().Trim();
                    if (arr[1, 17] != null)
                    {
                        string partitaiva = arr[1, 17].ToString().Trim();
                        ItemCorrente.Anagrafica.PartitaIva = partitaiva;
                    }
                    if (arr[1, 16] != null)
                    {
                        string codfis = arr[1, 16].ToString().Trim();
                        ItemCorrente.Anagrafica.CodiceFiscale = codfis;
                    }
                    if (arr[1, 9] != null)
                        ItemCorrente.Anagrafica.NumeroTelefono1 = arr[1, 9].ToString().Trim();
                    if (arr[1, 10] != null)
                        ItemCorrente.Anagrafica.NumeroFax = arr[1, 10].ToString().Trim();
                    if (arr[1, 47] != null)
                        ItemCorrente.Anagrafica.NumeroCellulare = arr[1, 47].ToString().Trim();
                    provider.Aggiorna(ItemCorrente, true);
                    numriga += 1;
                }
                f.Close();
                LeggiClifor();
                if (string.IsNullOrEmpty(nomefile))
                    return;
                f = new FunzioniExcel(nomefile);
                rg = string.Empty;
                ArrRg = string.Empty;
                numriga = 2;
                // Second pass over the same rows. Each tagged record is reloaded and
                // LocalitaLegale is set to the sheet text when it differs from the stored value,
                // or cleared to null when it is the same. For example, stored "ROMA" with sheet
                // "ROMA" ends up null.
                while (true)
                {
                    rg = "A" + numriga.ToString();
                    ArrRg = "AU" + numriga.ToString();
                    arr = f.LeggiCelle(rg, ArrRg);
                    if (arr[1, 1] == null)
                    {
                        break;
                    }
                    string codiceclifor = arr[1, 1].ToString().Trim();
                    int idclifor = ListaClientiFornitori.First(x => x.DescrizioneInterna == tipoana + codiceclifor).Id;
                    ItemCorrente = provider.GetClienteFornitore(idclifor);
                    if (arr[1, 6] != null && !string.IsNullOrEmpty(arr[1, 6].ToString()))
                    {
                        string localegale = arr[1, 6].ToString().Trim();
                        if (ItemCorrente.Anagrafica.LocalitaLegale != localegale)
                            ItemCorrente.Anagrafica.LocalitaLegale = localegale;
                        else
                            ItemCorrente.Anagrafica.LocalitaLegale = null;
                    }
                    provider.Aggiorna(ItemCorrente, false);
                    numriga += 1;
                }
                f.Close();               
                break;
            }
            LeggiClifor();
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Acquisizione terminata!");
        }
        internal void Import1014()
        {
            string[] listaf = Varie.SceltaFile(@"c:\", "xls");
            string nomefile = listaf[0];
            if (string.IsNullOrEmpty(nomefile))
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            Libreria.FunzioniExcel f = new FunzioniExcel(nomefile);
            int numriga = 2;
            int codice = 0;
            object xl = null;
            while (true)
            {
                xl = f.LeggiCella("A" + numriga.ToString());
                if (xl == null)
                {
                    break;
                }
                codice = 0;
                if (xl != null)
                    codice = Convert.ToInt32(xl.ToString());
                if (codice != 0)
                {
                    GestioneAnagrafica.Model.ClientiFornitori cf = ListaClientiFornitori.FirstOrDefault(x => x.Codice == codice);
                    if (cf != null)
                        ItemCorrente = provider.GetClienteFornitore(cf.Id);
                    else
                    {
                        ItemCorrente = new Clifor();
                        ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                        ItemCorrente.Anagrafica.TipoSoggetto = "05";
                        ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
                        ItemCorrente.Codice = codice;
                    }
                }
                string rag = string.Empty;
                xl = f.LeggiCella("C" + numriga.ToString());
                if (xl != null)
                    rag = xl.ToString().TrimEnd();
                ItemCorrente.Anagrafica.RagionprineVane = rag;
                xl = f.LeggiCella("D" + numriga.ToString());
                if (xl != null)
                {
                    if (xl.ToString().TrimEnd().Length > 35)
                        ItemCorrente.Anagrafica.IndirizzoLegale = xl.ToString().TrimEnd().Substring(0, 35);
                    else
                        ItemCorrente.Anagrafica.IndirizzoLegale = xl.ToString().TrimEnd();
                }
                xl = f.LeggiCella("F" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.CapLegale = xl.ToString().TrimEnd();
                xl = f.LeggiCella("E" + numriga.ToString());
                // An unknown town does not stop this import. The name is kept as free text in
                // LocalitaLegale instead.
                if (xl != null && !string.IsNullOrEmpty(xl.ToString()))
                {
                    string descomune = xl.ToString().TrimEnd();
                    GestioneAnagrafica.Model.Comuni com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descomune.ToUpper());
                    if (com != null)
                        ItemCorrente.Anagrafica.ComuneLegale = com.CodiceCatastale;
                    else
                        ItemCorrente.Anagrafica.LocalitaLegale = descomune;
                }
                string str = string.Empty;
                xl = f.LeggiCella("L" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                if (str.Length > 15)
                    ItemCorrente.Anagrafica.NumeroTelefono1 = str.Substring(0, 15);
                else
                    ItemCorrente.Anagrafica.NumeroTelefono1 = str;
                str = string.Empty;
                xl = f.LeggiCella("M" + numriga.ToString());
                if (xl != null)
                    str = xl.ToString().TrimEnd();
                if (str.Length > 15)
                    ItemCorrente.Anagrafica.NumeroFax = str.Substring(0, 15);
                else
                    ItemCorrente.Anagrafica.NumeroFax = str;
                xl = f.LeggiCella("N" + numriga.ToString());
                if (xl != null)
                {
                    str = xl.ToString().TrimEnd();
                    if (str.Length > 15)
                        ItemCorrente.Anagrafica.NumeroCellulare = xl.ToString().TrimEnd().Substring(0, 15);
                    else
                        ItemCorrente.Anagrafica.NumeroCellulare = xl.ToString().TrimEnd();
                }
                xl = f.LeggiCella("K" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.IndirizzoEmail = xl.ToString().TrimEnd();
                xl = f.LeggiCella("J" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.CodiceFiscale = xl.ToString().TrimEnd();
                xl = f.LeggiCella("I" + numriga.ToString());
                if (xl != null)
                    ItemCorrente.Anagrafica.PartitaIva = xl.ToString().TrimEnd();
                xl = f.LeggiCella("B" + numriga.ToString());
                if (xl != null)
                {
                    str = xl.ToString().TrimEnd();
                    // The title is cut to 5 characters to fit bridator field.
                    if (str.Length > 5)
                        ItemCorrente.Anagrafica.Titolo = str.Substring(0, 5);
                    else
                        ItemCorrente.Anagrafica.Titolo = str;
                }
                // Column R sets the three hotel fields together. "Agenzia" and "Tour Operator"
                // share one set of values, "Ditta" and any other value share another, and "P.
                // Fisica" differs from "Ditta" only in htlTipoCliente. The switch compares the
                // cell object with string constants, so a non-text cell takes the default branch.
                xl = f.LeggiCella("R" + numriga.ToString());
                if (xl != null)
                {
                    switch (xl)
                    {
                        case "Agenzia":         
                            ItemCorrente.htlTipoCliente = 12971;
                            ItemCorrente.htlTipoRapporto = 12975;
                            ItemCorrente.htlCanale = 4;
                            break;
                        case "Ditta":
                            ItemCorrente.htlTipoCliente = 12972;
                            ItemCorrente.htlTipoRapporto = 12976;
                            ItemCorrente.htlCanale = 6;
                            break;
                        case "P. Fisica":
                            ItemCorrente.htlTipoCliente = 12973;
                            ItemCorrente.htlTipoRapporto = 12976;
                            ItemCorrente.htlCanale = 6;
                            break;
                        case "Tour Operator":
                            ItemCorrente.htlTipoCliente = 12971;
                            ItemCorrente.htlTipoRapporto = 12975;
                            ItemCorrente.htlCanale = 4;
                            break;
                        default:
                            ItemCorrente.htlTipoCliente = 12972;
                            ItemCorrente.htlTipoRapporto = 12976;
                            ItemCorrente.htlCanale = 6;
                            break;
                    }
                }
                bool swnew = true;
                if (ItemCorrente.Id != 0)
                    swnew = false;
                provider.Aggiorna(ItemCorrente, swnew);
                numriga += 1;
            }
            f.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            LeggiClifor();
            MessageBox.Show("Acquisizione terminata!");
        }
        /// <summary>
        /// Imports an .xlsx file with the range A:H per row, from row 2. It stops at the first row
        /// missing the code in column B or the name in column C. Column D holds the town, F a VAT
        /// number or fiscal code, G the address and H the postcode.
        /// </summary>
        internal void Import1066()
        {
            string[] listaf = Varie.SceltaFile(@"c:\", "xlsx");
            string nomefile = listaf[0];
            if (string.IsNullOrEmpty(nomefile))
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            Libreria.FunzioniExcel f = new FunzioniExcel(nomefile);
            string rg = string.Empty;
            string ArrRg = string.Empty;
            int numriga = 2;
            while (true)
            {
                rg = "A" + numriga.ToString();
                ArrRg = "H" + numriga.ToString();
                object[,] arr;
                arr = f.LeggiCelle(rg, ArrRg);
                if (arr[1, 2] == null || arr[1,3]==null)
                {
                    break;
                }
                int codice = 0;
                if (arr[1, 2] != null)
                    codice = Convert.ToInt32(arr[1, 2].ToString());
                if (codice != 0)
                {
                    GestioneAnagrafica.Model.ClientiFornitori cf = ListaClientiFornitori.FirstOrDefault(x => x.Codice == codice);
                    if (cf != null)
                        ItemCorrente = provider.GetClienteFornitore(cf.Id);
                    else
                    {
                        ItemCorrente = new Clifor();
                        ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                        ItemCorrente.Anagrafica.TipoSoggetto = "05";
                        ItemCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito ?? false).Id;
                        ItemCorrente.Codice = codice;
                    }
                }
                string rag = string.Empty;
                if (arr[1, 3] != null)
                    rag = arr[1, 3].ToString().TrimEnd();
                ItemCorrente.Anagrafica.RagionprineVane = rag;
                // The name is cut to 60 characters and the address to 35.
                if (ItemCorrente.Anagrafica.RagionprineVane.Length > 60)
                    ItemCorrente.Anagrafica.RagionprineVane = ItemCorrente.Anagrafica.RagionprineVane.Substring(0, 60);
                if (arr[1, 7] != null)
                {
                    ItemCorrente.Anagrafica.IndirizzoLegale = arr[1, 7].ToString().TrimEnd();
                    if (ItemCorrente.Anagrafica.IndirizzoLegale.Length > 35)
                        ItemCorrente.Anagrafica.IndirizzoLegale = ItemCorrente.Anagrafica.IndirizzoLegale.Substring(0, 35);
                }
                if (arr[1, 8] != null)
                    ItemCorrente.Anagrafica.CapLegale = arr[1, 8].ToString().TrimEnd();
                if (arr[1, 4] != null && !string.IsNullOrEmpty(arr[1, 4].ToString()))
                {
                    string descomune = arr[1, 4].ToString().TrimEnd();
                    GestioneAnagrafica.Model.Comuni com = ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == descomune.ToUpper());
                    if (com != null)
                        ItemCorrente.Anagrafica.ComuneLegale = com.CodiceCatastale;
                    else
                    {
                        MessageBox.Show("Legale " + descomune);
                        break;
                    }
                }
                // As in Import842, a value longer than 12 characters is treated as a fiscal code
                // and anything shorter as a VAT number.
                if (arr[1, 6] != null)
                {
                    string ragiva = arr[1, 6].ToString().TrimEnd();
                    if (ragiva.Length > 12)
                        ItemCorrente.Anagrafica.CodiceFiscale = arr[1, 6].ToString().TrimEnd();
                    else
                        ItemCorrente.Anagrafica.PartitaIva = arr[1, 6].ToString().TrimEnd();
                }
                provider.Aggiorna(ItemCorrente, true);
                numriga += 1;
            }
            f.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            LeggiClifor();
            MessageBox.Show("Acquisizione terminata!");
        }
        #endregion

        #region Gestione Page
        /// <summary>
        /// Closes the edit page. The grid is reloaded first so it shows the saved changes, then the
        /// page is popped and the five record commands are disposed. It needs VediPageGestione to
        /// have run, because the commands are dereferenced without a null check.
        /// </summary>
        public void EsciPageGestione()
        {
            LeggiClifor();
            InfoPage.EsciPage(ListaUC);
            AccorpaCommand.Dispose();
            UtilizzoCommand.Dispose();
            DocumentiCommand.Dispose();
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
        }

        /// <summary>
        /// Leaves the print page. The print page created no commands, so only the reload and the
        /// pop are needed.
        /// </summary>
        internal void EsciPageGestioneStampa()
        {
            LeggiClifor();
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Shows the edit page for ItemCorrente. It refreshes the list of other records for the
        /// cessionari choice, pushes the page, builds new record commands bound to this record and
        /// rebuilds the side panel on the "Anagrafica" button.
        /// </summary>
        public void VediPageGestione()
        {
            ListaCessionari = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>(ListaClientiFornitori.Where(o => o.Id != ItemCorrente.Id));
            InfoPage.VediPage<UCClientiFornitoriGestione>(ListaUC, this);
            AccorpaCommand = new DelegateCommand(delegate (object o) { Accorpa(); }, delegate (object o) { return AbilitaAccorpaCommand(); });
            UtilizzoCommand = new DelegateCommand(delegate (object o) { Utilizzo(); }, delegate (object o) { return AbilitaUtilizzoCommand(); });
            DocumentiCommand = new DelegateCommand(delegate (object o) { Documenti(); }, delegate (object o) { return AbilitaDocumentiCommand(); });
            AggiornaCommand = new DelegateCommand(delegate (object o) { Aggiorna(); }, delegate (object o) { return AbilitaAggiornaCommand(); });
            CancellaCommand = new DelegateCommand(delegate (object o) { Cancella(); }, delegate (object o) { return AbilitaCancellaCommand(); });
            // CreaPannello empties the panel and sets BottoneAttivo to "", so the active button
            // can only be chosen after it.
            CreaPannello();
            Pannello.BottoneAttivo = "Anagrafica";
            // A new record keeps the other tabs disabled until bridator first save gives it an Id.
            Pannello.IsEnabled = !NuovoItem;
        }
        /// <summary>
        /// Merges the records the user ticks into ItemCorrente. Copies of every other row are shown
        /// in a filterable dialog that starts filtered on StringaVaiA. After confirmation, each
        /// ticked record goes to provider.Accorpa as the source, with ItemCorrente.Id as the
        /// target.
        /// </summary>
        public void Accorpa()
        {
            ListaClientiFornitoriAccorpabili = new ObservableCollection<Clifor>();
            foreach (GestioneAnagrafica.Model.ClientiFornitori cf in ListaClientiFornitori.Where(x => x.Id != ItemCorrente.Id))
            {
                Clifor c = new Clifor();
                GestioneDB.CopiaProprieta(cf, c);
                ListaClientiFornitoriAccorpabili.Add(c);
            }
            // The view must exist before the filter property is set on the next line, because that
            // setter assigns the view's Filter.
            ListaClientiFornitoriAccorpabiliView = CollectionViewSource.GetDefaultView(ListaClientiFornitoriAccorpabili);
            FiltroClientiFornitoriAccorpabili = StringaVaiA;
            WPFClientiFornitoriAccorpa f = new WPFClientiFornitoriAccorpa(this);
            f.ShowDialog();
            // Closing the dialog with nothing ticked ends here without asking.
            if (ListaClientiFornitoriAccorpabili.Count(x => x.Selezionato) == 0)
                return;
            bool swcancella = false;
            swcancella = true;
            if (!swcancella)
            {
                MessageBox.Show("Non tutti gli elementi sono accorpabili");
                return;
            }
            else
            {
                if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                    return;
                Mouse.OverrideCursor = Cursors.Wait;
                foreach (Clifor cfa in ListaClientiFornitoriAccorpabili.Where(x => x.Selezionato))
                    provider.Accorpa(cfa.Id, ItemCorrente.Id);
                Mouse.OverrideCursor = Cursors.Arrow;
                MessageBox.Show("Operazione Completata");
            }
        }
        /// <summary>
        /// Builds the usage report for the current record from provider.CliforUtilizzo. The company
        /// name is passed as the "RagionprineVane" report parameter.
        /// </summary>
        public void Utilizzo()
        {
            ObservableCollection<CliforUtilizzo> u = new ObservableCollection<CliforUtilizzo>();
            u = provider.CliforUtilizzo(ItemCorrente.Id);
            List<ParametriReport> parameters = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "RagionprineVane";
            p.Valore = ItemCorrente.Anagrafica.RagionprineVane;
            parameters.Add(p);
            ElsatixRepo r = new ElsatixRepo("ClientiFornitori", u, "ClientiFornitoriUtilizzo.rdlc", parameters);
            r.ShowDialog();
        }
        /// <summary>
        /// Opens the document manager for this record, keyed by its Id and the prefix "CF".
        /// </summary>
        public void Documenti()
        {
            GestioneAnagrafica.WPFGestioneDocumenti.Documenti doc = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();
            doc.Id = ItemCorrente.Id;
            doc.Prefisso = "CF";
            GestioneAnagrafica.WPFGestioneDocumenti f = new GestioneAnagrafica.WPFGestioneDocumenti(doc);
            f.ShowDialog();
        }
        /// <summary>
        /// Rebuilds the section buttons for the current module. Five buttons are always present and
        /// "Fatt. elettronica" is always added last. The others depend on ModuloUtente and on
        /// module activations checked for today.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed)
                Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Anagrafica", RichiamoAnagrafica);
            Pannello.AggiungiBottone("Contatti", RichiamoContatti);
            Pannello.AggiungiBottone("Dati contabili", RichiamoDatiContabili);
            Pannello.AggiungiBottone("Dati commerciali", RichiamoDatiCommerciali);
            Pannello.AggiungiBottone("Dati vendita", RichiamoDatiVendita);
            // "Dati Utf" and "Dati Sian" need module 3 together with activation of module 73 or
            // module 74. A null activation result counts as inactive.
            if (InfoGlobali.ModuloUtente == 3 && (Varie.controlloattivazionemodulo(73, DateTime.Today) ?? false))
                Pannello.AggiungiBottone("Dati Utf", RichiamoDatiUtf);
            if (InfoGlobali.ModuloUtente == 3 && (Varie.controlloattivazionemodulo(74, DateTime.Today) ?? false))
                Pannello.AggiungiBottone("Dati Sian", RichiamoDatiSian);
            // The double negation means modules 2, 3, 4 or 13. For example, module 3 gets "Dati
            // 770" and module 6 does not.
            if (!(InfoGlobali.ModuloUtente != 2 && InfoGlobali.ModuloUtente != 3 && InfoGlobali.ModuloUtente != 4) || InfoGlobali.ModuloUtente == 13)
                Pannello.AggiungiBottone("Dati 770", RichiamoDati770);
            // "Destinazioni" needs one of the user modules 3, 6 or 13 to be active and the current
            // module to be below 4 or equal to 13. For example, module 6 never gets it, even when
            // active, because 6 fails the second test.
            if (((Varie.ctrattivazionemoduloutente(3) ?? false) || (Varie.ctrattivazionemoduloutente(6) ?? false) || (Varie.ctrattivazionemoduloutente(13) ?? false)) && (InfoGlobali.ModuloUtente < 4 || InfoGlobali.ModuloUtente == 13))
                Pannello.AggiungiBottone("Destinazioni", RichiamoDestinazioni);
            // Hotel data appears for modules 6 and 7.
            if (InfoGlobali.ModuloUtente == 6 || InfoGlobali.ModuloUtente == 7)
                Pannello.AggiungiBottone("Dati Hotel", RichiamoDatiHotel);
            Pannello.AggiungiBottone("Fatt. elettronica", RichiamoFE);
        }

        /// <summary>
        /// Each Richiamo method replaces the top page of ListaUC with its section and passes this
        /// instance, so every section edits the same ItemCorrente.
        /// </summary>
        private void RichiamoAnagrafica()
        {
            InfoPage.CambiaPage<UCClientiFornitoriGestione>(ListaUC, this);
        }

        private void RichiamoContatti()
        {
            InfoPage.CambiaPage<UCClientiFornitoriContatti>(ListaUC, this);
        }

        private void RichiamoDatiContabili()
        {
            InfoPage.CambiaPage<UCClientiFornitoriDatiContabili>(ListaUC, this);
        }

        private void RichiamoDatiCommerciali()
        {
            InfoPage.CambiaPage<UCClientiFornitoriDatiCommerciali>(ListaUC, this);
        }

        private void RichiamoDatiVendita()
        {
            InfoPage.CambiaPage<UCClientiFornitoriDatiVendita>(ListaUC, this);
        }

        private void RichiamoFitofarmaci()
        {
            InfoPage.CambiaPage<UCClientiFornitoriFitofarmaci>(ListaUC, this);
        }

        private void RichiamoDatiUtf()
        {
            InfoPage.CambiaPage<UCClientiFornitoriDatiUtf>(ListaUC, this);
        }

        private void RichiamoDatiSian()
        {
            InfoPage.CambiaPage<UCClientiFornitoriDatiSian>(ListaUC, this);
        }

        /// <summary>
        /// An empty Anagraficadati770 is created on first visit, so the 770 page never receives a
        /// null object.
        /// </summary>
        private void RichiamoDati770()
        {
            if (ItemCorrente.Anagrafica770 == null)
                ItemCorrente.Anagrafica770 = new Anagraficadati770();
            InfoPage.CambiaPage<UCClientiFornitoriDati770>(ListaUC, this);
        }

        private void RichiamoDestinazioni()
        {
            InfoPage.CambiaPage<UCClientiFornitoriDestinazioni>(ListaUC, this);
        }

        private void RichiamoDatiHotel()
        {
            InfoPage.CambiaPage<UCClientiFornitoriDatiHotel>(ListaUC, this);
        }

        private void RichiamoFE()
        {
            InfoPage.CambiaPage<UCClientiFornitoriDatiFE>(ListaUC, this);
        }
        #endregion

    }
}
