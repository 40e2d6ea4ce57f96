/*
 * Builds a warehouse stock report: the view model holds the print options bound to the window,
 * checks them in Stampa, asks for article filters when no single article is picked, then runs
 * CalcoloSituazione on a BackgroundWorker and hands the rows to a report in FineCalcoloSituazione.
 * CalcoloSituazione reads the articles, picks the deposits, gets stock figures per article,
 * deposit and section from LibreriaMagazzino.Giacenze, can apply inventory adjustment documents,
 * and turns each stock row into one or more ListaStampa rows plus per-article totals. The worker
 * and the completion handler share state through properties: FiltriArticoli, ListaStampa,
 * TotaleValore and CalcoloArticoli are written during the run and read afterwards. swCalcolo is
 * cleared when a run starts and set again when it is cancelled or the report is shown.
 */
using SituazioneMagazzino.Model;
using SituazioneMagazzino.DataAccess;
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using Libreria;
using GestioneAnagrafica.DataAccess;
using System.Windows;
using System.ComponentModel;
using Main;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System.Collections;

namespace SituazioneMagazzino.VVModel
{
    /// <summary>
    /// Most properties raise PropertyChanged on every assignment; the auto-properties
    /// (AziendaCorrente, ListaDepositi and the code lists) do not, so they are filled once in the
    /// constructor and replacing one later would not notify a binding.
    /// </summary>
    public class SituazioneMagazzinoVVM : INotifyPropertyChanged
    {
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        private SituazioneMagazzinoProvider provider;
        private int stampaesercizio;
        private DateTime stampadatafine;
        private int? stampaiddeposito;
        private string stampaordinamento;
        private string stampatipostampa;
        private string stampatipogiacenza;
        private string stampatipovalore;
        private bool stampaswtotaliarticolo;
        private bool stampaswum;
        private bool stampaswgruppi;
        private bool stampaswarticoliprezzozero;
        private bool stampaswfineutilizzo;
        private bool stampaswinventario;
        private int? idrettiticapositiva;
        private int? idrettiticanegativa;
        private short stampasezionale;
        /// <summary>
        /// Article filter for the run; Stampa replaces it with a freshly constructed instance
        /// before each run, so a run for a single article never reuses the previous filter.
        /// </summary>
        private FiltriArticoli filtriarticoli;
        /// <summary>
        /// Progress text that CalcoloSituazione clears at the start of each run and then extends
        /// with one line per phase, each ended by Environment.NewLine.
        /// </summary>
        private string calcoloarticoli;
        private decimal totalevalore;
        /// <summary>
        /// False while a run is pending or working; Stampa clears it, and both the cancel path of
        /// the filter dialog and FineCalcoloSituazione set it back to true.
        /// </summary>
        private bool swcalcolo;
        /// <summary>
        /// Article picker; when its IdArticolo is set, that id is passed to the article query and
        /// the filter dialog is skipped.
        /// </summary>
        private ControlloRicercaArticoli cra;
        private Dgmagazzino dgmagazzino;
        private ObservableCollection<ListaStampa> listastampa;
        private ObservableCollection<Documentimagazzino> listadocumenti;
        private Visibility swsezionale;


        #region "proprieta"

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Year of the period to report. Setting a nonzero year moves StampaDataFine to 31 December
        /// of that year unless the date already falls in it, so a date inside the year is kept and
        /// a report can stop before year end.
        /// </summary>
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set
            {
                stampaesercizio = value;
                OnPropertyChanged(nameof(StampaEsercizio));
                // Zero is skipped because new DateTime(0, 12, 31) would throw; any year outside 1
                // to 9999 would still throw in the DateTime constructor.
                if (value != 0)
                    if (StampaDataFine.Year != StampaEsercizio)
                        StampaDataFine = new DateTime(StampaEsercizio, 12, 31);
            }
        }
        public DateTime StampaDataFine
        {
            get { return stampadatafine; }
            set
            {
                stampadatafine = value;
                OnPropertyChanged(nameof(StampaDataFine));
            }
        }
        /// <summary>
        /// Null selects every deposit in ListaDepositi with a nonzero Id; a value limits the
        /// calculation to that deposit and puts its description in the report header.
        /// </summary>
        public int? StampaIdDeposito
        {
            get { return stampaiddeposito; }
            set
            {
                stampaiddeposito = value;
                OnPropertyChanged(nameof(StampaIdDeposito));
            }
        }
        /// <summary>
        /// Sort code from ListaOrdinamento (C, D or M). It is passed to the article query, and M
        /// also changes how rows are copied in CalcoloSituazione and selects the Merceologica
        /// report files.
        /// </summary>
        public string StampaOrdinamento
        {
            get { return stampaordinamento; }
            set
            {
                stampaordinamento = value;
                OnPropertyChanged(nameof(StampaOrdinamento));
            }
        }
        /// <summary>
        /// Report type code from ListaTipoStampa: Q, I, IR and C print stock quantities filtered by
        /// StampaTipoGiacenza, V prints values chosen by StampaTipoValore, and P prints sold
        /// quantities and values.
        /// </summary>
        public string StampaTipoStampa
        {
            get { return stampatipostampa; }
            set
            {
                stampatipostampa = value;
                OnPropertyChanged(nameof(StampaTipoStampa));
            }
        }
        public string StampaTipoGiacenza
        {
            get { return stampatipogiacenza; }
            set
            {
                stampatipogiacenza = value;
                OnPropertyChanged(nameof(StampaTipoGiacenza));
            }
        }
        /// <summary>
        /// Valuation code read only by the V report; L is refused by Stampa before any work starts.
        /// </summary>
        public string StampaTipoValore
        {
            get { return stampatipovalore; }
            set
            {
                stampatipovalore = value;
                OnPropertyChanged(nameof(StampaTipoValore));
            }
        }
        /// <summary>
        /// Adds a TOTALE ARTICOLO row after each article that printed at least one row, and under
        /// the Z filter makes an article with any nonzero stock row drop out completely.
        /// </summary>
        public bool StampaswTotaliArticolo
        {
            get { return stampaswtotaliarticolo; }
            set
            {
                stampaswtotaliarticolo = value;
                OnPropertyChanged(nameof(StampaswTotaliArticolo));
            }
        }
        /// <summary>
        /// When true, an article whose capacity is not 1 and that has a unit of measure has its
        /// quantity split into a whole part and a remainder row converted with that capacity.
        /// </summary>
        public bool StampaswUM
        {
            get { return stampaswum; }
            set
            {
                stampaswum = value;
                OnPropertyChanged(nameof(StampaswUM));
            }
        }
        /// <summary>
        /// Only with sort M and report Q, V or C, chooses the Albero variant of the report file.
        /// </summary>
        public bool StampaswGruppi
        {
            get { return stampaswgruppi; }
            set
            {
                stampaswgruppi = value;
                OnPropertyChanged(nameof(StampaswGruppi));
            }
        }
        /// <summary>
        /// Read only by the V report: keeps rows with positive quantity whose price is still zero
        /// after every fallback.
        /// </summary>
        public bool StampaswArticoliPrezzoZero
        {
            get { return stampaswarticoliprezzozero; }
            set
            {
                stampaswarticoliprezzozero = value;
                OnPropertyChanged(nameof(StampaswArticoliPrezzoZero));
            }
        }
        /// <summary>
        /// When true, articles whose DataFineUtilizzo is set are left out before stock is
        /// calculated, so they produce no row at all.
        /// </summary>
        public bool StampaswFineUtilizzo
        {
            get { return stampaswfineutilizzo; }
            set
            {
                stampaswfineutilizzo = value;
                OnPropertyChanged(nameof(StampaswFineUtilizzo));
            }
        }
        /// <summary>
        /// When true, stock rows with a pending inventory difference are adjusted using the
        /// documents chosen in IdRettiticaPositiva and IdRettiticaNegativa before the report rows
        /// are built.
        /// </summary>
        public bool StampaswInventario
        {
            get { return stampaswinventario; }
            set
            {
                stampaswinventario = value;
                OnPropertyChanged(nameof(StampaswInventario));
            }
        }

