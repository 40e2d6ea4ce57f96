/*
 * View model behind the housekeeping screens. It loads room status, lost-and-found, maintenance
 * and porter entries, linen and preparation tables, maids, and sector set-ups through one
 * HouseKeepingProvider, and exposes them as notifying properties and DelegateCommands for WPF
 * pages. Navigation runs through the ListaUC page stack. Each panel button calls a Richiamo method
 * that loads data, shows a page with InfoPage.VediPage and usually hides the panel;
 * EsciPageInterna goes back and shows the panel again. Lost-and-found, maintenance and porter
 * pages share ListaHouseKeepingLFM, its view and the LFM filter properties, so each load method
 * creates the view before any filter setter runs. Print methods build row lists and named report
 * parameters for the report viewer in Main, while FileExcel fills a workbook template taken from
 * the assembly resources.
 */
using System;
using System.Collections;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Controls;
using System.Windows;
using System.Linq;
using System.Data;
using System.IO;
using System.Collections.Generic;
using Libreria;
using GestioneAnagrafica.Model;
using HouseKeeping.Model;
using HouseKeeping.DataAccess;
using System.Windows.Threading;
using Controlli;
using Controlli.Command;
using Main;
using LibreriaStampe;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using System.Reflection;
using System.Windows.Input;
using System.Windows.Data;

namespace HouseKeeping.VVModel
{
    /// <summary>
    /// All state for one housekeeping session lives here. The same instance is passed to every page
    /// shown through InfoPage, so a selection made on a list page (TabellaCorrente, LFMCorrente,
    /// CamerieraCorrente) is what the detail page and its commands then work on.
    /// </summary>
    public class HouseKeepingVVM : ZENRELORModel
    {

        /// <summary>
        /// Data-access object received by the constructor and never reassigned. Every load, save,
        /// status change and report query in this class goes through it.
        /// </summary>
        private HouseKeepingProvider provider;
        // pila delle pagine
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Shows linen-only fields on the table-entry page when the entry being edited has Tipo
        /// "B". It reads TabellaCorrente directly, so it expects an entry to be selected or newly
        /// created before the page binds to it.
        /// </summary>
        public Visibility VisibilitaBiancheria
        {
            get
            {
                if (TabellaCorrente.Tipo == "B") return Visibility.Visible;
                else return Visibility.Collapsed;
            }
        }
        /// <summary>
        /// Same rule as VisibilitaBiancheria, for entries of type "TC" (the fifth code in
        /// ListaTipiTabelle).
        /// </summary>
        public Visibility VisibilitaTipoCambio
        {
            get
            {
                if (TabellaCorrente.Tipo == "TC") return Visibility.Visible;
                else return Visibility.Collapsed;
            }
        }

        #region Comandi

        /// <summary>
        /// All commands are created in the constructor. Commands paired with a ...Can method are
        /// enabled only while the current item passes that check; the rest are always enabled.
        /// </summary>
        public DelegateCommand HouseKeepingCaricaDatiCommand { get; private set; }
        public DelegateCommand HouseKeepingTabelleNuovoCommand { get; private set; }
        public DelegateCommand HouseKeepingTabelleAggiornaCommand { get; private set; }
        public DelegateCommand HouseKeepingTabelleCancellaCommand { get; private set; }
        public DelegateCommand HouseKeepingLostFoundNuovoCommand { get; private set; }
        public DelegateCommand HouseKeepingLostFoundAggiornaChiudiCommand { get; private set; }
        public DelegateCommand HouseKeepingLostFoundCancellaCommand { get; private set; }
        public DelegateCommand HouseKeepingManutenzioneNuovoCommand { get; private set; }
        public DelegateCommand HouseKeepingManutenzioneStampaCommand { get; private set; }
        public DelegateCommand HouseKeepingManutenzioneAggiornaChiudiCommand { get; private set; }
        public DelegateCommand HouseKeepingManutenzioneCancellaCommand { get; private set; }
        public DelegateCommand HouseKeepingFacchiniNuovoCommand { get; private set; }
        public DelegateCommand HouseKeepingFacchiniStampaCommand { get; private set; }
        public DelegateCommand HouseKeepingFacchiniAggiornaCommand { get; private set; }
        public DelegateCommand HouseKeepingFacchiniCancellaCommand { get; private set; }
        public DelegateCommand HouseKeepingBiancheriaStampaCommand { get; private set; }
        public DelegateCommand EsciPageCommand { get; private set; }
        public DelegateCommand EsciPageInternaCommand { get; private set; }

        #endregion

        #region PROPERTIES

        private HouseKeepingGestione hkgestionecorrente;
        /// <summary>
        /// Holds the working date and the lookup lists (resources, technicians, porters,
        /// intervention types). The constructor fills these once, and the technician and porter
        /// fallbacks in the Nuovo and Intervento methods read them.
        /// </summary>
        public HouseKeepingGestione HKGestioneCorrente
        {
            get { return hkgestionecorrente; }
            set
            {
                hkgestionecorrente = value;
                OnPropertyChanged("HKGestioneCorrente");
            }
        }
        private Housekeeping housekeepingcorrente;
        /// <summary>
        /// Room record being edited in the linen dialog. Mu_Click sets it before opening the
        /// dialog, and HouseKeepingBiancheriaAggiorna sends it to the provider together with
        /// HouseKeepingDettaglioCorrente.
        /// </summary>
        public Housekeeping HouseKeepingCorrente
        {
            get { return housekeepingcorrente; }
            set
            {
                housekeepingcorrente = value;
                OnPropertyChanged("HouseKeepingCorrente");
            }
        }
        private ObservableCollection<Housekeeping> housekeepinglista;
        /// <summary>
        /// Room-status list shown on the main page. HouseKeepingCarica replaces the whole
        /// collection each time it runs, including on every timer tick.
        /// </summary>
        public ObservableCollection<Housekeeping> HouseKeepingLista
        {
            get { return housekeepinglista; }
            set
            {
                housekeepinglista = value;
                OnPropertyChanged("HouseKeepingLista");
            }
        }
        private Housekeepingdettaglio housekeepingdettagliocorrente;
        /// <summary>
        /// Detail row shared by three flows: the linen record loaded in Mu_Click, and the new
        /// intervention rows built by InterventoManutenzione and InterventoFacchini before their
        /// dialogs open.
        /// </summary>
        public Housekeepingdettaglio HouseKeepingDettaglioCorrente
        {
            get { return housekeepingdettagliocorrente; }
            set
            {
                housekeepingdettagliocorrente = value;
                OnPropertyChanged("HouseKeepingDettaglioCorrente");
            }
        }
        private DispatcherTimer refreshtimer;
        /// <summary>
        /// Created only by ImpostaTimer, which runs only for users whose swFacchino flag is false.
        /// Otherwise it stays null, and ChiudiTimer checks for that.
        /// </summary>
        public DispatcherTimer RefreshTimer
        {
            get { return refreshtimer; }
            set
            {
                refreshtimer = value;
                OnPropertyChanged("RefreshTimer");
            }
        }

        /// <summary>
        /// Set once in the constructor from provider.LeggiDatiTecnico. It decides whether the
        /// refresh timer starts and whether EsciPageInterna goes back one page or closes the whole
        /// housekeeping page.
        /// </summary>
        private bool swfacchino = false;

        // Tabelle
        private ObservableCollection<Tabelle> listatipitabelle;
        /// <summary>
        /// The five table codes, filled in the constructor. Its first entry, "B", is the default
        /// type for TipoTabella and for new entries.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiTabelle
        {
            get { return listatipitabelle; }
            set
            {
                listatipitabelle = value;
                OnPropertyChanged("ListaTipiTabelle");
            }
        }
        private string tipotabella;
        /// <summary>
        /// Reassigning the same predicate makes the view evaluate every row again, which is how a
        /// type change refreshes the list. ListaTabelleView is created in
        /// HouseKeepingTabelleCarica, which runs before the table page is shown, so the setter
        /// relies on that load having happened.
        /// </summary>
        public string TipoTabella
        {
            get { return tipotabella; }
            set
            {
                // The field is written before the filter is reapplied because
                // ListaTabelleFiltroDati reads TipoTabella.
                tipotabella = value;
                ListaTabelleView.Filter = ListaTabelleFiltroDati;
                OnPropertyChanged("TipoTabella");
            }
        }
        private ObservableCollection<Housekeepingtabelle> listatabelle;
        public ObservableCollection<Housekeepingtabelle> ListaTabelle
        {
            get { return listatabelle; }
            set
            {
                listatabelle = value;
                OnPropertyChanged("ListaTabelle");
            }
        }
        /// <summary>
        /// Default view over ListaTabelle. It is taken again on every HouseKeepingTabelleCarica
        /// because that method replaces ListaTabelle with a new collection.
        /// </summary>
        public ICollectionView ListaTabelleView;
        private Housekeepingtabelle tabellacorrente;
        /// <summary>
        /// Entry on the table detail page. Sector configuration also uses it: TabellaCorrente.Id is
        /// the sector whose resource periods and maid assignments are loaded and saved.
        /// </summary>
        public Housekeepingtabelle TabellaCorrente
        {
            get { return tabellacorrente; }
            set
            {
                tabellacorrente = value;
                OnPropertyChanged("TabellaCorrente");
            }
        }

        // Eccezioni
        private ObservableCollection<Tabelle> listatipieccezione;
        /// <summary>
        /// Offers a blank first entry with a null code for "no exception", followed by codes "P"
        /// and "R".
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiEccezione
        {
            get { return listatipieccezione; }
            set
            {
                listatipieccezione = value;
                OnPropertyChanged("ListaTipiEccezione");
            }
        }
        private int? eccezione;
        public int? Eccezione
        {
            get { return eccezione; }
            set
            {
                eccezione = value;
                OnPropertyChanged("Eccezione");
            }
        }
        private string tipoeccezione;
        public string TipoEccezione
        {
            get { return tipoeccezione; }
            set
            {
                tipoeccezione = value;
                OnPropertyChanged("TipoEccezione");
            }
        }

        // Filtri
        private ObservableCollection<Tabelle> listalfmstato;
        /// <summary>
        /// Filter states "A", "C" and "T". ListaLFMFiltroDati ignores the state filter when the
        /// value is "T" or empty.
        /// </summary>
        public ObservableCollection<Tabelle> ListaLFMStato
        {
            get { return listalfmstato; }
            set
            {
                listalfmstato = value;
                OnPropertyChanged("ListaLFMStato");
            }
        }

        private ObservableCollection<Tabelle> listatecnicifiltro;
        /// <summary>
        /// Holds only the technicians whose IdTabella is 2, plus a leading "TUTTI" entry with Id 0.
        /// Id 0 turns the technician filter off in ListaLFMFiltroDati and in print headings.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTecniciFiltro
        {
            get { return listatecnicifiltro; }
            set
            {
                listatecnicifiltro = value;
                OnPropertyChanged("ListaTecniciFiltro");
            }
        }
        private Tabelle tecnicofiltro;
        /// <summary>
        /// Reapplies ListaLFMFiltroDati to ListaHouseKeepingLFMView without a null check, so it is
        /// meant to be set only after one of the LFM load methods has created the view. The print
        /// methods also pass it to the provider and use it in report headings.
        /// </summary>
        public Tabelle TecnicoFiltro
        {
            get { return tecnicofiltro; }
            set
            {
                tecnicofiltro = value;
                ListaHouseKeepingLFMView.Filter = ListaLFMFiltroDati;
                OnPropertyChanged("TecnicoFiltro");
            }
        }
        private ObservableCollection<Tabelle> listafacchinifiltro;
        /// <summary>
        /// Porter list for filtering, loaded by its own provider call, with a "TUTTI" entry of Id 0
        /// inserted at the front.
        /// </summary>
        public ObservableCollection<Tabelle> ListaFacchiniFiltro
        {
            get { return listafacchinifiltro; }
            set
            {
                listafacchinifiltro = value;
                OnPropertyChanged("ListaFacchiniFiltro");
            }
        }
        public bool swFacchino
        {
            get { return swfacchino; }
            set
            {
                swfacchino = value;
                OnPropertyChanged("swFacchino");
            }
        }

        private string lfmstato;
        /// <summary>
        /// Each LFM load method sets this to "A" right after it creates the view, so every list
        /// opens showing open items only.
        /// </summary>
        public string LFMStato
        {
            get { return lfmstato; }
            set
            {
                lfmstato = value;
                ListaHouseKeepingLFMView.Filter = ListaLFMFiltroDati;
                OnPropertyChanged("LFMStato");
            }
        }
        private string lfmdescrizione;
        /// <summary>
        /// Matched as a case-insensitive substring: both sides are upper-cased before Contains. For
        /// example, "lamp" keeps an item described "Lampada rotta".
        /// </summary>
        public string LFMDescrizione
        {
            get { return lfmdescrizione; }
            set
            {
                lfmdescrizione = value;
                ListaHouseKeepingLFMView.Filter = ListaLFMFiltroDati;
                OnPropertyChanged("LFMDescrizione");
            }
        }
        private DateTime? lfmdalladata;
        /// <summary>
        /// Compared on the date part only and inclusively. With a from-date set, an item dated the
        /// same day at any hour stays visible.
        /// </summary>
        public DateTime? LFMDallaData
        {
            get { return lfmdalladata; }
            set
            {
                lfmdalladata = value;
                ListaHouseKeepingLFMView.Filter = ListaLFMFiltroDati;
                OnPropertyChanged("LFMDallaData");
            }
        }
        private DateTime? lfmalladata;
        public DateTime? LFMAllaData
        {
            get { return lfmalladata; }
            set
            {
                lfmalladata = value;
                ListaHouseKeepingLFMView.Filter = ListaLFMFiltroDati;
                OnPropertyChanged("LFMAllaData");
            }
        }

        private Housekeeping lfmcorrente;
        /// <summary>
        /// Item on the lost-and-found, maintenance or porter detail page. For the first two, its
        /// BtnAggiornaChiudi caption is also the mode flag: "_Aggiorna" marks a new item and
        /// "C_hiudi" an existing one.
        /// </summary>
        public Housekeeping LFMCorrente
        {
            get { return lfmcorrente; }
            set
            {
                lfmcorrente = value;
                OnPropertyChanged("LFMCorrente");
            }
        }
        private ObservableCollection<Housekeeping> listahousekeepinglfm;
        /// <summary>
        /// Holds one kind of entry at a time: "L", "M" or "F", depending on which load method ran
        /// last. The three pages therefore must not be open at the same time.
        /// </summary>
        public ObservableCollection<Housekeeping> ListaHouseKeepingLFM
        {
            get { return listahousekeepinglfm; }
            set
            {
                listahousekeepinglfm = value;
                OnPropertyChanged("ListaHouseKeepingLFM");
            }
        }
        /// <summary>
        /// Default view of ListaHouseKeepingLFM. FacchiniStampa iterates this view instead of the
        /// collection, so porter prints contain only the rows the filters currently let through.
        /// </summary>
        public ICollectionView ListaHouseKeepingLFMView;

        //cameriere
        private Cameriere camerieracorrente;
        public Cameriere CamerieraCorrente
        {
            get { return camerieracorrente; }
            set
            {
                camerieracorrente = value;
                OnPropertyChanged("CamerieraCorrente");
            }
        }
        private ObservableCollection<Cameriere> listacameriere;
        /// <summary>
        /// Besides the maid pages, FileExcel and Riorganizza resolve IdTecnicoDestinatario to a
        /// name through this list. RichiamoRapportoPiani loads it so those report-page actions find
        /// it filled.
        /// </summary>
        public ObservableCollection<Cameriere> ListaCameriere
        {
            get { return listacameriere; }
            set
            {
                listacameriere = value;
                OnPropertyChanged("ListaCameriere");
            }
        }
        private Cameriere camerieradestinazione;
        public Cameriere CamerieraDestinazione
        {
            get { return camerieradestinazione; }
            set
            {
                camerieradestinazione = value;
                OnPropertyChanged("CamerieraDestinazione");
            }
        }

        public ObservableCollection<Tabelle> ListaSesso { get; set; }

        private ObservableCollection<Risorse> listacamere = new ObservableCollection<Risorse>();
        /// <summary>
        /// Starts as an empty collection so bindings have something to show. CaricaCamereDefault
        /// and the grouped print path refill it for StrutturaFiltro.
        /// </summary>
        public ObservableCollection<Risorse> ListaCamere
        {
            get { return listacamere; }
            set
            {
                listacamere = value;
                OnPropertyChanged("ListaCamere");
            }
        }

        private bool swcpmodificabile;
        /// <summary>
        /// Reset to false each time an existing maid is opened through VediPageCameriera.
        /// </summary>
        public bool swCPModificabile
        {
            get { return swcpmodificabile; }
            set
            {
                swcpmodificabile = value;
                OnPropertyChanged("swCPModificabile");
            }
        }

