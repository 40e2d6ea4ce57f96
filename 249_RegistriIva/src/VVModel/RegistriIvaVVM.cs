/*
 * Prepares VAT registers (codes A, C and V), a receipts/payments register (IP) and a per-customer
 * or per-supplier VAT summary for the selected company and activity. The constructor loads lookup
 * tables and defaults, then ImpostaAzienda picks the activity and fiscal year. Property setters
 * notify bound controls, and StampaEsercizio also resets the date range. Printing runs
 * CalcoloRegistriIva on a BackgroundWorker, which fills ListaRegistriIva and the totals
 * collections, or the receipts/payments lists. The completion handler then builds report
 * parameters and shows the report; on final runs and reprints it also stores the last page number
 * and updates the ledger. Sblocco reruns the same calculation, but its handler passes the rows
 * back to the provider instead of printing.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using Main;
using RegistriIva.DataAccess;
using RegistriIva.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static Libreria.FunzioniNumeriche;
using static Libreria.FunzioniStringhe;
using static Libreria.InfoGlobali;
using static Libreria.Varie;

namespace RegistriIva.VVModel
{

    #region classi RegistriIvaVVM

    /// <summary>
    /// classi view
    /// </summary>

    public class RegistriIvaVVM : INotifyPropertyChanged
    {
        //variabili generali
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Set once by the constructor. Supplies activities and VAT sezionali, and receives the
        /// ledger updates after final prints and after unlocks.
        /// </summary>
        readonly RegistriIvaProvider provider;
        /// <summary>
        /// The bound view, null until assigned from outside. While it is null,
        /// CtrTipoRegimeContabile returns early and SceltaAttivita skips focusing, which is always
        /// the case during the constructor.
        /// </summary>
        public UCRegistriIva UCRI;
        /// <summary>
        /// Backing field of swStampa. It is cleared when a calculation starts and set again when
        /// its completion handler finishes, so bound controls can be disabled while a run is in
        /// progress.
        /// </summary>
        private bool swstampa;

        //variabili di stampa
        private int stampaesercizio;
        /// <summary>
        /// Holds one of the ListaTipoStampa codes: P trial, D final, R reprint, M trial reprint. D
        /// and R add period suffixes to groups, assign protocols and save page numbers. R and M
        /// also include VAT lines already marked as stamped.
        /// </summary>
        private string stampatipostampa;
        private DateTime stampadatainizio;
        private DateTime stampadatafine;
        private bool swregistroiva;
        /// <summary>
        /// Holds the selected register code from ListaTipiRegistriIva: A, C, V or IP. IP switches
        /// CalcoloRegistriIva and both completion handlers to the receipts/payments branch.
        /// SceltaAttivita forces IP when the year's accounting regime is C.
        /// </summary>
        private string registroiva;
        /// <summary>
        /// Inclusive range of sezionale numbers to print, 1..999 by default. On empty final runs
        /// the completion handler adds one placeholder row for each number in this range.
        /// </summary>
        private int sezionaledal;
        private int sezionaleal;
        /// <summary>
        /// Starting page of the register. LetturaUltimaPagina reads it from the REGISTRO counter,
        /// and after a final print it turns the report's page count into the last page number that
        /// is stored.
        /// </summary>
        private int sezionalepaginainiziale;
        private bool swdescrizionecausale;
        /// <summary>
        /// When true, the first row of each document carries the document date in Note, and the
        /// report column is titled as payment or receipt date. CtrTipoRegimeContabile sets and
        /// clears it.
        /// </summary>
        private bool swdatapagamento;
        private Visibility swdatapagamentovisibile;
        /// <summary>
        /// P, A or E: period totals only, year-to-date totals only, or both. Decides which
        /// AggiornaTotali and CalcolaTotali calls run.
        /// </summary>
        private string tipototali;
        /// <summary>
        /// Null prints all documents. A keeps only documents dated in the selected year, and P only
        /// those dated in the previous year.
        /// </summary>
        private string tipodatadocumenti;
        /// <summary>
        /// Enables the summary totals built by CalcolaTotali, which merge all sezionali of an
        /// activity into one group.
        /// </summary>
        private bool swriepilogototali;
        /// <summary>
        /// Chooses the vertical report layout, and shortens the registration-date field of each
        /// first row by one character.
        /// </summary>
        private bool swverticale;
        private Aziende aziendacorrente;
        private ObservableCollection<Aziendeattivita> listaattivita;
        private Aziendeattivita attivitacorrente;
        /// <summary>
        /// Year data of the current activity for StampaEsercizio (regime, VAT periodicity, plafond
        /// settings). It is an empty instance when the activity has Id 0.
        /// </summary>
        private Aziendeattivitadatiannuali attivitadatiannuali;
        private ObservableCollection<Aziende> listaaziende;
        /// <summary>
        /// Progress log shown to the user. Each phase of the calculation appends a line, and the
        /// completion handlers append the outcome.
        /// </summary>
        private string calcolostampa;
        private string tempoesecuzione;
        private ObservableCollection<RegistriIva.Model.RegistriIva> listaregistriiva;
        private ObservableCollection<RegistriIncassiPagamenti> listaincassipagamenti;
        private ObservableCollection<RegistriIncassiPagamentiDettagli> listaincassipagamentidettagli;
        /// <summary>
        /// Accumulators keyed by group, total type and VAT code, filled by AggiornaTotali. They are
        /// the source for TotaliStampa and for both summaries.
        /// </summary>
        private ObservableCollection<TotaliRegistriIva> totaliregistroiva;
        /// <summary>
        /// Report-ready totals with two VAT codes side by side in each row. The same layout is used
        /// by RiepilogoTotali, and RiepilogoTotaliAnnuali uses its annual counterpart.
        /// </summary>
        private ObservableCollection<TotaliStampa> totalistampa;
        private ObservableCollection<TotaliStampa> riepilogototali;
        private ObservableCollection<TotaliStampaAnnuali> riepilogototaliannuali;
        private string descrizioneplafond;
        /// <summary>
        /// Report object built by the completion handler or by StampaAllegatiIVA, then shown.
        /// </summary>
        private ElsatixRepo diastarepo;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Variabili di Stampa
        /// </summary>
        public Dgcontabilita DgContabilita { get; set; }
        public bool swStampa
        {
            get { return swstampa; }
            set { swstampa = value; OnPropertyChanged("swStampa"); }
        }
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            // Setting a non-zero year also resets StampaDataInizio and StampaDataFine, through
            // CalcoloPeriodo, to the first and last day of that year. Zero leaves the dates
            // unchanged.
            set { stampaesercizio = value; OnPropertyChanged("StampaEsercizio"); if (value != 0) CalcoloPeriodo(); }
        }
        public string StampaTipoStampa
        {
            get { return stampatipostampa; }
            set { stampatipostampa = value; OnPropertyChanged("StampaTipoStampa"); }
        }
        public DateTime StampaDataInizio
        {
            get { return stampadatainizio; }
            set { stampadatainizio = value; OnPropertyChanged("StampaDataInizio"); }
        }
        public DateTime StampaDataFine
        {
            get { return stampadatafine; }
            set { stampadatafine = value; OnPropertyChanged("StampaDataFine"); }
        }
        public bool swRegistroIva
        {
            get { return swregistroiva; }
            set { swregistroiva = value; OnPropertyChanged("swRegistroIva"); }
        }
        public string RegistroIva
        {
            get { return registroiva; }
            set { registroiva = value; OnPropertyChanged("RegistroIva"); }
        }
        public int SezionaleDal
        {
            get { return sezionaledal; }
            set { sezionaledal = value; OnPropertyChanged("SezionaleDal"); }
        }
        public int SezionaleAl
        {
            get { return sezionaleal; }
            set { sezionaleal = value; OnPropertyChanged("SezionaleAl"); }
        }
        public int SezionalePaginaIniziale
        {
            get { return sezionalepaginainiziale; }
            set { sezionalepaginainiziale = value; OnPropertyChanged("SezionalePaginaIniziale"); }
        }
        public bool swDescrizioneCausale
        {
            get { return swdescrizionecausale; }
            set { swdescrizionecausale = value; OnPropertyChanged("swDescrizioneCausale"); }
        }
        public bool swDataPagamento
        {
            get { return swdatapagamento; }
            set { swdatapagamento = value; OnPropertyChanged("swDataPagamento"); }
        }
        public Visibility swDataPagamentoVisibile
        {
            get { return swdatapagamentovisibile; }
            set { swdatapagamentovisibile = value; OnPropertyChanged("swDataPagamentoVisibile"); }
        }
        public string TipoTotali
        {
            get { return tipototali; }
            set { tipototali = value; OnPropertyChanged("TipoTotali"); }
        }
        public string TipoDataDocumenti
        {
            get { return tipodatadocumenti; }
            set { tipodatadocumenti = value; OnPropertyChanged("TipoDataDocumenti"); }
        }
        public bool swRiepilogoTotali
        {
            get { return swriepilogototali; }
            set { swriepilogototali = value; OnPropertyChanged("swRiepilogoTotali"); }
        }
        public bool swVerticale
        {
            get { return swverticale; }
            set { swverticale = value; OnPropertyChanged("swVerticale"); }
        }
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); }
        }
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }
        public Aziendeattivitadatiannuali AttivitaDatiAnnuali
        {
            get { return attivitadatiannuali; }
            set { attivitadatiannuali = value; OnPropertyChanged("AttivitaDatiAnnuali"); }
        }
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }
        /// <summary>
        /// Lookup lists created in the constructor. Their setters raise no change notification, so
        /// replacing a list after binding is not seen by the view.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoStampa { get; set; }
        public ObservableCollection<Tabelle> ListaTipiRegistriIva { get; set; }
        public ObservableCollection<Tabelle> ListaTipoTotali { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Pianoconti> ListaSottoconti {  get; set; }
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<Sezionaliiva> ListaSezionaliIva { get; set; }
        public ObservableCollection<Tabelle> ListaTipoDataDocumenti { get; set; }
        public ObservableCollection<Modellicontabili> ListaModelli { get; set; }
        public string CalcoloStampa
        {
            get { return calcolostampa; }
            set { calcolostampa = value; OnPropertyChanged("CalcoloStampa"); }
        }
        public string TempoEsecuzione
        {
            get { return tempoesecuzione; }
            set { tempoesecuzione = value; OnPropertyChanged("TempoEsecuzione"); }
        }
        public ObservableCollection<RegistriIva.Model.RegistriIva> ListaRegistriIva
        {
            get { return listaregistriiva; }
            set { listaregistriiva = value; OnPropertyChanged("ListaRegistriIva"); }
        }
        public ObservableCollection<RegistriIncassiPagamenti> ListaIncassiPagamenti
        {
            get { return listaincassipagamenti; }
            set { listaincassipagamenti = value; OnPropertyChanged("ListaIncassiPagamenti"); }
        }
        public ObservableCollection<RegistriIncassiPagamentiDettagli> ListaIncassiPagamentiDettagli
        {
            get { return listaincassipagamentidettagli; }
            set { listaincassipagamentidettagli = value; OnPropertyChanged("ListaIncassiPagamentiDettagli"); }
        }
        public ObservableCollection<TotaliRegistriIva> TotaliRegistroIva
        {
            get { return totaliregistroiva; }
            set { totaliregistroiva = value; OnPropertyChanged("TotaliRegistroIva"); }
        }
        public ObservableCollection<TotaliStampa> TotaliStampa
        {
            get { return totalistampa; }
            set { totalistampa = value; OnPropertyChanged("TotaliStampa"); }
        }
        public ObservableCollection<TotaliStampa> RiepilogoTotali
        {
            get { return riepilogototali; }
            set { riepilogototali = value; OnPropertyChanged("RiepilogoTotali"); }
        }
        public ObservableCollection<TotaliStampaAnnuali> RiepilogoTotaliAnnuali
        {
            get { return riepilogototaliannuali; }
            set { riepilogototaliannuali = value; OnPropertyChanged("RiepilogoTotaliAnnuali"); }
        }
        public string DescrizionePlafond
        {
            get { return descrizioneplafond; }
            set { descrizioneplafond = value; OnPropertyChanged("DescrizionePlafond"); }
        }
        public ElsatixRepo Diastarepo
        {
            get { return diastarepo; }
            set { diastarepo = value; OnPropertyChanged("Diastarepo"); }
        }
        #endregion

        #region Inizializzazione classe
        /// <summary>
        /// Inizializza la Classe
        /// </summary>
        public RegistriIvaVVM(RegistriIvaProvider provider)
        {
            // The provider is stored first because ListaSezionaliIva and ImpostaAzienda read from
            // it.
            this.provider = provider;
            // General accounting settings. They supply the default TipoTotali and whether summary
            // totals are printed.
            DgContabilita = ArchiviProvider.GetDgContabilita();

            // These codes are the values the rest of the class compares StampaTipoStampa against.
            ListaTipoStampa = new ObservableCollection<Tabelle>
            {
                new Tabelle { Codice = "P", Descrizione = "Stampa di prova" },
                new Tabelle { Codice = "D", Descrizione = "Stampa definitiva" },
                new Tabelle { Codice = "R", Descrizione = "Ristampa" },
                new Tabelle { Codice = "M", Descrizione = "Ristampa di prova" },
            };
            // The calculation and the completion handler call First on this list with RegistroIva,
            // so every register code in use must be listed here. The description, uppercased,
            // becomes the register title in rows.
            ListaTipiRegistriIva = new ObservableCollection<Tabelle>
            {
                new Tabelle { Codice = "A", Descrizione = "Registro acquisti" },
                new Tabelle { Codice = "C", Descrizione = "Registro corrispettivi" },
                new Tabelle { Codice = "V", Descrizione = "Registro vendite" },
                new Tabelle { Codice = "IP", Descrizione = "Registro incassi/pagamenti" },
            };
            ListaTipoTotali = new ObservableCollection<Tabelle>
            {
                new Tabelle { Codice = "P", Descrizione = "Totali del periodo" },
                new Tabelle { Codice = "A", Descrizione = "Totali annuali" },
                new Tabelle { Codice = "E", Descrizione = "Totali periodo/annuali" },
            };
            // The first entry has a null code. Choosing Tutti therefore sets TipoDataDocumenti to
            // null, which matches no case of the filter switch in CalcoloRegistriIva.
            ListaTipoDataDocumenti = new ObservableCollection<Tabelle>
            {
                new Tabelle { Codice = null, Descrizione = "Tutti" },
                new Tabelle { Codice = "A", Descrizione = "Anno data documento attuale" },
                new Tabelle { Codice = "P", Descrizione = "Anno data documento precedente" },
            };
            // Lookup lists are read once here. The calculation later calls First on them, so every
            // causale, VAT code, customer/supplier and sottoconto referenced by the ledger rows
            // must be present; otherwise an exception ends the run.
            ListaCausali = ArchiviProvider.GetCausali(true);
            ListaCodiciIva = ArchiviProvider.GetCodiciIva();
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // The company comes from the global IdAziendaCorrente. It must be loaded before the
            // customer/supplier list and the models, which depend on its StrutturaBilancio.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)IdAziendaCorrente);
            ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(ToInt(AziendaCorrente.StrutturaBilancio));
            // Only sottoconti (type S) are loaded. They resolve counterparts and detail rows of
            // type G.
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            ListaSezionaliIva = provider.GetSezionaliIva();
            ListaModelli = ArchiviProvider.LeggiModelliCausali(AziendaCorrente.StrutturaBilancio);
            // Defaults are: printing enabled, a trial print of the purchases register over
            // sezionali 1..999, all document dates, and the horizontal layout.
            swStampa = true;
            StampaTipoStampa = "P";
            swRegistroIva = false;
            RegistroIva = "A";
            SezionaleDal = 1;
            SezionaleAl = 999;
            TipoTotali = DgContabilita.TipoTotaliRegistriIva;
            TipoDataDocumenti = null;
            swRiepilogoTotali = DgContabilita.swRiepilogoSezionali.Value;
            swVerticale = false;
            swDescrizioneCausale = false;
            // Runs last because it needs AziendaCorrente and sets StampaEsercizio, which in turn
            // fixes the date range.
            ImpostaAzienda();
        }
        #endregion

        /// <summary>
        /// Reloads activity-dependent state for AziendaCorrente, and the order matters. The global
        /// company id is set first, then the activities, then the year, whose setter fixes the
        /// dates. SceltaAttivita then reads that year's data, which CtrTipoRegimeContabile needs to
        /// decide the payment-date option.
        /// </summary>
        public void ImpostaAzienda()
        {
            IdAziendaCorrente = (short)AziendaCorrente.Id;
            ListaAttivita = provider.CaricaAttivita();
            LeggiAttivita();
            StampaEsercizio = CalcoloEsercizio();
            SceltaAttivita();
            CtrTipoRegimeContabile();
        }
        /// <summary>
        /// Offers the payment/receipt-date option only when the year's regime is P and the register
        /// is A or V, and labels the checkbox to match. With regime P and register IP nothing is
        /// changed. Every other case hides the option and clears the flag.
        /// </summary>
        private void CtrTipoRegimeContabile()
        {
            // Needs both the year data and the view, because the checkbox label is written
            // directly on UCRI.
            if (AttivitaDatiAnnuali == null || UCRI==null)
                return;
            // Only regime P offers the option; for the C register it is hidden even under regime
            // P.
            if (AttivitaDatiAnnuali.RegimeContabile == "P" && RegistroIva!="C") 
            {
                switch (RegistroIva)
                {
                    case "A":
                        UCRI.chkDataPagamento.Content = "Data pagamento = Data documento";
                        swDataPagamento = true;
                        swDataPagamentoVisibile = Visibility.Visible;
                        break;
                    case "V":
                        UCRI.chkDataPagamento.Content = "Data incasso = Data documento";
                        swDataPagamento = true;
                        swDataPagamentoVisibile = Visibility.Visible;
                        break;
                }
            }
            else
            {
                // Hidden keeps the checkbox's layout space while invisible. The flag is cleared so
                // no document date is written into Note.
                swDataPagamentoVisibile = Visibility.Hidden;
                swDataPagamento= false;
            }

            // Checked last, so it overrides the value set above whenever LicenzaUso is 69.
            if (LicenzaUso == "69")
                swDataPagamento = false;
        }

        /// <summary>
        /// Makes the first activity with a non-zero Id current. Id 0 is handled separately by
        /// SceltaAttivita and by the empty-register placeholders, which then cover every activity.
        /// </summary>
        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita();
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
        }
        /// <summary>
        /// Loads AttivitaDatiAnnuali for StampaEsercizio. If the current activity has no row for
        /// that year, it warns, resets the year from the company (which also resets the dates) and
        /// leaves the previous year data in place. Activity Id 0 gets an empty year-data object
        /// instead.
        /// </summary>
        internal void SceltaAttivita()
        {
            if (AttivitaCorrente.Id != 0)
            {
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    StampaEsercizio = CalcoloEsercizio();
                    if (UCRI != null)
                        UCRI.txtEsercizio.Focus();
                }
                else
                {
                    // The row used is the one whose Anno equals StampaEsercizio. A later change of
                    // year needs SceltaAttivita again to refresh it, and regime C forces the IP
                    // register.
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == StampaEsercizio);
                    if (AttivitaDatiAnnuali.RegimeContabile == "C")
                        RegistroIva = "IP";
                }
            }
            else
            {
                AttivitaDatiAnnuali = new Aziendeattivitadatiannuali();
                StampaEsercizio = CalcoloEsercizio();
            }

            // Focus returns to the year field after every choice, when the view exists.
            if (UCRI != null)
                UCRI.txtEsercizio.Focus();
        }
        /// <summary>
        /// Uses the company's current fiscal year when it is set. It falls back to the calendar
        /// year of today when that value is null or zero.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (IsNullOrZero(AziendaCorrente.EsercizioCorrente))
                return DateTime.Now.Year;
            else
                return AziendaCorrente.EsercizioCorrente.Value;
        }


        /// <summary>
        /// Always covers the whole year, so a narrower period must be set on the two dates after
        /// the year is chosen.
        /// </summary>
        private void CalcoloPeriodo()
        {
            StampaDataInizio = new DateTime(StampaEsercizio, 1, 1);
            StampaDataFine = new DateTime(StampaEsercizio, 12, 31);
        }

        /// <summary>
        /// Reads the counter named REGISTRO plus the register code (for example REGISTROA or
        /// REGISTROIP) into SezionalePaginaIniziale. The counter is scoped by company code,
        /// activity code and year. Then sets swRegistroIva and re-evaluates the payment-date
        /// option.
        /// </summary>
        internal void LetturaUltimaPagina()
        {
            SezionalePaginaIniziale = GetNumerazione("REGISTRO" + RegistroIva, AziendaCorrente.Codice, AttivitaCorrente.Codice, StampaEsercizio, 0, "", false);
            swRegistroIva = true;
            CtrTipoRegimeContabile();
        }
        /// <summary>
        /// Invia lo changed della Proprietà
        /// </summary>
        /// <param name="propertyName">Nome della proprietà</param>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #region stampa

        /// <summary>
        /// dà il via alle stampe
        /// </summary>
        internal void Stampa()
        {
            InizioCalcolo();
        }
        /// <summary>
        /// Starts the register calculation off the UI thread, clearing swStampa first so printing
        /// is disabled. BackgroundWorker raises FineCalcoloRegistriIva on the starting thread's
        /// synchronization context; that handler shows the report and sets swStampa back.
        /// </summary>
        internal void InizioCalcolo()
        {
            swStampa = false;
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += new DoWorkEventHandler(CalcoloRegistriIva);
            bw.RunWorkerCompleted += FineCalcoloRegistriIva;
            bw.RunWorkerAsync();
        }
        /// <summary>
        /// Worker body shared by printing and by Sblocco. For A, C and V it builds one row per VAT
        /// line plus the totals; for IP it builds one row per receipt or payment with its
        /// counter-entry details. Results are left in the view-model collections for the completion
        /// handler. On D and R runs, receipts/payments without a protocol get one and are saved
        /// here.
        /// </summary>
        private void CalcoloRegistriIva(object sender, DoWorkEventArgs e)
        {
            // lettura righe di prima nota con registrazione iva nell'esercizio
            // si crea una tabella unica ( RegistriIva) nella quale verrà stampato il registro
            // si legge un rigo alla volta di prima nota iva cronologica ( l'ordine è cruciale)
            // poi, per ogni rigo di prima nota iva, si va a leggere la causale
            // la causale dà indicazioni sul sezionale di stampa
            // si calcola un gruppo per Attività + registro + sezionale
            // inoltre si calcolano i totali tra date
            // i totali vanno in un altra tabella ( totali registri iva)

            Stopwatch sw = new Stopwatch();
            sw.Start();
            ObservableCollection<Primanota> listaprimanota = new ObservableCollection<Primanota>();

            // The log is reset at the start of each run.
            CalcoloStampa = string.Empty;
            if (RegistroIva != "IP")
            {
                // The row and totals collections are recreated on each run, so results of an
                // earlier run never mix with the new ones.
                var listaprimanotafiltrata = new ObservableCollection<Primanota>();
                ListaRegistriIva = new ObservableCollection<RegistriIva.Model.RegistriIva>();
                TotaliRegistroIva = new ObservableCollection<TotaliRegistriIva>();
                CalcoloStampa = CalcoloStampa + "Lettura dati" + Environment.NewLine;
                // GetListaRegiva receives RI, or CO when the company's VAT number equals the fixed
                // value tested below.
                string tipoaziendaiva = "RI";
                if (AziendaCorrente.PartitaIva == "01234567890")
                    tipoaziendaiva = "CO";
                listaprimanota = MovimentiContabili.GetListaRegiva(StampaEsercizio, AttivitaCorrente.Id, tipoaziendaiva);
                CalcoloStampa = CalcoloStampa + "Filtro  dati" + Environment.NewLine;
                // Only the end date is applied here. Records before StampaDataInizio stay in the
                // list so annual totals can include them, and the start date is checked later, row
                // by row.
                listaprimanota = new ObservableCollection<Primanota>(listaprimanota.Where(x => x.DataRegistroIva <= StampaDataFine));
                // For purchases and sales, the list passes through PNCee before the register
                // filter.
                if (RegistroIva == "A" || RegistroIva == "V")
                {
                    CalcoloStampa = CalcoloStampa + "Filtro Acquisti/Vendite CEE" + Environment.NewLine;
                    listaprimanota = MovimentiContabili.PNCee(listaprimanota);
                }
                CalcoloStampa = CalcoloStampa + "Filtro registro/sezionale" + Environment.NewLine;
                // A record with swRegistrazioneCEE true takes its sezionale and protocol numbers
                // from the CEE fields, and is treated as a sales entry whatever register its
                // causale names. A record is kept when the resulting register equals RegistroIva
                // and its sezionale lies within SezionaleDal..SezionaleAl.
                foreach (var item in listaprimanota)
                {
                    var causale = ListaCausali.First(x => x.Id == item.IdCausaleContabile);
                    var registroiva = causale.RegistroIVA;
                    if (item.swRegistrazioneCEE == true)
                    {
                        item.SezionaleIVA = causale.SezionaleIVACEE;
                        item.ProtocolloIva = item.ProtocolloCEEIva;
                        item.ProtocolloIvaBis = item.ProtocolloCEEIvaBis;
                        registroiva = "V";
                    }
                    if (registroiva == RegistroIva)
                        if (item.SezionaleIVA >= SezionaleDal && item.SezionaleIVA <= SezionaleAl)
                            listaprimanotafiltrata.Add(item);
                }

                // These hold the counterpart code, name and locality of the current document. They
                // are set by the switch below and used on its first two rows.
                int riga;
                string variazione;
                int contropartita;
                string indirizzo;

                riga = 0;
                variazione = string.Empty;
                contropartita = 0;
                indirizzo = string.Empty;
                // Uppercased title of the selected register, for example REGISTRO ACQUISTI for A.
                // It is also used to blank sezionale descriptions that repeat it.
                string descrizioneregistroiva= ListaTipiRegistriIva.First(r => r.Codice == RegistroIva).Descrizione.ToUpper();

                DescrizionePlafond = string.Empty;
                // Plafond text is built only for purchase registers whose period starts on the
                // first of a month and whose activity has a plafond calculation type. The month of
                // StampaDataInizio selects the entry; nothing is printed if none is found or its
                // used amount is zero.
                if (RegistroIva == "A" && StampaDataInizio.Day == 1 && AttivitaDatiAnnuali.TipoCalcoloPlafond != null)
                    {
                    var listaplafond = MovimentiContabili.GetPlafond(StampaEsercizio, AziendaCorrente.Id, AttivitaCorrente.Id, AttivitaDatiAnnuali.TipoCalcoloPlafond, AttivitaDatiAnnuali.PlafonAnnuo);
                    int mese = StampaDataInizio.Month;
                    var plafond = listaplafond.FirstOrDefault(x => x.Mese == mese);
                    if (plafond != null && plafond.ImportoUtilizzato != 0)
                    {
                        DescrizionePlafond = "PLAFOND INIZIALE : ";
                        // Amounts use the pattern ##,###,##0.00, so they always show two decimals
                        // with group separators. The separator characters follow the current
                        // culture.
                        DescrizionePlafond += plafond.ImportoBudget.ToString("##,###,##0.00");
                        DescrizionePlafond+= " - PLAFOND UTILIZZATO : " + plafond.ImportoUtilizzato.ToString("##,###,##0.00");
                        DescrizionePlafond += " - PLAFOND RESIDUO : " + plafond.ImportoResiduo.ToString("##,###,##0.00");
                    }
                }

                // Year filter on the document date; a null TipoDataDocumenti matches no case and
                // keeps every document.
                switch (TipoDataDocumenti)
                {
                    case ("A"):
                        listaprimanotafiltrata = new ObservableCollection<Primanota>(listaprimanotafiltrata.Where(x => x.DataDocumento.Value.Year == StampaEsercizio));
                        break;
                    case ("P"):
                        listaprimanotafiltrata = new ObservableCollection<Primanota>(listaprimanotafiltrata.Where(x => x.DataDocumento.Value.Year == StampaEsercizio - 1));
                        break;
                }
                // Within a document, riga numbers the rows from 1. Row 1 carries registration
                // date, protocol, counterpart and total; row 2 carries document date and number;
                // later rows only carry amounts. riga counts every VAT line, including skipped
                // ones.
                foreach (var item in listaprimanotafiltrata)
                {
                    riga = 0;
                    // Counterparts of type C, F or S resolve through the customer/supplier list
                    // and the registry as it stood on the registration date. Type G resolves
                    // through the sottoconti and has no address.
                    if (!IsNullOrZero(item.Contropartita))
                    {
                        switch (item.TipoContropartita)
                        {
                            case "C":
                            case "F":
                            case "S":
                                ClientiFornitori cf;
                                Anagraficacorrente ana;
                                cf = ListaClientiFornitori.First(x => x.Id == item.Contropartita);
                                ana = GestioneAnagraficaProvider.CercaStoricoAnagrafica(cf.IdAnagrafica, item.DataRegistrazione);
                                contropartita = cf.Codice;
                                variazione = ana.RagionprineVane;
                                indirizzo = ana.Localita;
                                break;
                            case "G":
                                contropartita = ListaSottoconti.First(x => x.Id == item.Contropartita).Codice;
                                variazione = ListaSottoconti.First(x => x.Id == item.Contropartita).Descrizione;
                                indirizzo = string.Empty;
                                break;
                        }
                    }
                    Causalicontabili causalecontabile;
                    causalecontabile = ListaCausali.First(x => x.Id == item.IdCausaleContabile);
                    Aziendeattivita attivita;
                    attivita = ListaAttivita.First(x => x.Id == item.IdAttivita);
                    Sezionaliiva sezionale;
                    // The sezionale is looked up for the selected register. When none is defined,
                    // an empty one is used and the description stays blank.
                    sezionale = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == RegistroIva && x.Sezionale == item.SezionaleIVA);
                    if (sezionale == null) sezionale = new Sezionaliiva();
                    // A sezionale whose description only repeats the register title, compared
                    // uppercased, is printed without description.
                    if (!string.IsNullOrEmpty(sezionale.Descrizione) && sezionale.Descrizione.ToUpper() == descrizioneregistroiva)
                        sezionale.Descrizione = string.Empty;
                    // Amounts are negated when the causale decreases VAT (AggiornamentoIva "-"),
                    // or when it has document type TD04 and no AggiornamentoIva. For example, an
                    // imponibile of 100 becomes -100 in rows and in totals.
                    int segno;
                    segno = 1;
                    if (causalecontabile.AggiornamentoIva == "-")
                        segno = -1;
                    if (causalecontabile.TipoDocumento== "TD04" && causalecontabile.AggiornamentoIva == null)
                        segno = -1;
                    if (item.swRegistrazioneCEE == true)
                        {
                        item.SezionaleIVA = causalecontabile.SezionaleIVACEE;
                        item.ProtocolloIva = item.ProtocolloCEEIva;
                        item.ProtocolloIvaBis = item.ProtocolloCEEIvaBis;
                    }
                    // Decides whether VAT lines already marked as stamped are skipped. On P and D
                    // runs, flagged lines are skipped until the first unflagged line of the
                    // document, after which every remaining line is kept. On R and M runs the flag
                    // is cleared at the first line, so every line is kept.
                    bool swdocumentoclienteprivato = true;
                    foreach (var itemi in item.ListaIva)
                    {
                        riga++;
                        if (itemi.swStampaBollato == true)
                        {
                            if (StampaTipoStampa == "R" || StampaTipoStampa == "M")
                                swdocumentoclienteprivato = false;
                        }
                        else
                        {
                            swdocumentoclienteprivato = false;
                        }
                        if (swdocumentoclienteprivato)
                            continue;
                        // A document without a protocol cannot be placed in the register. The user
                        // is warned, and the remaining VAT lines of that document are not
                        // processed.
                        if (IsNullOrZero(item.ProtocolloIva))
                            {
                            MessageBox.Show("Alla registrazione : " + item.DataRegistrazione.ToShortDateString() + "-" + item.NumeroRegistrazione + " manca il protocollo", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            break;
                        }
                        else
                        {
                            // IntestaRigo fills the fields common to every row, including Mese,
                            // which CalcoloGruppo needs.
                            var registroivarow = IntestaRigo(attivita, descrizioneregistroiva, riga, item, sezionale, itemi.Id);
                            // Only the first row shows the counterpart, the signed document total
                            // and the date note. With regime C, the receipt or payment date
                            // replaces the document date: purchases get Pagamento and sales get
                            // Incasso before it, and other registers get the date alone.
                            if (riga == 1)
                            {
                                registroivarow.Sottoconto = contropartita;
                                registroivarow.DescrizioneRigo = variazione;
                                if (!IsNullOrZero(item.TotaleRegistrazione)) registroivarow.TotaleRegistrazione = item.TotaleRegistrazione * segno;
                                if (swDataPagamento && !IsNullOrZero(item.DataDocumento))
                                {
                                    registroivarow.Note = item.DataDocumento.Value.ToShortDateString();
                                }
                                if (AttivitaDatiAnnuali.RegimeContabile == "C" && !IsNullOrZero(item.DataIncassoPagamento))
                                { 
                                    if (RegistroIva == "A")
                                        registroivarow.Note = "Pagamento ";
                                    if (RegistroIva == "V")
                                        registroivarow.Note = "Incasso ";
                                    registroivarow.Note = registroivarow.Note + item.DataIncassoPagamento.Value.ToShortDateString();
                                }
                            }

                            // The exemption article of the VAT code fills Note only when nothing
                            // else has been written, so on row 1 it gives way to dates. First
                            // requires the code to exist in ListaCodiciIva.
                            if (string.IsNullOrEmpty(registroivarow.Note))
                            {
                                var codiceivaarticoloesenzione = ListaCodiciIva.First(x => x.Codice == itemi.CodiceIva);
                                if (string.IsNullOrEmpty(codiceivaarticoloesenzione.ArticoloEsenzione) != true)
                                {
                                    registroivarow.Note = codiceivaarticoloesenzione.ArticoloEsenzione;
                                }
                            }
                            registroivarow.Imponibile = itemi.Imponibile * segno;
                            registroivarow.CodiceIva = itemi.CodiceIva;
                            registroivarow.AliquotaIva = itemi.Aliquota;
                            // Free-gift lines get an O suffix on the code, so 22 becomes 22O and
                            // AggiornaTotali keeps them in separate totals.
                            if (itemi.swOmaggio == true)
                            {
                                registroivarow.CodiceIva += "O";
                                registroivarow.swOmaggio = true;
                            }
                            registroivarow.Imposta = itemi.Imposta * segno;
                            registroivarow.IndetraibilitaIva = itemi.IndetraibilitaIva;
                            #region colonna data stampa per colonna a destra
                            // The vertical layout gives the registration date a field one
                            // character narrower, 24 instead of 25.
                            int colvariata = 0;
                            if (swVerticale)
                                colvariata = 1;
                            switch (riga)
                            {
                                // Row 1 holds the registration date in a field of 25 (or 24)
                                // characters, then the protocol in a 6-character field, plus /bis
                                // when present. A competence date that differs from the
                                // registration date overrides Note.
                                case 1:
                                    //riga data registrazione
                                    registroivarow.DataStampa = PadRight(item.DataRegistrazione.ToShortDateString(), 25 - colvariata) + (PadLeft(((int)item.ProtocolloIva).ToString("#####0"), 6));
                                    if (item.ProtocolloIvaBis != null)
                                        registroivarow.DataStampa = registroivarow.DataStampa + "/" + ((int)item.ProtocolloIvaBis).ToString("#0");
                                    if (!IsNullOrZero(item.DataCompetenza) && item.DataRegistrazione != item.DataCompetenza)
                                        registroivarow.Note = "Competenza " + item.DataCompetenza.Value.ToShortDateString();
                                    break;
                                // Row 2 holds three spaces, the document date if any, and the
                                // document number. The description is the causale code and name,
                                // or the counterpart's locality, depending on
                                // swDescrizioneCausale.
                                case 2:
                                    //riga data documento e n. documento
                                    registroivarow.DataStampa = "   ";
                                    if (!IsNullOrZero(item.DataDocumento))
                                        registroivarow.DataStampa = registroivarow.DataStampa + item.DataDocumento.Value.ToShortDateString();
                                    registroivarow.DataStampa = registroivarow.DataStampa + " " + item.NumeroDocumento;
                                    if (swDescrizioneCausale)
                                        registroivarow.DescrizioneRigo = causalecontabile.Codice + " " + causalecontabile.Descrizione;
                                    else
                                        registroivarow.DescrizioneRigo = indirizzo;
                                    break;
                                // From row 3 on the description is blank, so counterpart text
                                // appears only on the first two rows.
                                default:
                                    registroivarow.DescrizioneRigo = string.Empty;
                                    break;
                            }
                            #endregion
                            // The group is computed for every row, but a row is printed only if
                            // registered on or after StampaDataInizio. Earlier rows only feed the
                            // annual totals.
                            CalcoloGruppo(registroivarow);
                            if (item.DataRegistroIva >= StampaDataInizio)
                                ListaRegistriIva.Add(registroivarow);

                            // P sums only rows in the period, and A sums every row of the year up
                            // to StampaDataFine. E does both, so the same line feeds two totals
                            // entries that differ only by TipoTotali.
                            if (TipoTotali == "P" && item.DataRegistroIva >= StampaDataInizio)
                                AggiornaTotali("P", registroivarow, itemi);
                            else if (TipoTotali == "A" )
                                AggiornaTotali("A", registroivarow, itemi);
                            else if (TipoTotali == "E")
                            {
                                if (item.DataRegistroIva >= StampaDataInizio)
                                    AggiornaTotali("P", registroivarow, itemi);
                                AggiornaTotali("A", registroivarow, itemi);
                            }
                        }
                    }
                    // A document that produced exactly one VAT line gets an extra second row with
                    // its document date and number, so every printed document has at least two
                    // lines. If its protocol is missing, the user is warned again and no further
                    // documents are processed.
                    if (riga == 1 && item.DataRegistroIva >= StampaDataInizio && !swdocumentoclienteprivato)
                    {
                        if (IsNullOrZero(item.ProtocolloIva))
                        {
                            MessageBox.Show("Alla registrazione : " + item.DataRegistrazione.ToShortDateString() + "-" + item.NumeroRegistrazione + " manca il protocollo", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            break;
                        }
                        else
                        {
                            riga++;
                            // idmoviva 0 marks this row as not tied to a VAT line.
                            var registroivarow = IntestaRigo(attivita, descrizioneregistroiva, riga, item, sezionale,0);
                            registroivarow.DescrizioneRigo = indirizzo;
                            registroivarow.DataStampa = "   ";
                            if (!IsNullOrZero(item.DataDocumento))
                                registroivarow.DataStampa = registroivarow.DataStampa + item.DataDocumento.Value.ToShortDateString();
                            registroivarow.DataStampa = registroivarow.DataStampa + " " + item.NumeroDocumento;
                            if (swDescrizioneCausale)
                                registroivarow.DescrizioneRigo = causalecontabile.Codice + " " + causalecontabile.Descrizione;
                            else
                                registroivarow.DescrizioneRigo = indirizzo;
                            CalcoloGruppo(registroivarow);
                            ListaRegistriIva.Add(registroivarow);
                        }
                    }
                }
                CalcoloStampa = CalcoloStampa + "Ordinamento dati" + Environment.NewLine;
                // Rows are reordered by activity, sezionale, protocol, bis and row number, so each
                // document's rows stay together whatever order they were read in.
                ListaRegistriIva = new ObservableCollection<RegistriIva.Model.RegistriIva>(ListaRegistriIva.OrderBy(a => a.CodiceAttivita)
                                .ThenBy(s => s.Sezionale)
                                .ThenBy(p => p.ProtocolloIva)
                                .ThenBy(b => b.ProtocolloIvaBis)
                                .ThenBy(r => r.Rigo));
                // Group strings are zero-padded digits, so sorting them as text follows activity,
                // sezionale and period order.
                TotaliRegistroIva = new ObservableCollection<TotaliRegistriIva>(TotaliRegistroIva.OrderBy(g => g.Gruppo)
                                .ThenBy(c => c.CodiceIva));

                CalcoloStampa = CalcoloStampa + "Preparazione totali" + Environment.NewLine;
                TotaliStampa = new ObservableCollection<TotaliStampa>();
                TotaliStampa item1 = new TotaliStampa();
                // Each TotaliStampa row holds two VAT codes side by side. A new row is started
                // only when no row of the same group and total type still has bridator second slot
                // empty. This relies on TotaliRegistroIva being sorted by group and code just
                // before.
                foreach (var item in TotaliRegistroIva)
                {
                    // Example: group totals for codes 04, 10 and 22 give one row holding 04 and
                    // 10, and a second row holding 22 with slot 2 empty. The start date is
                    // StampaDataInizio for period totals and January 1 of the year for annual
                    // ones; the end date is always StampaDataFine.
                    item1 = TotaliStampa.FirstOrDefault(x => x.Gruppo == item.Gruppo &&
                                                        x.TipoTotali == item.TipoTotali &&
                                                        string.IsNullOrEmpty(x.CodiceIva01) == false &&
                                                        string.IsNullOrEmpty(x.CodiceIva02) == true);
                    if (item1 == null)
                    {
                        item1 = new TotaliStampa();
                        item1.Gruppo = item.Gruppo;
                        item1.TipoTotali = item.TipoTotali;
                        item1.DescrizioneTitolo = "T O T A L I   S E Z I O N A L E";
                        switch (item.TipoTotali)
                        {
                            case "P":
                                item1.DataInizio = StampaDataInizio;
                                break;
                            case "A":
                                item1.DataInizio = new DateTime(StampaEsercizio, 1, 1);
                                break;
                        }
                        item1.DataFine = StampaDataFine;
                        item1.CodiceIva01 = item.CodiceIva;
                        item1.AliquotaIva01 = item.AliquotaIva;
                        item1.DescrizioneCodiceIva01 = item.DescrizioneCodiceIva;
                        item1.Imponibile01 = item.Imponibile;
                        item1.Imposta01 = item.Imposta;
                        item1.ImpostaIndetraibile01 = item.ImpostaIndetraibile;
                        item1.swOmaggio01 = item.swOmaggio;
                        TotaliStampa.Add(item1);
                    }
                    else
                    {
                        item1.CodiceIva02 = item.CodiceIva;
                        item1.AliquotaIva02 = item.AliquotaIva;
                        item1.DescrizioneCodiceIva02 = item.DescrizioneCodiceIva;
                        item1.Imponibile02 = item.Imponibile;
                        item1.Imposta02 = item.Imposta;
                        item1.ImpostaIndetraibile02 = item.ImpostaIndetraibile;
                        item1.swOmaggio02 = item.swOmaggio;
                    }
                }   

                // The summaries are recreated on every run and stay empty when swRiepilogoTotali
                // is false, so the report always receives both collections.
                RiepilogoTotali = new ObservableCollection<TotaliStampa>();
                RiepilogoTotaliAnnuali = new ObservableCollection<TotaliStampaAnnuali>();
                if (swRiepilogoTotali)
                {
                    if (TipoTotali == "P" || TipoTotali == "E")
                        CalcolaTotali("P");
                    if (TipoTotali == "A" || TipoTotali == "E")
                        CalcolaTotali("A");
                }
            }
            else
            {
                #region incassi/pagmenti
                // Receipts/payments rows come from GetListaPNIncassiPagamenti, already limited to
                // the year, activity and date range.
                ListaIncassiPagamenti = new ObservableCollection<RegistriIncassiPagamenti>();
                ListaIncassiPagamentiDettagli = new ObservableCollection<RegistriIncassiPagamentiDettagli>();
                CalcoloStampa = CalcoloStampa + "Lettura dati" + Environment.NewLine;
                listaprimanota = MovimentiContabili.GetListaPNIncassiPagamenti(StampaEsercizio,AttivitaCorrente.Id,StampaDataInizio,StampaDataFine);
                ClientiFornitori cf=null;
                Libreria.PartiteAperte.Partite pa=null;
                Anagraficacorrente ana=null;
                decimal variazione;

                variazione=0;
                CalcoloStampa = CalcoloStampa + "Preparazione Stampa" + Environment.NewLine;
                bool swdaaggiornare = true;
                foreach (var item in listaprimanota)
                {
                    if (!IsNullOrZero(item.ProtocolloIncassiPagamenti))
                    {
                        if (StampaTipoStampa == "R" || StampaTipoStampa == "M")
                            swdaaggiornare = false;
                    }
                    else
                    {
                        swdaaggiornare = false;
                    }

                    if (swdaaggiornare == true) continue;
                    var attivita= ListaAttivita.First(x=>x.Id == item.IdAttivita);
                    var IncassiPagamenti = new RegistriIncassiPagamenti();
                    IncassiPagamenti.IdPrimaNota = item.Id;
                    IncassiPagamenti.CodiceAttivita= attivita.Codice;
                    IncassiPagamenti.DescrizioneAttivita = attivita.Descrizione;
                    // Years after 2024 use the Atecofin2025 fields and earlier years the
                    // Atecofin2007 ones. The heading is set only when the code or the description
                    // exists.
                    if (StampaEsercizio > 2024)
                    {
                        if (!string.IsNullOrEmpty(attivita.Atecofin2025) || !string.IsNullOrEmpty(attivita.DescrizioneAttivita2025))
                            IncassiPagamenti.DescrizioneAtecoFin = "ATTIVITA' " + attivita.Atecofin2025 + " " + attivita.DescrizioneAttivita2025;
                    }
                    else
                    {
                        if (!string.IsNullOrEmpty(attivita.Atecofin2007) || !string.IsNullOrEmpty(attivita.DescrizioneAttivita2007))
                            IncassiPagamenti.DescrizioneAtecoFin = "ATTIVITA' " + attivita.Atecofin2007 + " " + attivita.DescrizioneAttivita2007;
                    }
                    IncassiPagamenti.DataRegistrazione = item.DataRegistrazione;
                    var causalecontabile = ListaCausali.First(x => x.Id == item.IdCausaleContabile);
                    ObservableCollection<Primanotaconti> listadadistinta = new ObservableCollection<Primanotaconti>();
                    switch (causalecontabile.RegistroIncassoPagamento)
                    {
                        case "I":
                        case "P":
                            foreach (var pnc in item.ListaConti.OrderBy(o => o.Rigo))
                            {
                                if (pnc.TipoConto == "C" || pnc.TipoConto == "F")
                                {
                                    cf = ListaClientiFornitori.First(x => x.Id == pnc.IdSchedaClifor);
                                    ana = GestioneAnagraficaProvider.CercaStoricoAnagrafica(cf.IdAnagrafica, item.DataRegistrazione);
                                    // First throws when the line has no open item, so every C or F
                                    // line of these causali needs one.
                                    pa = Libreria.PartiteAperte.LeggiPartite(pnc.Id).First();
                                    IncassiPagamenti.DataRegistrazione = item.DataRegistrazione;
                                    IncassiPagamenti.DataDocumento = pa.DataDocumento;
                                    IncassiPagamenti.NumeroDocumento = pa.NumeroDocumento;
                                    IncassiPagamenti.TipoPartita = pnc.TipoConto;
                                    IncassiPagamenti.CodicePartita = cf.Codice;
                                    IncassiPagamenti.RagionprineVane = ana.RagionprineVane;
                                    IncassiPagamenti.Indirizzo = ana.Indirizzo;
                                    IncassiPagamenti.Localita = ana.Localita;
                                    if (causalecontabile.RegistroIncassoPagamento == "I")
                                    {
                                        IncassiPagamenti.Incasso = pnc.ImportoAvere;
                                        variazione = ToDecimal(pnc.ImportoAvere);
                                    }
                                    else
                                    {
                                        IncassiPagamenti.Pagamento = pnc.ImportoDare;
                                        variazione = ToDecimal(pnc.ImportoDare);
                                    }
                                    // Detail rows are the other lines of the same entry, reread
                                    // with GetPNConti. Only lines whose type and scheda both
                                    // differ from the customer/supplier line are kept.
                                    listadadistinta = MovimentiContabili.GetPNConti(pnc.IdPrimaNota); 
                                    listadadistinta = new ObservableCollection<Primanotaconti>(listadadistinta.Where(x => x.TipoConto != pnc.TipoConto && x.IdScheda != pnc.IdScheda));
                                }
                            }
                            break;
                        case "D":
                            cf = ListaClientiFornitori.First(x => x.Id == item.Contropartita);
                            ana = GestioneAnagraficaProvider.CercaStoricoAnagrafica(cf.IdAnagrafica, item.DataRegistrazione);
                            IncassiPagamenti.DataDocumento = (DateTime)item.DataDocumento;
                            IncassiPagamenti.NumeroDocumento = item.NumeroDocumento;
                            IncassiPagamenti.TipoPartita = item.TipoContropartita;
                            IncassiPagamenti.CodicePartita = cf.Codice;
                            IncassiPagamenti.RagionprineVane = ana.RagionprineVane;
                            IncassiPagamenti.Indirizzo = ana.Indirizzo;
                            IncassiPagamenti.Localita = ana.Localita;
                            // For D, the total counts as a receipt when the counterpart is a
                            // customer (C) and as a payment otherwise.
                            if (item.TipoContropartita == "C")
                                IncassiPagamenti.Incasso = item.TotaleRegistrazione;
                            else
                                IncassiPagamenti.Pagamento = item.TotaleRegistrazione;
                            variazione = ToDecimal(item.TotaleRegistrazione);
                            listadadistinta = new ObservableCollection<Primanotaconti>(item.ListaConti.Where
                                                                (x => x.TipoConto != item.TipoContropartita && x.IdScheda != item.Contropartita));
                            break;
                    }
                    // The ledger id padded to 10 digits links each record to bridator detail rows in
                    // the report.
                    IncassiPagamenti.Gruppo = item.Id.ToString("0000000000");
                    // A protocol is assigned and saved only on final runs and reprints, and only
                    // when the record has none. The numbering call is made with bridator last argument
                    // true.
                    if (StampaTipoStampa=="D" || StampaTipoStampa == "R")
                    {
                        if (IsNullOrZero(item.ProtocolloIncassiPagamenti))
                        {
                            item.ProtocolloIncassiPagamenti = GetNumerazione("PROTIP", AziendaCorrente.Codice, attivita.Codice, item.Esercizio, 0, string.Empty, true);
                            MovimentiContabili.AggiornaPN(item);
                        }
                    }
                    // The printed protocol is the one already on the record or the one just
                    // assigned above.
                    IncassiPagamenti.Protocollo = ToInt(item.ProtocolloIncassiPagamenti);
                    ListaIncassiPagamenti.Add(IncassiPagamenti);
                    // Each detail row carries the header's Gruppo. Codes and names come from the
                    // customer/supplier list for C, F and S and from the sottoconti for G. The
                    // amount is the debit when non-zero, else the credit.
                    foreach (var pnc in listadadistinta)
                    {
                        var IncassiPagamentiDettagli = new RegistriIncassiPagamentiDettagli();
                        IncassiPagamentiDettagli.Gruppo = IncassiPagamenti.Gruppo;
                        IncassiPagamentiDettagli.TipoPartita = pnc.TipoConto;
                        switch (pnc.TipoConto)
                        {
                            case "C":
                            case "F":
                            case "S":
                                IncassiPagamentiDettagli.CodicePartita = ListaClientiFornitori.First(x => x.Id == pnc.IdScheda).Codice;
                                IncassiPagamentiDettagli.Descrizione = ListaClientiFornitori.First(x => x.Id == pnc.IdScheda).RagionprineVane;
                                break;
                            case "G":
                                IncassiPagamentiDettagli.CodicePartita = ListaSottoconti.First(x => x.Id ==pnc.IdScheda ).Codice;
                                IncassiPagamentiDettagli.Descrizione = ListaSottoconti.First(x => x.Id == pnc.IdScheda).Descrizione;
                                break;
                        }
                        if (!IsNullOrZero(pnc.ImportoDare))
                            IncassiPagamentiDettagli.Importo = pnc.ImportoDare;
                        else
                            IncassiPagamentiDettagli.Importo = pnc.ImportoAvere;
                        ListaIncassiPagamentiDettagli.Add(IncassiPagamentiDettagli);
                    }
                }

                // Final order is activity, protocol, registration date, document date, then
                // document number.
                ListaIncassiPagamenti = new ObservableCollection<RegistriIncassiPagamenti>(ListaIncassiPagamenti.OrderBy(a => a.CodiceAttivita)
                                .ThenBy(p => p.Protocollo)
                                .ThenBy(d => d.DataRegistrazione)
                                .ThenBy(x => x.DataDocumento)
                                .ThenBy(n => n.NumeroDocumento));
                #endregion
            }
            // Elapsed time is written as hh:mm:ss with two digits each, so 75 seconds gives
            // 00:01:15.
            TempoEsecuzione = string.Format("{0:D2}:{1:D2}:{2:D2}", sw.Elapsed.Hours, sw.Elapsed.Minutes, sw.Elapsed.Seconds);
            sw.Stop();
        }
        /// <summary>
        /// Builds summary totals for one total type (P into RiepilogoTotali, A into
        /// RiepilogoTotaliAnnuali) from TotaliRegistroIva, skipping free-gift entries. An entry
        /// joins the row that already holds its code in slot 1, else in slot 2; otherwise it fills
        /// slot 2 of the first half-empty row of its group, or starts a new row.
        /// </summary>
        private void CalcolaTotali(string tipototali)
        {
            bool swtrovato = false;
            foreach (var item in TotaliRegistroIva.Where(x => x.TipoTotali == tipototali))
            {
                if (item.swOmaggio) continue;
                // The summary group drops the sezionale: it keeps the 4-digit activity code and,
                // on D and R runs, the period at positions 7-8. So 001200303 (activity 12,
                // sezionale 3, period 03) becomes 001203 on final runs and 0012 on trial runs,
                // merging all sezionali of activity 12.
                var codice = item.Gruppo.Substring(0, 4);
                var numero = string.Empty;
                if (StampaTipoStampa == "D" || StampaTipoStampa == "R")
                    numero = item.Gruppo.Substring(7, 2);
                var gruppo = codice + numero;
                swtrovato = false;
                switch (tipototali)
                {
                    case "P":
                        var item1 = RiepilogoTotali.FirstOrDefault(x => x.Gruppo == gruppo &&
                                                    x.TipoTotali == item.TipoTotali &&
                                                    x.CodiceIva01 == item.CodiceIva);
                        if (item1 != null)
                        {
                            item1.Imponibile01 = AggiungiValore(item1.Imponibile01, item.Imponibile);
                            item1.Imposta01 = AggiungiValore(item1.Imposta01, item.Imposta);
                            item1.ImpostaIndetraibile01 = AggiungiValore(item1.ImpostaIndetraibile01, item.ImpostaIndetraibile);
                            swtrovato = true;
                        }
                        if (swtrovato == false)
                        {
                            item1 = RiepilogoTotali.FirstOrDefault(x => x.Gruppo == gruppo &&
                                                        x.TipoTotali == item.TipoTotali &&
                                                        x.CodiceIva02 == item.CodiceIva);
                            if (item1 != null)
                            {
                                item1.Imponibile02 = AggiungiValore(item1.Imponibile02, item.Imponibile);
                                item1.Imposta02 = AggiungiValore(item1.Imposta02, item.Imposta);
                                item1.ImpostaIndetraibile02 = AggiungiValore(item1.ImpostaIndetraibile02, item.ImpostaIndetraibile);
                                swtrovato = true;
                            }
                        }
                        if (swtrovato == false)
                        {
                            item1 = RiepilogoTotali.FirstOrDefault(x => x.Gruppo == gruppo &&
                                                        x.TipoTotali == item.TipoTotali &&
                                                        string.IsNullOrEmpty(x.CodiceIva01) == false &&
                                                        string.IsNullOrEmpty(x.CodiceIva02) == true);
                            if (item1 == null)
                            {
                                item1 = new TotaliStampa();
                                item1.Gruppo = gruppo;
                                item1.TipoTotali = item.TipoTotali;
                                item1.DescrizioneTitolo = "T O T A L I   R I E P I L O G A T I V I   S E Z I O N A L I";
                                switch (item.TipoTotali)
                                {
                                    case "P":
                                        item1.DataInizio = StampaDataInizio;
                                        break;
                                    case "A":
                                        item1.DataInizio = new DateTime(StampaEsercizio, 1, 1);
                                        break;
                                }
                                item1.DataFine = StampaDataFine;
                                item1.CodiceIva01 = item.CodiceIva;
                                item1.AliquotaIva01 = item.AliquotaIva;
                                item1.DescrizioneCodiceIva01 = item.DescrizioneCodiceIva;
                                item1.Imponibile01 = item.Imponibile;
                                item1.Imposta01 = item.Imposta;
                                item1.ImpostaIndetraibile01 = item.ImpostaIndetraibile;
                                RiepilogoTotali.Add(item1);
                            }
                            else
                            {
                                item1.CodiceIva02 = item.CodiceIva;
                                item1.AliquotaIva02 = item.AliquotaIva;
                                item1.DescrizioneCodiceIva02 = item.DescrizioneCodiceIva;
                                item1.Imponibile02 = item.Imponibile;
                                item1.Imposta02 = item.Imposta;
                                item1.ImpostaIndetraibile02 = item.ImpostaIndetraibile;
                            }
                        }
                        break;
                    case "A":
                        var item2 = RiepilogoTotaliAnnuali.FirstOrDefault(x => x.Gruppo == gruppo &&
                                                    x.TipoTotali == item.TipoTotali &&
                                                    x.CodiceIva01 == item.CodiceIva);
                        if (item2 != null)
                        {
                            item2.Imponibile01 = AggiungiValore(item2.Imponibile01, item.Imponibile);
                            item2.Imposta01 = AggiungiValore(item2.Imposta01, item.Imposta);
                            item2.ImpostaIndetraibile01 = AggiungiValore(item2.ImpostaIndetraibile01, item.ImpostaIndetraibile);
                            swtrovato = true;
                        }
                        if (swtrovato == false)
                        {
                            item2 = RiepilogoTotaliAnnuali.FirstOrDefault(x => x.Gruppo == gruppo &&
                                                        x.TipoTotali == item.TipoTotali &&
                                                        x.CodiceIva02 == item.CodiceIva);
                            if (item2 != null)
                            {
                                item2.Imponibile02 = AggiungiValore(item2.Imponibile02, item.Imponibile);
                                item2.Imposta02 = AggiungiValore(item2.Imposta02, item.Imposta);
                                item2.ImpostaIndetraibile02 = AggiungiValore(item2.ImpostaIndetraibile02, item.ImpostaIndetraibile);
                                swtrovato = true;
                            }
                        }
                        if (swtrovato == false)
                        {
                            item2 = RiepilogoTotaliAnnuali.FirstOrDefault(x => x.Gruppo == gruppo &&
                                                        x.TipoTotali == item.TipoTotali &&
                                                        string.IsNullOrEmpty(x.CodiceIva01) == false &&
                                                        string.IsNullOrEmpty(x.CodiceIva02) == true);
                            if (item2 == null)
                            {
                                item2 = new TotaliStampaAnnuali();
                                item2.Gruppo = gruppo;
                                item2.TipoTotali = item.TipoTotali;
                                item2.DescrizioneTitolo = "T O T A L I   R I E P I L O G A T I V I   S E Z I O N A L I";
                                switch (item.TipoTotali)
                                {
                                    case "P":
                                        item2.DataInizio = StampaDataInizio;
                                        break;
                                    case "A":
                                        item2.DataInizio = new DateTime(StampaEsercizio, 1, 1);
                                        break;
                                }
                                item2.DataFine = StampaDataFine;
                                item2.CodiceIva01 = item.CodiceIva;
                                item2.AliquotaIva01 = item.AliquotaIva;
                                item2.DescrizioneCodiceIva01 = item.DescrizioneCodiceIva;
                                item2.Imponibile01 = item.Imponibile;
                                item2.Imposta01 = item.Imposta;
                                item2.ImpostaIndetraibile01 = item.ImpostaIndetraibile;
                                RiepilogoTotaliAnnuali.Add(item2);
                            }
                            else
                            {
                                item2.CodiceIva02 = item.CodiceIva;
                                item2.AliquotaIva02 = item.AliquotaIva;
                                item2.DescrizioneCodiceIva02 = item.DescrizioneCodiceIva;
                                item2.Imponibile02 = item.Imponibile;
                                item2.Imposta02 = item.Imposta;
                                item2.ImpostaIndetraibile02 = item.ImpostaIndetraibile;
                            }
                        }
                        break;
                }
            }
        }
        /// <summary>
        /// The group key is the activity code in 4 digits plus the sezionale in 3, so activity 12
        /// and sezionale 3 give 0012003. On D and R runs a 2-digit period follows, taken from the
        /// row's month by the year's VAT periodicity: 01 for annual, the month for monthly, the
        /// quarter for quarterly (August gives 08 or 03). Other periodicity values add nothing.
        /// </summary>
        private void CalcoloGruppo(RegistriIva.Model.RegistriIva item)
        {
            item.Gruppo = item.CodiceAttivita.ToString("0000") + item.Sezionale.ToString("000");
            if (StampaTipoStampa == "D" || StampaTipoStampa == "R")
            {
                switch (AttivitaDatiAnnuali.PeriodicitaIva)
                {
                    case "A":
                        item.Gruppo = item.Gruppo + "01";
                        break;
                    case "M":
                        item.Gruppo = item.Gruppo + item.Mese.ToString("00");
                        break;
                    case "T":
                        {
                            switch (item.Mese)
                            {
                                case 1: case 2: case 3:
                                    item.Gruppo = item.Gruppo + "01";
                                    break;
                                case 4: case 5: case 6:
                                    item.Gruppo = item.Gruppo + "02";
                                    break;
                                case 7: case 8: case 9:
                                    item.Gruppo = item.Gruppo + "03";
                                    break;
                                case 10: case 11: case 12:
                                    item.Gruppo = item.Gruppo + "04";
                                    break;
                            }
                        }
                        break;
                }
            }
        }
        /// <summary>
        /// Adds one register row to the totals entry for its group, total type and VAT code, O
        /// suffix included. On first use the entry is created; its description is the exemption
        /// article when present, else the code's own, with -OMAGGIO added for free gifts.
        /// Non-deductible VAT takes the row's sign from its imponibile, is added to
        /// ImpostaIndetraibile and is subtracted from Imposta.
        /// </summary>
        private void AggiornaTotali(string tipototali, RegistriIva.Model.RegistriIva ri, Primanotaiva itemi)
        {
            var totali = TotaliRegistroIva.FirstOrDefault(x => x.Gruppo == ri.Gruppo &&
                                x.TipoTotali == tipototali &&
                                x.CodiceIva == ri.CodiceIva);
            if (totali == null)
            {
                totali = new TotaliRegistriIva();
                totali.Gruppo = ri.Gruppo;
                totali.TipoTotali = tipototali;
                totali.CodiceIva = itemi.CodiceIva;
                var codiciiva = ListaCodiciIva.First(x => x.Codice == itemi.CodiceIva);
                if (string.IsNullOrEmpty(codiciiva.ArticoloEsenzione))
                    totali.DescrizioneCodiceIva = codiciiva.Descrizione;
                else
                    totali.DescrizioneCodiceIva = codiciiva.ArticoloEsenzione;
                if (ri.swOmaggio)
                {
                    totali.CodiceIva += "O";
                    totali.DescrizioneCodiceIva += "-OMAGGIO";
                }
                totali.AliquotaIva = codiciiva.Aliquota;
                TotaliRegistroIva.Add(totali);
            }
            totali.Imponibile = AggiungiValore(totali.Imponibile, ri.Imponibile);
            totali.Imposta = AggiungiValore(totali.Imposta, ri.Imposta);
            // Example: tax 220 at 40% non-deductible gives 88, and Imposta grows by 220 - 88 =
            // 132. For a negated row with imponibile -1000 and tax -220, the 88 becomes -88 and
            // Imposta grows by -132.
            decimal impostaindetraibile = 0;

            if (ri.Imposta != null && itemi.IndetraibilitaIva != null)
            {
                impostaindetraibile = Arrotonda(itemi.Imposta.Value * itemi.IndetraibilitaIva.Value / 100, 2);
                if (ri.Imponibile < 0)
                    
                    impostaindetraibile *= -1;
            }
            totali.ImpostaIndetraibile = AggiungiValore(totali.ImpostaIndetraibile, impostaindetraibile);
            totali.Imposta = SottraiValore(totali.Imposta, impostaindetraibile);
            if (itemi.swOmaggio == true)
                totali.swOmaggio = true;
        }

        /// <summary>
        /// Creates a row with the fields shared by every row of a document: activity, Ateco
        /// heading, register, sezionale with description, protocol and bis, and the month of the
        /// VAT registration date. The casts require SezionaleIVA, ProtocolloIva and DataRegistroIva
        /// to have values.
        /// </summary>
        private RegistriIva.Model.RegistriIva IntestaRigo(Aziendeattivita attivita, string descrizioneregistro, int rigo, Primanota item, Sezionaliiva sezionaleiva,int idmoviva)
        {
            var registroivarow = new RegistriIva.Model.RegistriIva();
            registroivarow.IdPrimaNotaIva = idmoviva;
            registroivarow.CodiceAttivita = attivita.Codice;
            registroivarow.DescrizioneAttivita = attivita.Descrizione;
            if (StampaEsercizio > 2024)
            {
                if (!string.IsNullOrEmpty(attivita.Atecofin2025) || !string.IsNullOrEmpty(attivita.DescrizioneAttivita2025))
                    registroivarow.DescrizioneAtecoFin = "ATTIVITA' " + attivita.Atecofin2025 + " " + attivita.DescrizioneAttivita2025;
            }
            else
            {
                if (!string.IsNullOrEmpty(attivita.Atecofin2007) || !string.IsNullOrEmpty(attivita.DescrizioneAttivita2007))
                    registroivarow.DescrizioneAtecoFin = "ATTIVITA' " + attivita.Atecofin2007 + " " + attivita.DescrizioneAttivita2007;
            }
            registroivarow.RegistroIva = RegistroIva;
            registroivarow.DescrizioneRegistroIva = descrizioneregistro;
            registroivarow.Sezionale = (int)item.SezionaleIVA;
            // Format ### writes the number without leading zeros, so sezionale 3 prints as 3
            // before the description.
            registroivarow.DescrizioneSezionale = ((int)item.SezionaleIVA).ToString("###") + " " + sezionaleiva.Descrizione;
            registroivarow.ProtocolloIva = (int)item.ProtocolloIva;
            registroivarow.ProtocolloIvaBis = item.ProtocolloIvaBis;
            registroivarow.Mese = ((DateTime)item.DataRegistroIva).Month;
            registroivarow.Rigo = rigo;
            return registroivarow;
        }
        /// <summary>
        /// Runs after CalcoloRegistriIva and rethrows any worker exception. It builds report
        /// parameters from the company registry and prints either the register or the
        /// receipts/payments report. On D and R runs it saves the last page number used, and at the
        /// end it sets swStampa back to true.
        /// </summary>
        private void FineCalcoloRegistriIva(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            var ditta = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<ParametriReport> Parms = new List<ParametriReport>();
            // Each parameter is passed to the report by name.
            Parms.Add(new ParametriReport { Nome = "RagionprineVane", Valore = ditta.RagionprineVane });
            Parms.Add(new ParametriReport { Nome = "Indirizzo", Valore = ditta.Indirizzo });
            Parms.Add(new ParametriReport { Nome = "Localita", Valore = ditta.Localita });
            Parms.Add(new ParametriReport { Nome = "Esercizio", Valore = StampaEsercizio.ToString("0000") });
            Parms.Add(new ParametriReport { Nome = "PartitaIva", Valore = ditta.PartitaIva });
            Parms.Add(new ParametriReport { Nome = "CodiceFiscale", Valore = ditta.CodiceFiscale });
            Parms.Add(new ParametriReport { Nome = "PaginaIniziale", Valore = SezionalePaginaIniziale.ToString() });

            if (RegistroIva != "IP")
            {
                ParametriReport param;

                param = new ParametriReport();
                param.Nome = "Plafond";
                param.Valore = DescrizionePlafond;
                Parms.Add(param);

                string note;

                note = "NOTE";
                // The Note column title is DATA PAGAM. for purchases, DATA INCASSO for other
                // registers when swDataPagamento is set, and NOTE otherwise.
                if (swDataPagamento)
                {
                    if (RegistroIva == "A")
                        note = "DATA PAGAM.";
                    else
                        note = "DATA INCASSO";
                }
                param = new ParametriReport();
                param.Nome = "Note";
                param.Valore = note;
                Parms.Add(param);

                // A final print or reprint with no rows still produces a register. It gets one
                // placeholder row per sezionale in SezionaleDal..SezionaleAl, for every activity
                // when the current activity Id is 0, else for the current one. With the default
                // range 1..999, that is 999 rows per activity, each saying there were no movements
                // in the period.
                if (ListaRegistriIva.Count() == 0 && (StampaTipoStampa == "D" || StampaTipoStampa == "R"))
                {
                    var desrasc = ListaTipiRegistriIva.First(r => r.Codice == RegistroIva).Descrizione.ToUpper();
                    if (AttivitaCorrente.Id == 0)
                    {
                        foreach (var attivita in ListaAttivita)
                        {
                            for (int i = SezionaleDal; i <= SezionaleAl; i++)
                            {
                                var sezionaleiva = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == RegistroIva && x.Sezionale == i);
                                RegistriIva.Model.RegistriIva ri = new RegistriIva.Model.RegistriIva();
                                ri.CodiceAttivita = attivita.Codice;
                                ri.DescrizioneAttivita = attivita.Descrizione;
                                if (StampaEsercizio > 2024)
                                    ri.DescrizioneAtecoFin = attivita.Atecofin2025 + " " + attivita.DescrizioneAttivita2025;
                                else
                                    ri.DescrizioneAtecoFin = attivita.Atecofin2007 + " " + attivita.DescrizioneAttivita2007;
                                ri.RegistroIva = RegistroIva;
                                ri.DescrizioneRegistroIva = desrasc;
                                ri.Sezionale = i;
                                if (sezionaleiva != null)
                                    ri.DescrizioneSezionale = i.ToString("###") + " " + sezionaleiva.Descrizione;
                                else
                                    ri.DescrizioneSezionale = i.ToString("###");
                                ri.Rigo = 1;
                                ri.DescrizioneRigo = "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString();
                                ri.Gruppo = attivita.Codice.ToString("####") + i.ToString("###");
                                ListaRegistriIva.Add(ri);
                            }
                        }
                    }
                    else
                    {
                        for (int i = SezionaleDal; i <= SezionaleAl; i++)
                        {
                            var sezionaleiva = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == RegistroIva && x.Sezionale == i);
                            RegistriIva.Model.RegistriIva ri = new RegistriIva.Model.RegistriIva();
                            ri.CodiceAttivita = AttivitaCorrente.Codice;
                            ri.DescrizioneAttivita = AttivitaCorrente.Descrizione;
                            if (StampaEsercizio > 2024)
                                ri.DescrizioneAtecoFin = AttivitaCorrente.Atecofin2025 + " " + AttivitaCorrente.DescrizioneAttivita2025;
                            else
                                ri.DescrizioneAtecoFin = AttivitaCorrente.Atecofin2007 + " " + AttivitaCorrente.DescrizioneAttivita2007;
                            ri.RegistroIva = RegistroIva;
                            ri.DescrizioneRegistroIva = desrasc;
                            ri.Sezionale = i;
                            if (sezionaleiva != null)
                                ri.DescrizioneSezionale = i.ToString("###") + " " + sezionaleiva.Descrizione;
                            else
                                ri.DescrizioneSezionale = i.ToString("###");
                            ri.Rigo = 1;
                            ri.DescrizioneRigo = "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString();
                            ri.Gruppo = AttivitaCorrente.Codice.ToString("####") + i.ToString("###");
                            ListaRegistriIva.Add(ri);
                        }
                    }
                    // Placeholders are sorted with the same keys used for real rows.
                    ListaRegistriIva = new ObservableCollection<RegistriIva.Model.RegistriIva>(ListaRegistriIva.OrderBy(a => a.CodiceAttivita).
                                ThenBy(s => s.Sezionale)
                                .ThenBy(p => p.ProtocolloIva)
                                .ThenBy(b => b.ProtocolloIvaBis)
                                .ThenBy(r => r.Rigo));
                }
                {
                    // On D and R runs the list is still empty here only when no placeholder was
                    // added; trial runs with no rows just log the message.
                    if (ListaRegistriIva.Count() == 0)
                    {
                        CalcoloStampa = CalcoloStampa + "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString() + Environment.NewLine;
                    }
                    else
                    {
                        int NumPagInizialeMod = 0;
                        List<Object> source = new List<Object>();
                        source.Add(ListaRegistriIva);
                        source.Add(RiepilogoTotali);
                        source.Add(RiepilogoTotaliAnnuali);
                        source.Add(TotaliStampa);
                        // Four data sources are passed in fixed order: rows, period summary,
                        // annual summary, totals. The layout choice selects both the report file
                        // and the name given as the last argument.
                        if (swVerticale)
                            Diastarepo = new ElsatixRepo("RegistriIva", source, "RegistriIvaVerticale.rdlc", Parms, true, "RegistriIvaTotaliVerticale");
                        else
                            Diastarepo = new ElsatixRepo("RegistriIva", source, "RegistriIva.rdlc", Parms, true,"RegistriIvaTotali");
                        // Final runs and reprints open the report modally and return a page count
                        // through NumPagInizialeMod. Other runs open it without waiting.
                        if (StampaTipoStampa == "D" || StampaTipoStampa == "R")
                            Diastarepo.ShowDialog(out NumPagInizialeMod);
                        else
                            Diastarepo.Show();
                        // The page count becomes the last page number: 10 pages starting at page
                        // 41 give 41 + 10 - 1 = 50. PutNumerazione stores that in the register's
                        // REGISTRO counter, then the rows go to AggiornaPrimaNotaIva with mode A.
                        if (StampaTipoStampa == "D" || StampaTipoStampa == "R")
                        {

                            //Effettua le registrazioni di prima nota
                            CalcoloStampa += "Aggiornamento Dati";
                            // aggiorna il protocollo ri
                            NumPagInizialeMod += SezionalePaginaIniziale - 1;
                            PutNumerazione("REGISTRO" + RegistroIva, AziendaCorrente.Codice, AttivitaCorrente.Codice, StampaEsercizio, 0, string.Empty, NumPagInizialeMod);
                            provider.AggiornaPrimaNotaIva("A", ListaRegistriIva);
                        }
                        // Rereads SezionalePaginaIniziale from the counter just updated, ready for
                        // the next print.
                        LetturaUltimaPagina();
                    }
                }
            }
            else
            {
                if (ListaIncassiPagamenti.Count() == 0)
                {
                    CalcoloStampa = CalcoloStampa + "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString() + Environment.NewLine;
                }
                else
                {
                    // Follows the same flow with the receipts/payments report. Protocols were
                    // already saved during the calculation, so only the page counter is updated.
                    int NumPagInizialeMod = 0;
                    List<Object> source = new List<Object>();
                    source.Add(ListaIncassiPagamenti);
                    source.Add(ListaIncassiPagamentiDettagli);
                    Diastarepo = new ElsatixRepo("RegistriIva", source, "RegistriIncassiPagamenti.rdlc", Parms, true,"RegistriIncassiPagamentiDettaglio");
                    if (StampaTipoStampa == "D" || StampaTipoStampa == "R")
                        Diastarepo.ShowDialog(out NumPagInizialeMod);
                    else
                        Diastarepo.Show();
                    if (StampaTipoStampa == "D" || StampaTipoStampa == "R")
                    {

                        CalcoloStampa += "Aggiornamento Dati";
                        NumPagInizialeMod += SezionalePaginaIniziale - 1;
                        PutNumerazione("REGISTRO" + RegistroIva, AziendaCorrente.Codice, AttivitaCorrente.Codice, StampaEsercizio, 0, string.Empty, NumPagInizialeMod);

                    }
                    LetturaUltimaPagina();
                }
            }
            swStampa = true;

        }

        #endregion

        #region stampa di nuovo
        /// <summary>
        /// Reruns CalcoloRegistriIva with the current settings, but finishes in
        /// FineSbloccoRegistriIva instead of printing. Which VAT lines are included depends on
        /// StampaTipoStampa, because the calculation skips lines already marked as stamped unless
        /// the type is R or M. On D or R, the calculation still assigns protocols to
        /// receipts/payments that have none.
        /// </summary>
        internal void Sblocco()
        {
            swStampa = false;
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += new DoWorkEventHandler(CalcoloRegistriIva);
            bw.RunWorkerCompleted += FineSbloccoRegistriIva;
            bw.RunWorkerAsync();
        }
        /// <summary>
        /// Passes the recomputed register rows to AggiornaPrimaNotaIva with mode Z, or the
        /// receipts/payments rows to AzzeraPrimaNotaIncassiPagamenti. Then asks the user to correct
        /// the last page by hand, since the REGISTRO counter is not changed here.
        /// </summary>
        private void FineSbloccoRegistriIva(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            if (RegistroIva != "IP")
            {
                if (ListaRegistriIva.Count == 0)
                {
                    CalcoloStampa = CalcoloStampa + "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString() + Environment.NewLine;
                }
                else
                {
                    CalcoloStampa += "Aggiornamento Dati";
                    provider.AggiornaPrimaNotaIva("Z", ListaRegistriIva);
                    CalcoloStampa = CalcoloStampa + "*** SBLOCCO MOVIMENTI DEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString() + Environment.NewLine;
                    MessageBox.Show("Modificare ultima pagina utilizzata", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }
            else
            {
                if (ListaIncassiPagamenti.Count == 0)
                {
                    CalcoloStampa = CalcoloStampa + "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString() + Environment.NewLine;
                }
                else
                {
                    CalcoloStampa += "Aggiornamento Dati";
                    provider.AzzeraPrimaNotaIncassiPagamenti(ListaIncassiPagamenti);
                    CalcoloStampa = CalcoloStampa + "*** SBLOCCO MOVIMENTI DEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString() + Environment.NewLine;
                    MessageBox.Show("Modificare ultima pagina utilizzata", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }
            swStampa = true;
        }
        #endregion

        #region stampa Allegati IVA
        /// <summary>
        /// Builds a customer summary for every register except A, or a supplier summary for A, with
        /// one AllegatiIva row per counterpart over the period, and shows AllegatiIva.rdlc. It runs
        /// on the calling thread and first asks whether to truncate amounts; for suppliers it also
        /// asks whether to include prior-year documents on cash-VAT sezionali.
        /// </summary>
        internal void StampaAllegatiIVA()
        {
            // segno -1 negates imponibile and tax for causali that decrease VAT.
            int segno;
            segno = -1;
            {
                string tipoconto = "C";
                if (RegistroIva == "A")
                    tipoconto = "F";
                bool swtronca = false;
                if (MessageBox.Show("Valori troncati ?", TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    swtronca = true;
                // Customers always include documents of other years; for suppliers it depends on
                // the answer, which defaults to No.
                bool swconsideradataprec = true;
                if (tipoconto == "F")
                {
                    swconsideradataprec = false;
                    if (MessageBox.Show("Considero documenti anno precedenti ?", TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                        swconsideradataprec = true;
                }
                // Rows come from GetListaEC for the period, company, activity and counterpart
                // type.
                var listapn = provider.GetListaEC(StampaDataInizio, StampaDataFine, AziendaCorrente.Id, AttivitaCorrente.Id, tipoconto);
                var listaperlioc = new ObservableCollection<AllegatiIva>();
                int idpriman = 0;
                int contropartita = 0;
                foreach (var item in listapn)
                {
                    var causale = ListaCausali.First(x => x.Id == item.IdCausaleContabile);
                    var modello = ListaModelli.First(x => x.Id == causale.IdModellicontabili);
                    // The sezionale comes from the causale, replaced by its CEE sezionale for
                    // customers when one is set. The lookup uses the selected RegistroIva, and an
                    // empty sezionale stands in when none matches.
                    int sezionale = (int)causale.SezionaleIVA;
                    if (tipoconto == "C" && IsNullOrZero(causale.SezionaleIVACEE) == false)
                        sezionale = (int)causale.SezionaleIVACEE;
                    var sezionaleIVA = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == RegistroIva && x.Sezionale == sezionale);
                    if (sezionaleIVA == null)
                        sezionaleIVA = new Sezionaliiva();
                    // A row is excluded when its causale has no VAT register, is marked
                    // non-modifiable, belongs to a model of type FS, or has AggiornamentoIva empty
                    // or N. It is also excluded when its document is dated in another year on a
                    // cash-VAT sezionale and prior-year documents are not wanted.
                    bool swconsiderabile;
                    swconsiderabile = true;
                    if (string.IsNullOrEmpty(causale.RegistroIVA))
                        swconsiderabile = false;
                    else if (causale.swRegistrazioneNonModificabile == true)
                        swconsiderabile = false;
                    else if (IsNullOrZero(item.DataDocumento)==false && sezionaleIVA.swIvaPerCassa==true && item.DataDocumento.Value.Year != StampaEsercizio)
                    {
                        if (swconsideradataprec == false)
                            swconsiderabile = false;
                    }
                    if (modello.TipoModello == "FS")
                        swconsiderabile = false;
                    if (string.IsNullOrEmpty(causale.AggiornamentoIva) || causale.AggiornamentoIva=="N")
                        swconsiderabile = false;
                    if (swconsiderabile)
                    {
                        var item1 = new AllegatiIva();
                        // Keeps one AllegatiIva per counterpart id and type. On first sight its
                        // label is the 6-digit customer/supplier code plus name. ParivaCodfis
                        // joins VAT number and tax code with " - ", or is null when both are
                        // missing.
                        item1 = listaperlioc.FirstOrDefault(x => x.IdClifor == item.Contropartita && x.TipoClifor == tipoconto);
                        if (item1 == null)
                        {
                            var cf = ListaClientiFornitori.First(x => x.Id == item.Contropartita);
                            item1= new AllegatiIva();
                            item1.TipoClifor = tipoconto;
                            item1.IdClifor = (int)item.Contropartita;
                            item1.RagionprineVane = cf.Codice.ToString("000000") + " " + cf.RagionprineVane;
                            item1.ParivaCodfis = string.Empty;
                            if (string.IsNullOrEmpty(cf.PartitaIva) == false)
                                item1.ParivaCodfis = "P.IVA " + cf.PartitaIva.Trim();
                            if (string.IsNullOrEmpty(cf.CodiceFiscale) == false)
                            {
                                if (string.IsNullOrEmpty(item1.ParivaCodfis) == false)
                                    item1.ParivaCodfis += " - ";
                                item1.ParivaCodfis = item1.ParivaCodfis + "Cod. Fisc. " + cf.CodiceFiscale.Trim();
                            }
                            if (string.IsNullOrEmpty(item1.ParivaCodfis))
                                item1.ParivaCodfis = null;
                            listaperlioc.Add(item1);
                        }
                        contropartita = ListaClientiFornitori.First(x => x.Id == item.Contropartita).Codice;
                        var codiceiva = ListaCodiciIva.First(x => x.Codice == item.CodiceIva);

                        // Truncation drops the decimals toward zero, so 1234.99 becomes 1234 and
                        // -10.5 becomes -10. It changes the row itself before it is summed.
                        if (swtronca)
                        {
                            if (IsNullOrZero(item.Imponibile) == false)
                                item.Imponibile = Math.Truncate((decimal)item.Imponibile);
                            if (IsNullOrZero(item.Imposta) == false)
                                item.Imposta = Math.Truncate((decimal)item.Imposta);
                        }
                        // Intra-community sezionali force operation type 7, whatever the VAT code
                        // says.
                        byte? tipooperazione = codiceiva.TipoOperazione;
                        if (sezionaleIVA!=null)
                            if (sezionaleIVA.swIntraAcquisti==true || sezionaleIVA.swIntraVendite==true)
                                tipooperazione = 7;
                        if (causale.AggiornamentoIva == "-")
                        {
                            item.Imponibile *= segno;
                            item.Imposta *= segno;
                        }

                        // Each amount goes into the column for its operation type and into Totale,
                        // and only type 1 adds tax. For example, imponibile 1000 and tax 220 add
                        // 1000, 220 and 1220 to Imponibile, Imposta and Totale. A null type counts
                        // as excluded; an unknown type shows a message and adds nothing.
                        switch (tipooperazione)
                        {
                            // tipo operazione
                            // 0- esclusa da plafond
                            // 1- imponibile
                            // 2- non imponibile
                            // 3- esente
                            // 4- imposta non evplicita
                            // 5- iva ad altro soggetto
                            // 6- imposta non afferente
                            // 7 - art. 8
                            case null:
                            case 0:
                                item1.Escluso += ToDecimal(item.Imponibile);
                                item1.Totale += ToDecimal(item.Imponibile);
                                break;
                            case 1:
                                item1.Imponibile += ToDecimal(item.Imponibile);
                                item1.Imposta += ToDecimal(item.Imposta);
                                item1.Totale += ToDecimal(item.Imponibile) + ToDecimal(item.Imposta);
                                break;
                            case 2:
                                item1.NonImponibile += ToDecimal(item.Imponibile);
                                item1.Totale += ToDecimal(item.Imponibile);
                                break;
                            case 3:
                                item1.Esente += ToDecimal(item.Imponibile);
                                item1.Totale += ToDecimal(item.Imponibile);
                                break;
                            case 4:
                                item1.ImpostaNonEsposta += ToDecimal(item.Imponibile);
                                item1.Totale += ToDecimal(item.Imponibile);
                                break;
                            case 5:
                                item1.ReverseCharge += ToDecimal(item.Imponibile);
                                item1.Totale += ToDecimal(item.Imponibile);
                                break;
                            case 6:
                                item1.ImpostaNonAfferente += ToDecimal(item.Imponibile);
                                item1.Totale += ToDecimal(item.Imponibile);
                                break;
                            case 7:
                                item1.Art8 += ToDecimal(item.Imponibile);
                                item1.Totale += ToDecimal(item.Imponibile);
                                break;
                            default:
                                MessageBox.Show("Tipo operazione non prevista per il codice IVA : " + codiceiva.Codice, TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                break;
                        }
                        // Documents are counted by changes of IdPriman between consecutive rows,
                        // with one counter shared across counterparts. Rows of one document must
                        // therefore arrive together from GetListaEC.
                        if (idpriman != item.IdPriman)
                            item1.NumeroDocumenti = item1.NumeroDocumenti + 1;
                        idpriman = item.IdPriman;
                    }
                }

                var anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                List<ParametriReport> Parms = new List<ParametriReport>();
                Parms.Add(new ParametriReport { Nome = "RagionprineVane", Valore = anagrafica.RagionprineVane });
                Parms.Add(new ParametriReport { Nome = "Indirizzo", Valore = anagrafica.Indirizzo });
                Parms.Add(new ParametriReport { Nome = "Localita", Valore = anagrafica.Localita });
                Parms.Add(new ParametriReport { Nome = "Esercizio", Valore = StampaEsercizio.ToString("0000")
                });
                Parms.Add(new ParametriReport { Nome = "PartitaIva", Valore = anagrafica.PartitaIva });
                Parms.Add(new ParametriReport { Nome = "CodiceFiscale", Valore = anagrafica.CodiceFiscale });
                // The report gets the per-counterpart list and the company header parameters. Show
                // opens it without waiting, and printing is then re-enabled.
                Diastarepo = new ElsatixRepo("RegistriIva",listaperlioc,"AllegatiIva.rdlc",Parms);
            }
            Diastarepo.Show();
            swStampa = true;
        }
        #endregion
    }


}
