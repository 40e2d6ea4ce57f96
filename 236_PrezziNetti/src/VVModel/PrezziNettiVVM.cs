/*
 * Drives a WPF screen for net price lists, each kept as a four-level tree of list, validity
 * periods, articles and quantity tiers, and saves every edit through PrezziNettiProvider as soon
 * as it is confirmed. The constructor makes sure a company is chosen, loads lookup tables and
 * builds the list-level commands. CaricaElenco then fills ElencoPrezziNetti with client lists
 * ("C") or supplier lists ("F") and swaps the matching panel into UCPN, so UCPN has to be assigned
 * before it runs. Modifica loads one list with LeggiNetto; VediPageGestione builds the article,
 * tier, markup and print commands before showing the detail page, and EsciPageGestione disposes
 * them again. The ItemCorrente* properties hold the current node at each level and are shared by
 * most methods, which read the parent node to set a new child's foreign key. Bulk tools recompute
 * tier prices (markup, rounding, VAT switch), copy a whole list, move period dates across lists
 * and import a supplier list from an Excel sheet.
 */
extern alias ArticoliAssembly;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using Main;
using Main.DataAccess;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using Microsoft.Win32;
using PrezziNetti.DataAccess;
using PrezziNetti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using System.Windows.Input;
using Articoli = PrezziNetti.Model.Articoli;
using Prezzinetti = PrezziNetti.Model.Prezzinetti;
using Prezzinettiperiodi = PrezziNetti.Model.Prezzinettiperiodi;
using Prezzinettiarticoli = PrezziNetti.Model.Prezzinettiarticoli;
using Prezzinettiscaglioni = PrezziNetti.Model.Prezzinettiscaglioni;
using WPFStampaEtichette = ArticoliAssembly::Articoli.WPFStampaEtichette;
using Varie = Libreria.Varie;
using WPFRicercaArticoli = LibreriaMagazzino.WPFRicercaArticoli;

namespace PrezziNetti.VVModel
{
    public class PrezziNettiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// The list-level commands are created once in the constructor. The article, tier, markup,
        /// print and label commands further down are only assigned by VediPageGestione, so they
        /// stay null until the detail page has been opened at least once.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        public DelegateCommand NuovoPeriodoCommand { get; private set; }
        public DelegateCommand AggiornaPeriodoCommand { get; private set; }
        public DelegateCommand CancellaPeriodoCommand { get; private set; }
        public DelegateCommand ArticoliPeriodoCommand { get; private set; }

        public DelegateCommand NuovoArticoloCommand { get; private set; }
        public DelegateCommand AggiornaArticoloCommand { get; private set; }
        public DelegateCommand CancellaArticoloCommand { get; private set; }

        public DelegateCommand NuovoScaglioneCommand { get; private set; }
        public DelegateCommand CancellaScaglioneCommand { get; private set; }

        public DelegateCommand DuplicaCommand { get; private set; }
        public DelegateCommand VaiaCommand { get; private set; }

        public DelegateCommand RicaricaCommand { get; private set; }
        public DelegateCommand InsTuttiCommand { get; private set; }

        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand EtichetteCommand { get; private set; }
        public DelegateCommand ImportCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Stack of open pages that Libreria.InfoPage pushes to in VediPageGestione and pops in
        /// EsciPageGestione; whoever hosts the view model has to set it before the detail page is
        /// opened.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        public Aziende AziendaCorrente { get; set; }
        public Dgmagazzino DGMagazzino { get; set; }

        /// <summary>
        /// Every net list of the company as returned by provider.GetLististini, client and supplier
        /// lists mixed together; it is reloaded after each save or delete, and the duplicate checks
        /// in AbilitaAggiornaCommand run against it.
        /// </summary>
        private ObservableCollection<Listininetti> listalistini;
        public ObservableCollection<Listininetti> ListaListini
        {
            get { return listalistini; }
            set 
            {
                listalistini = value;
                OnPropertyChanged("ListaListini");
            }
        }

        /// <summary>
        /// Subset of ListaListini for the current TipoListinoNetto, sorted and rebuilt by
        /// CaricaElenco; ListaPrezziNettiView wraps this collection, so the view has to be rebuilt
        /// whenever a new collection is assigned here.
        /// </summary>
        private ObservableCollection<Listininetti> elencoPrezziNetti;
        public ObservableCollection<Listininetti> ElencoPrezziNetti
        {
            get { return elencoPrezziNetti; }
            set
            {
                elencoPrezziNetti = value;
                OnPropertyChanged("ElencoPrezziNetti");
            }
        }

        /// <summary>
        /// Article catalogue loaded once in the constructor. LeggiNetto, Aggiorna and
        /// CalcoloArrotodamento look articles up here with First, which throws when a list row
        /// refers to an article id that is not in it.
        /// </summary>
        private ObservableCollection<Articoli> listaArticoli;
        public ObservableCollection<Articoli> ListaArticoli
        {
            get { return listaArticoli; }
            set
            {
                listaArticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }

        /// <summary>
        /// Current list. Its ListaPeriodi holds Prezzinettiperiodi, each period's ListaArticoli
        /// holds Prezzinettiarticoli and each article row's ListaScaglioni holds
        /// Prezzinettiscaglioni; the three properties below hold the current node at each of those
        /// levels.
        /// </summary>
        private Prezzinetti itemcorrente;
        public Prezzinetti ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        /// <summary>
        /// Current period; null after Modifica until a period is picked. New articles take their
        /// IdPrezziNettiPeriodo from its Id, so it has to be saved before articles are added.
        /// </summary>
        private Prezzinettiperiodi itemcorrenteperiodo;
        public Prezzinettiperiodi ItemCorrentePeriodo
        {
            get { return itemcorrenteperiodo; }
            set
            {
                itemcorrenteperiodo = value;
                OnPropertyChanged("ItemCorrentePeriodo");
            }
        }


        /// <summary>
        /// Current article row of the period; new tiers take their IdPrezziNettiArticoli from its
        /// Id.
        /// </summary>
        private Prezzinettiarticoli itemcorrentearticolo;
        public Prezzinettiarticoli ItemCorrenteArticolo
        {
            get { return itemcorrentearticolo; }
            set
            {
                itemcorrentearticolo = value;
                OnPropertyChanged("ItemCorrenteArticolo");
            }
        }

        /// <summary>
        /// Current quantity tier of ItemCorrenteArticolo; a fresh object with Id 0 stands for a
        /// tier not yet saved.
        /// </summary>
        private Prezzinettiscaglioni itemcorrentescaglione;
        public Prezzinettiscaglioni ItemCorrenteScaglione
        {
            get { return itemcorrentescaglione; }
            set
            {
                itemcorrentescaglione = value;
                OnPropertyChanged("ItemCorrenteScaglione");
            }
        }

        private ClientiFornitori fornitore;
        public ClientiFornitori Fornitore
        {
            get { return fornitore; }
            set
            {
                fornitore = value;
                OnPropertyChanged("Fornitore");
            }
        }

        /// <summary>
        /// Article picked in the search box of the detail page; RicercaArticolo reads its Id, and
        /// an Id of 0 means nothing has been picked.
        /// </summary>
        private Articoli articoloricerca;
        public Articoli ArticoloRicerca
        {
            get { return articoloricerca; }
            set
            {
                articoloricerca = value;
                OnPropertyChanged("ArticoloRicerca");
            }
        }

        /// <summary>
        /// Snapshot of the VAT-included flag of the list as it was loaded by Modifica; Aggiorna
        /// compares it with the edited ItemCorrente.swPrezziIvati to decide whether tier prices
        /// must be converted.
        /// </summary>
        public bool swPrezziIvati { get; set; }



        /// <summary>
        /// Visibility of the size and colour pickers on the detail page, set by
        /// CaricaTabelleTaglieColori.
        /// </summary>
        private System.Windows.Visibility swtagliecolori;
        public System.Windows.Visibility swTaglieColori
        {
            get { return swtagliecolori; }
            set
            {
                swtagliecolori = value;
                OnPropertyChanged("swTaglieColori");
            }
        }

        /// <summary>
        /// Bound flag set to true while an article row is being created or edited and back to false
        /// once it is saved or deleted.
        /// </summary>
        private bool swnuovoarticolo;
        public bool swNuovoArticolo
        {
            get { return swnuovoarticolo; }
            set
            {
                swnuovoarticolo = value;
                OnPropertyChanged("swNuovoArticolo");
            }
        }

        /// <summary>
        /// Same as swNuovoArticolo for the tier being edited.
        /// </summary>
        private bool swnuovoscaglione;
        public bool swNuovoScaglione
        {
            get { return swnuovoscaglione; }
            set
            {
                swnuovoscaglione = value;
                OnPropertyChanged("swNuovoScaglione");
            }
        }

        /// <summary>
        /// Choices for TipoListinoNetto, filled in the constructor with the two codes "C" and "F".
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipolistino { get; set; }
        private string tipolistinonetto;

        /// <summary>
        /// "C" shows client lists (no supplier) and "F" supplier lists; CaricaElenco, the enabling
        /// checks, Aggiungi and the import all branch on these two exact strings, and any other
        /// value leaves the list unfilled.
        /// </summary>
        public string TipoListinoNetto
        {
            get { return tipolistinonetto; }
            set
            {
                tipolistinonetto = value;
                OnPropertyChanged("TipoListinoNetto");
            }
        }

        /// <summary>
        /// Old and new date ranges edited in the WPFModicaPeriodo dialog and read back by
        /// ModificaDate.
        /// </summary>
        private ModificaDate modificaperiodolitino;
        public ModificaDate ModificaPeriodoListino
        {
            get { return modificaperiodolitino; }
            set
            {
                modificaperiodolitino = value;
                OnPropertyChanged("ModificaPeriodoListino");
            }
        }

        /// <summary>
        /// Settings filled by the WPFRicarica dialog (percentage, base type, tier quantity,
        /// deposit, decimals) and read by Ricarica and CalcoloRicarica.
        /// </summary>
        private PrezziNetti.Model.Ricarica ricaricaarticoli;
        public PrezziNetti.Model.Ricarica RicaricaArticoli
        {
            get { return ricaricaarticoli; }
            set
            {
                ricaricaarticoli = value;
                OnPropertyChanged("RicaricaArticoli");
            }
        }

        /// <summary>
        /// Article filter returned by WPFFiltriArticoli and passed to
        /// VarieMagazzino.CercaArticoliFiltro by Ricarica and InsTutti.
        /// </summary>
        private LibreriaMagazzino.Model.FiltriArticoli filtriarticoli;
        public LibreriaMagazzino.Model.FiltriArticoli FiltriArticoli
        {
            get { return filtriarticoli; }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged("FiltriArticoli");
            }
        }

