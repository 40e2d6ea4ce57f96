/*
 * Builds a trial balance over a chosen period and passes it to a report viewer or an Excel sheet.
 * The constructor loads lookup lists, the chart of accounts and the company. Setters on the year
 * and period type recompute the dates, and the ctr methods called by the screen enable or force
 * dependent options. Stampa and StampaExcel run CalcoloStampaBilancio on a BackgroundWorker, which
 * reads current and prior-year balances, may add accrual and depreciation adjustments into Saldi,
 * merges paired sottoconti and groups rows into SaldiConti. Those rows become two-sided sections
 * or a three-level list, which the completion handlers read back from this same instance.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using StampaBilancio.DataAccess;
using StampaBilancio.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Settoriattivita = LibreriaContabilita.Model.Settoriattivita;

namespace StampaBilancio.VVModel
{
    /// <summary>
    /// Holds every option of the print screen as a notifying property, together with the results of
    /// the last calculation. The worker method and the completion handlers read and write these
    /// same members, so the options and the results of one run travel between threads only through
    /// this instance's state.
    /// </summary>
    public class StampaBilancioVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access object received in the constructor. It supplies activities, annual data, job
        /// orders, sites, cost centres, sectors and asset data for the current company.
        /// </summary>
        private StampaBilancioProvider provider;
        /// <summary>
        /// Optional view reference. When it is set, SceltaAttivita moves the focus back to its year
        /// text box. When it is null, that step is skipped.
        /// </summary>
        public UCStampaBilancio UCSB;
        /// <summary>
        /// Loaded once in the constructor. Its asset account ids are the fallback cost accounts
        /// used by ctrTipoMovimentoCespite when an asset voce's link gives no cost account of its
        /// own.
        /// </summary>
        public LibreriaContabilita.Model.Dgcontabilita DgContabilita { get; set; }
        #region PROPRIETA'
        public event PropertyChangedEventHandler PropertyChanged;

        private bool swstampa;
        /// <summary>
        /// InizioCalcolo and StampaExcel clear this before starting the worker, and each completion
        /// handler sets it back at the end, so the screen cannot start a second run while one is in
        /// progress.
        /// </summary>
        public bool swStampa
        {
            //true per abilitare il tasto stampa, false per disabilitarlo
            get { return swstampa; }
            set
            {
                swstampa = value;
                OnPropertyChanged("swStampa");
            }
        }
        private int stampaesercizio;
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            // A non-zero year recomputes the period through CalcoloPeriodo, which also moves
            // AnnoConfronto to the year before. Assigning zero only stores the value and leaves
            // the dates as they are.
            set
            {
                stampaesercizio = value;
                OnPropertyChanged("StampaEsercizio");
                if (value != 0)
                    CalcoloPeriodo();
            }
        }
        private string stampatipoperiodostampa;
        public string StampaTipoPeriodoStampa
        {
            //P=periodo libero, B=ultimo giornale bollato
            get { return stampatipoperiodostampa; }
            // Any non-empty code recomputes the period. CalcoloPeriodo then reads the year already
            // stored, so the year must be set first for the dates to match it.
            set
            {
                stampatipoperiodostampa = value;
                OnPropertyChanged("StampaTipoPeriodoStampa");
                if (!string.IsNullOrEmpty(value))
                    CalcoloPeriodo();
            }
        }
        private bool swbollato;
        /// <summary>
        /// CalcoloPeriodo sets this to true for the free period and to false for the
        /// stamped-journal period, where the end date comes from the annual data.
        /// </summary>
        public bool swBollato
        {
            //true per abilitare data giornale bollato, false per disabilitarla
            get { return swbollato; }
            set
            {
                swbollato = value;
                OnPropertyChanged("swBollato");
            }
        }
        private DateTime stampadatainizio;
        /// <summary>
        /// Start of the period whose balances are read. For the B and R print types its month and
        /// day also bound the prior-year read in AnnoConfronto.
        /// </summary>
        public DateTime StampaDataInizio
        {
            get { return stampadatainizio; }
            set
            {
                stampadatainizio = value;
                OnPropertyChanged("StampaDataInizio");
            }
        }
        private DateTime stampadatafine;
        /// <summary>
        /// End of the period. It also limits asset depreciation postings when the asset was sold or
        /// lost during the year: only sales dated on or before this date let the depreciation
        /// through.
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
        private string stampatipostampa;
        /// <summary>
        /// Chooses the branch taken in ctrTipoStampa, in the calculation (two-sided sections for C,
        /// three-level list for B and R) and in the report chosen by FineCalcoloStampaBilancio.
        /// StampaExcel runs only for C.
        /// </summary>
        public string StampaTipoStampa
        {
            //B=bilancio, C=contrapposte, R=rapporto anno precedente
            get { return stampatipostampa; }
            set
            {
                stampatipostampa = value;
                OnPropertyChanged("StampaTipoStampa");
            }
        }
        private bool swtipototali;
        public bool swTipoTotali
        {
            //true per abilitare tipo totali, false per disabilitarla
            get { return swtipototali; }
            set
            {
                swtipototali = value;
                OnPropertyChanged("swTipoTotali");
            }
        }
        private string stampatipototali;
        /// <summary>
        /// With A, ctrTotali and ctrTipoStampa force the sottoconto level, and
        /// PreparaSezioniContrapposte adds mastro and conto subtotal rows above each detail row.
        /// With S only the detail rows are written.
        /// </summary>
        public string StampaTipoTotali
        {
            //S=sintetici, A=analitici
            get { return stampatipototali; }
            set
            {
                stampatipototali = value;
                OnPropertyChanged("StampaTipoTotali");
            }
        }
        private string stampalivellostampa;
        /// <summary>
        /// Chooses the code used to group balances: M gives mastro code times 100, C gives mastro
        /// code times 100 plus conto code, and S gives the sottoconto code. For example, mastro 12
        /// and conto 3 group as 1200 at M and 1203 at C.
        /// </summary>
        public string StampaLivelloStampa
        {
            //M=al livello mastro, C=al livello conto, S=al livello sottoconto
            get { return stampalivellostampa; }
            set
            {
                stampalivellostampa = value;
                OnPropertyChanged("StampaLivelloStampa");
            }
        }
        private bool swlivellostampa;
        public bool swLivelloSTampa
        {
            //true per abilitare livello stampa, false per disabilitarla
            get { return swlivellostampa; }
            set
            {
                swlivellostampa = value;
                OnPropertyChanged("swLivelloSTampa");
            }
        }
        private string stampacompetenza;
        /// <summary>
        /// Passed unchanged to every CalcoloSaldi call, together with the cost centre, job order
        /// and site filters.
        /// </summary>
        public string StampaCompetenza
        {
            //R=al livello registrazione, D=al livello documento
            get { return stampacompetenza; }
            set
            {
                stampacompetenza = value;
                OnPropertyChanged("StampaCompetenza");
            }
        }
        private bool swstampaclienti;
        /// <summary>
        /// Together with the soci and fornitori flags, it decides whether the accounts of that
        /// subject type get a row of their own or only add into the conto row of their sector.
        /// </summary>
        public bool swStampaClienti
        {
            //true se spuntato Clienti
            get { return swstampaclienti; }
            set
            {
                swstampaclienti = value;
                OnPropertyChanged("swStampaClienti");
            }
        }
        private bool swstampafornitori;
        public bool swStampaFornitori
        {
            //true se spuntato Fornitori
            get { return swstampafornitori; }
            set
            {
                swstampafornitori = value;
                OnPropertyChanged("swStampaFornitori");
            }
        }
        private bool swstampasoci;
        public bool swStampaSoci
        {
            //true se spuntato Soci
            get { return swstampasoci; }
            set
            {
                swstampasoci = value;
                OnPropertyChanged("swStampaSoci");
            }
        }
        private bool swstampacliforfinale;
        /// <summary>
        /// When true, each subject whose type is ticked goes into saldiclifor and later into a
        /// separate detail report, while its amounts still add into the conto row of the main list.
        /// ctrClifor clears it when no subject type is ticked.
        /// </summary>
        public bool swStampaCliforFinale
        {
            //true se stampa elenco clienti/fornitori/soci
            get { return swstampacliforfinale; }
            set
            {
                swstampacliforfinale = value;
                OnPropertyChanged("swStampaCliforFinale");
            }
        }
        private bool swclifor;
        /// <summary>
        /// Set by ctrClifor to true exactly when at least one of the clienti, fornitori or soci
        /// flags is true.
        /// </summary>
        public bool swClifor
        {
            //true abilita stampa su clienti/fornitori/soci
            get { return swclifor; }
            set
            {
                swclifor = value;
                OnPropertyChanged("swClifor");
            }
        }
        private string stampaopzioni;
        /// <summary>
        /// Filters balances in the calculation by TipoSottoconto: P keeps P and O rows, E keeps
        /// only E rows, T keeps all. For print type C it also decides which of the three sections
        /// are built.
        /// </summary>
        public string StampaOpzioni
        {
            //P= patrimoniale, E= economica, T= tutto
            get { return stampaopzioni; }
            set
            {
                stampaopzioni = value;
                OnPropertyChanged("StampaOpzioni");
            }
        }
        private string stampaarrotondamento;
        /// <summary>
        /// With E, each grouped row's Saldo is rounded to zero decimals after grouping, and its
        /// change from the opening amount is recomputed. The opening, debit and credit amounts keep
        /// their cents.
        /// </summary>
        public string StampaArrotondamento
        {
            //C= centesimi, E= euro
            get { return stampaarrotondamento; }
            set
            {
                stampaarrotondamento = value;
                OnPropertyChanged("StampaArrotondamento");
            }

        }
        private bool swstampapercentuale;
        /// <summary>
        /// When true, PreparaSezioniContrapposte and PreparaSezioniContrapposteClifor give each row
        /// its share of its own side's total. ctrTipoStampa clears it for the B and R types.
        /// </summary>
        public bool swStampaPercentuale
        {
            //true per stampa percentuale
            get { return swstampapercentuale; }
            set
            {
                swstampapercentuale = value;
                OnPropertyChanged("swStampaPercentuale");
            }
        }
        private bool swpercentuale;
        public bool swPercentuale
        {
            //true per abilitare % a video
            get { return swpercentuale; }
            set
            {
                swpercentuale = value;
                OnPropertyChanged("swPercentuale");
            }
        }

        private bool swstampariportoannoprecedente;
        /// <summary>
        /// When true, the prior-year balances are read for print type C too, and prior-year
        /// accounts missing from the current balances are added. It also suppresses the imbalance
        /// message. SceltaAttivita clears it when the opening has already been posted.
        /// </summary>
        public bool swStampaRiportoAnnoPrecedente
        {
            //true per stampa riporto anno precedente a dettaglio
            get { return swstampariportoannoprecedente; }
            set
            {
                swstampariportoannoprecedente = value;
                OnPropertyChanged("swStampaRiportoAnnoPrecedente");
            }
        }
        private int annoconfronto;
        /// <summary>
        /// CalcoloPeriodo sets it to StampaEsercizio minus one. It is the year read for prior-year
        /// balances and, for print type R, the comparison-year parameter of the report.
        /// </summary>
        public int AnnoConfronto
        {
            get { return annoconfronto; }
            set
            {
                annoconfronto = value;
                OnPropertyChanged("AnnoConfronto");
            }
        }
        private bool swstampaamministratore;
        /// <summary>
        /// FineCalcoloStampaBilancio adds the officer's role and name only when this is true and
        /// CaricaSociale is loaded with a non-zero Carica. Otherwise the Amministratore parameter
        /// is an empty string.
        /// </summary>
        public bool swStampaAmministratore
        {
            //true per stampa riporto amministratore a dettaglio
            get { return swstampaamministratore; }
            set
            {
                swstampaamministratore = value;
                OnPropertyChanged("swStampaAmministratore");
            }
        }
        private bool swamministratore;
        public bool swAmministratore
        {
            //true per abilitare amministratore
            get { return swamministratore; }
            set
            {
                swamministratore = value;
                OnPropertyChanged("swAmministratore");
            }
        }
        private bool swrilevazionerateirisconti;
        /// <summary>
        /// When true, the calculation reads the year's accruals and deferrals, computes their
        /// amounts and adds their postings into Saldi as adjustment rows with Rilevazione R.
        /// Nothing is written elsewhere.
        /// </summary>
        public bool swRilevazioneRateiRisconti
        {
            //true per rilevazione rateirisconti
            get { return swrilevazionerateirisconti; }
            set
            {
                swrilevazionerateirisconti = value;
                OnPropertyChanged("swRilevazioneRateiRisconti");
            }
        }
        private bool swrilevazionequotecespiti;
        /// <summary>
        /// When true, depreciation movements of the year that are not yet linked to a journal entry
        /// are added into Saldi as cost and fund adjustment rows through ctrTipoMovimentoCespite.
        /// </summary>
        public bool swRilevazioneQuoteCespiti
        {
            //true per rilevazione quote ammortamento cespiti
            get { return swrilevazionequotecespiti; }
            set
            {
                swrilevazionequotecespiti = value;
                OnPropertyChanged("swRilevazioneQuoteCespiti");
            }
        }
        private bool swstampacriteriocassa;
        /// <summary>
        /// Passed as the last argument of every CalcoloSaldi call, so the current and prior-year
        /// readings use the same basis.
        /// </summary>
        public bool swStampaCriterioCassa
        {
            //true se dettaglio criterio di cassa
            get { return swstampacriteriocassa; }
            set
            {
                swstampacriteriocassa = value;
                OnPropertyChanged("swStampaCriterioCassa");
            }
        }
        private bool swnostampadata;
        /// <summary>
        /// Turned into the report parameter StampaPiede, which is N when this is true and S
        /// otherwise.
        /// </summary>
        public bool swNoStampaData
        {
            //true no stampa data ai piedi
            get { return swnostampadata; }
            set
            {
                swnostampadata = value;
                OnPropertyChanged("swNoStampaData");
            }
        }
        private bool swstampaperiodo;
        /// <summary>
        /// Turned into the report parameter StampaPeriodo, which is S when this is true and N
        /// otherwise.
        /// </summary>
        public bool swStampaPeriodo
        {
            //true per stampare il periodo richiesto
            get { return swstampaperiodo; }
            set
            {
                swstampaperiodo = value;
                OnPropertyChanged("swStampaPeriodo");
            }
        }
        private int? idcentrocosto;
        /// <summary>
        /// Null means no filter. A non-null value is passed to CalcoloSaldi and adds the cost
        /// centre description to the report parameters. Any non-zero filter among the three also
        /// suppresses the imbalance message.
        /// </summary>
        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set
            {
                idcentrocosto = value;
                OnPropertyChanged("IdCentroCosto");
            }
        }
        private int? idappaltocommessa;
        /// <summary>
        /// Same rule as the cost centre filter. ctrCantiere checks that a chosen site belongs to
        /// the chosen job order.
        /// </summary>
        public int? IdAppaltoCommessa
        {
            get { return idappaltocommessa; }
            set
            {
                idappaltocommessa = value;
                OnPropertyChanged("IdAppaltoCommessa");
            }
        }
        private int? idcantiere;
        public int? IdCantiere
        {
            get { return idcantiere; }
            set
            {
                idcantiere = value;
                OnPropertyChanged("IdCantiere");
            }
        }
        private bool swaperturaeffettuata;
        /// <summary>
        /// SceltaAttivita sets it to false when the activity's annual data has AperturaEffettuata,
        /// and to true otherwise. The screen reads it to allow or block the prior-year option.
        /// </summary>
        public bool swAperturaEffettuata
        {
            //se apertura effettuata allora non può stampare riporto
            get { return swaperturaeffettuata; }
            set
            {
                swaperturaeffettuata = value;
                OnPropertyChanged("swAperturaEffettuata");
            }
        }
        private Aziende aziendacorrente;
        /// <summary>
        /// ImpostaAzienda copies its Id into InfoGlobali.IdAziendaCorrente as Int16 and reloads the
        /// company from there, so the global id and this object stay in step.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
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
        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }
        private Aziendedatiannuali datiannuali;
        public Aziendedatiannuali DatiAnnuali
        {
            get { return datiannuali; }
            set
            {
                datiannuali = value;
                OnPropertyChanged("DatiAnnuali");
            }
        }
        private ObservableCollection<Aziendedatiannuali> listadatiannuali;
        public ObservableCollection<Aziendedatiannuali> ListaDatiAnnuali
        {
            get { return listadatiannuali; }
            set
            {
                listadatiannuali = value;
                OnPropertyChanged("ListaDatiAnnuali");
            }
        }
        private Aziendeattivitadatiannuali attivitadatiannuali;
        /// <summary>
        /// Annual data of the selected activity for the chosen year, or an empty instance when the
        /// activity Id is 0. Its RegimeIVA picks the wording of the closing rows and its
        /// AperturaEffettuata drives swAperturaEffettuata.
        /// </summary>
        public Aziendeattivitadatiannuali AttivitaDatiAnnuali
        {
            get { return attivitadatiannuali; }
            set
            {
                attivitadatiannuali = value;
                OnPropertyChanged("AttivitaDatiAnnuali");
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
        private Aziendecarichprinevani caricasociale;
        /// <summary>
        /// Company officer loaded in ImpostaAzienda. Its Carica is matched against
        /// ListaCarichprineVani by its two-digit text, so Carica 7 looks up code 07.
        /// </summary>
        public Aziendecarichprinevani CaricaSociale
        {
            get { return caricasociale; }
            set
            {
                caricasociale = value;
                OnPropertyChanged("CaricaSociale");
            }
        }
        private ObservableCollection<Cespitivoci> listacespitivoci;
        /// <summary>
        /// Asset categories. Each asset's IdVoce is looked up here to reach the account link in
        /// ListaVociRaccordi.
        /// </summary>
        public ObservableCollection<Cespitivoci> ListaCespitiVoci
        {
            get { return listacespitivoci; }
            set
            {
                listacespitivoci = value;
                OnPropertyChanged("ListaCespitiVoci");
            }
        }
        private ObservableCollection<Cespitiraccordi> listavociraccordi;
        /// <summary>
        /// Account links per asset category, giving the cost and fund accounts for ordinary,
        /// accelerated and non-deductible depreciation.
        /// </summary>
        public ObservableCollection<Cespitiraccordi> ListaVociRaccordi
        {
            get { return listavociraccordi; }
            set
            {
                listavociraccordi = value;
                OnPropertyChanged("ListaVociRaccordi");
            }
        }
        /// <summary>
        /// Code and description pairs filled in the constructor for the screen's choice lists. The
        /// codes are the values the calculation compares against.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoPeriodoStampa { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoStampa { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoTotali { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaLivelloStampa { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaOpzioni { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaArrotondamento { get; set; }
        /// <summary>
        /// Loaded from GestoreTabelle with the argument 5 and searched by two-digit code when the
        /// officer's role is printed.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCarichprineVani { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCompetenza { get; set; }
        /// <summary>
        /// ContabilizzazioneRateiRisconti takes the first causale of type RR from this list and
        /// reads its model.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        /// <summary>
        /// Loaded for the company's balance structure. It maps a client, supplier or partner id to
        /// its sector, code and name.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        /// <summary>
        /// The chart of accounts loaded by level. Mastri are searched by Codice when descriptions
        /// are printed and by Id when walking up from a conto. Conti and sottoconti are searched by
        /// Id.
        /// </summary>
        public ObservableCollection<Pianoconti> ListaMastri { get; set; }
        public ObservableCollection<Pianoconti> ListaConti { get; set; }
        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }
        /// <summary>
        /// Activity sectors for the company's balance structure. Each sector gives the conto under
        /// which its clients, suppliers or partners are grouped.
        /// </summary>
        public ObservableCollection<Settoriattivita> ListaSettoriAttivita { get; set; }
        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }
        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }
        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }
        private Causalicontabili causalecorrente;
        public Causalicontabili CausaleCorrente
        {
            get { return causalecorrente; }
            set
            {
                causalecorrente = value;
                OnPropertyChanged("CausaleCorrente");
            }
        }
        private Modellicontabili modellocausale;
        public Modellicontabili ModelloCausale
        {
            get { return modellocausale; }
            set
            {
                modellocausale = value;
                OnPropertyChanged("ModelloCausale");
            }
        }
        private string calcolostampa;
        /// <summary>
        /// Step log that grows during a run, starting empty each time. It also collects clients
        /// whose sector is missing, which are left out of the print.
        /// </summary>
        public string CalcoloStampa
        {
            get { return calcolostampa; }
            set
            {
                calcolostampa = value;
                OnPropertyChanged("CalcoloStampa");
            }
        }
        private string tempoesecuzione;
        /// <summary>
        /// Run time of the last calculation as hours, minutes and seconds, each padded to two
        /// digits.
        /// </summary>
        public string TempoEsecuzione
        {
            get { return tempoesecuzione; }
            set
            {
                tempoesecuzione = value;
                OnPropertyChanged("TempoEsecuzione");
            }
        }
        private ObservableCollection<SaldiContabili> saldi;
        /// <summary>
        /// Current-period balances. The calculation reads them, ScriviPNC appends or updates
        /// adjustment rows in them, and AccorpaSottoconti merges paired sottoconti in place before
        /// grouping.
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
        private ObservableCollection<SezioneContrapposte> listasezionicontrapposte;
        /// <summary>
        /// Rebuilt from empty on each type C run. Each element is one printed line with a left and
        /// a right side, tagged with its section number 1, 2 or 3.
        /// </summary>
        public ObservableCollection<SezioneContrapposte> ListaSezioniContrapposte
        {
            get { return listasezionicontrapposte; }
            set
            {
                listasezionicontrapposte = value;
                OnPropertyChanged("ListaSezioniContrapposte");
            }
        }
        private ObservableCollection<SezioneContrapposte> listasezionicontrapposteanalitica;
        public ObservableCollection<SezioneContrapposte> ListaSezioniContrapposteAnalitica
        {
            get { return listasezionicontrapposteanalitica; }
            set
            {
                listasezionicontrapposteanalitica = value;
                OnPropertyChanged("ListaSezioniContrapposteAnalitica");
            }
        }
        private ObservableCollection<SezioneContrapposte> listasezionicontrapposteclifor;
        /// <summary>
        /// Rebuilt on each run of any print type, and filled only when swStampaCliforFinale is
        /// true.
        /// </summary>
        public ObservableCollection<SezioneContrapposte> ListaSezioniContrapposteClifor
        {
            get { return listasezionicontrapposteclifor; }
            set
            {
                listasezionicontrapposteclifor = value;
                OnPropertyChanged("ListaSezioniContrapposteClifor");
            }
        }
        private ObservableCollection<Bilancio> listabilancio;
        /// <summary>
        /// Rebuilt on each B or R run as mastro, conto and sottoconto rows in print order, with
        /// blank rows between mastri.
        /// </summary>
        public ObservableCollection<Bilancio> ListaBilancio
        {
            get { return listabilancio; }
            set
            {
                listabilancio = value;
                OnPropertyChanged("ListaBilancio");
            }
        }
        private decimal iniziale;
        /// <summary>
        /// Grand totals of a B or R run, reset to zero at its start. Dare and Avere also take in
        /// each row's opening amount on the side given by its sign.
        /// </summary>
        public decimal Iniziale
        {
            get { return iniziale; }
            set
            {
                iniziale = value;
                OnPropertyChanged("Iniziale");
            }
        }
        private decimal dare;
        public decimal Dare
        {
            get { return dare; }
            set
            {
                dare = value;
                OnPropertyChanged("Dare");
            }
        }
        private decimal avere;
        public decimal Avere
        {
            get { return avere; }
            set
            {
                avere = value;
                OnPropertyChanged("Avere");
            }
        }
        private decimal saldo;
        public decimal Saldo
        {
            get { return saldo; }
            set
            {
                saldo = value;
                OnPropertyChanged("Saldo");
            }
        }
        private decimal variazione;
        public decimal Variazione
        {
            get { return variazione; }
            set
            {
                variazione = value;
                OnPropertyChanged("Variazione");
            }
        }
        private decimal percentuale;
        /// <summary>
        /// Change of the grand Saldo against Iniziale in percent. It is set only when Iniziale is
        /// non-zero and is otherwise left as it was.
        /// </summary>
        public decimal Percentuale
        {
            get { return percentuale; }
            set
            {
                percentuale = value;
                OnPropertyChanged("Percentuale");
            }
        }
        private decimal sbilancio;
        /// <summary>
        /// Reset to zero at the start of each run. Each built section adds or subtracts its own
        /// imbalance, and FineCalcoloStampaBilancio shows a message when the sum stays non-zero for
        /// a full type C print.
        /// </summary>
        public decimal Sbilancio
        {
            get { return sbilancio; }
            set
            {
                sbilancio = value;
                OnPropertyChanged("Sbilancio");
            }
        }
        private TotaliCespite totalicespiti;
        /// <summary>
        /// Replaced by CalcoloTotali with the running totals of one asset's movements.
        /// </summary>
        public TotaliCespite TotaliCespiti
        {
            get { return totalicespiti; }
            set
            {
                totalicespiti = value;
                OnPropertyChanged("TotaliCespiti");
            }
        }

        #endregion PROPRIETA'

        #region COSTRUTTORE
        /// <summary>
        /// Loads the fixed choice lists, the company, the chart of accounts and the asset tables,
        /// then sets the enable flags, then calls ImpostaAzienda, and only then sets the option
        /// defaults. ImpostaAzienda can clear swStampaRiportoAnnoPrecedente, and the defaults
        /// assigned afterwards override what it chose.
        /// </summary>
        public StampaBilancioVVM(StampaBilancioProvider provider)
        {
            this.provider = provider;
            DgContabilita = LibreriaContabilita.DataAccess.ArchiviProvider.GetDgContabilita();
            ListaTipoPeriodoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoPeriodoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "Periodo libero" });
            ListaTipoPeriodoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "B", Descrizione = "Ultimo giornale bollato" });
            ListaTipoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Sezioni contrapposte" });
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "B", Descrizione = "Bilancio" });
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "R", Descrizione = "Rapporto anno precedente" });
            ListaTipoTotali = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoTotali.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Sintetici" });
            ListaTipoTotali.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Analitici" });
            ListaLivelloStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaLivelloStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Mastro" });
            ListaLivelloStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Conto" });
            ListaLivelloStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Sottoconto" });
            ListaOpzioni = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaOpzioni.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Patrimoniale" });
            ListaOpzioni.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Economica" });
            ListaOpzioni.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Entrambe" });
            ListaArrotondamento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaArrotondamento.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Centesimi" });
            ListaArrotondamento.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Euro" });
            ListaCompetenza = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaCompetenza.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "R", Descrizione = "Data registrazione" });
            ListaCompetenza.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Data documento" });
            ListaCarichprineVani = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(5);
            ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(true);
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // InfoGlobali.IdAziendaCorrente must already hold a company id when this view model is
            // built, because the first company is taken from it.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
            // The same call with S, M and C returns the sottoconti, mastri and conti. All three
            // lists are needed later to climb from a sottoconto to its conto and mastro.
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            ListaMastri = GestorePianoConti.GetSottocontiPco(null, null, "M", null);
            ListaConti = GestorePianoConti.GetSottocontiPco(null, null, "C", null);
            ListaCespitiVoci = provider.LeggiCespitiVoci();
            ListaVociRaccordi = provider.LeggiCespitiRaccordi();
            //impostazioni iniziali
            swStampa = true;
            swBollato = true;
            swTipoTotali = true;
            swLivelloSTampa = true;
            swClifor = false;
            swPercentuale = true;
            swAmministratore = true;
            // Sets the year while StampaTipoPeriodoStampa is still null, so CalcoloPeriodo only
            // sets AnnoConfronto here. Assigning P on the next line runs CalcoloPeriodo again and
            // fills the start and end dates.
            ImpostaAzienda();
            //modifica dopo impostaazienda
            StampaTipoPeriodoStampa = "P";
            StampaTipoStampa = "C";
            StampaTipoTotali = "S";
            StampaLivelloStampa = "S";
            StampaCompetenza = "R";
            swStampaClienti = false;
            swStampaFornitori = false;
            swStampaSoci = false;
            swStampaCliforFinale = false;
            StampaOpzioni = "T";
            StampaArrotondamento = "C";
            swStampaPercentuale = true;
            swStampaRiportoAnnoPrecedente = false;
            swStampaAmministratore = false;
            swRilevazioneRateiRisconti = false;
            swRilevazioneQuoteCespiti = false;
            swStampaCriterioCassa = false;
            swNoStampaData = false;
            swStampaPeriodo = false;
        }
        #endregion COSTRUTTORE

        #region METODI
        /// <summary>
        /// Switches the screen to AziendaCorrente and reloads everything that depends on the
        /// company. The annual data must be loaded before the year is set, because the B period
        /// reads it, and LeggiAttivita must run before SceltaAttivita, which checks the chosen
        /// activity against the year.
        /// </summary>
        public void ImpostaAzienda()
        {
            // The global company id is Int16, so the Id is narrowed before being stored, and the
            // company is then read back through that global value.
            Libreria.InfoGlobali.IdAziendaCorrente = (Int16)AziendaCorrente.Id;
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
            CaricaSociale = provider.GetCaricaSociale();
            ListaDatiAnnuali = provider.GetDatiAnnuali();
            LeggiAttivita();
            StampaEsercizio = CalcoloEsercizio();
            SceltaAttivita();
            ListaCommesse = provider.CaricaCommesse(AziendaCorrente.Id);
            ListaCantieri = provider.CaricaCantieri(AziendaCorrente.Id);
            ListaCentriCosto = provider.CaricaCentriCosto();
            // StrutturaBilancio selects which sectors and which clients, suppliers and partners
            // belong to the company's balance structure.
            ListaSettoriAttivita = provider.GetSettoriAttivita((int)AziendaCorrente.StrutturaBilancio);
            ListaClientiFornitori = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(Libreria.FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
        }
        /// <summary>
        /// A null or zero current year on the company falls back to the calendar year of
        /// DateTime.Now. Any other value is returned unchanged.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (AziendaCorrente.EsercizioCorrente.IsNullOrZero())
                return DateTime.Now.Year;
            else
                return AziendaCorrente.EsercizioCorrente.Value;
        }
        /// <summary>
        /// CalcoloPeriodoSolare fills the solar start and end of the chosen year. With P both dates
        /// are used. With B the start is kept and the end becomes the stamped-journal registration
        /// date stored for that year. Any other code, including null, leaves the dates untouched.
        /// AnnoConfronto is updated in every case.
        /// </summary>
        private void CalcoloPeriodo()
        {
            DateTime datainizio = new DateTime();
            DateTime datafine = new DateTime();
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(StampaEsercizio, ref datainizio, ref datafine);
            switch (StampaTipoPeriodoStampa)
            {
                case "P":
                    StampaDataInizio = datainizio;
                    StampaDataFine = datafine;
                    swBollato = true;
                    break;
                case "B":
                    // The annual data row for the year is kept in DatiAnnuali, so the end date
                    // shown comes from the same row that the property exposes.
                    DatiAnnuali = ListaDatiAnnuali.FirstOrDefault(x => x.Anno == StampaEsercizio);
                    StampaDataInizio = datainizio;
                    StampaDataFine = DatiAnnuali.GiornaleBollatoDataRegistrazione.Value;
                    swBollato = false;
                    break;
                default:
                    break;
            }
            AnnoConfronto = StampaEsercizio - 1;
        }
        /// <summary>
        /// Called after the print type changes. Type C enables both the totals and level choices,
        /// unless analytic totals already force the sottoconto level. Types B and R set the same
        /// state: both choices disabled, analytic totals and sottoconto level forced, and
        /// percentage and officer printing turned off and locked.
        /// </summary>
        internal void ctrTipoStampa()
        {
            switch (StampaTipoStampa)
            {
                case "C":
                    swTipoTotali = true;
                    swLivelloSTampa = true;
                    if (StampaTipoTotali == "A")
                    {
                        swLivelloSTampa = false;
                        StampaLivelloStampa = "S";
                    }
                    break;
                case "B":
                    swTipoTotali = false;
                    swLivelloSTampa = false;
                    swPercentuale = false;
                    swAmministratore = false;
                    //obbligo stampa
                    StampaTipoTotali = "A";
                    StampaLivelloStampa = "S";
                    swStampaPercentuale = false;
                    swStampaAmministratore = false;
                    break;
                case "R":
                    swTipoTotali = false;
                    swLivelloSTampa = false;
                    swPercentuale = false;
                    swAmministratore = false;
                    //obbligo stampa
                    StampaTipoTotali = "A";
                    StampaLivelloStampa = "S";
                    swStampaPercentuale = false;
                    swStampaAmministratore = false;
                    break;
                default:
                    break;
            }
        }
        /// <summary>
        /// Called after the totals type changes. Analytic totals lock the level choice at
        /// sottoconto, and any other value unlocks it while keeping the current level.
        /// </summary>
        internal void ctrTotali()
        {
            swLivelloSTampa = true;
            if (StampaTipoTotali == "A")
            {
                swLivelloSTampa = false;
                StampaLivelloStampa = "S";
            }
        }
        /// <summary>
        /// Called after any subject flag changes. It turns swClifor on when at least one of the
        /// three flags is set, and otherwise also clears the final-list flag, so a detail list is
        /// never requested for no subject type.
        /// </summary>
        internal void ctrClifor()
        {
            swClifor = false;
            if (swStampaClienti || swStampaFornitori || swStampaSoci)
                swClifor = true;
            else
                swStampaCliforFinale = false;
        }
        /// <summary>
        /// Returns false, after an error message, only when both ids are non-zero and the site
        /// differs from the one stored on the job order. A missing or zero id on either side
        /// passes. The job order must be present in ListaCommesse.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere)
        {
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !Libreria.FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                Aziendeappaltocommessa cantiere = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != cantiere.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            return true;
        }
        internal void LeggiAttivita()
        {
            // When the provider returns null, AttivitaCorrente keeps whatever value it had before.
            ListaAttivita =provider.CaricaAttivita(AziendaCorrente.Id);
            if (ListaAttivita != null)
            {
                // With more than two activities the first entry is taken, even if bridator Id is 0.
                // Otherwise the first entry with a non-zero Id is taken.
                if (ListaAttivita.Count() > 2)
                    AttivitaCorrente = ListaAttivita.FirstOrDefault();
                else
                    AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
            }
        }
        /// <summary>
        /// With a real activity (Id not 0), it checks that the activity has annual data for
        /// StampaEsercizio. If not, it shows an error and resets the year, which recomputes the
        /// period. Otherwise it selects that year's data. With Id 0 it uses empty annual data and
        /// resets the year. AttivitaCorrente must not be null here.
        /// </summary>
        internal void SceltaAttivita()
        {
            if (AttivitaCorrente.Id != 0)
            {
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    StampaEsercizio = CalcoloEsercizio();
                    if (UCSB != null)
                        UCSB.txtEsercizio.Focus();
                }
                else
                {
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == StampaEsercizio);
                }
            }
            else
            {
                AttivitaDatiAnnuali = new Aziendeattivitadatiannuali();
                StampaEsercizio = CalcoloEsercizio();
            }
            // Computed after the branch above, so the opening check uses whichever annual data
            // ended up selected. A posted opening blocks and clears the prior-year option.
            swAperturaEffettuata = true;
            if(AttivitaDatiAnnuali.AperturaEffettuata==true)
            {
                swAperturaEffettuata = false;
                swStampaRiportoAnnoPrecedente = false;
            }
            if (UCSB != null)
                UCSB.txtEsercizio.Focus();
        }
        /// <summary>
        /// Raises PropertyChanged with the given name. With no subscriber, as during construction,
        /// nothing happens.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Both the print button and the calculation share InizioCalcolo. The report is shown later
        /// by FineCalcoloStampaBilancio, not by this call.
        /// </summary>
        internal void Stampa()
        {
            InizioCalcolo();
        }
        /// <summary>
        /// Disables printing, then runs CalcoloStampaBilancio on a BackgroundWorker. When it is
        /// started from the UI thread, the completion handler runs back on the UI thread, where the
        /// reports are opened. No progress or cancellation is wired.
        /// </summary>
        internal void InizioCalcolo()
        {
            swStampa = false;
            BackgroundWorker bgw = new BackgroundWorker();
            bgw.DoWork += new System.ComponentModel.DoWorkEventHandler(CalcoloStampaBilancio);
            bgw.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.FineCalcoloStampaBilancio);
            bgw.RunWorkerAsync();
        }
        /// <summary>
        /// Runs on the worker thread. It reads the prior-year balances the chosen type needs, reads
        /// the current balances, adds optional accrual and depreciation adjustments, merges paired
        /// sottoconti, filters and groups rows into SaldiConti, optionally rounds and sorts them,
        /// and builds the output lists for the chosen print type. The results are left in the view
        /// model's properties.
        /// </summary>
        private void CalcoloStampaBilancio(object sender, DoWorkEventArgs e)
        {
            int opcentesimi = 100;
            Stopwatch sw = new Stopwatch();
            sw.Start();
            ObservableCollection<Primanota> listascritture = new ObservableCollection<Primanota>();
            // Without an activity the balances are read for activity id 0.
            int idattivita = 0;
            if (AttivitaCorrente != null)
                idattivita = AttivitaCorrente.Id;
            CalcoloStampa = string.Empty;
            Sbilancio = 0;
            //Lettura saldi anno precedente
            ObservableCollection<SaldiContabili> lstsaldiconti = new ObservableCollection<SaldiContabili>();
            //se non stampo il rapporto, faccio intero anno sennò dalla data inizio esercizio a data fine
            if (swStampaRiportoAnnoPrecedente)
            {
                // With the prior-year option, the prior balances come from AnnoConfronto and are
                // merged into paired sottoconti the same way as the current ones, so the keys
                // match when they are looked up later.
                CalcoloStampa = CalcoloStampa + "Lettura Saldi anno precedente" + Environment.NewLine;
                lstsaldiconti = LibreriaContabilita.MovimentiContabili.CalcoloSaldi(idattivita, AnnoConfronto, new DateTime(AnnoConfronto, 1, 1), new DateTime(AnnoConfronto + 1, 12, 31), IdCentroCosto, IdAppaltoCommessa, IdCantiere, StampaCompetenza, false,swStampaCriterioCassa);
                lstsaldiconti = AccorpaSottoconti(lstsaldiconti);
            }
            // For print types B and R this read replaces any earlier one. The prior year is then
            // bounded by the same month and day as StampaDataInizio and StampaDataFine, so both
            // years cover the same part of the year.
            if (StampaTipoStampa != "C")
            {
                CalcoloStampa = CalcoloStampa + "Lettura Saldi anno precedente" + Environment.NewLine;
                lstsaldiconti = LibreriaContabilita.MovimentiContabili.CalcoloSaldi(idattivita, AnnoConfronto, new DateTime(AnnoConfronto, StampaDataInizio.Month, StampaDataInizio.Day), new DateTime(AnnoConfronto, StampaDataFine.Month, StampaDataFine.Day), IdCentroCosto, IdAppaltoCommessa, IdCantiere, StampaCompetenza,false,swStampaCriterioCassa);
                lstsaldiconti = AccorpaSottoconti(lstsaldiconti);
            }
            //Lettura Saldi
            CalcoloStampa = CalcoloStampa + "Lettura Saldi" + Environment.NewLine;
            // Current balances for the activity and period with the same filters. Later steps add
            // to and merge this collection in place.
            Saldi = LibreriaContabilita.MovimentiContabili.CalcoloSaldi(idattivita, StampaEsercizio, StampaDataInizio, StampaDataFine, IdCentroCosto, IdAppaltoCommessa, IdCantiere, StampaCompetenza,false,swStampaCriterioCassa);
            // The adjustments must be added after Saldi is read, because
            // ContabilizzazioneRateiRisconti posts through ScriviPNC, which looks up and appends
            // rows in Saldi.
            if (swRilevazioneRateiRisconti)
            {
                ObservableCollection<PrimaNotaRateirisconti> listapnrateiristonti = LibreriaContabilita.MovimentiContabili.LeggiRateiRisconti(idattivita, StampaEsercizio);
                //calcolo importi rateirisconti
                LibreriaContabilita.MovimentiContabili.CalcoloRateiRisconti(listapnrateiristonti, false, false);
                //contabilizzazione rateieristonti
                ContabilizzazioneRateiRisconti(listapnrateiristonti);
            }
            // Only assets with at least one FO, FA or ND movement in the print year that has no
            // journal link are taken. For each asset, movven is its first full sale or loss (PE or
            // VE) of the year with no journal link. Partial sales are ignored.
            if (swRilevazioneQuoteCespiti)
            {
                ObservableCollection<Cespitianagrafica> listacespiti = new ObservableCollection<Cespitianagrafica>();
                listacespiti = provider.LeggiCespitiGruppi(idattivita);
                decimal importoquota = 0;
                foreach (Cespitianagrafica cespite in listacespiti.Where(x => x.ListaMovimenti.Where(y => (y.TipoMovimento == "FO" || y.TipoMovimento == "FA" || y.TipoMovimento == "ND") && y.DataMovimento.Year == StampaEsercizio && y.IdPrimaNota == null).Count() != 0))
                {
                    Cespitimovimenti movven = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "PE"|| x.TipoMovimento == "VE") && x.DataMovimento.Year == StampaEsercizio && x.swVenditaParziale != true && x.IdPrimaNota == null);
                    foreach (Cespitimovimenti movfa in cespite.ListaMovimenti.Where(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "ND") && x.DataMovimento.Year == StampaEsercizio && x.IdPrimaNota == null))
                    {
                        // The asset's category must be in ListaCespitiVoci. A missing account link
                        // becomes an empty instance to avoid a null reference, and where its
                        // accounts are null or zero ctrTipoMovimentoCespite falls back to the
                        // DgContabilita account.
                        Cespitivoci voce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);
                        Cespitiraccordi voceraccordo = ListaVociRaccordi.FirstOrDefault(x => x.Id == voce.IdCespitiRaccordi);
                        if (voceraccordo == null)
                            voceraccordo = new Cespitiraccordi();
                        importoquota = movfa.ValoreMovimento;
                        switch (movfa.TipoMovimento)
                        {
                            case "FO":
                                // Without a full sale in the year the quota is always posted. With
                                // one, it is posted only when the sale falls on or before the end
                                // of the printed period.
                                if (movven == null)
                                {
                                    ctrTipoMovimentoCespite(importoquota,DgContabilita.CespitiContoOrdinario,voceraccordo.ContoCostoAmmortamentoOrdinario, voceraccordo.ContoFondoAmmortamentoOrdinario);
                                }
                                else
                                {
                                    if (movven.DataMovimento <= StampaDataFine)
                                        ctrTipoMovimentoCespite(importoquota, DgContabilita.CespitiContoOrdinario, voceraccordo.ContoCostoAmmortamentoOrdinario, voceraccordo.ContoFondoAmmortamentoOrdinario);
                                }
                                break;
                            case "FA":
                                if (movven == null)
                                {
                                    ctrTipoMovimentoCespite(importoquota, DgContabilita.CespitiContoAnticipato, voceraccordo.ContoCostoAmmortamentoAnticipato, voceraccordo.ContoFondoAmmortamentoAnticipato);
                                }
                                else
                                {
                                    if (movven.DataMovimento <= StampaDataFine)
                                        ctrTipoMovimentoCespite(importoquota, DgContabilita.CespitiContoAnticipato, voceraccordo.ContoCostoAmmortamentoAnticipato, voceraccordo.ContoFondoAmmortamentoAnticipato);
                                }
                                break;
                            case "ND":
                                if (movven == null)
                                {
                                    // Non-deductible depreciation passes no category cost account,
                                    // so its cost side always comes from DgContabilita, while the
                                    // fund account still comes from the category link.
                                    ctrTipoMovimentoCespite(movfa.ValoreMovimento, DgContabilita.CespitiContoNonDedicibile, null, voceraccordo.ContoFondoAmmortamentoNonDeducibile);
                                }
                                else
                                {
                                    if (movven.DataMovimento <= StampaDataFine)
                                        ctrTipoMovimentoCespite(movfa.ValoreMovimento, DgContabilita.CespitiContoNonDedicibile, null, voceraccordo.ContoFondoAmmortamentoNonDeducibile);
                                }
                                break;
                            default:
                                break;
                        }
                    }
                }
            }
            CalcoloStampa = CalcoloStampa + "Preparazione dati" + Environment.NewLine;
            //accorpamento clifor
            Saldi = AccorpaSottoconti(Saldi);
            //preparazione lista
            ObservableCollection<SaldiConti> saldiconti = new ObservableCollection<SaldiConti>();
            ObservableCollection<SaldiConti> saldiclifor = new ObservableCollection<SaldiConti>();
            // For R and C, prior-year accounts with a non-zero balance that are missing from the
            // current balances are added with that balance as opening, so they still appear. For
            // C, the prior list is empty unless the prior-year option is on, so nothing is added.
            if (StampaTipoStampa == "R" || StampaTipoStampa == "C")
            {
                //aggiunta saldi anno precedente mancanti in Saldi
                foreach (SaldiContabili item in lstsaldiconti.Where(x => x.Saldo != 0))
                {
                    if (Saldi.Where(x => x.TipoConto == item.TipoConto && x.IdConto == item.IdConto).Count() == 0)
                    {
                        SaldiContabili newitem = new SaldiContabili
                        {
                            IdAzienda = item.IdAzienda,
                            IdAttivita = item.IdAttivita,
                            Esercizio = StampaEsercizio,
                            TipoConto = item.TipoConto,
                            TipoSottoconto = item.TipoSottoconto,
                            IdConto = item.IdConto,
                            Apertura = item.Saldo
                        };
                        // In the R comparison, a non-economic account that exists only in the
                        // prior year gets a movement equal and opposite to bridator opening. For
                        // example, Apertura 300 gives Dare -300, and Apertura -200 gives Avere
                        // 200.
                        if (newitem.TipoSottoconto != "E" && StampaTipoStampa == "R")
                        {
                            if (newitem.Apertura > 0)
                                newitem.Dare = newitem.Apertura * -1;
                            else
                                newitem.Avere = newitem.Apertura * -1;
                        }
                        Saldi.Add(newitem);
                    }
                }
            }
            // For each balance: subjects are forced into the patrimonial side, a missing opening
            // is filled from the prior year, rows are dropped by the C zero rule and by
            // StampaOpzioni, and the surviving rows are mapped to a mastro, conto and print code
            // and added into saldiconti.
            foreach (SaldiContabili item in Saldi)
            {
                bool swstampa = true;
                // Clients, suppliers and partners always count as patrimonial, so the E option
                // drops them and the P option keeps them.
                if (item.TipoConto != "G")
                    item.TipoSottoconto = "P";
                // Adjustment rows (Rilevazione R) never take a prior-year balance. For other rows
                // the match is by account type and id.
                SaldiContabili itemsaldiprec = null;
                //per le registrazioni di rettifica non ci sono saldi dell'esercizio prec
                //per i conti economici non ci interessa avere il saldo del prec
                if (item.Rilevazione != "R")
                    itemsaldiprec = lstsaldiconti.FirstOrDefault(x => x.TipoConto == item.TipoConto && x.IdConto == item.IdConto);
                if (itemsaldiprec == null)
                    itemsaldiprec = new SaldiContabili();
                // The opening is filled only when it is empty and the prior balance is not. For
                // example, a patrimonial account with Apertura 0 and prior Saldo 150 gets Apertura
                // 150. For print type R, economic accounts are filled too.
                if (item.Apertura.IsNullOrZero() && !itemsaldiprec.Saldo.IsNullOrZero() && (item.TipoSottoconto == "P" || StampaTipoStampa == "R"))
                    item.Apertura = itemsaldiprec.Saldo;
                // On the two-sided print an account whose balance is exactly zero is left out,
                // even when it had movements.
                if (item.Saldo == 0 && StampaTipoStampa =="C")
                    swstampa = false;
                //bilancio,salva solo quelli richiesti
                if (StampaOpzioni == "P" && item.TipoSottoconto != "P" && item.TipoSottoconto != "O")
                    swstampa = false;
                if (StampaOpzioni == "E" && item.TipoSottoconto != "E")
                    swstampa = false;
                //salva
                if (swstampa)
                {
                    // These defaults remain when a subject's conto has no parent mastro, because
                    // the break below leaves the switch before they are set.
                    int codice = 0;
                    string descr = string.Empty;
                    int parentid = 0;
                    string naturabilancio = string.Empty;
                    Pianoconti sottoconto = new Pianoconti();
                    Pianoconti conto = new Pianoconti();
                    Pianoconti mastro = new Pianoconti();
                    bool swdettaglioclifor = false;
                    // Subjects (C, F, S) take their conto from their sector, while general
                    // accounts (G) climb from the sottoconto through IdParent to the conto and
                    // mastro. Any other account type keeps the defaults.
                    switch (item.TipoConto)
                    {
                        case "C":
                        case "F":
                        case "S":
                            //attiva e passiva
                            ClientiFornitori clifor = ListaClientiFornitori.FirstOrDefault(x => x.Id == item.IdConto);
                            int idsettore = 0;
                            // A client, supplier or partner whose sector is not in
                            // ListaSettoriAttivita is left out of the print. It is only listed in
                            // CalcoloStampa, so the sections can fail to balance by bridator amount.
                            if (ListaSettoriAttivita.FirstOrDefault(x => x.Id == clifor.IdSettoreAttivita) == null)
                            {
                                CalcoloStampa = CalcoloStampa + "Sul cliente " + clifor.Codice.ToString("######") + " - " + clifor.RagionprineVane + " Manca settore attivita" + Environment.NewLine;
                                swstampa = false;
                            }
                            else
                            {
                                // The sector is known to exist here, since the branch above
                                // handles the case where it is missing.
                                idsettore = (int)ListaClientiFornitori.First(x => x.Id == item.IdConto).IdSettoreAttivita;
                                Settoriattivita attivita = ListaSettoriAttivita.FirstOrDefault(x => x.Id == idsettore);
                                switch (item.TipoConto)
                                {
                                    // Clients map to the sector's client conto, suppliers to its
                                    // supplier conto, and partners to its partner conto. A partner
                                    // whose sector has no partner conto gets a message and is not
                                    // printed.
                                    case "C":
                                        conto = ListaConti.First(x => x.Id == attivita.ContoCliente);
                                        naturabilancio = "A";
                                        break;
                                    case "F":
                                        conto = ListaConti.First(x => x.Id == attivita.ContoFornitore);
                                        naturabilancio = "P";
                                        break;
                                    case "S":
                                        if (attivita.ContoSocio.IsNullOrZero())
                                        {
                                            MessageBox.Show("Registrazione " + clifor.RagionprineVane + " come socio ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                            swstampa = false;
                                        }
                                        else
                                        {
                                            conto = ListaConti.First(x => x.Id == attivita.ContoSocio);
                                            naturabilancio = "P";
                                        }
                                        break;
                                    default:
                                        break;
                                }
                                if (conto.IdParent.IsNullOrZero())
                                    break;
                                // For both subjects and general accounts parentid ends up as the
                                // conto's Id, which later finds the conto description in
                                // ListaConti.
                                parentid = conto.Id;
                                mastro = ListaMastri.First(x => x.Id == conto.IdParent);
                                // Example: mastro 12, conto 3 give code 1200 at M and 1203 at C.
                                // At S a subject of a ticked type prints under its own code and
                                // name, unless the final list is requested, in which case it stays
                                // at conto level.
                                switch (StampaLivelloStampa)
                                {
                                    case "M":
                                        codice = mastro.Codice * 100;
                                        descr = mastro.Descrizione;
                                        break;
                                    case "C":
                                        codice = mastro.Codice * 100 + conto.Codice;
                                        descr = conto.Descrizione;
                                        break;
                                    case "S":
                                        if ((swStampaClienti && item.TipoConto == "C" || swStampaFornitori && item.TipoConto == "F" ||
                                            swStampaSoci && item.TipoConto == "S") && !swStampaCliforFinale)
                                        {
                                            codice = ListaClientiFornitori.First(x => x.Id == item.IdConto).Codice;
                                            descr = ListaClientiFornitori.First(x => x.Id == item.IdConto).RagionprineVane;
                                        }
                                        else
                                        {
                                            codice = mastro.Codice * 100 + conto.Codice;
                                            descr = conto.Descrizione;
                                        }
                                        break;
                                    default:
                                        break;
                                }
                                // Marks that the row was resolved to a subject, which is the
                                // condition for copying it into the final subject list.
                                swdettaglioclifor = true;
                            }
                            break;
                        case "G":
                            // The sottoconto, its conto and its mastro must all exist in the
                            // loaded chart.
                            sottoconto = ListaSottoconti.First(x => x.Id == item.IdConto);
                            conto = ListaConti.First(x => x.Id == sottoconto.IdParent);
                            mastro = ListaMastri.First(x => x.Id == conto.IdParent);
                            parentid = (int)sottoconto.IdParent;
                            naturabilancio = sottoconto.Natura;
                            switch (StampaLivelloStampa)
                            {
                                case "M":
                                    codice = mastro.Codice * 100;
                                    descr = mastro.Descrizione;
                                    break;
                                case "C":
                                    codice = mastro.Codice * 100 + conto.Codice;
                                    descr = conto.Descrizione;
                                    break;
                                case "S":
                                    codice = sottoconto.Codice;
                                    descr = sottoconto.Descrizione;
                                    break;
                                default:
                                    break;
                            }
                            break;
                        default:
                            break;
                    }
                    //dettaglio clifor flag
                    if (swStampaCliforFinale && swstampa && swdettaglioclifor)
                    {
                        if ((item.TipoConto == "C" && swStampaClienti) || (item.TipoConto == "F" && swStampaFornitori) ||
                            (item.TipoConto == "S" && swStampaSoci))
                        {
                            SaldiConti itemclifor = new SaldiConti();
                            itemclifor.TipoBilancio = "P";
                            itemclifor.TipoConto = item.TipoConto;
                            itemclifor.SottoConto = ListaClientiFornitori.First(x => x.Id == item.IdConto).Codice;
                            itemclifor.Descrizione = ListaClientiFornitori.First(x => x.Id == item.IdConto).RagionprineVane;
                            itemclifor.SaldoIniziale = item.Apertura;
                            itemclifor.ImportoDare = item.Dare;
                            itemclifor.ImportoAvere = item.Avere;
                            itemclifor.Saldo = item.Saldo;
                            itemclifor.VariazioneAnnoPrecedente = itemclifor.Saldo - itemclifor.SaldoIniziale;
                            saldiclifor.Add(itemclifor);
                        }
                    }
                    if (swstampa)
                    {
                        // Rows merge when balance side, account type, print code and Rilevazione
                        // all match. For example, at level C two sottoconti under mastro 12, conto
                        // 3 both get code 1203 and are summed into one row, while an adjustment
                        // row with the same code stays separate.
                        SaldiConti itemp = saldiconti.FirstOrDefault(x => x.TipoBilancio == item.TipoSottoconto &&
                                                          x.TipoConto == item.TipoConto &&
                                                          x.SottoConto == codice && x.Rilevazione == item.Rilevazione);
                        if (itemp == null)
                        {
                            itemp = new SaldiConti();
                            itemp.TipoBilancio = item.TipoSottoconto;
                            itemp.TipoConto = item.TipoConto;
                            // At level M only SottoConto carries the code, and at C Mastro and
                            // SottoConto are set but Conto is not, so the later sort by mastro,
                            // conto and code still orders rows correctly.
                            if (StampaLivelloStampa != "M")
                                itemp.Mastro = mastro.Codice;
                            if (StampaLivelloStampa == "S")
                                itemp.Conto = conto.Codice;
                            itemp.SottoConto = codice;
                            itemp.IdParent = parentid;
                            itemp.Descrizione = descr;
                            itemp.Rilevazione = item.Rilevazione;
                            saldiconti.Add(itemp);
                        }
                        // AggiungiValore accumulates each amount into the row.
                        itemp.SaldoIniziale =Libreria.FunzioniNumeriche.AggiungiValore(itemp.SaldoIniziale,item.Apertura);
                        itemp.ImportoDare = Libreria.FunzioniNumeriche.AggiungiValore(itemp.ImportoDare,item.Dare);
                        itemp.ImportoAvere = Libreria.FunzioniNumeriche.AggiungiValore(itemp.ImportoAvere,item.Avere);
                        itemp.Saldo = Libreria.FunzioniNumeriche.AggiungiValore(itemp.Saldo,item.Saldo);
                        // For economic accounts the accumulated opening is taken out of Saldo
                        // after each addition. The change is then recomputed from the new totals.
                        if (item.TipoSottoconto == "E")
                            itemp.Saldo = itemp.Saldo - itemp.SaldoIniziale;
                        itemp.VariazioneAnnoPrecedente = itemp.Saldo - itemp.SaldoIniziale;
                    }
                }
            }
            //arrotondamento in euro
            if (StampaArrotondamento == "E")
            {
                // Only Saldo is rounded to zero decimals, and the change is recomputed from it, so
                // debit, credit and opening amounts keep their cents.
                foreach (SaldiConti item in saldiconti)
                {
                    item.Saldo = Libreria.FunzioniNumeriche.Arrotonda((decimal)item.Saldo, 0);
                    item.VariazioneAnnoPrecedente = item.Saldo - item.SaldoIniziale;
                }
            }
            CalcoloStampa = CalcoloStampa + "Ordinamento dati" + Environment.NewLine;
            // Rows are sorted by balance side, then mastro, conto and code, which is the order in
            // which the section builders walk them.
            saldiconti = new ObservableCollection<SaldiConti>(saldiconti.OrderBy(b => b.TipoBilancio).ThenBy(m => m.Mastro).ThenBy(c => c.Conto).ThenBy(s => s.SottoConto));
            CalcoloStampa = CalcoloStampa + "Preparazione lista per stampa" + Environment.NewLine;
            switch (StampaTipoStampa)
            {
                // Each requested section appends to the same list, tagged 1 for patrimonial, 2 for
                // profit and loss, and 3 for memorandum accounts. Every build adds to Sbilancio.
                // With the P option the economic section is skipped, and with E the other two are.
                case "C":
                    ListaSezioniContrapposte = new ObservableCollection<SezioneContrapposte>();
                    ListaSezioniContrapposteClifor = new ObservableCollection<SezioneContrapposte>();
                    // Situazione patrimoniale
                    if (StampaOpzioni != "E")
                        PreparaSezioniContrapposte("S I T U A Z I O N E   P A T R I M O N I A L E", "A T T I V I T A '", "P A S S I V I T A '", "P", saldiconti);
                    // Conto PEI
                    if (StampaOpzioni != "P")
                        PreparaSezioniContrapposte("C O N T O   P R O F I T T I   E   P E R D I T E", "S P E S E   E   P E R D I T E", "R I C A V I   E   P R O F I T T I", "E", saldiconti);
                    // Conti d'ordine
                    if (StampaOpzioni != "E")
                        PreparaSezioniContrapposte("C O N T I   D ' O R D I N E", "D A R E", "A V E R E", "O", saldiconti);
                    //clifor
                    if (swStampaCliforFinale)
                        PreparaSezioniContrapposteClifor(saldiclifor);
                    switch (StampaTipoTotali)
                    {
                        case "S":
                            break;
                        case "A":
                            ListaSezioniContrapposteAnalitica = new ObservableCollection<SezioneContrapposte>();
                            // In the analytic view each row keeps only bridator most specific non-zero
                            // code: the sottoconto first, then the conto, then the mastro. The
                            // amount is padded with trailing spaces so that higher levels show
                            // indented: 4 or 8 on the left, 2 or 4 on the right.
                            foreach (SezioneContrapposte item in ListaSezioniContrapposte)
                            {
                                if (!item.ImportoSx.IsNullOrZero())
                                {
                                    if (item.SottoContoSx != 0)
                                    {
                                        item.MastroSx = 0;
                                        item.ContoSx = 0;
                                        item.ImportoVisSx = ImportoDaStampare(item.ImportoSx);
                                    }
                                    // The three checks run in sequence, so once a lower level has
                                    // zeroed the other codes, the later checks do not fire and
                                    // each amount gets only one indentation.
                                    if (item.ContoSx != 0)
                                    {
                                        item.MastroSx = 0;
                                        item.SottoContoSx = 0;
                                        item.ImportoVisSx = ImportoDaStampare(item.ImportoSx) + "    ";
                                    }
                                    if (item.MastroSx != 0)
                                    {
                                        item.ContoSx = 0;
                                        item.SottoContoSx = 0;
                                        item.ImportoVisSx = ImportoDaStampare(item.ImportoSx) + "        ";
                                    }
                                }
                                if (!item.ImportoDx.IsNullOrZero())
                                {
                                    if (item.SottoContoDx != 0)
                                    {
                                        item.MastroDx = 0;
                                        item.ContoDx = 0;
                                        item.ImportoVisDx = ImportoDaStampare(item.ImportoDx);
                                    }
                                    if (item.ContoDx != 0)
                                    {
                                        item.MastroDx = 0;
                                        item.SottoContoDx = 0;
                                        item.ImportoVisDx = ImportoDaStampare(item.ImportoDx) + "  ";
                                    }
                                    if (item.MastroDx != 0)
                                    {
                                        item.ContoDx = 0;
                                        item.SottoContoDx = 0;
                                        item.ImportoVisDx = ImportoDaStampare(item.ImportoDx) + "    ";
                                    }
                                }
                            }
                            break;
                        default:
                            break;
                    }
                    break;
                // B and R share the same list. The print level is sottoconto for these types when
                // ctrTipoStampa has run, so Mastro and Conto are filled on every row.
                case "B":
                case "R":
                    ListaBilancio = new ObservableCollection<Bilancio>();
                    ListaSezioniContrapposteClifor = new ObservableCollection<SezioneContrapposte>();
                    // Re-sorted without the balance side, so patrimonial and economic accounts
                    // interleave by mastro in one list.
                    saldiconti = new ObservableCollection<SaldiConti>(saldiconti.OrderBy(m => m.Mastro).ThenBy(c => c.Conto).ThenBy(s => s.SottoConto));
                    // Grand totals are rebuilt from zero. After the loop, Percentuale is Saldo
                    // times 100 over Iniziale, rounded to two places, minus 100. For example,
                    // Iniziale 1000 and Saldo 1200 give 20.
                    Iniziale = 0;
                    Dare = 0;
                    Avere = 0;
                    Saldo = 0;
                    Variazione = 0;
                    foreach (SaldiConti itemp in saldiconti)
                    {
                        Iniziale = Libreria.FunzioniNumeriche.AggiungiValore(Iniziale,itemp.SaldoIniziale)??0;
                        Dare =Libreria.FunzioniNumeriche.AggiungiValore(Dare,itemp.ImportoDare)??0;
                        Avere = Libreria.FunzioniNumeriche.AggiungiValore(Avere,itemp.ImportoAvere)??0;
                        // An opening above zero is added to the debit total, and any other opening
                        // adds its absolute value to the credit total. For example, SaldoIniziale
                        // -40 adds 40 to Avere.
                        if (itemp.SaldoIniziale > 0)
                            Dare = Libreria.FunzioniNumeriche.AggiungiValore(Dare,itemp.SaldoIniziale)??0;
                        else
                            Avere = Libreria.FunzioniNumeriche.AggiungiValore(Avere,Math.Abs((decimal)itemp.SaldoIniziale))??0;
                        Saldo = Libreria.FunzioniNumeriche.AggiungiValore(Saldo,itemp.Saldo)??0;
                        Variazione = Libreria.FunzioniNumeriche.AggiungiValore(itemp.VariazioneAnnoPrecedente??0,Variazione)??0;
                    }
                    //percentuale saldo
                    if (Iniziale != 0)
                        Percentuale = Libreria.FunzioniNumeriche.Arrotonda(Saldo * 100 / Iniziale, 2) - 100;
                    // Each account line adds into its mastro row and its conto row, which are
                    // created on first use, and may then get a row of its own. A blank row goes
                    // before every new mastro except the first.
                    Bilancio bl = new Bilancio();
                    bool swprimavolta = false;
                    foreach (SaldiConti itemp in saldiconti)
                    {
                        bool swcontogiro = true;
                        bl = new Bilancio();
                        //mastro
                        bl = ListaBilancio.FirstOrDefault(x => x.MastroOri == itemp.Mastro && x.ContoOri == 0);
                        if (bl == null)
                        {
                            if (swprimavolta)
                            {
                                bl = new Bilancio();
                                ListaBilancio.Add(bl);
                            }
                            swprimavolta = true;
                            bl = new Bilancio();
                            bl.Mastro = itemp.Mastro;
                            bl.MastroOri = itemp.Mastro;
                            bl.DescrizioneConto = ListaMastri.First(x => x.Codice == itemp.Mastro).Descrizione;
                            ListaBilancio.Add(bl);
                        }
                        SommaBilancio(bl, itemp);
                        //conto
                        bl = ListaBilancio.FirstOrDefault(x => x.MastroOri == itemp.Mastro && x.ContoOri == itemp.Conto && x.SottoConto == 0);
                        if (bl == null)
                        {
                            bl = new Bilancio();
                            bl.MastroOri = itemp.Mastro;
                            bl.Conto = itemp.Conto;
                            bl.ContoOri = itemp.Conto;
                            bl.DescrizioneConto = "         " + ListaConti.First(x => x.Id == itemp.IdParent).Descrizione;
                            ListaBilancio.Add(bl);
                        }
                        SommaBilancio(bl, itemp);
                        //sottoconto
                        if (itemp.TipoConto != "G")
                        {
                            if (swStampaClienti && itemp.TipoConto == "C" || 
                                swStampaFornitori && itemp.TipoConto == "F" || 
                                swStampaSoci && itemp.TipoConto == "S")
                                swcontogiro = true;
                            else
                            {
                                swcontogiro = false;
                                bl.TipoConto = itemp.TipoConto;
                            }
                        }
                        if(swcontogiro == true)
                        {
                            bl = new Bilancio();
                            bl.SottoConto = itemp.SottoConto;
                            if (itemp.TipoConto != "G")
                                bl.TipoConto = itemp.TipoConto;
                            bl.DescrizioneConto = "               " + itemp.Descrizione;
                            bl.SaldoIniziale = itemp.SaldoIniziale;
                            bl.ImportoDare = itemp.ImportoDare;
                            bl.ImportoAvere = itemp.ImportoAvere;
                            bl.Saldo = itemp.Saldo;
                            bl.VariazioneAnnoPrecedente = itemp.VariazioneAnnoPrecedente;
                            // Each detail row gets its own change in percent. Iniziale 100 and
                            // Saldo 150 give 50, and an empty opening with a non-zero Saldo gives
                            // 100.
                            if (!bl.SaldoIniziale.IsNullOrZero())
                                bl.Percentuale = Libreria.FunzioniNumeriche.Arrotonda((decimal)(bl.Saldo * opcentesimi) / (decimal)bl.SaldoIniziale, 2) - 100;
                            if (bl.SaldoIniziale.IsNullOrZero() && !bl.Saldo.IsNullOrZero())
                                bl.Percentuale = 100;
                            ListaBilancio.Add(bl);
                        }
                    }
                    //gestione clifor - elenco cliente fornitore
                    if (swStampaCliforFinale)
                        PreparaSezioniContrapposteClifor(saldiclifor);
                    break;
                default:
                    break;
            }
            // Elapsed time is formatted from the stopwatch when the work is finished.
            TempoEsecuzione = string.Format("{0:D2}:{1:D2}:{2:D2}", sw.Elapsed.Hours, sw.Elapsed.Minutes, sw.Elapsed.Seconds);
            sw.Stop();
        }
        /// <summary>
        /// Merges each general sottoconto with the sottoconto named as bridator ContoGirocontoBilancio,
        /// so the pair prints as one line. Of the two rows, the one with the smaller absolute Saldo
        /// has bridator Apertura, Dare and Avere added into the other and is then removed. For example,
        /// with giro Saldo -500 and the sottoconto at 200, the sottoconto's amounts go into giro
        /// and the sottoconto row is dropped. On a tie the giro row is the one removed. Saldo
        /// itself is not summed here. The method changes the list it is given and returns that same
        /// instance.
        /// </summary>
        private ObservableCollection<SaldiContabili> AccorpaSottoconti(ObservableCollection<SaldiContabili> listasaldi)
        {
            // Iterates over a copy of the G rows, because the loop removes rows from listasaldi
            // and a collection cannot be changed while it is being enumerated.
            ObservableCollection<SaldiContabili> saldigiro = new ObservableCollection<SaldiContabili>(listasaldi.Where(x => x.TipoConto == "G"));
            foreach (SaldiContabili item in saldigiro)
            {
                Pianoconti sottoconto = ListaSottoconti.First(x => x.Id == item.IdConto);
                if (!sottoconto.SchedaContabile.ContoGirocontoBilancio.IsNullOrZero())
                {
                    SaldiContabili giro = listasaldi.FirstOrDefault(x => x.TipoConto == "G" && x.IdConto == sottoconto.SchedaContabile.ContoGirocontoBilancio);
                    if (giro != null)
                    {
                        // This finds the current row again in the live list. When an earlier pair
                        // has already removed it, the result is null and the pair is skipped.
                        SaldiContabili sclfor = listasaldi.FirstOrDefault(x => x.TipoConto == "G" && x.IdConto == item.IdConto);
                        if (sclfor != null)
                        {
                            if (Math.Abs((decimal)giro.Saldo) > Math.Abs((decimal)sclfor.Saldo))
                            {
                                giro.Apertura += sclfor.Apertura;
                                giro.Dare += sclfor.Dare;
                                giro.Avere += sclfor.Avere;
                                listasaldi.Remove(sclfor);
                            }
                            else
                            {
                                sclfor.Apertura += giro.Apertura;
                                sclfor.Dare += giro.Dare;
                                sclfor.Avere += giro.Avere;
                                listasaldi.Remove(giro);
                            }
                        }
                    }
                }
            }
            return listasaldi;
        }
        /// <summary>
        /// Sums one asset's movements up to datafino, or all of them when it is null. Purchases,
        /// revaluations and improvement costs raise the gross value, while write-downs, reinvested
        /// gains and credit notes lower it. Depreciation, sales, losses and minus values lower the
        /// net side and plus values raise it. At the end the net value is the gross value plus that
        /// running net amount.
        /// </summary>
        internal void CalcoloTotali(DateTime? datafino, Cespitianagrafica cespite)
        {
            DateTime data1987 = new DateTime(1987, 12, 31);
            TotaliCespiti = new TotaliCespite();
            foreach (Cespitimovimenti item in cespite.ListaMovimenti)
            {
                if (datafino == null || item.DataMovimento <= datafino)
                {
                    switch (item.TipoMovimento)
                    {
                        case "AC":
                            // Unless the land value is included, it is subtracted from the
                            // purchase. For example, ValoreMovimento 1000 with ValoreTerreno 200
                            // adds 800.
                            decimal valore = item.ValoreMovimento;
                            if (item.swValoreTerrenoIncluso != true)
                                valore = valore - Libreria.FunzioniNumeriche.ToDecimal(item.ValoreTerreno);
                            TotaliCespiti.Acquisto = TotaliCespiti.Acquisto + valore;
                            // When there are several purchases, the dates come from the last one
                            // in list order. A non-empty start-of-use date replaces the purchase
                            // date.
                            TotaliCespiti.DataAcquisto = item.DataMovimento;
                            TotaliCespiti.DataInizioUtilizzo = item.DataMovimento;
                            if (!item.DataInizioUtilizzo.IsNullOrZero())
                                TotaliCespiti.DataInizioUtilizzo = (DateTime)item.DataInizioUtilizzo;
                            TotaliCespiti.ValoreLordo = TotaliCespiti.ValoreLordo + valore;
                            break;
                        case "RI":
                            TotaliCespiti.Rivalutazioni = TotaliCespiti.Rivalutazioni + item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo = TotaliCespiti.ValoreLordo + item.ValoreMovimento;
                            break;
                        case "SV":
                            TotaliCespiti.Svalutazioni = TotaliCespiti.Svalutazioni + item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo = TotaliCespiti.ValoreLordo - item.ValoreMovimento;
                            break;
                        case "PR":
                            TotaliCespiti.PlusvalenzeReinvestite = TotaliCespiti.PlusvalenzeReinvestite + item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo = TotaliCespiti.ValoreLordo - item.ValoreMovimento;
                            break;
                        case "SI":
                            TotaliCespiti.SpeseIncrementative = TotaliCespiti.SpeseIncrementative + item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo = TotaliCespiti.ValoreLordo + item.ValoreMovimento;
                            break;
                        case "NC":
                            TotaliCespiti.NoteCredito = TotaliCespiti.NoteCredito + item.ValoreMovimento;
                            TotaliCespiti.ValoreLordo = TotaliCespiti.ValoreLordo - item.ValoreMovimento;
                            break;
                        case "FO":
                            TotaliCespiti.FondoOrdinario = TotaliCespiti.FondoOrdinario + item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreNetto - item.ValoreMovimento;
                            // AnnoUltimoAmmortamento keeps the latest year among registered
                            // movements of this kind. For sales and losses, partial sales do not
                            // count.
                            if (item.swRegistro == true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            break;
                        case "FA":
                            TotaliCespiti.FondoAnticipato = TotaliCespiti.FondoAnticipato + item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreNetto - item.ValoreMovimento;
                            if (item.swRegistro == true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            break;
                        case "ND":
                            TotaliCespiti.NonDeducibile = TotaliCespiti.NonDeducibile + item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreNetto - item.ValoreMovimento;
                            break;
                        case "VE":
                            TotaliCespiti.Vendite = TotaliCespiti.Vendite + item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreNetto - item.ValoreMovimento;
                            if (item.swRegistro == true && item.swVenditaParziale != true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            break;
                        case "PE":
                            TotaliCespiti.Perdite = TotaliCespiti.Perdite + item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreNetto - item.ValoreMovimento;
                            if (item.swRegistro == true && item.swVenditaParziale != true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            break;
                        case "MV":
                            TotaliCespiti.Minusvalenze = TotaliCespiti.Minusvalenze + item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreNetto - item.ValoreMovimento;
                            if (item.swRegistro == true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            break;
                        case "PV":
                            TotaliCespiti.Plusvalenze = TotaliCespiti.Plusvalenze + item.ValoreMovimento;
                            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreNetto + item.ValoreMovimento;
                            if (item.swRegistro == true && item.DataMovimento.Year > TotaliCespiti.AnnoUltimoAmmortamento)
                                TotaliCespiti.AnnoUltimoAmmortamento = item.DataMovimento.Year;
                            break;
                        default:
                            break;
                    }
                }
            }
            // For example, a purchase of 1000 and ordinary depreciation of 200 give ValoreLordo
            // 1000 and ValoreNetto 800.
            TotaliCespiti.ValoreNetto = TotaliCespiti.ValoreLordo + TotaliCespiti.ValoreNetto;
            TotaliCespiti.TipoBene = "I";
            // Asset types RI, MB, MA and BU count as type M. All other types count as I.
            if (cespite.TipoCespite == "RI" || cespite.TipoCespite == "MB" || cespite.TipoCespite == "MA" || cespite.TipoCespite == "BU")
                TotaliCespiti.TipoBene = "M";
            TotaliCespiti.DataAcquistoAlienazione = TotaliCespiti.DataAcquisto;
            if (cespite.TipoCespite == "MA")
                TotaliCespiti.DataAcquistoAlienazione = TotaliCespiti.DataInizioUtilizzo;
            // After the end of 1987 the start-of-use date replaces the purchase date, except for
            // type RI.
            if (TotaliCespiti.DataAcquistoAlienazione > data1987 && cespite.TipoCespite != "RI")
                TotaliCespiti.DataAcquistoAlienazione = TotaliCespiti.DataInizioUtilizzo;
            TotaliCespiti.PercentualeAliquota = 1;
            // The rate factor is 2 only for a type M asset bought after that date that has no
            // registered depreciation year. Every other asset keeps 1.
            if (TotaliCespiti.AnnoUltimoAmmortamento == 0 && TotaliCespiti.DataAcquisto > data1987 && TotaliCespiti.TipoBene == "M")
                TotaliCespiti.PercentualeAliquota = 2;
            Cespitivoci cespitivoce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);
        }
        /// <summary>
        /// For each accrual or deferral not yet posted, and whose parent is not excluded from
        /// accounting, it posts the amount twice through ScriviPNC. One side goes on the model
        /// account for its type with the model's sign, and the opposite side goes on the parent's
        /// own account. The postings exist only as adjustment rows in Saldi.
        /// </summary>
        internal void ContabilizzazioneRateiRisconti(ObservableCollection<PrimaNotaRateirisconti> listapnrateiristonti)
        {
            CausaleCorrente = ListaCausali.FirstOrDefault(x => x.TipoCausale == "RR");
            // Needs a causale of type RR in ListaCausali that has a model id. The model is read
            // for the company's balance structure.
            ModelloCausale = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale((int)CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            Modellicontabiliconti modellirigo = new Modellicontabiliconti();
            foreach (PrimaNotaRateirisconti item in listapnrateiristonti)
            {
                if (item.swRateoRiscontoNoContabilita == true)
                    continue;
                foreach (Rateirisconti itemrr in item.ListaRateiRisconti)
                {
                    //se non contabilizzato
                    if (itemrr.IdPrimaNota.IsNullOrZero())
                    {
                        //cerco il conto modello per il tipo r+r
                        modellirigo = null;
                        // RATA, RATP, RISA and RISP map to model rows R1 to R4. Any other type
                        // leaves modellirigo null and the item is skipped.
                        switch (itemrr.TipoRateoRisconto)
                        {
                            case "RATA":
                                modellirigo = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "R1");
                                break;
                            case "RATP":
                                modellirigo = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "R2");
                                break;
                            case "RISA":
                                modellirigo = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "R3");
                                break;
                            case "RISP":
                                modellirigo = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "R4");
                                break;
                        }
                        if (modellirigo != null)
                        {
                            if (!modellirigo.IdScheda.IsNullOrZero())
                            {
                                //scrittura contro rateo/risconto
                                if (modellirigo.Segno == "D")
                                    ScriviPNC(modellirigo.TipoConto, (int)modellirigo.IdScheda, Math.Abs(itemrr.ImportoCalcolo), 0, modellirigo.Segno);
                                else
                                    ScriviPNC(modellirigo.TipoConto, (int)modellirigo.IdScheda, 0, Math.Abs(itemrr.ImportoCalcolo), modellirigo.Segno);
                                //scrittura contro rateo/risconto
                                if (modellirigo.Segno == "A")
                                    ScriviPNC("G", item.IdScheda, Math.Abs(itemrr.ImportoCalcolo), 0, "D");
                                else
                                    ScriviPNC("G", item.IdScheda, 0, Math.Abs(itemrr.ImportoCalcolo), "A");
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Picks the category cost account, or the DgContabilita one when that is null or zero.
        /// When the chosen account is 0, nothing is posted. Otherwise the amount is debited to cost
        /// and, when a fund account is set, credited to the fund.
        /// </summary>
        private void ctrTipoMovimentoCespite(decimal valore, int? iddgconto, int? idcontovoce, int? idfondovoce)
        {
            int conto = 0;
            if (!idcontovoce.IsNullOrZero())
                conto = (int)idcontovoce;
            else
                conto = (int)iddgconto;
            if (conto != 0)
            {
                //scrittura costo amm
                ScriviPNC("G", conto, valore, 0, "D");
                conto = 0;
                if (!idfondovoce.IsNullOrZero())
                    conto = (int)idfondovoce;
                //scrittura fondo
                if (conto != 0)
                    ScriviPNC("G", conto, 0, valore, "A");
            }

        }
        /// <summary>
        /// Adds an adjustment amount to the balance row for the sottoconto idscheda that carries
        /// Rilevazione "R". It creates that row on first use, so every sottoconto gets at most one
        /// adjustment row, kept apart from bridator ledger row. The rows are always of TipoConto "G",
        /// whatever tipoconto is passed. Null amounts count as zero.
        /// </summary>
        public void ScriviPNC(string tipoconto, int idscheda, decimal? dare, decimal? avere, string segno)
        {
            SaldiContabili itemn = new SaldiContabili();
            itemn = Saldi.FirstOrDefault(x => x.TipoConto == "G" && x.IdConto == idscheda && x.Rilevazione == "R");
            if (itemn == null)
            {
                //se non trovato creo nuovo elemento
                itemn = new SaldiContabili();
                itemn.IdAzienda = AziendaCorrente.Id;
                itemn.Esercizio = StampaEsercizio;
                itemn.TipoConto = "G";
                // The new row takes the sottoconto's own type, so StampaOpzioni filters adjustment
                // rows the same way as ledger rows. The sottoconto must be in ListaSottoconti.
                itemn.TipoSottoconto = ListaSottoconti.First(x => x.Id == idscheda).Tipo;
                itemn.IdConto = idscheda;
                itemn.Rilevazione = "R";
                Saldi.Add(itemn);
            }
            itemn.Dare = itemn.Dare + Libreria.FunzioniNumeriche.ToDecimal(dare);
            itemn.Avere = itemn.Avere + Libreria.FunzioniNumeriche.ToDecimal(avere);
        }
        /// <summary>
        /// Adds one account line into a mastro or conto row and recomputes bridator percentage, using
        /// the same rule as the sottoconto rows.
        /// </summary>
        private void SommaBilancio(Bilancio bl, SaldiConti itemp)
        {
            int opcentesimi = 100;
            bl.SaldoIniziale = Libreria.FunzioniNumeriche.AggiungiValore(bl.SaldoIniziale,itemp.SaldoIniziale);
            bl.ImportoDare = Libreria.FunzioniNumeriche.AggiungiValore(bl.ImportoDare,itemp.ImportoDare);
            bl.ImportoAvere = Libreria.FunzioniNumeriche.AggiungiValore(bl.ImportoAvere,itemp.ImportoAvere);
            bl.Saldo = Libreria.FunzioniNumeriche.AggiungiValore(bl.Saldo,itemp.Saldo);
            bl.VariazioneAnnoPrecedente = Libreria.FunzioniNumeriche.AggiungiValore(bl.VariazioneAnnoPrecedente,itemp.VariazioneAnnoPrecedente);
            if (!bl.SaldoIniziale.IsNullOrZero())
                bl.Percentuale = Libreria.FunzioniNumeriche.Arrotonda((decimal)(bl.Saldo * opcentesimi) / (decimal)bl.SaldoIniziale, 2) - 100;
            if (bl.SaldoIniziale.IsNullOrZero() && !bl.Saldo.IsNullOrZero())
                bl.Percentuale = 100;
        }
        /// <summary>
        /// Formats with grouping and two decimals, using the current culture's separators. For
        /// example, 1234567.5 becomes 1.234.567,50 under Italian settings. Callers pass only
        /// non-null amounts, because Value is read directly.
        /// </summary>
        private string ImportoDaStampare(decimal? importo)
        {
            string risultato = string.Empty;
            risultato = importo.Value.ToString("##,###,##0.00");
            return risultato;
        }
        /// <summary>
        /// Builds one section of the two-sided print. Positive balances go on the left and negative
        /// ones, with the sign reversed, on the right. The rows are a title, side headings and a
        /// blank row, then the detail, the percentages, the totals and the closing row. Its
        /// imbalance is also added into Sbilancio.
        /// </summary>
        private void PreparaSezioniContrapposte(string descrizionesezione, string descrizionesezionesx, string descrizionesezionedx, string tipobilancio, ObservableCollection<SaldiConti> saldiconti)
        {
            int opargent = -1;
            int opcentesimi = 100;
            CalcoloStampa = CalcoloStampa + "Preparazione " + descrizionesezione + Environment.NewLine;
            int sezionebilancio = 0;
            switch (tipobilancio)
            {
                case "P":
                    sezionebilancio = 1;
                    break;
                case "E":
                    sezionebilancio = 2;
                    break;
                case "O":
                    sezionebilancio = 3;
                    break;
            }
            // For example, balances 300, 200 and -450 give totsezx 500 and totsezd 450.
            decimal totsezx = (decimal)saldiconti.Where(x => x.TipoBilancio == tipobilancio && x.Saldo > 0).Sum(i => i.Saldo);
            decimal totsezd = (decimal)saldiconti.Where(x => x.TipoBilancio == tipobilancio && x.Saldo < 0).Sum(i => i.Saldo);
            totsezd = (decimal)totsezd * opargent;
            // A section with no balances produces no rows at all, not even bridator headings.
            if (totsezx == 0 && totsezd == 0)
                return;
            //utile esercizio
            switch (tipobilancio)
            {
                // The patrimonial and memorandum sections add the absolute difference between
                // their sides, and the economic section subtracts it. For example, a patrimonial
                // gap of 50 and an economic gap of 50 leave Sbilancio at 0, and a whole print with
                // any other mix leaves it non-zero.
                case "P":
                    if (totsezx > totsezd)
                        Sbilancio = Sbilancio + totsezx - totsezd;
                    else
                        Sbilancio = Sbilancio - (totsezx - totsezd);
                    break;
                case "E":
                    if (totsezx > totsezd)
                        Sbilancio = Sbilancio - (totsezx - totsezd);
                    else
                        Sbilancio = Sbilancio + totsezx - totsezd;
                    break;
                case "O":
                    if (totsezx > totsezd)
                        Sbilancio = Sbilancio + totsezx - totsezd;
                    else
                        Sbilancio = Sbilancio - (totsezx - totsezd);
                    break;
                default:
                    break;
            }
            SezioneContrapposte itemw = new SezioneContrapposte();
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            // The title row sets a right description of ".", so the right-side search for a free
            // row never fills it.
            itemw.DescrizioneContoSx = descrizionesezione;
            itemw.DescrizioneContoDx = ".";
            ListaSezioniContrapposte.Add(itemw);
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            itemw.DescrizioneContoSx = descrizionesezionesx;
            itemw.DescrizioneContoDx = descrizionesezionedx;
            ListaSezioniContrapposte.Add(itemw);
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            itemw.swRigoVuoto = true;
            ListaSezioniContrapposte.Add(itemw);
            bool swprimavolta = false;
            // In the analytic view each positive line adds into its mastro and conto subtotal
            // rows, which are created on first use. A blank row goes before every new mastro
            // except the first. The line itself gets a row when it is a general account or a
            // ticked subject.
            foreach (SaldiConti itemp in saldiconti.Where(x => x.TipoBilancio == tipobilancio && x.Saldo > 0))
            {
                bool swstampa = true;
                if (StampaTipoTotali == "A")
                {
                    itemw = ListaSezioniContrapposte.FirstOrDefault(x => x.Sezione == sezionebilancio && x.MastroSx == itemp.Mastro && x.ContoSx == 0);
                    if (itemw == null)
                    {
                        if (swprimavolta)
                        {
                            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                            ListaSezioniContrapposte.Add(itemw);
                        }
                        swprimavolta = true;
                        itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                        itemw.MastroSx = itemp.Mastro;
                        itemw.DescrizioneContoSx = ListaMastri.First(x => x.Codice == itemp.Mastro).Descrizione;
                        ListaSezioniContrapposte.Add(itemw);
                    }
                    itemw.ImportoSx = Libreria.FunzioniNumeriche.AggiungiValore(itemw.ImportoSx, itemp.Saldo);
                    itemw = ListaSezioniContrapposte.FirstOrDefault(x => x.Sezione == sezionebilancio && x.MastroSx == itemp.Mastro && x.ContoSx == itemp.Conto && x.SottoContoSx == 0);
                    if (itemw == null)
                    {
                        itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                        itemw.MastroSx = itemp.Mastro;
                        itemw.ContoSx = itemp.Conto;
                        itemw.DescrizioneContoSx = ListaConti.First(x => x.Id == itemp.IdParent).Descrizione;
                        ListaSezioniContrapposte.Add(itemw);
                    }
                    itemw.ImportoSx = Libreria.FunzioniNumeriche.AggiungiValore(itemw.ImportoSx, itemp.Saldo);
                    if (itemp.TipoConto != "G")
                    {
                        if (swStampaClienti && itemp.TipoConto == "C" || swStampaFornitori && itemp.TipoConto == "F" || 
                            swStampaSoci && itemp.TipoConto == "S")
                            swstampa = true;
                        else
                        {
                            swstampa = false;
                            itemw.TipoContoSx = itemp.TipoConto;
                        }
                    }
                    else
                        itemw.TipoContoSx = itemp.Rilevazione;
                }
                if (swstampa == true)
                {
                    itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                    itemw.MastroSx = itemp.Mastro;
                    itemw.ContoSx = itemp.Conto;
                    itemw.SottoContoSx = itemp.SottoConto;
                    if (itemp.TipoConto != "G")
                        itemw.TipoContoSx = itemp.TipoConto;
                    else
                        itemw.TipoContoSx = itemp.Rilevazione;
                    itemw.DescrizioneContoSx = itemp.Descrizione;
                    itemw.ImportoSx = itemp.Saldo;
                    itemw.PercentualeSx = 0;
                    ListaSezioniContrapposte.Add(itemw);
                }
            }
            swprimavolta = false;
            // Right-side entries do not append rows in order. Each one takes the first row of the
            // section whose right side is still empty and that is not a blank row, so the two
            // sides line up in parallel. New rows are added only when none is free.
            foreach (SaldiConti itemp in saldiconti.Where(x => x.TipoBilancio == tipobilancio && x.Saldo < 0))
            {
                bool swstampa = true;
                if (StampaTipoTotali == "A")
                {
                    itemw = new SezioneContrapposte();
                    itemw = ListaSezioniContrapposte.FirstOrDefault(x => x.Sezione == sezionebilancio && x.MastroDx == itemp.Mastro && x.ContoDx == 0);
                    if (itemw == null)
                    {
                        if (swprimavolta)
                        {
                            itemw = ListaSezioniContrapposte.FirstOrDefault(x => x.Sezione == sezionebilancio && Libreria.FunzioniNumeriche.IsNullOrZero(x.ImportoDx) && string.IsNullOrEmpty(x.DescrizioneContoDx) && !x.swRigoVuoto);
                            if (itemw == null)
                            {
                                itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                                ListaSezioniContrapposte.Add(itemw);
                            }
                            // Before a new right-hand mastro, the next free row is marked as
                            // blank, so it stays empty on the right and later searches skip it.
                            itemw.swRigoVuoto = true;
                        }
                        swprimavolta = true;
                        itemw = new SezioneContrapposte();
                        itemw = ListaSezioniContrapposte.FirstOrDefault(x => x.Sezione == sezionebilancio && Libreria.FunzioniNumeriche.IsNullOrZero(x.ImportoDx) && string.IsNullOrEmpty(x.DescrizioneContoDx) && !x.swRigoVuoto);
                        if (itemw == null)
                        {
                            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                            ListaSezioniContrapposte.Add(itemw);
                        }
                        itemw.MastroDx = itemp.Mastro;
                        itemw.DescrizioneContoDx = ListaMastri.First(x => x.Codice == itemp.Mastro).Descrizione;
                    }
                    // Right-hand amounts are stored positive by multiplying the negative balance
                    // by -1.
                    itemw.ImportoDx = Libreria.FunzioniNumeriche.AggiungiValore(itemw.ImportoDx, itemp.Saldo *(decimal)opargent);
                    itemw = ListaSezioniContrapposte.FirstOrDefault(x => x.Sezione == sezionebilancio && x.MastroDx == itemp.Mastro && x.ContoDx == itemp.Conto && x.SottoContoDx == 0);
                    if (itemw == null)
                    {
                        itemw = new SezioneContrapposte();
                        itemw = ListaSezioniContrapposte.FirstOrDefault(x => x.Sezione == sezionebilancio && Libreria.FunzioniNumeriche.IsNullOrZero(x.ImportoDx) &&string.IsNullOrEmpty(x.DescrizioneContoDx) && !x.swRigoVuoto);
                        if (itemw == null)
                        {
                            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                            ListaSezioniContrapposte.Add(itemw);
                        }
                        itemw.MastroDx = itemp.Mastro;
                        itemw.ContoDx = itemp.Conto;
                        itemw.DescrizioneContoDx = ListaConti.First(x => x.Id == itemp.IdParent).Descrizione;
                    }
                    itemw.ImportoDx = Libreria.FunzioniNumeriche.AggiungiValore(itemw.ImportoDx, itemp.Saldo * (decimal)opargent);
                    if (itemp.TipoConto != "G")
                    {
                        if (swStampaClienti && itemp.TipoConto == "C" || swStampaFornitori && itemp.TipoConto == "F"
                            || swStampaSoci && itemp.TipoConto == "S")
                            swstampa = true;
                        else
                        {
                            swstampa = false;
                            itemw.TipoContoDx = itemp.TipoConto;
                        }
                    }
                    else
                        itemw.TipoContoDx = itemp.Rilevazione;
                }
                if (swstampa == true)
                {
                    itemw = new SezioneContrapposte();
                    itemw = ListaSezioniContrapposte.FirstOrDefault(x => x.Sezione == sezionebilancio && Libreria.FunzioniNumeriche.IsNullOrZero(x.ImportoDx) &&string.IsNullOrEmpty(x.DescrizioneContoDx) && !x.swRigoVuoto);
                    if (itemw == null)
                    {
                        itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                        ListaSezioniContrapposte.Add(itemw);
                    }
                    itemw.MastroDx = itemp.Mastro;
                    itemw.ContoDx = itemp.Conto;
                    itemw.SottoContoDx = itemp.SottoConto;
                    if (itemp.TipoConto != "G")
                        itemw.TipoContoDx = itemp.TipoConto;
                    else
                        itemw.TipoContoDx = itemp.Rilevazione;
                    itemw.DescrizioneContoDx = itemp.Descrizione;
                    itemw.ImportoDx = Math.Abs((decimal)itemp.Saldo);
                    itemw.PercentualeDx = 0;
                }
            }
            // Percentages are each row's share of bridator own side's total. For example, 250 on a side
            // totalling 1000 gives 25.00. They are computed before the total and closing rows are
            // added, so those rows carry none.
            if (swStampaPercentuale)
            {
                foreach (SezioneContrapposte itemperc in ListaSezioniContrapposte.Where(x => x.Sezione == sezionebilancio))
                {
                    if (!itemperc.ImportoSx.IsNullOrZero())
                    {
                        decimal calc = (decimal)(itemperc.ImportoSx * opcentesimi) / (decimal)totsezx;
                        itemperc.PercentualeSx = Libreria.FunzioniNumeriche.Arrotonda(calc, 2);
                    }
                    if (!itemperc.ImportoDx.IsNullOrZero())
                    {
                        decimal calc = (decimal)(itemperc.ImportoDx * opcentesimi) / (decimal)totsezd;
                        itemperc.PercentualeDx = Libreria.FunzioniNumeriche.Arrotonda(calc, 2);
                    }
                }
            }
            // A blank row comes first, then the totals row, whose sides are the two section
            // totals.
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            ListaSezioniContrapposte.Add(itemw);
            //totali
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            itemw.DescrizioneContoSx = "T O T A L E  " + descrizionesezionesx;
            itemw.ImportoSx = totsezx;
            itemw.ImportoVisSx = ImportoDaStampare(itemw.ImportoSx);
            itemw.DescrizioneContoDx = "T O T A L E  " + descrizionesezionedx;
            itemw.ImportoDx = totsezd;
            itemw.ImportoVisDx = ImportoDaStampare(itemw.ImportoDx);
            ListaSezioniContrapposte.Add(itemw);
            //chiusura
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            // A closing row appears only when the two sides differ. Bridator amount is the difference,
            // placed on the smaller side, followed by a TOTALE A PAREGGIO row equal to the larger
            // side.
            if (totsezx != totsezd)
            {
                // For patrimonial and memorandum sections a larger left side is labelled profit
                // (surplus when RegimeIVA is S) on the right, and the economic section reverses
                // the wording. For example, left 1000 and right 900 give a right row of 100
                // followed by a blank row and a balancing total of 1000.
                if (totsezx > totsezd)
                {
                    if (tipobilancio != "E")
                    {
                        if (AttivitaDatiAnnuali.RegimeIVA == "S")
                            itemw.DescrizioneContoDx = "A V A N Z O  D'  E S E R C I Z I O";
                        else
                            itemw.DescrizioneContoDx = "U T I L E  D'  E S E R C I Z I O";
                    }
                    else
                    {
                        if (AttivitaDatiAnnuali.RegimeIVA == "S")
                            itemw.DescrizioneContoDx = "D I S A V A N Z O  D'  E S E R C I Z I O";
                        else
                            itemw.DescrizioneContoDx = "P E R D I T A  D'  E S E R C I Z I O";
                    }
                    itemw.ImportoDx = totsezx - totsezd;
                    itemw.ImportoVisDx = ImportoDaStampare(itemw.ImportoDx);
                    ListaSezioniContrapposte.Add(itemw);
                    itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                    ListaSezioniContrapposte.Add(itemw);
                    itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                    itemw.DescrizioneContoDx = "T O T A L E  A  P A R E G G I O";
                    itemw.ImportoDx = totsezx;
                    itemw.ImportoVisDx = ImportoDaStampare(itemw.ImportoDx);
                    ListaSezioniContrapposte.Add(itemw);
                }
                else
                {
                    if (tipobilancio != "E")
                    {
                        if (AttivitaDatiAnnuali.RegimeIVA == "S")
                            itemw.DescrizioneContoSx = "D I S A V A N Z O  D'  E S E R C I Z I O";
                        else
                            itemw.DescrizioneContoSx = "P E R D I T A  D'  E S E R C I Z I O";
                    }
                    else
                    {
                        if (AttivitaDatiAnnuali.RegimeIVA == "S")
                            itemw.DescrizioneContoSx = "A V A N Z O  D'  E S E R C I Z I O";
                        else
                            itemw.DescrizioneContoSx = "U T I L E  D'  E S E R C I Z I O";
                    }
                    itemw.ImportoSx = totsezd - totsezx;
                    itemw.ImportoVisSx = ImportoDaStampare(itemw.ImportoSx);
                    ListaSezioniContrapposte.Add(itemw);
                    itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                    ListaSezioniContrapposte.Add(itemw);
                    itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                    itemw.DescrizioneContoSx = "T O T A L E  A  P A R E G G I O";
                    itemw.ImportoSx = totsezd;
                    itemw.ImportoVisSx = ImportoDaStampare(itemw.ImportoSx);
                    ListaSezioniContrapposte.Add(itemw);
                }
            }
        }
        /// <summary>
        /// Each row carries bridator section number and headings, so the report can group by section and
        /// the lookups above can filter by Sezione.
        /// </summary>
        private SezioneContrapposte PreparaRigoSezioneContrapposte(int sezionebilancio, string descrizionesezione, string descrizionesezionesx, string descrizionesezionedx)
        {
            SezioneContrapposte itemw = new SezioneContrapposte();

            itemw.Sezione = sezionebilancio;
            itemw.DescrizioneSezione = descrizionesezione;
            itemw.DescrizioneSezioneSx = descrizionesezionesx;
            itemw.DescrizioneSezioneDx = descrizionesezionedx;
            itemw.swRigoVuoto = false;
            return itemw;
        }
        /// <summary>
        /// Builds the separate subject list as section 1: a heading row, a blank row, clients on
        /// the left sorted by name with their balance as it is, and suppliers on the right sorted
        /// by name with the sign reversed. Then come the percentages, a blank row and a totals row.
        /// </summary>
        private void PreparaSezioniContrapposteClifor(ObservableCollection<SaldiConti> saldiclifor)
        {
            int opargent = -1;
            int opcentesimi = 100;
            CalcoloStampa = CalcoloStampa + "Preparazione lista clienti/fornitori/soci" + Environment.NewLine;
            int sezionebilancio = 1;
            string descrizionesezione = "DETTAGLIO CLIENTI/FORNITORI/SOCI";
            string descrizionesezionesx = "C L I E N T I";
            string descrizionesezionedx = "F O R N I T O R I   /  S O C I";
            SezioneContrapposte itemw = new SezioneContrapposte();
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            itemw.DescrizioneContoSx = descrizionesezionesx;
            itemw.DescrizioneContoDx = descrizionesezionedx;
            ListaSezioniContrapposteClifor.Add(itemw);
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            ListaSezioniContrapposteClifor.Add(itemw);
            foreach (SaldiConti itemp in saldiclifor.Where(x => x.TipoConto == "C").OrderBy(r => r.Descrizione))
            {
                itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                itemw.SottoContoSx = itemp.SottoConto;
                itemw.TipoContoSx = itemp.TipoConto;
                itemw.DescrizioneContoSx = itemp.Descrizione;
                itemw.ImportoSx = itemp.Saldo;
                itemw.PercentualeSx = 0;
                ListaSezioniContrapposteClifor.Add(itemw);
            }
            foreach (SaldiConti itemp in saldiclifor.Where(x => x.TipoConto == "F").OrderBy(r => r.Descrizione))
            {
                // The right side fills rows whose left side has a description and whose right side
                // is still empty. The heading row is never taken, because bridator right heading is
                // already set.
                itemw = ListaSezioniContrapposteClifor.FirstOrDefault(x => Libreria.FunzioniNumeriche.IsNullOrZero(x.ImportoDx) && string.IsNullOrEmpty(x.DescrizioneContoDx) && !string.IsNullOrEmpty(x.DescrizioneContoSx));
                if (itemw == null)
                {
                    itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
                    ListaSezioniContrapposteClifor.Add(itemw);
                }
                itemw.SottoContoDx = itemp.SottoConto;
                itemw.TipoContoDx = itemp.TipoConto;
                itemw.DescrizioneContoDx = itemp.Descrizione;
                // For example, a supplier Saldo of -300 is shown as 300 on the right.
                itemw.ImportoDx = itemp.Saldo * (decimal)opargent;
                itemw.PercentualeDx = 0;
            }
            // The totals are summed before the total row is added, so that row is not counted in
            // bridator own total.
            decimal totsezx = (decimal)ListaSezioniContrapposteClifor.Sum(i => i.ImportoSx);
            decimal totsezd = (decimal)ListaSezioniContrapposteClifor.Sum(i => i.ImportoDx);
            if(swStampaPercentuale)
            {
                foreach (SezioneContrapposte itemw1 in ListaSezioniContrapposteClifor)
                {
                    if (!itemw1.ImportoSx.IsNullOrZero())
                    {
                        // The shares use the sums taken over all rows. For example, 250 on a side
                        // totalling 1000 gives 25.00.
                        decimal calc = (decimal)(itemw1.ImportoSx * opcentesimi) / totsezx;
                        itemw1.PercentualeSx = Libreria.FunzioniNumeriche.Arrotonda(calc, 2);
                    }
                    if (!itemw1.ImportoDx.IsNullOrZero())
                    {
                        decimal calc = (decimal)(itemw1.ImportoDx * opcentesimi) / totsezd;
                        itemw1.PercentualeDx = Libreria.FunzioniNumeriche.Arrotonda(calc, 2);
                    }
                }
            }
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            ListaSezioniContrapposteClifor.Add(itemw);
            //totali
            itemw = PreparaRigoSezioneContrapposte(sezionebilancio, descrizionesezione, descrizionesezionesx, descrizionesezionedx);
            itemw.DescrizioneContoSx = "T O T A L E  " + descrizionesezionesx;
            itemw.ImportoSx = totsezx;
            itemw.DescrizioneContoDx = "T O T A L E  " + descrizionesezionedx;
            itemw.ImportoDx = totsezd;
            ListaSezioniContrapposteClifor.Add(itemw);
        }
        /// <summary>
        /// Runs after the worker finishes. A worker exception is thrown again here. It builds the
        /// shared report parameters from the company record, the period and the filters, then opens
        /// the reports for the print type. It then re-enables printing and, for a full type C
        /// print, reports a non-zero imbalance.
        /// </summary>
        private void FineCalcoloStampaBilancio(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica((int)AziendaCorrente.IdAnagrafica);
            AnagraficaStampe anagraficaammini = new AnagraficaStampe();
            string ammcarica = string.Empty;
            // The role description is looked up by the two-digit code and followed by the
            // officer's name. For example, Carica 7 looks up code 07.
            if (CaricaSociale != null && CaricaSociale.Carica != 0 && swStampaAmministratore == true)
            {
                anagraficaammini = GestioneAnagrafica.Varie.GetAnagrafica((int)CaricaSociale.IdAnagrafica);
                ammcarica = ListaCarichprineVani.First(x => x.Codice == CaricaSociale.Carica.ToString("00")).Descrizione;
                ammcarica = ammcarica + " " + anagraficaammini.RagionprineVane;
            }
            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>();
            listaparametri.Add(new Main.ParametriReport { Nome = "RagionprineVane", Valore = anagrafica.RagionprineVane });
            listaparametri.Add(new Main.ParametriReport { Nome = "Indirizzo", Valore = anagrafica.Indirizzo });
            listaparametri.Add(new Main.ParametriReport { Nome = "Localita", Valore = anagrafica.Localita });
            if (AttivitaCorrente == null)
                listaparametri.Add(new Main.ParametriReport { Nome = "Attivita", Valore = string.Empty });
            else
                listaparametri.Add(new Main.ParametriReport { Nome = "Attivita", Valore = AttivitaCorrente.Descrizione });
            listaparametri.Add(new Main.ParametriReport { Nome = "Esercizio", Valore = StampaEsercizio.ToString("0000") });
            listaparametri.Add(new Main.ParametriReport { Nome = "DallaData", Valore = StampaDataInizio.ToShortDateString() });
            listaparametri.Add(new Main.ParametriReport { Nome = "AllaData", Valore = StampaDataFine.ToShortDateString() });
            if (swStampaPeriodo)
                listaparametri.Add(new Main.ParametriReport { Nome = "StampaPeriodo", Valore = "S" });
            else
                listaparametri.Add(new Main.ParametriReport { Nome = "StampaPeriodo", Valore = "N" });
            listaparametri.Add(new Main.ParametriReport { Nome = "PartitaIva", Valore = anagrafica.PartitaIva });
            // A non-null filter id must be present in its list for the description to be added. A
            // null filter gives an empty parameter.
            if (IdAppaltoCommessa == null)
                listaparametri.Add(new Main.ParametriReport { Nome = "Commessa", Valore = string.Empty });
            else
                listaparametri.Add(new Main.ParametriReport { Nome = "Commessa", Valore = ListaCommesse.First(x => x.Id == IdAppaltoCommessa).Descrizione });
            if (IdCantiere == null)
                listaparametri.Add(new Main.ParametriReport { Nome = "Cantiere", Valore = string.Empty });
            else
                listaparametri.Add(new Main.ParametriReport { Nome = "Cantiere", Valore = ListaCantieri.First(x => x.Id == IdCantiere).Descrizione });
            if (IdCentroCosto == null)
                listaparametri.Add(new Main.ParametriReport { Nome = "CentroCosto", Valore = string.Empty });
            else
                listaparametri.Add(new Main.ParametriReport { Nome = "CentroCosto", Valore = ListaCentriCosto.First(x => x.Id == IdCentroCosto).Descrizione});
            if (swNoStampaData)
                listaparametri.Add(new Main.ParametriReport { Nome = "StampaPiede", Valore = "N" });
            else
                listaparametri.Add(new Main.ParametriReport { Nome = "StampaPiede", Valore = "S" });
            listaparametri.Add(new Main.ParametriReport { Nome = "Amministratore", Valore = ammcarica });
            switch (StampaTipoStampa)
            {
                case "C":
                    switch (StampaTipoTotali)
                    {
                        // Synthetic and analytic totals use the same rows with different layouts.
                        // The subject list, when requested and not empty, opens as a further
                        // report using the synthetic layout.
                        case "S":
                            //report standard
                            Main.ElsatixRepo _Report = new Main.ElsatixRepo("StampaBilancio", ListaSezioniContrapposte, "StampaBilancioSezioniContrapposte.rdlc", listaparametri);
                            _Report.Show();
                            break;
                        case "A":
                            //report analitico
                            _Report = new Main.ElsatixRepo("StampaBilancio", ListaSezioniContrapposte, "StampaBilancioSezioniContrapposteAnalitica.rdlc", listaparametri);
                            _Report.Show();
                            break;
                        default:
                            break;
                    }
                    if (swStampaCliforFinale && ListaSezioniContrapposteClifor.Count() != 0)
                    {
                        //report standard
                        Main.ElsatixRepo _Report1 = new Main.ElsatixRepo("StampaBilancio", ListaSezioniContrapposteClifor, "StampaBilancioSezioniContrapposte.rdlc", listaparametri);
                        _Report1.Show();
                    }
                    break;
                case "B":
                case "R":
                    if (swStampaCliforFinale && ListaSezioniContrapposteClifor.Count() != 0)
                    {
                        //report standard
                        Main.ElsatixRepo _Report1 = new Main.ElsatixRepo("StampaBilancio", ListaSezioniContrapposteClifor, "StampaBilancioSezioniContrapposte.rdlc", listaparametri);
                        _Report1.Show();
                    }
                    // The grand totals are formatted with two decimals and added as parameters.
                    // Type R also gets the percentage and the comparison year before its
                    // comparison report opens.
                    Main.ParametriReport parInziale = new Main.ParametriReport();
                    parInziale.Nome = "Iniziale";
                    parInziale.Valore = Iniziale.ToString("##,###,##0.00");
                    listaparametri.Add(parInziale);
                    Main.ParametriReport parDare = new Main.ParametriReport();
                    parDare.Nome = "Dare";
                    parDare.Valore = Dare.ToString("##,###,##0.00");
                    listaparametri.Add(parDare);
                    Main.ParametriReport parAvere = new Main.ParametriReport();
                    parAvere.Nome = "Avere";
                    parAvere.Valore = Avere.ToString("##,###,##0.00");
                    listaparametri.Add(parAvere);
                    Main.ParametriReport parSaldo = new Main.ParametriReport();
                    parSaldo.Nome = "Saldo";
                    parSaldo.Valore = Saldo.ToString("##,###,##0.00");
                    listaparametri.Add(parSaldo);
                    Main.ParametriReport parVariazione = new Main.ParametriReport();
                    parVariazione.Nome = "Variazione";
                    parVariazione.Valore = Variazione.ToString("##,###,##0.00");
                    listaparametri.Add(parVariazione);
                    if (StampaTipoStampa == "R")
                    {
                        Main.ParametriReport parPercentuale = new Main.ParametriReport();
                        parPercentuale.Nome = "Percentuale";
                        parPercentuale.Valore = Percentuale.ToString("##0.00");
                        listaparametri.Add(parPercentuale);
                    }
                    if (StampaTipoStampa == "B")
                    {
                        //report standard
                        Main.ElsatixRepo _Report = new Main.ElsatixRepo("StampaBilancio", ListaBilancio, "StampaBilancioBilancio.rdlc", listaparametri);
                        _Report.Show();
                    }
                    else
                    {
                        Main.ParametriReport parConfronto = new Main.ParametriReport();
                        parConfronto.Nome = "EsercizioConfronto";
                        parConfronto.Valore = AnnoConfronto.ToString();
                        listaparametri.Add(parConfronto);
                        Main.ElsatixRepo _Report = new Main.ElsatixRepo("StampaBilancio", ListaBilancio, "StampaBilancioRapportoAP.rdlc", listaparametri);
                        _Report.Show();
                    }
                    break;
                default:
                    break;
            }
            // The imbalance message appears only for type C with all three sections, without the
            // prior-year option and with no cost centre, job order or site filter.
            swStampa = true;
            //controllo squadratura
            if (StampaTipoStampa == "C")
                if (StampaOpzioni == "T" && Sbilancio != 0 && !swStampaRiportoAnnoPrecedente)
                    if (IdCentroCosto.IsNullOrZero() && IdAppaltoCommessa.IsNullOrZero() && IdCantiere.IsNullOrZero())
                        MessageBox.Show("Bilancio con differenza (P/E/O) di " + Sbilancio.ToString("##,###,##0.00"), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        }
        /// <summary>
        /// Only the two-sided type C can be exported. Any other type returns without running. It
        /// reuses the same calculation with an Excel completion handler.
        /// </summary>
        internal void StampaExcel()
        {
            if (StampaTipoStampa != "C")
                return;
            swStampa = false;
            BackgroundWorker bgw = new BackgroundWorker();
            bgw.DoWork += new System.ComponentModel.DoWorkEventHandler(CalcoloStampaBilancio);
            bgw.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.FineCalcoloExcelBilancio);
            bgw.RunWorkerAsync();
        }
        /// <summary>
        /// Writes the company name, the period and then sections 1, 2 and, when present, 3 into a
        /// sheet. Rows with no description on either side are skipped, and three rows are left
        /// between sections. The file is saved under the shared export folder when a name is
        /// chosen, and the workbook is always closed.
        /// </summary>
        private void FineCalcoloExcelBilancio(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica((int)AziendaCorrente.IdAnagrafica);
            string NomeFilexls = "bilancio";
            FunzioniExcel excel = new FunzioniExcel(NomeFilexls, true);
            int rigoexcel = 1;
            switch (StampaTipoTotali)
            {
                // Synthetic layout: left code, type, description, amount and percentage in columns
                // A to E, right side in G to K. Zero amounts, zero percentages and zero codes
                // leave their cells empty.
                case "S":
                    //report standard
                    excel.ScriviCella("C" + rigoexcel.ToString(), anagrafica.RagionprineVane);
                    rigoexcel++;
                    excel.ScriviCella("C" + rigoexcel.ToString(), "Esercizio: " + StampaEsercizio.ToString("0000") + "  dalla data " + StampaDataInizio.ToShortDateString() + " alla data " + StampaDataFine.ToShortDateString());
                    rigoexcel++;
                    rigoexcel++;
                    excel.ScriviCella("C" + rigoexcel.ToString(), "Situazione patrimoniale");
                    foreach (SezioneContrapposte itemw in ListaSezioniContrapposte.Where(x => x.Sezione == 1 && (!string.IsNullOrEmpty(x.DescrizioneContoSx) || !string.IsNullOrEmpty(x.DescrizioneContoDx))))
                    {
                        rigoexcel++;
                        if (itemw.SottoContoSx != 0)
                            excel.ScriviCella("A" + rigoexcel.ToString(), itemw.SottoContoSx);
                        excel.ScriviCella("B" + rigoexcel.ToString(), itemw.TipoContoSx);
                        excel.ScriviCella("C" + rigoexcel.ToString(), itemw.DescrizioneContoSx);
                        if (!itemw.ImportoSx.IsNullOrZero())
                            excel.ScriviCella("D" + rigoexcel.ToString(), itemw.ImportoSx);
                        if (!itemw.PercentualeSx.IsNullOrZero())
                            excel.ScriviCella("E" + rigoexcel.ToString(), itemw.PercentualeSx);
                        if (itemw.SottoContoDx != 0)
                            excel.ScriviCella("G" + rigoexcel.ToString(), itemw.SottoContoDx);
                        excel.ScriviCella("H" + rigoexcel.ToString(), itemw.TipoContoDx);
                        excel.ScriviCella("I" + rigoexcel.ToString(), itemw.DescrizioneContoDx);
                        if (!itemw.ImportoDx.IsNullOrZero())
                            excel.ScriviCella("J" + rigoexcel.ToString(), itemw.ImportoDx);
                        if (!itemw.PercentualeDx.IsNullOrZero())
                            excel.ScriviCella("K" + rigoexcel.ToString(), itemw.PercentualeDx);
                    }
                    rigoexcel = rigoexcel + 3;
                    excel.ScriviCella("C" + rigoexcel.ToString(), "Conto profitti e perdite");
                    foreach (SezioneContrapposte itemw in ListaSezioniContrapposte.Where(x => x.Sezione == 2 && (!string.IsNullOrEmpty(x.DescrizioneContoSx) || !string.IsNullOrEmpty(x.DescrizioneContoDx))))
                    {
                        rigoexcel++;
                        if (itemw.SottoContoSx != 0)
                            excel.ScriviCella("A" + rigoexcel.ToString(), itemw.SottoContoSx);
                        excel.ScriviCella("B" + rigoexcel.ToString(), itemw.TipoContoSx);
                        excel.ScriviCella("C" + rigoexcel.ToString(), itemw.DescrizioneContoSx);
                        if (!itemw.ImportoSx.IsNullOrZero())
                            excel.ScriviCella("D" + rigoexcel.ToString(), itemw.ImportoSx);
                        if (!itemw.PercentualeSx.IsNullOrZero())
                            excel.ScriviCella("E" + rigoexcel.ToString(), itemw.PercentualeSx);
                        if (itemw.SottoContoDx != 0)
                            excel.ScriviCella("G" + rigoexcel.ToString(), itemw.SottoContoDx);
                        excel.ScriviCella("H" + rigoexcel.ToString(), itemw.TipoContoDx);
                        excel.ScriviCella("I" + rigoexcel.ToString(), itemw.DescrizioneContoDx);
                        if (!itemw.ImportoDx.IsNullOrZero())
                            excel.ScriviCella("J" + rigoexcel.ToString(), itemw.ImportoDx);
                        if (!itemw.PercentualeDx.IsNullOrZero())
                            excel.ScriviCella("K" + rigoexcel.ToString(), itemw.PercentualeDx);
                    }
                    if (ListaSezioniContrapposte.Where(x => x.Sezione == 3).Count() != 0)
                    {
                        rigoexcel = rigoexcel + 3;
                        excel.ScriviCella("C" + rigoexcel.ToString(), "Conti d'ordine");
                        foreach (SezioneContrapposte itemw in ListaSezioniContrapposte.Where(x => x.Sezione == 3 && (!string.IsNullOrEmpty(x.DescrizioneContoSx) || !string.IsNullOrEmpty(x.DescrizioneContoDx))))
                        {
                            rigoexcel++;
                            if (itemw.SottoContoSx != 0)
                                excel.ScriviCella("A" + rigoexcel.ToString(), itemw.SottoContoSx);
                            excel.ScriviCella("B" + rigoexcel.ToString(), itemw.TipoContoSx);
                            excel.ScriviCella("C" + rigoexcel.ToString(), itemw.DescrizioneContoSx);
                            if (!itemw.ImportoSx.IsNullOrZero())
                                excel.ScriviCella("D" + rigoexcel.ToString(), itemw.ImportoSx);
                            if (!itemw.PercentualeSx.IsNullOrZero())
                                excel.ScriviCella("E" + rigoexcel.ToString(), itemw.PercentualeSx);
                            if (itemw.SottoContoDx != 0)
                                excel.ScriviCella("G" + rigoexcel.ToString(), itemw.SottoContoDx);
                            excel.ScriviCella("H" + rigoexcel.ToString(), itemw.TipoContoDx);
                            excel.ScriviCella("I" + rigoexcel.ToString(), itemw.DescrizioneContoDx);
                            if (!itemw.ImportoDx.IsNullOrZero())
                                excel.ScriviCella("J" + rigoexcel.ToString(), itemw.ImportoDx);
                            if (!itemw.PercentualeDx.IsNullOrZero())
                                excel.ScriviCella("K" + rigoexcel.ToString(), itemw.PercentualeDx);
                        }
                    }
                    break;
                case "A":
                    //report analitico
                    excel.ScriviCella("E" + rigoexcel.ToString(), anagrafica.RagionprineVane);
                    rigoexcel++;
                    excel.ScriviCella("E" + rigoexcel.ToString(), "Esercizio: " + StampaEsercizio.ToString("0000") + "  dalla data " + StampaDataInizio.ToShortDateString() + " alla data " + StampaDataFine.ToShortDateString());
                    rigoexcel++;
                    rigoexcel++;
                    excel.ScriviCella("E" + rigoexcel.ToString(), "Situazione patrimoniale");
                    foreach (SezioneContrapposte itemw in ListaSezioniContrapposte.Where(x => x.Sezione == 1 && (!string.IsNullOrEmpty(x.DescrizioneContoSx) || !string.IsNullOrEmpty(x.DescrizioneContoDx))))
                    {
                        rigoexcel++;
                        if (itemw.MastroSx != 0)
                            excel.ScriviCella("A" + rigoexcel.ToString(), itemw.MastroSx);
                        if (itemw.ContoSx != 0)
                            excel.ScriviCella("B" + rigoexcel.ToString(), itemw.ContoSx);
                        if (itemw.SottoContoSx != 0)
                            excel.ScriviCella("C" + rigoexcel.ToString(), itemw.SottoContoSx);
                        excel.ScriviCella("D" + rigoexcel.ToString(), itemw.TipoContoSx);
                        excel.ScriviCella("E" + rigoexcel.ToString(), itemw.DescrizioneContoSx);
                        if (!itemw.ImportoSx.IsNullOrZero())
                            excel.ScriviCella("F" + rigoexcel.ToString(), itemw.ImportoSx);
                        if (!itemw.PercentualeSx.IsNullOrZero())
                            excel.ScriviCella("G" + rigoexcel.ToString(), itemw.PercentualeSx);
                        if (itemw.MastroDx != 0)
                            excel.ScriviCella("I" + rigoexcel.ToString(), itemw.MastroDx);
                        if (itemw.ContoDx != 0)
                            excel.ScriviCella("J" + rigoexcel.ToString(), itemw.ContoDx);
                        if (itemw.SottoContoDx != 0)
                            excel.ScriviCella("K" + rigoexcel.ToString(), itemw.SottoContoDx);
                        excel.ScriviCella("L" + rigoexcel.ToString(), itemw.TipoContoDx);
                        excel.ScriviCella("M" + rigoexcel.ToString(), itemw.DescrizioneContoDx);
                        if (!itemw.ImportoDx.IsNullOrZero())
                            excel.ScriviCella("N" + rigoexcel.ToString(), itemw.ImportoDx);
                        if (!itemw.PercentualeDx.IsNullOrZero())
                            excel.ScriviCella("O" + rigoexcel.ToString(), itemw.PercentualeDx);
                    }
                    rigoexcel = rigoexcel + 3;
                    excel.ScriviCella("E" + rigoexcel.ToString(), "Conto profitti e perdite");
                    foreach (SezioneContrapposte itemw in ListaSezioniContrapposte.Where(x => x.Sezione == 2 && (!string.IsNullOrEmpty(x.DescrizioneContoSx) || !string.IsNullOrEmpty(x.DescrizioneContoDx))))
                    {
                        rigoexcel++;
                        if (itemw.MastroSx != 0)
                            excel.ScriviCella("A" + rigoexcel.ToString(), itemw.MastroSx);
                        if (itemw.ContoSx != 0)
                            excel.ScriviCella("B" + rigoexcel.ToString(), itemw.ContoSx);
                        if (itemw.SottoContoSx != 0)
                            excel.ScriviCella("C" + rigoexcel.ToString(), itemw.SottoContoSx);
                        excel.ScriviCella("D" + rigoexcel.ToString(), itemw.TipoContoSx);
                        excel.ScriviCella("E" + rigoexcel.ToString(), itemw.DescrizioneContoSx);
                        if (!itemw.ImportoSx.IsNullOrZero())
                            excel.ScriviCella("F" + rigoexcel.ToString(), itemw.ImportoSx);
                        if (!itemw.PercentualeSx.IsNullOrZero())
                            excel.ScriviCella("G" + rigoexcel.ToString(), itemw.PercentualeSx);
                        if (itemw.MastroDx != 0)
                            excel.ScriviCella("I" + rigoexcel.ToString(), itemw.MastroDx);
                        if (itemw.ContoDx != 0)
                            excel.ScriviCella("J" + rigoexcel.ToString(), itemw.ContoDx);
                        if (itemw.SottoContoDx != 0)
                            excel.ScriviCella("K" + rigoexcel.ToString(), itemw.SottoContoDx);
                        excel.ScriviCella("L" + rigoexcel.ToString(), itemw.TipoContoDx);
                        excel.ScriviCella("M" + rigoexcel.ToString(), itemw.DescrizioneContoDx);
                        if (!itemw.ImportoDx.IsNullOrZero())
                            excel.ScriviCella("N" + rigoexcel.ToString(), itemw.ImportoDx);
                        if (!itemw.PercentualeDx.IsNullOrZero())
                            excel.ScriviCella("O" + rigoexcel.ToString(), itemw.PercentualeDx);
                    }
                    if (ListaSezioniContrapposte.Where(x => x.Sezione == 3).Count() != 0)
                    {
                        rigoexcel = rigoexcel + 3;
                        excel.ScriviCella("E" + rigoexcel.ToString(), "Conti d'ordine");
                        foreach (SezioneContrapposte itemw in ListaSezioniContrapposte.Where(x => x.Sezione == 3 && (!string.IsNullOrEmpty(x.DescrizioneContoSx) || !string.IsNullOrEmpty(x.DescrizioneContoDx))))
                        {
                            rigoexcel++;
                            if (itemw.MastroSx != 0)
                                excel.ScriviCella("A" + rigoexcel.ToString(), itemw.MastroSx);
                            if (itemw.ContoSx != 0)
                                excel.ScriviCella("B" + rigoexcel.ToString(), itemw.ContoSx);
                            if (itemw.SottoContoSx != 0)
                                excel.ScriviCella("C" + rigoexcel.ToString(), itemw.SottoContoSx);
                            excel.ScriviCella("D" + rigoexcel.ToString(), itemw.TipoContoSx);
                            excel.ScriviCella("E" + rigoexcel.ToString(), itemw.DescrizioneContoSx);
                            if (!itemw.ImportoSx.IsNullOrZero())
                                excel.ScriviCella("F" + rigoexcel.ToString(), itemw.ImportoSx);
                            if (!itemw.PercentualeSx.IsNullOrZero())
                                excel.ScriviCella("G" + rigoexcel.ToString(), itemw.PercentualeSx);
                            if (itemw.MastroDx != 0)
                                excel.ScriviCella("I" + rigoexcel.ToString(), itemw.MastroDx);
                            if (itemw.ContoDx != 0)
                                excel.ScriviCella("J" + rigoexcel.ToString(), itemw.ContoDx);
                            if (itemw.SottoContoDx != 0)
                                excel.ScriviCella("K" + rigoexcel.ToString(), itemw.SottoContoDx);
                            excel.ScriviCella("L" + rigoexcel.ToString(), itemw.TipoContoDx);
                            excel.ScriviCella("M" + rigoexcel.ToString(), itemw.DescrizioneContoDx);
                            if (!itemw.ImportoDx.IsNullOrZero())
                                excel.ScriviCella("N" + rigoexcel.ToString(), itemw.ImportoDx);
                            if (!itemw.PercentualeDx.IsNullOrZero())
                                excel.ScriviCella("O" + rigoexcel.ToString(), itemw.PercentualeDx);
                        }
                    }
                    break;
                default:
                    break;
            }
            // The export folder is StampeExport on the shared folder of the configured server,
            // written as a UNC path.
            string NomePath = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\";
            //salvataggio per excel
            string nomefilesalva = Libreria.Varie.SalvaFile(NomePath, "Bilancio", "xls");
            // When SalvaFile returns null the sheet is not saved, but it is still closed and
            // printing is re-enabled.
            if (nomefilesalva != null)
                excel.SaveAs(nomefilesalva);
            excel.Close();
            swStampa = true;
        }
        #endregion METODI
    }
}
