/*
 * Checks the Primanota entries of one year and activity for accounting and IVA inconsistencies and
 * collects each finding as a ListaErrori row for a list control and a report. The constructor
 * loads lookup lists and the current company, and ImpostaAzienda picks activity, year and the
 * lists that depend on the company's StrutturaBilancio; these lists must be filled before a check,
 * because the check resolves codes against them mostly with First. Controlli starts
 * CalcoloControlloPrimaNota on a BackgroundWorker, which runs per-entry checks, then a numbering
 * check of IVA protocols per register and section, then, if enabled, an account balance check;
 * every finding goes through AggiornaErrori. A run can also write to the database, saving derived
 * cost rows and recalculated IVA register dates. FineCalcoloControlloPrimaNota binds the results,
 * and Stampa passes them with the totals to a report.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using ControlloPrimaNota.DataAccess;
using ControlloPrimaNota.Model;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;


namespace ControlloPrimaNota.VVModel
{
    /// <summary>
    /// Every settable property notifies through OnPropertyChanged. The Stampasw flags and
    /// swCostoRiviera choose which optional checks a run performs, and the three sw action flags
    /// are cleared while a run is in progress.
    /// </summary>
    public class ControlloPrimaNotaVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Source for sections, activities, activity sectors and the IVA rows read by the numbering
        /// check; set once by the constructor.
        /// </summary>
        private ControlloPrimaNotaProvider provider;
        /// <summary>
        /// The list control that shows results. SceltaAttivita accepts null here, but
        /// FineCalcoloControlloPrimaNota dereferences it directly, so it must be assigned before a
        /// check completes.
        /// </summary>
        public UCControlloPrimaNota UCCPN;

        private int stampaesercizio;

        /// <summary>
        /// Year used by every read of a run. CalcoloEsercizio sets it, and SceltaAttivita resets it
        /// to that value when the chosen activity has no data row for the year entered.
        /// </summary>
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set
            {   
                stampaesercizio = value;
                OnPropertyChanged();
            }
        }

        private bool stampaswtotalidiversi;
        /// <summary>
        /// Default true; gates the 'Totale documento diverso da movimenti contabili' check for
        /// entries whose section has neither intra flag and whose causale is not reverse charge.
        /// </summary>
        public bool StampaswTotaliDiversi
        {
            get { return stampaswtotalidiversi; }
            set
            {
                stampaswtotalidiversi = value;
                OnPropertyChanged();
            }
        }

        private bool stampaswsaldi;
        /// <summary>
        /// Default false; when true a run ends by checking the balance of each account that carries
        /// a ControlloSaldo rule.
        /// </summary>
        public bool StampaswSaldi
        {
            get { return stampaswsaldi; }
            set
            {
                stampaswsaldi = value;
                OnPropertyChanged();
            }
        }
        private bool stampaswduplicati;
        /// <summary>
        /// Default true; enables the search for another entry with the same document number in
        /// registers A and V.
        /// </summary>
        public bool StampaswDuplicati
        {
            get { return stampaswduplicati; }
            set
            {
                stampaswduplicati = value;
                OnPropertyChanged();
            }
        }

        private bool stampaswnumerodocumento;
        /// <summary>
        /// Default false; when true an IVA entry without a document number is reported. When false,
        /// such an entry goes on to the duplicate-number search instead.
        /// </summary>
        public bool StampaswNumeroDocumento
        {
            get { return stampaswnumerodocumento; }
            set
            {
                stampaswnumerodocumento = value;
                OnPropertyChanged();
            }
        }

        private bool stampaswcentrocosto;

        /// <summary>
        /// Default true; gates both the 'manca centro costi' error and the comparison between a
        /// row's balance and its cost records.
        /// </summary>
        public bool StampaswCentroCosto
        {
            get { return stampaswcentrocosto; }
            set
            {
                stampaswcentrocosto = value;
                OnPropertyChanged();
            }
        }

        private bool swcostoriviera;
        /// <summary>
        /// Default false. When true, a row with no cost record gets one derived from the entry or
        /// from a sibling row and saved with AggiornaCosti; when false, the row simply counts as
        /// lacking one.
        /// </summary>
        public bool swCostoRiviera
        {
            get { return swcostoriviera; }
            set
            {
                swcostoriviera = value;
                OnPropertyChanged();
            }
        }

        private bool swcontrollo;
        /// <summary>
        /// The constructor sets this flag and swEsci to true and swStampa to false. Controlli
        /// clears all three and a completed run sets all three to true, so swStampa first becomes
        /// true after a run.
        /// </summary>
        public bool swControllo
        {
            get { return swcontrollo; }
            set
            {
                swcontrollo = value;
                OnPropertyChanged();
            }
        }

        private bool swstampa;
        public bool swStampa
        {
            get { return swstampa; }
            set
            {
                swstampa = value;
                OnPropertyChanged();
            }
        }

        private bool swesci;
        public bool swEsci
        {
            get { return swesci; }
            set
            {
                swesci = value;
                OnPropertyChanged();
            }
        }

        private DateTime dataregistrazione;
        /// <summary>
        /// DataRegistrazione, NumeroRegistrazione and CausaleRegistrazione are overwritten for each
        /// entry the loop checks, so after a run they hold the values of the last entry checked.
        /// </summary>
        public DateTime DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged();
            }
        }

        private int numeroregistrazione;
        public int NumeroRegistrazione
        {
            get { return numeroregistrazione; }
            set
            {
                numeroregistrazione = value;
                OnPropertyChanged();
            }
        }

        private string causaleregistrazione;
        public string CausaleRegistrazione
        {
            get { return causaleregistrazione; }
            set
            {
                causaleregistrazione = value;
                OnPropertyChanged();
            }
        }

        private string tempoesecuzione;
        /// <summary>
        /// Elapsed time in hh:mm:ss form, e.g. 2 minutes 5 seconds gives 00:02:05. It is written
        /// after each entry of the main loop, so it excludes the numbering and balance phases and
        /// stays unchanged when the year has no entries.
        /// </summary>
        public string TempoEsecuzione
        {
            get { return tempoesecuzione; }
            set
            {
                tempoesecuzione = value;
                OnPropertyChanged();
            }
        }


        private decimal totaledare;
        /// <summary>
        /// Running sum of the dare side of unbalanced entries only. The setter also notifies
        /// TotaleSbilancio, which is computed from this value.
        /// </summary>
        public decimal TotaleDare
        {
            get { return totaledare; }
            set
            {
                totaledare = value;
                OnPropertyChanged();
                OnPropertyChanged(nameof(TotaleSbilancio));
            }
        }

        private decimal totaleavere;
        public decimal TotaleAvere
        {
            get { return totaleavere; }
            set
            {
                totaleavere = value;
                OnPropertyChanged();
                OnPropertyChanged(nameof(TotaleSbilancio));
            }
        }

        private decimal totalesbilancio;
        /// <summary>
        /// Computed on every read as TotaleDare minus TotaleAvere, e.g. 1,000 and 950 give 50. The
        /// setter stores a field that the getter does not read.
        /// </summary>
        public decimal TotaleSbilancio
        {
            get { return TotaleDare - TotaleAvere; }
            set
            {
                totalesbilancio = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// Set to each account in turn during the balance check, so after a run with StampaswSaldi
        /// it holds the last account of ListaSottoconti.
        /// </summary>
        private Pianoconti sottoconto;

        public Pianoconti Sottoconto
        {
            get { return sottoconto; }
            set
            {
                sottoconto = value;
                OnPropertyChanged();
            }
        }


        private Aziende aziendacorrente;

        /// <summary>
        /// Loaded in the constructor from InfoGlobali.IdAziendaCorrente. Its StrutturaBilancio and
        /// EsercizioCorrente drive the model list, the structure-dependent lists and the default
        /// year.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;

        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged();
            }
        }

        private Aziendeattivita attivitacorrente;

        /// <summary>
        /// The first activity with a non-zero Id, or null when there is none. Its Id filters the
        /// entries of a run; 0 is used in its place when it is null.
        /// </summary>
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged();
            }
        }

        private Aziendeattivitadatiannuali datiannuali;
        /// <summary>
        /// The activity's year data row matching StampaEsercizio, or an empty object when no
        /// activity is selected. It is left as it was when the year has no row.
        /// </summary>
        public Aziendeattivitadatiannuali DatiAnnuali
        {
            get { return datiannuali; }
            set
            {
                datiannuali = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// Lookup lists the check resolves codes against, mostly with First, which throws
        /// InvalidOperationException when an entry refers to an item missing from them.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }
        public ObservableCollection<Sezionaliiva> ListaSezionali { get; set; }
        public ObservableCollection<Modellicontabili> ListaModelli { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Settoriattivita> ListaSettoriAttivita { get; set; }


        private ObservableCollection<ListaErrori> listaerrori;
        /// <summary>
        /// Replaced by a new collection at the start of each run and filled by AggiornaErrori. It
        /// becomes the control's ItemsSource only when the run completes.
        /// </summary>
        public ObservableCollection<ListaErrori> ListaErrori
        {
            get { return listaerrori; }
            set
            {
                listaerrori = value;
                OnPropertyChanged();
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;


        /// <summary>
        /// The calls must run in this order. AziendaCorrente has to be set before LeggiModello and
        /// ImpostaAzienda read its StrutturaBilancio, and the sections and IVA codes must exist
        /// before any check. The flag defaults are set last.
        /// </summary>
        public ControlloPrimaNotaVVM(ControlloPrimaNotaProvider provider)
        {
            this.provider = provider;
            ListaCausali = ArchiviProvider.GetCausali(true);
            ListaCodiciIva = ArchiviProvider.GetCodiciIva();
            ListaAziende = RicercaAziendaProvider.GetAziende();
            AziendaCorrente =  RicercaAziendaProvider.GetAzienda((int) InfoGlobali.IdAziendaCorrente);
            ListaSezionali = provider.GetSezionali();
            LeggiModello();
            ImpostaAzienda();

            StampaswTotaliDiversi = true;
            StampaswSaldi = false;
            StampaswDuplicati = true;
            StampaswNumeroDocumento = false;
            StampaswCentroCosto = true;
            swCostoRiviera = false;
            swControllo = true;
            swStampa = false;
            swEsci = true;
        }

        public void ImpostaAzienda()
        {
            LeggiAttivita();
            // The year must be set before SceltaAttivita, which looks up the activity's data row
            // for that year.
            StampaEsercizio = CalcoloEsercizio();
            SceltaAttivita();
            // Without a StrutturaBilancio the page is closed via InfoGlobali.ChiudiPagina, and the
            // sector, account and ListaClientiFornitori lists keep their previous values, which
            // are null on the first call.
            if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.StrutturaBilancio))
            {
                MessageBox.Show("Impostare struttura ricettiva su azienda", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);
                InfoGlobali.ChiudiPagina(nameof(ControlloPrimaNota));
            }
            else
            {
                ListaSettoriAttivita = provider.GetSettoriAttivita((int) AziendaCorrente.StrutturaBilancio);
                // Only the structure's accounts are loaded, using the "S" argument; the check
                // reports a G row whose account is not among them as 'Sottoconto errato'.
                ListaSottoconti = GestorePianoConti.GetSottocontiPco((int?) AziendaCorrente.StrutturaBilancio, null, "S");
                ListaClientiFornitori = ArchiviProvider.GetClientiFornitori((int) AziendaCorrente.StrutturaBilancio);
            }
        }

        /// <summary>
        /// Returns the company's EsercizioCorrente, or the current calendar year when that value is
        /// null or 0.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente)) return DateTime.Now.Year;
            else return (int) AziendaCorrente.EsercizioCorrente;
        }

        /// <summary>
        /// Accounting models of the company's structure. The causale of each checked entry must
        /// point to one of them, since the check looks up its model with First.
        /// </summary>
        private void LeggiModello()
        {
            ListaModelli = ArchiviProvider.LeggiModelliCausali(AziendaCorrente.StrutturaBilancio);
        }

        /// <summary>
        /// Opens the Primanota page for the selected result row, passing activity, year and entry
        /// id. Numbering and balance rows carry IdPrimaNota 0 and are ignored. AttivitaCorrente
        /// must not be null here.
        /// </summary>
        internal void ModificaPN(ListaErrori movimentoselezionato)
        {
            var idpn = movimentoselezionato.IdPrimaNota;
            if (idpn == 0) return;
            var finestraprimanota = MainWindow.NuovaPagina("Primanota", "RichiamoEsterno",
                new object[] {AttivitaCorrente.Id, StampaEsercizio, idpn});
        }

        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
            // An activity with Id 0 is skipped; the result is null when no other activity exists.
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
        }

        internal void SceltaAttivita()
        {
            // With an activity selected, the year must appear in its ListaEsercizi. Otherwise an
            // error is shown, DatiAnnuali is left unchanged, and the year reverts to the
            // CalcoloEsercizio value without that year being checked again.
            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
            {
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Error);
                    StampaEsercizio = CalcoloEsercizio();
                    UCCPN?.txtEsercizio.Focus();
                }
                else
                    DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == StampaEsercizio);

            }
            else
            {
                // With no activity, DatiAnnuali becomes an empty object and the year becomes the
                // default.
                DatiAnnuali = new ();
                StampaEsercizio = CalcoloEsercizio();
            }
            UCCPN?.txtEsercizio.Focus();
        }


        protected void OnPropertyChanged([CallerMemberName] string propertyName = null)
        {
            //Se PropertyChanged è diverso da null (Ovvero anche se è 1 solo listener c'è la differenza)
            //Invoca PropertyChanged passando this e la proprietà che ha scatenato l'evento
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Clears the three action flags and starts a new BackgroundWorker, with both handlers
        /// attached before RunWorkerAsync. DoWork runs on a thread-pool thread; RunWorkerCompleted
        /// is raised through the synchronization context that started the worker.
        /// </summary>
        internal void Controlli()
        {
            swControllo = false;
            swStampa = false;
            swEsci = false;
            var w1 = new BackgroundWorker();
            w1.DoWork += CalcoloControlloPrimaNota;
            w1.RunWorkerCompleted += FineCalcoloControlloPrimaNota;

            w1.RunWorkerAsync();
        }

        /// <summary>
        /// Runs on the worker thread in three phases: per-entry checks over all entries of the year
        /// and activity, a numbering check of IVA protocols, and, when StampaswSaldi is on, a
        /// balance check. Findings accumulate in ListaErrori, but the per-entry phase can also save
        /// cost rows and entry changes.
        /// </summary>
        private void CalcoloControlloPrimaNota(object sender, DoWorkEventArgs e)
        {
            var w = new Stopwatch();
            w.Start();

            var listapn = new ObservableCollection<Primanota>();
            var attivitaid = 0;
            if (AttivitaCorrente != null) attivitaid = AttivitaCorrente.Id;
            var datainizio = new DateTime();
            var datafine = new DateTime();
            // Fills datainizio and datafine by reference with the period of StampaEsercizio, which
            // limits the entries read.
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(StampaEsercizio, ref datainizio, ref datafine, true);
            // The duplicate searches below look only in this list, so a clash with an entry of
            // another year or activity is not reported.
            listapn = MovimentiContabili.GetListaPN(StampaEsercizio, attivitaid, datainizio, datafine, null,
                string.Empty, null, null, 1, 999999);
            // Cost-centre records of the year. Records created during the loop are added here too,
            // so later rows and the amount check see them.
            var listacosti = MovimentiContabili.LeggiCostiEsercizio(StampaEsercizio);
            // Errors and totals restart at zero on every run.
            ListaErrori = new();
            TotaleDare = 0;
            TotaleAvere = 0;

            foreach (var item in listapn)
            {
                var causale = ListaCausali.FirstOrDefault(x => x.Id == item.IdCausaleContabile);

                // Entries whose causale has swRegistrazioneNonModificabile skip every per-entry
                // check. They are not excluded from the duplicate searches or from the numbering
                // check.
                if (causale.swRegistrazioneNonModificabile != true)

                {
                    var sezionale = new Sezionaliiva();
                    // The section is looked up only when the causale has a non-zero SezionaleIVA,
                    // matching both register and section number; otherwise the new empty object
                    // remains.
                    if (!FunzioniNumeriche.IsNullOrZero(causale.SezionaleIVA))
                        sezionale = ListaSezionali.FirstOrDefault(x =>
                            x.RegistroIVA == causale.RegistroIVA && x.Sezionale == causale.SezionaleIVA);
                    // A causale whose section is not in the list still gets a section object built
                    // from bridator own register and number, so later flag tests read as false.
                    if (sezionale == null && !string.IsNullOrEmpty(causale.RegistroIVA))
                    {
                        sezionale = new Sezionaliiva();
                        sezionale.RegistroIVA = causale.RegistroIVA;
                        sezionale.Sezionale = (int)causale.SezionaleIVA;
                    }

                    // With no match and no register, an empty section is used, so every flag test
                    // on it reads null.
                    if (sezionale == null) sezionale = new Sezionaliiva();

                    // The causale's model; First throws if it is missing. When the model has an
                    // "AC" row, the entry's G row on that account supplies totales, e.g. a Saldo
                    // of 50 gives 50; otherwise totales is 0. Two total checks below accept a
                    // difference equal to totales.
                    var modelloconto = ListaModelli.First(x => x.Id == causale.IdModellicontabili);
                    var modelloconto1 =
                        modelloconto.ListaConti.FirstOrDefault(x => x.TipoRigo == "AC");
                    var totales = 0.0m;
                    if (modelloconto1 != null)
                    {
                        var primanotaconto = item.ListaConti.FirstOrDefault(x =>
                            x.TipoConto == "G" && x.IdScheda == modelloconto1.IdScheda);
                        if (primanotaconto != null)
                            totales = primanotaconto.Saldo;
                    }

                    // Recomputes the entry's IVA totals on the object before the checks read them.
                    // For causali with a SezionaleIVACEE it also overwrites TotaleRegistrazione.
                    CalcoloTotaliIvaPN(item, sezionale, causale);
                    DataRegistrazione = item.DataRegistrazione;
                    NumeroRegistrazione = item.NumeroRegistrazione;
                    CausaleRegistrazione = causale.Codice;

                    // Matches the same registration date and number under a different Id. Both
                    // entries of a pair report it when both are checked.
                    if (listapn.Where(x =>
                            x.DataRegistrazione == item.DataRegistrazione && x.NumeroRegistrazione ==
                            item.NumeroRegistrazione && x.Id != item.Id).Count() != 0)
                        AggiornaErrori(item.DataRegistrazione,
                            item.NumeroRegistrazione,
                            item.DataDocumento,
                            item.NumeroDocumento,
                            causale.Codice,
                            "Registrazione duplicata", null, null, null, null, item.Id);
                    // An entry with neither rows nor IVA rows gets only 'Registrazione vuota';
                    // reg_vuota suppresses the two narrower empty-entry errors below.
                    var reg_vuota = false;
                    if (item.ListaConti.Count() == 0 & item.ListaIva.Count() == 0)
                    {
                        AggiornaErrori(item.DataRegistrazione,
                            item.NumeroRegistrazione,
                            item.DataDocumento,
                            item.NumeroDocumento,
                            causale.Codice,
                            "Registrazione vuota", null, null, null, null, item.Id);
                        reg_vuota = true;
                    }

                    // Flags an IVA protocol on an entry whose causale has no IVA register.
                    if (!string.IsNullOrEmpty(item.Protocollo))
                        if (string.IsNullOrEmpty(causale.RegistroIVA))
                            AggiornaErrori(item.DataRegistrazione,
                                item.NumeroRegistrazione,
                                item.DataDocumento,
                                item.NumeroDocumento,
                                causale.Codice,
                                "Presenza di protocollo IVA", null, null, null, null, item.Id);
                    if (item.ListaConti.Count() == 0 & causale.swRegistrazioneNonModificabile != true & !reg_vuota)
                        AggiornaErrori(item.DataRegistrazione,
                            item.NumeroRegistrazione,
                            item.DataDocumento,
                            item.NumeroDocumento,
                            causale.Codice,
                            "Registrazione contabile vuota", null, null, null, null, item.Id);
                    if (item.ListaIva.Count() == 0 & !string.IsNullOrEmpty(causale.RegistroIVA) & !reg_vuota)
                        AggiornaErrori(item.DataRegistrazione,
                            item.NumeroRegistrazione,
                            item.DataDocumento,
                            item.NumeroDocumento,
                            causale.Codice,
                            "Registrazione IVA vuota", null, null, null, null, item.Id);

                    // The entry's counterpart, type plus id, must appear among its rows when the
                    // causale keeps an IVA register other than C. The single & evaluates every
                    // operand, so Count runs even when a later test is false.
                    if (!string.IsNullOrEmpty(item.TipoContropartita) &
                        !FunzioniNumeriche.IsNullOrZero(item.Contropartita))
                        if (item.ListaConti.Where(x => x.TipoConto == item.TipoContropartita && x.IdScheda == item.Contropartita).Count() == 0 &
                            causale.swRegistrazioneNonModificabile != true &
                            !string.IsNullOrEmpty(causale.RegistroIVA) & causale.RegistroIVA != "C")
                            AggiornaErrori(item.DataRegistrazione,
                                item.NumeroRegistrazione,
                                item.DataDocumento,
                                item.NumeroDocumento,
                                causale.Codice,
                                "Partita diversa dai dati contabili", null, null, null, null, item.Id);


                    // A counterpart id without its type is reported whatever the causale.
                    if (string.IsNullOrEmpty(item.TipoContropartita) &
                        !FunzioniNumeriche.IsNullOrZero(item.Contropartita))

                        AggiornaErrori(item.DataRegistrazione,
                            item.NumeroRegistrazione,
                            item.DataDocumento,
                            item.NumeroDocumento,
                            causale.Codice,
                            "Assenza tipo partita su registrazione", null, null, null, null, item.Id);

                    // The document date may not be later than the registration date; a null or
                    // zero document date skips this test.
                    if (!FunzioniNumeriche.IsNullOrZero(item.DataDocumento) && item.DataDocumento > item.DataRegistrazione)
                        AggiornaErrori(item.DataRegistrazione,
                            item.NumeroRegistrazione,
                            item.DataDocumento,
                            item.NumeroDocumento,
                            causale.Codice,
                            "Data documento > data registrazione", null, null, null, null, item.Id);

                    // Checks for causali that keep an IVA register.
                    if (!string.IsNullOrEmpty(causale.RegistroIVA))
                    {
                        // With StampaswNumeroDocumento off, an entry missing its number is not
                        // reported here and goes on to the duplicate search.
                        if (string.IsNullOrEmpty(item.NumeroDocumento) & StampaswNumeroDocumento)
                            AggiornaErrori(item.DataRegistrazione,
                                item.NumeroRegistrazione,
                                item.DataDocumento,
                                item.NumeroDocumento,
                                causale.Codice,
                                "Mancanza numero documento", null, null, null, null, item.Id);
                        else
                        {
                            // Duplicate document numbers are sought only for registers A and V,
                            // for a counterpart type other than G, and with StampaswDuplicati on.
                            if ((causale.RegistroIVA == "A" || causale.RegistroIVA == "V") & item.TipoContropartita != "G"
                                & StampaswDuplicati)
                            {
                                var pn = new Primanota();
                                switch (item.TipoContropartita)
                                {
                                    // For type C, the other entry must match register, the
                                    // causale's section, document number and document year, but
                                    // not the counterpart id.
                                    case "C":
                                        pn = listapn.FirstOrDefault(x =>
                                            x.TipoContropartita == item.TipoContropartita &&
                                            x.RegistroIva == item.RegistroIva &&
                                            x.SezionaleIVA == causale.SezionaleIVA &&
                                            x.NumeroDocumento == item.NumeroDocumento &&
                                            x.DataDocumento.Value.Year == item.DataDocumento.Value.Year && x.Id != item.Id);
                                        break;
                                    // For F and S, the other entry must also match the counterpart
                                    // id, with no section test, and entries without a document
                                    // date are excluded.
                                    case "F":
                                    case "S":
                                        pn = listapn.FirstOrDefault(x =>
                                            x.TipoContropartita == item.TipoContropartita &&
                                            x.Contropartita == item.Contropartita &&
                                            x.RegistroIva == item.RegistroIva &&
                                            x.NumeroDocumento == item.NumeroDocumento &&
                                            x.DataDocumento.HasValue &&
                                            x.DataDocumento.Value.Year == item.DataDocumento.Value.Year && x.Id != item.Id);
                                        break;
                                }

                                // pn starts as a new object, so for a type other than C, F or S it
                                // keeps Id 0 and is skipped; for those three types FirstOrDefault
                                // returns null when nothing matches.
                                if (pn != null && pn.Id != 0)
                                {
                                    var causaledup =
                                        ListaCausali.FirstOrDefault(x => x.Id == pn.IdCausaleContabile);

                                    var modelloduplicato =
                                        ListaModelli.First(x => x.Id == causaledup.IdModellicontabili);
                                    // Not reported when either model is PSF or ISC. Otherwise it
                                    // is reported only by the entry registered first or on the
                                    // same day, so a pair registered on different days yields one
                                    // error, on the earlier entry.
                                    if (modelloduplicato.TipoModello != "PSF" && modelloduplicato.TipoModello!= "ISC"
                                        && modelloconto.TipoModello != "PSF" && modelloconto.TipoModello != "ISC"
                                        && item.DataRegistrazione <= pn.DataRegistrazione)
                                        AggiornaErrori(item.DataRegistrazione,
                                            item.NumeroRegistrazione,
                                            item.DataDocumento,
                                            item.NumeroDocumento,
                                            causale.Codice,
                                            " Numero documento duplicato " +
                                            pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione, null, null, null, null, item.Id);
                                }
                            }
                        }

                        // This check runs before DataRegistroIva recalculates and saves the date
                        // further down, so an entry missing it is reported even if this run fills
                        // it in.
                        if (FunzioniNumeriche.IsNullOrZero(item.DataRegistroIva))
                            AggiornaErrori(item.DataRegistrazione,
                                item.NumeroRegistrazione,
                                item.DataDocumento,
                                item.NumeroDocumento,
                                causale.Codice,
                                " Data stampa registro IVA mancante", null, null, null, null, item.Id);
                        if (FunzioniNumeriche.IsNullOrZero(item.DataCompetenza))
                            AggiornaErrori(item.DataRegistrazione,
                                item.NumeroRegistrazione,
                                item.DataDocumento,
                                item.NumeroDocumento,
                                causale.Codice,
                                "Manca data decorrenza ", null, null, null, null, item.Id);
                        // Applies only when the entry carries its own RegistroIva; the competence
                        // year is printed as four digits.
                        if (!FunzioniNumeriche.IsNullOrZero(item.DataCompetenza) & !string.IsNullOrEmpty(item.RegistroIva))
                            if (item.Esercizio != item.DataCompetenza.Value.Year)
                                AggiornaErrori(item.DataRegistrazione,
                                    item.NumeroRegistrazione,
                                    item.DataDocumento,
                                    item.NumeroDocumento,
                                    causale.Codice,
                                    " Esercizio data competenza (" + item.DataCompetenza.Value.Year.ToString("0000") + ") diverso da esercizio registrazione", null, null, null, null, item.Id);
                    }

                    // datac holds the expected competence date. It starts as the stored date, and
                    // the rules below may replace it before the comparison that follows them.
                    var datac = item.DataCompetenza;
                    // & binds tighter than &&, so the null test on DataDocumento guards every
                    // other term. The branch covers entries of register-A models whose document
                    // year differs from the registration year, excluding ISC and PSF models.
                    if (item.DataDocumento != null &&
                        item.DataDocumento.Value.Year != item.DataRegistrazione.Year &
                        modelloconto.TipoModello != "ISC" & modelloconto.TipoModello != "PSF" &
                        modelloconto.RegistroIVA == "A")
                    {
                        // Applies only to sections without swIvaPerCassa, years after 2017, and
                        // documents dated in the year before registration. In every other case
                        // datac keeps the stored date and cannot cause a mismatch.
                        if (sezionale.swIvaPerCassa == null | sezionale.swIvaPerCassa == false)
                            if (item.Esercizio > 2017 &
                                item.DataDocumento.Value.Year == item.DataRegistrazione.Year - 1)
                            {
                                // A registration on or before 30 April of its own year checks the
                                // reception date; a later registration expects competence on the
                                // registration date.
                                var datalimite = new DateTime(item.DataRegistrazione.Year, 4, 30);
                                if (item.DataRegistrazione <= datalimite)
                                {
                                    // The reception date must exist and fall between the document
                                    // date and the registration date, both inclusive.
                                    if (item.DataRicezioneDocumento == null ||
                                        item.DataRicezioneDocumento < item.DataDocumento ||
                                        item.DataRicezioneDocumento > item.DataRegistrazione)
                                        AggiornaErrori(item.DataRegistrazione,
                                            item.NumeroRegistrazione,
                                            item.DataDocumento,
                                            item.NumeroDocumento,
                                            causale.Codice, " Data ricezione documento errata " + item.DataCompetenza.Value.ToShortDateString(),
                                            null, null, null, null, item.Id);
                                    else if (item.DataRicezioneDocumento.Value.Year != item.DataRegistrazione.Year)
                                    {
                                        // If the document was received in another year, the
                                        // expected competence is 31 December of the year before
                                        // registration. For example, a document received in year
                                        // N-1 and registered in March of year N expects 31/12 of
                                        // N-1.
                                        datac = new DateTime(item.DataRegistrazione.Year - 1, 12, 31);
                                    }
                                    else
                                    {
                                        // If the document was received in the registration year,
                                        // the expected competence is the registration date, unless
                                        // the causale's CompetenzaIVA is T.
                                        if (!string.IsNullOrEmpty(modelloconto.RegistroIVA))
                                            if (causale.CompetenzaIVA != "T") datac = item.DataRegistrazione;
                                    }
                                    // A competence year other than the registration year requires
                                    // a causale with swIvaDifferita.
                                    if (item.DataCompetenza.Value.Year != item.DataRegistrazione.Year & causale.swIvaDifferita != true)
                                        AggiornaErrori(item.DataRegistrazione,
                                            item.NumeroRegistrazione,
                                            item.DataDocumento,
                                            item.NumeroDocumento,
                                            causale.Codice,
                                            " Utilizzare una causale con l'opzione IVA differita " + item.DataCompetenza.Value.ToShortDateString(), null, null, null, null, item.Id);
                                }
                                else
                                {
                                    datac = item.DataRegistrazione;
                                }
                            }
                    }
                    else
                    {
                        // All other entries whose model has a register expect competence on the
                        // registration date, unless CompetenzaIVA is T.
                        if (!string.IsNullOrEmpty(modelloconto.RegistroIVA))
                            if (causale.CompetenzaIVA != "T") datac = item.DataRegistrazione;
                    }

                    if (!string.IsNullOrEmpty(modelloconto.RegistroIVA))
                        if (causale.CompetenzaIVA != "T")
                        {
                            // Register-A causali from year 2019 on skip this comparison. For the
                            // rest, a stored competence date that differs from datac, such as day
                            // 12 against an expected day 10, is reported.
                            if (causale.RegistroIVA == "A" && item.Esercizio >= 2019)
                            {

                            }
                            else
                                if (!FunzioniNumeriche.IsNullOrZero(item.DataCompetenza) && item.DataCompetenza != datac)
                                AggiornaErrori(item.DataRegistrazione,
                                    item.NumeroRegistrazione,
                                    item.DataDocumento,
                                    item.NumeroDocumento,
                                    causale.Codice, " Data competenza errata " + item.DataCompetenza.Value.ToShortDateString(), null, null, null, null, item.Id);
                        }

                    // These locals shadow the fields totaledare and totaleavere; the run totals
                    // are updated through the properties below.
                    decimal totaledare = item.ListaConti.Sum(x => x.ImportoDare) ?? 0;
                    decimal totaleavere = item.ListaConti.Sum(x => x.ImportoAvere) ?? 0;
                    // Only unbalanced entries add to the run totals, so TotaleSbilancio sums their
                    // differences; e.g. dare 100 and avere 90 adds 10.
                    if (totaledare != totaleavere)
                    {
                        AggiornaErrori(item.DataRegistrazione,
                            item.NumeroRegistrazione,
                            item.DataDocumento,
                            item.NumeroDocumento,
                            causale.Codice,
                            "Sbilancio contabile",
                            totaledare, totaleavere, totaledare - totaleavere, null, item.Id);

                        TotaleDare += totaledare;
                        TotaleAvere += totaleavere;
                    }

                    if (!string.IsNullOrEmpty(causale.RegistroIVA))
                    {
                        // totaledocumento is the taxable amount plus tax over every IVA row, and
                        // totaleimposta is the tax minus its non-deductible part; taxable 100, tax
                        // 22 and non-deductible 2 give 122 and 20. Unlike CalcoloTotaliIvaPN,
                        // these sums include rows without a CodiceIva.
                        var totaledocumento = item.ListaIva.Sum(x => x.Imponibile) ?? 0;
                        totaledocumento += item.ListaIva.Sum(x => x.Imposta) ?? 0;
                        var totaleimposta = item.ListaIva.Sum(x => x.Imposta) ?? 0;
                        totaleimposta -= item.ListaIva.Sum(x => x.ImpostaIndetraibile);

                        if (totaledocumento != item.TotaleRegistrazione &&
                            !FunzioniNumeriche.IsNullOrZero(item.TotaleRegistrazione))
                        {
                            // Skipped when TotaleRegistrazione is null or 0. For sections with
                            // swIntraAcquisti or swIntraVendite, or reverse-charge causali, the
                            // total is compared with TotaleImponibile alone, so 100 against 100
                            // passes. Otherwise it is compared with totaledocumento, unless net
                            // tax is 0, totales is non-zero and the section has
                            // swSospensioneImposta.
                            if (sezionale.swIntraAcquisti == true || sezionale.swIntraVendite == true ||
                                causale.swReverseCharge == true)
                            {
                                var differenza = Math.Abs(item.TotaleRegistrazione.Value - item.TotaleImponibile);
                                if (differenza != 0 && !FunzioniNumeriche.IsNullOrZero(item.TotaleRegistrazione) &&
                                    sezionale.swSospensioneImposta != true)
                                    AggiornaErrori(item.DataRegistrazione,
                                        item.NumeroRegistrazione,
                                        item.DataDocumento,
                                        item.NumeroDocumento,
                                        causale.Codice,
                                        "Totale documento diverso",
                                        totaledocumento, item.TotaleRegistrazione, differenza, null, item.Id);
                            }
                            else if (!(totaleimposta == 0 && totales != 0 && sezionale.swSospensioneImposta == true) &&
                                     causale.swRegistrazioneNonModificabile != true)
                                AggiornaErrori(item.DataRegistrazione,
                                    item.NumeroRegistrazione,
                                    item.DataDocumento,
                                    item.NumeroDocumento,
                                    causale.Codice,
                                    "Totale documento diverso",
                                    item.TotaleImponibile, item.TotaleRegistrazione,
                                    totaledocumento - item.TotaleRegistrazione, null, item.Id);
                        }

                        var totalecontabile = 0.0m;
                        // The sign of the model's PA row picks the side: A sums the dare amounts
                        // of every row except the counterpart, and any other sign sums their avere
                        // amounts. First throws if the model has no PA row.
                        if (modelloconto.ListaConti.First(x => x.TipoRigo == "PA").Segno == "A")
                            totalecontabile = item.ListaConti.Where(x =>
                                    !(x.TipoConto == item.TipoContropartita && x.IdScheda == item.Contropartita) &&
                                    x.ImportoDare.HasValue && x.ImportoDare != 0)
                                .Sum(x => x.ImportoDare).Value;
                        else
                            totalecontabile = item.ListaConti.Where(x =>
                                    !(x.TipoConto == item.TipoContropartita && x.IdScheda == item.Contropartita) &&
                                    x.ImportoAvere.HasValue && x.ImportoAvere != 0)
                                .Sum(x => x.ImportoAvere).Value;

                        // The Enasarco amount of the entry's certification, read with code C, is
                        // subtracted from that sum.
                        var certificazione = MovimentiContabili.GetCertificazione(item.Id, "C");
                        totalecontabile =
                            (decimal)FunzioniNumeriche.SottraiValore(totalecontabile, certificazione.Enasarco);

                        // For intra or reverse-charge entries, the row-based figure above is
                        // replaced. The totals are rebuilt as in CalcoloTotaliIvaPN, and the
                        // expected total is taxable plus tax minus ImportoReverseCee, e.g. 100 +
                        // 22 - 22 = 100.
                        if (sezionale.swIntraAcquisti == true || sezionale.swIntraVendite == true ||
                            causale.swReverseCharge == true)
                        {
                            item.TotaleImponibile = 0;
                            item.TotaleImposta = 0;
                            item.ImportoReverseCee = 0;
                            foreach (var itemi in item.ListaIva)
                                if (!string.IsNullOrEmpty(itemi.CodiceIva))
                                {
                                    item.TotaleImponibile =
                                        (decimal)FunzioniNumeriche.AggiungiValore(item.TotaleImponibile, itemi.Imponibile);
                                    item.TotaleImposta =
                                        (decimal)FunzioniNumeriche.AggiungiValore(item.TotaleImposta, itemi.Imposta);
                                    var cicva = ListaCodiciIva.First(x => x.Codice == itemi.CodiceIva);
                                    // As in CalcoloTotaliIvaPN, || ranks below &&, so every coded
                                    // row counts for swIntraAcquisti sections, but for reverse
                                    // charge only codes with AutofatturaReverseCharge count.
                                    if (sezionale.swIntraAcquisti == true || causale.swReverseCharge ==
                                        true && cicva.AutofatturaReverseCharge)
                                    {
                                        item.ImportoReverseCee =
                                            (decimal)FunzioniNumeriche.AggiungiValore(item.ImportoReverseCee, itemi.Imposta);
                                        item.ImportoReverseCee =
                                            (decimal)FunzioniNumeriche.SottraiValore(item.ImportoReverseCee,
                                                itemi.ImpostaIndetraibile);
                                    }
                                }

                            totalecontabile = item.TotaleImponibile + item.TotaleImposta - item.ImportoReverseCee;
                            var differenza = Math.Abs(totalecontabile - (item.TotaleRegistrazione ?? 0));
                            if (differenza != 0 && !FunzioniNumeriche.IsNullOrZero(item.TotaleRegistrazione) &&
                                sezionale.swSospensioneImposta != true)
                                AggiornaErrori(item.DataRegistrazione,
                                    item.NumeroRegistrazione,
                                    item.DataDocumento,
                                    item.NumeroDocumento,
                                    causale.Codice,
                                    "Totale documento diverso da movimenti contabili",
                                    totalecontabile, item.TotaleRegistrazione, null, differenza, item.Id);
                        }
                        else
                        {
                            // Otherwise the amount from CalcoloIvaSplit is taken off, unless the
                            // section has swSospensioneImposta.
                            if (sezionale.swSospensioneImposta != true)
                            {
                                var impostasplit = MovimentiContabili.CalcoloIvaSplit(item, causale);
                                totalecontabile -= impostasplit;
                            }

                            // Reported only when the two figures differ and the document total is
                            // non-zero, the causale lacks swFatturaZero, StampaswTotaliDiversi is
                            // on, the gap is not explained by totales, and the section lacks
                            // swSospensioneImposta. The accounting figure must also be neither 0
                            // nor twice the document total: with a document of 122, figures 0 and
                            // 244 pass, while 100 is reported.
                            if (totaledocumento != totalecontabile && totaledocumento != 0)
                                if (causale.swFatturaZero != true & StampaswTotaliDiversi)
                                    if (totaledocumento != totalecontabile - totales &&
                                        sezionale.swSospensioneImposta != true
                                        && Math.Abs(totaledocumento) != Math.Abs(totaledocumento - totalecontabile))
                                        AggiornaErrori(item.DataRegistrazione,
                                            item.NumeroRegistrazione,
                                            item.DataDocumento,
                                            item.NumeroDocumento,
                                            causale.Codice,
                                            "Totale documento diverso da movimenti contabili",
                                            totaledocumento, totalecontabile, null,
                                            totaledocumento - totalecontabile, item.Id);
                        }

                        if (sezionale.swSospensioneImposta != true)
                        {
                            // The model's IV row names the tax account and its side: sign A sums
                            // its avere amounts, otherwise its dare amounts. Without an IV row the
                            // figure is 0. The comparison uses absolute values, so 20 and -20
                            // agree.
                            var contoiva = new Modellicontabiliconti();
                            contoiva = modelloconto.ListaConti.FirstOrDefault(x =>
                                x.TipoRigo == "IV");
                            var totaleimpostaconti = 0.0m;
                            if (contoiva != null)
                                if (contoiva.Segno == "A")
                                    totaleimpostaconti = item.ListaConti.Where(x => x.TipoConto == contoiva.TipoConto
                                                                                && x.IdScheda == contoiva.IdScheda)
                                        .Sum(x => x.ImportoAvere).Value;
                                else
                                    totaleimpostaconti = item.ListaConti.Where(x => x.TipoConto == contoiva.TipoConto
                                                                                && x.IdScheda == contoiva.IdScheda)
                                        .Sum(x => x.ImportoDare).Value;

                            // Not reported for sections with swIntraAcquisti or swIntraVendite,
                            // for reverse charge with no tax booked, or for sections with
                            // swIvaPerCassa.
                            if (Math.Abs(totaleimposta) != Math.Abs(totaleimpostaconti))
                                if (sezionale.swIntraAcquisti != true & sezionale.swIntraVendite != true
                                    & !(causale.swReverseCharge == true && totaleimpostaconti == 0))
                                {
                                    if (sezionale.swIvaPerCassa != true & sezionale.swSospensioneImposta != true)
                                        AggiornaErrori(item.DataRegistrazione,
                                            item.NumeroRegistrazione,
                                            item.DataDocumento,
                                            item.NumeroDocumento,
                                            causale.Codice,
                                            "Totale imposta  diverso",
                                            totaleimposta, totaleimpostaconti, null, totaleimposta - totaleimpostaconti,
                                            item.Id);
                                }
                        }

                        // A causale with no AggiornamentoIva value is reported, unless the section
                        // has swIvaPerCassa or swSospensioneImposta.
                        if (causale.AggiornamentoIva == null & sezionale.swSospensioneImposta != true)
                            if (sezionale.swIvaPerCassa != true & sezionale.swSospensioneImposta != true)
                                AggiornaErrori(item.DataRegistrazione,
                                    item.NumeroRegistrazione,
                                    item.DataDocumento,
                                    item.NumeroDocumento,
                                    causale.Codice, "Causale non aggiorna iva", null, null, null, null, item.Id);

                        // This may write the entry back to the database when bridator IVA register date
                        // changes.
                        DataRegistroIva(modelloconto, causale, item);
                    }

                    // swcentrocosto stays true only if ctrCentroCosto was called and returned true
                    // for every row with an account. swnoteccosto turns false once any row is left
                    // without a cost record.
                    var swcentrocosto = true;
                    var swnoteccosto = true;
                    foreach (var itemc in item.ListaConti)
                    {
                        // Rows with IdScheda 0 are reported only when they carry an amount.
                        if (itemc.IdScheda != 0)
                        {
                            if (itemc.TipoConto != "G")
                            {
                                // Non-G rows refer to ListaClientiFornitori, and First throws if
                                // the id is missing. A row of type C, S or F needs its sector to
                                // define ContoCliente, ContoSocio or ContoFornitore respectively.
                                var clifor = ListaClientiFornitori.First(x => x.Id == itemc.IdScheda);

                                if (clifor.IdSettoreAttivita == null)
                                    AggiornaErrori(item.DataRegistrazione,
                                        item.NumeroRegistrazione,
                                        item.DataDocumento,
                                        item.NumeroDocumento,
                                        causale.Codice,
                                        "Settore attività mancante " + clifor.Codice.ToString() + " - " +
                                        clifor.RagionprineVane, null, null, null, null, item.Id);
                                else
                                {
                                    var settoreatachifor =
                                        ListaSettoriAttivita.First(x => x.Id == clifor.IdSettoreAttivita);
                                    switch (itemc.TipoConto)
                                    {
                                        case "C":
                                            if (settoreatachifor.ContoCliente == null)
                                                AggiornaErrori(item.DataRegistrazione,
                                                    item.NumeroRegistrazione,
                                                    item.DataDocumento,
                                                    item.NumeroDocumento,
                                                    causale.Codice,
                                                    "manca mastro/conto cliente" + clifor.Codice.ToString() + " - " +
                                                    clifor.RagionprineVane, null, null, null, null, item.Id);
                                            break;
                                        case "S":
                                            if (settoreatachifor.ContoSocio == null)
                                                AggiornaErrori(item.DataRegistrazione,
                                                    item.NumeroRegistrazione,
                                                    item.DataDocumento,
                                                    item.NumeroDocumento,
                                                    causale.Codice,
                                                    "manca mastro/conto soci" + clifor.Codice.ToString() + " - " +
                                                    clifor.RagionprineVane, null, null, null, null, item.Id);
                                            break;
                                        case "F":
                                            if (settoreatachifor.ContoFornitore == null)
                                                AggiornaErrori(item.DataRegistrazione,
                                                    item.NumeroRegistrazione,
                                                    item.DataDocumento,
                                                    item.NumeroDocumento,
                                                    causale.Codice,
                                                    "manca mastro/conto fornitore" + clifor.Codice.ToString() + " - " +
                                                    clifor.RagionprineVane, null, null, null, null, item.Id);
                                            break;
                                    }
                                }
                            }
                            else
                            {
                                // G rows must refer to an account in ListaSottoconti, which holds
                                // only the structure's accounts loaded by ImpostaAzienda.
                                var scprimanota = ListaSottoconti
                                    .FirstOrDefault(x => x.Id == itemc.IdScheda);

                                if (scprimanota == null)
                                AggiornaErrori(item.DataRegistrazione,
                                    item.NumeroRegistrazione,
                                    item.DataDocumento,
                                    item.NumeroDocumento,
                                    causale.Codice,
                                    "Sottoconto errato rigo " + itemc.Rigo, null, null, null, null, item.Id);
                            }

                            // A row without a cost record clears swnoteccosto unless
                            // swCostoRiviera is on. In that case IdCentroCosto, IdAppaltoCommessa
                            // and IdCantiere come from the entry, overridden by the first other
                            // row of the entry that has a record. If any source exists, a record
                            // is built with the row's dare amount (avere when dare is null or 0),
                            // saved, and added to listacosti. For example, row 2 without a record
                            // beside row 1 with centre 5 gets a record with centre 5.
                            if (listacosti.Count(x => x.IdPrimaNotaConti == itemc.Id) == 0)
                                if (!swCostoRiviera) swnoteccosto = false;
                                else
                                {
                                    var IdCentroCosto = item.IdCentrocosto;
                                    var IdAppaltoCommessa = item.IdAppaltoCommessa;
                                    var IdCantiere = item.IdCantiere;
                                    var swaggiungiconto = false;
                                    foreach (var itempm in item.ListaConti.Where(x => x.Id != itemc.Id))
                                        if (listacosti.Count(x => x.IdPrimaNotaConti == itempm.Id) != 0)
                                            if (!swaggiungiconto)
                                            {
                                                var costi = listacosti.First(x => x.IdPrimaNotaConti == itempm.Id);
                                                IdCentroCosto = costi.IdCentroCosto;
                                                IdAppaltoCommessa = costi.IdAppaltoCommessa;
                                                IdCantiere = costi.IdCantiere;
                                                swaggiungiconto = true;
                                            }

                                    if (swaggiungiconto || !FunzioniNumeriche.IsNullOrZero(IdCentroCosto) ||
                                        !FunzioniNumeriche.IsNullOrZero(IdAppaltoCommessa) ||
                                        !FunzioniNumeriche.IsNullOrZero(IdCantiere))
                                    {
                                        var costi = new Movimenticosti();
                                        costi.IdCentroCosto = IdCentroCosto;
                                        costi.IdAppaltoCommessa = IdAppaltoCommessa;
                                        costi.IdCantiere = IdCantiere;
                                        if (!FunzioniNumeriche.IsNullOrZero(itemc.ImportoDare))
                                            costi.Importo = FunzioniNumeriche.ToDecimal(itemc.ImportoDare);
                                        else
                                            costi.Importo = FunzioniNumeriche.ToDecimal(itemc.ImportoAvere);
                                        costi.IdPrimaNotaConti = itemc.Id;
                                        MovimentiContabili.AggiornaCosti(costi);
                                        listacosti.Add(costi);
                                        swaggiungiconto = true;
                                    }

                                    if (!swaggiungiconto) swnoteccosto = false;
                                }

                            var swctrcosto = false;
                            // ctrCentroCosto runs only when the causale has swCentroCosti and the
                            // row has an amount; any other row counts as not requiring a centre.
                            if (causale.swCentroCosti == true && (!FunzioniNumeriche.IsNullOrZero(itemc.ImportoDare) ||
                                                                  !FunzioniNumeriche.IsNullOrZero(itemc.ImportoAvere)))
                                swctrcosto = ctrCentroCosto(itemc);
                            if (!swctrcosto) swcentrocosto = false;
                        }
                        else
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(itemc.ImportoDare) ||
                                !FunzioniNumeriche.IsNullOrZero(itemc.ImportoAvere))
                                AggiornaErrori(item.DataRegistrazione,
                                    item.NumeroRegistrazione,
                                    item.DataDocumento,
                                    item.NumeroDocumento,
                                    causale.Codice,
                                    "Sottoconto a zero", null, null, null, null, item.Id);
                        }
                    }

                    // 'manca centro costi' requires all of the following: a swCentroCosti causale,
                    // a row left without a cost record, every row requiring a centre,
                    // StampaswCentroCosto on, and no IdCentrocosto on the entry.
                    if (causale.swCentroCosti == true && !swnoteccosto)
                    {
                        if (swcentrocosto && StampaswCentroCosto &&
                            FunzioniNumeriche.IsNullOrZero(item.IdCentrocosto))
                            AggiornaErrori(item.DataRegistrazione,
                                item.NumeroRegistrazione,
                                item.DataDocumento,
                                item.NumeroDocumento,
                                causale.Codice,
                                "manca centro costi", null, null, null, null, item.Id);
                    }

                    // Each row with an amount that requires a cost centre must have cost records
                    // summing to its Saldo; e.g. Saldo 100 with records of 60 and 30 reports 10.
                    // Records saved earlier in this run are included.
                    if (causale.swCentroCosti == true && StampaswCentroCosto)
                        foreach (var itempm in item.ListaConti)
                            if ((!FunzioniNumeriche.IsNullOrZero(itempm.ImportoDare) ||
                                 !FunzioniNumeriche.IsNullOrZero(itempm.ImportoAvere))
                                && ctrCentroCosto(itempm)
                                && itempm.Saldo != listacosti.Where(x => x.IdPrimaNotaConti == itempm.Id).Sum(x => x.Importo)
                                )
                            {
                                AggiornaErrori(item.DataRegistrazione,
                                    item.NumeroRegistrazione,
                                    item.DataDocumento,
                                    item.NumeroDocumento,
                                    causale.Codice,
                                    "importo centro costi diverso da importo conto " + itempm.DescrizioneScheda.Trim(),
                                    itempm.Saldo, listacosti.Where(x => x.IdPrimaNotaConti == itempm.Id).Sum(x => x.Importo),
                                    itempm.Saldo -
                                    listacosti.Where(x => x.IdPrimaNotaConti == itempm.Id).Sum(x => x.Importo), null, item.Id);
                            }

                    // For causali with a CausaleIncassoPagamento and no IVA register, each non-G
                    // row's items are read with PartiteAperte.LeggiPartite, keeping those that
                    // have an IdPrimaNota. Every collection linked to this row with a non-zero
                    // ProtocolloIvaIvaperCassa needs an entry in this run's list with that
                    // ProtocolloIva and with IdPrimaNotaIvaperCassa equal to this entry's id; each
                    // unmatched collection adds one error.
                    if (!string.IsNullOrEmpty(causale.CausaleIncassoPagamento) &&
                        string.IsNullOrEmpty(causale.RegistroIVA))
                        foreach (var itemc in item.ListaConti)
                            if (itemc.TipoConto != "G")
                                if (!FunzioniNumeriche.IsNullOrZero(itemc.IdScheda))
                                {
                                    var schede = PartiteAperte.LeggiPartite(itemc.Id);
                                    foreach (var partita in schede.Where(x => !FunzioniNumeriche.IsNullOrZero(x.IdPrimaNota)))
                                        foreach (var scadenze in partita.ListaScadenze)
                                            foreach (var itemi in scadenze.ListaIncassi.Where(x =>
                                                x.IdPrimaNotaConti == itemc.Id &&
                                                !FunzioniNumeriche.IsNullOrZero(x.ProtocolloIvaIvaperCassa)))
                                                if (listapn.Where(x => x.ProtocolloIva == itemi.ProtocolloIvaIvaperCassa &&
                                                                       x.IdPrimaNotaIvaperCassa == item.Id).Count() == 0)
                                                    AggiornaErrori(item.DataRegistrazione,
                                                        item.NumeroRegistrazione,
                                                        item.DataDocumento,
                                                        item.NumeroDocumento,
                                                        causale.Codice,
                                                        "controllare Iva per cassa", null, null, null, null, item.Id);
                                }
                }

                // Updated after every entry of the loop, including entries whose checks were
                // skipped.
                TempoEsecuzione = $"{w.Elapsed.Hours:D2}:{w.Elapsed.Minutes:D2}:{w.Elapsed.Seconds:D2}";
            }

            // The IVA register check reads bridator own rows for the year and activity and does not
            // depend on the entry list read above.
            var listaiva = new ObservableCollection<PrimaNotaIva>();
            var listaiva2 = new ObservableCollection<PrimaNotaIva>();
            listaiva = provider.GetListaIva(StampaEsercizio, attivitaid);
            foreach (var itemi in listaiva)
            {
                var causale =
                    ListaCausali.FirstOrDefault(x => x.Id == itemi.IdCausaleContabile);
                // Register and section come from the row's causale and overwrite any values
                // already on the row.
                itemi.RegistroIVA = causale.RegistroIVA;
                itemi.Sezionale = (int)causale.SezionaleIVA;

                // Rows with an EU protocol also stand in the sales register, "V", under the EU
                // section of their causale. A copy is added with bridator protocols swapped so that
                // numbering is checked there too.
                if (!FunzioniNumeriche.IsNullOrZero(itemi.ProtocolloCEEIva))
                {
                    var listaivabis = new PrimaNotaIva();
                    // The copy is a separate object, so setting its register, section and
                    // protocols leaves the original row unchanged.
                    GestioneDB.CopiaProprieta(itemi, listaivabis);
                    listaivabis.RegistroIVA = "V";
                    listaivabis.Sezionale = (int)causale.SezionaleIVACEE;
                    listaivabis.ProtocolloIva = listaivabis.ProtocolloCEEIva;
                    listaivabis.ProtocolloIvaBis = listaivabis.ProtocolloCEEIvaBis;
                    listaiva2.Add(listaivabis);
                }
            }

            // The copies are appended to the original rows only when at least one copy exists.
            if (listaiva2.Count() != 0)
                listaiva = new ObservableCollection<PrimaNotaIva>(listaiva.Concat(listaiva2));

            // Sorting by register, section and protocol lets a single pass compare each protocol
            // with a running counter.
            var listaivaor = new ObservableCollection<PrimaNotaIva>(listaiva.OrderBy(x => x.RegistroIVA)
                .ThenBy(x => x.Sezionale)
                .ThenBy(x => x.ProtocolloIva));

            // Counter state: the current register and section, progddliva as the expected next
            // protocol, and idpnc as the entry of the previously counted row.
            var registroivacorrente = string.Empty;
            var sezivacorrente = 0;
            var progddliva = 0;
            var idpnc = 0;
            foreach (var itemi in listaivaor)
            {
                // Rows without a protocol are ignored entirely and leave the counter and idpnc
                // unchanged.
                if (FunzioniNumeriche.IsNullOrZero(itemi.ProtocolloIva)) continue;

                // A new register or section restarts the expected number at 1.
                if (registroivacorrente != itemi.RegistroIVA || sezivacorrente != itemi.Sezionale)
                {
                    registroivacorrente = itemi.RegistroIVA;
                    sezivacorrente = itemi.Sezionale;
                    progddliva = 0;
                }

                progddliva += 1;

                // A row with a ProtocolloIvaBis gives its number back. Otherwise, a protocol equal
                // to the counter is in sequence and is checked against other entries with the same
                // number in that register and section; rows of the same entry do not count.
                // Numbering errors carry no entry data and IdPrimaNota 0.
                if (!FunzioniNumeriche.IsNullOrZero(itemi.ProtocolloIvaBis)) progddliva -= 1;
                else if (itemi.ProtocolloIva == progddliva)
                {
                    var prdub = new ObservableCollection<PrimaNotaIva>(listaivaor.Where(x =>
                        x.RegistroIVA == itemi.RegistroIVA &&
                        x.Sezionale == itemi.Sezionale &&
                        x.ProtocolloIva == itemi.ProtocolloIva && x.IdPrimaNota != itemi.IdPrimaNota));
                    if (listaivaor.Where(x =>
                            x.RegistroIVA == itemi.RegistroIVA && x.Sezionale == itemi.Sezionale &&
                            x.ProtocolloIva == itemi.ProtocolloIva && x.IdPrimaNota != itemi.IdPrimaNota).Count() !=
                        0)
                        AggiornaErrori(
                            null,
                            null,
                            null,
                            null,
                            string.Empty,
                            "Protocollo n. " + itemi.ProtocolloIva + " registro " + itemi.RegistroIVA + "/ Sez. " +
                            itemi.Sezionale + " duplicato",
                            null, null, null, null, 0);
                }
                else
                {
                    // A protocol that is out of sequence but belongs to the same entry as the
                    // previous row, such as a second IVA row of one entry with the same number,
                    // undoes the increment and is skipped.
                    if (idpnc == itemi.IdPrimaNota)
                    {
                        progddliva -= 1;
                        continue;
                    }

                    // Otherwise a gap is reported and the counter jumps to this protocol: counter
                    // 3 meeting protocol 5 reports numbers 3 to 4 as missing and continues from 5.
                    AggiornaErrori(
                        null,
                        null,
                        null,
                        null,
                        string.Empty,
                        "Protocolli dal n. " + progddliva + " al n. " + (itemi.ProtocolloIva - 1) + " registro " +
                        itemi.RegistroIVA +
                        "/ Sez. " + itemi.Sezionale + " inesistenti", null, null, null, null, 0);
                    progddliva = (int)itemi.ProtocolloIva;
                }

                // Remembered for the same-entry test on the next row.
                idpnc = itemi.IdPrimaNota;
            }


            // Each account in ListaSottoconti with a ControlloSaldo rule is balanced for the
            // activity up to 31 December of the year after StampaEsercizio. AttivitaCorrente must
            // not be null here.
            if (StampaswSaldi == true)
            {
                var datisaldi = new SaldiContabili();
                foreach (var sottoconto in ListaSottoconti)
                {
                    Sottoconto = new Pianoconti();
                    Sottoconto = sottoconto;
                    if (sottoconto.SchedaContabile.ControlloSaldo != null)
                    {
                        // The pattern matches any value containing P, N or S, but the switch below
                        // needs the exact value, so a value such as "PN" is balanced yet matches
                        // no case.
                        if (Regex.IsMatch(sottoconto.SchedaContabile.ControlloSaldo, "[PNS]"))
                        {
                            datisaldi = MovimentiContabili.CalcoloSaldi(AttivitaCorrente.Id,
                                StampaEsercizio,
                                "G",
                                sottoconto.Id,
                                new DateTime(StampaEsercizio + 1, 12, 31));

                            // P reports a positive balance, N a negative one, and S any non-zero
                            // balance. The balance goes into the Differenza column of the row.
                            switch (sottoconto.SchedaContabile.ControlloSaldo)
                            {
                                case "P":
                                    if (datisaldi.Saldo > 0)
                                        AggiornaErrori(
                                            null,
                                            null,
                                            null,
                                            null,
                                            string.Empty,
                                            "Il conto " + sottoconto.Descrizione + " risulta con saldo POSITIVO di ",
                                            null, null, null, datisaldi.Saldo, 0);
                                    break;
                                case "N":
                                    if (datisaldi.Saldo < 0)
                                        AggiornaErrori(
                                            null,
                                            null,
                                            null,
                                            null,
                                            string.Empty,
                                            "Il conto " + sottoconto.Descrizione + " risulta con saldo NEGATIVO di ",
                                            null, null, null, datisaldi.Saldo, 0);
                                    break;
                                case "S":
                                    if (datisaldi.Saldo > 0)
                                        AggiornaErrori(
                                            null,
                                            null,
                                            null,
                                            null,
                                            string.Empty,
                                            "Il conto " + sottoconto.Descrizione + " risulta con saldo POSITIVO di ",
                                            null, null, null, datisaldi.Saldo, 0);
                                    if (datisaldi.Saldo < 0)
                                        AggiornaErrori(
                                            null,
                                            null,
                                            null,
                                            null,
                                            string.Empty,
                                            "Il conto " + sottoconto.Descrizione + " risulta con saldo NEGATIVO di ",
                                            null, null, null, datisaldi.Saldo, 0);
                                    break;
                            }
                        }
                    }
                }
            }

            w.Stop();
        }

        /// <summary>
        /// Rebuilds TotaleImponibile, TotaleImposta and ImportoReverseCee from the entry's IVA rows
        /// that have a CodiceIva, then derives SbilancioIva. The check calls it for each entry
        /// before running its tests, and it changes only the object passed in.
        /// </summary>
        public void CalcoloTotaliIvaPN(Primanota PNCorrente, Sezionaliiva SezionaleCorrente, Causalicontabili CausaleCorrente)
        {
            PNCorrente.TotaleImponibile = 0;
            PNCorrente.TotaleImposta = 0;
            PNCorrente.ImportoReverseCee = 0;
            foreach (var itemi in PNCorrente.ListaIva)
                if (!string.IsNullOrEmpty(itemi.CodiceIva))
                {
                    PNCorrente.TotaleImponibile = (decimal)FunzioniNumeriche.AggiungiValore(PNCorrente.TotaleImponibile,
                        itemi.Imponibile);
                    PNCorrente.TotaleImposta =
                        (decimal)FunzioniNumeriche.AggiungiValore(PNCorrente.TotaleImposta, itemi.Imposta);
                    var cicva = ListaCodiciIva.First(x => x.Codice == itemi.CodiceIva);
                    // || ranks below &&, so rows of swIntraAcquisti sections always count, while
                    // rows of reverse-charge causali count only with AutofatturaReverseCharge
                    // codes. Each counted row adds its tax minus the non-deductible part. First
                    // throws if a code is missing from ListaCodiciIva.
                    if (SezionaleCorrente.swIntraAcquisti == true || CausaleCorrente.swReverseCharge ==
                        true && cicva.AutofatturaReverseCharge)
                    {
                        PNCorrente.ImportoReverseCee =
                            (decimal)FunzioniNumeriche.AggiungiValore(PNCorrente.ImportoReverseCee, itemi.Imposta);
                        PNCorrente.ImportoReverseCee =
                            (decimal)FunzioniNumeriche.SottraiValore(PNCorrente.ImportoReverseCee,
                                itemi.ImpostaIndetraibile);
                    }
                }

            // With a non-zero SezionaleIVACEE, the stored total is replaced by taxable plus tax
            // minus ImportoReverseCee, which makes SbilancioIva 0 below.
            if (!FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE))
                PNCorrente.TotaleRegistrazione = PNCorrente.TotaleImponibile + PNCorrente.TotaleImposta -
                                                 PNCorrente.ImportoReverseCee;

            // SbilancioIva is the total plus ImportoReverseCee minus taxable and tax: a total of
            // 120 with taxable 100, tax 22 and no reverse amount gives -2. It is left untouched
            // when TotaleRegistrazione is null.
            if (PNCorrente.TotaleRegistrazione != null)
            {
                PNCorrente.SbilancioIva = 0;
                PNCorrente.SbilancioIva =
                    (decimal)FunzioniNumeriche.AggiungiValore(PNCorrente.SbilancioIva, PNCorrente.TotaleRegistrazione);
                PNCorrente.SbilancioIva += PNCorrente.ImportoReverseCee -
                                           (PNCorrente.TotaleImponibile + PNCorrente.TotaleImposta);
            }
        }

        /// <summary>
        /// Tells whether a row's account requires a cost centre. For C, F and S it returns the
        /// matching swCentroCosto flag of the ListaClientiFornitori item; for G it returns the
        /// account's swCentroCosto, with null counting as false. First throws if the id is missing,
        /// and any other type returns false.
        /// </summary>
        private bool ctrCentroCosto(Primanotaconti primanotaconto)
        {
            var swctrcosto = false;
            var clifor = new ClientiFornitori();
            var schedacontabile = new Pianoconti();
            if (primanotaconto.TipoConto != "G")
                clifor = ListaClientiFornitori.First(x => x.Id == primanotaconto.IdScheda);
            else
                schedacontabile = ListaSottoconti.First(x => x.Id == primanotaconto.IdScheda);
            switch (primanotaconto.TipoConto)
            {
                case "C":
                    swctrcosto = clifor.swCentroCostoCliente;
                    break;
                case "F":
                    swctrcosto = clifor.swCentroCostoFornitore;
                    break;
                case "S":
                    swctrcosto = clifor.swCentroCostoSocio;
                    break;
                case "G":
                    if (schedacontabile.SchedaContabile.swCentroCosto ?? false)
                        swctrcosto = schedacontabile.SchedaContabile.swCentroCosto.Value;
                    break;
            }

            return swctrcosto;
        }

        /// <summary>
        /// Recalculates DataRegistroIva for entries whose model has an IVA register. Without a
        /// reception date it becomes the competence date for register A from 2019 on, otherwise the
        /// registration date; with a reception date it becomes the competence date. The entry is
        /// saved with AggiornaPN only when the value changed, e.g. a null date becoming the
        /// registration date.
        /// </summary>
        private void DataRegistroIva(Modellicontabili modellocontabile, Causalicontabili causale, Primanota pn)
        {
            var datacompetenza = pn.DataRegistroIva;
            if (!string.IsNullOrEmpty(modellocontabile.RegistroIVA))
                if (FunzioniNumeriche.IsNullOrZero(pn.DataRicezioneDocumento))
                {
                    if (pn.Esercizio >= 2019 && causale.RegistroIVA == "A")
                        pn.DataRegistroIva = pn.DataCompetenza;
                    else
                        pn.DataRegistroIva = pn.DataRegistrazione;
                }
                else
                {
                    pn.DataRegistroIva = pn.DataCompetenza;
                }

            if (datacompetenza != pn.DataRegistroIva) MovimentiContabili.AggiornaPN(pn);
        }

        /// <summary>
        /// Appends one result row. ListaErrori must already exist, which the run ensures by
        /// creating it first. Entry-level findings pass the entry's fields and Id, while numbering
        /// and balance findings pass nulls and Id 0.
        /// </summary>
        private void AggiornaErrori(DateTime? DataRegistrazione, int? NumeroRegistrazione, DateTime? DataDocumento,
            string NumeroDocumento, string Causale, string DescrizioneErrore, decimal? importo1, decimal? importo2,
            decimal? sbilancio, decimal? differenza, int idprimanota)
        {
            var item = new ListaErrori();

            item.IdPrimaNota = idprimanota;
            item.DataRegistrazione = DataRegistrazione;
            item.NumeroRegistrazione = NumeroRegistrazione;
            item.DataDocumento = DataDocumento;
            item.NumeroDocumento = NumeroDocumento;
            item.Causale = Causale;
            item.DescrizioneErrore = DescrizioneErrore;
            item.Importo1 = importo1;
            item.Importo2 = importo2;
            item.Sbilancio = sbilancio;
            item.Differenza = differenza;
            ListaErrori.Add(item);
        }

        /// <summary>
        /// Runs after DoWork ends. An exception from the worker is rethrown here before the flags
        /// are restored, so in that case they stay false. Otherwise the results are bound to lstCpn
        /// and a closing message is shown.
        /// </summary>
        private void FineCalcoloControlloPrimaNota(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null) throw e.Error;

            swControllo = true;
            swStampa = true;
            swEsci = true;
            UCCPN.lstCpn.ItemsSource = ListaErrori;
            MessageBox.Show("Fine controllo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                MessageBoxImage.Information);
        }

        /// <summary>
        /// Builds report parameters from the company's registry data, the activity and the current
        /// totals, so the report reflects the last completed run. Most parameter names are the
        /// property names passed to nameof, e.g. TotaleDare.
        /// </summary>
        public void Stampa()
        {
            var anagraficadati = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            var listaparametri = new List<ParametriReport>();
            var datiaz = new ParametriReport();
            datiaz.Nome = nameof(AnagraficaStampe.RagionprineVane);
            datiaz.Valore = anagraficadati.RagionprineVane;
            listaparametri.Add(datiaz);

            datiaz = new ParametriReport();
            datiaz.Nome = nameof(AnagraficaStampe.Indirizzo);
            datiaz.Valore = anagraficadati.Indirizzo;
            listaparametri.Add(datiaz);

            datiaz = new ParametriReport();
            datiaz.Nome = nameof(AnagraficaStampe.Localita);
            datiaz.Valore = anagraficadati.Localita;
            listaparametri.Add(datiaz);

            datiaz = new ParametriReport();
            datiaz.Nome = "Attivita";
            // An empty string is used when no activity is selected.
            if (AttivitaCorrente == null) datiaz.Valore = string.Empty;
            else datiaz.Valore = AttivitaCorrente.Descrizione;
            listaparametri.Add(datiaz);

            datiaz = new ParametriReport();
            datiaz.Nome = nameof(TotaleDare);
            // ToString uses the current culture, so the decimal separator follows the user's
            // regional settings.
            datiaz.Valore = TotaleDare.ToString();
            listaparametri.Add(datiaz);

            datiaz = new ParametriReport();
            datiaz.Nome = nameof(TotaleAvere);
            datiaz.Valore = TotaleAvere.ToString();
            listaparametri.Add(datiaz);

            datiaz = new ParametriReport();
            datiaz.Nome = "Sbilancio";
            datiaz.Valore = TotaleSbilancio.ToString();
            listaparametri.Add(datiaz);
            // The report receives ListaErrori as bridator data set with company data and totals as
            // parameters.
            var paginardlc = new ElsatixRepo("ControlloPrimaNota", ListaErrori, "ControlloPrimaNota.rdlc",
                listaparametri);
            paginardlc.Show();
        }
    }
}