        // Rapporto piani
        private ObservableCollection<Strutturericettive> listastrutture;
        /// <summary>
        /// Receiving structures with a "Tutte" entry of Id 0 inserted at index 0. Loads and prints
        /// read Id 0 as all structures, and the linen print skips that entry when it walks the real
        /// structures.
        /// </summary>
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        private Housekeeping itemcorrente;
        /// <summary>
        /// Rapporto row being edited on the management page. AggiornaRapporto sends it to the
        /// provider unchanged.
        /// </summary>
        public Housekeeping ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Its Id goes to every room-status and report load. The constructor sets it to the first
        /// entry before the timer can fire, because HouseKeepingCarica dereferences it.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }
        private DateTime datafiltro;
        /// <summary>
        /// Single day for the floor report, its Excel export and the reorganisation.
        /// </summary>
        public DateTime DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                OnPropertyChanged("DataFiltro");
            }
        }

        DateTime datainiziofiltro;
        /// <summary>
        /// Inclusive day range walked one day at a time by the linen print and the governess
        /// report.
        /// </summary>
        public DateTime DataInizioFiltro
        {
            get { return datainiziofiltro; }
            set
            {
                datainiziofiltro = value;
                OnPropertyChanged("DataInizioFiltro");
            }
        }
        DateTime datafinefiltro;
        /// <summary>
        /// End of the inclusive range. HouseKeepingBiancheriaStampa rejects a range where this
        /// comes before DataInizioFiltro.
        /// </summary>
        public DateTime DataFineFiltro
        {
            get { return datafinefiltro; }
            set
            {
                datafinefiltro = value;
                OnPropertyChanged("DataFineFiltro");
            }
        }

        private ObservableCollection<Tabelle> listatipicalcolo;
        /// <summary>
        /// Report kinds "C" and "R". TipoCalcolo.Codice goes to the provider, and "R" also switches
        /// StampaRapportoPiani to the couverture layouts.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiCalcolo
        {
            get { return listatipicalcolo; }
            set
            {
                listatipicalcolo = value;
                OnPropertyChanged("ListaTipiCalcolo");
            }
        }
        private Tabelle tipocalcolo;
        public Tabelle TipoCalcolo
        {
            get { return tipocalcolo; }
            set
            {
                tipocalcolo = value;
                OnPropertyChanged("TipoCalcolo");
            }
        }
        private ObservableCollection<Tabelle> listatipifiltro;
        /// <summary>
        /// First entry has an empty code and is the default for TipoFiltro, which
        /// HouseKeepingCarica passes straight to the provider.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiFiltro
        {
            get { return listatipifiltro; }
            set
            {
                listatipifiltro = value;
                OnPropertyChanged("ListaTipiFiltro");
            }
        }
        private Tabelle tipofiltro;
        public Tabelle TipoFiltro
        {
            get { return tipofiltro; }
            set
            {
                tipofiltro = value;
                OnPropertyChanged("TipoFiltro");
            }
        }

        private ObservableCollection<Housekeepingtabelle> listasettoristampa;
        /// <summary>
        /// Sectors with an Id 0 "Tutti" row at the head. SelezioneStampa on the other rows decides
        /// which sectors get their own report or Excel sheet, and the list also maps sector Ids to
        /// Sigla and Descrizione during printing.
        /// </summary>
        public ObservableCollection<Housekeepingtabelle> ListaSettoriStampa
        {
            get { return listasettoristampa; }
            set
            {
                listasettoristampa = value;
                OnPropertyChanged("ListaSettoriStampa");
            }
        }

        //mercati stampa e riorganizza
        private ObservableCollection<Canali> listamercatistampa;
        /// <summary>
        /// Markets whose SelezioneStampa flag filters the evening print, only for licence value
        /// "84".
        /// </summary>
        public ObservableCollection<Canali> ListaMercatiStampa
        {
            get { return listamercatistampa; }
            set
            {
                listamercatistampa = value;
                OnPropertyChanged("ListaMercatiStampa");
            }
        }

        private Housekeepingtabelle settoredestinazione;
        public Housekeepingtabelle SettoreDestinazione
        {
            get { return settoredestinazione; }
            set
            {
                settoredestinazione = value;
                OnPropertyChanged("SettoreDestinazione");
            }
        }
        /// <summary>
        /// Hotel-wide data, read again on entering each report page. Its DataLavoro separates past,
        /// current and future days in the linen print.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        private ObservableCollection<Housekeeping> listarapporti;
        /// <summary>
        /// Last report loaded by Carica or by a print. Riorganizza returns early while this is
        /// still null.
        /// </summary>
        public ObservableCollection<Housekeeping> ListaRapporti
        {
            get { return listarapporti; }
            set
            {
                listarapporti = value;
                OnPropertyChanged("ListaRapporti");
            }
        }

        private ObservableCollection<Housekeeping> listarapportiriorganizza;
        public ObservableCollection<Housekeeping> ListaRapportiRiorganizza
        {
            get { return listarapportiriorganizza; }
            set
            {
                listarapportiriorganizza = value;
                OnPropertyChanged("ListaRapportiRiorganizza");
            }
        }
        private ObservableCollection<Annotazioni> listapreparazionecamere;
        /// <summary>
        /// Preparation sheets shown on the preparation page. Add and delete update this collection
        /// locally; merge and new-note operations reload or rebuild it.
        /// </summary>
        public ObservableCollection<Annotazioni> ListaPreparazioneCamere
        {
            get { return listapreparazionecamere; }
            set
            {
                listapreparazionecamere = value;
                OnPropertyChanged("ListaPreparazioneCamere");
            }
        }

        private ObservableCollection<Housekeepingtabelle> listanotegovernante;
        public ObservableCollection<Housekeepingtabelle> ListaNoteGovernante
        {
            get { return listanotegovernante; }
            set
            {
                listanotegovernante = value;
                OnPropertyChanged("ListaNoteGovernante");
            }
        }

        private bool swcalcolo;
        /// <summary>
        /// Passed to the provider as the recalculate flag. RichiamoRapportoPiani sets it to true
        /// and Carica clears it after the first load, so only that first load asks for a
        /// recalculation.
        /// </summary>
        public bool swCalcolo
        {
            get { return swcalcolo; }
            set
            {
                swcalcolo = value;
                OnPropertyChanged("swCalcolo");
            }
        }

        private bool swesclusionestampacamerevuote;
        /// <summary>
        /// Both exclusion switches start as true only when LicenzaUso is "876". Otherwise the user
        /// sets them on the report page.
        /// </summary>
        public bool swEsclusioneStampaCamereVuote
        {
            get { return swesclusionestampacamerevuote; }
            set
            {
                swesclusionestampacamerevuote = value;
                OnPropertyChanged("swEsclusioneStampaCamereVuote");
            }
        }
        private bool swesclusionestampacamerefermata;
        public bool swEsclusioneStampaCamereFermata
        {
            get { return swesclusionestampacamerefermata; }
            set
            {
                swesclusionestampacamerefermata = value;
                OnPropertyChanged("swEsclusioneStampaCamereFermata");
            }
        }

        private bool swstampaperraggruppamento;
        /// <summary>
        /// When true, StampaRapportoPiani prints one report per room grouping instead of per
        /// selected sector.
        /// </summary>
        public bool swStampaPerRaggruppamento
        {
            get { return swstampaperraggruppamento; }
            set
            {
                swstampaperraggruppamento = value;
                OnPropertyChanged("swStampaPerRaggruppamento");
            }
        }
        private bool swstampapreparazionecamere;
        /// <summary>
        /// Consolidated floor report: room rows carry used linen quantities and report totals stay
        /// visible (NascondiTotali "N"). The constructor turns it on when a linen catalogue exists
        /// and the licence is not "22".
        /// </summary>
        public bool swStampaPreparazioneCamere
        {
            get { return swstampapreparazionecamere; }
            set
            {
                swstampapreparazionecamere = value;
                OnPropertyChanged("swStampaPreparazioneCamere");
            }
        }

        // preparazione camere
        private Annotazioni preparazionecorrente;
        /// <summary>
        /// Sheet being edited on the preparation page. swModificabile is true only while a new
        /// sheet is being built, and the save, cancel and delete methods reset both.
        /// </summary>
        public Annotazioni PreparazioneCorrente
        {
            get { return preparazionecorrente; }
            set
            {
                preparazionecorrente = value;
                OnPropertyChanged("PreparazioneCorrente");
            }
        }
        private bool swmodificabile;
        public bool swModificabile
        {
            get { return swmodificabile; }
            set
            {
                swmodificabile = value;
                OnPropertyChanged("swModificabile");
            }
        }

        private Housekeepingtabelle tipobiancheriacorrente;
        public Housekeepingtabelle TipoBiancheriaCorrente
        {
            get { return tipobiancheriacorrente; }
            set
            {
                tipobiancheriacorrente = value;
                OnPropertyChanged("TipoBiancheriaCorrente");
            }
        }
        private int? tipobiancheriacorrentequantita;
        public int? TipoBiancheriaCorrenteQuantita
        {
            get { return tipobiancheriacorrentequantita; }
            set
            {
                tipobiancheriacorrentequantita = value;
                OnPropertyChanged("TipoBiancheriaCorrenteQuantita");
            }
        }
        /// <summary>
        /// Linen entries (Tipo "B") loaded each time the preparation page opens.
        /// HouseKeepingPreparazioneBase draws its rows from it.
        /// </summary>
        public ObservableCollection<Housekeepingtabelle> ListaBiancheria
        {
            get { return listabiancheria; }
            set
            {
                listabiancheria = value;
                OnPropertyChanged("ListaBiancheria");
            }
        }
        private ObservableCollection<Housekeepingtabelle> listabiancheria;

        // stampe biancheria
        private ObservableCollection<Tabelle> listatipistampe;
        /// <summary>
        /// Print kinds: the first letter "S" (synthetic) makes the linen print add up all rooms of
        /// a sector, and "D" (detailed) keeps one row per room.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiStampe
        {
            get { return listatipistampe; }
            set
            {
                listatipistampe = value;
                OnPropertyChanged("ListaTipiStampe");
            }
        }
        private Tabelle tipostampa;
        public Tabelle TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }

        private ObservableCollection<Tabelle> listatipiquantita;
        /// <summary>
        /// "U" adds used quantities net of clean returns; "R" adds dirty returns, and that choice
        /// also forbids end dates after the working day.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiQuantita
        {
            get { return listatipiquantita; }
            set
            {
                listatipiquantita = value;
                OnPropertyChanged("ListaTipiQuantita");
            }
        }
        private Tabelle tipoquantita;
        public Tabelle TipoQuantita
        {
            get { return tipoquantita; }
            set
            {
                tipoquantita = value;
                OnPropertyChanged("TipoQuantita");
            }
        }

        /// <summary>
        /// Separate collection copied from ListaStrutture, so both lists hold the same structure
        /// objects, "Tutte" included.
        /// </summary>
        public ObservableCollection<Strutturericettive> ListaStruttureStampa
        {
            get { return listastrutturestampa; }
            set
            {
                listastrutturestampa = value;
                OnPropertyChanged("ListaStruttureStampa");
            }
        }
        private ObservableCollection<Strutturericettive> listastrutturestampa;

        /// <summary>
        /// Button bar assigned from outside. CreaPannello and every Richiamo method use it, so it
        /// must be set before any of them runs.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        private ObservableCollection<Tabelle> listarisorsefiltro;
        /// <summary>
        /// Resources copied into a new collection with a "Tutte" entry of Id 0 in front. Id 0 turns
        /// the resource filter off.
        /// </summary>
        public ObservableCollection<Tabelle> ListaRisorseFiltro
        {
            get { return listarisorsefiltro; }
            set
            {
                listarisorsefiltro = value;
                OnPropertyChanged("ListaRisorseFiltro");
            }
        }
        private Tabelle risorsafiltro;
        /// <summary>
        /// The only filter setter that checks for a missing view. That lets Mu_Click and
        /// EsciPageInterna set it (even to null) before any LFM list has been loaded. The Nuovo
        /// methods also copy its Id onto new items.
        /// </summary>
        public Tabelle RisorsaFiltro
        {
            get { return risorsafiltro; }
            set
            {
                risorsafiltro = value;
                if (ListaHouseKeepingLFMView != null) ListaHouseKeepingLFMView.Filter = ListaLFMFiltroDati;
                OnPropertyChanged("RisorsaFiltro");
            }
        }

        // accorpa 
        private ObservableCollection<Annotazioni> listaannotazioniaccorpabili;
        /// <summary>
        /// Copies of the other preparation sheets that the merge dialog lists for selection.
        /// </summary>
        public ObservableCollection<Annotazioni> ListaAnnotazioniAccorpabili
        {
            get { return listaannotazioniaccorpabili; }
            set
            {
                listaannotazioniaccorpabili = value;
                OnPropertyChanged("ListaAnnotazioniAccorpabili");
            }
        }

        // configurazione settori
        // la lista dei settori risorse
        private ObservableCollection<Housekeepingsettoririsorse> listasettoririsorse;
        /// <summary>
        /// Every resource-period row of the sector in TabellaCorrente, as loaded from the provider.
        /// </summary>
        public ObservableCollection<Housekeepingsettoririsorse> ListaSettoriRisorse
        {
            get { return listasettoririsorse; }
            set
            {
                listasettoririsorse = value;
                OnPropertyChanged("ListaSettoriRisorse");
            }
        }
        // la lista dei periodi dei settori risorse
        private ObservableCollection<Housekeepingsettoririsorse> listaperiodisettoririsorse;
        /// <summary>
        /// One representative row per distinct DataInizio/DataFine pair, newest period first, used
        /// as the period list.
        /// </summary>
        public ObservableCollection<Housekeepingsettoririsorse> ListaPeriodiSettoriRisorse
        {
            get { return listaperiodisettoririsorse; }
            set
            {
                listaperiodisettoririsorse = value;
                OnPropertyChanged("ListaPeriodiSettoriRisorse");
            }
        }
        // i dati del periodo associato a risorse
        private ObservableCollection<Housekeepingsettoririsorse> listaperiodosettoririsorse;
        /// <summary>
        /// Rows of the period being edited. Adding or removing resources changes this list, and
        /// SalvaSettoriRisorse saves it.
        /// </summary>
        public ObservableCollection<Housekeepingsettoririsorse> ListaPeriodoSettoriRisorse
        {
            get { return listaperiodosettoririsorse; }
            set
            {
                listaperiodosettoririsorse = value;
                OnPropertyChanged("ListaPeriodoSettoriRisorse");
            }
        }

        private Housekeepingsettoririsorse periodosettoririsorsecorrente;
        /// <summary>
        /// Working copy of the period being edited. Its dates are stamped onto every row on save,
        /// and compared with PeriodoSettoriRisorsePrecedente when only the dates change.
        /// </summary>
        public Housekeepingsettoririsorse PeriodoSettoriRisorseCorrente
        {
            get { return periodosettoririsorsecorrente; }
            set
            {
                periodosettoririsorsecorrente = value;
                OnPropertyChanged("PeriodoSettoriRisorseCorrente");
            }
        }
        /// <summary>
        /// Period row picked from ListaPeriodiSettoriRisorse, carrying the dates as stored. It is
        /// null for a new period, and AggiornaPeriodoRisorse and CancellaPeriodoRisorse pass it to
        /// the provider to find the stored rows.
        /// </summary>
        public Housekeepingsettoririsorse PeriodoSettoriRisorsePrecedente { get; set; }
        private ObservableCollection<Risorse> listarisorseselezionabili;
        /// <summary>
        /// Resources the provider offers for the current period. Adding moves an entry from here to
        /// ListaPeriodoSettoriRisorse, and removing moves it back.
        /// </summary>
        public ObservableCollection<Risorse> ListaRisorseSelezionabili
        {
            get { return listarisorseselezionabili; }
            set
            {
                listarisorseselezionabili = value;
                OnPropertyChanged("ListaRisorseSelezionabili");
            }
        }

        // configurazione cameriere
        // la lista dei settori cameriere
        private ObservableCollection<Housekeepingsettoricameriere> listasettoricameriere;
        /// <summary>
        /// Maid assignments of the sector in TabellaCorrente, reloaded after each save or delete.
        /// </summary>
        public ObservableCollection<Housekeepingsettoricameriere> ListaSettoriCameriere
        {
            get { return listasettoricameriere; }
            set
            {
                listasettoricameriere = value;
                OnPropertyChanged("ListaSettoriCameriere");
            }
        }
        private Housekeepingsettoricameriere settoricamerierecorrente;
        public Housekeepingsettoricameriere SettoriCameriereCorrente
        {
            get { return settoricamerierecorrente; }
            set
            {
                settoricamerierecorrente = value;
                OnPropertyChanged("SettoriCameriereCorrente");
            }
        }

        private bool swsettoricameriere;
        /// <summary>
        /// True while an assignment is being created or edited; CaricaDatiSettoriCameriere sets it
        /// back to false.
        /// </summary>
        public bool swSettoriCameriere
        {
            get { return swsettoricameriere; }
            set
            {
                swsettoricameriere = value;
                OnPropertyChanged("swSettoriCameriere");
            }
        }

        /// <summary>
        /// Set by the sector page. Only value 1 makes CaricaDatiSettore load maids and their
        /// assignments.
        /// </summary>
        public int TabItemSelezionato { get; set; }

        private bool swlfmdettagliointerventi;
        /// <summary>
        /// Picks the interventions layout for the maintenance print and is also sent to the
        /// provider query.
        /// </summary>
        public bool swLFMDettaglioInterventi
        {
            get { return swlfmdettagliointerventi; }
            set
            {
                swlfmdettagliointerventi = value;
                OnPropertyChanged("swLFMDettaglioInterventi");
            }
        }
        #endregion
        public HouseKeepingVVM(HouseKeepingProvider provider)
        {

            // The porter flag is read first because the timer decision at the end of the
            // constructor depends on it.
            this.provider = provider;
            swFacchino = provider.LeggiDatiTecnico();

            //Comandi
            HouseKeepingCaricaDatiCommand = new DelegateCommand(o => HouseKeepingCarica(), o => true);
            // Commands bind to private methods; the Can predicates are evaluated on the current
            // selection each time the command queries whether it can run.
            HouseKeepingTabelleNuovoCommand = new DelegateCommand(o => HouseKeepingTabelleNuovo(), o => true);
            HouseKeepingTabelleAggiornaCommand = new DelegateCommand(o => HouseKeepingTabelleAggiorna(), o => HouseKeepingTabelleAggiornaCan());
            HouseKeepingTabelleCancellaCommand = new DelegateCommand(o => HouseKeepingTabelleCancella(), o => HouseKeepingTabelleCancellaCan());
            HouseKeepingLostFoundNuovoCommand = new DelegateCommand(o => HouseKeepingLostFoundNuovo(), o => true);
            HouseKeepingLostFoundAggiornaChiudiCommand = new DelegateCommand(o => HouseKeepingLostFoundAggiornaChiudi(), o => HouseKeepingLostFoundAggiornaChiudiCan());
            HouseKeepingLostFoundCancellaCommand = new DelegateCommand(o => HouseKeepingLostFoundCancella(), o => HouseKeepingLostFoundCancellaCan());
            HouseKeepingManutenzioneNuovoCommand = new DelegateCommand(o => HouseKeepingManutenzioneNuovo(), o => true);
            HouseKeepingManutenzioneStampaCommand = new DelegateCommand(o => HouseKeepingManutenzioneStampa(), o => true);
            HouseKeepingManutenzioneAggiornaChiudiCommand = new DelegateCommand(o => HouseKeepingManutenzioneAggiornaChiudi(), o => HouseKeepingManutenzioneAggiornaChiudiCan());
            HouseKeepingManutenzioneCancellaCommand = new DelegateCommand(o => HouseKeepingManutenzioneCancella(), o => HouseKeepingManutenzioneCancellaCan());
            HouseKeepingFacchiniNuovoCommand = new DelegateCommand(o => HouseKeepingFacchiniNuovo(), o => true);
            HouseKeepingFacchiniStampaCommand = new DelegateCommand(o => HouseKeepingFacchiniStampa(), o => true);
            HouseKeepingFacchiniAggiornaCommand = new DelegateCommand(o => HouseKeepingFacchiniAggiorna(), o => HouseKeepingFacchiniAggiornaCan());
            HouseKeepingFacchiniCancellaCommand = new DelegateCommand(o => HouseKeepingFacchiniCancella(), o => HouseKeepingFacchiniCancellaCan());
            EsciPageCommand = new DelegateCommand(o => EsciPage(), o => true);
            EsciPageInternaCommand = new DelegateCommand(o => EsciPageInterna(), o => true);
            HouseKeepingBiancheriaStampaCommand= new DelegateCommand(o => HouseKeepingBiancheriaStampa(), o => true);


            // The shared lookup holder must exist before the working date and lists below are
            // attached to it.
            HKGestioneCorrente = new HouseKeepingGestione();
            //imposto data di lavoro
            HKGestioneCorrente.DataLavoro = VarieHotel.GetObviTix().DataLavoro;

            // lista risorse
            HKGestioneCorrente.ListaRisorse = provider.CaricaListaRisorse();
            // The new collection copies the resources, so inserting the "Tutte" row changes only
            // the filter list and not HKGestioneCorrente.ListaRisorse.
            ListaRisorseFiltro = new ObservableCollection<Tabelle>(HKGestioneCorrente.ListaRisorse);
            ListaRisorseFiltro.Insert(0, new Tabelle() { Id = 0, Descrizione = "Tutte" });

            // lista tecnici
            HKGestioneCorrente.ListaTecnici = provider.CaricaListaTecnici();

            // tipi tabelle
            ListaTipiTabelle = new ObservableCollection<Tabelle>();
            // Codes shown in the table-type selector. TipoTabella and the Tipo of each entry hold
            // one of these codes.
            ListaTipiTabelle.Add(new Tabelle() { Codice = "B", Descrizione = "Biancheria" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "M", Descrizione = "Manutenzione" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "N", Descrizione = "Note governante" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TC", Descrizione = "Tipi cambio" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "S", Descrizione = "Settori" });

            // tipi di eccezioni
            ListaTipiEccezione = new ObservableCollection<Tabelle>();
            ListaTipiEccezione.Add(new Tabelle() { Codice = null, Descrizione = "" });
            ListaTipiEccezione.Add(new Tabelle() { Codice = "P", Descrizione = "PIANO" });
            ListaTipiEccezione.Add(new Tabelle() { Codice = "R", Descrizione = "RAGGR." });

            // filtri lost&found
            ListaLFMStato = new ObservableCollection<Tabelle>();
            ListaLFMStato.Add(new Tabelle() { Codice = "A", Descrizione = "Aperte" });
            ListaLFMStato.Add(new Tabelle() { Codice = "C", Descrizione = "Chiuse" });
            ListaLFMStato.Add(new Tabelle() { Codice = "T", Descrizione = "Tutte" });

            // tipi intervento manutenzione
            HKGestioneCorrente.ListaTipiIntervento = new ObservableCollection<Tabelle>();
            // The two intervention types offered in the maintenance intervention dialog.
            HKGestioneCorrente.ListaTipiIntervento.Add(new Tabelle() { Codice = "C", Descrizione = "CHIUSURA" });
            HKGestioneCorrente.ListaTipiIntervento.Add(new Tabelle() { Codice = "I", Descrizione = "INTERVENTO" });

            // Only technician entries with IdTabella 2 go into the filter, while
            // HKGestioneCorrente.ListaTecnici keeps the full list.
            ListaTecniciFiltro = new ObservableCollection<Tabelle>(provider.CaricaListaTecnici().Where(x => x.IdTabella == 2));
            ListaTecniciFiltro.Insert(0, new Tabelle() { Id = 0, Descrizione = "TUTTI" });

            // Porters for the intervention dialog are held in HKGestioneCorrente; the filter list
            // below comes from a separate provider call.
            HKGestioneCorrente.ListaFacchini = provider.CaricaListaFacchini();
            ListaFacchiniFiltro = provider.CaricaListaFacchini();
            ListaFacchiniFiltro.Insert(0, new Tabelle() { Id = 0, Descrizione = "TUTTI" });

            // gestione sesso
            ListaSesso = GestoreTabelle.GetTabelle("SESSO");

            // gestione strutture ricettive
            ListaStrutture = provider.CaricaStrutture();
            // "Tutte" is inserted into ListaStrutture itself, so every later copy of that list,
            // including ListaStruttureStampa, starts with it.
            ListaStrutture.Insert(0, new Strutturericettive() { Id = 0, Descrizione = "Tutte" });
            ListaStruttureStampa = new ObservableCollection<Strutturericettive>(ListaStrutture);
            // Set here so that HouseKeepingCarica, run by the timer or the load command, always
            // finds a structure.
            StrutturaFiltro = ListaStruttureStampa.First();


            // gestione tipi calcolo
            ListaTipiCalcolo = new ObservableCollection<Tabelle>();
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "C", Descrizione = "Rapporto piani" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "R", Descrizione = "Ripasso serale(Couverture)" });
            // Defaults for the report kind, room filter, quantity kind and linen print kind all
            // point at the first entry, so none of the Codice reads below meets a null selection.
            TipoCalcolo = ListaTipiCalcolo.First();

            // gestione tipi filtro
            ListaTipiFiltro = new ObservableCollection<Tabelle>();
            ListaTipiFiltro.Add(new Tabelle() { Codice = "", Descrizione = "Tutto" });
            ListaTipiFiltro.Add(new Tabelle() { Codice = "C", Descrizione = "Rapporto piani" });
            ListaTipiFiltro.Add(new Tabelle() { Codice = "R", Descrizione = "Ripasso serale(Couverture)" });
            // TipoFiltro needs a value before the timer starts, because HouseKeepingCarica passes
            // its code.
            TipoFiltro = ListaTipiFiltro.First();

            // gestione stampa biancheria
            ListaTipiQuantita = new ObservableCollection<Tabelle>();
            ListaTipiQuantita.Add(new Tabelle() { Codice = "U", Descrizione = "Utilizzata" });
            ListaTipiQuantita.Add(new Tabelle() { Codice = "R", Descrizione = "Ritirata sporca" });
            TipoQuantita = ListaTipiQuantita.First();

            ListaTipiStampe = new ObservableCollection<Tabelle>();
            // The first letter of each code (S or D) drives the aggregation in
            // HouseKeepingBiancheriaStampa; the full code picks the report layout.
            ListaTipiStampe.Add(new Tabelle() { Codice = "SD", Descrizione = "Sintetica x data" });
            ListaTipiStampe.Add(new Tabelle() { Codice = "SC", Descrizione = "Sintetica x cameriera" });
            ListaTipiStampe.Add(new Tabelle() { Codice = "DD", Descrizione = "Dettagliata x data" });
            ListaTipiStampe.Add(new Tabelle() { Codice = "DC", Descrizione = "Dettagliata x cameriera" });
            TipoStampa = ListaTipiStampe.First();


            // gestione preparazione camere
            ListaPreparazioneCamere = this.provider.GetPreparazioneCamere();

            // note governante
            ListaNoteGovernante = this.provider.GetNoteGovernante();

            // imposto la stampa del rapporto piani consolidato (con la qta utilizzata della biancheria) se ci sono dati di biancheria nel rapporto piani
            if (provider.CaricaBiancheria().Count() != 0 && InfoGlobali.LicenzaUso != "22") swStampaPreparazioneCamere = true;

            //setto le impostazioni specifiche del cliente
            if (InfoGlobali.LicenzaUso == "876")
            {
                // Licence value "876" starts with both print exclusions switched on; the user can
                // still change them.
                swEsclusioneStampaCamereFermata = true;
                swEsclusioneStampaCamereVuote = true;
            }

            // per mettere in controllo la pagina
            // faccio partire il timer della pannellina
            if (!swFacchino) ImpostaTimer();

            // mercati
            ListaMercatiStampa = provider.CaricaMercati();

        }
        private void ImpostaTimer()
        {
            // Creates a new timer each call; the tick handler reloads the room list.
            RefreshTimer = new DispatcherTimer();
            // 30 seconds between reloads.
            RefreshTimer.Interval = new TimeSpan(0, 0, 30);
            RefreshTimer.Tick += new EventHandler(refreshtimer_Tick);
            // Stop before Start makes the 30-second count begin from this call.
            RefreshTimer.Stop();
            RefreshTimer.Start();

        }
        public void ChiudiTimer()
        {
            // Turning IsEnabled off stops further ticks before the reference is dropped, and the
            // null check lets this run for porters, who never had a timer.
            if (RefreshTimer != null)
            {
                RefreshTimer.IsEnabled = false;
                RefreshTimer = null;
            }
        }
        /// <summary>
        /// Aggiorna la view dando un comando update ogni X secondi.
        /// </summary>
        /// <param name="sender">Il timer</param>
        /// <param name="e">Gli argomenti dell'evento</param>
        private void refreshtimer_Tick(object sender, EventArgs e)
        {
            // DispatcherTimer raises Tick on the UI thread, so the reload can replace the bound
            // HouseKeepingLista directly.
            HouseKeepingCarica();
        }
        /// <summary>
        /// Crea i bottoni,Tabelle, Prep camere, Cameriere, Lost & Found, Manutenzione,Rapporto piani e Stampe biancheria .
        /// </summary>
        public void CreaPannello()
        {
            // Rebuilds the button bar each time it is called: the panel is emptied and shown, the
            // highlighted button is cleared, then the nine buttons are added in display order,
            // each bound to its Richiamo method. Mu_Click later sets BottoneAttivo to the same
            // captions used here.
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Gestione", RichiamoGestione);
            Pannello.AggiungiBottone("Tabelle", RichiamoGestioneTabelle);
            Pannello.AggiungiBottone("Prep. camere", RichiamoGestionePreparazioni);
            Pannello.AggiungiBottone("Cameriere", RichiamoGestioneCameriere);
            Pannello.AggiungiBottone("Lost & Found", RichiamoGestioneLostFound);
            Pannello.AggiungiBottone("Manutenzione", RichiamoGestioneManutenzione);
            Pannello.AggiungiBottone("Facchini", RichiamoGestioneFacchini);
            Pannello.AggiungiBottone("Rapporto piani", RichiamoRapportoPiani);
            Pannello.AggiungiBottone("Stampe biancheria", RichiamoGestioneBiancheriaStampa);
        }
        private void RichiamoGestione()
        {
            // The main status page loads no data here and keeps the panel visible. Its list comes
            // from the load command and the timer.
            InfoPage.VediPage<UCHouseKeepingVisualizza>(ListaUC, this);
        }

        #region FILTRI VARI
        /// <summary>
        /// Filtro per le view delle Tabelle innestabili.
        /// </summary>
        /// <param name="item"></param>
        /// <returns></returns>
        private bool ListaTabelleFiltroDati(object item)
        {
            // Filter predicate for ListaTabelleView. A row whose cast gives null is hidden. With
            // an empty TipoTabella every row shows; with TipoTabella "TC", an entry of type "B"
            // returns false.
            Housekeepingtabelle iitem = (Housekeepingtabelle)item;
            if (iitem == null)
                return false;

            if (!string.IsNullOrEmpty(TipoTabella))
            {
                if (iitem.Tipo != TipoTabella)
                    return false;
            }
            return true;
        }
        #endregion
        /// <summary>
        /// Carica la view collection del gestionale
        /// </summary>
        public void HouseKeepingCarica()
        {
            // Reloads the room list for the working date, the chosen structure (Id 0 for all) and
            // the chosen report-kind code (empty for all).
            HouseKeepingLista = provider.CaricaListaHouseKeeping(HKGestioneCorrente.DataLavoro, StrutturaFiltro.Id, TipoFiltro.Codice);
        }
        /// <summary>
        /// Crea il menu per lo stato delle camere.
        /// </summary>
        /// <param name="sender"></param>
        public void CreaContextMenuRisorsa(object sender)
        {
            // The menu is built when the room button is clicked and attached to that button. The
            // room comes from the button's DataContext; a button with any other context gets no
            // menu.
            Housekeeping hk = (sender as Button).DataContext as Housekeeping;
            if (hk == null) return;

            ContextMenu cmenu = new ContextMenu();
            // The first three entries are always offered; the separator divides them from the
            // state entries added below.
            cmenu.Items.Add(CreaMenu(hk, "Biancheria"));
            cmenu.Items.Add(CreaMenu(hk, "Lost&Found"));
            cmenu.Items.Add(CreaMenu(hk, "Manutenzione"));
            cmenu.Items.Add(new Separator());

            // At most one next-state entry is offered, chosen from the current state: Inizio
            // offers "Fine", DaFare offers "Non disturbare", NonDisturbare offers "Da fare", and
            // Fine offers nothing.
            switch (hk.StatoHouseKeeping)
            {
                case StatoHousekeeping.Inizio:
                    cmenu.Items.Add(CreaMenu(hk, "Fine"));
                    break;

                case StatoHousekeeping.Fine:
                    break;

                case StatoHousekeeping.DaFare:
                    cmenu.Items.Add(CreaMenu(hk, "Non disturbare"));
                    break;

                case StatoHousekeeping.NonDisturbare:
                    cmenu.Items.Add(CreaMenu(hk, "Da fare"));
                    break;
            }
            // "Non rifatta" appears only when the room is not already flagged and has a detail row
            // of type "CB".
            if (!hk.PCswNonRifatta.GetValueOrDefault() && hk.ListaDettaglio.FirstOrDefault(x => x.Tipo == "CB") != null)
            {
                cmenu.Items.Add(new Separator());
                cmenu.Items.Add(CreaMenu(hk, "Non rifatta"));
            }

            (sender as Button).ContextMenu = cmenu;
        }
        /// <summary>
        /// The room rides in Tag, so one shared click handler can serve every menu on every room
        /// button.
        /// </summary>
        private MenuItem CreaMenu(Housekeeping hk, string descrizione)
        {
            MenuItem mu = new MenuItem();

            mu = new MenuItem();
            mu.Header = descrizione;
            mu.Tag = hk;
            mu.Click += Mu_Click;
            return mu;
        }
        /// <summary>
        /// Dispatches on the header text, so any caption changed in CreaContextMenuRisorsa must be
        /// changed in these comparisons too. Any caption not matched here (the state entries) falls
        /// to the final branch.
        /// </summary>
        private void Mu_Click(object sender, RoutedEventArgs e)
        {
            MenuItem mu = sender as MenuItem;
            Housekeeping hk = mu.Tag as Housekeeping;

            if (mu.Header.ToString() == "Biancheria")
            {
                HouseKeepingCorrente = hk;
                ObservableCollection<Housekeepingdettaglio> listadettagliocarrello = new ObservableCollection<Housekeepingdettaglio>();
                // Loads the room's "CB" detail into HouseKeepingDettaglioCorrente before the modal
                // linen dialog opens on this view model.
                HouseKeepingDettaglioCorrente = provider.CaricaHouseKeepingDettaglioCB(hk.Id);
                WPFHouseKeepingBiancheriaModifica wm = new WPFHouseKeepingBiancheriaModifica(this);
                wm.ShowDialog();
            }
            else if (mu.Header.ToString() == "Manutenzione")
            {
                // The resource filter is set before the list loads; the load then creates the view
                // and its LFMStato assignment applies the filter including this resource.
                // BottoneAttivo gets the same caption the panel button uses.
                if (hk.IdRisorsa.HasValue) RisorsaFiltro = ListaRisorseFiltro.FirstOrDefault(x => x.Id == hk.IdRisorsa);
                RichiamoGestioneManutenzione();
                Pannello.BottoneAttivo = "Manutenzione";
            }
            else if (mu.Header.ToString() == "Lost&Found")
            {
                if (hk.IdRisorsa.HasValue) RisorsaFiltro = ListaRisorseFiltro.FirstOrDefault(x => x.Id == hk.IdRisorsa);
                RichiamoGestioneLostFound();
                // The caption must match the panel label exactly, spaces included ("Lost &
                // Found").
                Pannello.BottoneAttivo = "Lost & Found";
            }
            else if (mu.Header.ToString() == "Non rifatta")
            {
                // Only the flag is updated; the room list is not reloaded on this branch.
                provider.AggiornaNonRifatta(hk.Id);
            }
            else
            {
                // The clicked caption is ignored here; the new state follows from the current one.
                // Example: a room in DaFare shows "Non disturbare", and clicking it sends 'N';
                // clicking again later (now NonDisturbare) sends 'A'.
                switch (hk.StatoHouseKeeping)
                {
                    case StatoHousekeeping.DaFare:
                        provider.AggiornaStatoHouseKeeping(hk, 'N'); //Non disturbare
                        break;

                    case StatoHousekeeping.NonDisturbare:
                    case StatoHousekeeping.Occupata:
                        provider.AggiornaStatoHouseKeeping(hk, 'A'); //Da fare
                        break;

                    case StatoHousekeeping.Inizio:
                        provider.AggiornaStatoHouseKeeping(hk, 'C'); //Conclusa
                        break;

                    case StatoHousekeeping.Fine:
                        break;
                }
                // Reloading the list is what makes the new state visible on the room buttons.
                HouseKeepingCarica();
            }
        }
        public void HouseKeepingBiancheriaAggiorna()
        {
            // Saves the edited linen detail together with its room record, both set by Mu_Click.
            provider.HouseKeepingBiancheriaAggiorna(HouseKeepingDettaglioCorrente, HouseKeepingCorrente);
        }
        public void HouseKeepingBiancheriaCancella()
        {
            // The default button is No, so pressing Enter on the prompt cancels the delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }

            provider.HouseKeepingBiancheriaCancella(HouseKeepingDettaglioCorrente.Id);
        }
        #region TABELLE

        private void RichiamoGestioneTabelle()
        {
            // Data is loaded before the page is shown, so the page opens already filtered.
            HouseKeepingTabelleCarica();
            InfoPage.VediPage<UCHouseKeepingTabelleVisualizza>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Acquisice la lista delle Tabelle.
        /// </summary>
        private void HouseKeepingTabelleCarica()
        {
            ListaTabelle = provider.CaricaListaHouseKeepingTabelle();
            // A fresh view is needed because ListaTabelle was just replaced, and the old view
            // still points at the previous collection.
            ListaTabelleView = CollectionViewSource.GetDefaultView(ListaTabelle);
            
            // When TipoTabella is empty, the first code ("B") is assigned, and its setter already
            // applies the filter. The explicit assignment below covers the case where TipoTabella
            // was already set, so the setter did not run.
            if (string.IsNullOrEmpty(TipoTabella)) TipoTabella = ListaTipiTabelle.FirstOrDefault().Codice;
            ListaTabelleView.Filter = ListaTabelleFiltroDati;

        }
        /// <summary>
        /// Vai a <see cref="UCHouseKeepingTabella"/>.
        /// </summary>
        public void VediPageTabella()
        {
            // Nothing happens without a selected entry.
            if (TabellaCorrente == null) return;
            InfoPage.VediPage<UCHouseKeepingTabella>(ListaUC, this);
        }
        /// <summary>
        /// Crea un nuovo <see cref="Housekeepingtabelle"/> e poi vai a <see cref="UCHouseKeepingTabella"/>.
        /// </summary>
        private void HouseKeepingTabelleNuovo()
        {
            // A new entry takes the type currently filtered, or the first type when no filter is
            // set, so it shows up in the list the user was viewing.
            TabellaCorrente = new Housekeepingtabelle();
            if (!string.IsNullOrEmpty(TipoTabella)) TabellaCorrente.Tipo = TipoTabella;
            else TabellaCorrente.Tipo = ListaTipiTabelle.FirstOrDefault().Codice;
            InfoPage.VediPage<UCHouseKeepingTabella>(ListaUC, this);
        }
        /// <summary>
        /// Controllo per l'aggiornamento <see cref="HouseKeepingTabelleAggiorna"/>.
        /// </summary>
        /// <returns></returns>
        private bool HouseKeepingTabelleAggiornaCan()
        {
            // Saving needs a non-empty description.
            return (TabellaCorrente != null && !string.IsNullOrEmpty(TabellaCorrente.Descrizione));
        }
        /// <summary>
        /// Aggiorna o crea un <see cref="Housekeepingtabelle"/>.
        /// </summary>
        private void HouseKeepingTabelleAggiorna()
        {
            // Saves, reloads so the list shows the change, then returns to the list page.
            provider.HouseKeepingTabelleAggiorna(TabellaCorrente);
            HouseKeepingTabelleCarica();
            EsciPage();
        }
        /// <summary>
        /// Controllo per la cancellazione <see cref="HouseKeepingTabelleCancella"/>.
        /// </summary>
        /// <returns></returns>
        private bool HouseKeepingTabelleCancellaCan()
        {
            // Only entries that already have a stored Id (not null or zero) can be deleted.
            return (TabellaCorrente != null && !TabellaCorrente.Id.IsNullOrZero());
        }
        /// <summary>
        /// Cancella un <see cref="Housekeepingtabelle"/>.
        /// </summary>
        private void HouseKeepingTabelleCancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }

            // Same reload-then-return order as the save.
            provider.HouseKeepingTabelleCancella(TabellaCorrente);
            HouseKeepingTabelleCarica();
            EsciPage();
        }
        #endregion

        #region CAMERIERE
        /// <summary>
        /// Vai a <see cref="UCHouseKeepingCameriereVisualizza"/>
        /// </summary>
        private void RichiamoGestioneCameriere()
        {
            // Loads maids before showing the list page, then hides the button bar.
            HouseKeepingCameriereCarica();
            InfoPage.VediPage<UCHouseKeepingCameriereVisualizza>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }
        /// <summary>
        /// Carica le Cameriere.
        /// </summary>
        internal void HouseKeepingCameriereCarica()
        {
            ListaCameriere = provider.CaricaListaHouseKeepingCameriere();
        }
        /// <summary>
        /// Se <see cref="CamerieraCorrente"/> diverso da null vai a <see cref="UCHouseKeepingCameriera"/> 
        /// </summary>
        public void VediPageCameriera()
        {
            // The editable flag is cleared after the page is pushed, for an existing maid.
            if (CamerieraCorrente == null) return;
            InfoPage.VediPage<UCHouseKeepingCameriera>(ListaUC, this);
            swCPModificabile = false;
        }
        /// <summary>
        /// Crea un <see cref="Cameriere"/> e poi vai alla pagina <see cref="UCHouseKeepingCameriera"/>
        /// </summary>
        internal void HouseKeepingCameriereNuovo()
        {
            // A new maid gets an empty Anagrafica with sex "F" so the personal-data fields have an
            // object to bind to.
            CamerieraCorrente = new Cameriere();
            CamerieraCorrente.Anagrafica = new Anagrafica();
            CamerieraCorrente.Anagrafica.Sesso = "F";
            InfoPage.VediPage<UCHouseKeepingCameriera>(ListaUC, this);
        }
        /// <summary>
        /// Aggiorna un <see cref="Cameriere"/> funziona anche per le creazioni causa clone.
        /// </summary>
        internal void HouseKeepingCameriereAggiorna()
        {
            // The same provider call serves both new and existing maids.
            provider.HouseKeepingCameriereAggiorna(CamerieraCorrente);
        }
        /// <summary>
        /// Cancella un <see cref="Cameriere"/>.
        /// </summary>
        internal void HouseKeepingCameriereCancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }

            // After the delete the list is reloaded and the view returns to the previous page.
            provider.HouseKeepingCameriereCancella(CamerieraCorrente);
            HouseKeepingCameriereCarica();
            EsciPageInterna();
        }
        #endregion

        #region PREPARAZIONI
        /// <summary>
        /// Crea una view collection <see cref="UCHouseKeepingPreparazioni"/>
        /// </summary>
        private void RichiamoGestionePreparazioni()
        {
            // Linen types are read again from the table list, keeping only type "B". The selection
            // is reset and editing is off, so the page opens with nothing in edit.
            ListaBiancheria = new ObservableCollection<Housekeepingtabelle>(provider.CaricaListaHouseKeepingTabelle().Where(x => x.Tipo == "B"));
            PreparazioneCorrente = null;
            swModificabile = false;
            InfoPage.VediPage<UCHouseKeepingPreparazioni>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }

        internal void HouseKeepingPreparazioneNuovo()
        {
            // A new sheet is stamped with Modulo 6 and Tipo "PC", with an empty item list that the
            // editor and HouseKeepingPreparazioneBase fill.
            PreparazioneCorrente = new Annotazioni();
            PreparazioneCorrente.Modulo = 6;
            PreparazioneCorrente.Tipo = "PC";
            PreparazioneCorrente.AnnotazioniPreparazioneCamere = new ObservableCollection<Annotazionipreparazionecamere>();
            swModificabile = true;

        }
        internal void HouseKeepingPreparazioneAggiorna()
        {
            // A new sheet (Id 0) is appended to the shown list before saving; an existing one is
            // already in it.
            if (PreparazioneCorrente.Id == 0) ListaPreparazioneCamere.Add(PreparazioneCorrente);
            // After saving, the selection is cleared and editing is switched off.
            provider.HouseKeepingPreparazioneAggiorna(PreparazioneCorrente);
            PreparazioneCorrente = new Annotazioni();
            PreparazioneCorrente = null;
            swModificabile = false;

        }
        internal void HouseKeepingPreparazioneCancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }
            // An unsaved sheet (Id 0) is only removed from the list; a stored one is also deleted
            // through the provider.
            if (PreparazioneCorrente.Id != 0) provider.HouseKeepingPreparazioneCancella(PreparazioneCorrente);
            ListaPreparazioneCamere.Remove(PreparazioneCorrente);
            PreparazioneCorrente = null;
            swModificabile = false;
        }
        public void HouseKeepingPreparazioneAccorpa()
        {
            ListaAnnotazioniAccorpabili = new ObservableCollection<Annotazioni>();
            // Every other sheet is offered; the current one is excluded by Id. Each is copied into
            // a new Annotazioni, so the Selezionato ticks made in the dialog land on the copies
            // and not on ListaPreparazioneCamere's items.
            foreach (var item in ListaPreparazioneCamere.Where(x => x.Id != PreparazioneCorrente.Id))
            {
                Annotazioni clone = new Annotazioni();
                Libreria.GestioneDB.CopiaProprieta(item, clone);
                ListaAnnotazioniAccorpabili.Add(clone);
            }

            WPFAnnotazioniAccorpa wa = new WPFAnnotazioniAccorpa(this);
            wa.ShowDialog();
            // With nothing ticked the method stops without asking for confirmation.
            if (ListaAnnotazioniAccorpabili.Count(x => x.Selezionato) == 0) return;
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel) return;
            Mouse.OverrideCursor = Cursors.Wait;
            // Each ticked sheet is merged into the current one by Id. The list is then reloaded
            // from the provider instead of being patched locally.
            foreach (var item in ListaAnnotazioniAccorpabili.Where(x => x.Selezionato))
                provider.AccorpaPreparazione(item.Id, PreparazioneCorrente.Id);
            ListaPreparazioneCamere = provider.GetPreparazioneCamere();
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Operazione Completata");
        }
        public void HouseKeepingPreparazioneBase()
        {
            // Adds one row per linen type whose swCambio is null or false, skipping types the
            // sheet already has. Running it twice therefore adds nothing new: with types 1, 2 and
            // 3 where sheet already has 2, only 1 and 3 are added.
            foreach (Housekeepingtabelle itembiancheria in ListaBiancheria.Where(x => x.swCambio == null || x.swCambio == false))
            {
                if (PreparazioneCorrente.AnnotazioniPreparazioneCamere.FirstOrDefault(x => x.IdHousekeppingtabelle == itembiancheria.Id) == null)
                {
                    Annotazionipreparazionecamere accamere = new Annotazionipreparazionecamere();
                    accamere.IdHousekeppingtabelle = itembiancheria.Id;
                    accamere.Descrizione = itembiancheria.Descrizione;
                    PreparazioneCorrente.AnnotazioniPreparazioneCamere.Add(accamere);
                }
            }

        }
        #endregion

        #region DEFAULT CAMERE
        internal void VediPageDefaultCamere()
        {
            // The first structure is the "Tutte" entry (Id 0) that the constructor inserts.
            StrutturaFiltro = ListaStrutture.FirstOrDefault();
            InfoPage.VediPage<UCHouseKeepingDefaultCamere>(ListaUC, this);
        }
        internal void CaricaCamereDefault()
        {
            // Loads the rooms of the chosen structure for editing their default settings.
            ListaCamere = provider.GetCamere(StrutturaFiltro.Id);
        }
        internal void AggiornaCamereDefault()
        {
            // Saves the whole room list in one call.
            provider.AggiornaCamereDefault(ListaCamere);
        }
        #endregion

        #region GESTIONE LOST & FOUND

        /// <summary>
        /// Se la <see cref="LFMCorrente"/> diversa da  null vai alla pagina <see cref="UCHouseKeepingLostFound"/>
        /// </summary>
        public void VediPageLostFound()
        {
            if (LFMCorrente == null) return;

            // An existing item gets the "C_hiudi" caption, so the save command closes it instead
            // of inserting it. The underscore marks the WPF access key.
            LFMCorrente.BtnAggiornaChiudi = "C_hiudi";

            InfoPage.VediPage<UCHouseKeepingLostFound>(ListaUC, this);
        }
        /// <summary>
        /// Crea una view collection <see cref="UCHouseKeepingLostFoundVisualizza"/>
        /// </summary>
        private void RichiamoGestioneLostFound()
        {
            HouseKeepingLostFoundCarica();
            InfoPage.VediPage<UCHouseKeepingLostFoundVisualizza>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }
        /// <summary>
        /// Carica la lista di <see cref="Housekeeping"/> passando come parametro "L"
        /// </summary>
        private void HouseKeepingLostFoundCarica()
        {
            // "L" selects lost-and-found entries. The view is created before LFMStato is set,
            // because that setter applies the filter to the view.
            ListaHouseKeepingLFM = provider.CaricaListaHouseKeepingLFM("L");
            ListaHouseKeepingLFMView = CollectionViewSource.GetDefaultView(ListaHouseKeepingLFM);
            LFMStato = "A";
        }
        /// <summary>
        /// Crea un <see cref="Housekeeping"/>Tipo 'L' nuovo del tecnico utente.
        /// </summary>
        private void HouseKeepingLostFoundNuovo()
        {
            // A new item takes the current technician from InfoGlobali and the resource from the
            // filter when one is set. The "_Aggiorna" caption marks it as new for the save
            // command.
            LFMCorrente = new Housekeeping();
            LFMCorrente.Tipo = "L";
            LFMCorrente.IdTecnico = InfoGlobali.TecnicoUtente;
            if (RisorsaFiltro != null) LFMCorrente.IdRisorsa = RisorsaFiltro.Id;

            LFMCorrente.BtnAggiornaChiudi = "_Aggiorna";

            InfoPage.VediPage<UCHouseKeepingLostFound>(ListaUC, this);
        }
        private bool HouseKeepingLostFoundAggiornaChiudiCan()
        {
            // Enabled only with a resource chosen (Id not null or zero) and a non-empty
            // description.
            return (LFMCorrente != null && !(LFMCorrente.IdRisorsa.IsNullOrZero()) && !string.IsNullOrEmpty(LFMCorrente.Descrizione));
        }
        /// <summary>
        /// Se <see cref="LFMCorrente"/> == "_Aggiorna" <see cref="Housekeeping"/>.Stato = "A".
        /// Se <see cref="LFMCorrente"/> == "C_hiudi" <see cref="Housekeeping"/>.Stato = "C".
        /// </summary>
        private void HouseKeepingLostFoundAggiornaChiudi()
        {
            // The caption decides the target state: "_Aggiorna" (new item) stores state "A"; any
            // other caption closes with "C".
            string stato = "C";
            if (LFMCorrente.BtnAggiornaChiudi == "_Aggiorna") stato = "A";
            HouseKeepingLostFoundStato(stato);
        }
        private bool HouseKeepingLostFoundCancellaCan()
        {
            return (LFMCorrente != null && !LFMCorrente.Id.IsNullOrZero());
        }
        private void HouseKeepingLostFoundCancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }
            // Deletion is done as a status change to "E" rather than a row removal.
            HouseKeepingLostFoundStato("E");
        }
        /// <summary>
        /// Uso per aggiornare lo stato del <see cref="Housekeeping"/>"L"
        /// </summary>
        /// <param name="stato"></param>
        private void HouseKeepingLostFoundStato(string stato)
        {
            LFMCorrente.Stato = stato;
            // State "A" means a new item and goes to the insert call; "C" and "E" go to the status
            // update. Either way the list is reloaded and the view returns to the previous page.
            if (stato == "A") provider.HouseKeepingLFMAggiungi(LFMCorrente);
            else provider.HouseKeepingLFMStato(LFMCorrente);

            HouseKeepingLostFoundCarica();
            EsciPageInterna();
        }
        #endregion

        #region GESTIONE MANUTENZIONE

        private void RichiamoGestioneManutenzione()
        {
            HouseKeepingManutezioneCarica();
            InfoPage.VediPage<UCHouseKeepingManutenzioneVisualizza>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }
        private void HouseKeepingManutezioneCarica()
        {
            // Same sequence as the lost-and-found load, for entries of type "M".
            ListaHouseKeepingLFM = provider.CaricaListaHouseKeepingLFM("M");
            ListaHouseKeepingLFMView = CollectionViewSource.GetDefaultView(ListaHouseKeepingLFM);
            LFMStato = "A";
        }

        public void VediPageManutenzione()
        {
            if (LFMCorrente == null) return;

            // Existing maintenance items also get the closing caption; closing them then goes
            // through the intervention dialog.
            LFMCorrente.BtnAggiornaChiudi = "C_hiudi";

            InfoPage.VediPage<UCHouseKeepingManutenzione>(ListaUC, this);
        }

        private void HouseKeepingManutenzioneNuovo()
        {
            LFMCorrente = new Housekeeping();
            LFMCorrente.Tipo = "M";
            LFMCorrente.IdTecnico = InfoGlobali.TecnicoUtente;
            // The technician falls back to the first entry of ListaTecnici when the current user
            // has none or is not in that list. First() therefore needs at least one technician.
            if (LFMCorrente.IdTecnico.IsNullOrZero() || HKGestioneCorrente.ListaTecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente) == null)
                LFMCorrente.IdTecnico = HKGestioneCorrente.ListaTecnici.First().Id;
            LFMCorrente.BtnAggiornaChiudi = "_Aggiorna";
            if (RisorsaFiltro != null) LFMCorrente.IdRisorsa = RisorsaFiltro.Id;

            InfoPage.VediPage<UCHouseKeepingManutenzione>(ListaUC, this);
        }
        private void HouseKeepingManutenzioneStampa()
        {
            // The print asks the provider with the filter values rather than using the rows on
            // screen.
            ObservableCollection<Housekeepingmanutenzionistampa> listamanutenzionistampa = provider.CaricaListaHouseKeepingManutenzioni(TecnicoFiltro, LFMStato, LFMDallaData, LFMAllaData, swLFMDettaglioInterventi);

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport pp = new ParametriReport();
            pp.Nome = "Intestazione";
            pp.Valore = "Elenco manutenzioni";
            // The heading grows with each active filter. Example: state "C", both dates and a
            // technician give "Elenco manutenzioni chiuse dal <date> al <date> per <name>". State
            // "T" adds no state word.
            if (LFMStato != "T")
            {
                if (LFMStato == "C") pp.Valore += " chiuse";
                else pp.Valore += " aperte";
            }
            if (!LFMDallaData.IsNullOrZero()) pp.Valore += " dal " + LFMDallaData.Value.ToShortDateString();
            if (!LFMAllaData.IsNullOrZero())
                pp.Valore += " al " + LFMAllaData.Value.ToShortDateString();

            if (TecnicoFiltro != null && TecnicoFiltro.Id != 0) pp.Valore += " per " + TecnicoFiltro.Descrizione;
            listaparametri.Add(pp);
            // The detail switch picks between the plain layout and the one listing interventions.
            if (!swLFMDettaglioInterventi)
            {
                Main.ElsatixRepo x = new ElsatixRepo("HouseKeeping", listamanutenzionistampa, "Manutenzioni.rdlc", listaparametri);
                x.ShowDialog();

            }
            else
            {
                Main.ElsatixRepo x = new ElsatixRepo("HouseKeeping", listamanutenzionistampa, "ManutenzioniInterventi.rdlc", listaparametri);
                x.ShowDialog();
            }
        }
        private bool HouseKeepingManutenzioneAggiornaChiudiCan()
        {
            return (LFMCorrente != null && !(LFMCorrente.IdRisorsa.IsNullOrZero()) && !string.IsNullOrEmpty(LFMCorrente.Descrizione));
        }
        private void HouseKeepingManutenzioneAggiornaChiudi()
        {
            // A new item is inserted with state "A". An existing item is not closed directly: it
            // opens the intervention dialog with type "C".
            if (LFMCorrente.BtnAggiornaChiudi == "_Aggiorna") HouseKeepingManutenzioneStato("A");
            else InterventoManutenzione("C");
        }
        private bool HouseKeepingManutenzioneCancellaCan()
        {
            return (LFMCorrente != null && !LFMCorrente.Id.IsNullOrZero());
        }
        private void HouseKeepingManutenzioneCancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }
            HouseKeepingManutenzioneStato("E");
        }
        /// <summary>
        /// Uso per aggiornare lo stato del <see cref="Housekeeping"/>"M"
        /// </summary>
        /// <param name="stato"></param>
        private void HouseKeepingManutenzioneStato(string stato)
        {
            // Same insert-or-status split as the lost-and-found version, followed by a reload of
            // the maintenance list.
            LFMCorrente.Stato = stato;
            if (stato == "A") provider.HouseKeepingLFMAggiungi(LFMCorrente);
            else provider.HouseKeepingLFMStato(LFMCorrente);

            HouseKeepingManutezioneCarica();
            EsciPageInterna();
        }

        internal void InterventoManutenzione(string tipo)
        {
            // The new intervention row is linked to the selected item and uses the given type.
            HouseKeepingDettaglioCorrente = new Housekeepingdettaglio();
            HouseKeepingDettaglioCorrente.IdHousekeeping = LFMCorrente.Id;
            HouseKeepingDettaglioCorrente.Tipo = tipo;
            HouseKeepingDettaglioCorrente.IdTecnico = InfoGlobali.TecnicoUtente.ToInt();
            // Same technician fallback as HouseKeepingManutenzioneNuovo, applied to the
            // intervention row.
            if (HouseKeepingDettaglioCorrente.IdTecnico == 0 || HKGestioneCorrente.ListaTecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente) == null)
                HouseKeepingDettaglioCorrente.IdTecnico = HKGestioneCorrente.ListaTecnici.First().Id;

            WPFHouseKeepingManutenzioneIntervento wi = new WPFHouseKeepingManutenzioneIntervento(this);
            wi.ShowDialog();
            // Saving happens only when the dialog returns true; cancelling or closing it leaves
            // everything unchanged.
            if (!wi.DialogResult.HasValue || wi.DialogResult.Value == false) return;
            provider.HouseKeepingLFMIntervento(HouseKeepingDettaglioCorrente);

            HouseKeepingManutezioneCarica();
            EsciPageInterna();
        }
        #endregion

        #region GESTIONE FACCHINI
        internal void RichiamoGestioneFacchini()
        {
            // Shows the porter page without loading. HouseKeepingFacchiniCarica is a separate step
            // and must run before the list or its filters are used.
            InfoPage.VediPage<UCHouseKeepingFacchiniVisualizza>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }

        internal void HouseKeepingFacchiniCarica()
        {
            // Same sequence as the other LFM loads, for type "F".
            ListaHouseKeepingLFM = provider.CaricaListaHouseKeepingLFM("F");
            ListaHouseKeepingLFMView = CollectionViewSource.GetDefaultView(ListaHouseKeepingLFM);
            LFMStato = "A";
        }

        public void VediPageFacchini()
        {
            // Porter items carry no caption mode; the page opens directly for a selected item.
            if (LFMCorrente == null) return;

            InfoPage.VediPage<UCHouseKeepingFacchini>(ListaUC, this);
        }

        private void HouseKeepingFacchiniNuovo()
        {
            // New porter items start in state "A", with the same technician fallback as
            // maintenance and the resource from the filter when set.
            LFMCorrente = new Housekeeping();
            LFMCorrente.Tipo = "F";
            LFMCorrente.IdTecnico = InfoGlobali.TecnicoUtente;
            if (LFMCorrente.IdTecnico.IsNullOrZero() || HKGestioneCorrente.ListaTecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente) == null)
                LFMCorrente.IdTecnico = HKGestioneCorrente.ListaTecnici.First().Id;
            LFMCorrente.Stato = "A";
            if (RisorsaFiltro != null) LFMCorrente.IdRisorsa = RisorsaFiltro.Id;

            InfoPage.VediPage<UCHouseKeepingFacchini>(ListaUC, this);
        }
        private void HouseKeepingFacchiniStampa()
        {
            ObservableCollection<Housekeepingmanutenzionistampa> listamanutenzionistampa = new ObservableCollection<Housekeepingmanutenzionistampa>();
            // Iterates the filtered view, so only visible rows are printed, in view order.
            foreach (object o in ListaHouseKeepingLFMView)
            {
                Housekeeping hk = o as Housekeeping;
                Housekeepingmanutenzionistampa hks = new Housekeepingmanutenzionistampa();
                hks.Id = hk.Id;
                hks.Data = hk.Data;
                hks.CodiceRisorsa = hk.Codice;
                hks.Descrizione = hk.Descrizione;
                hks.Stato = hk.Stato;
                // Sender and recipient names are looked up in the technician list by Id, only when
                // each Id is set.
                if (hk.IdTecnico.HasValue) hks.Mittente = HKGestioneCorrente.ListaTecnici.FirstOrDefault(x => x.Id == hk.IdTecnico).Descrizione;
                if (hk.IdTecnicoDestinatario.HasValue) hks.Destinatario = HKGestioneCorrente.ListaTecnici.FirstOrDefault(x => x.Id == hk.IdTecnicoDestinatario).Descrizione;
                // DataInizio.Value needs every printed porter item to have a start date, which
                // HouseKeepingFacchiniAggiorna requires before saving.
                hks.DataInizio = hk.DataInizio.Value;
                hks.DataFine = hk.DataFine;
                hks.GiorniFrequenza = hk.GiorniFrequenza;
                listamanutenzionistampa.Add(hks);
            }

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport pp = new ParametriReport();
            pp.Nome = "Intestazione";
            pp.Valore = "Ordine servizio facchini ";
            // The heading is built like the maintenance one; only the prefix and the report file
            // differ.
            if (LFMStato != "T")
            {
                if (LFMStato == "C") pp.Valore += " chiuse";
                else pp.Valore += " aperte";
            }
            if (!LFMDallaData.IsNullOrZero()) pp.Valore += " dal " + LFMDallaData.Value.ToShortDateString();
            if (!LFMAllaData.IsNullOrZero())
                pp.Valore += " al " + LFMAllaData.Value.ToShortDateString();

            if (TecnicoFiltro != null && TecnicoFiltro.Id != 0) pp.Valore += " per " + TecnicoFiltro.Descrizione;
            listaparametri.Add(pp);
            Main.ElsatixRepo dr = new ElsatixRepo("HouseKeeping", listamanutenzionistampa, "Facchini.rdlc", listaparametri);
            dr.ShowDialog();
        }
        private bool HouseKeepingFacchiniAggiornaCan()
        {
            // Unlike the other two kinds, porter items need only a description to be saved.
            return (LFMCorrente != null && !string.IsNullOrEmpty(LFMCorrente.Descrizione));
        }
        private void HouseKeepingFacchiniAggiorna()
        {
            // A start date is required before saving.
            if (LFMCorrente.DataInizio.IsNullOrZero())
            {
                MessageBox.Show("Impostare la data iniziale!");
                return;
            }
            // A null DataFine makes this lifted comparison false, so an item with no end date
            // passes; only an end before the start is refused.
            if (LFMCorrente.DataFine < LFMCorrente.DataInizio)
            {

                MessageBox.Show("Date non valide!");
                return;
            }
            // Saves without reloading or leaving the page.
            provider.HouseKeepingFacchiniAggiorna(LFMCorrente);
        }

        private bool HouseKeepingFacchiniCancellaCan()
        {
            // Deletion is allowed only for stored items with no detail rows.
            return (LFMCorrente != null && !LFMCorrente.Id.IsNullOrZero() && (LFMCorrente.ListaDettaglio == null || LFMCorrente.ListaDettaglio.Count() == 0));
        }
        private void HouseKeepingFacchiniCancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // Deletes by Id after confirmation; the list is not reloaded here.
            provider.HouseKeepingFacchiniCancella(LFMCorrente.Id);

        }
        /// <summary>
        /// Uso per aggiornare lo stato del <see cref="Housekeeping"/>"F"
        /// </summary>
        /// <param name="stato"></param>
        private void HouseKeepingFacchiniStato(string stato)
        {
            // Stores the given state, reloads the porter list and returns to the previous page.
            LFMCorrente.Stato = stato;
            provider.HouseKeepingFacchiniAggiornaStato(LFMCorrente);
            HouseKeepingFacchiniCarica();
            EsciPageInterna();
        }

        internal void InterventoFacchini()
        {
            // New porter intervention rows always use type "C".
            HouseKeepingDettaglioCorrente = new Housekeepingdettaglio();
            HouseKeepingDettaglioCorrente.IdHousekeeping = LFMCorrente.Id;
            HouseKeepingDettaglioCorrente.Tipo = "C";
            HouseKeepingDettaglioCorrente.IdTecnico = InfoGlobali.TecnicoUtente.ToInt();
            if (HouseKeepingDettaglioCorrente.IdTecnico == 0 || HKGestioneCorrente.ListaTecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente) == null)
                HouseKeepingDettaglioCorrente.IdTecnico = HKGestioneCorrente.ListaTecnici.First().Id;
            // When exactly one porter with a nonzero Id exists, the first entry of ListaFacchini
            // is preselected, replacing the technician chosen just above.
            if (HKGestioneCorrente.ListaFacchini.Count(x => x.Id != 0) == 1)
                HouseKeepingDettaglioCorrente.IdTecnico = HKGestioneCorrente.ListaFacchini.First().Id;
            WPFHouseKeepingFacchiniIntervento wi = new WPFHouseKeepingFacchiniIntervento(this);
            wi.ShowDialog();
            // Saved only when the dialog returns true.
            if (!wi.DialogResult.HasValue || wi.DialogResult.Value == false) return;
            provider.HouseKeepingLFMIntervento(HouseKeepingDettaglioCorrente);
        }
        #endregion
        /// <summary>
        /// Filtro i dati per la view <see cref="ListaHouseKeepingLFMView"/>
        /// </summary>
        /// <param name="item"></param>
        /// <returns></returns>
        private bool ListaLFMFiltroDati(object item)
        {
            // Shared filter for the three LFM kinds. Items of any other type are matched on their
            // single Data; porter items ("F") are matched on their span. State, description,
            // resource and technician checks are the same in both branches.
            Housekeeping iitem = (Housekeeping)item;
            if (iitem == null)
                return false;
            if (iitem.Tipo != "F")
            {
                // An empty state or "T" shows every state; otherwise the item state must equal the
                // filter code.
                if (!string.IsNullOrEmpty(LFMStato) && LFMStato != "T")
                {
                    if (iitem.Stato != LFMStato)
                        return false;
                }
                if (!string.IsNullOrEmpty(LFMDescrizione))
                {
                    if (!iitem.Descrizione.ToUpper().Contains(LFMDescrizione.ToUpper()))
                        return false;
                }
                // risorsa conta solo per Lost & Found
                if (RisorsaFiltro != null && RisorsaFiltro.Id != 0)
                {
                    // A resource filter with Id 0 ("Tutte") does not restrict; any other Id must
                    // equal the item's resource.
                    if (iitem.IdRisorsa != RisorsaFiltro.Id)
                        return false;
                }

                // tecnico conta solo per la manutenzione
                if (TecnicoFiltro != null && TecnicoFiltro.Id != 0)
                {
                    // The technician filter compares with the recipient technician
                    // (IdTecnicoDestinatario), not the sender.
                    if (iitem.IdTecnicoDestinatario != TecnicoFiltro.Id)
                        return false;
                }

                // Both ends are inclusive on the date part. Example: filter from day 10 to day 20
                // keeps items dated day 10 and day 20.
                if (!LFMDallaData.IsNullOrZero() && iitem.Data.Date < LFMDallaData.Value.Date)
                    return false;

                if (!LFMAllaData.IsNullOrZero() && iitem.Data.Date > LFMAllaData.Value.Date)
                    return false;
            }
            else
            {
                if (!string.IsNullOrEmpty(LFMStato) && LFMStato != "T")
                {
                    if (iitem.Stato != LFMStato)
                        return false;
                }
                if (!string.IsNullOrEmpty(LFMDescrizione))
                {
                    if (!iitem.Descrizione.ToUpper().Contains(LFMDescrizione.ToUpper()))
                        return false;
                }
                // risorsa conta solo per Lost & Found
                if (RisorsaFiltro != null && RisorsaFiltro.Id != 0)
                {
                    if (iitem.IdRisorsa != RisorsaFiltro.Id)
                        return false;
                }

                // tecnico conta solo per la manutenzione
                if (TecnicoFiltro != null && TecnicoFiltro.Id != 0)
                {
                    if (iitem.IdTecnicoDestinatario != TecnicoFiltro.Id)
                        return false;
                }

                // Porter items are kept when their span overlaps the filter range: the start must
                // not be after the to-date, and the end (or the start when there is no end) must
                // not be before the from-date. Example: filter 10–20, item 5–12 stays; item
                // starting on day 5 with no end is hidden.
                if (!LFMAllaData.IsNullOrZero() && iitem.DataInizio.Value.Date > LFMAllaData.Value.Date)
                    return false;

                DateTime ddf = iitem.DataInizio.Value;
                if (iitem.DataFine.HasValue) ddf = iitem.DataFine.Value;
                if (!LFMDallaData.IsNullOrZero() && ddf.Date < LFMDallaData.Value.Date)
                    return false;
            }
            return true;
        }
        /// <summary>
        /// Carico la pagina per la stampa di <see cref="UCHouseKeepingBiancheriaStampa"/>.
        /// </summary>
        private void RichiamoGestioneBiancheriaStampa()
        {
            // Loads maids and sectors, puts a preselected "Tutti" sector first, resets the
            // structure to the first entry, and sets both dates to the working day.
            HouseKeepingCameriereCarica();
            ListaSettoriStampa = provider.CaricaListaSettori();
            ListaSettoriStampa.Insert(0, new Housekeepingtabelle() { Id = 0, Descrizione = "Tutti", SelezioneStampa = true });
            ListaStruttureStampa = new ObservableCollection<Strutturericettive>(ListaStrutture);
            StrutturaFiltro = ListaStruttureStampa.First();
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            DataInizioFiltro = HKGestioneCorrente.DataLavoro;
            DataFineFiltro = HKGestioneCorrente.DataLavoro;
            InfoPage.VediPage<UCHouseKeepingBiancheriaStampa>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }
        /// <summary>
        /// Stampo il report per la biancheria.
        /// Alcune query sul campo quantità utilizzata possono dare come risultato null, vedi <see cref="Libreria.FunzioniNumeriche.AggiungiValore(int?, int?)"/>
        /// </summary>
        private void HouseKeepingBiancheriaStampa()
        {
            // && binds tighter than ||. The test therefore rejects a dirty-return print ending
            // after the working day, or any range whose end comes before its start.
            if (TipoQuantita.Codice == "R" && DataFineFiltro > DatiGeneraliHotel.DataLavoro || DataFineFiltro < DataInizioFiltro)
            {
                MessageBox.Show("Periodo non valido!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            #region carico i dati
            string report = string.Empty;
            string tiporiferimentodata = string.Empty;
            // The report has 13 linen columns, or 20 when the catalogue holds more than 13 types.
            int conumerocaratteri = 13;

            ObservableCollection<Biancheria> listabiancheriastampa = provider.CaricaBiancheria();
            if (listabiancheriastampa.Count() > 13) conumerocaratteri = 20;

            // The print kind selects the layout file and the heading text.
            switch (TipoStampa.Codice)
            {
                //Dettagliata per data
                case "DD":
                    report = "BiancheriaDettagliataData.rdlc";
                    tiporiferimentodata = "dettagliata per data";
                    break;
                //Dettagliata x Cameriera
                case "DC":
                    report = "BiancheriaDettagliataCameriera.rdlc";
                    tiporiferimentodata = "dettagliata per settore";
                    break;
                //Sintetica x Data
                case "SD":
                    report = "BiancheriaSinteticaData.rdlc";
                    tiporiferimentodata = "sintetica per data";
                    break;
                //Sintetica x Cameriera
                case "SC":
                    report = "BiancheriaSinteticaCameriera.rdlc";
                    tiporiferimentodata = "sintetica per settore";
                    break;
            }
            switch (TipoQuantita.Codice)
            {
                case "U":
                    tiporiferimentodata += " della quantità utilizzata";
                    break;
                case "R":
                    tiporiferimentodata += " della quantità ritirata sporca";
                    break;
            }
            // With 20 columns the matching layout is used. Example: "BiancheriaSinteticaData.rdlc"
            // becomes "BiancheriaSinteticaData20.rdlc".
            if (conumerocaratteri == 20) report = report.Replace(".rdlc", "20.rdlc");

            // The catalogue is padded with blank entries up to the column count, so every column
            // parameter gets a value.
            while (listabiancheriastampa.Count() < conumerocaratteri)
            {
                listabiancheriastampa.Add(new Biancheria() { Id = 0, Sigla = "" });
            }
            #endregion

            // campi per il report
            ObservableCollection<Housekeeping> listarapportifiltrati;
            ObservableCollection<Housekeepingbiancheriastampa> listastampa = new ObservableCollection<Housekeepingbiancheriastampa>();
            // The "Tutte" entry (Id 0) is skipped. A structure filter of Id 0 takes every real
            // structure; otherwise only the matching one is used.
            foreach (Strutturericettive str in ListaStrutture.Where(x => x.Id != 0))
            {
                if (StrutturaFiltro.Id == 0 || StrutturaFiltro.Id == str.Id)
                {
                    // Each day of the inclusive range is loaded on its own.
                    for (DateTime giorno = DataInizioFiltro; giorno <= DataFineFiltro; giorno = giorno.AddDays(1))
                    {
                        // per utilizzata il rapporto piani serale lo prendo dalle variabili temporanee quindi non lo salvo 
                        bool swsalva = false;
                        // For used quantities, days after the working day get true, the working
                        // day asks CheckCalcolo, and earlier days keep false. Dirty-return prints
                        // always pass false.
                        if (TipoQuantita.Codice == "U" && giorno > DatiGeneraliHotel.DataLavoro) swsalva = true;
                        if (TipoQuantita.Codice == "U" && giorno == DatiGeneraliHotel.DataLavoro)
                            swsalva = provider.CheckCalcolo(str.Id, giorno);
                        // Loads the day's report for one structure; only rows with a linen list
                        // are processed.
                        listarapportifiltrati = provider.CaricaRapportoPiani("G", str.Id, giorno, false, DatiGeneraliHotel, swsalva);
                        foreach (Housekeeping recordhk in listarapportifiltrati.Where(x => x.ListaBiancheria != null))
                        {
                            int idrisorsa = recordhk.IdRisorsa.ToInt();
                            // Synthetic prints zero the room Id, so all rooms of a sector on a day
                            // fall into one row.
                            if (TipoStampa.Codice.StartsWith("S")) idrisorsa = 0;
                            // When any real sector is ticked, rows with a sector that is not
                            // ticked are skipped. Rows without a sector always pass.
                            if (ListaSettoriStampa.Where(z => z.SelezioneStampa && z.Id != 0).Count() > 0 && !recordhk.IdSettore.IsNullOrZero())
                            {
                                if (ListaSettoriStampa.Where(z => z.SelezioneStampa && z.Id != 0).FirstOrDefault(z => z.Id == recordhk.IdSettore.Value) == null)
                                {
                                    continue;
                                }
                            }

                            // Quantities come from the row's "CB" detail; rows without one add
                            // nothing.
                            Housekeepingdettaglio dettaglioHK = recordhk.ListaDettaglio.FirstOrDefault(x => x.Tipo == "CB");
                            if (dettaglioHK != null)
                            {
                                // per ogni biancheria
                                foreach (Housekeepingdettaglioquantita recorddq in dettaglioHK.ListaQuantita)
                                {
                                    // Quantities for linen types not in the catalogue are ignored.
                                    Biancheria itembiancheria = listabiancheriastampa.FirstOrDefault(x => x.Id == recorddq.IdHousekeepingtabelle);
                                    if (itembiancheria != null)
                                    {
                                        // Print rows are keyed by day, sector and room Id (0 for
                                        // synthetic prints). The first matching quantity creates
                                        // the row, and later ones add to it.
                                        Housekeepingbiancheriastampa recordhbs = listastampa.FirstOrDefault(x => x.Data == giorno && x.IdCameriera == recordhk.IdSettore && x.IdRisorsa == idrisorsa);
                                        if (recordhbs == null)
                                        {
                                            recordhbs = new Housekeepingbiancheriastampa();
                                            recordhbs.Data = giorno;
                                            recordhbs.IdCameriera = recordhk.IdSettore;
                                            // First() requires the row's sector to be present in
                                            // ListaSettoriStampa.
                                            if (recordhk.IdSettore.HasValue)
                                                recordhbs.DescrizioneCameriera = ListaSettoriStampa.First(x => x.Id == recordhk.IdSettore).Descrizione;
                                            recordhbs.IdRisorsa = idrisorsa;
                                            if (idrisorsa != 0) recordhbs.CodiceRisorsa = recordhk.Codice;
                                            listastampa.Add(recordhbs);
                                        }
                                        // The linen type's position in the padded catalogue picks
                                        // the property. Example: the third type gives index 3 and
                                        // property "QuantitaBiancheria03".
                                        int ind = (listabiancheriastampa.IndexOf(itembiancheria) + 1);
                                        string s = "QuantitaBiancheria" + ind.ToString("00");
                                        int? q = 0;
                                        switch (TipoQuantita.Codice)
                                        {
                                            // utilizzata
                                            case "U":
                                                // Used quantity: the stored value plus Quantita
                                                // minus QuantitaRitirataPulita, read and written by
                                                // reflection on the numbered property. Nullable
                                                // arithmetic goes through the FunzioniNumeriche
                                                // helpers.
                                                q = (int?)recordhbs.GetType().GetProperty(s).GetValue(recordhbs, null);
                                                q = FunzioniNumeriche.AggiungiValore(q, recorddq.Quantita);
                                                q = FunzioniNumeriche.SottraiValore(q, recorddq.QuantitaRitirataPulita);
                                                recordhbs.GetType().GetProperty(s).SetValue(recordhbs, q, null);
                                                break;
                                            case "R":
                                                // Dirty returns add QuantitaRitirataSporca to the
                                                // same numbered property.
                                                q = (int?)recordhbs.GetType().GetProperty(s).GetValue(recordhbs, null);
                                                q = FunzioniNumeriche.AggiungiValore(q, recorddq.QuantitaRitirataSporca);
                                                recordhbs.GetType().GetProperty(s).SetValue(recordhbs, q, null);
                                                break;
                                        }
                                    }
                                } //for each
                            }
                        }
                    }
                }
            }

            #region stampa 
            Main.ElsatixRepo d = null;
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport pp = new ParametriReport();
            pp.Nome = "Intestazione1";
            pp.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(pp);
            pp = new ParametriReport();
            pp.Nome = "Intestazione2";
            pp.Valore = "Stampa " + tiporiferimentodata + " dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
            listaparametri.Add(pp);
            int numero = 0;
            // One "BiancheriaNN" parameter per padded catalogue entry gives the column headers, so
            // there are 13 or 20 of them.
            foreach (Biancheria bia in listabiancheriastampa)
            {
                numero++;
                pp = new ParametriReport();
                pp.Nome = "Biancheria" + numero.ToString("00");
                pp.Valore = bia.Sigla;
                listaparametri.Add(pp);
            }
            // The report viewer is shown as a modal dialog.
            d = new Main.ElsatixRepo("HouseKeeping", listastampa, report, listaparametri);
            d.ShowDialog();
            #endregion
        }
        /// <summary>
        /// Vai a <see cref="UCHouseKeepingRapportoPiani"/>.
        /// </summary>
        private void RichiamoRapportoPiani()
        {
            HouseKeepingCameriereCarica();
            // Sectors are loaded with a "Tutti" row of Id 0 that is not preselected, unlike the
            // linen print page.
            ListaSettoriStampa = provider.CaricaListaSettori();
            ListaSettoriStampa.Insert(0, new Housekeepingtabelle() { Id = 0, Descrizione = "Tutti" });
            StrutturaFiltro = ListaStrutture.First();
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            // The report day defaults to the working day, and swCalcolo is set so that the first
            // Carica recalculates.
            DataFiltro = DatiGeneraliHotel.DataLavoro;
            TipoCalcolo = ListaTipiCalcolo.First();
            swCalcolo = true;
            InfoPage.VediPage<UCHouseKeepingRapportoPiani>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }
        /// <summary>
        /// Aggiorno la gridview per visualizzare le biancheria 
        /// </summary>
        internal void AggiornaColonneBiancheria(Controlli.ListView listView1)
        {
            // Relabels the linen columns of the report grid. The catalogue is padded to at least
            // 14 entries; entries 1 to 12 label grid columns 15 to 26, and any later entries are
            // counted but not shown.
            GridView huu = (GridView)listView1.View;
            ObservableCollection<Biancheria> listabiancheriastampa = provider.CaricaBiancheria();
            // Licence value "160" reads its catalogue through a separate provider method.
            if (InfoGlobali.LicenzaUso == "160") listabiancheriastampa = provider.CaricaBiancheria160();
            while (listabiancheriastampa.Count() <= 13) listabiancheriastampa.Add(new Biancheria() { Id = 0, Sigla = "" });
            int indice = 15;// 15 è la prima colonna per la biancheria
            foreach (Biancheria bia in listabiancheriastampa)
            {
                if (indice < 27)  // 27 è l'ultima
                {
                    GridViewColumn cc = huu.Columns[indice];
                    cc.Header = bia.Sigla;
                }
                indice++;
            }
        }
        /// <summary>
        ///  Metodo per caricare <see cref="ListaRapporti"/>.
        /// </summary>
        internal void Carica()
        {
            // swCalcolo is passed, then cleared, so only the first load after entering the page
            // asks the provider to recalculate.
            ListaRapporti = provider.CaricaRapportoPiani(TipoCalcolo.Codice, StrutturaFiltro.Id, DataFiltro, swCalcolo, DatiGeneraliHotel, true);
            swCalcolo = false;
        }
        internal bool CheckEsistenzaRapporti()
        {
            // Asks whether a stored report exists for the current kind, structure and day.
            return provider.CheckEsistenzaRapporti(TipoCalcolo.Codice, StrutturaFiltro.Id, DataFiltro);
        }
        /// <summary>
        /// Vai a <see cref="UCHouseKeepingRapportoPianiGestione"/>
        /// </summary>
        internal void GestioneRapportoPiani()
        {
            InfoPage.VediPage<UCHouseKeepingRapportoPianiGestione>(ListaUC, this);
        }
        /// <summary>
        /// Mando al dataprovider l'aggiornamento di <see cref="ItemCorrente"/>.
        /// </summary>
        internal void AggiornaRapporto()
        {
            // Sends the edited row as it is; the list is not reloaded.
            provider.AggiornaRapporto(ItemCorrente);
        }


        #region PREPARAZIONE CAMERE E NOTE PERSONALIZZATE
        /// <summary>
        /// Aggiungi le note personalizzate in <see cref="ListaPreparazioneCamere"/> con info provenienti da <see cref="WPFRapportoPianiGestione"/>
        /// </summary>
        /// <param name="descrizione">La nota personalizzata</param>
        internal void AggiungiNotaPreparazioneCamere(string descrizione)
        {
            // A note is added locally only when the provider returns its new Id. Replacing the
            // collection with a sorted copy raises the property change, so bound lists show it in
            // description order.
            int? idinsert = provider.AggiungiNotaPreparazioneCamere(descrizione);
            if (idinsert.HasValue)
            {
                Annotazioni huu = new Annotazioni();
                huu.Id = idinsert.Value;
                huu.Descrizione = descrizione;
                ListaPreparazioneCamere.Add(huu);
                //riordino
                ListaPreparazioneCamere = new ObservableCollection<Annotazioni>(ListaPreparazioneCamere.OrderBy(o => o.Descrizione));
            }
        }
        #endregion

        #region STAMPE
        /// <summary>
        /// Metodo che stampa le due tipologie di stampa.
        /// Esclusioni stampa con checkbox vuote.
        /// </summary>
        internal void StampaRapportoPiani()
        {
            // Layout and heading word start as the plain floor report; the steps below may replace
            // the layout.
            string report = "RapportoPiani.rdlc";
            string tipostampa = "rapporto piani";

            if (TipoCalcolo.Codice == "R")
            {
                // per la licenza 792 il ripasso serale usa un report dedicato
                if (InfoGlobali.LicenzaUso != "792") report = "RapportoPianiCouverture.rdlc";
                else report = "RapportoPianiCouvertureRenbeRix.rdlc";
                tipostampa = "couverture";
            }
            #region filtri
            // Stays empty for evening prints, so those reports get no linen column parameters.
            ObservableCollection<Biancheria> listabiancheriastampa = new ObservableCollection<Biancheria>();
            if (InfoGlobali.LicenzaUso == "792" && TipoCalcolo.Codice == "R")
            {
                ListaRapporti = provider.CaricaRapportoPiani("C", StrutturaFiltro.Id, DataFiltro, swCalcolo, DatiGeneraliHotel, true);
                // per la licenza 792 non visualizzo le persone in camera per le fermate
                foreach (var item in ListaRapporti)
                {
                    if (item.PCStato == "TA" && (item.PCMovimentazione == "AF" || string.IsNullOrEmpty(item.PCMovimentazione))) item.Ospiti = null;
                }
            }
            else
            {
                ListaRapporti = provider.CaricaRapportoPiani(TipoCalcolo.Codice, StrutturaFiltro.Id, DataFiltro, swCalcolo, DatiGeneraliHotel, true);
            }
            // Licence "792" cleaning prints use the "84" layout. That needs each sector code and
            // bridator origin sector code.
            if (InfoGlobali.LicenzaUso == "792" && TipoCalcolo.Codice != "R") // solo per le pulizie
            {
                report = "RapportoPiani84.rdlc";
                foreach (Housekeeping item in ListaRapporti)
                {
                    if (item.IdSettore != null)
                    {
                        item.CodiceSettore = ListaSettoriStampa.First(x => x.Id == item.IdSettore).Sigla;
                        if (item.IdSettoreOrigine == null) item.IdSettoreOrigine = item.IdSettore;
                        item.CodiceSettoreOrigine = ListaSettoriStampa.First(x => x.Id == item.IdSettoreOrigine).Sigla;
                    }
                }
            }
            if (InfoGlobali.LicenzaUso == "615") report = "RapportoPiani615.rdlc";
            // escludo le fermata con la lista di stampa
            ObservableCollection<Housekeeping> listarapportistampa;
            // Dropping stays keeps rows with an empty PCStato or any state other than "F".
            if (swEsclusioneStampaCamereFermata) listarapportistampa = new ObservableCollection<Housekeeping>(ListaRapporti.Where(x => string.IsNullOrEmpty(x.PCStato) || x.PCStato != "F"));
            else listarapportistampa = new ObservableCollection<Housekeeping>(ListaRapporti);


            // escludo le camere vuote 
            if (swEsclusioneStampaCamereVuote)
            {
                // Empty rooms are those with no state, no movement and no preparation; they are
                // kept anyway when they carry notes. The second pass drops "FS" rows that have no
                // movement Id.
                listarapportistampa = new ObservableCollection<Housekeeping>(listarapportistampa.Where(x => !(string.IsNullOrEmpty(x.PCStato) && string.IsNullOrEmpty(x.DescrizioneMovimentazione) && string.IsNullOrEmpty(x.PCPreparazione)) || !string.IsNullOrEmpty(x.PCNote)));
                listarapportistampa = new ObservableCollection<Housekeeping>(listarapportistampa.Where(x => x.PCStato != "FS" || (x.PCStato == "FS" && x.IdMovimentazione.HasValue)));
            }
            // Linen columns apply only to the floor report (code "C").
            if (TipoCalcolo.Codice == "C")
            {
                // carico la biancheria per la stampa
                if (swStampaPreparazioneCamere)
                {
                    // Licence value "160" again uses its own catalogue. The list is then padded to
                    // 13 entries.
                    if (InfoGlobali.LicenzaUso != "160") listabiancheriastampa = provider.CaricaBiancheria();
                    else listabiancheriastampa = provider.CaricaBiancheria160();
                    while (listabiancheriastampa.Count() < 13) listabiancheriastampa.Add(new Biancheria() { Id = 0, Sigla = "" });

                    // prendo la qta utilizzata
                    foreach (Housekeeping record in listarapportistampa.Where(x => x.ListaBiancheria != null))
                    {
                        // Each room's quantity goes into the numbered property matching the linen
                        // type's position. Example: the type in position 5 fills
                        // QuantitaBiancheria05.
                        foreach (Biancheria itembiancheria in record.ListaBiancheria)
                        {
                            Biancheria bian = listabiancheriastampa.FirstOrDefault(x => x.Id == itembiancheria.Id);
                            if (bian != null)
                            {
                                int indice = listabiancheriastampa.IndexOf(bian) + 1;
                                record.GetType().GetProperty("QuantitaBiancheria" + indice.ToString("00")).SetValue(record, itembiancheria.Quantita, null);
                            }
                        }
                    }
                }
                else
                {
                    // stampo la tipologia normale del rapporto piani
                    if (provider.CaricaBiancheria().Count() != 0)
                    {
                        //pulisco le quantità
                        foreach (Housekeeping record in listarapportistampa.Where(x => x.ListaBiancheria != null))
                        {
                            // Outside the consolidated print, the 13 quantity properties are
                            // cleared on rows with a linen list, so stale numbers do not print.
                            record.QuantitaBiancheria01 = null;
                            record.QuantitaBiancheria02 = null;
                            record.QuantitaBiancheria03 = null;
                            record.QuantitaBiancheria04 = null;
                            record.QuantitaBiancheria05 = null;
                            record.QuantitaBiancheria06 = null;
                            record.QuantitaBiancheria07 = null;
                            record.QuantitaBiancheria08 = null;
                            record.QuantitaBiancheria09 = null;
                            record.QuantitaBiancheria10 = null;
                            record.QuantitaBiancheria11 = null;
                            record.QuantitaBiancheria12 = null;
                            record.QuantitaBiancheria13 = null;
                        }
                    }
                    // recupero la biancheria di base
                    listabiancheriastampa.Add(new Biancheria() { Id = 1, Sigla = "SING." });
                    // The non-consolidated print uses these 13 fixed labels with 8 non-blank ones.
                    // The later switch to RapportoPiani13.rdlc (more than 9 non-blank labels,
                    // default layout only) therefore applies only to consolidated catalogues.
                    listabiancheriastampa.Add(new Biancheria() { Id = 2, Sigla = "MATR." });
                    listabiancheriastampa.Add(new Biancheria() { Id = 3, Sigla = "COPR." });
                    listabiancheriastampa.Add(new Biancheria() { Id = 4, Sigla = "TEL.S" });
                    listabiancheriastampa.Add(new Biancheria() { Id = 5, Sigla = "VISO" });
                    listabiancheriastampa.Add(new Biancheria() { Id = 6, Sigla = "BIDET" });
                    listabiancheriastampa.Add(new Biancheria() { Id = 7, Sigla = "TAPP." });
                    listabiancheriastampa.Add(new Biancheria() { Id = 8, Sigla = "FED." });
                    listabiancheriastampa.Add(new Biancheria() { Id = 9, Sigla = "" });
                    listabiancheriastampa.Add(new Biancheria() { Id = 10, Sigla = "" });
                    listabiancheriastampa.Add(new Biancheria() { Id = 11, Sigla = "" });
                    listabiancheriastampa.Add(new Biancheria() { Id = 12, Sigla = "" });
                    listabiancheriastampa.Add(new Biancheria() { Id = 13, Sigla = "" });
                }
            }
            // aggiungo le tipologie aggiuntive di biancheria se ci sono più della base e se non è rapporto piani consolidato (stampa con la qta utilizzata)
            if (listabiancheriastampa.Count(x => x.Sigla != "") > 9 && report == "RapportoPiani.rdlc") report = "RapportoPiani13.rdlc";

            // licenza 84: stampa solo quelli del mercato specificato
            if (InfoGlobali.LicenzaUso == "84" && TipoCalcolo.Codice == "R" && ListaMercatiStampa.Count(x => x.SelezioneStampa) != 0)
            {

                // Licence value "84", evening print, with at least one market ticked: only rows
                // whose market is ticked are kept, and rows without a market are dropped.
                ObservableCollection<Housekeeping> listarapportistampanew = new ObservableCollection<Housekeeping>(listarapportistampa);
                listarapportistampa = new ObservableCollection<Housekeeping>();
                foreach (var item in listarapportistampanew)
                {
                    if (item.IdMercato != null && ListaMercatiStampa.First(x => x.Id == item.IdMercato).SelezioneStampa) listarapportistampa.Add(item);
                }
            }
            #endregion

            // With no sector ticked and grouping off, a single report covers all rooms after
            // confirmation. The default answer is Yes.
            if ((ListaSettoriStampa.Count == 0 || ListaSettoriStampa.Where(x => x.SelezioneStampa).Count() == 0) && !swStampaPerRaggruppamento)
            {
                if (MessageBox.Show("Confermi la stampa di tutte le camere?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                Main.ElsatixRepo d = null;
                List<ParametriReport> listaparametri = new List<ParametriReport>();
                ParametriReport pp = new ParametriReport();
                pp.Nome = "Intestazione1";
                pp.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                listaparametri.Add(pp);
                pp = new ParametriReport();
                pp.Nome = "Intestazione2";
                pp.Valore = "Stampa " + tipostampa + " generale del " + DataFiltro.ToShortDateString();
                listaparametri.Add(pp);
                int numero = 0;
                foreach (Biancheria bia in listabiancheriastampa)
                {
                    numero++;
                    pp = new ParametriReport();
                    pp.Nome = "Biancheria" + numero.ToString("00");
                    pp.Valore = bia.Sigla;
                    listaparametri.Add(pp);
                }
                // Totals are hidden ("S") unless the consolidated print is on.
                pp = new ParametriReport();
                pp.Nome = "NascondiTotali";
                pp.Valore = "S";
                if (swStampaPreparazioneCamere) pp.Valore = "N";
                listaparametri.Add(pp);
                // Layouts whose name contains "84" also receive room totals computed from the rows
                // being printed.
                if (report.Contains("84")) AggiungiParametriCymetec(listaparametri, listarapportistampa);
                d = new Main.ElsatixRepo("HouseKeeping", listarapportistampa, report, listaparametri);
                d.ShowDialog();
            }
            else
            {
                //vario per raggruppamento
                if (swStampaPerRaggruppamento)
                {

                    // Grouped printing asks for a printer (or preview) once, then produces one
                    // report per room grouping.
                    if (MessageBox.Show("Confermi la stampa per raggruppamento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                    WPFSelezioneStampante wsel = new WPFSelezioneStampante();
                    wsel.ShowDialog();
                    if (!wsel.DialogResult.HasValue || wsel.DialogResult.Value == false) return;
                    Main.ElsatixRepo d = null;
                    // Rooms are read for the chosen structure so each report row can find its
                    // grouping.
                    ListaCamere = provider.GetCamere(StrutturaFiltro.Id);
                    ObservableCollection<Risorse> listarisorsestampa = new ObservableCollection<Risorse>();
                    ObservableCollection<Risorse> listacameretemp = new ObservableCollection<Risorse>(ListaCamere.Where(x => x.Raggruppamento != null));
                    // Builds one placeholder per distinct grouping value; rooms without a grouping
                    // are left out.
                    foreach (Risorse camera in listacameretemp.OrderBy(o => o.Raggruppamento))
                    {
                        if (listarisorsestampa.FirstOrDefault(x => x.Raggruppamento == camera.Raggruppamento) == null)
                            listarisorsestampa.Add(new Risorse() { Raggruppamento = camera.Raggruppamento });
                    }
                    foreach (Risorse raggr in listarisorsestampa.OrderBy(x => x.Ordine).ThenBy(x => x.Codice))
                    {

                        //ELENCO DEGLI HOUSEKEEPING che appartengono alla risorsa corrente
                        ObservableCollection<Housekeeping> listahtemp = new ObservableCollection<Housekeeping>();

                        foreach (Housekeeping item in listarapportistampa)
                        {
                            // First() expects every printed row's room to be among the loaded
                            // rooms.
                            int? rag = ListaCamere.First(x => x.Id == item.IdRisorsa).Raggruppamento;
                            if (rag == raggr.Raggruppamento) listahtemp.Add(item);
                        }


                        if (listahtemp.Count != 0)
                        {
                            List<ParametriReport> listaparametri = new List<ParametriReport>();
                            ParametriReport pp = new ParametriReport();
                            pp.Nome = "Intestazione1";
                            pp.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                            listaparametri.Add(pp);
                            pp = new ParametriReport();
                            pp.Nome = "Intestazione2";
                            // Each grouped report gets the same parameters as the general one,
                            // with the grouping in its heading.
                            pp.Valore = "Stampa " + tipostampa + " del " + DataFiltro.ToShortDateString() + " per raggruppamento " + raggr.ToString();
                            listaparametri.Add(pp);
                            int numero = 0;
                            foreach (Biancheria bia in listabiancheriastampa)
                            {
                                numero++;
                                pp = new ParametriReport();
                                pp.Nome = "Biancheria" + numero.ToString("00");
                                pp.Valore = bia.Sigla;
                                listaparametri.Add(pp);
                            }
                            pp = new ParametriReport();
                            pp.Nome = "NascondiTotali";
                            pp.Valore = "S";
                            if (swStampaPreparazioneCamere) pp.Valore = "N";
                            listaparametri.Add(pp);
                            d = new Main.ElsatixRepo("HouseKeeping", listahtemp, report, listaparametri);
                            // Preview opens the viewer for each report; otherwise each one goes
                            // straight to the chosen printer with the chosen number of copies.
                            if (wsel.swAnteprima)
                            {
                                d.ShowDialog();
                            }
                            else
                            {
                                d.NomeStampante = wsel.NomeStampante;
                                d.NumeroCopie = wsel.NumeroCopie;
                                d.StampaDiretta(false);
                            }
                        }
                    }
                }
                else
                {
                    // Per-sector printing: one report for each ticked real sector.
                    if (MessageBox.Show("Confermi la stampa dei settori selezionati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                    Main.ElsatixRepo d = null;
                    //situazione normale
                    WPFSelezioneStampante wsel = null;
                    // Licence values "739" and "444" skip the printer dialog, and their reports
                    // always open in preview.
                    if (InfoGlobali.LicenzaUso != "739" && InfoGlobali.LicenzaUso != "444")
                    {
                        wsel = new WPFSelezioneStampante();
                        wsel.ShowDialog();
                        if (!wsel.DialogResult.HasValue || wsel.DialogResult.Value == false) return;
                    }
                    foreach (Housekeepingtabelle settore in ListaSettoriStampa.Where(x => x.SelezioneStampa && x.Id != 0))
                    {
                        //ELENCO DEGLI HOUSEKEEPING che appartengono al settore corrente
                        ObservableCollection<Housekeeping> listahtemp = new ObservableCollection<Housekeeping>();

                        // Rows are grouped by IdSettore; sectors with no rows produce no report.
                        foreach (Housekeeping item in listarapportistampa.Where(x => x.IdSettore == settore.Id)) listahtemp.Add(item);

                        if (listahtemp.Count != 0)
                        {
                            List<ParametriReport> listaparametri = new List<ParametriReport>();
                            ParametriReport pp = new ParametriReport();
                            pp.Nome = "Intestazione1";
                            pp.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                            listaparametri.Add(pp);
                            pp = new ParametriReport();
                            pp.Nome = "Intestazione2";
                            pp.Valore = "Stampa " + tipostampa + " del " + DataFiltro.ToShortDateString() + " per " + settore.Descrizione;
                            listaparametri.Add(pp);
                            int numero = 0;
                            foreach (Biancheria bia in listabiancheriastampa)
                            {
                                numero++;
                                pp = new ParametriReport();
                                pp.Nome = "Biancheria" + numero.ToString("00");
                                pp.Valore = bia.Sigla;
                                listaparametri.Add(pp);
                            }
                            pp = new ParametriReport();
                            pp.Nome = "NascondiTotali";
                            pp.Valore = "S";
                            if (swStampaPreparazioneCamere) pp.Valore = "N";
                            listaparametri.Add(pp);
                            if (report.Contains("84")) AggiungiParametriCymetec(listaparametri, listahtemp);
                            d = new Main.ElsatixRepo("HouseKeeping", listahtemp, report, listaparametri);
                            // wsel is read only when the licence is not "739" or "444", which is
                            // exactly when it was created.
                            if (InfoGlobali.LicenzaUso == "739" || InfoGlobali.LicenzaUso == "444" || wsel.swAnteprima)
                            {
                                d.ShowDialog();
                            }
                            else
                            {
                                d.NomeStampante = wsel.NomeStampante;
                                d.NumeroCopie = wsel.NumeroCopie;
                                d.StampaDiretta(false);
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Aggiunge ai parametri del report i totali delle camere.
        /// </summary>
        /// <param name="listaparametri"></param>
        /// <param name="listarapporti"></param>
        private void AggiungiParametriCymetec(List<ParametriReport> listaparametri, ObservableCollection<Housekeeping> listarapporti)
        {
            // Counts rooms by matching words in the upper-cased descriptions. Example: a previous
            // state "Fermata" counts as a stay because "FERMATA" is contained after upper-casing.
            int totalecamere = listarapporti.Count();
            int totalefermate = listarapporti.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("FERMATA"));
            int totalepartenze = listarapporti.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("PARTENZA"));
            int totaletrasferimentoa = listarapporti.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("TRASF. A"));
            int totalearrivo = listarapporti.Count(x => x.DescrizioneMovimentazione != null && x.DescrizioneMovimentazione.ToUpper().Contains("ARRIVO"));
            int totaletrasferimentoda = listarapporti.Count(x => x.DescrizioneMovimentazione != null && x.DescrizioneMovimentazione.ToUpper().Contains("TRASF. DA"));
            listaparametri.Add(new ParametriReport() { Nome = "TotaleCamere", Valore = totalecamere.ToString() });
            listaparametri.Add(new ParametriReport() { Nome = "TotaleFermata", Valore = totalefermate.ToString() });
            listaparametri.Add(new ParametriReport() { Nome = "TotalePartenza", Valore = totalepartenze.ToString() });
            listaparametri.Add(new ParametriReport() { Nome = "TotaleArrivo", Valore = totalearrivo.ToString() });
            listaparametri.Add(new ParametriReport() { Nome = "TotaleTrasferimento", Valore = totaletrasferimentoa.ToString() });
        }
        internal void StampaGovernante()
        {
            // Proposes a 15-day period (start plus 14 days, both inclusive) from the working day
            // before the period dialog opens.
            WPFRapportoPianiPeriodo wa = new WPFRapportoPianiPeriodo(this);
            DataInizioFiltro = DatiGeneraliHotel.DataLavoro;
            DataFineFiltro = DataInizioFiltro.AddDays(14);
            wa.ShowDialog();
        }
        // RAPPORTO GOVERNANTE QUINDICINALE
        internal void StampaGovernanteElenco()
        {
            // Builds one row per day and sector with room counts for the governess report, then
            // adds the bookings noted for the same period.
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<Housekeeping> listarapportifiltrati;
            ObservableCollection<DatiGovernante> listadatigovernante = new ObservableCollection<DatiGovernante>();
            for (DateTime giorno = DataInizioFiltro; giorno <= DataFineFiltro; giorno = giorno.AddDays(1))
            {
                // Each day is loaded separately for the chosen structure.
                listarapportifiltrati = provider.CaricaRapportoPiani("G", StrutturaFiltro.Id, giorno, false, DatiGeneraliHotel, true);
                foreach (Housekeepingtabelle settore in ListaSettoriStampa.Where(x => x.Id != 0))
                {
                    ObservableCollection<Housekeeping> listahtemp = new ObservableCollection<Housekeeping>();
                    foreach (Housekeeping item in listarapportifiltrati.Where(x => x.IdSettore == settore.Id)) listahtemp.Add(item);
                    if (listahtemp.Count != 0)
                    {
                        // A day and sector pair is created once; later passes overwrite its
                        // totals.
                        DatiGovernante recorddatigovernante = listadatigovernante.FirstOrDefault(x => x.Data == giorno && x.IdCameriera == settore.Id);
                        if (recorddatigovernante == null)
                        {
                            recorddatigovernante = new DatiGovernante();
                            recorddatigovernante.Data = giorno;
                            // The shown date is the first two letters of the weekday name followed
                            // by the short date.
                            recorddatigovernante.DataVisualizzata = InfoGlobali.GiornoSettimana(giorno).Substring(0, 2) + giorno.ToShortDateString();
                            recorddatigovernante.IdCameriera = settore.Id;
                            recorddatigovernante.NomeCameriera = settore.Descrizione;
                            listadatigovernante.Add(recorddatigovernante);
                        }
                        int totcamere = listahtemp.Count();
                        recorddatigovernante.TotaleFermata = listahtemp.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("FERMATA"));
                        recorddatigovernante.TotalePartenza = listahtemp.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("PARTENZA"));
                        recorddatigovernante.TotaleArrivo = listahtemp.Count(x => x.DescrizioneMovimentazione != null && x.DescrizioneMovimentazione.ToUpper().Contains("ARRIVO"));
                        recorddatigovernante.TotaleTrasfA = listahtemp.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("TRASF. A"));
                        recorddatigovernante.TotaleTrasfDa = listahtemp.Count(x => x.DescrizioneMovimentazione != null && x.DescrizioneMovimentazione.ToUpper().Contains("TRASF. DA"));
                        int totfuoriservizio = listahtemp.Count(x => x.DescrizioneMovimentazione != null && x.DescrizioneMovimentazione.ToUpper().Contains("FUORI"));
                        // Free rooms are the total minus stays, arrivals, incoming transfers and
                        // out-of-service rooms. Example: 10 rooms with 3 stays, 2 arrivals, 1
                        // transfer in and 1 out of service give 3.
                        recorddatigovernante.TotaleLibera = totcamere - recorddatigovernante.TotaleFermata - recorddatigovernante.TotaleArrivo - recorddatigovernante.TotaleTrasfDa - totfuoriservizio;
                    }
                }
            }
            // prendo le prenotazioni gestite con le note
            ObservableCollection<Prenotazioni> listaprenotazioni = provider.CaricaNotePrenotazioni(StrutturaFiltro.Id, DataInizioFiltro, DataFineFiltro);
            ObservableCollection<object> listadipezzi = new ObservableCollection<object>();
            ObservableCollection<object> listanosubreport = new ObservableCollection<object>();
            // The report receives two data sources in this order: the daily totals, then the
            // bookings.
            listadipezzi.Add(listadatigovernante);
            listadipezzi.Add(listaprenotazioni);

            Mouse.OverrideCursor = Cursors.Arrow;

            string report = "RapportoPianiGovernante.rdlc";
            Main.ElsatixRepo d = null;
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport pp = new ParametriReport();
            pp.Nome = "Intestazione1";
            pp.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(pp);
            pp = new ParametriReport();
            pp.Nome = "Intestazione2";
            pp.Valore = "Stampa rapporto governante dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
            listaparametri.Add(pp);
            d = new Main.ElsatixRepo("HouseKeeping", listadipezzi, report, listaparametri, true, listanosubreport);
            d.ShowDialog();
        }
        #endregion
        #region GESTIONE DELLE DICONTINUE
        public void EsciPage()
        {
            // Goes back one page without touching the panel or filters.
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// ritorno a <see cref="UCHouseKeepingVisualizza"/>
        /// </summary>
        public void EsciPageInterna()
        {
            // Normal users go back one page, get the button bar again, and have the resource
            // filter reset so the next list opens unfiltered. Porter users close the whole
            // housekeeping page instead.
            if (!swFacchino)
            {
                InfoPage.EsciPage(ListaUC);
                Pannello.Visibility = Visibility.Visible;
                RisorsaFiltro = null;
            }
            else
            {
                InfoGlobali.ChiudiPagina("housekeeping");
            }
        }
        #endregion

        internal void RicaricaSettori()
        {
            // Reloads sectors with a preselected "Tutti" row, the same way the linen print page
            // does.
            ListaSettoriStampa = provider.CaricaListaSettori();
            ListaSettoriStampa.Insert(0, new Housekeepingtabelle() { Id = 0, Descrizione = "Tutti", SelezioneStampa = true });
        }
        /// <summary>
        /// Export dei rapporti in excel nominando i vari fogli in base alle selezioni multipli fatte nei settori.
        /// <see cref="ListaSettoriStampa"/>.
        /// </summary>
        internal void FileExcel()
        {
            ObservableCollection<Housekeeping> listarapportistampa;
            // The export needs at least one ticked sector; the "Tutti" row counts as a tick here,
            // but it is excluded when sheets are built.
            if (ListaSettoriStampa.Count == 0 || ListaSettoriStampa.Where(x => x.SelezioneStampa).Count() == 0)
            {
                MessageBox.Show("Selezionare un settore!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            // seleziono i settori scelti
            ObservableCollection<Housekeepingtabelle> listatabelle = new ObservableCollection<Housekeepingtabelle>(ListaSettoriStampa.Where(x => x.SelezioneStampa && x.Id != 0));
            // note governante
            ObservableCollection<Housekeepingtabelle> listanoteGovernante = provider.GetNoteGovernante();
            #region filtri
            // The report is loaded again here with the current kind, structure, day and
            // recalculate flag.
            ObservableCollection<Biancheria> listabiancheriastampa = new ObservableCollection<Biancheria>();
            // When empty rooms are excluded, rows with neither Stato nor preparation are dropped
            // unless they carry notes.
            ListaRapporti = provider.CaricaRapportoPiani(TipoCalcolo.Codice, StrutturaFiltro.Id, DataFiltro, swCalcolo, DatiGeneraliHotel, true);

            // escludo le camere vuote 
            if (!swEsclusioneStampaCamereVuote) listarapportistampa = new ObservableCollection<Housekeeping>(ListaRapporti);
            else listarapportistampa = new ObservableCollection<Housekeeping>(ListaRapporti.Where(x => !(string.IsNullOrEmpty(x.Stato) && string.IsNullOrEmpty(x.PCPreparazione)) || !string.IsNullOrEmpty(x.PCNote)));
            #endregion
            // modello excel incluso nelle risorse dell'assembly
            Assembly a = this.GetType().Assembly;
            // The workbook template is an embedded resource of this assembly.
            Stream s = a.GetManifestResourceStream("HouseKeeping.RapportoPiani.xlsx");

            // controllo l'esistenza della cartella condivisa dei rapporti
            string directoryrapporto = string.Empty;
            // The export folder is built from the server name and shared folder in InfoGlobali and
            // is created when missing.
            directoryrapporto = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\RapportiPiani\\";
            if (!Directory.Exists(directoryrapporto))
                Directory.CreateDirectory(directoryrapporto);
            // creo il file
            string nomerapporto = "HouseKeeping_" + DataFiltro.ToShortDateString().Replace("/", "-");
            // The file name uses the short date with slashes turned into dashes, so it is a valid
            // file name.
            string fullpathname = directoryrapporto + nomerapporto + ".xlsx";
            // The whole template is read into memory and written over any existing file of the
            // same name.
            byte[] b = new Byte[s.Length];
            s.Read(b, 0, b.Length);
            FileStream p = new FileStream(fullpathname, FileMode.Create);  //nel caso ci sia già scrive sul file e poi lo salva
            p.Write(b, 0, b.Length);
            p.Flush();
            p.Close();
            // AGGIUNGO I FOGLI AL FILE EXCEL E GLI DO IL NOME DEI SETTORI
            FunzioniExcel fex = new FunzioniExcel(fullpathname);

            // With several sectors, they are sorted by Sigla and the first sheet is copied once
            // for each extra sector, so sheet N serves the Nth sector.
            if (listatabelle.Count() > 1)
            {  // aggiusta i settori in ordine di sigla
                listatabelle = new ObservableCollection<Housekeepingtabelle>(listatabelle.OrderBy(o => o.Sigla));
                for (int conta = 2; conta <= listatabelle.Count(); conta++) fex.CopiaFoglio(1, conta); // ho il primo foglio del rapporto piani e lo copio
            }

            // Each sheet is renamed to the upper-cased sector Sigla, then filled with that
            // sector's rows.
            for (int conta = 1; conta <= listatabelle.Count(); conta++)
            {
                // numerati 1,2,3,... lo metto maiuscolo 
                fex.CambiaNomeFoglio(conta, listatabelle[conta - 1].Sigla.ToUpper());

                //scrivo nel settore tutti i rapporti relazionati 
                ObservableCollection<Housekeeping> listahtemp = new ObservableCollection<Housekeeping>();
                foreach (Housekeeping item in listarapportistampa.Where(x => x.IdSettore == listatabelle[conta - 1].Id)) listahtemp.Add(item);

                fex.CambiaFoglio(listatabelle[conta - 1].Sigla.ToUpper());
                // Header cells: E2 holds the Sigla, F2 the sector name or, when a row of the
                // sector has a recipient, that maid's full name, and K2 the report day.
                fex.ScriviCella("E2", listatabelle[conta - 1].Sigla);
                string descrizione = listatabelle[conta - 1].Descrizione;
                if (listarapportistampa.Count != 0 && listarapportistampa.FirstOrDefault(x => x.IdSettore == listatabelle[conta - 1].Id
                    && x.IdTecnicoDestinatario != null) != null)
                {
                    Cameriere itemcameriere = ListaCameriere.FirstOrDefault(x => x.Id == listarapportistampa.Where(y => y.IdSettore == listatabelle[conta - 1].Id
                    && y.IdTecnicoDestinatario != null).FirstOrDefault().IdTecnicoDestinatario);
                    if (itemcameriere != null) descrizione = itemcameriere.NomeCompleto;
                }
                fex.ScriviCella("F2", descrizione);
                fex.ScriviCella("K2", DataFiltro); // scrivo la data del rapportino
                // Governess notes go to columns N and O from row 37, at most 8 notes (rows 37–44);
                // any further notes are skipped.
                int indicenote = 36;
                string s1 = string.Empty;
                foreach (Housekeepingtabelle itemnote in listanoteGovernante)
                {
                    indicenote++;
                    if (indicenote <= 44)
                    {
                        s1 = indicenote.ToString();
                        fex.ScriviCella("N" + s1, itemnote.Sigla);
                        fex.ScriviCella("O" + s1, itemnote.Descrizione);
                    }
                }
                // Room rows start at row 6, one row per room, in the order the report returned
                // them.
                indicenote = 5;
                s1 = string.Empty;
                foreach (var rapporto in listahtemp)
                {
                    indicenote++;
                    s1 = indicenote.ToString();
                    fex.ScriviCella("C" + s1, rapporto.Codice);
                    fex.ScriviCella("D" + s1, rapporto.Ospiti);
                    fex.ScriviCella("E" + s1, rapporto.PCDataArrivo);
                    fex.ScriviCella("F" + s1, rapporto.PCDataPartenza);
                    fex.ScriviCella("G" + s1, rapporto.DescrizioneStatoPrecedente);
                    fex.ScriviCella("H" + s1, rapporto.PCPreparata);
                    fex.ScriviCella("I" + s1, rapporto.DescrizioneOraPartenza);
                    fex.ScriviCella("L" + s1, rapporto.PCPreparazione);
                    if (!string.IsNullOrEmpty(rapporto.PCNote))
                    {
                        // Notes separated by ";" are spread over columns M to P; parts after the
                        // fourth are not written.
                        if (!rapporto.PCNote.Contains(";")) fex.ScriviCella("M" + s1, rapporto.PCNote);
                        else
                        {
                            string[] listanote = rapporto.PCNote.Split(';');
                            for (int contanote = 0; contanote < listanote.Count(); contanote++)
                            {
                                switch (contanote)
                                {
                                    case 0:
                                        fex.ScriviCella("M" + s1, listanote[0]);
                                        break;
                                    case 1:
                                        fex.ScriviCella("N" + s1, listanote[1]);
                                        break;
                                    case 2:
                                        fex.ScriviCella("O" + s1, listanote[2]);
                                        break;
                                    case 3:
                                        fex.ScriviCella("P" + s1, listanote[3]);
                                        break;
                                }
                            }
                        }
                    }
                    // Movement descriptions starting with "ARR." lose those 4 characters. Those
                    // starting with "TRASF. DA" lose the first 10 characters (the prefix and its
                    // following space). Both are written to column L, after the preparation
                    // written there earlier.
                    if (!rapporto.DescrizioneMovimentazione.StartsWith("ARR."))
                    {
                        if (rapporto.DescrizioneMovimentazione.StartsWith("TRASF. DA")) fex.ScriviCella("L" + s1, rapporto.DescrizioneMovimentazione.Substring(10));
                    }
                    else
                        fex.ScriviCella("L" + s1, rapporto.DescrizioneMovimentazione.Substring(4)); // tolgo "ARR." dalla stringa
                    // Column R holds 1 when the change flag is set and true, otherwise 0.
                    fex.ScriviCella("R" + s1, (rapporto.PCswCambio.HasValue && rapporto.PCswCambio.Value) ? 1 : 0);
                }
                // somma totali
                int totcamere = listahtemp.Count();
                int totfermate = listahtemp.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("FERMATA"));
                int totpartenze = listahtemp.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("PARTENZA"));
                int tottrasfa = listahtemp.Count(x => x.DescrizioneStatoPrecedente != null && x.DescrizioneStatoPrecedente.ToUpper().Contains("TRASF. A"));
                int totarrivi = listahtemp.Count(x => x.DescrizioneMovimentazione != null && x.DescrizioneMovimentazione.ToUpper().Contains("ARRIVO"));
                int tottrasfda = listahtemp.Count(x => x.DescrizioneMovimentazione != null && x.DescrizioneMovimentazione.ToUpper().Contains("TRASF. DA"));

                // Sheet totals go to F37–F41: rooms, stays, departures, arrivals and outgoing
                // transfers.
                fex.ScriviCella("F37", totcamere.ToString());
                fex.ScriviCella("F38", totfermate.ToString());
                fex.ScriviCella("F39", totpartenze.ToString());
                fex.ScriviCella("F40", totarrivi.ToString());
                fex.ScriviCella("F41", tottrasfa.ToString());
            }
            // The user chooses where to save; the sheet is saved there only when a name is
            // returned. The temporary file in the shared folder is deleted afterwards either way.
            string nomedafile = Varie.SalvaFile(directoryrapporto, nomerapporto, "xlsx");
            if (nomedafile != null) fex.SaveAs(nomedafile);
            fex.Close();
            FileInfo f1 = new FileInfo(fullpathname); // il file temporaneo
            f1.Delete();
        }
        #region RIORGANIZZAZIONE RAPPORTO PIANI
        /// <summary>
        /// Metodo che quando aumenta o diminuisce l'ordine dei settori aggiusta l'ordine logico per il nuovo rapporto
        /// </summary>
        internal void Riorganizza()
        {

            // Needs a loaded report. It shows only rows that have a state or a movement, sorted by
            // origin sector code, then order, then room code.
            if (ListaRapporti == null) return;
            // prendo i settori richiamati
            ListaSettoriStampa = provider.CaricaListaSettori();
            ListaRapportiRiorganizza = new ObservableCollection<Housekeeping>(ListaRapporti.Where(x => !string.IsNullOrEmpty(x.PCStato) || !string.IsNullOrEmpty(x.PCMovimentazione)));
            foreach (var rapporto in ListaRapportiRiorganizza.Where(x => x.IdSettore.HasValue))
            {
                // Rows whose sector is missing from the sector list are reported and left without
                // codes.
                if (ListaSettoriStampa.FirstOrDefault(x => x.Id == rapporto.IdSettore) == null)
                {
                    MessageBox.Show("Manca settore alla camera " + rapporto.Codice + "!");
                    continue;
                }
                rapporto.CodiceSettore = ListaSettoriStampa.First(x => x.Id == rapporto.IdSettore).Sigla;
                // A row without an origin sector takes its own sector as the origin before the
                // origin code is looked up.
                if (!rapporto.IdSettoreOrigine.HasValue) rapporto.IdSettoreOrigine = rapporto.IdSettore;
                rapporto.CodiceSettoreOrigine = ListaSettoriStampa.First(x => x.Id == rapporto.IdSettoreOrigine).Sigla;
                // The maid name is looked up in ListaCameriere, which therefore has to be loaded
                // already.
                if (rapporto.IdTecnicoDestinatario.HasValue) rapporto.DescrizioneCameriera =
                     ListaCameriere.First(x => x.Id == rapporto.IdTecnicoDestinatario).NomeCompleto;
            }
            ListaRapportiRiorganizza = new ObservableCollection<Housekeeping>(ListaRapportiRiorganizza.OrderBy(o => o.CodiceSettoreOrigine).
                ThenBy(o1 => o1.Ordine).
                ThenBy(o2 => o2.Codice));

            InfoPage.VediPage<UCHouseKeepingRapportoPianiRiorganizza>(ListaUC, this);
        }
        #endregion

        #region CONFIGURAZIONE SETTORI

        /// <summary>
        /// Vai a <see cref="UCHouseKeepingSettore"/>
        /// </summary>
        internal void ConfiguraSettore()
        {
            // Loads the sector's resource periods (all rows, then one row per distinct date pair,
            // newest first) before switching to the sector page.
            CaricaDatiSettoriRisorse();

            InfoPage.CambiaPage<UCHouseKeepingSettore>(ListaUC, this);

        }
        /// <summary>
        /// Metodo per caricare periodi settori e risorse
        /// </summary>
        internal void CaricaDatiSettoriRisorse()
        {
            // carico i dati dei settori risorse
            ListaSettoriRisorse = provider.CaricaSettoriRisorse(TabellaCorrente.Id);
            // aggiusto la lista per riportarmi i periodi 
            ListaPeriodiSettoriRisorse = new ObservableCollection<Housekeepingsettoririsorse>(
                ListaSettoriRisorse.GroupBy(x => new
                {
                    DataInizio = x.DataInizio,
                    DataFine = x.DataFine
                }).Select(x => x.FirstOrDefault()).OrderByDescending(o => o.DataInizio));

        }
        /// <summary>
        /// Creo il nuovo periodo e sono i dati coincidono con PeriodoSettoriRisorseCorrente
        /// </summary>
        internal void NuovoPeriodoRisorse()
        {
            // A new period has no previous version and no rows; its working copy carries the
            // sector Id.
            PeriodoSettoriRisorsePrecedente = null;
            PeriodoSettoriRisorseCorrente = new Housekeepingsettoririsorse() { IdSettore = TabellaCorrente.Id };
            ListaPeriodoSettoriRisorse = new ObservableCollection<Housekeepingsettoririsorse>();
            ListaRisorseSelezionabili = null;
        }
        /// <summary>
        /// Modifica del periodo con associate le risorse
        /// </summary>
        internal void ModificaPeriodoRisorse()
        {
            // questo oggetto deve servire per gli aggiornamenti delle date (PeriodoSettoriRisorsePrecedente viene modificato dagli oggetti della lista
            PeriodoSettoriRisorseCorrente = new Housekeepingsettoririsorse() { IdSettore = TabellaCorrente.Id };
            // The working copy gets the selected period's values, so date edits do not change
            // PeriodoSettoriRisorsePrecedente until AggiornaPeriodoRisorse succeeds. The period's
            // rows are those with exactly the same start and end dates.
            GestioneDB.CopiaProprieta(PeriodoSettoriRisorsePrecedente, PeriodoSettoriRisorseCorrente);
            // aggiusto ListaPeriodoSettoriRisorse
            ListaPeriodoSettoriRisorse = new ObservableCollection<Housekeepingsettoririsorse>(
            ListaSettoriRisorse.Where(x => x.DataInizio == PeriodoSettoriRisorseCorrente.DataInizio && x.DataFine == PeriodoSettoriRisorseCorrente.DataFine));
            // carico le risorse selezionabili
            CaricaRisorseSelezionabili();
        }
        /// <summary>
        /// Metodo per caricare le risorse selezionabili per sta cameriere.
        /// </summary>
        internal void CaricaRisorseSelezionabili()
        {
            // Resources can be offered only once both period dates are set; otherwise the user is
            // told to set them.
            if (PeriodoSettoriRisorseCorrente == null) return;
            if (PeriodoSettoriRisorseCorrente.DataInizio.IsNullOrZero() || PeriodoSettoriRisorseCorrente.DataFine.IsNullOrZero())
            {
                MessageBox.Show("Impostare il periodo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            // carico le risorse selezionabili controllando se non ci sono altri periodi con le risorse interne al periodo corrente
            // es: prima (dal primaggio al 31 ottobre) invece dal 18 al 30 ottobre..
            ListaRisorseSelezionabili = provider.CaricaRisorse(PeriodoSettoriRisorseCorrente.DataInizio, PeriodoSettoriRisorseCorrente.DataFine, ListaPeriodoSettoriRisorse);
        }
        /// <summary>
        /// Metodo per duplicare ListaPeriodoSettoriRisorse per poi gestire PeriodoSettoriRisorseCorrente 
        /// </summary>
        internal void DuplicaPeriodoRisorse()
        {
            // Duplicating clears the working copy and replaces the period rows with clones whose
            // Id is 0, so saving inserts them as a new period once dates are set.
            PeriodoSettoriRisorseCorrente = new Housekeepingsettoririsorse();
            ObservableCollection<Housekeepingsettoririsorse> listaduplicaperiodosettoririsorse = new ObservableCollection<Housekeepingsettoririsorse>(ListaPeriodoSettoriRisorse);
            ListaPeriodoSettoriRisorse = new ObservableCollection<Housekeepingsettoririsorse>();
            foreach (Housekeepingsettoririsorse itemdpsr in listaduplicaperiodosettoririsorse)
            {
                Housekeepingsettoririsorse itemdpsrnew = itemdpsr.Clone() as Housekeepingsettoririsorse;
                itemdpsrnew.Id = 0;
                ListaPeriodoSettoriRisorse.Add(itemdpsrnew);
            }
        }
        /// <summary>
        /// Metodo per aggiornare le date del periodo.
        /// </summary>
        internal void AggiornaPeriodoRisorse()
        {
            // When neither date changed, nothing is sent. After a successful update, the previous
            // period takes the new dates so both objects agree again.
            if ((PeriodoSettoriRisorsePrecedente.DataInizio == PeriodoSettoriRisorseCorrente.DataInizio) && (PeriodoSettoriRisorsePrecedente.DataFine == PeriodoSettoriRisorseCorrente.DataFine))
            {
                MessageBox.Show("Operazione non necessaria!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            provider.AggiornaPeriodoRisorse(PeriodoSettoriRisorsePrecedente, PeriodoSettoriRisorseCorrente);
            PeriodoSettoriRisorsePrecedente.DataInizio = PeriodoSettoriRisorseCorrente.DataInizio;
            PeriodoSettoriRisorsePrecedente.DataFine = PeriodoSettoriRisorseCorrente.DataFine;
            MessageBox.Show("Date aggiornate!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }
        /// <summary>
        /// Metodo che cancella il periodo e se ho cancellato il singolo periodo delle righe tolgo il periodo e le relative risorse.
        /// Pullisco le strutture e carico i dati del settore richiamando il metodo <see cref="CaricaDatiSettoriRisorse"/>
        /// </summary>
        internal void CancellaPeriodoRisorse()
        {
            // Deletes the whole period, removes it from the period list, clears the editing state
            // and reloads the sector's periods.
            if (MessageBox.Show("Confermi la cancellazione dell'intero periodo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaPeriodoRisorse(PeriodoSettoriRisorsePrecedente);
            ListaPeriodiSettoriRisorse.Remove(PeriodoSettoriRisorsePrecedente);
            RilasciaPeriodoRisorse();
            CaricaDatiSettoriRisorse();
        }
        /// <summary>
        /// Rilascio delle strutture per ricaricare le strutture con <see cref="CaricaRisorseSelezionabili"/>.
        /// </summary>
        internal void RilasciaPeriodoRisorse()
        {
            // Clears all period editing state; callers reload afterwards.
            PeriodoSettoriRisorseCorrente = null;
            PeriodoSettoriRisorsePrecedente = null;
            ListaPeriodoSettoriRisorse = null;
            ListaRisorseSelezionabili = null;
        }
        /// <summary>
        /// Aggiornamento settori risorse sia per l'insert che per l'aggiornamento.
        /// </summary>
        internal void SalvaSettoriRisorse()
        {
            // Every row of the period takes the working copy's dates before the save, so a date
            // edit applies to all its resources.
            foreach (var item in ListaPeriodoSettoriRisorse)
            {
                item.DataInizio = PeriodoSettoriRisorseCorrente.DataInizio;
                item.DataFine = PeriodoSettoriRisorseCorrente.DataFine;
            }
            provider.SalvaSettoriRisorse(ListaPeriodoSettoriRisorse);
            // For a new period the lists are rebuilt with the same grouping that
            // CaricaDatiSettoriRisorse uses. The clear-and-reload that follows rebuilds them again
            // in every case.
            if (PeriodoSettoriRisorseCorrente.Id == 0)
            {

                ListaSettoriRisorse = provider.CaricaSettoriRisorse(TabellaCorrente.Id);
                ListaPeriodiSettoriRisorse = new ObservableCollection<Housekeepingsettoririsorse>(
                ListaSettoriRisorse.GroupBy(x => new
                {
                    DataInizio = x.DataInizio,
                    DataFine = x.DataFine
                }).Select(x => x.FirstOrDefault()).OrderByDescending(o => o.DataInizio));
            }


            RilasciaPeriodoRisorse();
            CaricaDatiSettoriRisorse();

        }
        /// <summary>
        /// Metodo per aggiungere le risorse a <see cref="ListaPeriodoSettoriRisorse"/>
        /// </summary>
        /// <param name="risorsa">Risorsa selezionata dal tasto aggiungi</param>
        internal void AggiungiSettoriRisorse(Risorse risorsa)
        {
            // Moves a resource into the period with the current dates and sector. The remaining
            // choices are re-sorted by order, then code.
            ListaPeriodoSettoriRisorse.Add(new Housekeepingsettoririsorse()
            {
                DataInizio = PeriodoSettoriRisorseCorrente.DataInizio,
                DataFine = PeriodoSettoriRisorseCorrente.DataFine,
                IdSettore = PeriodoSettoriRisorseCorrente.IdSettore,
                IdRisorsa = risorsa.Id,
                Risorsa = risorsa.Codice,
                Ordine = risorsa.Ordine
            });
            ListaRisorseSelezionabili.Remove(risorsa);
            ListaRisorseSelezionabili = new ObservableCollection<Risorse>(ListaRisorseSelezionabili.OrderBy(x => x.Ordine).ThenBy(x => x.Codice));
        }
        /// <summary>
        /// Metodo per eliminare le risorse dal periodo corrente.
        /// </summary>
        /// <param name="hksr"></param>
        internal void EliminaSettoriRisorse(Housekeepingsettoririsorse hksr)
        {
            // Moves a resource back to the selectable list, rebuilt from the row's Id, code and
            // order, and keeps the same sort.
            ListaRisorseSelezionabili.Add(new Risorse()
            {
                Id = hksr.IdRisorsa,
                Codice = hksr.Risorsa,
                Ordine = hksr.Ordine
            });
            ListaPeriodoSettoriRisorse.Remove(hksr);
            ListaRisorseSelezionabili = new ObservableCollection<Risorse>(ListaRisorseSelezionabili.OrderBy(x => x.Ordine).ThenBy(x => x.Codice));
        }

        internal void CaricaDatiSettoriCameriere()
        {
            // Reloads the sector's maid assignments and leaves edit mode with nothing selected.
            ListaSettoriCameriere = provider.CaricaSettoriCameriere(TabellaCorrente.Id);
            SettoriCameriereCorrente = null;
            swSettoriCameriere = false;
        }

        #endregion

        /// <summary>
        /// Maid data is loaded only when the maids tab (index 1) is the selected one.
        /// </summary>
        internal void CaricaDatiSettore()
        {
            // controllo se posso caricare i dati
            if (TabItemSelezionato == 1)
            {
                ListaCameriere = provider.CaricaListaHouseKeepingCameriere();
                CaricaDatiSettoriCameriere();
            }
        }

        /// <summary>
        /// A new assignment for the current sector starts with all seven weekdays enabled.
        /// </summary>
        internal void NuovoSettoriCameriere()
        {
            swSettoriCameriere = true;
            SettoriCameriereCorrente = new Housekeepingsettoricameriere()
            {
                IdSettore = TabellaCorrente.Id,
                GiornoLU = true,
                GiornoMA = true,
                GiornoME = true,
                GiornoGI = true,
                GiornoVE = true,
                GiornoSA = true,
                GiornoDO = true
            };
        }

        internal void ModificaSettoriCameriere()
        {
            swSettoriCameriere = true;
        }

        /// <summary>
        /// Saves the assignment and reloads the list, which also leaves edit mode.
        /// </summary>
        internal void AggiornaSettoriCameriere()
        {
            provider.AggiornaSettoriCameriere(SettoriCameriereCorrente);
            CaricaDatiSettoriCameriere();
        }

        /// <summary>
        /// Same as the save: the provider call, then a reload that clears the selection.
        /// </summary>
        internal void CancellaSettoriCameriere()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaSettoriCameriere(SettoriCameriereCorrente);
            CaricaDatiSettoriCameriere();
        }

        /// <summary>
        /// Notes are reloaded before the picker opens. The built note string replaces the entry's
        /// notes only when the dialog returns true.
        /// </summary>
        internal void SelezioneNoteMultiple()
        {
            ListaNoteGovernante = provider.GetNoteGovernante();
            WPFHouseKeepingNoteMultiple wa = new WPFHouseKeepingNoteMultiple(this);
            wa.NotaOrigine = TabellaCorrente.NoteGovernante;
            wa.ShowDialog();
            if (wa.DialogResult.HasValue && wa.DialogResult.Value) TabellaCorrente.NoteGovernante = wa.NotaCostruita;
        }

        /// <summary>
        /// Deletes the preparation row by Id through the provider; the local sheet's item list is
        /// not changed here.
        /// </summary>
        internal void CancellaPreparazioneCamere(Annotazionipreparazionecamere item)
        {
            provider.CancellaPreparazioneCamere(item.Id);
        }
    }
}
