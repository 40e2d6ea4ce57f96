/*
 * Produces an article movement report for the warehouse from print options bound to the UI. The
 * constructor loads warehouse settings, deposits, articles and merchandise groups, fills the two
 * option lists and sets the default options. Stampa may ask for article filters, then runs
 * CalcoloMovimenti on a BackgroundWorker. CalcoloMovimenti sorts and filters the articles, picks
 * the deposits, gets per-article, per-deposit movement totals from Giacenze.CalcoloGiacenze and
 * folds them into ListaStampa rows, writing a progress line to CalcoloArticoli at each phase. When
 * the worker completes, FineCalcoloMovimenti builds the report parameters and picks the layout
 * file from the same options.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.ComponentModel;
using System.Windows.Controls;

using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;

using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;

using Libreria;
using Main;
using GestioneTabelle = Libreria.GestioneTabelle;

using MovimentazioneArticoli.DataAccess;
using MovimentazioneArticoli.Model;

namespace MovimentazioneArticoli.VVModel
{
    /// <summary>
    /// View model for the movement print; every option property raises PropertyChanged on set, and
    /// the calculation reads the options as they stand when Stampa is called.
    /// </summary>
    public class MovimentazioneArticoliVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;

        #region Dichiarazioni 

        MovimentazioneArticoliProvider provider;

        #region Dichiarazione - Proprieta for Binding

        /// <summary>
        /// Print year, passed to the stock calculation as the fiscal year.
        /// </summary>
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set
            {
                stampaesercizio = value;
                OnPropertyChanged("StampaEsercizio");

                // A nonzero year that differs from the end date's year moves the end date to 31
                // December of the new year; a date already in the same year is kept, and zero
                // leaves the date alone.
                if (value != 0 && StampaDataFine.Year != StampaEsercizio)
                    StampaDataFine = new DateTime(StampaEsercizio, 12, 31);
            }
        }

        /// <summary>
        /// Cut-off date, passed as both date arguments of CalcoloGiacenze and printed as the
        /// FinoAllaData parameter.
        /// </summary>
        public DateTime StampaDataFine
        {
            get { return stampadatafine; }
            set
            {
                stampadatafine = value;
                OnPropertyChanged("StampaDataFine");
            }
        }

        /// <summary>
        /// Null selects every deposit with a nonzero Id; a value restricts the calculation to that
        /// deposit, adds its description to the header and feeds the main-deposit test in value
        /// mode.
        /// </summary>
        public int? StampaIdDeposito
        {
            get { return stampaiddeposito; }
            set
            { 
                stampaiddeposito = value;
                OnPropertyChanged("StampaIdDeposito");
            }
        }

        /// <summary>
        /// Null makes Stampa open the filter dialog; a value skips the dialog and keeps only the
        /// article with that Id.
        /// </summary>
        public int? StampaIdArticolo
        {
            get { return stampaidarticolo; }
            set
            {
                stampaidarticolo = value;
                OnPropertyChanged("StampaIdArticolo");
            }
        }

        /// <summary>
        /// One of the codes in ListaOrdinamento (C, D, M); M also drops articles without a
        /// merchandise group and selects the Merceologica layout.
        /// </summary>
        public string StampaOrdinamento
        {
            get { return stampaordinamento; }
            set
            {
                stampaordinamento = value;
                OnPropertyChanged("StampaOrdinamento");
            }
        }

        /// <summary>
        /// Null or a code from ListaTipoGiacenza; it decides which calculated rows reach the print.
        /// </summary>
        public string StampaTipoGiacenza
        {
            get { return stampatipogiacenza; }
            set
            {
                stampatipogiacenza = value;
                OnPropertyChanged("StampaTipoGiacenza");
            }
        }

        /// <summary>
        /// When true, all deposits of an article add into a single row, and the final pass
        /// recomputes the stock value at two decimals.
        /// </summary>
        public bool StampaswTotaliArticolo
        {
            get { return stampaswtotaliarticolo; }
            set
            {
                stampaswtotaliarticolo = value;
                OnPropertyChanged("StampaswTotaliArticolo");
            }
        }

        /// <summary>
        /// True selects the Quantita layout and keeps the raw movement columns; false selects the
        /// Valore layout and regroups internal, transit and return movements into loads and
        /// unloads.
        /// </summary>
        public bool StampaswSoloQuantita
        {
            get { return stampaswsoloquantita; }
            set
            {
                stampaswsoloquantita = value;
                OnPropertyChanged("StampaswSoloQuantita");
            }
        }

        public bool StampaswTotaliQuantita
        {
            get { return stampaswtotaliquantita; }
            set
            {
                stampaswtotaliquantita = value;
                OnPropertyChanged("StampaswTotaliQuantita");
            }
        }

        /// <summary>
        /// When true, articles whose TipoArticolo is K or k are left out.
        /// </summary>
        public bool StampaswEscludiDistintaBase
        {
            get { return stampaswescludidistintabase; }
            set
            {
                stampaswescludidistintabase = value;
                OnPropertyChanged("StampaswEscludiDistintaBase");
            }
        }

        /// <summary>
        /// Passed to CalcoloGiacenze; its input is shown only when swSezionale is Visible.
        /// </summary>
        public short StampaSezionale
        {
            get { return stampasezionale; }
            set
            {
                stampasezionale = value;
                OnPropertyChanged("StampaSezionale");
            }
        }

        /// <summary>
        /// Replaced by Stampa on each print: the dialog's result, or an empty instance when a
        /// single article is chosen. It is read by the article filter and by the group header
        /// parameter.
        /// </summary>
        public FiltriArticoli FiltriArticoli
        {
            get { return filtriarticoli; }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged("FiltriArticoli");
            }
        }

        /// <summary>
        /// Progress text of the calculation; emptied at the start and extended with one line per
        /// phase.
        /// </summary>
        public string CalcoloArticoli
        {
            get { return calcoloarticoli; }
            set
            {
                calcoloarticoli = value;
                OnPropertyChanged("CalcoloArticoli");
            }
        }

        public Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// Warehouse settings loaded once; they give the default year and the sections switch, and
        /// are passed to CalcoloGiacenze.
        /// </summary>
        public Dgmagazzino DGMagazzino
        {
            get { return dgmagazzino; }
            set
            {
                dgmagazzino = value;
                OnPropertyChanged("DGMagazzino");
            }
        }
        /// <summary>
        /// Deposits loaded once, used both to choose deposits and to look up codes, descriptions
        /// and the main-deposit flag by Id; each deposit Id returned by the calculation must be
        /// present here or First throws.
        /// </summary>
        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        /// <summary>
        /// Replaced by a sorted copy on every calculation, so the chosen order persists for later
        /// prints.
        /// </summary>
        public ObservableCollection<ArticoliRicerca> ElencoArticoli
        {
            get { return elencoArticoli; }
            set
            {
                elencoArticoli = value;
                OnPropertyChanged("ElencoArticoli");
            }
        }
        /// <summary>
        /// Rows of the report; rebuilt by CalcoloMovimenti and handed to the report in
        /// FineCalcoloMovimenti.
        /// </summary>
        public ObservableCollection<ListaStampa> ListaStampa
        {
            get { return listastampa; }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaOrdinamento { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoGiacenza { get; set; }
        /// <summary>
        /// Visible only when the warehouse uses sections and the visibility level is 9; otherwise
        /// Hidden.
        /// </summary>
        public Visibility swSezionale
        {
            get { return swsezionale; }
            set
            {
                swsezionale = value;
                OnPropertyChanged("swSezionale");
            }
        }

        public ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici
        {
            get { return listagruppimerceologici; }
            set
            {
                listagruppimerceologici = value;
                OnPropertyChanged("ListaGruppiMerceologici");
            }
        }

        #endregion

        #region Variabili 

        /// <summary>
        /// Backing fields of the bound properties; assigning them directly skips the change
        /// notification.
        /// </summary>
        private int stampaesercizio;
        private DateTime stampadatafine;
        private int? stampaiddeposito;
        private int? stampaidarticolo;
        private string stampaordinamento;
        private string stampatipogiacenza;
        private bool stampaswtotaliarticolo;
        private bool stampaswsoloquantita;
        private bool stampaswtotaliquantita;
        private bool stampaswescludidistintabase;
        private short stampasezionale;
        private FiltriArticoli filtriarticoli;
        private string calcoloarticoli;
        private Dgmagazzino dgmagazzino;
        private ObservableCollection<ArticoliRicerca> elencoArticoli;
        private ObservableCollection<ListaStampa> listastampa;
        private Visibility swsezionale;
        private ObservableCollection<GruppiMerceologici> listagruppimerceologici;

        #endregion

        #endregion

        #region Inizializzazioni 

        /// <summary>
        /// Loads the reference data first, because the default year below is read from DGMagazzino.
        /// </summary>
        public MovimentazioneArticoliVVM(MovimentazioneArticoliProvider provider)
        {
            this.provider = provider;

            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaDepositi = ArchiviProvider.GetDepositi();
            ElencoArticoli = ArchiviProvider.GetArticoli();
            ListaGruppiMerceologici = ArchiviProvider.GetGruppiMerceologici();

            //inizializzazione combobox ordinamento
            ListaOrdinamento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaOrdinamento.Add(new GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Codice" });
            ListaOrdinamento.Add(new GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Descrizione" });
            ListaOrdinamento.Add(new GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Categoria merceologica" });

            //inizializzazione combobox tipo giacenza
            ListaTipoGiacenza = new ObservableCollection<GestioneTabelle.Tabelle>();
            // Blank first entry with a null code, matching the null case that prints every row.
            ListaTipoGiacenza.Add(new GestioneTabelle.Tabelle() { Codice = null, Descrizione = null });
            ListaTipoGiacenza.Add(new GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Quantità negativa" });
            ListaTipoGiacenza.Add(new GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Quantità sottoscorta" });
            ListaTipoGiacenza.Add(new GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Quantità impegnata da cliente" });
            ListaTipoGiacenza.Add(new GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "Quantità ordinata a fornitore" });
            ListaTipoGiacenza.Add(new GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Quantità positiva" });
            ListaTipoGiacenza.Add(new GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Articoli mai movimentati" });
            ListaTipoGiacenza.Add(new GestioneTabelle.Tabelle() { Codice = "Z", Descrizione = "Quantità a zero" });

            // Defaults to the year after the last closing: an AnnoUltimaChiusura of 2023 gives
            // 2024 and an end date at the close of 2024.
            StampaEsercizio = (int)DGMagazzino.AnnoUltimaChiusura + 1;
            StampaDataFine = new DateTime(StampaEsercizio, 12, 31);
            StampaIdDeposito = null;
            StampaIdArticolo = null;
            // Sorts by description unless the anagraphic search type is C, in which case it sorts
            // by code.
            StampaOrdinamento = "D"; if (InfoGlobali.TipoRicercaAnagrafica == "C") StampaOrdinamento = "C";
            StampaTipoGiacenza = null;
            StampaswTotaliArticolo = false;
            StampaswSoloQuantita = true;
            StampaswTotaliQuantita = false;
            StampaswEscludiDistintaBase = false;
            StampaSezionale = 1;
            // Hidden rather than Collapsed, so the sections input keeps its space in the layout.
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9) swSezionale = Visibility.Visible; else swSezionale = Visibility.Hidden;
        }
        #endregion

        #region OnPropertyChanged

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raises PropertyChanged for the given name; the null check covers the case of no
        /// subscribers.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        #region Funzioni 

        /// <summary>
        /// Starts a print: filters first, then the calculation in the background, with the report
        /// opened when it completes.
        /// </summary>
        internal void Stampa()
        {
            FiltriArticoli = new FiltriArticoli();
            // The filter dialog is shown only for a multi-article print; if the user closes it
            // with a false result, nothing is calculated.
            if (StampaIdArticolo == null)
            {
                WPFFiltriArticoli finestraFiltri = new WPFFiltriArticoli();
                FiltriArticoli = finestraFiltri.ShowDialog();
                if (finestraFiltri.DialogResult == false) return;
            }
            // DoWork runs CalcoloMovimenti on a pool thread; RunWorkerCompleted runs
            // FineCalcoloMovimenti through the synchronization context captured by RunWorkerAsync,
            // which in WPF is the UI thread.
            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += new DoWorkEventHandler(CalcoloMovimenti);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineCalcoloMovimenti);
            worker.RunWorkerAsync();
        }

        /// <summary>
        /// Computes the report rows in five phases, each logged to CalcoloArticoli: sort, article
        /// choice, deposit choice, stock calculation and row preparation.
        /// </summary>
        private void CalcoloMovimenti(object sender, DoWorkEventArgs e)
        {
            // A fresh collection for each run, so rows from an earlier print never add up with new
            // ones.
            ListaStampa = new ObservableCollection<ListaStampa>();

            CalcoloArticoli = string.Empty;
            CalcoloArticoli = CalcoloArticoli + "Ricerca articoli" + Environment.NewLine;
            // An unknown sort code leaves the current order untouched.
            switch (StampaOrdinamento)
            {
                case "C":
                    ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ElencoArticoli.OrderBy(o => o.Codice));
                    break;
                case "D":
                    ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ElencoArticoli.OrderBy(o => o.Descrizione));
                    break;
                case "M":
                    // Category order sorts by merchandise group, then by producer, then by code.
                    ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ElencoArticoli.OrderBy(o => o.GruppoMerceologico).ThenBy(o => o.Produttore).ThenBy(o => o.Codice));
                    break;
            }

            CalcoloArticoli = CalcoloArticoli + "Scelta articoli" + Environment.NewLine;
            ObservableCollection<ArticoliGiacenze> ListaArticoli = new ObservableCollection<ArticoliGiacenze>();
            foreach (ArticoliRicerca item in ElencoArticoli)
            {
                bool swok = true;
                // The shared filter decides first; the checks below can only turn an accepted
                // article into a rejected one.
                swok = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, ListaGruppiMerceologici, item.IdProduttore, item.IdCategoriaScontoAcquisti, item.IdCategoriaScontoVendita, item.IdGruppoMerce, item.IdFornitoreAbituale, item.AreaGeografica, item.AnnoProduzione, item.DataFineUtilizzo, item.TipoArticolo, item.htlTipoServizio);
                if (StampaIdArticolo != null && item.Id != StampaIdArticolo) swok = false;
                if (StampaOrdinamento == "M" && string.IsNullOrEmpty(item.GruppoMerceologico)) swok = false;
                if (StampaswEscludiDistintaBase && (item.TipoArticolo == "K" || item.TipoArticolo == "k")) swok = false;
                if (swok == true)
                {
                    ArticoliGiacenze a = new ArticoliGiacenze();
                    a.Id = item.Id;
                    ListaArticoli.Add(a);
                }
            }

            CalcoloArticoli = CalcoloArticoli + "Scelta depositi" + Environment.NewLine;
            ObservableCollection<DepositiGiacenze> ListaDepositivar = new ObservableCollection<DepositiGiacenze>();
            foreach (Deposito item in ListaDepositi)
            {
                // Id 0 is skipped even when it is the selected deposit, so choosing it leaves no
                // deposits to calculate.
                if (StampaIdDeposito == null || (StampaIdDeposito != null && item.Id == StampaIdDeposito))
                {
                    if (item.Id != 0)
                    {
                        DepositiGiacenze a = new DepositiGiacenze();
                        a.Id = item.Id;
                        ListaDepositivar.Add(a);
                    }
                }
            }

            CalcoloArticoli = CalcoloArticoli + "Calcolo da movimenti" + Environment.NewLine;
            ObservableCollection<GiacenzeCalcolo> ListaGiacenze = new ObservableCollection<GiacenzeCalcolo>();
            // The result has rows keyed by IdArticolo and IdDeposito; an article with no row at
            // all is treated below as never moved.
            ListaGiacenze = Giacenze.CalcoloGiacenze(ListaArticoli, ListaDepositivar, StampaEsercizio, StampaSezionale, StampaDataFine, StampaDataFine, DGMagazzino);

            CalcoloArticoli = CalcoloArticoli + "Preparazione stampa" + Environment.NewLine;
            // Loops over the chosen articles in sorted order, so ListaStampa follows the chosen
            // sort.
            foreach (ArticoliGiacenze itema in ListaArticoli)
            {
                ArticoliRicerca articolo = new ArticoliRicerca();
                // Always matches, because ListaArticoli was built from ElencoArticoli.
                articolo = ElencoArticoli.First(x => x.Id == itema.Id);

                foreach (GiacenzeCalcolo itemg in ListaGiacenze.Where(x => x.IdArticolo == itema.Id))
                {
                    bool swok = false;
                    // Keeps a row by stock type: N needs Esistenza below 0, P above 0, Z equal to
                    // 0, S a negative MargineScorta, C and F a nonzero customer or supplier
                    // quantity; M keeps none here and is handled after this loop.
                    switch (StampaTipoGiacenza)
                    {
                        case null:
                            swok = true;
                            break;
                        case "N":
                            if (itemg.Esistenza < 0) swok = true;
                            break;
                        case "S":
                            if (itemg.MargineScorta < 0) swok = true;
                            break;
                        case "C":
                            if (itemg.ImpegniClienteQuantita != 0) swok = true;
                            break;
                        case "F":
                            if (itemg.OrdiniFornitoreQuantita != 0) swok = true;
                            break;
                        case "P":
                            if (itemg.Esistenza > 0) swok = true;
                            break;
                        case "M":
                            swok = false;
                            break;
                        case "Z":
                            if (itemg.Esistenza == 0) swok = true;
                            break;
                    }
                    if (swok == true)
                    {
                        ListaStampa listastampa = new ListaStampa();
                        // In totals mode the article's existing row is looked up and reused;
                        // otherwise each deposit row becomes its own report row with the deposit
                        // code.
                        if (StampaswTotaliArticolo == true)
                        {
                            // With article totals on, one row per article is looked up and reused;
                            // bridator deposit fields are never set, so the report shows no deposit for
                            // it.
                            listastampa = ListaStampa.FirstOrDefault(x => x.IdArticolo == articolo.Id);
                            if (listastampa == null)
                            {
                                listastampa = new ListaStampa();
                                listastampa.IdArticolo = articolo.Id;
                                listastampa.Codice = articolo.Codice;
                                listastampa.Produttore = articolo.Produttore;
                                listastampa.Descrizione = articolo.Descrizione;
                                listastampa.UnitaMisura = articolo.UnitaMisura;
                                listastampa.GruppoMerceologico = articolo.GruppoMerceologico;
                                ListaStampa.Add(listastampa);
                            }
                        }
                        else
                        {
                            listastampa.IdArticolo = articolo.Id;
                            listastampa.Codice = articolo.Codice;
                            listastampa.Produttore = articolo.Produttore;
                            listastampa.Descrizione = articolo.Descrizione;
                            listastampa.IdDeposito = itemg.IdDeposito;
                            listastampa.Deposito = ListaDepositi.First(x => x.Id == itemg.IdDeposito).Codice;
                            listastampa.UnitaMisura = articolo.UnitaMisura;
                            listastampa.GruppoMerceologico = articolo.GruppoMerceologico;
                            ListaStampa.Add(listastampa);
                        }
                        // Adds the deposit's totals to the row; in per-deposit mode the row is
                        // new, so this copies them, while in totals mode two deposits with
                        // CarichiQuantita 5 and 3 give 8.
                        listastampa.InizialeQuantita = listastampa.InizialeQuantita + itemg.InizialeQuantita;
                        listastampa.InizialeValore = listastampa.InizialeValore + itemg.InizialeValore;
                        listastampa.CarichiQuantita = listastampa.CarichiQuantita + itemg.CarichiQuantita;
                        listastampa.CarichiValore = listastampa.CarichiValore + itemg.CarichiValore;
                        listastampa.CarichiInterniQuantita = listastampa.CarichiInterniQuantita + itemg.CarichiInterniQuantita;
                        listastampa.CarichiInterniValore = listastampa.CarichiInterniValore + itemg.CarichiInterniValore;
                        listastampa.CarichiPassaggiQuantita = listastampa.CarichiPassaggiQuantita + itemg.CarichiPassaggiQuantita;
                        listastampa.CarichiPassaggiValore = listastampa.CarichiPassaggiValore + itemg.CarichiPassaggiValore;
                        listastampa.RientroQuantita = listastampa.RientroQuantita + itemg.RientroQuantita;
                        listastampa.RientroValore = listastampa.RientroValore + itemg.RientroValore;
                        listastampa.ResoClienteQuantita = listastampa.ResoClienteQuantita + itemg.ResoClienteQuantita;
                        listastampa.ResoClienteValore = listastampa.ResoClienteValore + itemg.ResoClienteValore;
                        listastampa.ScarichiQuantita = listastampa.ScarichiQuantita + itemg.ScarichiQuantita;
                        listastampa.ScarichiValore = listastampa.ScarichiValore + itemg.ScarichiValore;
                        listastampa.ScarichiInterniQuantita = listastampa.ScarichiInterniQuantita + itemg.ScarichiInterniQuantita;
                        listastampa.ScarichiInterniValore = listastampa.ScarichiInterniValore + itemg.ScarichiInterniValore;
                        listastampa.ScarichiPassaggiQuantita = listastampa.ScarichiPassaggiQuantita + itemg.ScarichiPassaggiQuantita;
                        listastampa.ScarichiPassaggiValore = listastampa.ScarichiPassaggiValore + itemg.ScarichiPassaggiValore;
                        listastampa.ResoFornitoreQuantita = listastampa.ResoFornitoreQuantita + itemg.ResoFornitoreQuantita;
                        listastampa.ResoFornitoreValore = listastampa.ResoFornitoreValore + itemg.ResoFornitoreValore;
                        listastampa.EsistenzaQuantita = listastampa.EsistenzaQuantita + itemg.Esistenza;
                        // In value mode the movement kinds are regrouped on top of the sums above,
                        // for both quantities and values.
                        if (StampaswSoloQuantita == false)
                        {
                            // If the selected deposit or this row's deposit is the main deposit,
                            // internal loads reduce the unloads; otherwise they add to the loads.
                            // With CarichiInterniQuantita 4, a main deposit lowers
                            // ScarichiQuantita by 4, and any other deposit raises CarichiQuantita
                            // by 4.
                            if ((StampaIdDeposito != null && ListaDepositi.First(x => x.Id == StampaIdDeposito).swDepositoPrincipale == true) || ListaDepositi.First(x => x.Id == itemg.IdDeposito).swDepositoPrincipale == true)
                            {
                                listastampa.ScarichiQuantita = listastampa.ScarichiQuantita - itemg.CarichiInterniQuantita;
                                listastampa.ScarichiValore = listastampa.ScarichiValore - itemg.CarichiInterniValore;
                            }
                            else
                            {
                                listastampa.CarichiQuantita = listastampa.CarichiQuantita + itemg.CarichiInterniQuantita;
                                listastampa.CarichiValore = listastampa.CarichiValore + itemg.CarichiInterniValore;
                            }
                            // Loads gain transit loads and lose supplier returns: Carichi 10,
                            // transit 2 and supplier return 1 give 11.
                            listastampa.CarichiQuantita = listastampa.CarichiQuantita + itemg.CarichiPassaggiQuantita - itemg.ResoFornitoreQuantita;
                            listastampa.CarichiValore = listastampa.CarichiValore + itemg.CarichiPassaggiValore - itemg.ResoFornitoreValore;
                            // Unloads gain internal and transit unloads and lose returns from the
                            // field and customer returns.
                            listastampa.ScarichiQuantita = listastampa.ScarichiQuantita + itemg.ScarichiInterniQuantita + itemg.ScarichiPassaggiQuantita - itemg.RientroQuantita - itemg.ResoClienteQuantita;
                            listastampa.ScarichiValore = listastampa.ScarichiValore + itemg.ScarichiInterniValore + itemg.ScarichiPassaggiValore - itemg.RientroValore - itemg.ResoClienteValore;
                        }
                        // Unit price from the loads, rounded to 5 decimals: a value of 100 over a
                        // quantity of 8 gives 12.5.
                        if (listastampa.CarichiQuantita != 0) listastampa.EsistenzaValore = Libreria.FunzioniNumeriche.Arrotonda(listastampa.CarichiValore / listastampa.CarichiQuantita, 5);
                        // With no price from the loads, the average price of the opening stock is
                        // used instead.
                        if (listastampa.EsistenzaValore == 0 && listastampa.InizialeQuantita != 0) listastampa.EsistenzaValore = Libreria.FunzioniNumeriche.Arrotonda(listastampa.InizialeValore / listastampa.InizialeQuantita, 5);
                        //Arrotondare per evitare ingresso in stampa di valori Virgola inf 80 decimali
                        listastampa.EsistenzaValore = Libreria.FunzioniNumeriche.Arrotonda(listastampa.EsistenzaValore * listastampa.EsistenzaQuantita, 5);
                    }
                }
                //aggiunge gli articoli mai movimentati quando selezionati
                if (StampaTipoGiacenza == "M" && ListaGiacenze.FirstOrDefault(x => x.IdArticolo == itema.Id) == null)
                {
                    ListaStampa listastampa = new ListaStampa();
                    listastampa.IdArticolo = articolo.Id;
                    listastampa.Codice = articolo.Codice;
                    listastampa.Produttore = articolo.Produttore;
                    listastampa.Descrizione = articolo.Descrizione;
                    listastampa.UnitaMisura = articolo.UnitaMisura;
                    listastampa.GruppoMerceologico = articolo.GruppoMerceologico;
                    ListaStampa.Add(listastampa);
                }
            }
            // Final pass: copies the rows and keeps those with a nonzero opening, load, unload or
            // stock quantity, or every row when the stock type is M.
            ObservableCollection<ListaStampa> ListaStampaTemp = new ObservableCollection<ListaStampa>(ListaStampa);
            ListaStampa = new ObservableCollection<ListaStampa>();
            foreach (ListaStampa item in ListaStampaTemp)
            {
                if (item.InizialeQuantita != 0 || item.CarichiQuantita != 0 || item.ScarichiQuantita != 0 || item.EsistenzaQuantita != 0 || StampaTipoGiacenza == "M")
                {
                    // In totals mode the value is recomputed from the summed columns at two
                    // decimals: a load value of 100 over 8 gives 12.5, and a stock of 6 gives
                    // 75.00. When no price is found, the value from the loop is kept.
                    if (StampaswTotaliArticolo)
                    {
                        //calcolo esistenza valore su carichi
                        decimal prezzo = 0;
                        if (item.CarichiQuantita != 0) prezzo = item.CarichiValore / item.CarichiQuantita;
                        if (prezzo == 0 && item.InizialeQuantita != 0) prezzo = item.InizialeValore / item.InizialeQuantita;
                        if (prezzo != 0) item.EsistenzaValore = Libreria.FunzioniNumeriche.Arrotonda(prezzo * item.EsistenzaQuantita, 2);
                    }
                    ListaStampa.Add(item);
                }
            }
        }

        /// <summary>
        /// Runs on completion: it rethrows any error from the calculation, then opens the report
        /// with the computed rows.
        /// </summary>
        private void FineCalcoloMovimenti(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            //Azienda e data elaborazione
            List<ParametriReport> lstParametriReport = new List<ParametriReport>();

            // The parameters are matched by name in the report; the deposit and group parameters
            // are always added, with an empty value when there is no selection, so the report
            // always receives all four.
            ParametriReport parametroReport3 = new ParametriReport();
            parametroReport3.Nome = "RagionprineVaneAzienda";
            parametroReport3.Valore = AziendaCorrente.RagionprineVane;
            lstParametriReport.Add(parametroReport3);

            ParametriReport parametroReport1 = new ParametriReport();
            parametroReport1.Nome = "FinoAllaData";
            parametroReport1.Valore = StampaDataFine.ToShortDateString();
            lstParametriReport.Add(parametroReport1);

            ParametriReport parametroReport4 = new ParametriReport();
            if (StampaIdDeposito != null)
            {
                parametroReport4.Nome = "DescrizioneDeposito";
                parametroReport4.Valore = "Deposito " + ListaDepositi.First(x => x.Id == StampaIdDeposito).Descrizione;
                lstParametriReport.Add(parametroReport4);
            }
            else
            {
                parametroReport4.Nome = "DescrizioneDeposito";
                parametroReport4.Valore = "";
                lstParametriReport.Add(parametroReport4);
            }

            ParametriReport parametroReport2 = new ParametriReport();
            // The group header comes from the filter chosen in the dialog; for a single-article
            // print the filter is empty, and this parameter stays blank.
            if (FunzioniNumeriche.IsNullOrZero(FiltriArticoli.IdGruppoMerceologico) == false)
            {
                parametroReport2.Nome = "GruppoMerceologico";
                parametroReport2.Valore = "Gruppo merc. " + ListaGruppiMerceologici.First(x => x.Id == FiltriArticoli.IdGruppoMerceologico).Descrizione;
                lstParametriReport.Add(parametroReport2);
            }
            else
            {
                parametroReport2.Nome = "GruppoMerceologico";
                parametroReport2.Valore = "";
                lstParametriReport.Add(parametroReport2);
            }

            // Layout file name from the options: value mode with category order gives
            // MovimentazioneArticoliValoreMerceologica.rdlc, and quantity mode with code order
            // gives MovimentazioneArticoliQuantita.rdlc.
            string paginareport = "MovimentazioneArticoli";
            if (StampaswSoloQuantita == true) paginareport = paginareport + "Quantita"; else paginareport = paginareport + "Valore";
            if (StampaOrdinamento == "M") paginareport = paginareport + "Merceologica";
            paginareport = paginareport + ".rdlc";

            // Passes the report name, the rows, the layout file and the parameters.
            ElsatixRepo DR = new ElsatixRepo("MovimentazioneArticoli", ListaStampa, paginareport, lstParametriReport);
            DR.Show();
        }

        #endregion
    }
}
