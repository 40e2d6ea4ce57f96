/*
 * Drives the WPF pages that show and edit stock records (giacenze) by article and depot, on top of
 * a GiacenzeProvider that does every read and write. The constructor loads the article list into a
 * filtered collection view, and the four filter properties re-filter that view. Choosing an
 * article fills its depot rows. From there the management page adds, updates or deletes a depot
 * row and its yearly rows, and the "Dati annuali" page shows the yearly rows. Two further pages
 * load stock and sottoscorta quantities for the articles that pass a filter dialog, and save them
 * one row at a time. Pages are pushed on ListaUC through InfoPage with this object as their
 * context. The caller must assign ListaUC and Pannello before any page method runs, because the
 * constructor sets neither.
 */
using Controlli;
using Controlli.Command;
using Giacenze.DataAccess;
using Giacenze.Model;
using Deposito = Giacenze.Model.Deposito;
using ListaArticoli = Giacenze.Model.ListaArticoli;
using Produttori = Giacenze.Model.Produttori;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Linq.Expressions;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Giacenze.VVModel
{
    /// <summary>
    /// View model shared by the article list and by every page that InfoPage shows from it. Most
    /// state is held in the ItemCorrente* properties and the NuovoItem flag, which the page methods
    /// set and later read back.
    /// </summary>
    public class GiacenzeVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack handed to InfoPage on each page change. It is never created in this
        /// class, so the owner must set it before VediPage*, EsciPage* or the Richiamo* handlers
        /// run.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Default view over the collection loaded in the constructor. It is created only there,
        /// and the filter setters install ListaArticoliViewFiltro on it.
        /// </summary>
        public ICollectionView ListaArticoliView;
        /// <summary>
        /// Side button bar. It is never created here, yet Aggiungi, Aggiorna, VediPageGestione and
        /// CreaPannello all use it, so it must be set from outside first.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        public Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// Created in VediPageGestione and disposed in EsciPageGestione, together with the three
        /// commands that follow.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand PannelloCommand { get; private set; }
        public DelegateCommand AggiornaGiacenzeCommand { get; private set; }
        public DelegateCommand CancellaGiacenzeCommand { get; private set; }
        /// <summary>
        /// Created in GestioneStock each time the stock page is opened, together with the next
        /// three commands.
        /// </summary>
        public DelegateCommand CaricaStockCommand { get; private set; }
        public DelegateCommand AnnoPrecedenteStockCommand { get; private set; }
        public DelegateCommand StampaStockCommand { get; private set; }
        public DelegateCommand StampaGiacenzeCommand { get; private set; }
        /// <summary>
        /// Created in GestioneSottoscorta together with TuttiSottoscortaCommand.
        /// </summary>
        public DelegateCommand CaricaSottoscortaCommand { get; private set; }
        public DelegateCommand TuttiSottoscortaCommand { get; private set; }

        #region Properties comuni
        /// <summary>
        /// Aggiungi and AggiungiGiacenze set this to true, and Modifica and ModificaGiacenze set it
        /// to false. It is passed as the second argument to provider.Aggiorna and
        /// provider.AggiornaGiacenze, and VediPageGestione uses it to disable the side panel while
        /// a new depot row is unsaved.
        /// </summary>
        public bool NuovoItem = false;

        private double altezzapannello;
        public double AltezzaPannello { 
            get { return altezzapannello; }
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }

        /// <summary>
        /// Set once by the constructor. Every load and save in this class goes through it.
        /// </summary>
        private GiacenzeProvider provider;
        private ObservableCollection<ListaArticoli> listaArticoli;
        public ObservableCollection<ListaArticoli> ListaArticoli
        {
            get { return listaArticoli; }
            set 
            { 
                listaArticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }

        private ObservableCollection<Articolideposito> listaArticoliDepositi;
        public ObservableCollection<Articolideposito> ListaArticoliDepositi
        {
            get { return listaArticoliDepositi; }
            set 
            { 
                listaArticoliDepositi = value;
                OnPropertyChanged("ListaArticoliDepositi");
            }
        }

        /// <summary>
        /// Magazine settings, read once in the constructor. This object supplies AnnoUltimaChiusura
        /// and UtilizzoSezionali, and it is passed to the provider and to the stock calculation.
        /// </summary>
        public Dgmagazzino DGMagazzino { get; set; }

        /// <summary>
        /// LeggiArticoloDepositi sets this from Clone() of the selected list row, not from the row
        /// itself. Aggiungi, CaricaTabelleTaglieColori and ModificaGiacenze read its Id.
        /// </summary>
        private ListaArticoli itemcorrentearticolo;
        public ListaArticoli ItemCorrenteArticolo
        {
            get { return itemcorrentearticolo; }
            set
            {
                itemcorrentearticolo = value;
                OnPropertyChanged("ItemCorrenteArticolo");
            }
        }

        private Articolideposito itemcorrentearticolodeposito;
        public Articolideposito ItemCorrenteArticoloDeposito
        {
            get { return itemcorrentearticolodeposito; }
            set
            {
                itemcorrentearticolodeposito = value;
                OnPropertyChanged("ItemCorrenteArticoloDeposito");
            }
        }

        private Deposito itemcorrentedeposito;
        public Deposito ItemCorrenteDeposito
        {
            get { return itemcorrentedeposito; }
            set
            {
                itemcorrentedeposito = value;
                OnPropertyChanged("ItemCorrenteDeposito");
            }
        }

        private Model.Giacenze itemcorrentegiacenze;
        public Model.Giacenze ItemCorrenteGiacenze
        {
            get { return itemcorrentegiacenze; }
            set
            {
                itemcorrentegiacenze = value;
                OnPropertyChanged("ItemCorrenteGiacenze");
            }
        }

        private decimal marginemedio;
        public decimal MargineMedio
        {
            get { return marginemedio; }
            set
            {
                marginemedio = value;
                OnPropertyChanged("MargineMedio");
            }
        }
        #endregion

        #region Filtri
        /// <summary>
        /// Each filter setter assigns the predicate to ListaArticoliView.Filter again, which makes
        /// WPF re-run it over every row. ListaArticoliView must already exist when any of these
        /// setters runs.
        /// </summary>
        private Produttori filtroProduttore;
        public Produttori FiltroProduttore
        {
            get { return this.filtroProduttore; }
            set
            {
                this.filtroProduttore = value;
                this.ListaArticoliView.Filter = new Predicate<object>(ListaArticoliViewFiltro);
                OnPropertyChanged("FiltroProduttore");
            }
        }

        private int? filtroGruppi;
        public int? FiltroGruppi
        {
            get { return this.filtroGruppi; }
            set
            {
                this.filtroGruppi = value;
                this.ListaArticoliView.Filter = new Predicate<object>(ListaArticoliViewFiltro);
                OnPropertyChanged("FiltroGruppi");
            }
        }

        private string filtroArticolo;
        public string FiltroArticolo
        {
            get { return this.filtroArticolo; }
            set
            {
                this.filtroArticolo = value;
                this.ListaArticoliView.Filter = new Predicate<object>(ListaArticoliViewFiltro);
                OnPropertyChanged("FiltroArticolo");
            }
        }

        private Tabelle tipoRicercaAnagrafica;
        public Tabelle TipoRicercaAnagrafica
        {
            get { return tipoRicercaAnagrafica; }
            set
            {
                this.tipoRicercaAnagrafica = value;
                this.ListaArticoliView.Filter = new Predicate<object>(ListaArticoliViewFiltro);
                OnPropertyChanged("TipoRicercaAnagrafica");
            }
        }

        /// <summary>
        /// Cerca con filtri di ricerca se non proveniente da anagrafica generica
        /// </summary>
        private bool ListaArticoliViewFiltro(object item)
        {
            // A row reaches true only if it passes every active filter, and a null row is
            // rejected.
            ListaArticoli articolo = (ListaArticoli)item;
            if (articolo == null) return false;

            // The text filter applies only when FiltroArticolo is not empty. In mode "C" only the
            // filter text is upper-cased, so a filter of "ab" matches the code "XAB1" but not
            // "xab1". In mode "D" both sides are upper-cased. Any other Codice applies no text
            // test.
            if (!string.IsNullOrEmpty(FiltroArticolo))
            {
                switch (TipoRicercaAnagrafica.Codice)
                {
                    case "C":
                        if (!articolo.Codice.Contains(FiltroArticolo.ToUpper())) return false;
                        break;
                    case "D":
                        if (!articolo.Descrizione.ToUpper().Contains(FiltroArticolo.ToUpper())) return false;
                        break;
                }
            }
            // When a producer filter is set, articles with no producer are excluded.
            if (FiltroProduttore != null)
            {
                if (articolo.IdProduttore == null || articolo.IdProduttore != FiltroProduttore.Id) return false;
            }
            if (FiltroGruppi != null)
            {
                // Same rule for the group filter: a null IdGruppoMerce never passes once
                // FiltroGruppi has a value.
                if (articolo.IdGruppoMerce == null || articolo.IdGruppoMerce != FiltroGruppi) return false;
            }
            return true;
        }
        #endregion

        #region Stampa giacenze
        /// <summary>
        /// Year used by the stock page. GestioneStock sets it to the current year, and LeggiStock,
        /// CreaGiacenze and AnnoPrecedenteStock read it. AnnoPrecedenteStock uses this value minus
        /// one.
        /// </summary>
        private int stockesercizio;
        public int StockEsercizio
        {
            get { return this.stockesercizio; }
            set
            {
                this.stockesercizio = value;
                OnPropertyChanged("StockEsercizio");
            }
        }

        private int stocksezionale;
        public int StockSezionale
        {
            get { return this.stocksezionale; }
            set
            {
                this.stocksezionale = value;
                OnPropertyChanged("StockSezionale");
            }
        }

        /// <summary>
        /// While this is 0, as GestioneStock leaves it, CaricaStockCommand stays disabled.
        /// StampaStock looks up the depot description by this value.
        /// </summary>
        private int stockiddeposito;
        public int StockIdDeposito
        {
            get { return this.stockiddeposito; }
            set
            {
                this.stockiddeposito = value;
                OnPropertyChanged("StockIdDeposito");
            }
        }

        /// <summary>
        /// CaricaStock and CaricaSottoscorta set this to false at the start, and set it back to
        /// true when loading ends or the filter dialog is cancelled.
        /// </summary>
        private bool swesci = false;
        public bool swEsci
        {
            get { return this.swesci; }
            set
            {
                this.swesci = value;
                OnPropertyChanged("swEsci");
            }
        }

        /// <summary>
        /// Holds the value that CaricaStock or CaricaSottoscorta receive from the filter dialog.
        /// CercaArticoliFiltro then tests each article against it.
        /// </summary>
        private FiltriArticoli filtriarticoli;
        public FiltriArticoli FiltriArticoli
        {
            get { return this.filtriarticoli; }
            set
            {
                this.filtriarticoli = value;
                OnPropertyChanged("FiltriArticoli");
            }
        }

        /// <summary>
        /// Holds only the rows that LeggiStock gave a non-zero Id. StampaStock and the report use
        /// this list.
        /// </summary>
        private ObservableCollection<Model.ListaStock> listastock;
        public ObservableCollection<Model.ListaStock> ListaStock
        {
            get { return listastock; }
            set
            {
                listastock = value;
                OnPropertyChanged("ListaStock");
            }
        }

        /// <summary>
        /// Holds every article, ordered by code. It is refilled by each stock or sottoscorta load
        /// before the filter runs.
        /// </summary>
        private ObservableCollection<ArticoliRicerca> elencoArticoli;
        public ObservableCollection<ArticoliRicerca> ElencoArticoli
        {
            get { return elencoArticoli; }
            set
            {
                elencoArticoli = value;
                OnPropertyChanged("ElencoArticoli");
            }
        }

        #endregion

        #region Sottoscorta
        /// <summary>
        /// Depot for the sottoscorta page. A value of 0 keeps CaricaSottoscortaCommand disabled,
        /// and each loaded row is stamped with this value.
        /// </summary>
        private int sottoscortaiddeposito;
        public int SottoscortaIdDeposito
        {
            get { return this.sottoscortaiddeposito; }
            set
            {
                this.sottoscortaiddeposito = value;
                OnPropertyChanged("SottoscortaIdDeposito");
            }
        }

        private ObservableCollection<ListaSottoscorta> listasottoscorta;
        public ObservableCollection<ListaSottoscorta> ListaSottoscorta
        {
            get { return listasottoscorta; }
            set
            {
                listasottoscorta = value;
                OnPropertyChanged("ListaSottoscorta");
            }
        }
        #endregion

        #region Taglie Colori

        public ObservableCollection<Tagliecoloritb> ListatcTaglie { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcVarianti { get; set; }
        public ObservableCollection<Tagliecoloritb> ListatcColori { get; set; }
        /// <summary>
        /// CaricaTabelleTaglieColori sets this to Visible, or to Collapsed when the article has a
        /// single colour and a single size.
        /// </summary>
        private Visibility swtagliecolori;
        public Visibility swTaglieColori
        {
            get { return swtagliecolori; }
            set
            {
                swtagliecolori = value;
                OnPropertyChanged("swTaglieColori");
            }
        }
        #endregion

        #region Visibilia si/no
        /// <summary>
        /// ctrVisibilitaGiacenze sets this flag. It is true while a yearly row is being added or
        /// edited and false after a reload.
        /// </summary>
        private bool swgiacenze;
        public bool swGiacenze
        {
            get { return swgiacenze; }
            set
            {
                swgiacenze = value;
                OnPropertyChanged("swGiacenze");
            }
        }

        /// <summary>
        /// Can only be true when sezionali are in use and the visibility level is 9. Otherwise
        /// ctrVisibilitaGiacenze forces it to false.
        /// </summary>
        private bool swgiacenzesezionale;
        public bool swGiacenzeSezionale
        {
            get { return swgiacenzesezionale; }
            set
            {
                swgiacenzesezionale = value;
                OnPropertyChanged("swGiacenzeSezionale");
            }
        }

        private Visibility swsezionale;
        public Visibility swSezionale
        {
            get { return swsezionale; }
            set
            {
                swsezionale = value;
                OnPropertyChanged("swSezionale");
            }
        }

        /// <summary>
        /// Sezionale passed to provider.GetGiacenze by LeggiGiacenze. It starts at 1.
        /// </summary>
        private int filtrosezionale = 1;
        public int FiltroSezionale
        {
            get { return filtrosezionale; }
            set
            {
                filtrosezionale = value;
                OnPropertyChanged("FiltroSezionale");
            }
        }

        private int? idprecedente;
        public int? IdPrecedente 
        {
            get { return idprecedente; }
            set
            {
                idprecedente = value;
                OnPropertyChanged("IdPrecedente");
            }
        }
        #endregion


        public GiacenzeVVM(GiacenzeProvider provider)
        {
            this.provider = provider;

            // Settings and the current company are loaded before the article list, because the
            // later steps depend on them.
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaArticoli = this.provider.GetListaArticoli();
            ListaArticoliView = CollectionViewSource.GetDefaultView(ListaArticoli);
            ListaGruppiMerceologici = this.provider.GetGruppiMerceologici();
            ListaProduttori = this.provider.GetProduttori();
            ListaDepositi = provider.GetDepositi();

            // Offers two search modes, "C" and "D", which ListaArticoliViewFiltro tests. Both are
            // given Id 0.
            ListaTipiRicerca = new ObservableCollection<Tabelle>();
            ListaTipiRicerca.Add(new Tabelle() { Codice = "C", Descrizione = "Codice", Id = 0 });
            ListaTipiRicerca.Add(new Tabelle() { Codice = "D", Descrizione = "Descrizione", Id = 0 });
            // Selecting index 1 makes Descrizione the default search mode. It also installs the
            // filter for the first time.
            TipoRicercaAnagrafica = ListaTipiRicerca[1];

            // Starts with an empty Deposito so bindings have an object before any depot is chosen.
            ItemCorrenteDeposito = new Deposito();
        }
        public ObservableCollection<Produttori> ListaProduttori { get; set; }
        public ObservableCollection<Model.GruppiMerceologici> ListaGruppiMerceologici { get; set; }
        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        public ObservableCollection<Tabelle> ListaTipiRicerca { get; set; }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Takes the row selected in the article list, keeps a clone of it as the current article,
        /// and loads that article's depot rows through the provider using DGMagazzino. This must
        /// run before Aggiungi or VediPageGestione, which read ItemCorrenteArticolo.Id.
        /// </summary>
        internal void LeggiArticoloDepositi(object articoloselezionato)
        {
            ItemCorrenteArticolo = ((ListaArticoli)articoloselezionato).Clone() as ListaArticoli;
            ListaArticoliDepositi = new ObservableCollection<Articolideposito>();
            ListaArticoliDepositi = provider.GetArticoliDeposito(ItemCorrenteArticolo.Id, DGMagazzino);
        }

        /// <summary>
        /// Acts as the CanExecute test for AggiornaCommand, so it runs each time WPF asks. It
        /// clears IsDuplicate and then sets it again when a match is found. A match needs the
        /// current row's taglia, variante and colore all non-null. If any one of them is null, no
        /// other row is counted, so the row is never flagged as a duplicate.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            ItemCorrenteArticoloDeposito.IsDuplicate = false;
            int query = 0;
            query = ListaArticoliDepositi.Where(x =>
                x.Id != ItemCorrenteArticoloDeposito.Id &&
                x.IdArticolo == ItemCorrenteArticoloDeposito.IdArticolo &&
                ItemCorrenteArticoloDeposito.IdTaglia != null &&
                x.IdTaglia == ItemCorrenteArticoloDeposito.IdTaglia &&
                ItemCorrenteArticoloDeposito.IdVariante != null &&
                x.IdVariante == ItemCorrenteArticoloDeposito.IdVariante &&
                ItemCorrenteArticoloDeposito.IdColore != null &&
                x.IdColore == ItemCorrenteArticoloDeposito.IdColore &&
                x.Deposito.Id == ItemCorrenteArticoloDeposito.Deposito?.Id).Count();
            // Starts from the row's own validation, and then lets a duplicate or a missing depot
            // turn it off.
            bool valido = ItemCorrenteArticoloDeposito.IsValid;
            if (query != 0)
            {
                valido = false;
                ItemCorrenteArticoloDeposito.IsDuplicate = true;
            }
            // A row with no depot chosen yet matches no other row above, and is not valid.
            if (ItemCorrenteArticoloDeposito.Deposito == null) valido = false;

            return valido;
        }

        /// <summary>
        /// Id 0 marks a row that has not been saved yet, so it cannot be deleted.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ItemCorrenteArticoloDeposito.Id == 0) return false;
            return true;
        }

        /// <summary>
        /// Starts a new depot row for the current article. The panel is disabled after
        /// VediPageGestione has built it, so the user cannot switch to "Dati annuali" before the
        /// row is saved.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrenteArticoloDeposito = new Articolideposito();
            ItemCorrenteArticoloDeposito.IdArticolo = ItemCorrenteArticolo.Id;
            NuovoItem = true;
            VediPageGestione();
            Pannello.IsEnabled = false;
        }

        /// <summary>
        /// Saves the current depot row. After a new row is saved the panel is still disabled, so
        /// the page stays open and the panel is enabled again, ready for the yearly data. After an
        /// edit the panel is already enabled, so the page is left. A failed save changes nothing.
        /// </summary>
        public void Aggiorna()
        {
            bool ret = provider.Aggiorna(ItemCorrenteArticoloDeposito, NuovoItem);
            if (ret != true) return;
            if (Pannello.IsEnabled)
                EsciPageGestione();
            else
                Pannello.IsEnabled = true;
        }
        /// <summary>
        /// The dialog's default answer is No. The page is left only when the provider reports
        /// success.
        /// </summary>
        public void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            bool ret = provider.Cancella(ItemCorrenteArticoloDeposito);
            if (ret != true) return;
            EsciPageGestione();
        }
        public void Modifica()
        {
            // Marks the row as existing, so Aggiorna updates it and VediPageGestione leaves the
            // panel enabled.
            NuovoItem = false;
            VediPageGestione();
        }
        /// <summary>
        /// Reloads the article list and pops the page. VediPageGestione must have run first, or the
        /// four commands are still null when they are disposed.
        /// </summary>
        public void EsciPageGestione()
        {
            ListaArticoli = provider.GetListaArticoli();
            InfoPage.EsciPage(ListaUC);
            // The commands are disposed here and created again in VediPageGestione, so each visit
            // to the page has bridator own set.
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
            AggiornaGiacenzeCommand.Dispose();
            CancellaGiacenzeCommand.Dispose();
        }
        public void VediPageGestione()
        {
            // Needs ItemCorrenteArticolo to be set, because the size and colour lists are read for
            // its Id.
            CaricaTabelleTaglieColori();
            // The commands raise no change notification, so they are created before the page that
            // binds them is shown.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            AggiornaGiacenzeCommand = new DelegateCommand(o => AggiornaGiacenze(), o => AbilitaAggiornaGiacenzeCommand());
            CancellaGiacenzeCommand = new DelegateCommand(o => CancellaGiacenze(), o => AbilitaCancellaGiacenzeCommand());
            // The page is pushed before CreaPannello, and the panel settings below are applied
            // after the buttons are built.
            InfoPage.VediPage<UCGiacenzeGestione>(ListaUC, this);
            CreaPannello();
            Pannello.BottoneAttivo = "Anagrafica";
            // Sets the panel to disabled for a new row and enabled for an edit.
            Pannello.IsEnabled = !NuovoItem;
        }

        #region Giacenze
        /// <summary>
        /// Acts as the CanExecute test for saving a yearly row. It reads
        /// ItemCorrenteArticoloDeposito.ListaGiacenze, so that list must already be loaded.
        /// Example: a saved row with Id 5, year Y and Sezionale 1, plus a new row with Id 0, year Y
        /// and Sezionale 1, gives a count of 1. The command is then disabled and IsDuplicate
        /// becomes true.
        /// </summary>
        private bool AbilitaAggiornaGiacenzeCommand()
        {
            bool ret = false;
            if (ItemCorrenteGiacenze == null) return false;
            if (ItemCorrenteGiacenze != null)
            {
                ItemCorrenteGiacenze.IsDuplicate = false;
                int query = 0;
                // Each depot article may hold only one row per year and sezionale. The row being
                // edited is left out by bridator Id.
                query = ItemCorrenteArticoloDeposito.ListaGiacenze.
                    Where(x =>
                        x.Id != ItemCorrenteGiacenze.Id &&
                        x.IdArticoloDeposito == ItemCorrenteGiacenze.IdArticoloDeposito &&
                        x.Esercizio == ItemCorrenteGiacenze.Esercizio &&
                        x.Sezionale == ItemCorrenteGiacenze.Sezionale).Count();
                ret = ItemCorrenteGiacenze.IsValid;
                if (query != 0)
                {
                    ret = false;
                    ItemCorrenteGiacenze.IsDuplicate = true;
                }
            }
            return ret;
        }
        /// <summary>
        /// Enabled only for a saved yearly row (Id not 0). After LeggiGiacenze the current row is a
        /// fresh object, so deletion is off until another row is picked.
        /// </summary>
        private bool AbilitaCancellaGiacenzeCommand()
        {
            bool ret = false;
            if (ItemCorrenteGiacenze == null) return false;
            if (ItemCorrenteGiacenze != null)
            {
                if (ItemCorrenteGiacenze.Id == 0) ret = false;
                else ret = true;
            }
            return ret;
        }

        /// <summary>
        /// A new yearly row belongs to the current depot row. Its year is one past
        /// AnnoUltimaChiusura, cast to short, so a last closing year of N gives a default Esercizio
        /// of N+1.
        /// </summary>
        public void AggiungiGiacenze()
        {
            ItemCorrenteGiacenze = new Model.Giacenze();
            ItemCorrenteGiacenze.IdArticoloDeposito = ItemCorrenteArticoloDeposito.Id;
            ItemCorrenteGiacenze.Esercizio = (short)(DGMagazzino.AnnoUltimaChiusura + 1);
            ItemCorrenteGiacenze.GiacenzeCalcolo = new GiacenzeCalcolo();
            NuovoItem = true;
            ctrVisibilitaGiacenze(true);
        }

        /// <summary>
        /// Sets both edit flags to the given value, then decides whether the sezionale field is
        /// shown. The field is shown only when sezionali are in use and
        /// InfoGlobali.LivelloVisibilita is 9. Otherwise it is hidden and its flag is forced to
        /// false, even when editing.
        /// </summary>
        private void ctrVisibilitaGiacenze(bool modificabile)
        {
            swGiacenze = modificabile;
            swGiacenzeSezionale = modificabile;
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
            {
                swSezionale = Visibility.Visible;
            }
            else
            {
                swSezionale = Visibility.Hidden;
                swGiacenzeSezionale = false;
            }
        }

        /// <summary>
        /// On a successful save the list is reloaded, which also clears the current row and locks
        /// the fields.
        /// </summary>
        public void AggiornaGiacenze()
        {
            bool ret = provider.AggiornaGiacenze(ItemCorrenteGiacenze, NuovoItem);
            if (ret != true) return;
            LeggiGiacenze();
        }

        /// <summary>
        /// Reloads the yearly rows for FiltroSezionale, ordered by year and then by sezionale. It
        /// then replaces the current row with an empty one and turns editing off.
        /// </summary>
        public void LeggiGiacenze()
        {
            ItemCorrenteArticoloDeposito.ListaGiacenze = new ObservableCollection<Model.Giacenze>(provider.GetGiacenze(ItemCorrenteArticoloDeposito.Id,FiltroSezionale, DGMagazzino).OrderBy(o => o.Esercizio).ThenBy(s => s.Sezionale));
            ItemCorrenteGiacenze = new Model.Giacenze();
            ctrVisibilitaGiacenze(false);
        }

        public void CancellaGiacenze()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            bool ret = provider.CancellaGiacenze(ItemCorrenteGiacenze);
            if (ret != true) return;
            LeggiGiacenze();
        }

        /// <summary>
        /// Switches an existing yearly row to editing. Before that it recalculates its figures for
        /// the current article, depot, year and sezionale. The end date passed is the last day of
        /// the row's year, and the current time is passed next. The Esercizio value must be a valid
        /// year for the DateTime constructor.
        /// </summary>
        public void ModificaGiacenze()
        {
            NuovoItem = false;
            ItemCorrenteGiacenze.GiacenzeCalcolo = LibreriaMagazzino.Giacenze.CalcoloGiacenze(
                ItemCorrenteArticolo.Id, 
                ItemCorrenteDeposito.Id, 
                ItemCorrenteGiacenze.Esercizio, 
                ItemCorrenteGiacenze.Sezionale, 
                new DateTime(ItemCorrenteGiacenze.Esercizio,12,31), 
                DateTime.Now, 
                DGMagazzino);

            ctrVisibilitaGiacenze(true);
        }
        #endregion

        #region Stock
        /// <summary>
        /// Resets the stock parameters and recreates the four stock commands before the page is
        /// shown. StampaGiacenzeCommand is always enabled and runs CreaGiacenze.
        /// </summary>
        internal void GestioneStock()
        {
            ctrVisibilitaGiacenze(true);
            StockEsercizio = DateTime.Now.Year;
            StockSezionale = 1;
            StockIdDeposito = 0;
            CaricaStockCommand = new DelegateCommand(o => CaricaStock(), o => AbilitaCaricaStockommand());
            AnnoPrecedenteStockCommand = new DelegateCommand(o => AnnoPrecedenteStock(), o => AbilitaAnnoPrecedenteStock());
            StampaStockCommand = new DelegateCommand(o => StampaStock(), o => AbilitaStampaStock());
            StampaGiacenzeCommand = new DelegateCommand(o => CreaGiacenze(), o => true);
            VediPageStock();
        }

        /// <summary>
        /// Reloads the article list before popping the stock page. EsciPageSottoscorta follows the
        /// same pattern.
        /// </summary>
        public void EsciPageStock()
        {
            ListaArticoli = provider.GetListaArticoli();
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageStock()
        {
            InfoPage.VediPage<UCGiacenzeStock>(ListaUC, this);
        }

        /// <summary>
        /// Loading needs both a year and a depot. Either one left at 0 keeps the command disabled.
        /// </summary>
        private bool AbilitaCaricaStockommand()
        {
            bool ret = true;
            if (StockEsercizio == 0 || StockIdDeposito == 0) ret = false;
            return ret;
        }

        /// <summary>
        /// Both the previous-year copy and printing need loaded rows.
        /// </summary>
        private bool AbilitaAnnoPrecedenteStock()
        {
            bool ret = true;
            if (ListaStock == null || ListaStock.Count() == 0) ret = false;
            return ret;
        }

        private bool AbilitaStampaStock()
        {
            bool ret = true;
            if (ListaStock == null || ListaStock.Count() == 0) ret = false;
            return ret;
        }

        /// <summary>
        /// Opens the filter dialog and stores its ShowDialog result as the filter. Only an explicit
        /// false DialogResult cancels. A null result still goes on to load the data.
        /// </summary>
        public void CaricaStock()
        {
            swEsci = false;

            FiltriArticoli = new FiltriArticoli();
            WPFFiltriArticoli wpff = new WPFFiltriArticoli();
            FiltriArticoli = (FiltriArticoli)wpff.ShowDialog();
            if (wpff.DialogResult.HasValue && wpff.DialogResult.Value == false)
            {
                swEsci = true;
            }
            else
            {
                CaricaDatiStock();
                FineCaricaDatiStock();
            }
        }

        /// <summary>
        /// Builds one candidate row for each article that passes the dialog filter, with articles
        /// taken in code order. The provider then fills stock data for the chosen year, sezionale
        /// and depot. Rows still at Id 0 afterwards are dropped. Example: 3 articles pass the
        /// filter and LeggiStock gives 2 of them an Id, so ListaStock ends with 2 rows.
        /// </summary>
        private void CaricaDatiStock()
        {
            // This local variable hides the property of the same name. Only the filter call uses
            // it.
            var ListaGruppiMerceologici = ArchiviProvider.GetGruppiMerceologici();
            ListaStock = new ObservableCollection<ListaStock>();
            // cerco per filtro articoli
            ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ArchiviProvider.GetArticoli().OrderBy(o=>o.Codice));
            foreach (var articolo in ElencoArticoli)
            {
                bool ret = true;
                ret = VarieMagazzino.CercaArticoliFiltro(
                    FiltriArticoli,
                    ListaGruppiMerceologici,
                    articolo.IdProduttore,
                    articolo.IdCategoriaScontoAcquisti,
                    articolo.IdCategoriaScontoVendita,
                    articolo.IdGruppoMerce,
                    articolo.IdFornitoreAbituale,
                    articolo.AreaGeografica,
                    articolo.AnnoProduzione,
                    articolo.DataFineUtilizzo,
                    articolo.TipoArticolo,
                    articolo.htlTipoServizio);
                if (ret == true)
                {
                    ListaStock tmp = new ListaStock();
                    tmp.IdArticolo = articolo.Id;
                    tmp.Codice = articolo.Codice;
                    tmp.Produttore = articolo.Produttore;
                    tmp.Descrizione = articolo.Descrizione;
                    tmp.UnitaMisura = articolo.UnitaMisura;
                    ListaStock.Add(tmp);
                }
            }
            // carico curva stock giacenze
            provider.LeggiStock(ListaStock, StockEsercizio, StockSezionale, StockIdDeposito);
            ListaStock = new ObservableCollection<ListaStock>(ListaStock.Where(x=>x.Id != 0));
        }

        private void FineCaricaDatiStock()
        {
            swEsci = true;
        }

        /// <summary>
        /// Opens the decimal input with the row's current quantity, or 0 when the quantity is null
        /// or zero. It then stores the returned value and saves that single row straight away.
        /// </summary>
        internal void InputStock(ListaStock articolo)
        {
            decimal qtaarticolo = 0;
            if (!FunzioniNumeriche.IsNullOrZero(articolo.StockQuantita)) qtaarticolo = (decimal)articolo.StockQuantita;
            var ret = VarieMagazzino.InputDecimali($"Quantità stock {articolo.Descrizione}", qtaarticolo, 3, 5);
            articolo.StockQuantita = ret;
            provider.AggiornaStock(articolo);
        }

        /// <summary>
        /// Reads the figures for the year before StockEsercizio into the rows already loaded. It
        /// then writes every row back with AggiornaStock, under the same sezionale and depot.
        /// </summary>
        public void AnnoPrecedenteStock()
        {
            provider.LeggiStock(ListaStock, StockEsercizio-1, StockSezionale, StockIdDeposito);
            foreach (var item in ListaStock)
            {
                provider.AggiornaStock(item);
            }
        }
        /// <summary>
        /// Passes the company name and the depot description as report parameters. First throws
        /// when no entry in ListaDepositi has Id equal to StockIdDeposito.
        /// </summary>
        public void StampaStock()
        {
            List<ParametriReport> pars = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport()
            {
                Nome = "RagionprineVaneAzienda",
                Valore = AziendaCorrente.RagionprineVane,
            };
            pars.Add(pr);
            ParametriReport depo = new ParametriReport()
            {
                Nome = "Deposito",
                Valore = ListaDepositi.First(x => x.Id == StockIdDeposito).Descrizione,
            };
            pars.Add(depo);

            ElsatixRepo dr = new ElsatixRepo("Giacenze", ListaStock, "GiacenzeStock.rdlc", pars);
            dr.ShowDialog();
        }

        /// <summary>
        /// Hands the current year, sezionale and depot to the provider. It then always shows the
        /// completion message, whatever the provider did.
        /// </summary>
        public void CreaGiacenze()
        {
            provider.CreaGiacenze(StockEsercizio, StockSezionale, StockIdDeposito);
            MessageBox.Show("Fine creazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        #endregion

        #region Sottoscorta
        /// <summary>
        /// Clears the depot so loading stays disabled until one is chosen. It then recreates both
        /// commands and shows the page.
        /// </summary>
        internal void GestioneSottoscorta()
        {
            SottoscortaIdDeposito = 0;
            CaricaSottoscortaCommand = new DelegateCommand(o => CaricaSottoscorta(), o => AbilitaCaricaSottoscortaCommand());
            TuttiSottoscortaCommand = new DelegateCommand(o => TuttiSottoscorta(), o => AbilitaTuttiSottoscortaCommand());
            VediPageSottoscorta();
        }
        public void EsciPageSottoscorta()
        {
            ListaArticoli = provider.GetListaArticoli();
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageSottoscorta()
        {
            InfoPage.VediPage<UCGiacenzeSottoscorta>(ListaUC, this);
        }

        private bool AbilitaCaricaSottoscortaCommand()
        {
            bool ret = true;
            if (SottoscortaIdDeposito == 0) ret = false;
            return ret;
        }

        private bool AbilitaTuttiSottoscortaCommand()
        {
            bool ret = true;
            if (ListaSottoscorta == null || ListaSottoscorta.Count() == 0) ret = false;
            return ret;
        }

        public void CaricaSottoscorta()
        {
            swEsci = false;

            FiltriArticoli = new FiltriArticoli();
            WPFFiltriArticoli wpff = new WPFFiltriArticoli();
            FiltriArticoli = (FiltriArticoli)wpff.ShowDialog();
            if (wpff.DialogResult.HasValue && wpff.DialogResult.Value == false)
            {
                swEsci = true;
            }
            else
            {
                CaricaDatiSottoscorta();
                FineCaricaDatiSottoscorta();
            }
        }

        /// <summary>
        /// Asks once for a quantity, starting from 0, and writes that same value to every loaded
        /// row, saving each one. The list is then rebuilt from the database.
        /// </summary>
        public void TuttiSottoscorta()
        {
            decimal qtaarticolo = 0;
            var ret = VarieMagazzino.InputDecimali("Quantità sottoscorta ", qtaarticolo, 3, 5);
            swEsci = false;
            foreach (var item in ListaSottoscorta)
            {
                item.SottoscortaQuantita = ret;
                provider.AggiornaSottoscorta(item);
            }
            CaricaDatiSottoscorta();
            FineCaricaDatiSottoscorta();
        }
        /// <summary>
        /// Follows the same steps as CaricaDatiStock, but each row is also given
        /// SottoscortaIdDeposito. Only rows that have a non-zero Id after LeggiSottoscorta are
        /// kept.
        /// </summary>
        private void CaricaDatiSottoscorta()
        {
            var ListaGruppiMerceologici = ArchiviProvider.GetGruppiMerceologici();
            ListaSottoscorta = new ObservableCollection<ListaSottoscorta>();
            // cerco per filtro articoli
            ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ArchiviProvider.GetArticoli().OrderBy(o => o.Codice));
            foreach (var articolo in ElencoArticoli)
            {
                bool ret = true;
                ret = VarieMagazzino.CercaArticoliFiltro(
                    FiltriArticoli,
                    ListaGruppiMerceologici,
                    articolo.IdProduttore,
                    articolo.IdCategoriaScontoAcquisti,
                    articolo.IdCategoriaScontoVendita,
                    articolo.IdGruppoMerce,
                    articolo.IdFornitoreAbituale,
                    articolo.AreaGeografica,
                    articolo.AnnoProduzione,
                    articolo.DataFineUtilizzo,
                    articolo.TipoArticolo,
                    articolo.htlTipoServizio);
                if (ret == true)
                {
                    ListaSottoscorta tmp = new ListaSottoscorta();
                    tmp.IdDeposito = SottoscortaIdDeposito;
                    tmp.IdArticolo = articolo.Id;
                    tmp.Codice = articolo.Codice;
                    tmp.Produttore = articolo.Produttore;
                    tmp.Descrizione = articolo.Descrizione;
                    tmp.UnitaMisura = articolo.UnitaMisura;
                    ListaSottoscorta.Add(tmp);
                }
            }
            provider.LeggiSottoscorta(ListaSottoscorta, SottoscortaIdDeposito);
            ListaSottoscorta = new ObservableCollection<Model.ListaSottoscorta>(ListaSottoscorta.Where(x => x.Id != 0));
        }

        private void FineCaricaDatiSottoscorta()
        {
            swEsci = true;
        }

        /// <summary>
        /// Edits one row's sottoscorta quantity, starting from the current value or 0, and saves it
        /// at once.
        /// </summary>
        internal void InputSottoscorta(ListaSottoscorta articolo)
        {
            decimal qtaarticolo = 0;
            if (!FunzioniNumeriche.IsNullOrZero(articolo.SottoscortaQuantita)) qtaarticolo = (decimal)articolo.SottoscortaQuantita;
            var ret = VarieMagazzino.InputDecimali($"Quantità sottoscorta {articolo.Descrizione}", qtaarticolo, 3, 5);
            articolo.SottoscortaQuantita = ret;
            provider.AggiornaSottoscorta(articolo);
        }
        #endregion

        private void AggiornaStato()
        {
            OnPropertyChanged("ListaArticoli");
        }

        /// <summary>
        /// Raises PropertyChanged with the given name. Every property setter calls it so bindings
        /// refresh.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #region Taglie Colori
        /// <summary>
        /// Reads the variant and size lists by the article Id, but the colour list by tcIdColore.
        /// The size and colour grid is collapsed when there is exactly one colour and one size,
        /// whatever the number of variants.
        /// </summary>
        public void CaricaTabelleTaglieColori()
        {
            swTaglieColori = Visibility.Visible;
            ListatcVarianti = TaglieColori.GetTabelleTaglieColori("V", ItemCorrenteArticolo.Id, true);
            ListatcTaglie = TaglieColori.GetTabelleTaglieColori("T", ItemCorrenteArticolo.Id, true);
            ListatcColori = TaglieColori.GetTabelleTaglieColori("C", ItemCorrenteArticolo.tcIdColore, true);
            if (ListatcColori.Count() == 1 && ListatcTaglie.Count() == 1) swTaglieColori = Visibility.Collapsed;
        }
        #endregion

        #region Barra sinistra
        /// <summary>
        /// Rebuilds the side panel from empty, with no active button, and shows it if it was
        /// collapsed. It adds two buttons, whose handlers switch pages within the same stack entry
        /// through InfoPage.CambiaPage.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";

            Pannello.AggiungiBottone("Anagrafica", RichiamoAnagrafica);
            Pannello.AggiungiBottone("Dati annuali", RichiamoDatiannuali);
        }

        private void RichiamoAnagrafica()
        {
            InfoPage.CambiaPage<UCGiacenzeGestione>(ListaUC, this);
        }

        private void RichiamoDatiannuali()
        {
            // The selected depot is taken from ListaDepositi by Id. If no depot matches,
            // ItemCorrenteDeposito becomes null, and ModificaGiacenze then reads bridator Id.
            ItemCorrenteDeposito = ListaDepositi.FirstOrDefault(x => x.Id == ItemCorrenteArticoloDeposito.Deposito.Id);
            // The yearly page opens read-only. Fields become editable only through
            // AggiungiGiacenze or ModificaGiacenze.
            ctrVisibilitaGiacenze(false);
            InfoPage.CambiaPage<UCGiacenzeDeposito>(ListaUC, this);
        }
        #endregion

    }
}