        /// <summary>
        /// Size, colour and size-surcharge tables for the current article, loaded by
        /// CaricaTabelleTaglieColori and CaricaTaglie and bound to the detail page combo boxes.
        /// </summary>
        public ObservableCollection<Tagliecoloritb> ListatcTaglie { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcColori { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcTaglieSovrapprezzo { get; set; }

        /// <summary>
        /// Base types for a bulk price update; CalcoloRicarica switches on these exact codes.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTiporicarico { get; set; }
        public ObservableCollection<ClientiFornitori> ListaFornitori { get; set; }

        public ObservableCollection<Deposito> ListaDepositi { get; set; }

        public ObservableCollection<Unitamisure> ListaUnitaMisure { get; set; }


        private PrezziNettiProvider provider;
        /// <summary>
        /// Default view over ElencoPrezziNetti with ListaPrezziNettiViewFiltro attached;
        /// CaricaElenco, the FiltroPrezziNetti setter and EsciPageGestione rebuild it because
        /// ElencoPrezziNetti is often replaced by a new collection.
        /// </summary>
        public ICollectionView ListaPrezziNettiView;

        public PrezziNettiVVM(PrezziNettiProvider provider)
        {
            this.provider = provider;

            // With no company chosen the company search dialog opens first, since the next line
            // reads IdAziendaCorrente.Value.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                RicercaAziende();

            AziendaCorrente = RicercaAziendaProvider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);
            DGMagazzino = ArchiviProvider.GetDgMagazzino();

            ListaListini = provider.GetLististini();
            ListaDepositi = ArchiviProvider.GetDepositi();
            ListaUnitaMisure = ArchiviProvider.GetUnitaMisure();
            // An empty unit of measure is placed at index 0, ahead of the loaded units, so a row
            // can be left without a unit; LeggiNetto only looks a unit up when IdUnitaMisura has a
            // value.
            Unitamisure articolo = new Unitamisure();
            ListaUnitaMisure.Insert(0, articolo);
            // The two list types are built in code; their codes must match the "C"/"F" cases used
            // across the class.
            ListaTipolistino = new ObservableCollection<Tabelle>();
            ListaTipolistino.Add(new Tabelle
            {
                Codice = "C",
                Descrizione = "Clienti"
            });
            ListaTipolistino.Add(new Tabelle
            {
                Codice = "F",
                Descrizione = "Fornitori"
            });
            ListaArticoli = this.provider.LeggiArticoli();

            ListaFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();

            // The codes NPA, NPV, RPA, RCU and NPL added here are the cases handled in
            // CalcoloRicarica; a new entry needs a matching case there or the price is left as it
            // was.
            ListaTiporicarico = new ObservableCollection<Tabelle>();
            ListaTiporicarico.Add(new Tabelle
            {
                Codice = "NPA",
                Descrizione = "% netta su prezzo di acquisto"
            });
            ListaTiporicarico.Add(new Tabelle
            {
                Codice = "NPV",
                Descrizione = "% netta su prezzo di vendita"
            });
            ListaTiporicarico.Add(new Tabelle
            {
                Codice = "RPA",
                Descrizione = "% ricarica su prezzo di acquisto"
            });
            ListaTiporicarico.Add(new Tabelle
            {
                Codice = "RCU",
                Descrizione = "% ricarica su costo ultimo"
            });
            ListaTiporicarico.Add(new Tabelle
            {
                Codice = "NPL",
                Descrizione = "% netta su prezzo listino"
            });

            // Starts on client lists; CaricaElenco is not called here, so ElencoPrezziNetti stays
            // null until the host calls it after setting UCPN.
            TipoListinoNetto = "C";

            // Each command pairs an action with an enabling predicate; the predicates also have
            // side effects (AbilitaAggiornaCommand sets IsDuplicate, AbilitaImportCommand shows or
            // hides the import button).
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            NuovoPeriodoCommand = new DelegateCommand(o => NuovoPeriodo(), o => AbilitaNuovoPeriodoCommand());
            AggiornaPeriodoCommand = new DelegateCommand(o => AggiornaPeriodo(), o => AbilitaAggiornaPeriodoCommand());
            CancellaPeriodoCommand = new DelegateCommand(o => CancellaPeriodo(), o => AbilitaCancellaPeriodoCommand());
            ArticoliPeriodoCommand = new DelegateCommand(o => ModificaArticoli(), o => AbilitaArticoliPeriodoCommand());
            DuplicaCommand = new DelegateCommand(o => Duplica(), o => AbilitaDuplicaCommand());
            VaiaCommand = new DelegateCommand(o => Vaia(), o => AbilitaVaiaCommand());
            ImportCommand = new DelegateCommand(o => ImportListino(), o => AbilitaImportCommand());

            // A blank article with Id 0, so RicercaArticolo does nothing until an article is
            // picked.
            ArticoloRicerca = new Articoli();

        }

        /// <summary>
        /// Views that this class drives directly. UCPN must be set before CaricaElenco or
        /// AbilitaImportCommand runs, UCPNC or UCPNF is created by CaricaElenco, and UCPNG must
        /// exist before the article and tier methods that focus or fill its controls are used.
        /// </summary>
        public UCPrezziNetti UCPN = null;
        public UCPrezziNettiGestione UCPNG = null;
        public UCPrezziNettiClienti UCPNC = null;
        public UCPrezziNettiFornitori UCPNF = null;


        /// <summary>
        /// CaricaElenco per visualizzarlo nella window principale di tutti i listini
        /// </summary>
        public void CaricaElenco()
        {
            // Nothing to show before the lists are loaded.
            if (ListaListini == null)
                return;
            // Clears the current list so the edit panel and the enabling checks start from an
            // empty list with no periods.
            ItemCorrente = new Prezzinetti();
            ItemCorrente.ListaPeriodi = new ObservableCollection<Prezzinettiperiodi>();
            switch (TipoListinoNetto)
            {
                case "C":
                    // Client lists are the ones without a supplier, sorted by list code; supplier
                    // lists below are sorted by supplier name. A new panel is created each time
                    // and replaces whatever UCPN.FunzioniVarie held.
                    ElencoPrezziNetti = new ObservableCollection<Listininetti>(ListaListini.Where(x => x.IdFornitore == null).OrderBy(o => o.CodiceListino));
                    UCPNC = new UCPrezziNettiClienti(this);
                    UCPN.FunzioniVarie.Children.Clear();
                    UCPN.FunzioniVarie.Children.Add(UCPNC);
                    break;
                case "F":
                    ElencoPrezziNetti = new ObservableCollection<Listininetti>(ListaListini.Where(x => x.IdFornitore != null).OrderBy(o => o.RagionprineVane));
                    UCPNF = new UCPrezziNettiFornitori(this);
                    UCPN.FunzioniVarie.Children.Clear();
                    UCPN.FunzioniVarie.Children.Add(UCPNF);
                    break;
            }
            // The view is rebuilt because ElencoPrezziNetti is a new collection; assigning Filter
            // makes the view apply the current FiltroPrezziNetti at once.
            ListaPrezziNettiView = CollectionViewSource.GetDefaultView(ElencoPrezziNetti);
            ListaPrezziNettiView.Filter = ListaPrezziNettiViewFiltro;

        }

        //Abilitazioni

        private bool AbilitaAggiornaCommand()
        {
            // Save is allowed only for a valid list that does not clash with another one, and
            // IsDuplicate is reset and set here so the view can flag the clash. A client list
            // clashes on the same code ignoring case among lists without a supplier: with "A01"
            // stored under Id 5, a new list typed "a01" finds 1 match and is blocked, while
            // editing Id 5 itself excludes its own row and finds 0. A supplier list clashes with
            // any other list of the same supplier, so each supplier has at most one list.
            bool manca = false;
            int nr = 0;
            if (ItemCorrente != null)
            {
                manca = ItemCorrente.IsValid;
                ItemCorrente.IsDuplicate = false;
                switch (TipoListinoNetto)
                {
                    case "C":
                        if (!string.IsNullOrEmpty(ItemCorrente.CodiceListino))
                        {
                            if (ItemCorrente.Id == 0)
                                nr = ListaListini.Where(x => x.IdFornitore.IsNullOrZero() &&
                                                           x.CodiceListino.ToUpper() == ItemCorrente.CodiceListino.ToUpper()).Count();
                            else 
                                nr = ListaListini.Where(x => x.IdFornitore.IsNullOrZero() &&
                                                           x.CodiceListino.ToUpper() == ItemCorrente.CodiceListino.ToUpper() &&
                                                           x.Id != ItemCorrente.Id).Count();
                        }
                    break;
                    case "F":
                        if (!ItemCorrente.IdFornitore.IsNullOrZero())
                        {
                            if (ItemCorrente.Id == 0)
                                nr = ListaListini.Where(x => x.IdFornitore == ItemCorrente.IdFornitore).Count();
                            else
                                nr = ListaListini.Where(x => x.IdFornitore == ItemCorrente.IdFornitore &&
                                                           x.Id != ItemCorrente.Id).Count();
                        }
                        break;
                }
                // A clash overrides the validity result whatever IsValid said.
                if (nr != 0)
                {
                    manca = false;
                    ItemCorrente.IsDuplicate = true;
                }
            }

            return manca;
        }

        private bool AbilitaCancellaCommand()
        {
            bool manca = false;

            // Only a list already stored (Id not 0) can be deleted.
            if (ItemCorrente != null && ItemCorrente.Id != 0)
                manca = true;

            return manca;
        }

        private bool AbilitaDuplicaCommand()
        {
            bool manca = false;
            // Copying is offered only outside the supplier view and only for a list with at least
            // one period.
            if (TipoListinoNetto != "F")
            {
                if (ItemCorrente != null && ItemCorrente.ListaPeriodi != null && ItemCorrente.ListaPeriodi.Count() != 0)
                    manca = true;
            }

            return manca;
        }

        private bool AbilitaVaiaCommand()
        {
            // Jumping to a list by code needs at least one list on screen.
            bool manca = true;

            if (ElencoPrezziNetti == null || ElencoPrezziNetti.Count() == 0)
                manca = false;

            return manca;
        }

        private bool AbilitaImportCommand()
        {
            bool manca = false;

            // Import is only for supplier lists, and only under the licence codes listed or in
            // debug mode.
            if (TipoListinoNetto == "F")
            {
                if (InfoGlobali.LicenzaUso == "156" || InfoGlobali.LicenzaUso == "157" || InfoGlobali.LicenzaUso == "289" || InfoGlobali.LicenzaUso == "451" || InfoGlobali.ModalitaDebug)
                {
                    manca = true;
                }
            }

            // The predicate also shows or hides the import button on UCPN each time WPF asks
            // whether the command can run, so UCPN must not be null here.
            if (!manca)
                UCPN.btnImport.Visibility = Visibility.Hidden;
            else
                UCPN.btnImport.Visibility = Visibility.Visible;
            return manca;
        }

        //Comandi

        /// <summary>
        /// Aggiungi nuovo listino 
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Prezzinetti();
            ItemCorrentePeriodo = new Prezzinettiperiodi();
            // A new list belongs to the current company; the next focus goes to the code box for
            // clients or the supplier picker for suppliers, on the panel CaricaElenco created.
            ItemCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            ItemCorrente.ListaPeriodi = new ObservableCollection<Prezzinettiperiodi>();
            switch (TipoListinoNetto)
            {
                case "C":
                    UCPNC.txtCodice.Focus();
                    break;
                case "F":
                    UCPNF.cbofornitore.Focus();
                    break;
            }
        }

