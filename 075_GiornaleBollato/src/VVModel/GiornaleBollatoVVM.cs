/*
 * Builds the company's journal listing for one fiscal year, prints it, and passes the printed
 * lines and running totals back to the provider. Construction loads the lookup lists and calls
 * ImpostaAzienda, which sets StampaEsercizio. That setter runs CalcoloPeriodo to fill the print
 * window (start date, starting registration, page, row and carried-forward totals) from the stored
 * annual data. Stampa and Sblocco both run CalcoloStampaBollato on a BackgroundWorker to fill
 * ListaBollato, and differ only in their completion handler. After a non-empty run, both handlers
 * reload the annual data and rerun CalcoloPeriodo, so the next window starts after the values just
 * stored.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GiornaleBollato.DataAccess;
using GiornaleBollato.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using Main;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Xaml;
using static Libreria.FunzioniNumeriche;
using Libreria;

namespace GiornaleBollato.VVModel
{
    /// <summary>
    /// Every public setter raises PropertyChanged with its own property name, except the four
    /// lookup lists ListaTipoStampa, ListaCausali, ListaClientiFornitori and ListaSottoconti, which
    /// are set only during construction.
    /// </summary>
    public class GiornaleBollatoVVM : INotifyPropertyChanged
    {
        #region Dichiarazioni
        public Stack<System.Windows.Controls.UserControl> ListaUC = null;
        /// <summary>
        /// Supplies activities and annual data, and receives the final write-back of printed or
        /// unlocked lines.
        /// </summary>
        private GiornaleBollatoProvider provider;
        public UCGiornaleBollato UCSB;
        #endregion
        #region Property

        private bool swstampa;
        /// <summary>
        /// Starts true, is set false just before a worker starts, and is set back to true at the
        /// end of its completion handler, so it reads as false while a calculation is running.
        /// </summary>
        public bool swStampa
        {
            get { return swstampa; }
            set { swstampa = value; OnPropertyChanged("swStampa"); }
        }
        private int stampaesercizio;
        /// <summary>
        /// Any nonzero value recomputes the whole window through CalcoloPeriodo, overwriting dates,
        /// numbers, page, row and totals entered before. Setting 0 leaves them as they were.
        /// </summary>
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set 
            { 
                stampaesercizio = value; 
                OnPropertyChanged("StampaEsercizio");
                if (value != 0)
                    CalcoloPeriodo();
            }
        }
        private String stampatipostampa;
        /// <summary>
        /// Holds one of the codes in ListaTipoStampa. P and D skip lines that already carry a
        /// journal number. D and R are the only modes that show the report modally and write back
        /// the results.
        /// </summary>
        public String StampaTipoStampa
        {
            get { return stampatipostampa; }
            set { stampatipostampa = value; OnPropertyChanged("StampaTipoStampa"); }
        }
        private DateTime stampadatainizio;
        public DateTime StampaDataInizio
        {
            get { return stampadatainizio; }
            set { stampadatainizio = value; OnPropertyChanged("StampaDataInizio"); }
        }
        private int stampanumeroinizio;
        /// <summary>
        /// A value of 0 disables both the start-date registration filter and the starting-row
        /// filter in the worker.
        /// </summary>
        public int StampaNumeroInizio
        {
            get { return stampanumeroinizio; }
            set { stampanumeroinizio = value; OnPropertyChanged("StampaNumeroInizio"); }
        }
        private int stamparigoinizio; 
        /// <summary>
        /// Compared only against the rows of the registration numbered StampaNumeroInizio.
        /// CalcoloPeriodo never sets it.
        /// </summary>
        public int StampaRigoInizio
        {
            get { return stamparigoinizio; }
            set { stamparigoinizio = value; OnPropertyChanged("StampaRigoInizio"); }
        }
        private DateTime stampadatafine;
        public DateTime StampaDataFine
        {
            get { return stampadatafine; }
            set { stampadatafine = value; OnPropertyChanged("StampaDataFine"); }
        }
        private int stampanumerofine;
        /// <summary>
        /// A value of 0 means no upper bound. A nonzero value drops every registration numbered
        /// above it, whatever its date.
        /// </summary>
        public int StampaNumeroFine
        {
            get { return stampanumerofine; }
            set { stampanumerofine = value; OnPropertyChanged("StampaNumeroFine"); }
        }
        private int stamparigofine;
        /// <summary>
        /// Applied only to the registration equal to StampaNumeroFine. CalcoloPeriodo does not set
        /// it, so with its default 0 and a nonzero StampaNumeroFine, every row above 0 of that
        /// registration is excluded.
        /// </summary>
        public int StampaRigoFine
        {
            get { return stamparigofine; }
            set { stamparigofine = value; OnPropertyChanged("StampaRigoFine"); }
        }
        private int stampapaginainiziale;
        public int StampaPaginaIniziale
        {
            get { return stampapaginainiziale; }
            set { stampapaginainiziale = value; OnPropertyChanged("StampaPaginaIniziale"); }
        }
        private int stamparigoiniziale;
        /// <summary>
        /// Progressive journal row given to the first printed line. The worker increments it once
        /// per line, so after a run it holds one past the last number assigned until CalcoloPeriodo
        /// resets it.
        /// </summary>
        public int StampaRigoIniziale
        {
            get { return stamparigoiniziale; }
            set { stamparigoiniziale = value; OnPropertyChanged("StampaRigoIniziale"); }
        }
        private decimal stampadareiniziale;
        /// <summary>
        /// Carried-forward debit total. It seeds the report's total row and is added to the run's
        /// sum in the definitive write-back.
        /// </summary>
        public decimal StampaDareIniziale
        {
            get { return stampadareiniziale; }
            set { stampadareiniziale = value; OnPropertyChanged("StampaDareIniziale"); }
        }
        private decimal stampaavereiniziale;
        public decimal StampaAvereIniziale
        {
            get { return stampaavereiniziale; }
            set { stampaavereiniziale = value; OnPropertyChanged("StampaAvereIniziale"); }
        }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatiposstampa;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoStampa
        {
            get { return listatiposstampa; }
            set { listatiposstampa = value; }
        }
        private Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); }
        }
        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }
        private Aziendedatiannuali datiannuali;
        public Aziendedatiannuali DatiAnnuali
        {
            get { return datiannuali; }
            set { datiannuali = value; OnPropertyChanged("DatiAnnuali"); }
        }
        private ObservableCollection<Aziendedatiannuali> listadatiannuali;
        public ObservableCollection<Aziendedatiannuali> ListaDatiAnnuali
        {
            get { return listadatiannuali; }
            set { listadatiannuali = value; OnPropertyChanged("ListaDatiAnnuali"); }
        }
        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }
        private ObservableCollection<Causalicontabili> listacausali;
        /// <summary>
        /// Every registration's causale must be in this list, because the worker looks it up with
        /// First. A missing entry throws inside the worker and comes back as e.Error.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausali
        {
            get { return listacausali; }
            set { listacausali = value; }
        }
        private ObservableCollection<ClientiFornitori> listaclientifornitori;
        /// <summary>
        /// Loaded once for the current company's StrutturaBilancio; ImpostaAzienda does not reload
        /// it.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori
        {
            get { return listaclientifornitori; }
            set { listaclientifornitori = value; }
        }
        private ObservableCollection<Pianoconti> listasottoconti;
        /// <summary>
        /// Chart accounts used to code and describe lines of type G.
        /// </summary>
        public ObservableCollection<Pianoconti> ListaSottoconti
        {
            get { return listasottoconti; }
            set { listasottoconti = value; }
        }
        private string calcolostampa;
        /// <summary>
        /// Progress log that the worker and both handlers append to, step by step, during a run.
        /// </summary>
        public string CalcoloStampa
        {
            get { return calcolostampa; }
            set { calcolostampa = value; OnPropertyChanged("CalcoloStampa"); }
        }
        private string tempoesecuzione;
        public string TempoEsecuzione
        {
            get { return tempoesecuzione; }
            set { tempoesecuzione = value; OnPropertyChanged("TempoEsecuzione"); }
        }
        private ObservableCollection<GiornaleBollato.Model.GiornaleBollato> listabollato;
        /// <summary>
        /// Replaced by a new instance at the start of each run and again after sorting, so bound
        /// views receive the new instance.
        /// </summary>
        public ObservableCollection<GiornaleBollato.Model.GiornaleBollato> ListaBollato
        {
            get { return listabollato; }
            set { listabollato = value; OnPropertyChanged("ListaBollato"); }
        }
        private ElsatixRepo diastarepo;
        /// <summary>
        /// Report object created by the most recent print that found lines.
        /// </summary>
        public ElsatixRepo Diastarepo
        {
            get { return diastarepo; }
            set { diastarepo = value; OnPropertyChanged("Diastarepo"); }
        }
        #endregion
        #region Default
        public event PropertyChangedEventHandler? PropertyChanged;
        #endregion
        #region Costruttori

        /// <summary>
        /// The order matters. AziendaCorrente must be loaded before ListaClientiFornitori (which
        /// uses its StrutturaBilancio) and before ImpostaAzienda. The cast of
        /// InfoGlobali.IdAziendaCorrente requires a current company id to be set already.
        /// </summary>
        public GiornaleBollatoVVM(GiornaleBollatoProvider provider)
        {
            this.provider = provider;
            ListaTipoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Stampa di prova" });
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Stampa definitiva" });
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "R", Descrizione = "Ristampa" });
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Ristampa di prova" });
            ListaCausali = ArchiviProvider.GetCausali(true);
            ListaAziende = RicercaAziendaProvider.GetAziende();
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente!);
            ListaClientiFornitori = ArchiviProvider.GetClientiFornitori((int)AziendaCorrente.StrutturaBilancio!);
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            swStampa = true;

            // A newly opened screen defaults to a trial print, which never writes anything back.
            StampaTipoStampa = "P";
            ImpostaAzienda();
        }
        #endregion

        #region Funzioni
        /// <summary>
        /// ListaDatiAnnuali must be loaded before StampaEsercizio is assigned, because the setter's
        /// CalcoloPeriodo searches that list for the year.
        /// </summary>
        public void ImpostaAzienda()
        {
            InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
            ListaAttivita = provider.CaricaAttivita();
            ListaDatiAnnuali = provider.GetDatiAnnuali();
            StampaEsercizio = CalcoloEsercizio();
        }
  
        private int CalcoloEsercizio()
        {
            // A null or 0 EsercizioCorrente falls back to the current calendar year; otherwise the
            // stored year is used as is. Either way the result is nonzero in practice, so the
            // StampaEsercizio setter always triggers CalcoloPeriodo.
            if (IsNullOrZero(AziendaCorrente.EsercizioCorrente))
                return DateTime.Now.Year;
            else
                return (int)AziendaCorrente.EsercizioCorrente;
        }

        /// <summary>
        /// Fills the print window for StampaEsercizio. Each stored "last" value (number, page, row)
        /// becomes bridator successor, and null or zero means start at 1. A year with no annual data
        /// gets an empty record, so the calendar-year bounds and defaults apply.
        /// </summary>
        private void CalcoloPeriodo()
        {
            DateTime dtInizio = new DateTime();
            DateTime dtFine = new DateTime();
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(StampaEsercizio, ref dtInizio, ref dtFine, false);
            // Matches on Anno; if several records share the year, the first one wins.
            DatiAnnuali = ListaDatiAnnuali.FirstOrDefault(x => x.Anno == StampaEsercizio);
            if (DatiAnnuali == null) DatiAnnuali = new Aziendedatiannuali();
            // The start date is the stored date itself, not the day after. That day is read again,
            // and the worker drops its registrations numbered below StampaNumeroInizio. For
            // example, a stored number of 57 gives a start of 58, so numbers 1 to 57 on that date
            // are skipped and 58 onward are kept.
            if (DatiAnnuali.GiornaleBollatoDataRegistrazione != null)
                StampaDataInizio = (DateTime)DatiAnnuali.GiornaleBollatoDataRegistrazione;
            else
                StampaDataInizio = dtInizio;
            if (IsNullOrZero(DatiAnnuali.GiornaleBollatoNumeroRegistrazione))
                StampaNumeroInizio = 1;
            else
                StampaNumeroInizio = (int)DatiAnnuali.GiornaleBollatoNumeroRegistrazione + 1;
            StampaRigoIniziale = 0;
            // The end is always the computed end of the year, whatever the annual data holds.
            StampaDataFine = dtFine;
            // For example, a stored page of 40 gives a first page of 41, and a stored row of 1200
            // gives a first row of 1201.
            if (IsNullOrZero(DatiAnnuali.GiornaleBollatoPagina))
                StampaPaginaIniziale = 1;
            else
                StampaPaginaIniziale = (int)DatiAnnuali.GiornaleBollatoPagina + 1;
            if (IsNullOrZero(DatiAnnuali.GiornaleBollatoRigo))
                StampaRigoIniziale = 1;
            else
                StampaRigoIniziale = (int)DatiAnnuali.GiornaleBollatoRigo + 1;
            // Totals are carried forward unchanged, not incremented as the counters above are.
            if (IsNullOrZero(DatiAnnuali.GiornaleBollatoDare))
                StampaDareIniziale = 0;
            else
                StampaDareIniziale = (decimal)DatiAnnuali.GiornaleBollatoDare;
            if (IsNullOrZero(DatiAnnuali.GiornaleBollatoAvere))
                StampaAvereIniziale = 0;
            else
                StampaAvereIniziale = (decimal)DatiAnnuali.GiornaleBollatoAvere;
        }
        #endregion

        #region Funzioni base
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        internal void Stampa()
        {
           // Printing is just the calculation; the report and write-back happen in its completion
           // handler.
           InizioCalcolo();
        }
        internal void InizioCalcolo()
        { 
            swStampa = false;
            BackgroundWorker backgroundWorker = new BackgroundWorker();
            backgroundWorker.DoWork += new DoWorkEventHandler(CalcoloStampaBollato);
            backgroundWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineCalcoloStampaBollato);
            // RunWorkerAsync returns at once. FineCalcoloStampaBollato runs after DoWork ends, on
            // the calling thread's synchronization context when one exists.
            backgroundWorker.RunWorkerAsync();
        }
        /// <summary>
        /// Runs on the worker thread for both printing and unlocking. It reads registrations in the
        /// date window, filters them at registration level and then at line level, builds one
        /// output line per surviving account line, sorts the lines and numbers them.
        /// </summary>
        private void CalcoloStampaBollato(object? sender, DoWorkEventArgs e)
        {
            Stopwatch stopWatch = new Stopwatch();
            stopWatch.Start();
            ObservableCollection<Primanota> pnlist = new ObservableCollection<Primanota>();
            bool swPrimanotaConti;
            GiornaleBollato.Model.GiornaleBollato lineabollato;
            ListaBollato = new ObservableCollection<GiornaleBollato.Model.GiornaleBollato>();
            CalcoloStampa = string.Empty;
            CalcoloStampa += "Lettura dati" + Environment.NewLine;
            // Registrations are read between StampaDataInizio and StampaDataFine. The number
            // filters below are applied here in memory.
            pnlist = LibreriaContabilita.MovimentiContabili.GetListaPNBollato(StampaDataInizio, StampaDataFine,1,999999);
            
            CalcoloStampa += "Preparazione dati" + Environment.NewLine;
            foreach (Primanota item in pnlist)
            {
                bool swaggiorna = true;
                // Registration-level filters: on the start date, numbers below StampaNumeroInizio
                // are dropped; on any date, numbers above a nonzero StampaNumeroFine are dropped.
                if (StampaNumeroInizio != 0 && item.DataRegistrazione == StampaDataInizio && item.NumeroRegistrazione < StampaNumeroInizio)
                    swaggiorna = false;
                if (StampaNumeroFine != 0 && item.NumeroRegistrazione > StampaNumeroFine)
                    swaggiorna = false;
                Causalicontabili rigocausale = ListaCausali.First(x => x.Id == item.IdCausaleContabile);
                bool? swStampaBollatoCausale = rigocausale.swStampaBollato;
                bool swstamparriferimenti = false;
                // Only causali whose swStampaBollato is true are printed; both false and null drop
                // the registration.
                switch (swStampaBollatoCausale)
                {
                    case true:
                        break;
                    default:
                        swaggiorna = false;
                        break;
                }
                if (swaggiorna)
                {
                    // Reset for each registration, so that protocol and document date attach only
                    // to its first emitted line.
                    swstamparriferimenti = false;
                    foreach (Primanotaconti itemm in item.ListaConti)
                    {
                        swPrimanotaConti = true;
                        // P and D leave out lines that already have a journal number, so they
                        // print only lines not yet printed. R and M keep those lines.
                        switch (StampaTipoStampa)
                        {
                            case "P":
                            case "D":
                                if (!IsNullOrZero(itemm.NumeroGiornaleBollato))
                                    swPrimanotaConti = false;
                                break;
                            case "R":
                                break;
                            case "M":
                                break;
                            default:
                                break;
                        }
                        // Row bounds cut only the boundary registrations: rows before
                        // StampaRigoInizio in the first, and rows after StampaRigoFine in the
                        // last.
                        if (StampaNumeroInizio != 0 && item.NumeroRegistrazione == StampaNumeroInizio && itemm.Rigo< StampaRigoInizio)
                            swPrimanotaConti = false;
                        if (StampaNumeroFine != 0 && item.NumeroRegistrazione == StampaNumeroFine && itemm.Rigo > StampaRigoFine)
                            swPrimanotaConti = false;
                        // Lines without an account id are never printed.
                        if (IsNullOrZero(itemm.IdScheda))
                            swPrimanotaConti = false;
                        if (swPrimanotaConti)
                        {
                            lineabollato = new GiornaleBollato.Model.GiornaleBollato();
                            lineabollato.IdPrimaNota = item.Id;
                            lineabollato.IdPrimaNotaConto = itemm.Id;
                            lineabollato.Esercizio = item.Esercizio;
                            // The activity code is formatted to two digits, so 3 becomes "03".
                            // First throws if the activity is not in ListaAttivita.
                            lineabollato.Attivita = ListaAttivita.First(x => x.Id == item.IdAttivita).Codice.ToString("00");
                            lineabollato.DataRegistrazione = item.DataRegistrazione;
                            lineabollato.NumeroRegistrazione = item.NumeroRegistrazione;
                            lineabollato.NumeroRigo = itemm.Rigo;
                            lineabollato.DescrizioneCausale = "*** " + rigocausale.Descrizione;
                            lineabollato.DescrizioneRegistrazione = item.DescrizioneRegistrazione;
                            // This value is temporary; the numbering pass after sorting overwrites
                            // RigoBollato on every line.
                            if (!IsNullOrZero(itemm.NumeroGiornaleBollato))
                                lineabollato.RigoBollato= ((int)itemm.NumeroGiornaleBollato).ToString("000000");
                            // When the causale asks for references, only the first eligible line
                            // of the registration gets Protocollo and DataDocumento.
                            switch (rigocausale.swStampaRiferimentiBollato)
                            {
                                case true:
                                    if (!swstamparriferimenti)
                                    {
                                        lineabollato.Protocollo = item.Protocollo;
                                        lineabollato.DataDocumento = item.DataDocumento;
                                        swstamparriferimenti = true;
                                    }
                                    break;
                            }
                            lineabollato.TipoConto = itemm.TipoConto;
                            // For C, F and S, the code comes from the client/supplier list and the
                            // name from the personal-data record in force on the registration
                            // date. For G, both come from the chart. Any other type leaves
                            // Sottoconto and its description unset.
                            switch (itemm.TipoConto)
                            {
                                case "C":
                                case "F":
                                case "S":
                                    lineabollato.Sottoconto = ListaClientiFornitori.First(x => x.Id == itemm.IdScheda).Codice.ToString("000000");
                                    Anagraficacorrente datianagrafici= GestioneAnagraficaProvider.CercaStoricoAnagrafica(ListaClientiFornitori.First(x => x.Id == itemm.IdScheda).IdAnagrafica, item.DataRegistrazione);
                                    lineabollato.DescrizioneSottoconto = datianagrafici.RagionprineVane;
                                    break;
                                case "G":
                                    lineabollato.Sottoconto = ((int)ListaSottoconti.First(x => x.Id == itemm.IdScheda).Codice).ToString("000000");
                                    lineabollato.DescrizioneSottoconto = ListaSottoconti.First(x => x.Id == itemm.IdScheda).Descrizione;
                                    break;
                            }
                            lineabollato.Dare = itemm.ImportoDare;
                            lineabollato.Avere = itemm.ImportoAvere;
                            ListaBollato.Add(lineabollato);
                        }
                    }
                }
            }
            CalcoloStampa += "Ordinamento dati" + Environment.NewLine;
            // The sort fixes the order in which progressive numbers are given: date, registration
            // number, registration id (which separates registrations sharing a date and number),
            // then row.
            ListaBollato = new ObservableCollection<GiornaleBollato.Model.GiornaleBollato>(ListaBollato.OrderBy(d=>d.DataRegistrazione).ThenBy(n=>n.NumeroRegistrazione).ThenBy(i=>i.IdPrimaNota).ThenBy(r=>r.NumeroRigo));
            CalcoloStampa += "Assegnazione progressivo" + Environment.NewLine;
            // For example, with StampaRigoIniziale at 1201 and three lines, the lines get 001201,
            // 001202 and 001203, and the property ends at 1204.
            foreach (GiornaleBollato.Model.GiornaleBollato item in ListaBollato)
            {
                item.RigoBollato = StampaRigoIniziale.ToString("000000");
                StampaRigoIniziale++;
            }
            TempoEsecuzione = string.Format("{0:D2}:{1:D2}:{2:D2}", stopWatch.Elapsed.Hours, stopWatch.Elapsed.Minutes, stopWatch.Elapsed.Seconds);
            stopWatch.Stop();
        }
        /// <summary>
        /// Runs when the print calculation completes. It builds report parameters and totals, shows
        /// the report, and for D or R stores the final page count and totals.
        /// </summary>
        private void FineCalcoloStampaBollato(object? sender, RunWorkerCompletedEventArgs e)
        {
            // A worker exception is rethrown here, before any report or write-back, and swStampa
            // stays false.
            if (e.Error != null)
            {
                throw e.Error;
            }
            // The header parameters come from the company's personal-data record; the counters and
            // carried-forward totals come from the window.
            AnagraficaStampe anagr=GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente!.IdAnagrafica);
            List<ParametriReport> parametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVane";
            par.Valore = anagr.RagionprineVane;
            parametri.Add(par);
            par = new ParametriReport();
            par.Nome = "Indirizzo";
            par.Valore = anagr.Indirizzo;
            parametri.Add(par);
            par = new ParametriReport();
            par.Nome = "Localita";
            par.Valore = anagr.Localita;
            parametri.Add(par);
            par = new ParametriReport();
            par.Nome = "Esercizio";
            par.Valore = StampaEsercizio.ToString("0000");
            parametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PaginaIniziale";
            par.Valore = StampaPaginaIniziale.ToString();
            parametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PartitaIva";
            par.Valore = anagr.PartitaIva;
            parametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CodiceFiscale";
            par.Valore = anagr.CodiceFiscale;
            parametri.Add(par);
            par = new ParametriReport();
            par.Nome = "RiportoAvere";
            par.Valore = StampaAvereIniziale.ToString();
            parametri.Add(par);
            par = new ParametriReport();
            par.Nome = "RiportoDare";
            par.Valore = StampaDareIniziale.ToString();
            parametri.Add(par);
            // For D or R, an empty period still gets one placeholder line, so the non-empty branch
            // below prints a page stating there were no movements. P and M only log the message.
            if (ListaBollato.Count() == 0 && (StampaTipoStampa == "D" || StampaTipoStampa == "R"))
            {
                GiornaleBollato.Model.GiornaleBollato lineabollato = new GiornaleBollato.Model.GiornaleBollato();
                lineabollato.Esercizio = StampaEsercizio;
                lineabollato.DescrizioneSottoconto = "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString();
                ListaBollato.Add(lineabollato);
            }
            ObservableCollection<TotaliGiornaleBollato> totali = new ObservableCollection<TotaliGiornaleBollato>();
            // A single total row that starts from the carried-forward totals and adds every line's
            // debit and credit.
            var totolike = new TotaliGiornaleBollato();
            totolike.Descrizione = "A   R I P O R T A R E";
            totolike.TotaleDare = StampaDareIniziale;
            totolike.TotaleAvere = StampaAvereIniziale;
            foreach (var item in ListaBollato)
            {
                totolike.TotaleDare = AggiungiValore(totolike.TotaleDare, item.Dare);
                totolike.TotaleAvere = AggiungiValore(totolike.TotaleAvere, item.Avere);
            }
            totali.Add(totolike);
            if (ListaBollato.Count() == 0)
                CalcoloStampa += "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString();
            else
            {
                int npag = 0;
                List<object> multilista = new List<object>();
                multilista.Add(ListaBollato);
                multilista.Add(totali);
                Diastarepo = new ElsatixRepo("GiornaleBollato", multilista, "GiornaleBollato.rdlc",parametri, true);
                // D and R block on a modal dialog that fills npag with the page count. P and M
                // show the report without blocking, and npag stays 0.
                if (StampaTipoStampa == "D" || StampaTipoStampa == "R")
                    Diastarepo.ShowDialog(ref npag);
                else
                    Diastarepo.Show();
                if (StampaTipoStampa=="D" || StampaTipoStampa == "R")
                {
                    CalcoloStampa += "Aggiornamento Dati";
                    // Converts the count into the last page used. For example, 12 pages printed
                    // from page 41 store 52.
                    npag += StampaPaginaIniziale-1;
                    // Sum skips null amounts, and the carried-forward totals are added to the
                    // run's sums.
                    decimal totaledare = StampaDareIniziale+(decimal)ListaBollato.Sum(x => x.Dare);
                    decimal totaleavere = StampaAvereIniziale+(decimal)ListaBollato.Sum(x => x.Avere);
                    provider.AggiornaPrimaNotaConti("A", ListaBollato, StampaEsercizio, totaledare, totaleavere, npag);
                }
                // Runs for every mode once lines exist, so the window and StampaRigoIniziale are
                // reset from the stored data even after a trial print.
                ListaDatiAnnuali = provider.GetDatiAnnuali();
                CalcoloPeriodo();
            }
            swStampa = true;
        }
        /// <summary>
        /// Uses the same worker and filters as printing. With P or D, lines already numbered are
        /// excluded, so only R or M selects lines that were printed before.
        /// </summary>
        internal void Sblocco()
        {
            swStampa = false;
            BackgroundWorker backgroundWorker = new BackgroundWorker();
            backgroundWorker.DoWork += new DoWorkEventHandler(CalcoloStampaBollato);
            backgroundWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineSbloccoStampaBollato);
            backgroundWorker.RunWorkerAsync();
        }
        /// <summary>
        /// Runs when the unlock calculation completes. It sends the selected lines to the provider
        /// with the "Z" code, then reloads the annual data and recalculates the window.
        /// </summary>
        private void FineSbloccoStampaBollato(object? sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            if (ListaBollato.Count() == 0)
                CalcoloStampa += "*** NON VI SONO MOVIMENTI NEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString() + Environment.NewLine;
            else
            {
                CalcoloStampa += "Aggiornamento Dati";
                int npag = 0;
                // Unlike printing, these totals cover only the selected lines, without the
                // carried-forward amounts.
                decimal totdare = ListaBollato.Sum(x => x.Dare)!.Value;
                decimal totaver = ListaBollato.Sum(x => x.Avere)!.Value;
                provider.AggiornaPrimaNotaConti("Z", ListaBollato, StampaEsercizio, totdare, totaver, npag);
                ListaDatiAnnuali = provider.GetDatiAnnuali();
                CalcoloPeriodo();
                CalcoloStampa += "*** SBLOCCO MOVIMENTI DEL PERIODO " + StampaDataInizio.ToShortDateString() + " - " + StampaDataFine.ToShortDateString() + Environment.NewLine;
                // The page count is passed as 0, so the user is asked to correct the last page
                // used by hand.
                MessageBox.Show("Modificare ultima pagina utilizzata",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK, MessageBoxImage.Information);
            }
            swStampa = true;
        }
    }
}