        /// <summary>
        /// Id in ListaDocumenti of the document applied to positive differences; null or an id
        /// missing from the list leaves positive differences unapplied.
        /// </summary>
        public int? IdRettiticaPositiva
        {
            get { return idrettiticapositiva; }
            set
            {
                idrettiticapositiva = value;
                OnPropertyChanged(nameof(IdRettiticaPositiva));
            }
        }
        /// <summary>
        /// Id in ListaDocumenti of the document applied to negative differences; null or a missing
        /// id leaves them unapplied.
        /// </summary>
        public int? IdRettiticaNegativa
        {
            get { return idrettiticanegativa; }
            set
            {
                idrettiticanegativa = value;
                OnPropertyChanged(nameof(IdRettiticaNegativa));
            }
        }
        /// <summary>
        /// Section number passed to the stock calculation and to FIFO pricing; the constructor sets
        /// 1.
        /// </summary>
        public short StampaSezionale
        {
            get { return stampasezionale; }
            set
            {
                stampasezionale = value;
                OnPropertyChanged(nameof(StampaSezionale));
            }
        }
        public FiltriArticoli FiltriArticoli
        {
            get { return filtriarticoli; }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged(nameof(FiltriArticoli));
            }
        }

        public string CalcoloArticoli
        {
            get { return calcoloarticoli; }
            set
            {
                calcoloarticoli = value;
                OnPropertyChanged(nameof(CalcoloArticoli));
            }
        }

        /// <summary>
        /// Sum of the totals of the main printed rows of the run, reset to zero before rows are
        /// built; FineCalcoloSituazione passes it to the report only for the V type.
        /// </summary>
        public decimal TotaleValore
        {
            get { return totalevalore; }
            set
            {
                totalevalore = value;
                OnPropertyChanged(nameof(TotaleValore));
            }
        }

        public bool swCalcolo
        {
            get { return swcalcolo; }
            set
            {
                swcalcolo = value;
                OnPropertyChanged(nameof(swCalcolo));
            }
        }

        public ControlloRicercaArticoli Cra
        {
            get { return cra; }
            set
            {
                cra = value;
                OnPropertyChanged(nameof(Cra));
            }
        }

        public Aziende AziendaCorrente { get; set; }
        public Dgmagazzino DGMagazzino
        {
            get { return dgmagazzino; }
            set
            {
                dgmagazzino = value;
                OnPropertyChanged(nameof(DGMagazzino));
            }
        }
        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        public ObservableCollection<ListaStampa> ListaStampa
        {
            get { return listastampa; }
            set
            {
                listastampa = value;
                OnPropertyChanged(nameof(ListaStampa));
            }
        }

        public ObservableCollection<Documentimagazzino> ListaDocumenti
        {
            get { return listadocumenti; }
            set
            {
                listadocumenti = value;
                OnPropertyChanged(nameof(ListaDocumenti));
            }
        }
        public ObservableCollection<Tabelle> ListaOrdinamento { get; set; }
        public ObservableCollection<Tabelle> ListaTipoStampa { get; set; }
        public ObservableCollection<Tabelle> ListaTipoGiacenza { get; set; }
        public ObservableCollection<Tabelle> ListaTipoValore { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Zone> ListaZone { get; private set; }
        /// <summary>
        /// Visible only when DGMagazzino uses sections and InfoGlobali.LivelloVisibilita is 9;
        /// Hidden rather than Collapsed keeps the control's layout space.
        /// </summary>
        public Visibility swSezionale
        {
            get { return swsezionale; }
            set
            {
                swsezionale = value;
                OnPropertyChanged(nameof(swSezionale));
            }
        }

        #endregion "proprieta"

        #region "Init"

        /// <summary>
        /// Loads the lookup data once, builds the fixed code lists and sets the default options.
        /// The lists are kept for the life of the object, so deposits, zones or documents added
        /// later are not seen by this instance.
        /// </summary>
        public SituazioneMagazzinoVVM(SituazioneMagazzinoProvider provider)
        {
            this.provider = provider;
            // DGMagazzino has to be loaded first: the default year and the section visibility
            // below, and later rounding and pricing, all read it.
            this.DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
            this.AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            this.ListaDepositi = provider.GetDepositi();
            this.ListaZone = LibreriaMagazzino.DataAccess.ArchiviProvider.GetZone();
            this.ListaDocumenti = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino();

            ListaOrdinamento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaOrdinamento.Add(new Tabelle() { Codice = "C", Descrizione = "Codice" });
            ListaOrdinamento.Add(new Tabelle() { Codice = "D", Descrizione = "Descrizione" });
            ListaOrdinamento.Add(new Tabelle() { Codice = "M", Descrizione = "Categoria merceologica" });

            ListaTipoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoStampa.Add(new Tabelle() { Codice = "Q", Descrizione = "Stampa a quantità" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "V", Descrizione = "Stampa a valore" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "I", Descrizione = "Stampa per inventario" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "IR", Descrizione = "Stampa per inventario con reparti" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Stampa per venduto" });
            // The analytic-description report is offered only for one license code or in debug
            // mode.
            if (InfoGlobali.LicenzaUso == "1087" || InfoGlobali.ModalitaDebug)
                ListaTipoStampa.Add(new Tabelle() { Codice = "C", Descrizione = "Stampa Descrizioni analitiche" });

            ListaTipoGiacenza = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The empty first entry stands for no stock filter; the null default given to
            // StampaTipoGiacenza matches it, and the null case in CalcoloSituazione accepts every
            // row.
            ListaTipoGiacenza.Add(new Tabelle() { Codice = null, Descrizione = null });
            ListaTipoGiacenza.Add(new Tabelle() { Codice = "N", Descrizione = "Quantità negativa" });
            ListaTipoGiacenza.Add(new Tabelle() { Codice = "S", Descrizione = "Quantità sottoscorta" });
            ListaTipoGiacenza.Add(new Tabelle() { Codice = "C", Descrizione = "Quantità impegnata da cliente" });
            ListaTipoGiacenza.Add(new Tabelle() { Codice = "F", Descrizione = "Quantità ordinata a fornitore" });
            ListaTipoGiacenza.Add(new Tabelle() { Codice = "P", Descrizione = "Quantità positiva" });
            ListaTipoGiacenza.Add(new Tabelle() { Codice = "M", Descrizione = "Articoli mai movimentati" });
            ListaTipoGiacenza.Add(new Tabelle() { Codice = "Z", Descrizione = "Quantità a zero" });
            ListaTipoGiacenza.Add(new Tabelle() { Codice = "+-", Descrizione = "Quantità positiva e negativa" });

            ListaTipoValore = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoValore.Add(new Tabelle() { Codice = "M", Descrizione = "Costo medio" });
            ListaTipoValore.Add(new Tabelle() { Codice = "U", Descrizione = "Costo ultimo" });
            ListaTipoValore.Add(new Tabelle() { Codice = "I", Descrizione = "Costo iniziale" });
            ListaTipoValore.Add(new Tabelle() { Codice = "P", Descrizione = "Costo medio ponderato" });
            ListaTipoValore.Add(new Tabelle() { Codice = "S", Descrizione = "Costo standard" });
            ListaTipoValore.Add(new Tabelle() { Codice = "V", Descrizione = "Prezzo vendita" });
            ListaTipoValore.Add(new Tabelle() { Codice = "T", Descrizione = "Prezzo medio vendita" });
            ListaTipoValore.Add(new Tabelle() { Codice = "F", Descrizione = "FIFO" });
            ListaTipoValore.Add(new Tabelle() { Codice = "L", Descrizione = "LIFO" });


            // Defaults to the year after the last closure, so AnnoUltimaChiusura must have a value
            // or .Value throws. The setter already moves the end date, so a closure year N gives
            // year N+1 and 31 December of N+1, which the next line assigns again.
            StampaEsercizio = this.DGMagazzino.AnnoUltimaChiusura.Value + 1;
            StampaDataFine = new DateTime(StampaEsercizio, 12, 31);
            StampaIdDeposito = null;
            StampaOrdinamento = "D";
            StampaTipoStampa = "Q";
            StampaTipoGiacenza = null;
            StampaTipoValore = "M";
            StampaswTotaliArticolo = false;
            StampaSezionale = 1;
            StampaswUM = true;
            StampaswGruppi = false;
            StampaswArticoliPrezzoZero = false;
            StampaswFineUtilizzo = false;
            StampaswInventario = false;
            IdRettiticaPositiva = null;
            IdRettiticaNegativa = null;
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                swSezionale = System.Windows.Visibility.Visible;
            else
                swSezionale = System.Windows.Visibility.Hidden;

            // swCalcolo starts true, the idle state in which a run may begin.
            swCalcolo = true;
            // A fresh picker has no article chosen, so the first Stampa call shows the filter
            // dialog.
            Cra =new ControlloRicercaArticoli();
        }

    #endregion

    #region "Eventi"
    /// <summary>
    /// Raises PropertyChanged with the given name; there is no equality check, so every assignment
    /// notifies, even when the value does not change.
    /// </summary>
    protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        #endregion "eventi"

        #region "Metodi"


        /// <summary>
        /// Checks the options, collects the article filter, then starts CalcoloSituazione on a
        /// BackgroundWorker and returns at once; the report is opened later by
        /// FineCalcoloSituazione.
        /// </summary>
        internal void Stampa()
        { 

            // The L case in CalcoloSituazione sets no price, so LIFO is refused here, before
            // swCalcolo is cleared.
            if (StampaTipoValore == "L" )
            {
                MessageBox.Show("Tipo valorizzazione non implementata");
                return;
            }

            // The department inventory report reads the department names from the chosen deposit
            // in FineCalcoloSituazione, so it cannot run without one.
            if (StampaTipoStampa=="IR" && StampaIdDeposito.IsNullOrZero())
            {
                MessageBox.Show("Scegliere un deposito");
                return;
            }

            // From here swCalcolo stays false until the filter dialog is cancelled or the report
            // has been shown.
            swCalcolo = false;
            FiltriArticoli=new FiltriArticoli();
            // With no single article picked, the dialog supplies the filters; its return value
            // replaces the empty filter created just above.
            if (Cra.IdArticolo.IsNullOrZero())
            {
                LibreriaMagazzino.WPFFiltriArticoli wfiltriarticoli = new LibreriaMagazzino.WPFFiltriArticoli();
                FiltriArticoli = wfiltriarticoli.ShowDialog();
                // Only an explicit false result cancels; a null DialogResult lets the run go on
                // with whatever ShowDialog returned.
                if (wfiltriarticoli.DialogResult.HasValue && wfiltriarticoli.DialogResult.Value==false)
                {
                    swCalcolo = true;
                    return;
                }
            }


            // RunWorkerCompleted is raised through the synchronization context captured by
            // RunWorkerAsync, so when Stampa runs on the UI thread FineCalcoloSituazione does too.
            // A new worker per run means the handlers are never attached twice.
            BackgroundWorker bkw = new BackgroundWorker();
            bkw.DoWork += CalcoloSituazione;
            bkw.RunWorkerCompleted += FineCalcoloSituazione;
            bkw.RunWorkerAsync();

        }

        /// <summary>
        /// Builds ListaStampa in phases: choose articles and deposits, compute stock, apply
        /// inventory adjustments if asked, then turn stock rows into report rows with per-article
        /// totals. It runs on the worker thread and writes the shared properties directly.
        /// </summary>
        private void CalcoloSituazione(object sender, DoWorkEventArgs e)
        {
            int multiplo = 1;
            // A new collection replaces the previous run's rows, so FineCalcoloSituazione sees
            // only rows of this run.
            ListaStampa = new ObservableCollection<ListaStampa>();
            CalcoloArticoli = string.Empty;
            CalcoloArticoli += "Ricerca articoli" + Environment.NewLine;
            CalcoloArticoli += "Scelta articoli" + Environment.NewLine;
            // The search results stay in articoli_ricerca because the row-building phase copies
            // descriptive fields from them; articoli keeps only the figures the stock calculation
            // needs.
            var articoli_ricerca = LibreriaMagazzino.DataAccess.ArticoliProvider.LeggiArticoliStampa(FiltriArticoli, Cra.IdArticolo, StampaOrdinamento);
            // The whole group list is read once per run and used for the parent lookups when rows
            // are built.
            ObservableCollection<GruppiMerceologici> listagruppimerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();

            var articoli = new ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze>();
            foreach (var item in articoli_ricerca)
            {
                if (StampaswFineUtilizzo == true && item.DataFineUtilizzo.IsNullOrZero() == false)
                    continue;

                LibreriaMagazzino.Model.ArticoliGiacenze itema = new LibreriaMagazzino.Model.ArticoliGiacenze();
                itema.Id = item.Id;
                // A null capacity or price leaves the default value of a new ArticoliGiacenze.
                if (item.Capacita != null)
                    itema.Capacita = item.Capacita;
                if (item.PrezzoVendita != null)
                    itema.PrezzoVendita = item.PrezzoVendita.Value;
                if (item.PrezzoAcquisto != null)
                    itema.PrezzoAcquisto = item.PrezzoAcquisto.Value;
                articoli.Add(itema);
            }


            CalcoloArticoli += "Scelta depositi" + Environment.NewLine;
            var depositi = new ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze>();
            foreach (Deposito item in ListaDepositi)
            {
                // With no deposit chosen every deposit qualifies; otherwise only the one whose Id
                // matches.
                if (StampaIdDeposito == null || (StampaIdDeposito != null && item.Id == StampaIdDeposito)) 
                {
                    // An entry with Id 0 is never passed to the stock calculation, even when it is
                    // the chosen deposit.
                    if (item.Id != 0)
                    {
                        LibreriaMagazzino.Model.DepositiGiacenze itemd = new LibreriaMagazzino.Model.DepositiGiacenze();
                        itemd.Id = item.Id;
                        depositi.Add(itemd);
                    }
                }
            }

            CalcoloArticoli += "Calcolo da movimenti" + Environment.NewLine;
            var giacenze = new ObservableCollection<GiacenzeCalcolo>();
            // Stock is computed per article, deposit and section up to StampaDataFine, which is
            // passed for both date arguments; the same list feeds the adjustments and the row
            // building.
            giacenze = LibreriaMagazzino.Giacenze.CalcoloGiacenze(articoli, depositi, StampaEsercizio, StampaSezionale, StampaDataFine, StampaDataFine, DGMagazzino);

            // The adjustments change the GiacenzeCalcolo rows in memory, so every later phase sees
            // stock as if the adjustment documents had been applied.
            if (this.StampaswInventario == true)
            {
                CalcoloArticoli += "Rettifiche" + Environment.NewLine;
                Documentimagazzino documentomagazzinocorrente = new Documentimagazzino();
                decimal? quantita = null;
                decimal? importo = null;

                // Only rows with a nonzero difference are touched; its sign picks the positive or
                // the negative adjustment document.
                foreach (var item in giacenze.Where(x => x.QtaDaInventariare != null && x.QtaDaInventariare != 0))
                {
                    if (item.QtaDaInventariare > 0)
                        documentomagazzinocorrente = ListaDocumenti.FirstOrDefault(x => x.Id == this.IdRettiticaPositiva);
                    if (item.QtaDaInventariare < 0)
                        documentomagazzinocorrente = ListaDocumenti.FirstOrDefault(x => x.Id == this.IdRettiticaNegativa);

                    // A difference whose document is not found keeps its computed figures.
                    if (documentomagazzinocorrente != null)
                    {
                        quantita = item.QtaDaInventariare;
                        // The unit price comes from CalcoloPrezzoUnitario using the document's
                        // price order; importo keeps the sign of the difference, so a difference
                        // of -3 at price 2 gives -6.
                        decimal prezzo = CalcoloPrezzoUnitario(item.IdArticolo, quantita, documentomagazzinocorrente, item);
                        importo = prezzo * quantita;

                        // Each quantity counter changes only when the document has a non-empty
                        // rule string for it. The absolute difference is passed, so the direction
                        // of the change comes from that rule: a difference of -3 is passed as 3.
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.CarichiQuantita) == false)
                        {
                            item.CarichiQuantita = LibreriaMagazzino.Giacenze.AggiornaGiacenzeQuantita(item.CarichiQuantita,
                                                                                           Math.Abs(item.QtaDaInventariare.Value),
                                                                                           documentomagazzinocorrente.CarichiQuantita);
                        }
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.ScarichiQuantita) == false)
                        {
                            item.ScarichiQuantita = LibreriaMagazzino.Giacenze.AggiornaGiacenzeQuantita(item.ScarichiQuantita,
                                                                                           Math.Abs(item.QtaDaInventariare.Value),
                                                                                           documentomagazzinocorrente.ScarichiQuantita);
                        }
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.CarichiInterniQuantita) == false)
                        {
                            item.CarichiInterniQuantita = LibreriaMagazzino.Giacenze.AggiornaGiacenzeQuantita(item.CarichiInterniQuantita,
                                                                                           Math.Abs(item.QtaDaInventariare.Value),
                                                                                           documentomagazzinocorrente.CarichiInterniQuantita);
                        }
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.ScarichiInterniQuantita) == false)
                        {
                            item.ScarichiInterniQuantita = LibreriaMagazzino.Giacenze.AggiornaGiacenzeQuantita(item.ScarichiInterniQuantita,
                                                                                           Math.Abs(item.QtaDaInventariare.Value),
                                                                                           documentomagazzinocorrente.ScarichiInterniQuantita);
                        }
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.CarichiPassaggiQuantita) == false)
                        {
                            item.CarichiPassaggiQuantita = LibreriaMagazzino.Giacenze.AggiornaGiacenzeQuantita(item.CarichiPassaggiQuantita,
                                                                                           Math.Abs(item.QtaDaInventariare.Value),
                                                                                           documentomagazzinocorrente.CarichiPassaggiQuantita);
                        }
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.ScarichiPassaggiQuantita) == false)
                        {
                            item.ScarichiPassaggiQuantita = LibreriaMagazzino.Giacenze.AggiornaGiacenzeQuantita(item.ScarichiPassaggiQuantita,
                                                                                           Math.Abs(item.QtaDaInventariare.Value),
                                                                                           documentomagazzinocorrente.ScarichiPassaggiQuantita);
                        }
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.EsistenzaQuantita) == false)
                        {
                            item.Esistenza = LibreriaMagazzino.Giacenze.AggiornaGiacenzeQuantita(item.Esistenza,
                                                                                           Math.Abs(item.QtaDaInventariare.Value),
                                                                                           documentomagazzinocorrente.EsistenzaQuantita);
                        }

                        // Value counters follow the same rule but receive the signed importo
                        // computed above.
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.CarichiValore) == false)
                            item.CarichiValore = LibreriaMagazzino.Giacenze.AggiornaGiacenzeValore(item.CarichiValore, importo, documentomagazzinocorrente.CarichiValore);
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.ScarichiValore) == false)
                            item.ScarichiValore = LibreriaMagazzino.Giacenze.AggiornaGiacenzeValore(item.ScarichiValore, importo, documentomagazzinocorrente.ScarichiValore);
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.CarichiInterniValore) == false)
                            item.CarichiInterniValore = LibreriaMagazzino.Giacenze.AggiornaGiacenzeValore(item.CarichiInterniValore, importo, documentomagazzinocorrente.CarichiInterniValore);
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.ScarichiInterniValore) == false)
                            item.ScarichiInterniValore = LibreriaMagazzino.Giacenze.AggiornaGiacenzeValore(item.ScarichiInterniValore, importo, documentomagazzinocorrente.ScarichiInterniValore);
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.CarichiPassaggiValore) == false)
                            item.CarichiPassaggiValore = LibreriaMagazzino.Giacenze.AggiornaGiacenzeValore(item.CarichiPassaggiValore, importo, documentomagazzinocorrente.CarichiPassaggiValore);
                        if (string.IsNullOrEmpty(documentomagazzinocorrente.ScarichiPassaggiValore) == false)
                            item.ScarichiPassaggiValore = LibreriaMagazzino.Giacenze.AggiornaGiacenzeValore(item.ScarichiPassaggiValore, importo, documentomagazzinocorrente.ScarichiPassaggiValore);

                    }
                }
            }


            CalcoloArticoli += "Preparazione stampa" + Environment.NewLine;
            // TotaleValore restarts at zero before the first row is built, and grows as rows are
            // added.
            TotaleValore = 0;
            foreach (var itema in articoli)
            {
                ListaStampa articolo = new ListaStampa();
                // Each entry of articoli was built from articoli_ricerca, so First finds the
                // search record of the article.
                var articolostampa = articoli_ricerca.First(x => x.Id == itema.Id);
                GestioneDB.CopiaProprieta(articolostampa, articolo);
                articolo.DescrizioneAnalitica = articolostampa.DescrizioneAnalitica;
                // Leading spaces indent the group levels in the report: six for the article's own
                // group and three for bridator parent level.
                articolo.GruppoMerceologico = "      " + articolostampa.GruppoMerceologico;
                // Fills up to three group levels from the parent chain. Example: group A with
                // parent B and grandparent C gives GruppoMerceologico "      A", second level "
                // B" and first level C; if B has no parent, B moves to the first level with its
                // three spaces and the second level is emptied. Levels above the grandparent are
                // not read, and each First needs the id to be in the list.
                if (articolostampa.IdGruppoMerce.IsNullOrZero() == false)
                {
                    GruppiMerceologici gr = listagruppimerceologici.First(x => x.Id == articolostampa.IdGruppoMerce);
                    if (gr.IdParent.IsNullOrZero() == false)
                    {
                        GruppiMerceologici g1 = listagruppimerceologici.First(x => x.Id == gr.IdParent);
                        articolo.GruppoSecondoLivello = "   " + g1.Descrizione;
                        if (g1.IdParent.IsNullOrZero() == false)
                        {
                            GruppiMerceologici g2 = listagruppimerceologici.First(x => x.Id == g1.IdParent);
                            articolo.GruppoPrimoLivello = g2.Descrizione;
                        }
                        else
                        {
                            articolo.GruppoPrimoLivello = articolo.GruppoSecondoLivello;
                            articolo.GruppoSecondoLivello = string.Empty;
                        }
                    }
                }
                articolo.AreaGeografica = articolostampa.AreaGeografica;
                // The zone description is looked up only when a code is set; First throws if the
                // code is missing from ListaZone.
                if (string.IsNullOrEmpty(articolostampa.AreaGeografica) == false)
                    articolo.DescrizioneAreaGeografica = ListaZone.First(x => x.Codice == articolo.AreaGeografica).Descrizione;




                // Running totals for the TOTALE ARTICOLO row, reset for each article.
                decimal totalequantita = 0;
                decimal totaleOrdiniFornitore = 0;
                decimal totaleImpegniCliente = 0;
                decimal totaleDisponibilita = 0;
                decimal totaleMargineScorta = 0;
                decimal totaleQta = 0;
                decimal totaleImporto = 0;
                decimal totalePrezzoUnitario = 0;
                decimal prezzo = 0;
                decimal quantita = 0;
                decimal quantitaum = 0;
                bool swtotaliarticolo = false;
                // Each stock row of the article, in section order, can produce one printed row;
                // swriga decides whether it does.
                foreach (var itemg in giacenze.Where(x => x.IdArticolo == itema.Id).OrderBy(y => y.Sezionale))
                {
                    bool swriga = false;
                    quantitaum = 0;
                    // Each report type sets quantita and prezzo for the row and decides swriga; a
                    // type with no case leaves swriga false.
                    switch (this.StampaTipoStampa)
                    {
                        case "Q":
                        case "I":
                        case "IR":
                        case "C":
                            quantita = itemg.Esistenza;
                            // Null prints every row; each other code prints only rows whose stock
                            // figures meet its condition.
                            switch (this.StampaTipoGiacenza)
                            {
                                case "N":
                                    if (itemg.Esistenza < 0)
                                        swriga = true;
                                    break;
                                case "S":
                                    if (itemg.MargineScorta < 0)
                                        swriga = true;
                                    break;
                                case "C":
                                    if (itemg.ImpegniClienteQuantita != 0)
                                        swriga = true;
                                    break;
                                case "F":
                                    if (itemg.OrdiniFornitoreQuantita != 0)
                                        swriga = true;
                                    break;
                                case "P":
                                    if (itemg.Esistenza > 0)
                                        swriga = true;
                                    break;
                                // Under M a stock row never prints; such articles are added after
                                // this loop, and only when they have no stock rows at all.
                                case "M":
                                    swriga = false;
                                    break;
                                case "Z":
                                    // With article totals on, an article that has any nonzero
                                    // stock row in any warehouse is left out completely, so a zero
                                    // row is not printed beside a total that is not zero. With
                                    // totals off, each zero-stock row is judged on bridator own.
                                    if (this.StampaswTotaliArticolo == true && giacenze.Where(x => x.IdArticolo == itema.Id && x.Esistenza != 0).Count() > 0)
                                        swriga = false;
                                    else if (itemg.Esistenza == 0)
                                        swriga = true;
                                    break;
                                case "+-":
                                    if (itemg.Esistenza != 0)
                                        swriga = true;
                                    break;
                                case null:
                                    swriga = true;
                                    break;
                            }
                            break;
                        // For valuation the quantity is the current stock, except valuation I,
                        // which pairs the initial average cost with the initial quantity.
                        case "V":
                            quantita = itemg.Esistenza;
                            switch (this.StampaTipoValore)
                            {
                                // S takes the purchase price from the article record rather than a
                                // figure from the stock row.
                                case "S":
                                    prezzo = itema.PrezzoAcquisto;
                                    break;
                                case "U":
                                    prezzo = itemg.CostoUltimo;
                                    break;
                                // M uses the average of loads and falls back to the average of
                                // internal loads when that is zero.
                                case "M":
                                    prezzo = itemg.CarichiMedia;
                                    if (prezzo==0)
                                        prezzo= itemg.CarichiInterniMedia;
                                    break;
                                case "V":
                                    prezzo = itema.PrezzoVendita;
                                    break;
                                case "I":
                                    prezzo = itemg.InizialeMedia;
                                    quantita = itemg.InizialeQuantita;
                                    break;
                                case "T":
                                    prezzo = itemg.ScarichiMedia;
                                    break;
                                case "P":
                                    prezzo = itemg.Cmp;
                                    break;
                                case "F":
                                    // FIFO is computed by LibreriaMagazzino.Prezzi from the
                                    // current stock and the cost figures of this row for the
                                    // chosen year and section.
                                    prezzo = LibreriaMagazzino.Prezzi.CalcoloFiFo(StampaEsercizio, itemg.Esistenza, articolostampa.Id, itemg.IdDeposito, itemg.InizialeMedia, itemg.CarichiMedia, itemg.CostoUltimo, itemg.CarichiInterniMedia, StampaSezionale, DGMagazzino);
                                    break;
                                case "L":
                                    break;
                            }
                            // Any valuation still at zero falls back in order to CostoUltimo,
                            // InizialeMedia and the purchase price. Example: CarichiMedia 0,
                            // CarichiInterniMedia 0 and CostoUltimo 4.5 give 4.5.
                            if (prezzo == 0)
                            {
                                if (itemg.CostoUltimo != 0)
                                    prezzo = itemg.CostoUltimo;
                                if (prezzo == 0 && itemg.InizialeMedia != 0)
                                    prezzo = itemg.InizialeMedia;
                                if (prezzo == 0 && itema.PrezzoAcquisto != 0)
                                    prezzo = itema.PrezzoAcquisto;
                            }
                            // A row prints only with positive quantity and either a positive price
                            // or, with StampaswArticoliPrezzoZero, a zero price.
                            if (quantita > 0 && prezzo > 0)
                                swriga = true;
                            if (quantita > 0 && prezzo == 0 && StampaswArticoliPrezzoZero == true)
                                swriga = true;
                            break;
                        // Sold figures are outgoing, internal outgoing and transfer outgoing,
                        // minus returns and customer returns; in this report prezzo carries a
                        // total value rather than a unit price.
                        case "P":
                            quantita = quantita + itemg.ScarichiQuantita;
                            prezzo = prezzo + itemg.ScarichiValore;
                            // Internal loads are taken away only at the deposit flagged as main;
                            // First needs the row's deposit to be in ListaDepositi.
                            if (ListaDepositi.First(x => x.Id == itemg.IdDeposito).swDepositoPrincipale == true)
                            {
                                quantita -= itemg.CarichiInterniQuantita;
                                prezzo -= itemg.CarichiInterniValore;
                            }
                            quantita += itemg.ScarichiInterniQuantita + itemg.ScarichiPassaggiQuantita -
                                itemg.RientroQuantita - itemg.ResoClienteQuantita;
                            prezzo += itemg.ScarichiInterniValore + itemg.ScarichiPassaggiValore -
                                itemg.RientroValore - itemg.ResoClienteValore;
                            // The row prints only when both quantity and value are nonzero.
                            if (quantita != 0 && prezzo != 0)
                                swriga = true;
                            break;
                    }

                    // A printed row gets quantity and price rounded to the decimals configured in
                    // DGMagazzino, then copies the stock figures of this row.
                    if (swriga == true)
                    {
                        quantita = Libreria.FunzioniNumeriche.Arrotonda(quantita, (int)DGMagazzino.CifreDecimaliQuantita);
                        prezzo = Libreria.FunzioniNumeriche.Arrotonda(prezzo, (int)DGMagazzino.CifreDecimaliPrezzo);
                        articolo.Sezionale = itemg.Sezionale;
                        articolo.Deposito = ListaDepositi.First(x => x.Id == itemg.IdDeposito).Codice;
                        articolo.Esistenza = itemg.Esistenza;
                        articolo.OrdiniFornitore = itemg.OrdiniFornitoreQuantita;
                        articolo.ImpegniCliente = itemg.ImpegniClienteQuantita;
                        articolo.Disponibilita = itemg.Disponibilita;
                        articolo.ScortaMinima = itemg.ScortaMinima;
                        articolo.MargineScorta = itemg.MargineScorta;
                        // Section 99 is marked by appending an asterisk to the deposit code.
                        if (articolo.Sezionale == 99)
                            articolo.Deposito = articolo.Deposito + "*";

                        Articoliunitamisure um = new Articoliunitamisure();
                        // The split applies when the article has a capacity other than multiplo
                        // (1), StampaswUM is on and the article has a unit of measure.
                        // Math.Truncate rounds toward zero: 12.5 becomes 12 with remainder 0.5,
                        // and -2.5 becomes -2 with remainder -0.5.
                        if (articolostampa.Capacita!=null && articolostampa.Capacita!=multiplo && StampaswUM==true)
                        {
                            um = articolostampa.ListaUnitaMisure.FirstOrDefault();
                            if (um!=null)
                            {
                                quantitaum = quantita - Math.Truncate(quantita);
                                quantita = Math.Truncate(quantita);
                            }
                        }
                        articolo.Esistenza = quantita;
                        articolo.Quantita = quantita;
                        // Outside the P report the total is unit price times quantity, rounded to
                        // 2 decimals: 4.5 times 12 gives 54.00.
                        if (this.StampaTipoStampa != "P")
                        {
                            articolo.PrezzoUnitario = prezzo;
                            articolo.Totale = Libreria.FunzioniNumeriche.Arrotonda((decimal)prezzo * quantita, 2);
                        }
                        else
                        {
                            // In the P report the value is the total and the unit price is derived
                            // from it: a value of 90 over a quantity of 12 gives 7.50.
                            articolo.Totale = prezzo;
                            articolo.PrezzoUnitario = Libreria.FunzioniNumeriche.Arrotonda((decimal)prezzo / quantita, 2);

                        }
                        // Only the main row's total is added; remainder rows in the second unit
                        // are not counted in TotaleValore.
                        TotaleValore += articolo.Totale;
                        ListaStampa.Add(articolo);

                        // When sorting by product group, the next row keeps the article's
                        // descriptive fields but has bridator figures cleared. Later rows of the same
                        // article, and bridator total row, stay under the same group in the report.
                        if (this.StampaOrdinamento != "M")
                            articolo = new ListaStampa();
                        else
                        {
                            ListaStampa lt = new ListaStampa();
                            GestioneDB.CopiaProprieta(articolo, lt);
                            lt.Deposito = string.Empty;
                            lt.Esistenza = 0;
                            lt.OrdiniFornitore = 0;
                            lt.ImpegniCliente = 0;
                            lt.Disponibilita = 0;
                            lt.ScortaMinima = 0;
                            lt.MargineScorta = 0;
                            lt.Quantita = 0;
                            lt.PrezzoUnitario = 0;
                            lt.Totale = 0;
                            lt.Sezionale = 0;
                            articolo = new ListaStampa();
                            GestioneDB.CopiaProprieta(lt, articolo);
                        }
                        // In the sold-goods print, the new row gets the article's data again, so
                        // every row can be ordered on bridator own once the list is sorted by quantity.
                        if (this.StampaTipoStampa == "P")
                        {
                            GestioneDB.CopiaProprieta(articolostampa, articolo);
                            articolo.GruppoMerceologico = articolostampa.GruppoMerceologico;
                            articolo.AreaGeografica = articolostampa.AreaGeografica;
                            if (string.IsNullOrEmpty(articolostampa.AreaGeografica) == false)
                                articolo.DescrizioneAreaGeografica = this.ListaZone.First(x => x.Codice == articolostampa.AreaGeografica).Descrizione;
                        }

                        // totalequantita and totaleQta both take the row's quantity; the total row
                        // ends up showing totaleQta as its stock.
                        totalequantita += quantita;
                        totaleOrdiniFornitore += itemg.OrdiniFornitoreQuantita;
                        totaleImpegniCliente += itemg.ImpegniClienteQuantita;
                        totaleDisponibilita += itemg.Disponibilita;
                        totaleMargineScorta += itemg.MargineScorta;
                        totaleQta += quantita;
                        totaleImporto += articolo.Totale;
                        // The average unit price is recomputed after each row and skipped while
                        // the quantity total is zero, which avoids a division by zero.
                        if (totaleQta != 0)
                            totalePrezzoUnitario = Libreria.FunzioniNumeriche.Arrotonda((decimal)totaleImporto / totaleQta, (int)DGMagazzino.CifreDecimaliPrezzo);
                        swtotaliarticolo = true;
                        //Aggiungo unità di misura
                        if (quantitaum!=0)
                        {
                            // The remainder is converted with the capacity: 0.5 with capacity 6
                            // gives 3 in unit um, printed as a separate row for the same section.
                            quantitaum = quantitaum * (decimal)articolostampa.Capacita;
                            quantitaum = Libreria.FunzioniNumeriche.Arrotonda(quantitaum, (int)DGMagazzino.CifreDecimaliQuantita);
                            articolo.Sezionale = itemg.Sezionale;
                            articolo.UnitaMisura = um.Codice;
                            articolo.Esistenza = quantitaum;
                            articolo.Quantita = quantitaum;
                            articolo.PrezzoUnitario = prezzo;
                            articolo.Totale = Libreria.FunzioniNumeriche.Arrotonda((decimal)prezzo * quantitaum, 2);
                            articolo.Totale = totaleImporto;
                            ListaStampa.Add(articolo);
                            articolo = new ListaStampa();
                            totalequantita += quantitaum;
                            totaleDisponibilita += quantitaum;
                            totaleQta += quantitaum;
                            totaleImporto += articolo.Totale;
                            if (totaleQta != 0)
                                totalePrezzoUnitario = Libreria.FunzioniNumeriche.Arrotonda((decimal)totaleImporto / totaleQta, (int)DGMagazzino.CifreDecimaliPrezzo);
                        }

                    }
                }

                if ((this.StampaTipoStampa == "Q" || this.StampaTipoStampa == "I" || this.StampaTipoStampa == "C") &&
                    this.StampaTipoGiacenza == "M" && giacenze.FirstOrDefault(x => x.IdArticolo == itema.Id) == null)
                {
                    swtotaliarticolo = true;
                    ListaStampa.Add(articolo);
                    articolo = new ListaStampa();
                }

                // The total row is added only when the option is on and the article produced at
                // least one row; its unit price is the weighted average in totalePrezzoUnitario.
                if (swtotaliarticolo == true && this.StampaswTotaliArticolo == true)
                {
                    articolo.Descrizione = "TOTALE ARTICOLO";
                    articolo.Esistenza = totalequantita;
                    articolo.OrdiniFornitore = totaleOrdiniFornitore;
                    articolo.ImpegniCliente = totaleImpegniCliente;
                    articolo.Disponibilita = totaleDisponibilita;
                    articolo.MargineScorta = totaleMargineScorta;
                    articolo.Esistenza = totaleQta;
                    articolo.PrezzoUnitario = totalePrezzoUnitario;
                    articolo.Totale = totaleImporto;
                    ListaStampa.Add(articolo);
                    articolo = new ListaStampa();
                }
            }

        }

        /// <summary>
        /// Prices one inventory difference through LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi,
        /// with no client, price list, category or producer, the cost figures of the stock row and
        /// the price order of the adjustment document. quantita must have a value; the caller
        /// passes only nonzero differences.
        /// </summary>
        private decimal CalcoloPrezzoUnitario(int idarticolo, decimal? quantita, Documentimagazzino documentomagazzinocorrente, GiacenzeCalcolo giacenza)
        {
            CalcoloPrezzi calcolo = new CalcoloPrezzi();
            {
                calcolo.IdCliente = 0;
                calcolo.Listino = null;
                calcolo.IdArticolo = idarticolo;
                calcolo.DataDocumento = StampaDataFine;
                calcolo.Quantita = quantita.Value;
                calcolo.IdCategoria = null;
                calcolo.IdProduttore = null;
                calcolo.IdUnitaMisura = 0;
                calcolo.CostoUltimo = giacenza.CostoUltimo;
                calcolo.CostoMedio = giacenza.CarichiMedia;
                calcolo.CostoMedioInterno = giacenza.CarichiPassaggiMedia;
                calcolo.CostoMedioIniziale = giacenza.InizialeMedia;
                calcolo.CostoMedioPonderato = giacenza.Cmp;
                calcolo.TipoCalcolo = String.Empty;
                calcolo.Prezzo = 0;
                calcolo.Sconto01 = null;
                calcolo.Sconto02 = null;
                calcolo.Sconto03 = null;
                calcolo.ScontoImporto = null;
                calcolo.QuantitaPromozione = 0;
                calcolo.QuantitaSconto = 0;
                calcolo.TipoSconto = null;
                calcolo.OrdineCalcoloPrezzo = documentomagazzinocorrente.OrdineCalcoloPrezzo;
            };

            // The returned object replaces the request, and its Prezzo is the unit price used for
            // importo.
            calcolo = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(calcolo, DGMagazzino);

            return calcolo.Prezzo;
        }

        /// <summary>
        /// Runs when the worker ends: builds the report parameters, picks the report file from the
        /// options, reorders ListaStampa for some types and shows the report.
        /// </summary>
        private void FineCalcoloSituazione(object sender, RunWorkerCompletedEventArgs e)
        {
            // A failure in CalcoloSituazione is rethrown here, before any report is built, so
            // swCalcolo stays false.
            if (e.Error != null)
                throw e.Error;

            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<ParametriReport> param = new List<ParametriReport>();
            ParametriReport f1 = new ParametriReport();
            f1.Nome = "RagionprineVaneAzienda";
            f1.Valore = AziendaCorrente.RagionprineVane;
            param.Add(f1);
            ParametriReport f2 = new ParametriReport();
            f2.Nome = "FinoAllaData";
            f2.Valore = StampaDataFine.ToShortDateString();
            param.Add(f2);
            ParametriReport f3 = new ParametriReport();
            // DescrizioneDeposito is always added, empty when no deposit was chosen.
            if (StampaIdDeposito != null)
            {
                f3.Nome = "DescrizioneDeposito";
                f3.Valore = "Deposito " + ListaDepositi.First(x => x.Id == StampaIdDeposito).Descrizione;
                param.Add(f3);
            }
            else
            {
                f3.Nome = "DescrizioneDeposito";
                f3.Valore = string.Empty;
                param.Add(f3);
            }

            // The group parameter is added only for reports that are neither inventory nor sold
            // goods and not sorted by group; it holds the filtered group's description, or an
            // empty string.
            if (StampaTipoStampa !="I" && StampaTipoStampa != "IR" && StampaTipoStampa != "P" &&  StampaOrdinamento != "M")
            {
                ParametriReport f4=new ParametriReport();
                f4.Nome ="GruppoMerceologico";
                f4.Valore=string.Empty;
                if (FiltriArticoli.IdGruppoMerceologico.IsNullOrZero()==false)
                    f4.Valore=LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici().First(x=>x.Id == FiltriArticoli.IdGruppoMerceologico).Descrizione;
                param.Add(f4);
            }

            // TipoStampa holds the valuation description for V and the stock filter description
            // otherwise; with no filter the first entry matches null and gives a null description.
            ParametriReport f5 = new ParametriReport();
            f5.Nome = "TipoStampa";
            if (StampaTipoStampa == "V")
            {
                ParametriReport f6 = new ParametriReport();
                f6.Nome = "TotaleValore";
                // The format has no thousands separator and keeps two to five decimals: 1234.5
                // becomes 1234.50.
                f6.Valore = TotaleValore.ToString("######.00###");
                param.Add(f6);
                f5.Valore = ListaTipoValore.First(x => x.Codice == StampaTipoValore).Descrizione;
                param.Add(f5);
            }
            else
            {
                f5.Valore = ListaTipoGiacenza.First(x => x.Codice == StampaTipoGiacenza).Descrizione;
                param.Add(f5);
            }

            // The file name joins the prefix, a suffix for the report type, and Merceologica and
            // Albero when the options ask for them: V sorted by M with groups on gives
            // SituazioneMagazzinoValoreMerceologicaAlbero.rdlc.
            string nomerpt = "SituazioneMagazzino";
            switch (StampaTipoStampa)
            {
                case "Q":
                    nomerpt = nomerpt + "Quantita";
                    break;
                case "C":
                    nomerpt = nomerpt + "QuantitaAnalitica";
                    break;
                case "V":
                    nomerpt = nomerpt + "Valore";
                    break;
                case "I":
                    nomerpt = nomerpt + "Inventario";
                    // Inventory rows are reordered by description, replacing the order built in
                    // CalcoloSituazione.
                    ListaStampa = new ObservableCollection<Model.ListaStampa>(ListaStampa.OrderBy(x => x.Descrizione));
                    break;
                case "IR":
                    // Stampa refused IR without a deposit, so this lookup finds the chosen one;
                    // its ten department names become the parameters Reparto01 to Reparto10.
                    Deposito de = ListaDepositi.First(x => x.Id == StampaIdDeposito);
                    ParametriReport rep1 = new ParametriReport();
                    rep1.Nome = "Reparto01";
                    rep1.Valore = de.Reparto01;
                    param.Add(rep1);
                    ParametriReport rep2 = new ParametriReport();
                    rep2.Nome = "Reparto02";
                    rep2.Valore = de.Reparto02;
                    param.Add(rep2);
                    ParametriReport rep3 = new ParametriReport();
                    rep3.Nome = "Reparto03";
                    rep3.Valore = de.Reparto03;
                    param.Add(rep3);
                    ParametriReport rep4 = new ParametriReport();
                    rep4.Nome = "Reparto04";
                    rep4.Valore = de.Reparto04;
                    param.Add(rep4);
                    ParametriReport rep5 = new ParametriReport();
                    rep5.Nome = "Reparto05";
                    rep5.Valore = de.Reparto05;
                    param.Add(rep5);
                    ParametriReport rep6 = new ParametriReport();
                    rep6.Nome = "Reparto06";
                    rep6.Valore = de.Reparto06;
                    param.Add(rep6);
                    ParametriReport rep7 = new ParametriReport();
                    rep7.Nome = "Reparto07";
                    rep7.Valore = de.Reparto07;
                    param.Add(rep7);
                    ParametriReport rep8 = new ParametriReport();
                    rep8.Nome = "Reparto08";
                    rep8.Valore = de.Reparto08;
                    param.Add(rep8);
                    ParametriReport rep9 = new ParametriReport();
                    rep9.Nome = "Reparto09";
                    rep9.Valore = de.Reparto09;
                    param.Add(rep9);
                    ParametriReport rep10 = new ParametriReport();
                    rep10.Nome = "Reparto10";
                    rep10.Valore = de.Reparto10;
                    param.Add(rep10);
                    nomerpt = nomerpt + "InventarioReparto";
                    ListaStampa = new ObservableCollection<Model.ListaStampa>(ListaStampa.OrderBy(x => x.Descrizione));
                    break;
                case "P":
                    nomerpt = nomerpt + "Venduto";
                    // Sold goods are ordered by Esistenza descending; in this report Esistenza
                    // holds the sold quantity.
                    ListaStampa = new ObservableCollection<Model.ListaStampa>(ListaStampa.OrderByDescending(x => x.Esistenza));
                    break;
            }

            if (StampaOrdinamento == "M")
            {
                nomerpt = nomerpt + "Merceologica";
                if (StampaswGruppi == true && (StampaTipoStampa == "Q" || StampaTipoStampa == "V" || StampaTipoStampa == "C"))
                    nomerpt = nomerpt + "Albero";
            }

            nomerpt = nomerpt + ".rdlc";
            ElsatixRepo rep = new ElsatixRepo("SituazioneMagazzino", ListaStampa, nomerpt, param);
            rep.Show();
            // Back to the idle state, so a new Stampa call can start another run.
            swCalcolo = true;

        }

        #endregion


    }
}