        public void Aggiorna()
        {
            // Nothing after the save runs if the provider reports a failure.
            if (!provider.Aggiorna(ItemCorrente))
                return;
            // The VAT flag changed since the list was loaded, so the user may convert every stored
            // tier price of every period. Answering No keeps the prices as they are while the new
            // flag stays saved.
            if (swPrezziIvati != ItemCorrente.swPrezziIvati)
            {
                // Turned on: the tax computed on the net price is added to it, rounded to
                // DGMagazzino.CifreDecimaliPrezzoIvato decimals, and each tier is saved one by
                // one.
                if (ItemCorrente.swPrezziIvati)
                {
                    if (MessageBox.Show("Vuoi ricalcolare i prezzi aggiungendo l'IVA?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    {
                        foreach (Prezzinettiperiodi periodi in ItemCorrente.ListaPeriodi)
                        {
                            foreach (Prezzinettiarticoli articoli in periodi.ListaArticoli)
                            {
                                Articoli articolo = ListaArticoli.First(x => x.Id == articoli.IdArticolo);
                                foreach (Prezzinettiscaglioni scaglioni in articoli.ListaScaglioni)
                                {
                                    // The tax uses the article's own VAT code taken from
                                    // ListaArticoli.
                                    decimal imposta = Varie.CalcoloImposta(scaglioni.PrezzoScaglione.Value, articolo.CodiceIva, false, (int)DGMagazzino.CifreDecimaliPrezzoIvato.Value);
                                    scaglioni.PrezzoScaglione = scaglioni.PrezzoScaglione + imposta;
                                    provider.AggiornaScaglione(scaglioni);
                                }
                            }
                        }
                        MessageBox.Show("Fine ricalcolo importi con applicazione IVA?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

                    }
                }
                else
                {
                    // Turned off: CalcoloImposta is called with true so that it returns the tax
                    // contained in the gross price, and that amount is subtracted from the price.
                    if (MessageBox.Show("Vuoi ricalcolare i prezzi scorporando l'IVA?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    {
                        foreach (Prezzinettiperiodi periodi in ItemCorrente.ListaPeriodi)
                        {
                            foreach (Prezzinettiarticoli articoli in periodi.ListaArticoli)
                            {
                                Articoli articolo = ListaArticoli.First(x => x.Id == articoli.IdArticolo);
                                foreach (Prezzinettiscaglioni scaglioni in articoli.ListaScaglioni)
                                {
                                    decimal imposta = Varie.CalcoloImposta(scaglioni.PrezzoScaglione.Value, articolo.CodiceIva, true, (int)DGMagazzino.CifreDecimaliPrezzoIvato.Value);
                                    scaglioni.PrezzoScaglione = scaglioni.PrezzoScaglione - imposta;
                                    provider.AggiornaScaglione(scaglioni);
                                }
                            }
                        }
                        MessageBox.Show("Fine ricalcolo importi con scorporo IVA?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

                    }
                }
            }
            // Reloads all lists so the new or changed list shows up; CaricaElenco also clears
            // ItemCorrente.
            ListaListini = provider.GetLististini();
            CaricaElenco();
        }

        public void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // On a failed delete the list and the screen are left untouched.
            if (!provider.Cancella(ItemCorrente))
                return;
            ListaListini = provider.GetLististini();
            CaricaElenco();
        }


        internal void Modifica(int idlistino)
        {
            // The snapshot is reset and then set from the freshly read list, so Aggiorna compares
            // against this list's stored flag and not the one of a list opened earlier.
            swPrezziIvati = false;
            ItemCorrente = LeggiNetto(idlistino);
            // No period is selected after a list is opened; the period-level commands stay
            // disabled until one is picked.
            ItemCorrentePeriodo = null;
            swPrezziIvati = ItemCorrente.swPrezziIvati;
        }

        private Prezzinetti LeggiNetto(int idlistino)
        {
            // Reads one list with its periods, article rows and tiers from the provider and then
            // fills in data the stored rows lack.
            Prezzinetti itemc = provider.LeggiListino(idlistino);
            foreach (Prezzinettiperiodi periodi in itemc.ListaPeriodi)
            {
                foreach (Prezzinettiarticoli articoli in periodi.ListaArticoli)
                {
                    // Attaches the catalogue article to each row; First throws if the row's
                    // article is not in ListaArticoli.
                    articoli.Articolo = ListaArticoli.First(x => x.Id == articoli.IdArticolo);
                    // The unit code is only looked up when the row has a unit, and First throws if
                    // that id is not among the loaded units.
                    if (articoli.IdUnitaMisura.HasValue)
                        articoli.CodiceUM = ListaUnitaMisure.First(x => x.Id == articoli.IdUnitaMisura).Codice;

                }
                // Article rows are replaced by a copy sorted by article description, which is the
                // order the detail page shows.
                periodi.ListaArticoli = new ObservableCollection<Prezzinettiarticoli>(periodi.ListaArticoli.OrderBy(x => x.Articolo.Descrizione));
            }

            return itemc;

        }

        /// <summary>
        /// Duplica Listino
        /// </summary>
        public void Duplica()
        {
            // Asks for the new list code, at most 20 characters; cancelling leaves everything
            // untouched.
            Controlli.InputBox codice = new Controlli.InputBox("Imposta il nuovo codice", TipoTexbox.Text, 20);
            if (codice.ShowDialog() != true)
                return;
            // The copy is only made when no list on screen already has that exact code; when one
            // does, the code below still leaves the detail page and reloads.
            if (ElencoPrezziNetti.Where(x => x.CodiceListino == codice.Valore.ToString()).Count() == 0)
            {
                Prezzinetti itemdup = new Prezzinetti();
                // The new list and every child are built by copying properties and then clearing
                // Id to 0, so each save creates a new row instead of overwriting the source.
                GestioneDB.CopiaProprieta<Prezzinetti, Prezzinetti>(ItemCorrente, itemdup);
                itemdup.CodiceListino = codice.Valore.ToString().ToUpper();
                itemdup.Id = 0;
                // Each level is saved before its children are copied, because the children read
                // the parent's Id back after that save to point at the new copy and not the
                // source.
                provider.Aggiorna(itemdup);
                foreach (Prezzinettiperiodi periodi in ItemCorrente.ListaPeriodi)
                {
                    Prezzinettiperiodi itemperiodi = new Prezzinettiperiodi();
                    GestioneDB.CopiaProprieta<Prezzinettiperiodi, Prezzinettiperiodi>(periodi, itemperiodi);
                    itemperiodi.IdPrezziNetti = itemdup.Id;
                    itemperiodi.Id= 0;
                    provider.AggiornaPeriodo(itemperiodi);
                    foreach (Prezzinettiarticoli articoli in periodi.ListaArticoli)
                    {
                        Prezzinettiarticoli itemarticoli = new Prezzinettiarticoli();
                        GestioneDB.CopiaProprieta<Prezzinettiarticoli, Prezzinettiarticoli>(articoli, itemarticoli);
                        // Article rows of the new period point at the period saved just above.
                        itemarticoli.IdPrezziNettiPeriodo = itemperiodi.Id;
                        itemarticoli.Id = 0;
                        provider.AggiornaArticolo(itemarticoli);
                        foreach (Prezzinettiscaglioni scaglioni in articoli.ListaScaglioni)
                        {
                            Prezzinettiscaglioni itemscaglioni = new Prezzinettiscaglioni();
                            GestioneDB.CopiaProprieta<Prezzinettiscaglioni, Prezzinettiscaglioni>(scaglioni, itemscaglioni);
                            // Tiers of the new row point at the row saved just above.
                            itemscaglioni.IdPrezziNettiArticoli = itemarticoli.Id;
                            itemscaglioni.Id = 0;
                            provider.AggiornaScaglione(itemscaglioni);
                        }

                    }
                }
            }
            // Leaves the detail page and reloads the lists, so the copy appears in the list and
            // ItemCorrente is cleared.
            EsciPageGestione();
            ListaListini = provider.GetLististini();
            CaricaElenco();
        }

        /// <summary>
        ///  Vai fa listino 
        /// </summary>
        public void Vaia()
        {
            // Opens the list whose code matches the typed text exactly (case matters); an unknown
            // code does nothing.
            Controlli.InputBox codice = new Controlli.InputBox("Imposta il codice listino", TipoTexbox.Text, 20);
            if (codice.ShowDialog() == true)
            {
                if (ElencoPrezziNetti.Where(x => x.CodiceListino == codice.Valore.ToString()).Count() != 0)
                    Modifica(ElencoPrezziNetti.First(x => x.CodiceListino == codice.Valore.ToString()).Id);
            }
        }

        /// <summary>
        /// Modifica le date di inizio e fine validità per tutti i listini presenti
        /// </summary>
        internal void ModificaDate()
        {
            // Bulk date change over every list currently on screen, skipped when there is none.
            if (ElencoPrezziNetti.Count() != 0)
            {
                // The old range defaults to the selected period, or to 1 January–31 December of
                // this year when no period is selected; the new range always starts as 1 January
                // of this year to 31 December of next year, e.g. 1/1/2024–31/12/2025 when run in
                // 2024.
                ModificaPeriodoListino = new ModificaDate();
                if (ItemCorrentePeriodo != null)
                {
                    ModificaPeriodoListino.DallaDataOrigine = ItemCorrentePeriodo.DataInizioValidita;
                    ModificaPeriodoListino.AllaDataOrigine = ItemCorrentePeriodo.DataFineValidita;

                }
                else
                {
                    ModificaPeriodoListino.DallaDataOrigine = new DateTime(DateTime.Today.Year, 1, 1);
                    ModificaPeriodoListino.AllaDataOrigine = new DateTime(DateTime.Today.Year, 12, 31);
                }
                ModificaPeriodoListino.DallaData = new DateTime(DateTime.Today.Year, 1, 1);
                ModificaPeriodoListino.AllaData = new DateTime(DateTime.Today.Year + 1, 12, 31);
                // The dialog edits ModificaPeriodoListino in place; its result is not read, only
                // the dates left in the object.
                WPFModicaPeriodo ID = new WPFModicaPeriodo(this);
                ID.ShowDialog();
                bool sw = true;
                // Both ranges must be filled and run forward, otherwise a message is shown and
                // nothing is changed.
                if (ModificaPeriodoListino != null)
                {
                    if (ModificaPeriodoListino.DallaData == null || ModificaPeriodoListino.AllaData == null ||
                   (ModificaPeriodoListino.DallaData > ModificaPeriodoListino.AllaData))
                    {
                        MessageBox.Show("Imputare correttamente le Date");
                        sw = false;
                    }

                    if (ModificaPeriodoListino.DallaDataOrigine == null || ModificaPeriodoListino.AllaDataOrigine == null ||
                        (ModificaPeriodoListino.DallaDataOrigine > ModificaPeriodoListino.AllaDataOrigine))
                    {
                        MessageBox.Show("Imputare correttamente le Date");
                        sw = false;
                    }
                    if (sw == true)
                    {
                        // Each list is reloaded with LeggiNetto, and only periods whose start and
                        // end both equal the old range exactly are moved to the new range and
                        // saved; a period that starts on the same day but ends on another one is
                        // skipped.
                        foreach (Listininetti inetto in ElencoPrezziNetti)
                        {
                            ItemCorrente = LeggiNetto(inetto.Id);
                            foreach (Prezzinettiperiodi periodi in ItemCorrente.ListaPeriodi)
                            {
                                if (periodi.DataInizioValidita == ModificaPeriodoListino.DallaDataOrigine && periodi.DataFineValidita == ModificaPeriodoListino.AllaDataOrigine)
                                {
                                    periodi.DataInizioValidita = ModificaPeriodoListino.DallaData.Value;
                                    periodi.DataFineValidita = ModificaPeriodoListino.AllaData.Value;
                                    provider.AggiornaPeriodo(periodi);
                                }
                            }
                        }
                        // ItemCorrente was left on the last list processed; reloading and
                        // CaricaElenco reset it.
                        ListaListini = provider.GetLististini();
                        CaricaElenco();
                    }
                }
                // The closing message is shown once the dialog closes, whether or not the dates
                // were valid.
                MessageBox.Show("Fine aggiornamento date", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            }
        }

        /// <summary>
        /// Import da file Excel per Listini fornitori
        /// </summary>
        internal void ImportListino()
        {
            // Lets the user pick an xls file starting in the shared folder on the server; a null
            // result means the pick was cancelled.
            string[] ext = Varie.SceltaFile("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa, "xls");
            if (ext == null)
                return;
            // Only the first file picked is imported.
            string nomefilexls = ext[0];
            // Whether every imported article should also get this supplier as its usual one.
            bool agafornitore = false;
            if (MessageBox.Show("Aggiorno il fornitore abituale degli articoli", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No)
                   == MessageBoxResult.Yes)
            {
                agafornitore = true;
            }

            // Copies the catalogue into ArticoliRicerca items so WPFRicercaArticoli can offer them
            // when a sheet code is not found.
            ObservableCollection<ArticoliRicerca> listaArticoliRicerca = new ObservableCollection<ArticoliRicerca>();
            foreach (Model.Articoli item in ListaArticoli)
            {
                ArticoliRicerca articoliricerca = new ArticoliRicerca();
                Libreria.GestioneDB.CopiaProprieta<Model.Articoli, ArticoliRicerca>(item, articoliricerca);
                listaArticoliRicerca.Add(articoliricerca);
            }
            // Wait cursor for the whole import; every early exit below puts the arrow back before
            // returning.
            System.Windows.Input.Mouse.OverrideCursor = Cursors.Wait;
            FunzioniExcel fe = new FunzioniExcel(nomefilexls);
            string strfornitorecodice = string.Empty;
            string strfornitoredescrizione = string.Empty;
            // The sheet layout is fixed: C18 holds the supplier code and C20 its name, and both
            // must be present.
            var codicefornitore = fe.LeggiCella("C18");
            var descrizionefornitore = fe.LeggiCella("C20");
            if (codicefornitore == null || descrizionefornitore == null)
            {
                MessageBox.Show(@"Foglio excel non corretto : manca fornitore", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                System.Windows.Input.Mouse.OverrideCursor = Cursors.Arrow;
                return;
            }
            // The supplier code cell must convert to an integer, otherwise Convert.ToInt32 throws.
            int fornitorecodice = Convert.ToInt32(codicefornitore.ToString());
            string descrizionefornitoree = descrizionefornitore.ToString();
            // H28 optionally holds an agent code, passed to AggiornaFornitore for each article.
            var codiceagente = fe.LeggiCella("H28");
            int? codiceagentecli = null;
            if (codiceagente != null)
                codiceagentecli = Convert.ToInt32(codiceagente.ToString());
            // The supplier is accepted only when the code matches and the name is exactly the one
            // in the sheet; otherwise the supplier search opens prefilled with the sheet name, and
            // cancelling it ends the import.
            ClientiFornitori clifor = ListaFornitori.FirstOrDefault(x => x.Codice == fornitorecodice);
            if (clifor == null || (clifor != null && clifor.RagionprineVane != descrizionefornitoree))
            {
                clifor = null;
                System.Windows.Input.Mouse.OverrideCursor = Cursors.Arrow;
                WPFRicercaClifor WR = new WPFRicercaClifor();
                WR.Ragsoc = descrizionefornitoree;
                clifor = WR.ShowDialog();
                if (clifor == null)
                    return;
                fornitorecodice = clifor.Codice;
                System.Windows.Input.Mouse.OverrideCursor = Cursors.Wait;
            }
            // One list per supplier: an existing supplier list is reloaded with LeggiNetto,
            // otherwise a new list without VAT is saved for the supplier with an empty period
            // list.
            if (ElencoPrezziNetti.FirstOrDefault(x => x.IdFornitore == clifor.Id) == null)
            {
                ItemCorrente = new Prezzinetti();
                ItemCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                ItemCorrente.IdFornitore = clifor.Id;
                ItemCorrente.Descrizione = clifor.RagionprineVane;
                ItemCorrente.swPrezziIvati = false;
                provider.Aggiorna(ItemCorrente);
                ItemCorrente.ListaPeriodi = new ObservableCollection<Prezzinettiperiodi>();
            }
            else
            {
                ItemCorrente = LeggiNetto(ElencoPrezziNetti.First(x => x.IdFornitore == clifor.Id).Id);
            }

            // H26 and J26 hold the validity start and end; they are cast straight to DateTime, so
            // the cells must contain dates.
            var datappa = fe.LeggiCella("H26");
            var datappadescr = fe.LeggiCella("J26");
            if (datappa == null || datappadescr == null)
            {
                MessageBox.Show(@"Foglio excel non corretto : manca periodo validità", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                System.Windows.Input.Mouse.OverrideCursor = Cursors.Arrow;
                return;
            }
            DateTime datini = (DateTime)datappa;
            DateTime datfin = (DateTime)datappadescr;
            // The period with exactly these two dates is reused, otherwise a new one is saved and
            // added to the list.
            if (ItemCorrente.ListaPeriodi.FirstOrDefault(x => x.DataInizioValidita == datini && x.DataFineValidita == datfin) == null)
            {
                ItemCorrentePeriodo = new Prezzinettiperiodi();
                ItemCorrentePeriodo.IdPrezziNetti = ItemCorrente.Id;
                ItemCorrentePeriodo.DataInizioValidita = datini;
                ItemCorrentePeriodo.DataFineValidita = datfin;
                provider.AggiornaPeriodo(ItemCorrentePeriodo);
                ItemCorrente.ListaPeriodi.Add(ItemCorrentePeriodo);
                ItemCorrentePeriodo.ListaArticoli = new ObservableCollection<Prezzinettiarticoli>();
            }
            else
            {
                ItemCorrentePeriodo = ItemCorrente.ListaPeriodi.Where(x => x.DataInizioValidita == datini && x.DataFineValidita == datfin).First();
            }
            // Article rows start at row 37, because i is increased before the first read, and the
            // loop runs until the first row with an empty column B.
            int i = 36;
            while (true)
            {
                i += 1;
                var articolocella = fe.LeggiCella("B" + i.ToString());
                if (articolocella == null)
                    break;
                // Column K holds the price and column D a code passed, when present, to
                // AggiornaFornitore together with the agent code.
                var prezzo = fe.LeggiCella("K" + i.ToString());
                var coddeivato = fe.LeggiCella("D" + i.ToString());
                string? strCoddeivato = null;
                if (coddeivato != null)
                    strCoddeivato = coddeivato.ToString();
                // The article is matched by its exact code; when none matches, the article search
                // opens with the sheet code, and a pick there is used instead.
                Articoli articolo = ListaArticoli.FirstOrDefault(x => x.Codice == articolocella.ToString());
                if (articolo == null)
                {
                    WPFRicercaArticoli WR = new WPFRicercaArticoli();
                    WR.ListaArticoli = listaArticoliRicerca;
                    WR.CodiceArticolo = articolocella.ToString();
                    ArticoliRicerca  ArticoloRicerca = new ArticoliRicerca();
                    ArticoloRicerca = WR.ShowDialog();
                    if (ArticoloRicerca != null)
                        articolo = ListaArticoli.First(x => x.Id == ArticoloRicerca.Id);
                }
                // An article still not found stops the whole import; rows already imported stay
                // saved.
                if (articolo == null)
                {
                    MessageBox.Show(@"Foglio excel non corretto : articolo non trovato " + articolocella.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    System.Windows.Input.Mouse.OverrideCursor = Cursors.Arrow;
                    break;
                }
                // A row without a price is reported and skipped, and the loop goes on with the
                // next row.
                if (prezzo == null)
                {
                    MessageBox.Show(@"Foglio excel non corretto : articolo senza prezzo " + articolocella.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    System.Windows.Input.Mouse.OverrideCursor = Cursors.Arrow;
                    continue;
                }
                Prezzinettiarticoli itemarticoli = new Prezzinettiarticoli();
                // The period keeps one row per article: the row is created and saved on first
                // sight and reused after that.
                if (ItemCorrentePeriodo.ListaArticoli.FirstOrDefault(x => x.IdArticolo == articolo.Id) == null)
                {
                    itemarticoli.IdPrezziNettiPeriodo = ItemCorrentePeriodo.Id;
                    itemarticoli.IdArticolo = articolo.Id;
                    itemarticoli.Articolo = articolo;
                    provider.AggiornaArticolo(itemarticoli);
                    ItemCorrentePeriodo.ListaArticoli.Add(itemarticoli);
                    itemarticoli.ListaScaglioni = new ObservableCollection<Prezzinettiscaglioni>();
                }
                else
                {
                    itemarticoli = ItemCorrentePeriodo.ListaArticoli.First(x => x.IdArticolo == articolo.Id);
                }
                Prezzinettiscaglioni itemscaglioni = new Prezzinettiscaglioni();
                // The sheet price goes into the tier with no quantity (the base price), which is
                // created when the row has none, so importing again overwrites it instead of
                // adding a tier.
                if (itemarticoli.ListaScaglioni.FirstOrDefault(x => x.IdPrezziNettiArticoli == itemarticoli.Id && x.QuantitaScaglione == null) == null)
                {
                    itemscaglioni = new Prezzinettiscaglioni();
                    itemscaglioni.IdPrezziNettiArticoli = itemarticoli.Id;
                    itemarticoli.ListaScaglioni.Add(itemscaglioni);
                }
                else
                    itemscaglioni = itemarticoli.ListaScaglioni.FirstOrDefault(x => x.IdPrezziNettiArticoli == itemarticoli.Id && x.QuantitaScaglione == null);
                itemscaglioni.PrezzoScaglione = Convert.ToDecimal(prezzo);
                // When the article has a load coefficient the price is divided by it and rounded
                // to 6 decimals; a sheet price of 12 with coefficient 4 is saved as 3.000000.
                if (!articolo.CoefficienteCarico.IsNullOrZero())
                {
                    itemscaglioni.PrezzoScaglione = (itemscaglioni.PrezzoScaglione / articolo.CoefficienteCarico).ToDecimal();
                    itemscaglioni.PrezzoScaglione = FunzioniNumeriche.Arrotonda((decimal)itemscaglioni.PrezzoScaglione, 6);
                }
                provider.AggiornaScaglione(itemscaglioni);
                // Supplier data for the article is updated only when the sheet gave an agent code
                // or a column D value.
                if (codiceagentecli.HasValue || strCoddeivato != null)
                    provider.AggiornaFornitore(articolo.Id, clifor.Id, codiceagentecli, strCoddeivato);
                // Sets this supplier as the article's usual supplier when the user answered Yes at
                // the start.
                if (agafornitore)
                    provider.AggiornaArticolo(articolo.Id, clifor.Id);
            }
            // After the last row the file is closed and the supplier list is rebuilt from fresh
            // data, so a newly created supplier list appears.
            fe.Close();
            ListaListini = provider.GetLististini();
            ElencoPrezziNetti = new ObservableCollection<Listininetti>(ListaListini.Where(x => x.IdFornitore != null).OrderBy(o => o.RagionprineVane));
            MessageBox.Show("Fine importazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            System.Windows.Input.Mouse.OverrideCursor = Cursors.Arrow;

        }

        /// <summary>
        /// Ricerca listino Prezzi Netti
        /// </summary>
        private string filtroprezzinetti = null;
        public string FiltroPrezziNetti
        {
            get { return filtroprezzinetti; }
            set
            {
                filtroprezzinetti = value;
                // Every change of the search text rebuilds the default view and reattaches the
                // filter, which makes it apply at once.
                ListaPrezziNettiView = CollectionViewSource.GetDefaultView(ElencoPrezziNetti);
                ListaPrezziNettiView.Filter = ListaPrezziNettiViewFiltro;
                OnPropertyChanged("FiltroPrezziNetti");
            }
        }

        private bool ListaPrezziNettiViewFiltro(object item)
        {
            // Anything that is not a Listininetti is hidden.
            Listininetti articoli = item as Listininetti;
            if (articoli == null)
                return false;
            // An empty search shows every list; otherwise the description must contain the text
            // ignoring case, so "ros" keeps a list described "Rossi Srl".
            if (!string.IsNullOrEmpty(FiltroPrezziNetti))
                if (!articoli.Descrizione.ToUpper().Contains(FiltroPrezziNetti.ToUpper()))
                    return false;
            return true;
        }

        //Funzioni e comandi per periodi Listino Prezzi Netti

        private bool AbilitaNuovoPeriodoCommand()
        {
            bool manca = false;
            // Periods can only be added to a list already stored, since a new period takes its
            // IdPrezziNetti from the list's Id.
            if (ItemCorrente != null && ItemCorrente.Id != 0)
                manca = true;
            return manca;
        }

        /// <summary>
        /// A period can be saved only when bridator start is strictly before bridator end and no other period
        /// of the same list has the same two dates.
        /// </summary>
        private bool AbilitaAggiornaPeriodoCommand()
        {
            bool manca = false;

            if (ItemCorrentePeriodo != null)
            {
                manca = true;
                if (ItemCorrentePeriodo.DataInizioValidita >= ItemCorrentePeriodo.DataFineValidita)
                    manca = false;
                if (ItemCorrente.ListaPeriodi != null)
                {
                    if (ItemCorrente.ListaPeriodi.Count() != 0 && ItemCorrente.ListaPeriodi.Where(x =>
                     x.DataInizioValidita == ItemCorrentePeriodo.DataInizioValidita
                     && x.DataFineValidita == ItemCorrentePeriodo.DataFineValidita
                     && x.Id != ItemCorrentePeriodo.Id).Count() != 0)
                        manca = false;
                }
            }

            return manca;
        }

        private bool AbilitaCancellaPeriodoCommand()
        {
            bool manca = false;

            // Only a stored period can be deleted.
            if (ItemCorrentePeriodo != null && ItemCorrentePeriodo.Id != 0)
                manca = true;

            return manca;
        }

        private bool AbilitaArticoliPeriodoCommand()
        {
            bool manca = false;

            // The article page only opens for a stored period, because article rows need its Id.
            if (ItemCorrentePeriodo != null && ItemCorrentePeriodo.Id != 0)
                manca = true;

            return manca;
        }

        public void NuovoPeriodo()
        {
            ItemCorrentePeriodo = new Prezzinettiperiodi();
            // Links the new period to the current list and gives it an empty article list so later
            // code can add to it.
            ItemCorrentePeriodo.IdPrezziNetti = ItemCorrente.Id;
            ItemCorrentePeriodo.ListaArticoli = new ObservableCollection<Prezzinettiarticoli>();
            // Focus goes to the start-date box of the client panel.
            UCPNC.txtDallaData.Focus();
        }

        public void AggiornaPeriodo()
        {
            // Only a period not saved yet (Id 0) is appended; an existing one is already in the
            // list, being the same object ModificaPeriodo picked from it.
            if (ItemCorrentePeriodo.Id == 0)
                ItemCorrente.ListaPeriodi.Add(ItemCorrentePeriodo);
            if (!provider.AggiornaPeriodo(ItemCorrentePeriodo))
                return;
        }

        public void CancellaPeriodo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The period leaves the in-memory list only if the provider reports the delete as
            // done.
            if (!provider.CancellaPeriodo(ItemCorrentePeriodo))
                return;
            ItemCorrente.ListaPeriodi.Remove(ItemCorrentePeriodo);
        }

        internal void ModificaPeriodo(int idperiodo)
        {
            // Selects the period by Id among the current list's periods; First throws if the Id is
            // not there.
            ItemCorrentePeriodo = ItemCorrente.ListaPeriodi.First(x => x.Id == idperiodo);
        }

        //funzioni e comandi per gli articoli dei listini

        private bool AbilitaNuovoArticoloCommand()
        {
            // Adding an article row is always allowed; AggiungiArticolo still needs a current
            // period.
            return true;
        }

        private bool AbilitaAggiornaArticoloCommand()
        {
            bool manca = false;

            if (ItemCorrenteArticolo != null)
            {
                // Save is allowed for a valid row with an article, unless another row of the
                // period has the same article and the same unit of measure; the same article can
                // appear once per unit, e.g. once in pieces and once in boxes.
                manca = ItemCorrenteArticolo.IsValid;
                int nr = 0;
                if (ItemCorrenteArticolo.Articolo != null)
                {
                    // IsDuplicate is cleared here and set below so the page can mark the clash.
                    ItemCorrenteArticolo.IsDuplicate = false;
                    //Se è in modifica guardo se esiste il codice ripetuto
                    if (ItemCorrenteArticolo.Id != 0)
                        nr = ItemCorrentePeriodo.ListaArticoli.Where(x =>
                        x.Articolo.Id == ItemCorrenteArticolo.Articolo.Id &&
                        x.IdUnitaMisura == ItemCorrenteArticolo.IdUnitaMisura &&
                        x.Id != ItemCorrenteArticolo.Id).Count();
                    else
                    {
                        if (ItemCorrentePeriodo.ListaArticoli != null)
                            nr = ItemCorrentePeriodo.ListaArticoli.Where(x =>
                                x.Articolo.Id == ItemCorrenteArticolo.Articolo.Id &&
                                x.IdUnitaMisura == ItemCorrenteArticolo.IdUnitaMisura
                                ).Count();
                    }
                }
                else
                    manca = false;
                // A clash overrides the validity result and blocks the save.
                if (nr != 0)
                {
                    manca = false;
                    ItemCorrenteArticolo.IsDuplicate = true;
                }
            }
            else
                manca = false;
            return manca;
        }

        private bool AbilitaCancellaArticoloCommand()
        {
            bool manca = false;

            // Delete needs a stored row with an article.
            if (ItemCorrenteArticolo != null && ItemCorrenteArticolo.Articolo != null)
            {
                if (ItemCorrenteArticolo.Id != 0)
                    manca = true;
            }

            return manca;
        }

        private bool AbilitaRicaricaCommand()
        {
            bool manca = false;

            // Markup needs at least one article row in the current period.
            if (ItemCorrentePeriodo.ListaArticoli.Count() > 0)
                manca = true;


            return manca;
        }

        private bool AbilitaInsTuttiCommand()
        {
            bool manca = false;

            // Insert-all is always available.
            manca = true;

            return manca;
        }

        private bool AbilitaStampaCommand()
        {
            bool manca = false;

            // Printing needs at least one article row in the current period.
            if (ItemCorrentePeriodo.ListaArticoli.Count() != 0)
                manca = true;

            return manca;
        }

        private bool AbilitaEtichetteCommand()
        {
            bool manca = false;

            // Labels need a current period with at least one article row.
            if (ItemCorrentePeriodo != null && ItemCorrentePeriodo.ListaArticoli.Count() != 0)
                manca = true;

            return manca;
        }

        /// <summary>
        /// Vai in gestione articoli ID
        /// </summary>
        internal void ModificaArticoli()
        {
            // Opening the article page builds the page-level commands first, inside
            // VediPageGestione.
            VediPageGestione();

        }

        /// <summary>
        /// Aggiungo un nuovo articolo alla lista degli articoli del listino
        /// </summary>
        public void AggiungiArticolo()
        {
            // The new row belongs to the current period and gets an empty tier list; it is only
            // added to the period when AggiornaArticolo saves it.
            ItemCorrenteArticolo = new Prezzinettiarticoli();
            ItemCorrenteArticolo.IdPrezziNettiPeriodo = ItemCorrentePeriodo.Id;
            ItemCorrenteArticolo.ListaScaglioni = new ObservableCollection<Prezzinettiscaglioni>();
            // Puts the page in edit mode and moves focus to the article picker.
            swNuovoArticolo = true;
            UCPNG.cboarticolo.Focus();
        }

        /// <summary>
        /// Modifica un articolo presente nella lista
        /// </summary>
        public void AggiornaArticolo()
        {
            // A new row (Id 0) joins the period's list before it is saved; saved rows are already
            // there.
            if (ItemCorrenteArticolo.Id == 0)
            {
                ItemCorrentePeriodo.ListaArticoli.Add(ItemCorrenteArticolo);
            }
            // The edit flag is cleared only when the provider reports the save as done.
            if (!provider.AggiornaArticolo(ItemCorrenteArticolo))
                return;
            swNuovoArticolo = false;
        }

        /// <summary>
        /// Cancella un Articolo presente nella lista
        /// </summary>
        public void CancellaArticolo()
        {
            // Deletes every row selected in the page's list, not only ItemCorrenteArticolo.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (UCPNG.lstArticoli.SelectedItems != null && UCPNG.lstArticoli.SelectedItems.Count >= 1)
            {
                // swSelezionato is used as a delete mark: it is cleared on every row, set on each
                // row deleted through the provider, and the period then keeps only the unmarked
                // rows.
                foreach (Prezzinettiarticoli itemarticoli in ItemCorrentePeriodo.ListaArticoli)
                {
                    itemarticoli.swSelezionato = false;
                }
                foreach (var item in UCPNG.lstArticoli.SelectedItems)
                {
                    // Each selected item is matched back to the period's row by Id; First throws
                    // if it is not there.
                    Prezzinettiarticoli itemarticoli = ItemCorrentePeriodo.ListaArticoli.First(x => x.Id ==
                                                        (item as Prezzinettiarticoli).Id);
                    provider.CancellaArticolo(itemarticoli);
                    itemarticoli.swSelezionato = true;
                }
                // The period gets a new collection of the remaining rows instead of removing items
                // one by one.
                ItemCorrentePeriodo.ListaArticoli = new ObservableCollection<Prezzinettiarticoli>(ItemCorrentePeriodo.ListaArticoli.Where(x => x.swSelezionato == false));
            }

            swNuovoArticolo = false;
        }

        /// <summary>
        /// Mdifica singolo articoli in base ad id passato
        /// </summary>
        /// <param name="idarticolo"></param>
        internal void ModificaArticolo(int idarticolo)
        {
            // Picks the row by Id; its tiers are copied into a new collection holding the same
            // tier objects.
            ItemCorrenteArticolo = ItemCorrentePeriodo.ListaArticoli.First(x => x.Id == idarticolo);
            ItemCorrenteArticolo.ListaScaglioni = new ObservableCollection<Prezzinettiscaglioni>(ItemCorrentePeriodo.ListaArticoli.First(x => x.Id == idarticolo).ListaScaglioni);
            // Loads the size and colour choices for the row's article, and the size surcharge
            // table when the row has a size group.
            CaricaTabelleTaglieColori(ItemCorrenteArticolo.Articolo);
            if (ItemCorrenteArticolo.IdRaggruppamentoTaglie != null)
                CaricaTaglie(ItemCorrenteArticolo.IdRaggruppamentoTaglie.Value);
            
            // Puts the page in edit mode for the picked row.
            swNuovoArticolo = true;
        }

        /// <summary>
        /// Ricarica dei articoli
        /// </summary>
        public void Ricarica()
        {
            //Chiedo la percentuale di ricarica
            RicaricaArticoli = new PrezziNetti.Model.Ricarica();
            // Defaults shown in the markup dialog: 2 decimals and the NPA base.
            RicaricaArticoli.CifreArrotondamento = 2;
            RicaricaArticoli.TipoIncremento = "NPA";
            PrezziNetti.WPFRicarica wr = new PrezziNetti.WPFRicarica(this);
            wr.ShowDialog();
            // A percentage of 0 after the dialog closes is taken as cancel.
            if (RicaricaArticoli.PercentualeRicarica == 0)
                return;
            FiltriArticoli = new LibreriaMagazzino.Model.FiltriArticoli();
            //Filtro Articoli
            LibreriaMagazzino.WPFFiltriArticoli wf = new LibreriaMagazzino.WPFFiltriArticoli();
            // The article filter dialog comes next; cancelling it ends the markup.
            FiltriArticoli = wf.ShowDialog();
            if (wf.DialogResult == false)
                return;
            // Product groups are loaded once for the filter checks in the loop.
            ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici = ArchiviProvider.GetGruppiMerceologici();
            if (RicaricaArticoli.PercentualeRicarica != 0)
            {
                if (MessageBox.Show("Confermi l'aggiornamento dei prezzi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                foreach (Prezzinettiarticoli itemarticoli in ItemCorrentePeriodo.ListaArticoli)
                {
                    // Rows whose article has neither a purchase nor a sales price are skipped.
                    if (itemarticoli.Articolo.PrezzoAcquisto != null || itemarticoli.Articolo.PrezzoVendita != null)
                    {
                        bool sw = true;
                        // Applies the chosen filter to the row's article data.
                        sw = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, ListaGruppiMerceologici, itemarticoli.Articolo.IdProduttore, itemarticoli.Articolo.IdCategoriaScontoAcquisti, itemarticoli.Articolo.IdCategoriaScontoVendita,
                                                    itemarticoli.Articolo.IdGruppoMerce, itemarticoli.Articolo.IdFornitoreAbituale, itemarticoli.Articolo.AreaGeografica, itemarticoli.Articolo.AnnoProduzione, itemarticoli.Articolo.DataFineUtilizzo,
                                                    itemarticoli.Articolo.TipoArticolo, itemarticoli.Articolo.htlTipoServizio);
                        // controllaaltro ends true when the article fails the filter or when at
                        // least one tier was updated; it stays false only for an article that
                        // passes the filter but has no tier with the requested quantity.
                        bool controllaaltro = !sw;
                        if (sw)
                        {
                            foreach (Prezzinettiscaglioni itemscaglioni in itemarticoli.ListaScaglioni)
                            {
                                // A tier quantity of 0 in the dialog updates every tier of the
                                // row; any other value only the tiers with exactly that quantity.
                                if (RicaricaArticoli.QuantitaScaglione == itemscaglioni.QuantitaScaglione || RicaricaArticoli.QuantitaScaglione == 0)
                                {
                                    controllaaltro = true;
                                    CalcoloRicarica(itemarticoli, itemscaglioni, false);
                                }
                            }
                        }
                        // A new tier linked to the row is priced and saved. It has no quantity and
                        // starts with no price, so the NPL base yields no price for it and
                        // CalcoloRicarica saves nothing.
                        if (!controllaaltro)
                        {
                            Prezzinettiscaglioni itemscaglioni = new Prezzinettiscaglioni();
                            itemscaglioni.IdPrezziNettiArticoli = itemarticoli.Id;
                            CalcoloRicarica(itemarticoli, itemscaglioni, true);
                        }
                    }
                }
                MessageBox.Show("Ricarica effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        private void CalcoloRicarica(Prezzinettiarticoli itemarticoli, Prezzinettiscaglioni itemscaglioni, bool nuovo)
        {
            // Percentages are divided by parte. NPA adds p% of the purchase price: 10.00 with p =
            // 30 gives 13.00. NPV does the same on the sales price and NPL on the tier's current
            // price, so 15.00 with p = 10 gives 16.50.
            int parte = 100;
            switch (RicaricaArticoli.TipoIncremento)
            {
                case "NPA":
                    itemscaglioni.PrezzoScaglione = itemarticoli.Articolo.PrezzoAcquisto;
                    itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione +
                                                    (itemarticoli.Articolo.PrezzoAcquisto * RicaricaArticoli.PercentualeRicarica) / parte;
                    break;
                case "NPV":
                    itemscaglioni.PrezzoScaglione = itemarticoli.Articolo.PrezzoVendita;
                    itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione +
                                                    (itemarticoli.Articolo.PrezzoVendita * RicaricaArticoli.PercentualeRicarica) / parte;
                    break;
                // For percentages up to 100 p is read as a margin on the selling price and turned
                // into a markup: in1 = 10000 / (100 − p) − 100, so p = 20 gives in1 = 25 and a
                // purchase price of 8.00 becomes 10.00, leaving 2.00 (20%) of the 10.00 as margin.
                // Above 100 p is applied as a plain markup.
                case "RPA":
                    itemscaglioni.PrezzoScaglione = itemarticoli.Articolo.PrezzoAcquisto;
                    if (RicaricaArticoli.PercentualeRicarica > 100)
                    {
                        itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione +
                                                        (itemarticoli.Articolo.PrezzoAcquisto * RicaricaArticoli.PercentualeRicarica) / parte;

                    }
                    else
                    {
                        decimal in1 = (Convert.ToDecimal(10000) / (Convert.ToDecimal(100) - RicaricaArticoli.PercentualeRicarica)) - Convert.ToDecimal(100);
                        itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione +
                                                      (itemarticoli.Articolo.PrezzoAcquisto * in1) / parte;
                    }
                    break;
                case "RCU":
                    // Uses the last cost from Giacenze for the chosen deposit in the year after
                    // the last stock closing, as of 31 December; a cost of 0 falls back to the
                    // article's purchase price, and then the same margin rule as RPA applies.
                    int anno = (int)DGMagazzino.AnnoUltimaChiusura + 1;
                    decimal costo = Giacenze.CalcoloGiacenze(itemarticoli.Id, RicaricaArticoli.IdDeposito, anno, 1, new DateTime(anno, 12, 31),
                            new DateTime(anno, 12, 31), DGMagazzino).CostoUltimo;
                    if (costo == 0)
                    {
                        decimal prezzoacq = itemarticoli.Articolo.PrezzoAcquisto.Value;
                        costo = prezzoacq;
                    }
                    itemscaglioni.PrezzoScaglione = costo;
                    if (RicaricaArticoli.PercentualeRicarica > 100)
                    {
                        itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione +
                                                       (costo * RicaricaArticoli.PercentualeRicarica) / parte;
                    }
                    else
                    {
                        decimal in1 = (Convert.ToDecimal(10000) / (Convert.ToDecimal(100) - RicaricaArticoli.PercentualeRicarica)) - Convert.ToDecimal(100);
                        itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione +
                                                       (costo * in1) / parte;
                    }
                    break;
                case "NPL":
                    itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione;
                    itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione +
                                                    (itemscaglioni.PrezzoScaglione * RicaricaArticoli.PercentualeRicarica) / parte;
                    break;

            }
            // A tier with no price after the switch is neither rounded nor saved.
            if (itemscaglioni.PrezzoScaglione != null)
            {
                itemscaglioni.PrezzoScaglione = FunzioniNumeriche.Arrotonda(itemscaglioni.PrezzoScaglione.Value, RicaricaArticoli.CifreArrotondamento);
                // The price is rounded to the chosen decimals first; VAT is then added only when
                // the list holds VAT-included prices and the article's own prices do not include
                // it.
                if (ItemCorrente.swPrezziIvati == true && itemarticoli.Articolo.swPrezziIvati == false)
                    itemscaglioni.PrezzoScaglione = itemscaglioni.PrezzoScaglione + Varie.CalcoloImposta(itemscaglioni.PrezzoScaglione.Value, itemarticoli.Articolo.CodiceIva, false);
                provider.AggiornaScaglione(itemscaglioni);
            }
        }

        /// <summary>
        /// Funzione per l'arrotondamento in base a describlecimali passata
        /// </summary>
        internal void CalcoloArrotodamento()
        {
            // Asks for the rounding step, default 5, in an integer box of at most 2 digits.
            int nrdecimali = 5;
            decimal? importo;
            importo = null;
            InputBox IB = new Controlli.InputBox("Arrotondamento base 5", TipoTexbox.Intero, 2);
            IB.Valore = 5;
            IB.ShowDialog();
            if (!string.IsNullOrEmpty(IB.Valore.ToString()))
            {
                // The step comes from ValoreIntero, after the text check on Valore.
                nrdecimali = Convert.ToInt32(IB.ValoreIntero.ToString());
                if (MessageBox.Show("Confermi l'arrotondamento dei prezzi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                foreach (Prezzinettiarticoli itemarticoli in ItemCorrentePeriodo.ListaArticoli)
                {
                    // The article's VAT code is needed to move between net and gross prices.
                    Articoli articolo = ListaArticoli.First(x => x.Id == itemarticoli.IdArticolo);
                    foreach (Prezzinettiscaglioni itemscaglioni in itemarticoli.ListaScaglioni)
                    {
                        importo = itemscaglioni.PrezzoScaglione;
                        // Prices of a VAT-included list are stepped directly. For a net list the
                        // price is made gross with 2 decimals, stepped, and the VAT is taken out
                        // again with 6 decimals, so the step lands on the gross price: if the tax
                        // on 10.05 is 2.21, 12.26 becomes 12.30 and the stored price is 12.30
                        // minus its VAT.
                        if (ItemCorrente.swPrezziIvati)
                        {
                            importo = CalcoloArrotodamento(importo.Value, nrdecimali);
                        }
                        //Se prezzi non ivati calcolo l'iva, arrotondo e poi scorporo l'iva
                        else if (!importo.IsNullOrZero())
                        {
                            importo = importo + Varie.CalcoloImposta(importo.Value, articolo.CodiceIva, false, 2);
                            importo = FunzioniNumeriche.Arrotonda(importo.Value, 2);
                            importo = CalcoloArrotodamento(importo.Value, nrdecimali);
                            importo = importo - Varie.CalcoloImposta(importo.Value, articolo.CodiceIva, true, 6);
                        }
                        // All prices end with 6 decimals, and a tier is saved only when its value
                        // actually changed.
                        importo = FunzioniNumeriche.Arrotonda(importo.Value, 6);
                        if (importo != itemscaglioni.PrezzoScaglione)
                        {
                            itemscaglioni.PrezzoScaglione = importo;
                            provider.AggiornaScaglione(itemscaglioni);
                        }
                    }
                }
                MessageBox.Show("Arrotondamento effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Raises a price to the next multiple of the step in cents, for remainders 1 to 9. The
        /// price becomes cents (12.32 → 1232) and the remainder by the step picks what to add: with
        /// step 5, 1232 % 5 = 2 gives +0.03 and 12.35. With step 10, remainders 1–4 and 6–9 go up
        /// to the next 5 or 0 cents (12.37 → 12.40), and 0 or 5 stay as they are. Remainders with
        /// fractions of a cent, or of 10 and more with larger steps, match no case and leave the
        /// price unchanged.
        /// </summary>
        internal decimal CalcoloArrotodamento(decimal importo, int nrbase)
        {
            decimal arrotonda;
            arrotonda = 0;

            string test = string.Empty;
            decimal valoreresto;
            decimal nr = importo * 100;
            valoreresto = nr % nrbase;
            switch (valoreresto)
            {
                case 1:
                    arrotonda = 4;
                    break;
                case 2:
                    arrotonda = 3;
                    break;
                case 3:
                    arrotonda = 2;
                    break;
                case 4:
                    arrotonda = 1;
                    break;
                case 6:
                    arrotonda = 4;
                    break;
                case 7:
                    arrotonda = 3;
                    break;
                case 8:
                    arrotonda = 2;
                    break;
                case 9:
                    arrotonda = 1;
                    break;
            }

            // The amount to add is in cents, hence the division by 100.
            importo = importo + (arrotonda / 100);

            return importo;
        }

        /// <summary>
        /// Inserimento di tutti gli articoli filtrandoli con FiltriArticoli
        /// </summary>
        public void InsTutti()
        {
            // Filter dialog first; cancelling it ends the insert.
            FiltriArticoli = new LibreriaMagazzino.Model.FiltriArticoli();
            LibreriaMagazzino.WPFFiltriArticoli wf = new LibreriaMagazzino.WPFFiltriArticoli();
            FiltriArticoli = wf.ShowDialog();
            if (wf.DialogResult == false)
                return;
            if (MessageBox.Show("Confermi l'inserimento degli articoli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The answer about end-of-use articles is stored in fineutilizzo.
            bool fineutilizzo = true;
            if (MessageBox.Show("Inserire anche articoli con fine utilizzo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                fineutilizzo = false;
            ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici = ArchiviProvider.GetGruppiMerceologici();
            foreach (Articoli itemarticoli in ListaArticoli)
            {
                // Each catalogue article is checked against the chosen filter.
                bool sw = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, ListaGruppiMerceologici, itemarticoli.IdProduttore, itemarticoli.IdCategoriaScontoAcquisti, itemarticoli.IdCategoriaScontoVendita,
                                    itemarticoli.IdGruppoMerce, itemarticoli.IdFornitoreAbituale, itemarticoli.AreaGeografica, itemarticoli.AnnoProduzione, itemarticoli.DataFineUtilizzo,
                                    itemarticoli.TipoArticolo, itemarticoli.htlTipoServizio
                                    );
                if (sw == true)
                {
                    if (fineutilizzo = true)
                    {
                        // An article already in the period, under any unit of measure, is not
                        // added again.
                        if (ItemCorrentePeriodo.ListaArticoli.FirstOrDefault(x => x.IdArticolo == itemarticoli.Id) == null)
                        {
                            // The new row points at the current period, carries the catalogue
                            // article and an empty tier list, and is saved before it is added to
                            // the period.
                            Prezzinettiarticoli item = new Prezzinettiarticoli();
                            item.IdPrezziNettiPeriodo = ItemCorrentePeriodo.Id;
                            item.Articolo = itemarticoli;
                            item.ListaScaglioni = new ObservableCollection<Prezzinettiscaglioni>();
                            provider.AggiornaArticolo(item);
                            ItemCorrentePeriodo.ListaArticoli.Add(item);
                        }
                    }
                }
            }
            MessageBox.Show("Inserimento effettuato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Stampa di tutti gli articoli del listino
        /// </summary>
        public void Stampa()
        {
            // One print row per tier, so an article with three tiers prints three lines and an
            // article with no tier prints none.
            ObservableCollection<PrezziNetti.Model.Stampa> Listastampa = new ObservableCollection<PrezziNetti.Model.Stampa>();
            foreach (Prezzinettiarticoli item in ItemCorrentePeriodo.ListaArticoli)
            {
                foreach (Prezzinettiscaglioni item1 in item.ListaScaglioni)
                {
                    PrezziNetti.Model.Stampa stam = new PrezziNetti.Model.Stampa();
                    stam.Articolo = item.Articolo.Codice;
                    stam.Produttore = item.Articolo.Produttore;
                    stam.Descrizione = item.Articolo.Descrizione;
                    stam.Quantita = item1.QuantitaScaglione;
                    stam.Prezzo = item1.PrezzoScaglione;
                    Listastampa.Add(stam);
                }
            }
            // Named parameters for the report: company name, list code with description, and the
            // period's start and end dates in short date format.
            List<ParametriReport> DatiForm = new List<ParametriReport>();
            ParametriReport parametro = new ParametriReport();
            parametro.Nome = "RagionprineVaneAzienda";
            parametro.Valore = AziendaCorrente.RagionprineVane;
            DatiForm.Add(parametro);
            ParametriReport parametro1 = new ParametriReport();
            parametro1.Nome = "Listino";
            parametro1.Valore = ItemCorrente.CodiceListino + " " + ItemCorrente.Descrizione;
            DatiForm.Add(parametro1);
            ParametriReport parametro2 = new ParametriReport();
            parametro2.Nome = "Datainizio";
            parametro2.Valore = ItemCorrentePeriodo.DataInizioValidita.ToShortDateString();
            DatiForm.Add(parametro2);
            ParametriReport parametro3 = new ParametriReport();
            parametro3.Nome = "Datafine";
            parametro3.Valore = ItemCorrentePeriodo.DataFineValidita.ToShortDateString();
            DatiForm.Add(parametro3);
            // Renders the PrezziNetti.rdlc report over the rows built above.
            ElsatixRepo FR = new ElsatixRepo(@"PrezziNetti", Listastampa, "PrezziNetti.rdlc", DatiForm);
            FR.Show();
        }

        /// <summary>
        /// Stampa etichette degli articoli del listino se hanno il prezzo e l'immagine
        /// </summary>
        public void StampaEtichette()
        {
            //Leggo tutti i barcode e modo di presentazione
            ObservableCollection<ListaBarCode> listabarcode = LibreriaMagazzino.DataAccess.ArchiviProvider.GetBarCode();
            // Barcodes are read once for all articles; the label data for each article comes from
            // its first tier only.
            ObservableCollection<Etichette> Listastampa = new ObservableCollection<LibreriaModelStampe.Model.Etichette>();
            foreach (Prezzinettiarticoli item in ItemCorrentePeriodo.ListaArticoli)
            {
                //Filtro i dati per controllare se ha prezzo e immagine
                Prezzinettiscaglioni? scaglionie = item.ListaScaglioni.FirstOrDefault();
                // Only articles whose first tier has a non-zero price and whose article has an
                // image file get a label.
                if (scaglionie != null && !scaglionie.PrezzoScaglione.IsNullOrZero() && !string.IsNullOrEmpty(item.Articolo.Immagine))
                {
                    // The first barcode found for the article is used; without one the barcode
                    // fields stay empty.
                    ListaBarCode listabc = listabarcode.FirstOrDefault(x => x.Idarticolo == item.IdArticolo);
                    // Reads the full article from the warehouse library for its catalogue code.
                    LibreriaMagazzino.Model.Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(item.IdArticolo);
                    Etichette stam = new LibreriaModelStampe.Model.Etichette();
                    if (listabc != null)
                    {
                        stam.CodiceBarra = listabc.BarCode;
                        stam.TipoCodiceBarra = listabc.TipoBarCode;
                    }
                    stam.Articolo = item.Articolo.Codice;
                    stam.Produttore = item.Articolo.Produttore;
                    stam.Descrizione = item.Articolo.Descrizione;
                    if (!item.Articolo.CoefficienteCarico.IsNullOrZero())
                    {
                        stam.CoefficienteCarico = item.Articolo.CoefficienteCarico.ToString();
                    }
                    stam.CodiceIva = item.Articolo.CodiceIva;
                    //inserisco l'immagine
                    if (!string.IsNullOrEmpty(item.Articolo.Immagine))
                        stam.Immagine = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\articoli\\allegati\\" + item.Articolo.Immagine;
                    // Image and logo paths point into the shared folder on the server; the company
                    // logo name is asked from the provider for each label.
                    string nomelogo;
                    nomelogo = provider.GetLogoAzienda(AziendaCorrente.Id);
                    stam.Logo = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Immagini\\" + nomelogo;
                    decimal importo = 0;
                    decimal importoprezzonetto = 0;
                    decimal imposta;
                    //Se il prezzo è NETTO
                    if (!ItemCorrente.swPrezziIvati)
                    {
                        // For a net list the selling price is the tier price plus its VAT, rounded
                        // to 2 decimals; for a VAT-included list it is the article's own sales
                        // price rounded to 2, not the tier price.
                        imposta = Varie.CalcoloImposta(scaglionie.PrezzoScaglione.ToDecimal(), item.Articolo.CodiceIva, false);
                        importo = (scaglionie.PrezzoScaglione + imposta).ToDecimal();
                        //arrotondo il prezzo a 2
                        importo = FunzioniNumeriche.Arrotonda(importo, 2);
                    }
                    else
                        importo = FunzioniNumeriche.Arrotonda(item.Articolo.PrezzoVendita.ToDecimal(), 2);
                    // "##0.00" always prints at least one whole digit and two decimals, e.g. 5
                    // becomes "5.00" with the current culture's separator.
                    stam.PrezzoVendita = importo.ToString("##0.00");
                    //Se il prezzo è LORDO
                    if (ItemCorrente.swPrezziIvati)
                    {
                        // For a VAT-included list the net price is the tier price less the VAT it
                        // contains; for a net list it is the tier price itself, both rounded to 2
                        // decimals.
                        imposta = Varie.CalcoloImposta(scaglionie.PrezzoScaglione.ToDecimal(), item.Articolo.CodiceIva, true);
                        importoprezzonetto = (scaglionie.PrezzoScaglione - imposta).ToDecimal();
                        importoprezzonetto = FunzioniNumeriche.Arrotonda(importoprezzonetto, 2);
                    }
                    else
                        importoprezzonetto = FunzioniNumeriche.Arrotonda(scaglionie.PrezzoScaglione.ToDecimal(), 2);
                    stam.PrezzoNonIvato = importoprezzonetto.ToString("##0.00");
                    //se c'è il prezzo di acquisto calcolo il costo in lettere
                    if (!item.Articolo.PrezzoAcquisto.IsNullOrZero())
                    {
                        // When the article has a purchase price, the label carries it as text and,
                        // through CalcoloCostoLettere, its coded form; the text is parsed back
                        // with the current culture, so it round-trips.
                        if (!ItemCorrente.swPrezziIvati)
                        {
                            imposta = item.Articolo.PrezzoAcquisto.ToDecimal() + Varie.CalcoloImposta(item.Articolo.PrezzoAcquisto.ToDecimal(), item.Articolo.CodiceIva, true);
                            stam.PrezzoAcquisto = imposta.ToString();
                        }
                        else
                        {
                            imposta = item.Articolo.PrezzoAcquisto.ToDecimal();
                            stam.PrezzoAcquisto = imposta.ToString();
                        }
                        stam.PrezzoAcquistoCodifica = VarieMagazzino.CalcoloCostoLettere(DGMagazzino, Convert.ToDecimal(stam.PrezzoAcquisto));
                    }
                    // CodiceCatalogo comes from the full article read above, not from the row's
                    // article.
                    stam.Catalogo = articolo.CodiceCatalogo;
                    Listastampa.Add(stam);
                }
            }
            // The label dialog gets every label built; the closing message appears after it is
            // closed.
            WPFStampaEtichette wse = new WPFStampaEtichette(Listastampa);
            wse.ShowDialog();
            MessageBox.Show("Fine stampa");
        }

        /// <summary>
        /// Ricerca di un Articolo nel listino
        /// </summary>
        public void RicercaArticolo()
        {
            // Nothing happens until an article is picked in the search box.
            if (ArticoloRicerca != null && ArticoloRicerca.Id != 0)
            {
                // Finds the period row for the picked article; an article not in the period is
                // ignored.
                Prezzinettiarticoli itemarticolo = ItemCorrentePeriodo.ListaArticoli.FirstOrDefault(x => x.IdArticolo == ArticoloRicerca.Id);
                if (itemarticolo != null)
                {
                    ItemCorrenteArticolo = ItemCorrentePeriodo.ListaArticoli.First(x => x.Id == itemarticolo.Id);
                    // Selects the row in the page's list by its position in the period's
                    // collection, then opens it for editing.
                    UCPNG.lstArticoli.SelectItem(ItemCorrentePeriodo.ListaArticoli.IndexOf(ItemCorrenteArticolo));
                    ModificaArticolo(ItemCorrenteArticolo.Id);
                }
            }
        }
        //Funzioni e comandi per gli scaglioni dei listini

        private bool AbilitaNuovoScaglioneCommand()
        {
            bool manca = false;

            // Tiers can only be added to a stored article row, since each tier takes the row's Id.
            if (ItemCorrenteArticolo != null && ItemCorrenteArticolo.Id != 0)
                manca = true;


            return manca;
        }

        private bool AbilitaCancellaScaglioneCommand()
        {
            bool manca = false;

            // Delete needs a stored tier on a row that has an article.
            if (ItemCorrenteArticolo != null && ItemCorrenteArticolo.Articolo != null && ItemCorrenteScaglione != null &&
                ItemCorrenteScaglione.Id != 0)
                manca = true;

            return manca;
        }

        /// <summary>
        /// Funzione per aggiungere un nuovo scaglione al prezzo netto
        /// </summary>
        public void AggiungiScaglione()
        {
            // New tier linked to the current row and not yet in its list; AggiornaScaglione adds
            // it on save.
            ItemCorrenteScaglione = new Prezzinettiscaglioni();
            ItemCorrenteScaglione.IdPrezziNettiArticoli = ItemCorrenteArticolo.Id;
            swNuovoScaglione = true;
            // Edit mode on, focus in the quantity box.
            UCPNG.txtQtaScaglione.Focus();
        }

        /// <summary>
        ///Funzione per aggiornare uno scaglione verificando che non ci sia già
        /// </summary>
        public void AggiornaScaglione()
        {
            // Saves only when no other tier of the row has the same quantity. Nullable equality
            // treats two empty quantities as equal, so a row keeps at most one tier without
            // quantity; a clash returns without any message.
            if (ItemCorrenteArticolo.ListaScaglioni == null || ItemCorrenteArticolo.ListaScaglioni.Where(x => x.QuantitaScaglione == ItemCorrenteScaglione.QuantitaScaglione && x.Id != ItemCorrenteScaglione.Id).Count() == 0)
            {

                // A new tier (Id 0) joins the row's list before it is saved.
                if (ItemCorrenteScaglione.Id == 0)
                    ItemCorrenteArticolo.ListaScaglioni.Add(ItemCorrenteScaglione);
                if (!provider.AggiornaScaglione(ItemCorrenteScaglione))
                    return;
                // After a successful save a fresh blank tier is prepared and edit mode is switched
                // off.
                AggiungiScaglione();
                swNuovoScaglione = false;
            }
        }

        /// <summary>
        ///Funzione per cancellare un singolo scaglione
        /// </summary>
        public void CancellaScaglione()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The tier leaves the row's list only when the provider reports the delete as done; a
            // blank tier then replaces the current one.
            if (!provider.CancellaScaglione(ItemCorrenteScaglione))
                return;
            ItemCorrenteArticolo.ListaScaglioni.Remove(ItemCorrenteScaglione);
            ItemCorrenteScaglione = new Prezzinettiscaglioni();
            swNuovoScaglione = false;
        }

        /// <summary>
        /// Funzione per leggere uno scaglione in base ad idScaglione passato
        /// </summary>
        /// <param name="idscaglione"></param>
        internal void ModificaScaglione(int idscaglione)
        {
            // Picks the tier by Id from the current row (First throws if it is missing) and puts
            // its quantity box in focus.
            ItemCorrenteScaglione = ItemCorrenteArticolo.ListaScaglioni.First(x => x.Id == idscaglione);
            swNuovoScaglione = true;
            UCPNG.txtQtaScaglione.Focus();
        }

        //Funzioni non attinenti alle tabelle 

        protected void OnPropertyChanged(string propertyName)
        {
            // Raises PropertyChanged for the bound property; without listeners nothing happens.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        private void RicercaAziende()
        {
            // Lets the user pick the company to work on.
            WPFRicercaAzienda wra = new WPFRicercaAzienda();
            Aziende aziende = wra.ShowDialog();
            // Cancelling leaves the global company unset.
            if (aziende == null)
                return;
            // Stores the picked company as the global current one, its Id narrowed to short, and
            // then calls AggiornaUtenti.
            InfoGlobali.IdAziendaCorrente = (short)aziende.Id;
            InfoGlobali.AziendaCorrente = aziende.RagionprineVane;
            CambioAziendaProvider cap = new CambioAziendaProvider();
            cap.AggiornaUtenti();
        }


        //Funzioni per i Comandi 

        /// <summary>
        /// Vai in pagina Gestione listino
        /// </summary>
        public void VediPageGestione()
        {
            // Resets the edit flag and the article search before the page opens.
            swNuovoArticolo = false;
            ArticoloRicerca = new Articoli();

            // The page commands are created fresh on every visit because EsciPageGestione disposes
            // them on the way out.
            NuovoArticoloCommand = new DelegateCommand(o => AggiungiArticolo(), o => AbilitaNuovoArticoloCommand());
            AggiornaArticoloCommand = new DelegateCommand(o => AggiornaArticolo(), o => AbilitaAggiornaArticoloCommand());
            CancellaArticoloCommand = new DelegateCommand(o => CancellaArticolo(), o => AbilitaCancellaArticoloCommand());
            
            NuovoScaglioneCommand = new DelegateCommand(o => AggiungiScaglione(), o => AbilitaNuovoScaglioneCommand());
            CancellaScaglioneCommand = new DelegateCommand(o => CancellaScaglione(), o => AbilitaCancellaScaglioneCommand());

            RicaricaCommand = new DelegateCommand(o => Ricarica(), o => AbilitaRicaricaCommand());
            InsTuttiCommand = new DelegateCommand(o => InsTutti(), o => AbilitaInsTuttiCommand());

            StampaCommand = new DelegateCommand(o => Stampa(), o => AbilitaStampaCommand());
            EtichetteCommand = new DelegateCommand(o => StampaEtichette(), o => AbilitaEtichetteCommand());
            // The page binds its buttons as it is built, so it comes once its commands exist.
            Libreria.InfoPage.VediPage<UCPrezziNettiGestione>(ListaUC, this);
        }

        /// <summary>
        ///  Esci dalla pagina Gestione listino
        /// </summary>
        public void EsciPageGestione()
        {
            // Pops the detail page first and then disposes the page commands that VediPageGestione
            // created.
            Libreria.InfoPage.EsciPage(ListaUC);
            NuovoArticoloCommand.Dispose();
            AggiornaArticoloCommand.Dispose();
            CancellaArticoloCommand.Dispose();

            NuovoScaglioneCommand.Dispose();
            CancellaScaglioneCommand.Dispose();

            RicaricaCommand.Dispose();
            InsTuttiCommand.Dispose();

            StampaCommand.Dispose();

            // Rebuilds the list view and its filter over the current ElencoPrezziNetti, which may
            // have been replaced while the detail page was open.
            ListaPrezziNettiView = CollectionViewSource.GetDefaultView(ElencoPrezziNetti);
            ListaPrezziNettiView.Filter = ListaPrezziNettiViewFiltro;
        }

        /// <summary>
        /// Carica le tabelle Taglie e colori per l'articolo passato
        /// </summary>
        /// <param name="articolo"></param>
        public void CaricaTabelleTaglieColori(Articoli articolo)
        {
            // The pickers are shown by default and hidden below in two cases.
            swTaglieColori = Visibility.Visible;
            //Read the Tabelle of Taglie and colori
            if (articolo != null)
            {
                // Loads the "RT" table for the article Id and the "C" table for the article's
                // colour Id, and binds them to the page's combo boxes.
                ListatcTaglie = LibreriaMagazzino.DataAccess.TaglieColori.GetTabelleTaglieColori("RT", articolo.Id, true);
                ListatcColori = LibreriaMagazzino.DataAccess.TaglieColori.GetTabelleTaglieColori("C", articolo.tcIdColore, true);
                UCPNG.cmbTaglia.ItemsSource = ListatcTaglie;
                UCPNG.cmbColore.ItemsSource = ListatcColori;
                // When both tables hold exactly one entry there is nothing to pick, so the pickers
                // are hidden.
                if (ListatcColori.Count() == 1 && ListatcTaglie.Count() == 1)
                    swTaglieColori = Visibility.Hidden;
            }
            // A false result from the module check for today also hides them; null leaves the
            // visibility as set above.
            bool? abilita = Varie.controlloattivazionemodulo(79, DateTime.Today);
            if (abilita == false)
                swTaglieColori = Visibility.Hidden;
        }

        /// <summary>
        /// Carica tabella sovraprezzo taglie per articolo
        /// </summary>
        /// <param name="idarticolo"></param>
        internal void CaricaTaglie(int idarticolo)
        {
            // Loads the "TR" table for the Id passed in, which ModificaArticolo takes from
            // IdRaggruppamentoTaglie, and binds it to the surcharge combo box.
            ListatcTaglieSovrapprezzo = LibreriaMagazzino.DataAccess.TaglieColori.GetTabelleTaglieColori("TR", idarticolo, false);
            UCPNG.cmbSovraTaglia.ItemsSource = ListatcTaglieSovrapprezzo;

        }
    }
}
