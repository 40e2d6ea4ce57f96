/*
 * Drives the year-end closing and reopening of a company's accounts for a WPF view by writing
 * journal entries (Primanota headers with Primanotaconti rows) for each activity of the selected
 * company. Choosing a company loads its activities and sets the year to close to one before the
 * company's current year. That in turn fixes the closing date and the opening date the day after,
 * and warns when an activity lacks year data. CreaCommand runs the work on a BackgroundWorker: for
 * each activity it computes account balances, works out and books the profit or loss, writes
 * closing and opening entries group by group, and then transfers accruals and deferrals. The
 * helpers share per-activity state held in properties (AttivitaCorrente, DatiAnnualeChiusura,
 * DatiAnnualeApertura, Saldi and the Dare/Avere totals), so they run in the order CalcoloSaldi,
 * UtilePerdita, ChiusuraAperturaConti.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Collections.Generic;
using ChiusuraEsercizio.Model;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using Libreria;
using System.Windows.Controls;
using ChiusuraEsercizio.DataAccess;
using LibreriaContabilita.DataAccess;
using MovimentiContabili = LibreriaContabilita.MovimentiContabili;
using System.Windows.Media;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita.PianoConti;

namespace ChiusuraEsercizio.VVModel
{
    /// <summary>
    /// ViewModel principale
    /// </summary>
    public class ChiusuraEsercizioVVM : INotifyPropertyChanged
    {
        #region Variabili
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access for activities: LeggiAttivita loads the company's activities through it, and
        /// AggiornaAttivita sets or clears the closing and opening flags on a year record.
        /// </summary>
        private ChiusuraEsercizioProvider provider;
        public UCChiusuraEsercizio UCCE;
        #endregion
        #region Proprietà
        private Aziende aziendacorrente;
        /// <summary>
        /// Setting a non-null company reloads ListaAttivita and resets EsercizioCorrente, which
        /// cascades into ImpostaEsercizio. The setter does not compare with the old value, so
        /// assigning the same company reloads again. Setting null only notifies.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                {
                    if (aziendacorrente != null) ImpostaAzienda();
                }
            }
        }

        private int eserciziocorrente;
        /// <summary>
        /// Year being closed; opening entries go to this year plus one. Any nonzero assignment
        /// recomputes DataChiusura and DataApertura and may show the missing-data warnings, while
        /// zero skips that step.
        /// </summary>
        public int EsercizioCorrente
        {
            get { return eserciziocorrente; }
            set
            {
                eserciziocorrente = value;
                OnPropertyChanged("EsercizioCorrente");
                if (eserciziocorrente != 0) ImpostaEsercizio();
            }
        }

        private string tipochiusura;
        /// <summary>
        /// Holds a Codice from ListaTipoChiusura. "T" runs both halves. "E" and "C" run only the
        /// closing half, the result entry and the accrual transfer. "P" and "A" run only the
        /// opening half. The cancel path checks the same codes.
        /// </summary>
        public string TipoChiusura
        {
            get { return tipochiusura; }
            set
            {
                tipochiusura = value;
                OnPropertyChanged("TipoChiusura");
            }
        }

        /// <summary>
        /// Passed as a flag to MovimentiContabili.CalcoloSaldi each time balances are computed; the
        /// constructor starts it at false.
        /// </summary>
        private bool swchiusuracc;
        public bool swChiusuraCC
        {
            get { return swchiusuracc; }
            set
            {
                swchiusuracc = value;
                OnPropertyChanged("swChiusuraCC");
            }
        }

        private DateTime datachiusura;
        /// <summary>
        /// End date of the closing year as returned by CalcoloPeriodoSolare. The result entry and
        /// all closing entries are dated on it.
        /// </summary>
        public DateTime DataChiusura
        {
            get { return datachiusura; }
            set
            {
                datachiusura = value;
                OnPropertyChanged("DataChiusura");
            }
        }

        private Causalicontabili causalepp;
        /// <summary>
        /// Closing causal for the "E" group. As with CausaleBC and CausaleBA, rows 1 and 2 of its
        /// accounting model give the counter accounts that balance each closing or opening entry.
        /// </summary>
        public Causalicontabili CausalePP
        {
            get { return causalepp; }
            set
            {
                causalepp = value;
                OnPropertyChanged("CausalePP");
            }
        }

        private Causalicontabili causaleut;
        public Causalicontabili CausaleUT
        {
            get { return causaleut; }
            set
            {
                causaleut = value;
                OnPropertyChanged("CausaleUT");
            }
        }

        private Causalicontabili causalepe;
        /// <summary>
        /// Used for the result entry when RisultatoEsercizio is negative (a loss); CausaleUT is
        /// used otherwise.
        /// </summary>
        public Causalicontabili CausalePE
        {
            get { return causalepe; }
            set
            {
                causalepe = value;
                OnPropertyChanged("CausalePE");
            }
        }

        private Causalicontabili causalebc;
        /// <summary>
        /// Closing causal for the P, O, C, F and S groups.
        /// </summary>
        public Causalicontabili CausaleBC
        {
            get { return causalebc; }
            set
            {
                causalebc = value;
                OnPropertyChanged("CausaleBC");
            }
        }

        private DateTime dataapertura;
        /// <summary>
        /// Set by ImpostaEsercizio to the day after DataChiusura; opening entries, accrual
        /// transfers and the cancel search for accrual entries use it. Example: a closing date of
        /// 31/12/2023 gives 01/01/2024.
        /// </summary>
        public DateTime DataApertura
        {
            get { return dataapertura; }
            set
            {
                dataapertura = value;
                OnPropertyChanged("DataApertura");
            }
        }

        private Causalicontabili causaleba;
        /// <summary>
        /// Causal used for every opening entry.
        /// </summary>
        public Causalicontabili CausaleBA
        {
            get { return causaleba; }
            set
            {
                causaleba = value;
                OnPropertyChanged("CausaleBA");
            }
        }

        private decimal risultatoesercizio;
        /// <summary>
        /// Holds the net result after UtilePerdita flips its sign, negative for a loss. The setter
        /// also raises ColoreRisultatoFore so a bound foreground refreshes with it.
        /// </summary>
        public decimal RisultatoEsercizio
        {
            get { return risultatoesercizio; }
            set
            {
                risultatoesercizio = value;
                OnPropertyChanged("RisultatoEsercizio");
                OnPropertyChanged("ColoreRisultatoFore");
            }
        }

        private Brush colorerisultatofore;
        /// <summary>
        /// The getter derives the brush from RisultatoEsercizio alone: white for zero or a profit,
        /// red for a loss.
        /// </summary>
        public Brush ColoreRisultatoFore
        {
            get
            {
                if (RisultatoEsercizio >= 0)
                    return Brushes.White;
                else
                    return Brushes.Red;
            }
            set
            {
                colorerisultatofore = value;
                OnPropertyChanged("ColoreRisultatoFore");
            }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        public ObservableCollection<ClientiFornitori> ListaClifor { get; set; }

        /// <summary>
        /// Static, so it is shared by every instance and replaced by each constructor; used to find
        /// the description of "G" accounts while closing.
        /// </summary>
        public static ObservableCollection<Pianoconti> ListaSottoconti { get; set; }

        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }

        /// <summary>
        /// Subsets of ListaCausali by TipoCausale code, built once in the constructor. Each one
        /// feeds the matching Causale property, whose default is the first item, or null when the
        /// subset is empty.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausaliPP { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausaliUT { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausaliPE { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausaliBC { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausaliBA { get; set; }

        /// <summary>
        /// The five closing types offered to the view; their codes are the values TipoChiusura is
        /// compared against.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoChiusura { get; set; }

        private string lblrisultato;
        public string lblRisultato
        {
            get { return lblrisultato; }
            set
            {
                lblrisultato = value;
                OnPropertyChanged("lblRisultato");
            }
        }

        /// <summary>
        /// Saldi di un PN
        /// </summary>
        private ObservableCollection<SaldiContabili> saldi;
        /// <summary>
        /// Balances of the current activity for the closing year, replaced by each CalcoloSaldi
        /// call; UtilePerdita and ChiusuraAperturaConti read them.
        /// </summary>
        public ObservableCollection<SaldiContabili> Saldi
        {
            get { return saldi; }
            set
            {
                saldi = value;
                OnPropertyChanged("Saldi");
            }
        }

        private decimal darechiusura;
        /// <summary>
        /// DareChiusura, AvereChiusura and SaldoChiusura, and the three Apertura counterparts, are
        /// running totals reset once at the start of CreaNuovoEsercizio. They therefore accumulate
        /// over all activities processed in one run, and each Saldo is recomputed as Dare minus
        /// Avere.
        /// </summary>
        public decimal DareChiusura
        {
            get { return darechiusura; }
            set
            {
                darechiusura = value;
                OnPropertyChanged("DareChiusura");
            }
        }
        private decimal averechiusura;
        public decimal AvereChiusura
        {
            get { return averechiusura; }
            set
            {
                averechiusura = value;
                OnPropertyChanged("AvereChiusura");
            }
        }
        private decimal saldochiusura;
        public decimal SaldoChiusura
        {
            get { return saldochiusura; }
            set
            {
                saldochiusura = value;
                OnPropertyChanged("SaldoChiusura");
            }
        }
        private decimal dareapertura;
        public decimal DareApertura
        {
            get { return dareapertura; }
            set
            {
                dareapertura = value;
                OnPropertyChanged("DareApertura");
            }
        }
        private decimal avereapertura;
        public decimal AvereApertura
        {
            get { return avereapertura; }
            set
            {
                avereapertura = value;
                OnPropertyChanged("AvereApertura");
            }
        }
        private decimal saldoapertura;
        public decimal SaldoApertura
        {
            get { return saldoapertura; }
            set
            {
                saldoapertura = value;
                OnPropertyChanged("SaldoApertura");
            }
        }


        private Aziendeattivita attivitacorrente;
        /// <summary>
        /// Activity being processed; set by the loops in CreaNuovoEsercizio and
        /// CancellaChiusuraApertura and read by the balance, header and cancel helpers.
        /// </summary>
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        private Aziendeattivitadatiannuali datiannualeapertura;
        /// <summary>
        /// Year record for EsercizioCorrente plus one; its Id is where the opening flag is written.
        /// </summary>
        public Aziendeattivitadatiannuali DatiAnnualeApertura
        {
            get { return datiannualeapertura; }
            set
            {
                datiannualeapertura = value;
                OnPropertyChanged("DatiAnnualeApertura");
            }
        }

        private Aziendeattivitadatiannuali datiannualechiusura;
        /// <summary>
        /// Year record for EsercizioCorrente. Its ChiusuraEffettuata decides whether a previous
        /// closing must be deleted, and its Id receives the closing flag.
        /// </summary>
        public Aziendeattivitadatiannuali DatiAnnualeChiusura
        {
            get { return datiannualechiusura; }
            set
            {
                datiannualechiusura = value;
                OnPropertyChanged("DatiAnnualeChiusura");
            }
        }

        private string descrizionesottoconto;
        /// <summary>
        /// Set for each balance written while closing, from ListaSottoconti for "G" accounts and
        /// from ListaClifor for the others; First throws if the account is not in those lists.
        /// </summary>
        public string DescrizioneSottoconto
        {
            get { return descrizionesottoconto; }
            set
            {
                descrizionesottoconto = value;
                OnPropertyChanged("DescrizioneSottoconto");
            }
        }

        private Causalicontabili causalerr;
        /// <summary>
        /// First causal with TipoCausale "RR", looked up again by both the accrual transfer and the
        /// cancel path.
        /// </summary>
        public Causalicontabili CausaleRR
        {
            get { return causalerr; }
            set
            {
                causalerr = value;
                OnPropertyChanged("CausaleRR");
            }
        }

        private Modellicontabili modellorr;
        /// <summary>
        /// Accounting model of CausaleRR; its rows tagged R1 to R4 give the account for each kind
        /// of accrual or deferral.
        /// </summary>
        public Modellicontabili ModelloRR
        {
            get { return modellorr; }
            set
            {
                modellorr = value;
                OnPropertyChanged("ModelloRR");
            }
        }
        #endregion
        #region Comandi
        /// <summary>
        /// Runs CreaNuovoEsercizio, and can execute only while AbilitaNuovoEsercizioCommand returns
        /// true.
        /// </summary>
        public DelegateCommand CreaCommand { get; private set; }
        #endregion
        #region Costruttori
        /// <summary>
        /// Order matters here. provider must be stored before AziendaCorrente is assigned, because
        /// that setter loads activities through it and sets the year. ListaClifor comes after,
        /// since it needs the company's StrutturaBilancio.
        /// </summary>
        public ChiusuraEsercizioVVM(ChiusuraEsercizioProvider provider)
        {
            this.provider = provider;
            ListaTipoChiusura = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoChiusura.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Completa" });
            ListaTipoChiusura.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Economica" });
            ListaTipoChiusura.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Patrimoniale" });
            ListaTipoChiusura.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Solo apertura" });
            ListaTipoChiusura.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Solo chiusura" });
            ListaCausali = ArchiviProvider.GetCausali(false);
            ListaAziende = RicercaAziendaProvider.GetAziende();
            ListaCausaliPP = new ObservableCollection<Causalicontabili>(ListaCausali.Where(x => x.TipoCausale == "PP"));
            ListaCausaliUT = new ObservableCollection<Causalicontabili>(ListaCausali.Where(x => x.TipoCausale == "UT"));
            ListaCausaliPE = new ObservableCollection<Causalicontabili>(ListaCausali.Where(x => x.TipoCausale == "PE"));
            ListaCausaliBC = new ObservableCollection<Causalicontabili>(ListaCausali.Where(x => x.TipoCausale == "BC"));
            ListaCausaliBA = new ObservableCollection<Causalicontabili>(ListaCausali.Where(x => x.TipoCausale == "BA"));
            // First throws when no company has the global current Id; the assignment triggers
            // ImpostaAzienda.
            AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
            ListaClifor = ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.ToInt());
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            // Defaults: full closing ("T"), flag off, first causal of each type and zero result.
            TipoChiusura = "T";
            swChiusuraCC = false;
            CausalePP = ListaCausaliPP.FirstOrDefault();
            CausaleUT = ListaCausaliUT.FirstOrDefault();
            CausalePE = ListaCausaliPE.FirstOrDefault();
            CausaleBC = ListaCausaliBC.FirstOrDefault();
            CausaleBA = ListaCausaliBA.FirstOrDefault();
            RisultatoEsercizio = 0;
            CreaCommand = new DelegateCommand(o => CreaNuovoEsercizio(), o => AbilitaNuovoEsercizioCommand());
        }
        #endregion
        #region EventiBinding
        /// <summary>
        /// Activities are loaded before the year is set because the year setter checks every
        /// activity's ListaEsercizi. The year to close is the company's current year minus one, so
        /// 2024 gives 2023; with no current year, the calendar year minus one is used.
        /// </summary>
        private void ImpostaAzienda()
        {
            LeggiAttivita();
            if (AziendaCorrente.EsercizioCorrente.IsNullOrZero())
                EsercizioCorrente = DateTime.Now.Year - 1;
            else
                EsercizioCorrente = (int)AziendaCorrente.EsercizioCorrente.Value - 1;

        }

        /// <summary>
        /// CalcoloPeriodoSolare fills the two dates through ref with its last argument false, while
        /// CalcoloSaldi calls it with true. Each check shows its warning at most once, however many
        /// activities lack the year: one warning for the closing year, one for the following year.
        /// </summary>
        private void ImpostaEsercizio()
        {
            DateTime dtinizioesercizio = new DateTime();
            DateTime dtfineesercizio = new DateTime();
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(EsercizioCorrente, ref dtinizioesercizio, ref dtfineesercizio,false);
            DataChiusura = dtfineesercizio;
            DataApertura = dtfineesercizio.AddDays(1);
            bool sw = true;
            foreach (var x in ListaAttivita)
                if (x.ListaEsercizi.Where(z=>z.Anno == EsercizioCorrente).Count() == 0) sw = false;
            if (sw == false)
                MessageBox.Show("Mancano dati esercizio di chiusura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            sw = true;
            foreach (var x in ListaAttivita)
                if (x.ListaEsercizi.Where(z => z.Anno == EsercizioCorrente + 1).Count() == 0) sw = false;
            if (sw == false)
                MessageBox.Show("Mancano dati esercizio di apertura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        }

        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
        }

        /// <summary>
        /// Enabled only when a company is selected and the year is at least 2002.
        /// </summary>
        private bool AbilitaNuovoEsercizioCommand()
        {
            bool sw = true;
            if (AziendaCorrente == null) sw = false;
            if (EsercizioCorrente < 2002) sw = false;
            return sw;
        }

        /// <summary>
        /// The work runs on a BackgroundWorker. DoWork is bound to the overload that takes
        /// DoWorkEventArgs, and completion goes to FineCreaNuovoEsercizio.
        /// </summary>
        internal void CreaNuovoEsercizio()
        {
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += CreaNuovoEsercizio;
            bw.RunWorkerCompleted += FineCreaNuovoEsercizio;
            bw.RunWorkerAsync();
        }

        /// <summary>
        /// For each activity, the method skips it with messages when either year record is missing.
        /// If the closing was already done, it asks to delete it first. It then computes balances
        /// and, only if UtilePerdita returns true, writes the closing and opening entries.
        /// </summary>
        private void CreaNuovoEsercizio(object sender, DoWorkEventArgs e)
        {
            bool sw = true;
            DareChiusura = 0;
            AvereChiusura = 0;
            SaldoChiusura = 0;
            DareApertura = 0;
            AvereApertura = 0;
            SaldoApertura = 0;
            foreach (var x in ListaAttivita)
            {
                AttivitaCorrente = x;
                DatiAnnualeChiusura = x.ListaEsercizi.FirstOrDefault(x => x.Anno == EsercizioCorrente);
                DatiAnnualeApertura = x.ListaEsercizi.FirstOrDefault(x => x.Anno == EsercizioCorrente + 1);
                // A missing record shows a message for each absent year and moves on to the next
                // activity.
                if (DatiAnnualeChiusura == null || DatiAnnualeApertura == null)
                {
                    if (DatiAnnualeChiusura == null)
                        MessageBox.Show("Per l'attività " + x.Descrizione + "mancano dati chiusura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    if (DatiAnnualeApertura == null)
                        MessageBox.Show("Per l'attività " + x.Descrizione + "mancano dati apertura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    continue;
                }
                else
                {
                    if (DatiAnnualeChiusura.ChiusuraEffettuata == true)
                    {
                        // Deleting uses the current TipoChiusura, so only the halves selected now
                        // are removed before they are rewritten.
                        if (MessageBox.Show(x.Descrizione + " chiusura già effettuata. La cancello", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            CancellaChiusuraAperturaAttivita();
                        else
                            sw = false;
                    }
                    if (sw==true)
                    {
                        // UtilePerdita may book the result entry; ChiusuraAperturaConti then calls
                        // CalcoloSaldi again before writing.
                        CalcoloSaldi();
                        if (UtilePerdita())
                            ChiusuraAperturaConti();
                    }
                }
            }
        }

        private void FineCreaNuovoEsercizio(object sender, RunWorkerCompletedEventArgs e)
        {
            // Any exception thrown inside the worker is rethrown here instead of staying only in
            // the completion arguments.
            if (e.Error != null) throw e.Error;
        }

        /// <summary>
        /// Sums balances by TipoSottoconto, split into the positive and negative parts of "E", "P"
        /// and "O". Example: "E" balances +800 and -100 give costi 800, storno 100 and a result of
        /// 700, while "P" +500 and "O" +200 give ricext 700, equal in size, so there is no
        /// imbalance warning. Because costi exceeds storno the label reads loss, and the sign flip
        /// leaves -700, which makes RegistraRisultato pick CausalePE. The method returns false only
        /// when the user declines the confirmation, and a zero result writes no entry.
        /// </summary>
        private bool UtilePerdita()
        {
            bool sw = true;
            decimal costi = Saldi.Where(x => x.TipoSottoconto == "E" && x.Saldo > 0).Sum(i => i.Saldo);
            decimal storno = Math.Abs(Saldi.Where(x => x.TipoSottoconto == "E" && x.Saldo < 0).Sum(i => i.Saldo));
            decimal ricavi = Saldi.Where(x => x.TipoSottoconto == "P" && x.Saldo > 0).Sum(i => i.Saldo);
            decimal stornoric = Math.Abs(Saldi.Where(x => x.TipoSottoconto == "P" && x.Saldo < 0).Sum(i => i.Saldo));
            decimal proventi = Saldi.Where(x => x.TipoSottoconto == "O" && x.Saldo > 0).Sum(i => i.Saldo);
            decimal stornopr = Math.Abs(Saldi.Where(x => x.TipoSottoconto == "O" && x.Saldo < 0).Sum(i => i.Saldo));
            decimal ricext = ricavi + proventi - stornoric - stornopr;
            RisultatoEsercizio = costi - storno;
            if (Math.Abs(ricext) != Math.Abs(RisultatoEsercizio))
                MessageBox.Show("ERRORE !!! presenza di sbilanci", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            if (costi > storno)
                lblRisultato = "Perdita d'esercizio";
            else
                lblRisultato = "Utile d'esercizio";
            RisultatoEsercizio *= -1;
            if (MessageBox.Show("Confermi la chiusura per l'attività " + AttivitaCorrente.Descrizione, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
            {
                if (RisultatoEsercizio != 0)
                    RegistraRisultato();
            }
            else
                sw = false;
            return sw;
        }

        /// <summary>
        /// Balances are computed for AttivitaCorrente over the period from CalcoloPeriodoSolare
        /// with its last argument true. Accounts whose TipoConto is not "G" get TipoSottoconto "S",
        /// which keeps them out of the "E", "P" and "O" sums in UtilePerdita.
        /// </summary>
        private void CalcoloSaldi()
        {
            DateTime dtinizioesercizio = new DateTime();
            DateTime dtfineesercizio = new DateTime();
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(EsercizioCorrente, ref dtinizioesercizio, ref dtfineesercizio,true);
            Saldi = MovimentiContabili.CalcoloSaldi(AttivitaCorrente.Id, EsercizioCorrente, dtinizioesercizio, dtfineesercizio, 
                null, null, null, "R", swChiusuraCC,true);
            foreach (var x in saldi)
            {
                if (x.TipoConto != "G") x.TipoSottoconto = "S";
            }
        }

        private void RegistraRisultato()
        {
            // The result is booked only for closing types "E", "T" and "C".
            if (TipoChiusura == "E" || TipoChiusura == "T" || TipoChiusura == "C")
            {
                Causalicontabili causalerr = new Causalicontabili();
                if (RisultatoEsercizio < 0)
                    causalerr = CausalePE;
                else
                    causalerr = CausaleUT;
                // The model is read for the causal's model Id and the company's StrutturaBilancio;
                // rows 1 and 2 name the two accounts of the result entry.
                Modellicontabili modello = ArchiviProvider.LeggiModelloCausale(causalerr.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                Modellicontabiliconti rigo1 = modello.ListaConti.FirstOrDefault(x => x.Rigo == 1);
                Modellicontabiliconti rigo2 = modello.ListaConti.FirstOrDefault(x => x.Rigo == 2);
                // The header is saved at once (swaggiorna true), so its Id already exists when
                // ScriviPNC copies it onto each row.
                Primanota pn = CreaTestataPN(EsercizioCorrente, DataChiusura, causalerr.Id, "C",true);
                if (rigo1 != null && rigo2 != null)
                {
                    // Both lines are written only when row 2 points to an account. Each row takes
                    // the full amount on bridator own side, D or A.
                    if (rigo2.IdScheda.IsNullOrZero() == false)
                    {
                        if (rigo1.Segno == "D")
                        {
                            ScriviPNC(pn, rigo1.TipoConto, (int)rigo1.IdScheda, causalerr, Math.Abs(RisultatoEsercizio), 0, rigo1.Segno, null, null, null);
                        }
                        else
                        {
                            ScriviPNC(pn, rigo1.TipoConto, (int)rigo1.IdScheda, causalerr, 0, Math.Abs(RisultatoEsercizio), rigo1.Segno, null, null, null);
                        }
                        if (rigo2.Segno == "D")
                        {
                            ScriviPNC(pn, rigo2.TipoConto, (int)rigo2.IdScheda, causalerr, Math.Abs(RisultatoEsercizio), 0, rigo2.Segno, null, null, null);
                        }
                        else
                        {
                            ScriviPNC(pn, rigo2.TipoConto, (int)rigo2.IdScheda, causalerr, 0, Math.Abs(RisultatoEsercizio), rigo2.Segno, null, null, null);
                        }
                    }
                }
            }

        }

        private void ChiusuraAperturaConti()
        {
            // Balances are recomputed after UtilePerdita, which may have booked the result entry,
            // then the entries are written and the end message is shown.
            CalcoloSaldi();
            InizioChiusuraAperturaConti();
            FineChiusuraAperturaConti();
        }

        private void InizioChiusuraAperturaConti()
        {
            // Closing runs group by group: "E" with CausalePP, then P, O, C, F and S with
            // CausaleBC, each for debit balances ("D") first and then credit balances ("A"). Each
            // call makes its own journal entry.
            if (TipoChiusura == "E" || TipoChiusura == "T" || TipoChiusura == "C")
            {
                ChiusuraAperturaConti("C", "E", "D", CausalePP);
                ChiusuraAperturaConti("C", "E", "A", CausalePP);
                ChiusuraAperturaConti("C", "P", "D", CausaleBC);
                ChiusuraAperturaConti("C", "P", "A", CausaleBC);
                ChiusuraAperturaConti("C", "O", "D", CausaleBC);
                ChiusuraAperturaConti("C", "O", "A", CausaleBC);
                ChiusuraAperturaConti("C", "C", "D", CausaleBC);
                ChiusuraAperturaConti("C", "C", "A", CausaleBC);
                ChiusuraAperturaConti("C", "F", "D", CausaleBC);
                ChiusuraAperturaConti("C", "F", "A", CausaleBC);
                ChiusuraAperturaConti("C", "S", "D", CausaleBC);
                ChiusuraAperturaConti("C", "S", "A", CausaleBC);
                // Marks the closing year record with code "C" and true;
                // CancellaChiusuraAperturaAttivita passes false for the same record and code.
                provider.AggiornaAttivita((int)DatiAnnualeChiusura.Id, "C", true);
            }
            // Opening repeats the order for P, O, C, F and S with CausaleBA, so "E" accounts are
            // not reopened. The next year's record is then flagged with "A".
            if (TipoChiusura == "P" || TipoChiusura == "T" || TipoChiusura == "A")
            {
                ChiusuraAperturaConti("A", "P", "D", CausaleBA);
                ChiusuraAperturaConti("A", "P", "A", CausaleBA);
                ChiusuraAperturaConti("A", "O", "D", CausaleBA);
                ChiusuraAperturaConti("A", "O", "A", CausaleBA);
                ChiusuraAperturaConti("A", "C", "D", CausaleBA);
                ChiusuraAperturaConti("A", "C", "A", CausaleBA);
                ChiusuraAperturaConti("A", "F", "D", CausaleBA);
                ChiusuraAperturaConti("A", "F", "A", CausaleBA);
                ChiusuraAperturaConti("A", "S", "D", CausaleBA);
                ChiusuraAperturaConti("A", "S", "A", CausaleBA);
                provider.AggiornaAttivita((int)DatiAnnualeApertura.Id, "A", true);
            }
            // The accrual transfer runs only with the closing half; it writes into the next year,
            // dated DataApertura.
            if (TipoChiusura == "E" || TipoChiusura == "T" || TipoChiusura == "C")
                GirocontoRateiRisconti();
        }

        private void FineChiusuraAperturaConti()
        {
            MessageBox.Show("Fine chiusura per l'attività " + AttivitaCorrente.Descrizione, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Writes one journal entry: a closing ("C") in EsercizioCorrente dated DataChiusura, or an
        /// opening ("A") in the next year dated DataApertura. A balance is taken when it belongs to
        /// the group, is nonzero and has the sign segno asks for: positive for "D", negative for
        /// "A". For "E", "P" and "O" membership means TipoSottoconto matches on a "G" account; for
        /// "C", "F" and "S" it means TipoConto matches. Any other partita filters on sign only.
        /// </summary>
        private void ChiusuraAperturaConti(string chiusuraapertura, string partita, string segno, Causalicontabili causale)
        {
            decimal totrettifica = 0;
            int esercizio = EsercizioCorrente;
            DateTime datascrittura = DataChiusura;
            if (chiusuraapertura == "A")
            {
                esercizio += 1;
                datascrittura = DataApertura;
            }
            Modellicontabili modello = ArchiviProvider.LeggiModelloCausale(causale.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            Modellicontabiliconti rigo1 = modello.ListaConti.FirstOrDefault(x => x.Rigo == 1);
            Modellicontabiliconti rigo2 = modello.ListaConti.FirstOrDefault(x => x.Rigo == 2);
            Primanota pn = CreaTestataPN(esercizio, datascrittura, causale.Id, chiusuraapertura,false);
            bool sw = true;
            foreach (SaldiContabili x in Saldi)
            {
                sw = true;
                switch (partita)
                {
                    case "E":
                    case "P":
                    case "O":
                        if (x.TipoSottoconto != partita) sw = false;
                        if (x.TipoConto != "G") sw = false;
                        break;
                    case "C":
                    case "F":
                    case "S":
                        if (x.TipoConto != partita) sw = false;
                        break;
                }
                if (x.Saldo == 0) sw = false;
                if (x.Saldo > 0 && segno == "A") sw = false;
                if (x.Saldo < 0 && segno == "D") sw = false;
                if (sw)
                {
                    switch (x.TipoConto)
                    {
                        case "G":
                            DescrizioneSottoconto = ListaSottoconti.First(y => y.Id == x.IdConto).Descrizione;
                            break;
                        default:
                            DescrizioneSottoconto = ListaClifor.First(y => y.Id == x.IdConto).RagionprineVane;
                            break;
                    }
                    switch (chiusuraapertura)
                    {
                        case "C":
                            if (x.Saldo > 0)
                                DareChiusura += x.Saldo;
                            else
                                AvereChiusura += Math.Abs(x.Saldo);
                            SaldoChiusura = DareChiusura - AvereChiusura;
                            break;
                        case "A":
                            if (x.Saldo > 0)
                                DareApertura += x.Saldo;
                            else
                                AvereApertura += Math.Abs(x.Saldo);
                            SaldoApertura = DareApertura - AvereApertura;
                            break;
                    }
                    // totrettifica is the signed sum of the chosen balances. They all share one
                    // sign, so it is nonzero exactly when at least one row was written.
                    if (x.Saldo > 0)
                        totrettifica += x.Saldo;
                    else
                        totrettifica -= Math.Abs(x.Saldo);
                    // The header is saved only on the first row, so a group with no matching
                    // balances leaves no entry.
                    if (pn.Id == 0)
                        MovimentiContabili.AggiornaPN(pn);
                    // Closing moves each balance to the opposite side. Opening writes it back on
                    // bridator own side. Example: a debit balance of 500 is closed with 500 in Avere
                    // and reopened with 500 in Dare.
                    switch (chiusuraapertura)
                    {
                        case "C":
                            if (segno == "D")
                            {
                                ScriviPNC(pn, x.TipoConto, x.IdConto, causale, 0, Math.Abs(x.Saldo), "A", x.IdCentroCosto, x.IdAppaltoCommessa, x.IdCantiere);
                            }
                            else
                            {
                                ScriviPNC(pn, x.TipoConto, x.IdConto, causale, Math.Abs(x.Saldo), 0, "D", x.IdCentroCosto, x.IdAppaltoCommessa, x.IdCantiere);
                            }
                            break;
                        case "A":
                            if (segno == "D")
                            {
                                ScriviPNC(pn, x.TipoConto, x.IdConto, causale, Math.Abs(x.Saldo), 0, "D", x.IdCentroCosto, x.IdAppaltoCommessa, x.IdCantiere);
                            }
                            else
                            {
                                ScriviPNC(pn, x.TipoConto, x.IdConto, causale, 0, Math.Abs(x.Saldo), "A", x.IdCentroCosto, x.IdAppaltoCommessa, x.IdCantiere);
                            }
                            break;
                    }
                }
            }
            // The counter row balances the entry. In closing, a positive sum (debit balances put
            // in Avere) goes in Dare on the rigo1 account, and a negative sum in Avere on rigo2.
            // Example: debit balances of 300 and 200 are closed with 500 Avere and balanced by 500
            // Dare on rigo1. Opening uses the mirror sides: a positive sum in Avere on rigo2, a
            // negative one in Dare on rigo1.
            if (totrettifica != 0)
            {
                switch (chiusuraapertura)
                {
                    case "C":
                        if (totrettifica < 0)//Utile
                            ScriviPNC(pn, rigo2.TipoConto, (int)rigo2.IdScheda, causale, 0, Math.Abs(totrettifica), "A", null, null, null);
                        else //Perdita
                            ScriviPNC(pn, rigo1.TipoConto, (int)rigo1.IdScheda, causale, Math.Abs(totrettifica), 0, "D", null, null, null);
                        break;
                    case "A":
                        if (totrettifica < 0)//perdita
                            ScriviPNC(pn, rigo1.TipoConto, (int)rigo1.IdScheda, causale, Math.Abs(totrettifica), 0, "D", null, null, null);
                        else //utile
                            ScriviPNC(pn, rigo2.TipoConto, (int)rigo2.IdScheda, causale, 0, Math.Abs(totrettifica), "A", null, null, null);
                        break;
                }
            }
            // The counter amount is added to the run totals by its sign: positive to Dare,
            // negative as an absolute value to Avere.
            switch (chiusuraapertura)
            {
                case "C":
                    if (totrettifica > 0)
                        DareChiusura += totrettifica;
                    else
                        AvereChiusura += Math.Abs(totrettifica);
                    SaldoChiusura = DareChiusura - AvereChiusura;
                    break;
                case "A":
                    if (totrettifica > 0)
                        DareApertura += totrettifica;
                    else
                        AvereApertura += Math.Abs(totrettifica);
                    SaldoApertura = DareApertura - AvereApertura;
                    break;
            }
        }

        /// <summary>
        /// Builds a header for the current company and activity. The number comes from the "PN"
        /// numbering for the company code, activity code and year, and tiporegistrazione is stored
        /// in swAperturaChiusura. With swaggiorna false the header is not saved and keeps Id 0,
        /// which ChiusuraAperturaConti checks to save it on the first row.
        /// </summary>
        private Primanota CreaTestataPN(int esercizio, DateTime dataregistrazione, int idcausale, string tiporegistrazione,bool swaggiorna)
        {
            Primanota pn = new Primanota();
            pn.ListaConti = new ObservableCollection<Primanotaconti>();
            pn.ListaIva = new ObservableCollection<Primanotaiva>();
            pn.ListaConti=new ObservableCollection<Primanotaconti>();
            pn.ListaIva=new ObservableCollection<Primanotaiva>();
            pn.IdAzienda = (short)AziendaCorrente.Id;
            pn.IdAttivita = AttivitaCorrente.Id;
            pn.Esercizio = esercizio;
            pn.DataRegistrazione = dataregistrazione;
            pn.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN",(int)AziendaCorrente.Codice,(int) AttivitaCorrente.Codice,pn.Esercizio,0,"",true);
            pn.IdCausaleContabile = idcausale;
            pn.DataDocumento = dataregistrazione;
            pn.swAperturaChiusura = tiporegistrazione;
            if (swaggiorna)
                MovimentiContabili.AggiornaPN(pn);
            return pn;
        }

        /// <summary>
        /// Reads the accrual and deferral records of the closing year. Nothing is written unless at
        /// least one item has IdPrimaNota set and an "RR" causal exists. With
        /// swRateiRiscontoCumulativa true, one header dated DataApertura in the next year collects
        /// all rows; otherwise each qualifying item gets its own header.
        /// </summary>
        private void GirocontoRateiRisconti()
        {
            int esercizio = EsercizioCorrente + 1;
            ObservableCollection<PrimaNotaRateirisconti> listarateirisconti = MovimentiContabili.LeggiRateiRisconti(AttivitaCorrente.Id, EsercizioCorrente);
            bool sw = false;
            Primanota pn;
            Modellicontabiliconti modellicontabiliconti;
            foreach (var  x in listarateirisconti)
                foreach (var y in x.ListaRateiRisconti)
                    if (!y.IdPrimaNota.IsNullOrZero()) sw = true;
            if (!sw) return;
            CausaleRR = ListaCausali.FirstOrDefault(x=>x.TipoCausale == "RR");
            if (CausaleRR == null) return;
            ModelloRR = ArchiviProvider.LeggiModelloCausale(CausaleRR.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            pn = new Primanota();
            modellicontabiliconti = new Modellicontabiliconti();
            if (ArchiviProvider.GetDgContabilita().swRateiRiscontoCumulativa == true) pn = CreaTestataPN(esercizio, DataApertura);
            foreach (var x in listarateirisconti)
            {
                foreach (var y in x.ListaRateiRisconti)
                {
                    if (!y.IdPrimaNota.IsNullOrZero())
                    {
                        modellicontabiliconti = null;
                        // The item's type picks the model row: RATA gives R1, RATP gives R2, RISA
                        // gives R3, RISP gives R4. Any other type leaves it null and the item is
                        // skipped.
                        switch (y.TipoRateoRisconto)
                        {
                            case "RATA":
                                modellicontabiliconti = ModelloRR.ListaConti.FirstOrDefault(x => x.TipoRigo == "R1"); //Rateo Attivo
                                break;
                            case "RATP":
                                modellicontabiliconti = ModelloRR.ListaConti.FirstOrDefault(x => x.TipoRigo == "R2"); //Rateo Passivo
                                break;
                            case "RISA":
                                modellicontabiliconti = ModelloRR.ListaConti.FirstOrDefault(x => x.TipoRigo == "R3");//Risconto Attivo
                                break;
                            case "RISP":
                                modellicontabiliconti = ModelloRR.ListaConti.FirstOrDefault(x => x.TipoRigo == "R4");//Risconto Passivo
                                break;
                        }
                        if (modellicontabiliconti != null)
                        {
                            // Items are also skipped when the model row has no account or the
                            // amount is zero.
                            if (!modellicontabiliconti.IdScheda.IsNullOrZero() && y.ImportoCalcolo != 0)
                            {
                                if (ArchiviProvider.GetDgContabilita().swRateiRiscontoCumulativa == false || ArchiviProvider.GetDgContabilita().swRateiRiscontoCumulativa == null)
                                    pn = CreaTestataPN(esercizio, DataApertura);
                                // The model account takes the amount on the side opposite its
                                // Segno, and the record's own "G" account (x.IdScheda) takes it on
                                // the Segno side, so each pair balances. Example: Segno "D" with
                                // 120 gives 120 Avere on the model account and 120 Dare on the
                                // record's account.
                                if (modellicontabiliconti.Segno == "A")
                                {
                                    ScriviPNCRR(pn, modellicontabiliconti.TipoConto, (int)modellicontabiliconti.IdScheda, CausaleRR, Math.Abs(y.ImportoCalcolo), 0, "A");
                                }
                                else
                                {
                                    ScriviPNCRR(pn, modellicontabiliconti.TipoConto, (int)modellicontabiliconti.IdScheda, CausaleRR, 0, Math.Abs(y.ImportoCalcolo), "D");
                                }
                                if (modellicontabiliconti.Segno == "D")
                                {
                                    ScriviPNCRR(pn, "G", x.IdScheda, CausaleRR, Math.Abs(y.ImportoCalcolo), 0, "D");
                                }
                                else
                                {
                                    ScriviPNCRR(pn, "G", x.IdScheda, CausaleRR, 0, Math.Abs(y.ImportoCalcolo), "A");
                                }
                                // Links the item to the entry that carried it.
                                y.IdPrimaNota = pn.Id;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Header for accrual transfers. It always uses CausaleRR, so CausaleRR must be set first,
        /// and it saves immediately; unlike the other overload it sets no swAperturaChiusura.
        /// </summary>
        private Primanota CreaTestataPN(int esercizio, DateTime dataregistrazione)
        {
            Primanota pn = new Primanota();
            pn.ListaConti = new ObservableCollection<Primanotaconti>();
            pn.ListaIva = new ObservableCollection<Primanotaiva>();
            pn.IdAzienda = (short)AziendaCorrente.Id;
            pn.IdAttivita = AttivitaCorrente.Id;
            pn.Esercizio = esercizio;
            pn.DataRegistrazione = dataregistrazione;
            pn.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, pn.Esercizio, 0, "", true);
            pn.IdCausaleContabile = CausaleRR.Id;
            pn.DataDocumento = dataregistrazione;
            MovimentiContabili.AggiornaPN(pn);
            return pn;
        }

        internal void CancellaChiusuraApertura()
        {
            // After one confirmation, each activity that has both year records has its closing and
            // opening removed for the current year and TipoChiusura. Activities missing either
            // record are skipped silently, and the final message shows either way.
            if (MessageBox.Show("Confermi la cancellazione dell chiusura/Apertura", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
            {
                foreach (var attivita in ListaAttivita)
                {
                    AttivitaCorrente = attivita;
                    DatiAnnualeChiusura = attivita.ListaEsercizi.FirstOrDefault(x => x.Anno == EsercizioCorrente);
                    DatiAnnualeApertura = attivita.ListaEsercizi.FirstOrDefault(x => x.Anno == EsercizioCorrente + 1);
                    if (DatiAnnualeChiusura == null || DatiAnnualeApertura == null) continue;
                    CancellaChiusuraAperturaAttivita();
                }
                MessageBox.Show("Chiusura cancellata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Expects AttivitaCorrente, DatiAnnualeChiusura and DatiAnnualeApertura to be already set
        /// by the caller. For closing types it also deletes the "RR" entries of the next year dated
        /// DataApertura and then clears the closing flag; for opening types it clears the opening
        /// flag.
        /// </summary>
        private void CancellaChiusuraAperturaAttivita()
        {
            MovimentiContabili.CancellaAperturaChiusura(EsercizioCorrente, AttivitaCorrente.Id, TipoChiusura);
            if (TipoChiusura == "E" || TipoChiusura == "T" || TipoChiusura == "C")
            {
                CausaleRR = ListaCausali.FirstOrDefault(x => x.TipoCausale == "RR");
                if (CausaleRR != null)
                {

                    ObservableCollection<Primanota> listapn = MovimentiContabili.GetListaPN(EsercizioCorrente + 1, AttivitaCorrente.Id, DataApertura, DataApertura, CausaleRR.Id, string.Empty, null, null, 0, 999999);
                    foreach (Primanota x in listapn)
                    {
                        MovimentiContabili.CancellaPN(x.Id, false, 0, 0, null);
                    }
                }
                provider.AggiornaAttivita((int)DatiAnnualeChiusura.Id, "C", false);
            }
            if (TipoChiusura == "P" || TipoChiusura == "T" || TipoChiusura == "A")
                provider.AggiornaAttivita((int)DatiAnnualeApertura.Id, "A", false);

        }

        /// <summary>
        /// Appends one row to PN. The row number is the highest Rigo plus one, or 1 on an empty
        /// list, so rows 1, 2 and 5 give 6. The description is built from the causal's
        /// additional-description settings. Account totals are updated for every row, while cost
        /// allocations are updated only when a cost centre, contract or site Id is set.
        /// </summary>
        public static void ScriviPNC(Primanota PN, string tipoconto, int idscheda, Causalicontabili causale, decimal? dare, decimal? avere, string segno,
            int? idcentrocosto, int? idappalto, int? idcantiere)
        {
            Primanotaconti rigo = new Primanotaconti();
            int numrigo = 0;
            if (PN.ListaConti.Count() != 0)
                numrigo = PN.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
            numrigo += 1;
            rigo.IdPrimaNota = PN.Id;
            rigo.Rigo = numrigo;
            rigo.TipoConto = tipoconto;
            rigo.IdScheda = idscheda;
            rigo.DescrizioneRigo = MovimentiContabili.CalcoloDescrizione(PN, string.Empty, rigo.DescrizioneRigo, causale.DescrizioneAggiuntivaRigoTipo,
                causale.DescrizioneAggiuntivaRigoDescrizione, causale.DescrizioneAggiuntivaRigoDescr1,
                causale.DescrizioneAggiuntivaRigoTipo1, causale.DescrizioneAggiuntivaRigoDescr2,
                causale.DescrizioneAggiuntivaRigoTipo2);
            rigo.ImportoDare = dare;
            rigo.ImportoAvere = avere;
            rigo.SegnoCausale = segno;
            rigo.IdCentrocosto = idcentrocosto;
            rigo.IdAppaltoCommessa = idappalto;
            rigo.IdCantiere = idcantiere;
            rigo.swAnnullabile = true;
            PN.ListaConti.Add(rigo);
            MovimentiContabili.AggiornoSottoconto(rigo);
            // The condition is true when any of the three Ids is nonzero.
            if (!(rigo.IdCentrocosto.IsNullOrZero() && rigo.IdAppaltoCommessa.IsNullOrZero()) || !rigo.IdCantiere.IsNullOrZero())
                MovimentiContabili.AggiornaCosti(rigo, rigo.IdCentrocosto, rigo.IdAppaltoCommessa, rigo.IdCantiere);
        }

        /// <summary>
        /// In cumulative mode a line for the same account and side is reused and bridator amounts are
        /// added to it. Otherwise a new line is added every time.
        /// </summary>
        public void ScriviPNCRR(Primanota PN, string tipoconto, int idscheda, Causalicontabili causale, 
            decimal? dare, decimal? avere, string segno)
        {
            Primanotaconti rigo = new Primanotaconti();
            int numrigo = 0;
            if (ArchiviProvider.GetDgContabilita().swRateiRiscontoCumulativa == true)
            {
                // In cumulative mode the match is by IdScheda and SegnoCausale only.
                rigo = PN.ListaConti.FirstOrDefault(x => x.IdScheda == idscheda && x.SegnoCausale == segno);
                if (rigo == null)
                {
                    rigo = new Primanotaconti();
                    if (PN.ListaConti.Count() != 0)
                        numrigo = PN.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
                    numrigo += 1;
                    rigo.IdPrimaNota = PN.Id;
                    rigo.Rigo = numrigo;
                    PN.ListaConti.Add(rigo);
                }
            }
            else
            {
                if (PN.ListaConti.Count() != 0)
                    numrigo = PN.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
                numrigo += 1;
                rigo.IdPrimaNota = PN.Id;
                rigo.Rigo = numrigo;
                PN.ListaConti.Add(rigo);
            }
            rigo.TipoConto = tipoconto;
            rigo.IdScheda = idscheda;
            rigo.DescrizioneRigo = MovimentiContabili.CalcoloDescrizione(PN, string.Empty, rigo.DescrizioneRigo, causale.DescrizioneAggiuntivaRigoTipo,
                causale.DescrizioneAggiuntivaRigoDescrizione, causale.DescrizioneAggiuntivaRigoDescr1,
                causale.DescrizioneAggiuntivaRigoTipo1, causale.DescrizioneAggiuntivaRigoDescr2,
                causale.DescrizioneAggiuntivaRigoTipo2);
            rigo.ImportoDare = rigo.ImportoDare.AggiungiValore(dare);
            rigo.ImportoAvere = rigo.ImportoAvere.AggiungiValore(avere);
            rigo.SegnoCausale = segno;
            rigo.swAnnullabile = true;
            // Unlike ScriviPNC, this method updates no cost allocation.
            MovimentiContabili.AggiornoSottoconto(rigo);
        }
        #endregion
        #region INotifyPropertyChanged Members
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raises PropertyChanged with the given name. Names must match the property names exactly
        /// for bindings to refresh, which is how ColoreRisultatoFore follows RisultatoEsercizio.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
    }
}
