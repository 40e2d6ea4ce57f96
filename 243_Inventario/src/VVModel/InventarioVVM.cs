/*
 * Drives a stock-count (inventory) screen for one deposit at one date. The constructor loads
 * archives and defaults. CaricaDati (in the background) or CaricaDatidx (synchronously) then
 * builds ListaStampa from the computed stock levels. Counted quantities are entered by hand, from
 * stock, from a spreadsheet or by zeroing, and each change is saved through
 * provider.AggiornaGiacenze. Rettifiche or RettificheDx post one adjustment document per sign of
 * QtaDaInventariare and then empty ListaStampa. The ListaArticoli and ElencoDepositi that a load
 * fills are reused by the adjustment pass, so a load must come first, and the sw* flags tell the
 * view which actions are open.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Controlli.Command;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using Inventario.DataAccess;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using LibreriaMagazzino.DataAccess;
using Libreria;
using LibreriaMagazzino;
using Inventario.Model;
using Main;
using System.Windows.Controls;
using GestioneAnagrafica;
using System.Windows.Data;
using System.Windows.Input;

namespace Inventario.VVModel
{
    /// <summary>
    /// Exposes every value and list through change notification, so the bound screens see replaced
    /// collections, flags and the progress text in CalcoloArticoli.
    /// </summary>
    public class InventarioVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack handed to InfoPage; this class never assigns it, so the owner must set
        /// it before VediPageGestione or EsciPageGestione are called.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access for the giacenza rows: it reads, updates, deletes and historicises them,
        /// adds new ones, and checks the distinta flag.
        /// </summary>
        InventarioProvider provider;
        int stampaesercizio;
        DateTime stampadatainventario;
        int? stampaiddeposito;
        int? stampaidarticolo;
        short stampasezionale;
        FiltriArticoli filtriarticoli;
        /// <summary>
        /// Backing text for the progress log; each step appends one line ending in
        /// Environment.NewLine.
        /// </summary>
        string calcoloarticoli;
        int? gestioneidarticolo;
        /// <summary>
        /// Document type used for positive adjustments; null or zero turns that side off in
        /// RettificaCrea and AbilitaRettifiche.
        /// </summary>
        int? idrettiticapositiva;
        int? idrettiticanegativa;
        bool swlotti;
        bool swdistintabase;
        bool swstampa;
        bool swesci;
        bool swgestione;
        bool swrettifiche;
        /// <summary>
        /// Read once in the constructor, then passed to every stock, price and document
        /// calculation.
        /// </summary>
        Dgmagazzino dgmagazzino;
        ObservableCollection<ArticoliRicerca> elencoArticoli;
        ObservableCollection<ListaStampa> listastampa;
        /// <summary>
        /// Rows shown on the management page, filled either with copies of ListaStampa rows
        /// (Gestione) or with the same row objects (RichiamoArticoloGestione).
        /// </summary>
        ObservableCollection<ListaStampa> listagestione;
        /// <summary>
        /// Visibility of the sezionale selector, fixed in the constructor.
        /// </summary>
        Visibility swsezionale;
        ObservableCollection<Documentimagazzino> listadocumenti;

        public event PropertyChangedEventHandler PropertyChanged;

        #region Proprietà

        public DelegateCommand CaricaDatiCommand { get; private set; }
        public DelegateCommand RettificheCommand { get; private set; }
        /// <summary>
        /// Fiscal year for the count; setting it also pulls StampaDataInventario into that year
        /// when needed.
        /// </summary>
        public int StampaEsercizio
        {
            get
            {
                return stampaesercizio;
            }
            set
            {
                stampaesercizio = value;
                OnPropertyChanged("StampaEsercizio");
                // Zero leaves the date alone. Any other year moves the date only when the date's
                // year differs. Example: the date is 31/03/2024 and the year is set to 2023: if
                // the current year is not 2023 the date becomes 31/12/2023, otherwise it becomes
                // DateTime.Now, time of day included.
                if (value != 0)
                {
                    if (StampaDataInventario.Year != StampaEsercizio)
                    {
                        if (DateTime.Now.Year != StampaEsercizio)
                            StampaDataInventario = new DateTime(StampaEsercizio, 12, 31);
                        else
                            StampaDataInventario = DateTime.Now;
                    }
                }
            }
        }
        public DateTime StampaDataInventario
        {
            get
            {
                return stampadatainventario;
            }
            set
            {
                stampadatainventario = value;
                OnPropertyChanged("StampaDataInventario");
            }
        }
        public int? StampaIdDeposito
        {
            get
            {
                return stampaiddeposito;
            }
            set
            {
                stampaiddeposito = value;
                OnPropertyChanged("StampaIdDeposito");
            }
        }
        public int? StampaIdArticolo
        {
            get
            {
                return stampaidarticolo;
            }
            set
            {
                stampaidarticolo = value;
                OnPropertyChanged("StampaIdArticolo");
            }
        }
        public short StampaSezionale
        {
            get
            {
                return stampasezionale;
            }
            set
            {
                stampasezionale = value;
                OnPropertyChanged("StampaSezionale");
            }
        }
        /// <summary>
        /// Article filter chosen in the dialog; CaricaDatiGiacenze passes it to
        /// VarieMagazzino.CercaArticoliFiltro for every article.
        /// </summary>
        public FiltriArticoli FiltriArticoli
        {
            get
            {
                return filtriarticoli;
            }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged("FiltriArticoli");
            }
        }
        public string CalcoloArticoli
        {
            get
            {
                return calcoloarticoli;
            }
            set
            {
                calcoloarticoli = value;
                OnPropertyChanged("CalcoloArticoli");
            }
        }
        /// <summary>
        /// Article picked on the management page, used by RichiamoArticoloGestione as a filter and
        /// by NuovoArticolo as the article to add.
        /// </summary>
        public int? GestioneIdArticolo
        {
            get
            {
                return gestioneidarticolo;
            }
            set
            {
                gestioneidarticolo = value;
                OnPropertyChanged("GestioneIdArticolo");
            }
        }
        public int? IdRettiticaPositiva
        {
            get
            {
                return idrettiticapositiva;
            }
            set
            {
                idrettiticapositiva = value;
                OnPropertyChanged("IdRettiticaPositiva");
            }
        }
        public int? IdRettiticaNegativa
        {
            get
            {
                return idrettiticanegativa;
            }
            set
            {
                idrettiticanegativa = value;
                OnPropertyChanged("IdRettiticaNegativa");
            }
        }
        /// <summary>
        /// When set, adjustment lines also get lot rows, provided the document type manages lots.
        /// </summary>
        public bool swLotti
        {
            get
            {
                return swlotti;
            }
            set
            {
                swlotti = value;
                OnPropertyChanged("MyProperty");
            }
        }
        /// <summary>
        /// When set, the load leaves out articles for which provider.ArticoloDistinta returns true.
        /// </summary>
        public bool swDistintaBase
        {
            get
            {
                return swdistintabase;
            }
            set
            {
                swdistintabase = value;
                OnPropertyChanged("swDistintaBase");
            }
        }
        public bool swStampa
        {
            get
            {
                return swstampa;
            }
            set
            {
                swstampa = value;
                OnPropertyChanged("swStampa");
            }
        }
        /// <summary>
        /// False while a load, a print or an adjustment pass is running, and true again when it
        /// ends.
        /// </summary>
        public bool swEsci
        {
            get
            {
                return swesci;
            }
            set
            {
                swesci = value;
                OnPropertyChanged("swEsci");
            }
        }
        public bool swGestione
        {
            get
            {
                return swgestione;
            }
            set
            {
                swgestione = value;
                OnPropertyChanged("swGestione");
            }
        }
        public bool swRettifiche
        {
            get
            {
                return swrettifiche;
            }
            set
            {
                swrettifiche = value;
                OnPropertyChanged("swRettifiche");
            }
        }
        /// <summary>
        /// Company row read in the constructor; its IdAnagrafica, name and Codice feed the reports
        /// and the document numbering.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }
        public Dgmagazzino DGMagazzino
        {
            get
            {
                return dgmagazzino;
            }
            set
            {
                dgmagazzino = value;
                OnPropertyChanged("DGMagazzino");
            }
        }
        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        public ObservableCollection<ArticoliRicerca> ElencoArticoli
        {
            get
            {
                return elencoArticoli;
            }
            set
            {
                elencoArticoli = value;
                OnPropertyChanged("ElencoArticoli");
            }
        }
        public ObservableCollection<ListaStampa> ListaStampa
        {
            get
            {
                return listastampa;
            }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }
        public ObservableCollection<ListaStampa> ListaGestione
        {
            get
            {
                return listagestione;
            }
            set
            {
                listagestione = value;
                OnPropertyChanged("ListaGestione");
            }
        }
        public Visibility swSezionale
        {
            get
            {
                return swsezionale;
            }
            set
            {
                swsezionale = value;
                OnPropertyChanged("swSezionale");
            }
        }
        public ObservableCollection<Documentimagazzino> ListaDocumenti
        {
            get
            {
                return listadocumenti;
            }
            set
            {
                listadocumenti = value;
                OnPropertyChanged("ListaDocumenti");
            }
        }
        public ObservableCollection<Lineavenditeacquisti> ListaLineaVenditaAcquisti { get; set; }
        public ObservableCollection<EsistenzaMovimentazionearticoli> ListaEsistenzaLotti { get; set; }
        /// <summary>
        /// Article ids chosen by the last load; the adjustment pass reads it again for lot stock,
        /// so it is null until a load has run.
        /// </summary>
        public ObservableCollection<ArticoliGiacenze> ListaArticoli { get; set; }
        /// <summary>
        /// Holds exactly the one selected deposit after a load, and is reused by the adjustment
        /// pass.
        /// </summary>
        public ObservableCollection<DepositiGiacenze> ElencoDepositi { get; set; }


        #endregion

        #region Costruttore

        /// <summary>
        /// The provider is stored for all later reads and writes. Archive lists are loaded once
        /// here and are not refreshed later in this class.
        /// </summary>
        public InventarioVVM(InventarioProvider provider)
        {
            this.provider = provider;

            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            // IdAziendaCorrente must have a value; reading .Value on an empty nullable throws
            // InvalidOperationException.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);
            ListaDepositi = ArchiviProvider.GetDepositi();
            ElencoArticoli = ArchiviProvider.GetArticoli();
            ListaDocumenti = ArchiviProvider.GetDocumentiMagazzino();
            ListaLineaVenditaAcquisti = ArchiviProvider.GetLinee();

            // AnnoUltimaChiusura must have a value. The count year defaults to the year after it,
            // e.g. a last closing in 2023 gives 2024.
            StampaEsercizio = DGMagazzino.AnnoUltimaChiusura.Value + 1;
            // The default date is the last day of the month before the current month, inside the
            // count year. Example: year 2024 in March gives 01/03/2024 minus one day, which is
            // 29/02/2024. In January the result falls on 31/12 of the previous year.
            StampaDataInventario = new DateTime(StampaEsercizio, DateTime.Today.Month, 1).AddDays(-1);
            StampaIdDeposito = null;
            StampaIdArticolo = null;
            StampaSezionale = 1;
            // The sezionale selector is visible only when the settings use sezionali and the
            // visibility level is exactly 9; otherwise it stays hidden and StampaSezionale keeps
            // 1.
            if (DGMagazzino.UtilizzoSezionali == true && (int)InfoGlobali.LivelloVisibilita == 9)
                swSezionale = Visibility.Visible;
            else
                swSezionale = Visibility.Hidden;

            // Starts empty so the enabling checks that count ListaStampa don't meet a null list
            // before the first load.
            ListaStampa = new ObservableCollection<ListaStampa>();
            swStampa = false;
            swGestione = false;
            swRettifiche = false;
            swLotti = false;
            swDistintaBase = false;
            swEsci = true;

            // Each command's CanExecute is one of the Abilita methods below, so the buttons follow
            // the selected deposit and the current rows.
            CaricaDatiCommand = new DelegateCommand(o => CaricaDati(), o => AbilitaCaricaDati());
            RettificheCommand = new DelegateCommand(o => Rettifiche(), o => AbilitaRettifiche());
        }

        #endregion

        #region Gestione eventi

        /// <summary>
        /// Enables loading only when a deposit is selected. As a side effect it also recomputes
        /// swRettifiche each time the command checks whether it can run.
        /// </summary>
        private bool AbilitaCaricaDati()
        {
            bool swigite = true;

            if (StampaIdDeposito == null)
                swigite = false;
            else
                swigite = true;

            swRettifiche = AbilitaRettifiche();

            return swigite;
        }
        /// <summary>
        /// Printing needs at least one loaded row.
        /// </summary>
        private bool AbilitaStampa()
        {
            bool swigite = true;
            if (ListaStampa.Count() == 0)
                swigite = false;
            return swigite;
        }
        private bool AbilitaGestione()
        {
            bool swigite = true;
            // Management needs at least one row with a StatoInventario. After a load, rows with a
            // null state get "S", so this turns false only when the list is empty or every state
            // is the empty string.
            if (ListaStampa.Count() == 0 || (ListaStampa.Where(x => string.IsNullOrEmpty(x.StatoInventario)).Count() == ListaStampa.Count()))
                swigite = false;
            return swigite;
        }
        private bool AbilitaRettifiche()
        {
            bool swigite = true;
            // Adjustments need at least one row in state "I" and at least one non-zero adjustment
            // document. Example: two counted rows with both document ids null gives false.
            if (ListaStampa == null || ListaStampa.Count() == 0 || ListaStampa.Where(x => x.StatoInventario == "I").Count() == 0)
                swigite = false;
            if (FunzioniNumeriche.IsNullOrZero(IdRettiticaPositiva) && FunzioniNumeriche.IsNullOrZero(IdRettiticaNegativa))
                swigite = false;

            return swigite;
        }

        #endregion

        #region Metodi    

        /// <summary>
        /// Entry point of the load command. With no single article chosen the filter dialog runs
        /// first; only an explicit false result aborts, while a null result goes on with the filter
        /// it returned.
        /// </summary>
        internal void CaricaDati()
        {
            swEsci = false;
            FiltriArticoli = new FiltriArticoli();
            if (StampaIdArticolo == null)
            {
                WPFFiltriArticoli v = new WPFFiltriArticoli();

                FiltriArticoli = v.ShowDialog();
                if (v.DialogResult.HasValue && !v.DialogResult.Value)
                {
                    swEsci = true;
                    return;
                }
            }

            // The load runs on a worker thread. FineCaricaDatiGiacenze runs on completion, and
            // swEsci stays false until then.
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += CaricaDatiGiacenze;
            bw.RunWorkerCompleted += FineCaricaDatiGiacenze;
            bw.RunWorkerAsync();
        }

        private void CaricaDatiGiacenze(object sender, DoWorkEventArgs e)
        {
            CaricaDatiGiacenze();
        }

        /// <summary>
        /// Builds ListaStampa in four steps: choose the articles, fix the deposit, compute the
        /// stock and drop empty rows, then join stock rows with article data. The result is stored
        /// as history at the end.
        /// </summary>
        private void CaricaDatiGiacenze()
        {
            // A new collection replaces the old one, so rows from an earlier load are never mixed
            // in.
            ListaStampa = new ObservableCollection<ListaStampa>();

            CalcoloArticoli = string.Empty;
            CalcoloArticoli = CalcoloArticoli + "Ricerca articoli" + Environment.NewLine;

            // Sorting ElencoArticoli by Codice makes ListaArticoli, and so ListaStampa, come out
            // in code order.
            ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ElencoArticoli.OrderBy(x => x.Codice));

            CalcoloArticoli = CalcoloArticoli + "Scelta articoli" + Environment.NewLine;
            ObservableCollection<GruppiMerceologici> listagrupopmerceologici = ArchiviProvider.GetGruppiMerceologici();
            ListaArticoli = new ObservableCollection<ArticoliGiacenze>();
            foreach (var item in ElencoArticoli)
            {
                bool swcercaarticolo = true;
                // An article is kept only if it passes the filter, matches the single chosen
                // article when there is one, and is not excluded by the distinta check.
                swcercaarticolo = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, listagrupopmerceologici, item.IdProduttore, item.IdCategoriaScontoAcquisti, item.IdCategoriaScontoVendita, item.IdGruppoMerce, item.IdFornitoreAbituale, item.AreaGeografica, item.AnnoProduzione, item.DataFineUtilizzo, item.TipoArticolo, item.htlTipoServizio);
                if (StampaIdArticolo != null && item.Id != StampaIdArticolo) swcercaarticolo = false;
                if (swDistintaBase == true && provider.ArticoloDistinta(item.Id) == true) swcercaarticolo = false;
                if (swcercaarticolo == true)
                {
                    ArticoliGiacenze a = new ArticoliGiacenze();
                    a.Id = item.Id;
                    ListaArticoli.Add(a);
                }
            }

            CalcoloArticoli = CalcoloArticoli + "Ricerca deposito" + Environment.NewLine;
            // Only the selected deposit is computed. StampaIdDeposito.Value throws when no deposit
            // is set; the command guards this through AbilitaCaricaDati, but CaricaDatidx has no
            // such guard.
            ElencoDepositi = new ObservableCollection<DepositiGiacenze>();
            var depositogiacenza = new DepositiGiacenze();
            depositogiacenza.Id = StampaIdDeposito.Value;
            ElencoDepositi.Add(depositogiacenza);

            CalcoloArticoli = CalcoloArticoli + "Calcolo giacenze" + Environment.NewLine;
            // The inventory date is passed as both date arguments of the calculation.
            ObservableCollection<GiacenzeCalcolo> listagiacenze = Giacenze.CalcoloGiacenze(ListaArticoli, ElencoDepositi, StampaEsercizio, StampaSezionale, StampaDataInventario, StampaDataInventario, DGMagazzino);
            foreach (var item in listagiacenze)
            {
                item.swEsistenza = false;
                // A stock row whose seven quantities are all null or zero has nothing to count. It
                // is deleted through the provider and marked so the next step filters it out.
                // Example: a row with every quantity at 0 but QuantitaInventariata at 3 is kept.
                if (FunzioniNumeriche.IsNullOrZero(item.InizialeQuantita) && FunzioniNumeriche.IsNullOrZero(item.Esistenza) && FunzioniNumeriche.IsNullOrZero(item.CarichiInterniQuantita) && FunzioniNumeriche.IsNullOrZero(item.ScarichiInterniQuantita) && FunzioniNumeriche.IsNullOrZero(item.CarichiQuantita) && FunzioniNumeriche.IsNullOrZero(item.ScarichiQuantita) && FunzioniNumeriche.IsNullOrZero(item.QuantitaInventariata))
                {
                    provider.CancellaGiacenza(item.Id);
                    item.swEsistenza = true;
                }
            }
            listagiacenze = new ObservableCollection<GiacenzeCalcolo>(listagiacenze.Where(x => x.swEsistenza != true));

            CalcoloArticoli = CalcoloArticoli + "Preparazione dati" + Environment.NewLine;
            foreach (ArticoliGiacenze itema in ListaArticoli)
            {
                ArticoliRicerca itemagricerca = new ArticoliRicerca();
                // First cannot miss here, because every id in ListaArticoli was taken from
                // ElencoArticoli.
                itemagricerca = ElencoArticoli.First(x => x.Id == itema.Id);
                foreach(GiacenzeCalcolo itemg in listagiacenze.Where(x => x.IdArticolo == itema.Id))
                {
                    Model.ListaStampa item = new Model.ListaStampa();
                    item.Id = itemg.Id;
                    item.IdArticolo = itemg.IdArticolo;
                    item.Codice = itemagricerca.Codice;
                    item.Descrizione = itemagricerca.Descrizione;
                    item.Produttore = itemagricerca.Produttore;
                    item.UnitaMisura = itemagricerca.UnitaMisura;
                    item.GruppoMerceologico = itemagricerca.GruppoMerceologico;
                    item.swMaterialeInvenduto = itemagricerca.swMaterialeInvenduto;
                    // Shows the deposit code; First throws if the stock row's deposit is not in
                    // ListaDepositi.
                    item.Deposito = ListaDepositi.First(x => x.Id == itemg.IdDeposito).Codice;
                    item.Esistenza = itemg.Esistenza;
                    item.StatoInventario = itemg.StatoInventario;
                    item.QuantitaInventariata = itemg.QuantitaInventariata;
                    item.DataInventario = StampaDataInventario;
                    // QuantitaAllaData keeps the computed stock at the date. Later it is compared
                    // with the counted figure by the spreadsheet import and by AzzeraNegativi.
                    item.QuantitaAllaData = itemg.Esistenza;
                    // A row never counted becomes state "S" with a counted quantity of 0.
                    if (item.StatoInventario == null)
                    {
                        item.StatoInventario = "S";
                        item.QuantitaInventariata = 0;
                    }
                    item.StockQuantita = itemg.StockQuantita;
                    ListaStampa.Add(item);
                }
            }

            CalcoloArticoli = CalcoloArticoli + "Storicizzazione giacenze" + Environment.NewLine;
            // Stores the whole freshly built list as history once it is complete.
            provider.StoricoGiacenze(ListaStampa);
        }

        /// <summary>
        /// An exception from the worker is rethrown here. The closing step then does not run, so
        /// swEsci stays false.
        /// </summary>
        private void FineCaricaDatiGiacenze(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            FineCaricaDatiGiacenze();
        }
        /// <summary>
        /// Appends the last log line and recomputes the three action flags from the new list before
        /// the exit is enabled again.
        /// </summary>
        private void FineCaricaDatiGiacenze()
        {
            CalcoloArticoli = CalcoloArticoli + "Fine caricamento dati" + Environment.NewLine;
            swStampa = AbilitaStampa();
            swGestione = AbilitaGestione();
            swRettifiche = AbilitaRettifiche();
            swEsci = true;
        }

        /// <summary>
        /// Same flow as CaricaDati, but the load and its closing step run one after the other on
        /// the calling thread.
        /// </summary>
        internal void CaricaDatidx()
        {
            swEsci = false;
            FiltriArticoli = new FiltriArticoli();
            if (StampaIdArticolo == null)
            {
                WPFFiltriArticoli v = new WPFFiltriArticoli();

                FiltriArticoli = v.ShowDialog();
                if (v.DialogResult.HasValue && !v.DialogResult.Value)
                {
                    swEsci = true;
                    return;
                }
            }

            CaricaDatiGiacenze();
            FineCaricaDatiGiacenze();
        }

        /// <summary>
        /// For each management row with a non-zero StockQuantita, that quantity becomes the counted
        /// figure in state "I" and is saved. Rows whose stock is null or zero are left unchanged.
        /// </summary>
        internal void CaricoDaStock()
        {
            foreach (var itemg in ListaGestione)
            {
                if (FunzioniNumeriche.IsNullOrZero(itemg.StockQuantita) == false)
                {
                    itemg.QuantitaInventariata = itemg.StockQuantita;
                    itemg.StatoInventario = "I";
                    provider.AggiornaGiacenze(itemg);
                }
            }

        }
        /// <summary>
        /// Prints ListaStampa with the InventarioStampa.rdlc report. The parameters are the company
        /// name, the inventory date as a short date string, and an empty deposit description.
        /// </summary>
        internal void Stampa()
        {
            swEsci = false;
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(this.AziendaCorrente.IdAnagrafica);

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "RagionprineVaneAzienda"; parametri.Valore = AziendaCorrente.RagionprineVane; listaparametri.Add(parametri);
            ParametriReport parametri1 = new ParametriReport();
            parametri1.Nome = "FinoAllaData"; parametri1.Valore = StampaDataInventario.ToShortDateString(); listaparametri.Add(parametri1);
            ParametriReport parametri2 = new ParametriReport();
            parametri2.Nome = "DescrizioneDeposito"; parametri2.Valore = string.Empty; listaparametri.Add(parametri2);

            string rdlcpath = @"InventarioStampa.rdlc";
            Main.ElsatixRepo stampa = new Main.ElsatixRepo("Inventario", ListaStampa, rdlcpath, listaparametri);
            stampa.Show();
            // After printing, only the management flag is recomputed.
            swGestione = AbilitaGestione();
            swEsci = true;
        }

        /// <summary>
        /// Fills ListaGestione with new ListaStampa objects whose properties are copied from each
        /// loaded row. These are separate objects, so later edits reach ListaStampa only where a
        /// method writes them back by Id, as InputInventario does.
        /// </summary>
        internal void Gestione()
        {
            ListaGestione = new ObservableCollection<ListaStampa>();
            foreach (var itema in ListaStampa)
            {
                ListaStampa articolo = new ListaStampa();
                GestioneDB.CopiaProprieta<ListaStampa, ListaStampa>(itema, articolo);
                ListaGestione.Add(articolo);
            }
            VediPageGestione();
        }
        /// <summary>
        /// Rereads the saved row first, so the value offered starts from what is stored rather than
        /// from the row on screen.
        /// </summary>
        internal void InputInventario(ListaStampa articolo)
        {
            ListaStampa itemg = provider.LeggiGiacenza(articolo);
            articolo.QuantitaInventariata = itemg.QuantitaInventariata;
            articolo.StatoInventario = itemg.StatoInventario;
            articolo.swMaterialeInvenduto = itemg.swMaterialeInvenduto;

            decimal quantita = 0;
            // Proposes the stock at the date when nothing has been counted yet, and the counted
            // figure otherwise. Example: QuantitaAllaData 12 with state "S" proposes 12; a counted
            // 0 in state "I" proposes 0.
            if (articolo.QuantitaInventariata.IsNullOrZero() && articolo.StatoInventario != "I")
            {
                quantita = articolo.QuantitaAllaData.Value;
            }
            else
            {
                quantita = articolo.QuantitaInventariata.ToDecimal();
            }

            decimal? importo = VarieMagazzino.InputDecimali("Quantità inventariata " + articolo.Descrizione, quantita, 5, 5);
            // A null result from the input sets the row back to not counted ("S", null quantity);
            // any value, 0 included, makes it counted ("I").
            if (importo.HasValue == false)
            {
                articolo.QuantitaInventariata = null;
                articolo.StatoInventario = "S";
            }
            else
            {
                articolo.QuantitaInventariata = importo;
                articolo.StatoInventario = "I";
            }

            // Copies the result onto the ListaStampa row with the same Id, so a copy made by
            // Gestione and the source row agree; that row is then saved. First throws if no row
            // has that Id.
            ListaStampa itema = ListaStampa.First(x => x.Id == articolo.Id);
            itema.QuantitaInventariata = articolo.QuantitaInventariata;
            itema.StatoInventario = articolo.StatoInventario;
            itema.swMaterialeInvenduto = articolo.swMaterialeInvenduto;
            provider.AggiornaGiacenze(itema);
        }
        /// <summary>
        /// Rebuilds ListaGestione from the same row objects as ListaStampa: every row when
        /// GestioneIdArticolo is null, otherwise only rows for that article.
        /// </summary>
        internal void RichiamoArticoloGestione()
        {
            ListaGestione = new ObservableCollection<ListaStampa>();

            foreach (var item in ListaStampa)
            {
                if (GestioneIdArticolo == null || ((item.IdArticolo == GestioneIdArticolo) || GestioneIdArticolo == null))
                    ListaGestione.Add(item);
            }

            // Refreshes the default view of the new collection so any sort or filter set on it is
            // applied again.
            ICollectionView view2 = CollectionViewSource.GetDefaultView(ListaGestione);
            view2.Refresh();

        }
        /// <summary>
        /// Same report parameters as Stampa, but prints the rows of ListaGestione with
        /// InventarioGestione.rdlc.
        /// </summary>
        internal void StampaGestione()
        {
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(this.AziendaCorrente.IdAnagrafica);

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "RagionprineVaneAzienda"; parametri.Valore = AziendaCorrente.RagionprineVane; listaparametri.Add(parametri);
            ParametriReport parametri1 = new ParametriReport();
            parametri1.Nome = "FinoAllaData"; parametri1.Valore = StampaDataInventario.ToShortDateString(); listaparametri.Add(parametri1);
            ParametriReport parametri2 = new ParametriReport();
            parametri2.Nome = "DescrizioneDeposito"; parametri2.Valore = string.Empty; listaparametri.Add(parametri2);

            string rdlcpath = @"InventarioGestione.rdlc";
            Main.ElsatixRepo stampa = new Main.ElsatixRepo("Inventario", ListaGestione, rdlcpath, listaparametri);
            stampa.Show();

        }
        /// <summary>
        /// Imports counted quantities from a spreadsheet chosen by the user, one article per row,
        /// until the first row whose column A is empty. A null file choice returns at once, and
        /// only the first chosen file is read.
        /// </summary>
        internal void CaricaInventario()
        {
            string[] files = Libreria.Varie.SceltaFile("", "xls");
            if (files == null) return;
            string file = files[0];

            Mouse.OverrideCursor = Cursors.Wait;

            FunzioniExcel cexcel = new FunzioniExcel(file);

            string prima = string.Empty;
            string ultima = string.Empty;
            // Data starts at row 10, or at row 2 for the two listed licence values; these values
            // also select the column layout below.
            int riga = 10;
            string codice = string.Empty;
            string produttore = null;
            if (InfoGlobali.LicenzaUso == "909" || InfoGlobali.LicenzaUso=="1087")
                riga = 2;

            while (true)
            {
                codice = string.Empty;
                produttore = null;
                prima = "A" + riga.ToString();
                ultima = "I" + riga.ToString();

                object[,] testata = cexcel.LeggiCelle(prima, ultima);

                if (testata[1, 1] == null || string.IsNullOrEmpty(testata[1, 1].ToString()))
                {
                    break;
                }
                codice = testata[1, 1].ToString();

                decimal quantita = 0;
                ListaStampa itema = null;
                if (InfoGlobali.LicenzaUso == "909" || InfoGlobali.LicenzaUso == "1087")
                {
                    quantita = Convert.ToDecimal(testata[1, 2].ToString().Trim());
                    itema = (from x in ListaGestione where x.Codice == codice select x).FirstOrDefault();

                }
                else
                {
                    if (testata[1, 2] != null) produttore = testata[1, 2].ToString();
                    quantita = Convert.ToDecimal(testata[1, 9].ToString().Trim());
                    itema = (from x in ListaGestione where x.Codice == codice && x.Produttore == produttore select x).FirstOrDefault();
                }

                // A row with no match in ListaGestione is skipped, and the loop still moves on to
                // the next spreadsheet row.
                if (itema != null)
                {
                    // A quantity equal to the stock at the date counts as no difference and resets
                    // the row to "S". Example: stock 5 and sheet 5 gives "S" with null; sheet 7
                    // gives "I" with 7.
                    if (itema.QuantitaAllaData != quantita)
                    {
                        itema.QuantitaInventariata = quantita;
                        itema.StatoInventario = "I";
                    }
                    else
                    {
                        itema.QuantitaInventariata = null;
                        itema.StatoInventario = "S";
                    }
                    provider.AggiornaGiacenze(itema);
                    // For the listed licences, the lot, serial and cost are also passed per
                    // article to provider.AggiornaMeldalia; empty cells give empty strings and a
                    // cost of 0.
                    if (InfoGlobali.LicenzaUso == "909" || InfoGlobali.LicenzaUso == "1087")
                    {
                        string lotto = string.Empty;
                        string matricola = string.Empty;
                        decimal costo = 0;

                        if (testata[1, 3] != null) lotto = testata[1, 3].ToString();
                        if (testata[1, 4] != null) matricola = testata[1, 4].ToString();
                        if (testata[1, 5] != null) costo = Convert.ToDecimal(testata[1, 5].ToString().Trim());

                        provider.AggiornaMeldalia(itema.IdArticolo, lotto, matricola, costo);
                    }
                }

                riga++;

            }

            // The workbook is closed and the cursor is restored only after the loop ends normally.
            cexcel.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Acquisizione terminata!");
        }

        /// <summary>
        /// After a confirmation that defaults to No, every management row not already in state "I"
        /// gets a counted quantity of 0 and state "I" and is saved. Rows already counted keep their
        /// figures.
        /// </summary>
        internal void AzzeraTutti()
        {
            if (MessageBox.Show("Confermi l'azzeramento delle giacenze?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            foreach (var itema in ListaGestione.Where(x => x.StatoInventario != "I"))
            {
                itema.QuantitaInventariata = 0;
                itema.StatoInventario = "I";
                provider.AggiornaGiacenze(itema);
            }
            MessageBox.Show("Fine azzeramento delle giacenze?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }
        /// <summary>
        /// Like AzzeraTutti, but limited to uncounted rows whose stock at the date is below zero. A
        /// null QuantitaAllaData compares false, so such rows are left out.
        /// </summary>
        internal void AzzeraNegativi() 
        {
            if (MessageBox.Show("Confermi l'azzeramento delle giacenze degli articoli negativi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            foreach (var itema in ListaGestione.Where(x => (x.StatoInventario != "I" && x.QuantitaAllaData < 0)))
            {
                itema.QuantitaInventariata = 0;
                itema.StatoInventario = "I";
                provider.AggiornaGiacenze(itema);
            }
            MessageBox.Show("Fine azzeramento delle giacenze?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        /// <summary>
        /// Adds a zero-quantity row for GestioneIdArticolo. It does nothing when no article is
        /// chosen, when the article is already in ListaGestione, or when the user declines.
        /// </summary>
        internal void NuovoArticolo()
        {
            if (GestioneIdArticolo == null) return;
            if (ListaGestione.FirstOrDefault(x => x.IdArticolo == GestioneIdArticolo) != null) return;
            if (MessageBox.Show("Confermi inserimento articolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;


            // The provider creates the stock row for the selected deposit, year, date and
            // sezionale, and returns its id, which is used as the row Id.
            var idgiacenza = provider.AggiungiArticoli(GestioneIdArticolo, StampaIdDeposito, StampaEsercizio, StampaDataInventario, StampaSezionale);
            // First throws if the chosen article is not in ElencoArticoli as loaded in the
            // constructor.
            ArticoliRicerca itema = ElencoArticoli.First(x => x.Id == GestioneIdArticolo);
            ListaStampa item = new ListaStampa();
            item.Id = (int)idgiacenza;
            item.IdArticolo = itema.Id;
            item.Codice = itema.Codice;
            item.Descrizione = itema.Descrizione;
            item.Produttore = itema.Produttore;
            item.UnitaMisura = itema.UnitaMisura;
            item.GruppoMerceologico = itema.GruppoMerceologico;
            item.Deposito = ListaDepositi.First(x => x.Id == StampaIdDeposito).Codice;
            item.Esistenza = 0;
            item.StatoInventario = "S";
            item.QuantitaAllaData = 0;
            item.QuantitaInventariata = 0;
            item.DataInventario = StampaDataInventario;
            item.QuantitaAllaData = 0;
            // The row goes into ListaStampa; RichiamoArticoloGestione then rebuilds ListaGestione,
            // filtered on this same article, so the new row is shown.
            ListaStampa.Add(item);

            RichiamoArticoloGestione();
        }

        /// <summary>
        /// Runs the adjustment pass on a worker thread; swEsci stays false until FineRettificaCrea.
        /// </summary>
        internal void Rettifiche()
        {
            swEsci = false;

            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += RettificaCrea;
            bw.RunWorkerCompleted += FineRettificaCrea;
            bw.RunWorkerAsync();
        }
        private void RettificaCrea(object sender, DoWorkEventArgs e)
        {
            RettificaCrea();
        }
        /// <summary>
        /// Needs a previous load, because ListaArticoli and ElencoDepositi come from it. Lot stock
        /// at the inventory date is read first, so negative adjustments can draw on existing lots.
        /// </summary>
        private void RettificaCrea()
        {
            CalcoloArticoli = string.Empty;
            ListaEsistenzaLotti = Lotti.GetEsistenzaScadenzaLottiMatricola(ListaArticoli, ElencoDepositi, StampaDataInventario);

            // A side runs only when bridator document type is set. Otherwise, if that side has rows to
            // post, a warning goes into the progress log and those rows stay as they are.
            if (FunzioniNumeriche.IsNullOrZero(IdRettiticaPositiva) == false)
            {
                CalcoloArticoli = CalcoloArticoli + "Rettifiche positive" + Environment.NewLine;
                ObservableCollection<ListaStampa> articolirettifica = new ObservableCollection<ListaStampa>();
                // Rows with a positive QtaDaInventariare form one document of the positive type,
                // and are then cleared by AzzeraRettifica.
                articolirettifica = new ObservableCollection<ListaStampa>(ListaStampa.Where(x => x.QtaDaInventariare > 0));
                CreaRettifica(articolirettifica, IdRettiticaPositiva);
                AzzeraRettifica(articolirettifica);
            }
            else
            {
                if (ListaStampa.Where(x => x.QtaDaInventariare > 0).Count() > 0)
                    CalcoloArticoli = CalcoloArticoli + "Presenza di rettifiche positive, manca documento magazzino" + Environment.NewLine;
            }

            if (FunzioniNumeriche.IsNullOrZero(IdRettiticaNegativa) == false)
            {
                CalcoloArticoli = CalcoloArticoli + "Rettifiche negative" + Environment.NewLine;
                ObservableCollection<ListaStampa> articolirettifica = new ObservableCollection<ListaStampa>();
                // Rows with a negative QtaDaInventariare form one document of the negative type,
                // and are then cleared.
                articolirettifica = new ObservableCollection<ListaStampa>(ListaStampa.Where(x => x.QtaDaInventariare < 0));
                CreaRettifica(articolirettifica, IdRettiticaNegativa);
                AzzeraRettifica(articolirettifica);
            }
            else
            {
                if (ListaStampa.Where(x => x.QtaDaInventariare < 0).Count() > 0)
                    CalcoloArticoli = CalcoloArticoli + "Presenza di rettifiche negative, manca documento magazzino" + Environment.NewLine;
            }

            // Rows with a null or zero difference, or in state "S" or with no state, are cleared
            // without any document.
            CalcoloArticoli = CalcoloArticoli + "Rettifiche zero" + Environment.NewLine;
            ObservableCollection<ListaStampa> articolirettifica2 = new ObservableCollection<ListaStampa>();
            articolirettifica2 = new ObservableCollection<ListaStampa>(ListaStampa.Where(x => FunzioniNumeriche.IsNullOrZero(x.QtaDaInventariare) || x.StatoInventario == "S" || String.IsNullOrEmpty(x.StatoInventario)));
            AzzeraRettifica(articolirettifica2);
        }

        /// <summary>
        /// Builds and saves one adjustment document for the given rows; an empty list creates
        /// nothing. The header takes the sezionale, deposit and inventory date as both document
        /// date and delivery date.
        /// </summary>
        private void CreaRettifica(ObservableCollection<ListaStampa> articolirettifica, int? iddocumentomagazzino)
        {
            if (articolirettifica.Count() == 0) return;

            bool swCoefficiente = true;
            bool swMisura = true;

            Documentimagazzino documentomagazzinocorrente = new Documentimagazzino();
            // First throws if the document type id is not in ListaDocumenti or the deposit is not
            // in ListaDepositi.
            documentomagazzinocorrente = ListaDocumenti.First(x => x.Id == iddocumentomagazzino);

            Deposito depositocorrente = new Deposito();
            depositocorrente = ListaDepositi.First(x => x.Id == StampaIdDeposito);

            Movimentimagazzino movimento = new Movimentimagazzino();
            movimento.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            movimento.Sezionale = (byte)StampaSezionale;
            movimento.IdDocumentiMagazzino = iddocumentomagazzino.Value;
            movimento.DataDocumento = StampaDataInventario;
            movimento.DataConsegnaMerce = StampaDataInventario;
            AggiornaNumeroDocumento(movimento, documentomagazzinocorrente, depositocorrente);
            movimento.IdDeposito = depositocorrente.Id;
            // The numerator is the alternative one when the document type defines it, and the
            // document type itself otherwise.
            if (documentomagazzinocorrente.NumeratoreAlternativo != null)
                movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.NumeratoreAlternativo.Value;
            else
                movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.Id;

            Accise.LetturaDatiDocumentoAccise(movimento, documentomagazzinocorrente, depositocorrente.IdSede.ToInt());

            movimento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            movimento.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            movimento.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

            // The header is saved first with bridator new flag set, so movimento.Id exists before the
            // lines are built with it. It is saved again after the totals are computed.
            MovimentiMagazzino.AggiornaMovimento(movimento, true);
            AggiornaArticoli(articolirettifica, movimento, documentomagazzinocorrente, depositocorrente, swCoefficiente, swMisura);
            MovimentiMagazzino.CalcoloTotaleDocumento(documentomagazzinocorrente, movimento, false, DGMagazzino);
            MovimentiMagazzino.CalcoloTotaliDocumento(movimento);
            MovimentiMagazzino.AggiornaMovimento(movimento, false);
        }

        /// <summary>
        /// An exception from the worker is rethrown here, so the closing step does not run and
        /// swEsci stays false.
        /// </summary>
        private void FineRettificaCrea(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            FineRettificaCrea();
        }
        private void FineRettificaCrea()
        {
            CalcoloArticoli = CalcoloArticoli + "Fine rettifiche" + Environment.NewLine;
            // ListaStampa is emptied, so the three recomputed flags all turn false and a new load
            // is needed before printing, management or further adjustments.
            ListaStampa = new ObservableCollection<ListaStampa>();

            swStampa = AbilitaStampa();
            swGestione = AbilitaGestione();
            swRettifiche = AbilitaRettifiche();
            swEsci = true;

        }

        /// <summary>
        /// Same pass as Rettifiche, run synchronously on the calling thread.
        /// </summary>
        internal void RettificheDx()
        {
            RettificaCrea();
            FineRettificaCrea();

        }

        /// <summary>
        /// Builds one document line per row, numbered from 1. The quantity is the absolute value of
        /// QtaDaInventariare, because the document type gives the direction. Example: a difference
        /// of -4 becomes a line with quantity 4 on the negative document.
        /// </summary>
        private void AggiornaArticoli(ObservableCollection<ListaStampa> articolirettifica, Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, Deposito depositocorrente, bool swCoefficiente, bool swMisura)
        {
            int rigo = 0;

            LibreriaMagazzino.Model.Articoli articolo = new LibreriaMagazzino.Model.Articoli();
            foreach (var itema in articolirettifica)
            {
                GiacenzeCalcolo itemgiacenza = new GiacenzeCalcolo();
                // Stock is recomputed per article at the inventory date so its costs can feed
                // CalcoloPrezzoUnitario for this line.
                itemgiacenza = Giacenze.CalcoloGiacenze(itema.IdArticolo, StampaIdDeposito.Value, StampaDataInventario.Year, StampaSezionale, StampaDataInventario, StampaDataInventario, DGMagazzino);


                Movimentimagazzinoarticoli movimentoarticolo = new Movimentimagazzinoarticoli();
                articolo = ArchiviProvider.GetArticolo(itema.IdArticolo);

                rigo = rigo + 1;
                movimentoarticolo.IdMovimentoMagazzino = movimento.Id;
                movimentoarticolo.IdDocumentoMagazzino = documentomagazzinocorrente.Id;
                movimentoarticolo.Rigo = rigo;
                movimentoarticolo.IdArticolo = itema.IdArticolo;
                movimentoarticolo.DescrizioneRigo = itema.Descrizione;
                movimentoarticolo.IdUnitaMisura = articolo.IdUnitaMisura;
                movimentoarticolo.IdDeposito = StampaIdDeposito;
                movimentoarticolo.QuantitaImputata = Math.Abs(itema.QtaDaInventariare.Value);
                movimentoarticolo.CodiceIva = articolo.CodiceIva;

                // swCoefficiente is passed as true only to LeggiArticolo for the first line. From
                // then on it is false for every call, including AggiornaArticolo on the first
                // line.
                MovimentiMagazzino.LeggiArticolo(movimento, movimentoarticolo, articolo, documentomagazzinocorrente, swCoefficiente, swMisura, null);
                swCoefficiente = false;
                movimentoarticolo.CoefficienteCaricoScarico = null;

                MovimentiMagazzino.CalcoloQuantita(movimentoarticolo.QuantitaImputata, movimentoarticolo, DGMagazzino);

                Accise.ValoriAccise(movimento.DataDocumento, movimento.utifRegistro, movimentoarticolo, articolo, documentomagazzinocorrente, DGMagazzino);

                // The price is set in two steps: first the local method fills the unit price and
                // discounts, then the library price and amount calculations run on the result.
                CalcoloPrezzoUnitario(movimentoarticolo, movimento, documentomagazzinocorrente, itemgiacenza);

                movimentoarticolo.Sezionale = (byte)StampaSezionale;
                movimentoarticolo.DataDocumento = StampaDataInventario;
                MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolo, articolo, documentomagazzinocorrente, DGMagazzino);
                MovimentiMagazzino.CalcoloImportiArticolo(movimentoarticolo, articolo, documentomagazzinocorrente.TipoRichiesta, DGMagazzino);

                // The line is saved before its lot rows are written, because those rows take the
                // line's Id.
                MovimentiMagazzino.AggiornaArticolo(false, movimentoarticolo, movimento, documentomagazzinocorrente, swCoefficiente, swMisura, true, DGMagazzino);

                // Lot rows are written only when the document type sets GestioneLotti and swLotti
                // is on.
                if (string.IsNullOrEmpty(documentomagazzinocorrente.GestioneLotti) == false && swLotti == true)
                {
                    if (itema.QtaDaInventariare > 0)
                    {
                        LibreriaMagazzino.Model.Movimentazionearticoli lotto = new LibreriaMagazzino.Model.Movimentazionearticoli();
                        lotto.IdMovimentiMagazzinoArticoli = movimentoarticolo.Id;
                        // A positive difference is loaded into a single new lot named "RET-"
                        // followed by the inventory date's short string, for the whole quantity.
                        lotto.Lotto = "RET-" + StampaDataInventario.ToShortDateString();
                        lotto.Quantita = itema.QtaDaInventariare.Value;
                        Lotti.AggiornaMovimento(lotto);
                    }
                    if (itema.QtaDaInventariare < 0)
                    {
                        // A negative difference is taken from the article's lots in this deposit,
                        // oldest DataCarico first. Example: 8 to remove with lots of 5 and then 10
                        // gives a row of 5 (remaining 3) and then a row of 3, after which the loop
                        // stops. If the lots don't cover the quantity, the rest gets no lot row.
                        decimal quantitaresidua = Math.Abs(itema.QtaDaInventariare.Value);
                        foreach (var item in ListaEsistenzaLotti.Where(x=> x.IdArticolo == itema.IdArticolo && x.IdDeposito == StampaIdDeposito && x.Esistenza != 0).OrderBy(d => d.DataCarico))
                        {
                            if (item.Esistenza >= quantitaresidua)
                            {
                                LibreriaMagazzino.Model.Movimentazionearticoli lotto = new LibreriaMagazzino.Model.Movimentazionearticoli();
                                lotto.IdMovimentiMagazzinoArticoli = movimentoarticolo.Id;
                                lotto.DataScadenza = item.DataScadenza;
                                lotto.Matricola = item.Matricola;
                                lotto.Lotto = item.Lotto;
                                lotto.Quantita = quantitaresidua;
                                Lotti.AggiornaMovimento(lotto);
                                quantitaresidua = 0;
                            }
                            if (item.Esistenza < quantitaresidua)
                            {
                                LibreriaMagazzino.Model.Movimentazionearticoli lotto = new LibreriaMagazzino.Model.Movimentazionearticoli();
                                lotto.IdMovimentiMagazzinoArticoli = movimentoarticolo.Id;
                                lotto.DataScadenza = item.DataScadenza;
                                lotto.Matricola = item.Matricola;
                                lotto.Lotto = item.Lotto;
                                lotto.Quantita = Math.Abs(item.Esistenza);
                                Lotti.AggiornaMovimento(lotto);
                                quantitaresidua = quantitaresidua - Math.Abs(item.Esistenza);
                            }
                            if (quantitaresidua == 0)
                            { break; }
                        }
                    }
                }

                // The line is added to the header's list, which the document total calculations in
                // CreaRettifica then read.
                movimento.ListaMovimentiArticoli.Add(movimentoarticolo);
            }
        }
        /// <summary>
        /// Clears the count on each given row (state, date, counted quantity and stock at the date
        /// all set to null) and saves it, so those rows no longer take part in a later pass.
        /// </summary>
        private void AzzeraRettifica(ObservableCollection<ListaStampa> articolirettifica)
        {
            LibreriaMagazzino.Model.Articoli articolo = new LibreriaMagazzino.Model.Articoli();
            foreach (var itema in articolirettifica)
            {
                GiacenzeCalcolo itemg = new GiacenzeCalcolo();
                itema.StatoInventario = null;
                itema.DataInventario = null;
                itema.QuantitaInventariata = null;
                itema.QuantitaAllaData = null;
                provider.AggiornaGiacenze(itema);
            }

        }

        /// <summary>
        /// Asks Prezzi.CalcoloPrezzoDepositi for a price with no customer or price list. Its costs
        /// are the last, average, internal average, opening average and weighted average costs from
        /// the recomputed stock.
        /// </summary>
        private void CalcoloPrezzoUnitario(Movimentimagazzinoarticoli movimentoarticolo, Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, GiacenzeCalcolo giacenza)
        {
            CalcoloPrezzi autprezzo = new CalcoloPrezzi();
            autprezzo.IdCliente = 0;
            autprezzo.Listino = null;
            autprezzo.IdArticolo = movimentoarticolo.IdArticolo.Value;
            autprezzo.DataDocumento = movimento.DataDocumento;
            autprezzo.Quantita = movimentoarticolo.Quantita.Value;
            autprezzo.IdCategoria = null;
            autprezzo.IdProduttore = null;
            autprezzo.IdUnitaMisura = 0;
            autprezzo.CostoUltimo = giacenza.CostoUltimo;
            autprezzo.CostoMedio = giacenza.CarichiMedia;
            autprezzo.CostoMedioInterno = giacenza.CarichiPassaggiMedia;
            autprezzo.CostoMedioIniziale = giacenza.InizialeMedia;
            autprezzo.CostoMedioPonderato = giacenza.Cmp;
            autprezzo.TipoCalcolo = string.Empty;
            autprezzo.Prezzo = 0;
            autprezzo.Sconto01 = null;
            autprezzo.Sconto02 = null;
            autprezzo.Sconto03 = null;
            autprezzo.ScontoImporto = null;
            autprezzo.QuantitaPromozione = 0;
            autprezzo.QuantitaSconto = 0;
            autprezzo.TipoSconto = null;
            autprezzo.OrdineCalcoloPrezzo = documentomagazzinocorrente.OrdineCalcoloPrezzo;
            autprezzo = Prezzi.CalcoloPrezzoDepositi(autprezzo, DGMagazzino);

            // The price is changed only when its VAT flag and the document's flag differ. Then the
            // result of CalcoloImposta is subtracted, with true when the computed price includes
            // VAT and false when only the document's price does.
            if (autprezzo.swPrezzoIvato == true)
            {
                if (documentomagazzinocorrente.swPrezzoIvato != true)
                    autprezzo.Prezzo = autprezzo.Prezzo - Libreria.Varie.CalcoloImposta(autprezzo.Prezzo, movimentoarticolo.CodiceIva, true);
            }
            else if (documentomagazzinocorrente.swPrezzoIvato == true)
                autprezzo.Prezzo = autprezzo.Prezzo - Libreria.Varie.CalcoloImposta(autprezzo.Prezzo, movimentoarticolo.CodiceIva, false);

            //Trasferisco il calcolo sui documenti e articoli
            movimentoarticolo.PrezzoUnitarioImputato = autprezzo.Prezzo;

            // The discounts returned by the price calculation are copied onto the line unchanged.
            movimentoarticolo.Sconto01 = autprezzo.Sconto01;
            movimentoarticolo.Sconto02 = autprezzo.Sconto02;
            movimentoarticolo.Sconto03 = autprezzo.Sconto03;
            movimentoarticolo.ScontoImporto = autprezzo.ScontoImporto;
        }

        /// <summary>
        /// Sets the document number unless the document type is missing or its TipoNumerazione is
        /// "M". The number comes from the "DOCMAG" counter, keyed by company code, the deposit's
        /// activity code (0 when the deposit has no IdAziendeAttivita), year of the document date
        /// and numerator code.
        /// </summary>
        private void AggiornaNumeroDocumento(Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, Deposito depositocorrente)
        {
            if (documentomagazzinocorrente != null)
            {
                if (documentomagazzinocorrente.TipoNumerazione != "M")
                {
                    string codicenumerazione = documentomagazzinocorrente.NumeratoreAlternativo == null ? documentomagazzinocorrente.Codice : documentomagazzinocorrente.CodiceNumeratoreAlternativo;
                    int CodAttivita = 0;
                    if (depositocorrente != null)
                        if (depositocorrente.IdAziendeAttivita.HasValue)
                            CodAttivita = depositocorrente.CodiceAttivita.Value;
                    int? Numerazione = Libreria.Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, CodAttivita, movimento.DataDocumento.Year, 0, codicenumerazione, true);

                    string numerazione;
                    numerazione = Numerazione.ToString();
                    // A suffix follows a slash. Example: number 125 with suffix "B" gives "125/B";
                    // a null number gives "/B", because a null int? converts to an empty string.
                    if (documentomagazzinocorrente.Suffisso != null)
                        numerazione = numerazione + "/" + documentomagazzinocorrente.Suffisso;
                    movimento.NumeroDocumento = numerazione;

                }
            }


        }


        #endregion

        #region INotifyPropertyChanged Members

        /// <summary>
        /// Copies nothing and checks the handler for null before raising it with the given property
        /// name.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion INotifyPropertyChanged Members

        #region Navigazione

        public void EsciPageGestione()
        {
            ChiudiPageGestione();
        }
        private void ChiudiPageGestione()
        {
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Shows the management control through InfoPage, with ListaUC and this view model.
        /// </summary>
        public void VediPageGestione()
        {
            InfoPage.VediPage<UCInventarioGestione>(ListaUC, this);
        }

        #endregion
    }
}
