/*
 * Drives a monthly payroll run for one company or for a batch of companies, and exposes its state
 * to WPF bindings. Each notifying property raises PropertyChanged under its own name, and the
 * constructor fills the lookup lists that the helpers read. Calcolo checks the company lock and a
 * set of prechecks, takes the lock, deletes the previous run, calls CalcolaDati and releases the
 * lock; swCalcoloTutte decides whether problems appear as dialogs or as text in Resoconto and
 * ResocontoErrori. The helpers turn payslip data into Uniemens day records, DM detail lines, tags,
 * accounting prospectus rows and F24 tribute rows, all tied to AnnoCorrente and MeseCorrente. They
 * share ListaCodicidm, ListaTributi, ListaProspettiContabili and prospettocorrente, which must be
 * loaded or set before the helpers that merge into them are called.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Media.Imaging;
using CalcoliMensili.DataAccess;
using CalcoliMensili.Model;
using ConsolidamentoCedolini.DataAccess;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPaghe;
using LibreriaPaghe.Model;
using Main.DataAccess;
using System.Windows.Controls;
using GestioneAnagrafica.DataAccess;
using System.Linq;
using SelezioniAnagrafiche = CalcoliMensili.Model.SelezioniAnagrafiche;
using Model = CalcoliMensili.Model;
using System.Runtime.CompilerServices;
using static Libreria.FunzioniNumeriche;
using Main;
using Lock = Libreria.Lock;

namespace CalcoliMensili.VVModel
{

    public partial class CalcoliMensiliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Backed by swcontrollouniemens, which starts out true. Like the other notifying
        /// properties here, the setter raises PropertyChanged on every assignment, even when the
        /// value does not change.
        /// </summary>
        public bool swControlloUniemens
        {
            get { return swcontrollouniemens; }
            set
            {
                swcontrollouniemens = value;
                OnPropertyChanged( "swControlloUniemens" );
            }
        }
        private bool swescludidecontribuzionesud;
        /// <summary>
        /// Derived from the working period. The MeseCorrente and AnnoCorrente setters overwrite it
        /// on every change, so a value set directly lasts only until the next month or year
        /// assignment.
        /// </summary>
        public bool swEscludiDecontribuzioneSUD
        {
            get { return swescludidecontribuzionesud; }
            set
            {
                swescludidecontribuzionesud = value;
                OnPropertyChanged( "swEscludiDecontribuzioneSUD" );
            }
        }
        private bool sweseguicontrollo;
        public bool swEseguiControllo
        {
            get { return sweseguicontrollo; }
            set
            {
                sweseguicontrollo = value;
                OnPropertyChanged( "swEseguiControllo" );
            }
        }
        /// <summary>
        /// Raised through OnPropertyChanged with a literal name. A name that differs from the
        /// property, even only in letter case, does not refresh a binding on that property.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Setting a company loads bridator activities first and then bridator personal data. The value is
        /// dereferenced, so setting null throws before the change notice is sent.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende AziendaCorrente
        {
            get
            {
                return aziendacorrente;
            }
            set
            {
                aziendacorrente = value;
                // The backing field is written before this call because CaricaAttivita reads
                // AziendaCorrente. CaricaAttivita may also switch the global current company, and
                // it replaces ListaAttivita and AttivitaCorrente.
                CaricaAttivita();
                AnagraficaAzienda = provider.CaricaAnagraficaAzienda( aziendacorrente.Id );
                OnPropertyChanged( "AziendaCorrente" );
            }
        }
        /// <summary>
        /// Plain auto-property with no change notice. In this class only the AziendaCorrente setter
        /// refreshes it.
        /// </summary>
        public GestioneAnagrafica.Model.Anagrafica AnagraficaAzienda { get; set; }
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }
            set
            {
                listaaziende = value;
                OnPropertyChanged( "ListaAziende" );
            }
        }

        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged( "MeseCorrente" );
                // Both setters test the same pair, so the order of assignment does not matter. For
                // example, setting month 1 and then year 2021 gives false after the first step and
                // true after the second. Any other pair gives false.
                if ( AnnoCorrente == 2021 && MeseCorrente == 1 )
                    swEscludiDecontribuzioneSUD = true;
                else
                    swEscludiDecontribuzioneSUD = false;
            }
        }
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged( "AnnoCorrente" );
                if ( AnnoCorrente == 2021 && MeseCorrente == 1 )
                    swEscludiDecontribuzioneSUD = true;
                else
                    swEscludiDecontribuzioneSUD = false;
            }
        }
        /// <summary>
        /// Run log. In single-company mode Calcolo clears it before writing. In batch mode Calcolo
        /// appends one header line per company, so the text from earlier companies stays.
        /// </summary>
        public string Resoconto
        {
            get { return resoconto; }
            set
            {
                resoconto = value;
                OnPropertyChanged( "Resoconto" );
            }
        }
        /// <summary>
        /// Batch-mode error list. Calcolo appends one line per company problem and never clears it,
        /// so the text covers the whole batch.
        /// </summary>
        public string ResocontoErrori
        {
            get { return resocontoerrori; }
            set
            {
                resocontoerrori = value;
                OnPropertyChanged( "ResocontoErrori" );
            }
        }
        /// <summary>
        /// Selected activity. CaricaAttivita sets it to the first entry of ListaAttivita, and
        /// NumeroDelegaF24 may move it to the activity whose id it is asked about.
        /// </summary>
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged( "AttivitaCorrente" );
            }
        }
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }
            set
            {
                listaattivita = value;
                OnPropertyChanged( "ListaAttivita" );
            }
        }

        public Posizioni PosizioneCorrente
        {
            get { return posizionecorrente; }
            set
            {
                posizionecorrente = value;
                OnPropertyChanged( "PosizioneCorrente" );
            }
        }

        public Posizioni PosizioneCalcolo
        {
            get { return posizionecalcolo; }
            set
            {
                posizionecalcolo = value;
                OnPropertyChanged( "PosizioneCalcolo" );
            }
        }

        public ObservableCollection<Posizioni> ListaPosizioni
        {
            get
            {
                return listaposizioni;
            }
            set
            {
                listaposizioni = value;
                OnPropertyChanged( "ListaPosizioni" );
            }
        }
        public ObservableCollection<PosizioniEnpals> ListaPosizioniEnpals
        {
            get
            {
                return listaposizionienpals;
            }
            set
            {
                listaposizionienpals = value;
                OnPropertyChanged( "ListaPosizioniEnpals" );
            }
        }
        public ObservableCollection<PosizioniEdili> ListaPosizioniEdili
        {
            get
            {
                return listaposizioniedili;
            }
            set
            {
                listaposizioniedili = value;
                OnPropertyChanged( "ListaPosizioniEdili" );
            }
        }

        public ObservableCollection<Uniemenscollaboratori> ListaCollaboratori
        {
            get { return listacollaboratori; }
            set
            {
                listacollaboratori = value;
                OnPropertyChanged( "ListaCollaboratori" );
            }
        }

        /// <summary>
        /// F24 rows for the period. AggiornaTributi looks rows up here and merges into this list,
        /// so it must be non-null before any tribute is posted. ControlloCreditoErario works on a
        /// list passed in instead.
        /// </summary>
        public ObservableCollection<Tributi> ListaTributi
        {
            get { return listatributi; }
            set
            {
                listatributi = value;
                OnPropertyChanged( "ListaTributi" );
            }
        }

        public ObservableCollection<Tributi> ListaTributiAltroErario
        {
            get { return listatributialtroerario; }
            set
            {
                listatributialtroerario = value;
                OnPropertyChanged( "ListaTributiAltroErario" );
            }
        }

        /// <summary>
        /// Committente records for the period. CaricaCedoliniCommittenti loads them,
        /// AggiornaTributiCommittente extends them, and StampaCommittenti and StampaCommittente
        /// read them.
        /// </summary>
        public ObservableCollection<Cedolinicommittenti> ListaCedoliniCommittenti
        {
            get { return listacedolinicommittenti; }
            set
            {
                listacedolinicommittenti = value;
                OnPropertyChanged( "ListaCedoliniCommittenti" );
            }
        }
        /// <summary>
        /// One entry per distinct committente fiscal code, rebuilt by StampaCommittenti to fill the
        /// filter list. Only CodiceFiscaleCommittente is set on these entries.
        /// </summary>
        public ObservableCollection<Cedolinicommittenti> ListaCommittenti
        {
            get { return listacommittenti; }
            set
            {
                listacommittenti = value;
                OnPropertyChanged( "ListaCommittenti" );
            }
        }

        /// <summary>
        /// Selected committente. StampaCommittente reads its fiscal code for both the filter and
        /// the report header, so it must be set before printing.
        /// </summary>
        public Cedolinicommittenti CommittenteFiltro
        {
            get { return committentefiltro; }
            set
            {
                committentefiltro = value;
                OnPropertyChanged( "CommittenteFiltro" );
            }
        }


        public DatiVariabili DatiVigenti
        {
            get { return dativigenti; }
            set
            {
                dativigenti = value;
                OnPropertyChanged( "DatiVigenti" );
            }
        }

        public DatiVariabili DatiVigentiAP
        {
            get { return dativigentiap; }
            set
            {
                dativigentiap = value;
                OnPropertyChanged( "DatiVigentiAP" );
            }
        }

        /// <summary>
        /// Code table for DM lines and tags. AggiungiDettagliodm calls First on it when quadro is
        /// null, so a missing code throws there. RegistraTag and ControlloCodicedm use
        /// FirstOrDefault and skip unknown codes.
        /// </summary>
        public ObservableCollection<Codicidm> ListaCodicidm
        {
            get
            {
                return listacodicidm;
            }
            set
            {
                listacodicidm = value;
                OnPropertyChanged( "ListaCodicidm" );
            }
        }

        /// <summary>
        /// Incentive table. When a code is found here, AggiungiIncentivo uses its CausaleCorrente
        /// and CausaleArretrati, and CalcolaTotaliPosizione leaves out the matching extra-info
        /// lines.
        /// </summary>
        public ObservableCollection<Incentiviinps> ListaIncentiviInps
        {
            get
            {
                return listaincentiviinps;
            }
            set
            {
                listaincentiviinps = value;
                OnPropertyChanged( "ListaIncentiviInps" );
            }
        }

        public ObservableCollection<Vocipaga> ListaVoci
        {
            get
            {
                return listavoci;
            }
            set
            {
                listavoci = value;
                OnPropertyChanged( "ListaVoci" );
            }
        }

        /// <summary>
        /// Description table for the accounting prospectus, bound to the view and built in the
        /// constructor from two sources.
        /// </summary>
        public ObservableCollection<Tabelle> ListaProspettiContabiliDescrizioni
        {
            get
            {
                return listaprospetticontabilidescrizioni;
            }
            set
            {
                listaprospetticontabilidescrizioni = value;
                OnPropertyChanged( "ListaProspettiContabiliDescrizioni" );
            }
        }

        public bool btnIsEnabled
        {
            get { return btnisenabled; }
            set
            {
                btnisenabled = value;
                OnPropertyChanged( "btnIsEnabled" );
            }
        }

        private ObservableCollection<GestioneAnagrafica.Model.Comuni> ListaComuni { get; set; }

        private ObservableCollection<Tabelle> ListaSottotipiCongedoParentale { get; set; }

        private ObservableCollection<Tabelle> ListaSottotipiPermessoHandicap { get; set; }

        /// <summary>
        /// Prospectus rows of the period. The IdentificaProspettiContabili methods either find a
        /// row by key or add a new one here, so the list must be non-null before they run.
        /// </summary>
        public ObservableCollection<Prospetticontabili> ListaProspettiContabili
        {
            get { return listaprospetticontabili; }
            set
            {
                listaprospetticontabili = value;
                OnPropertyChanged( "ListaProspettiContabili" );
            }
        }

        public ObservableCollection<Ritenuteenti> ListaEnti
        {
            get { return listaenti; }
            set
            {
                listaenti = value;
                OnPropertyChanged( "ListaEnti" );
            }
        }

        public ObservableCollection<AltriEnti> ListaAltriEnti
        {
            get { return listaaltrienti; }
            set
            {
                listaaltrienti = value;
                OnPropertyChanged( "ListaAltriEnti" );
            }
        }

        /// <summary>
        /// Plain flag with no change notice. When true, CalcolaTotaliPosizione registers the PF10,
        /// PF20, PF30, PA10 and PA20 company tags from the severance totals.
        /// </summary>
        public bool swCalcolaTotaliPosizione { get; set; }

        /// <summary>
        /// When true, ProspettoContabileAggiungi does not mirror SA subsection 2 rows 8 and 9 into
        /// CI row 7.
        /// </summary>
        public bool swEsclusioneAnfDm { get; set; }

        public ObservableCollection<Sindacati> ListaSindacati
        {
            get { return listasindacati; }
            set
            {
                listasindacati = value;
                OnPropertyChanged( "ListaSindacati" );
            }
        }

        public int? DelegaPrefissata
        {
            get
            {
                return delegaprefissata;
            }
            set
            {
                delegaprefissata = value;
                OnPropertyChanged( "DelegaPrefissata" );
            }
        }

        /// <summary>
        /// Batch switch. When true, Calcolo writes problems into Resoconto and ResocontoErrori
        /// instead of showing dialogs, and CaricaAttivita leaves the global current company alone.
        /// CalcolaTutte sets it to true and the constructor sets it to false.
        /// </summary>
        public bool swCalcoloTutte
        {
            get
            {
                return swcalcolotutte;
            }
            set
            {
                swcalcolotutte = value;
                OnPropertyChanged( "swCalcoloTutte" );
            }
        }

        /// <summary>
        /// Set by CalcolaTutte from the image seleziona.png.
        /// </summary>
        public BitmapImage IconaSeleziona
        {
            get
            {
                return iconaseleziona;
            }
            set
            {
                iconaseleziona = value;
                OnPropertyChanged( "IconaSeleziona" );
            }
        }

        public ObservableCollection<Studio> ListaStudi
        {
            get
            {
                return listastudi;
            }
            set
            {
                listastudi = value;
                OnPropertyChanged( "ListaStudi" );
            }
        }

        public ObservableCollection<CalcoliMensili.Model.Aziende> ListaAziendeStudio
        {
            get
            {
                return listaaziendestudio;
            }
            set
            {
                listaaziendestudio = value;
                OnPropertyChanged( "ListaAziendeStudio" );
            }
        }

        public ObservableCollection<SelezioniAnagrafiche> ListaSelezioniAnagrafiche
        {
            get
            {
                return listaselezionianagrafiche;
            }
            set
            {
                listaselezionianagrafiche = value;
                OnPropertyChanged( "ListaSelezioniAnagrafiche" );
            }
        }

        public SelezioniAnagrafiche SelezioniAnagrafica
        {
            get { return selezionianagrafica; }
            set
            {
                selezionianagrafica = value;
                OnPropertyChanged( "SelezioniAnagrafica" );
            }
        }

        /// <summary>
        /// Studio filter. CalcolaTutte sets it, and CaricaAziendeStudio loads the companies of the
        /// chosen studio.
        /// </summary>
        public Studio StudioFiltro
        {
            get
            {
                return studiofiltro;
            }
            set
            {
                studiofiltro = value;
                OnPropertyChanged( "StudioFiltro" );
            }
        }

        public decimal CoefficienteTFRAcconto
        {
            get
            {
                return coefficientetfracconto;
            }
            set
            {
                coefficientetfracconto = value;
                OnPropertyChanged( "CoefficienteTFRAcconto" );
            }
        }

        private bool swcontrollouniemens = true;

        public ObservableCollection<Uniemenspaposizione> ListaPosizioniUniemensPA
        {
            get
            {
                return listaposizioniuniemenspa;
            }
            set
            {
                listaposizioniuniemenspa = value;
                OnPropertyChanged( "ListaPosizioniUniemensPA" );
            }
        }

        public Uniemenspaposizione Uniemenspaposizionecorrente
        {
            get
            {
                return uniemenspaposizionecorrente;
            }
            set
            {
                uniemenspaposizionecorrente = value;
                OnPropertyChanged( "Uniemenspaposizionecorrente" );
            }
        }

        /// <summary>
        /// Page stack shared with the pages. SelezioniAnagrafiche peeks it, so it must hold at
        /// least one page whose parent is a Grid. CalcolaTutte and StampaCommittenti pass it to
        /// InfoPage.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access for the whole view model. The constructor assigns it first, and the
        /// AziendaCorrente setter and most helpers call it.
        /// </summary>
        private CalcoliMensiliProvider provider;
        private GestioneAnagrafica.Model.Aziende aziendacorrente;
        private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
        private int mesecorrente;
        private int annocorrente;
        private string resoconto;
        private string resocontoerrori;
        private Aziendeattivita attivitacorrente;
        private ObservableCollection<Aziendeattivita> listaattivita;
        private Posizioni posizionecorrente;
        private Posizioni posizionecalcolo;
        private ObservableCollection<Posizioni> listaposizioni;
        private ObservableCollection<PosizioniEnpals> listaposizionienpals;
        private ObservableCollection<PosizioniEdili> listaposizioniedili;
        private ObservableCollection<Uniemenscollaboratori> listacollaboratori;
        private ObservableCollection<Tributi> listatributi;
        private ObservableCollection<Tributi> listatributialtroerario;
        private ObservableCollection<Cedolinicommittenti> listacedolinicommittenti;
        private ObservableCollection<Cedolinicommittenti> listacommittenti;
        private Cedolinicommittenti committentefiltro;
        private DatiVariabili dativigenti;
        private DatiVariabili dativigentiap;
        private ObservableCollection<Codicidm> listacodicidm;
        private ObservableCollection<Incentiviinps> listaincentiviinps;
        private ObservableCollection<Vocipaga> listavoci;
        private ObservableCollection<Tabelle> listaprospetticontabilidescrizioni;
        private bool btnisenabled;
        /// <summary>
        /// Prospectus row that tag and DM-code handling post into. RegistraTag returns before
        /// posting when it is null, while the L000 case of ControlloCodicedm passes it straight to
        /// ProspettoContabileAggiungi.
        /// </summary>
        private Prospetticontabili prospettocorrente;
        private ObservableCollection<Prospetticontabili> listaprospetticontabili;
        private ObservableCollection<Ritenuteenti> listaenti;
        private ObservableCollection<AltriEnti> listaaltrienti;
        private ObservableCollection<Sindacati> listasindacati;
        private int? delegaprefissata;
        private bool swcalcolotutte;
        private BitmapImage iconaseleziona;
        private ObservableCollection<Studio> listastudi;
        private ObservableCollection<CalcoliMensili.Model.Aziende> listaaziendestudio;
        private ObservableCollection<SelezioniAnagrafiche> listaselezionianagrafiche;
        private SelezioniAnagrafiche selezionianagrafica;
        private Studio studiofiltro;
        private decimal coefficientetfracconto;
        private ObservableCollection<Uniemenspaposizione> listaposizioniuniemenspa;
        private Uniemenspaposizione uniemenspaposizionecorrente;

        /// <summary>
        /// The month and year are set one after the other. Each setter recomputes
        /// swEscludiDecontribuzioneSUD, so bridator value after construction matches the final pair.
        /// </summary>
        public CalcoliMensiliVVM( CalcoliMensiliProvider provider )
        {
            this.provider = provider;
            InfoGlobali.MeseAnnoCorrente( out int meseappo, out int annoappo, true );
            MeseCorrente = meseappo;
            AnnoCorrente = annoappo;
            // The company list comes from the shared search provider, not from this view model's
            // provider.
            ListaAziende = RicercaAziendaProvider.GetAziende();
            ListaCodicidm = this.provider.GetCodicidm();
            ListaIncentiviInps = this.provider.GetIncentiviInps();
            ListaVoci = this.provider.GetVocipaga();
            ListaEnti = this.provider.GetRitenuteEnti();
            // The description list starts from the PROSPDIT table of GestoreTabelle. The same
            // table name is then read through TabellaParametri, and the two lists are concatenated
            // and ordered by Codice without removing duplicates.
            ListaProspettiContabiliDescrizioni = GestoreTabelle.GetTabelle( "PROSPDIT" );
            var appolista = TabellaParametri.LetturaTabella<Tabelle>( "PROSPDIT", new Tabelle() );
            appolista = new ObservableCollection<Tabelle>( appolista );
            ListaProspettiContabiliDescrizioni = new ObservableCollection<Tabelle>( ListaProspettiContabiliDescrizioni.Concat( appolista ).OrderBy( z => z.Codice ) );

            ListaComuni = RicercaComuneProvider.ListaComuniNascita;
            // The two sub-type lists are loaded from the GetTabellaTampone tables 88 and 89.
            ListaSottotipiCongedoParentale = GestoreTabelle.GetTabellaTampone( 88 );
            ListaSottotipiPermessoHandicap = GestoreTabelle.GetTabellaTampone( 89 );
            ListaSindacati = this.provider.GetSindacati();
            // The view model starts in single-company mode with the command button enabled.
            swCalcoloTutte = false;
            btnIsEnabled = true;
            if ( AnnoCorrente == 2021 && MeseCorrente == 1 )
                swEscludiDecontribuzioneSUD = true;

            // swcontrollouniemens already starts out true, so in debug mode this line does not
            // change bridator value.
            if ( InfoGlobali.ModalitaDebug )
                swControlloUniemens = true;
        }

        /// <summary>
        /// Sends the notice only when a handler is attached; with no subscriber the call does
        /// nothing.
        /// </summary>
        protected void OnPropertyChanged( string propertyName )
        {
            if ( PropertyChanged != null )
                PropertyChanged( this, new PropertyChangedEventArgs( propertyName ) );
        }

        internal void RicercaAziende()
        {
            // Opens the company search dialog. A null result means the dialog was closed without a
            // choice, and nothing changes.
            WPFRicercaAzienda wpfric = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende _aziendecorr = wpfric.ShowDialog();
            if ( _aziendecorr == null )
                return;
            // The globals and the user refresh are updated before AziendaCorrente is assigned.
            // When its setter then calls CaricaAttivita, the global id already matches, so that
            // method skips its own switch.
            InfoGlobali.IdAziendaCorrente = (short)_aziendecorr.Id;
            InfoGlobali.AziendaCorrente = _aziendecorr.RagionprineVane;
            CambioAziendaProvider providerca = new CambioAziendaProvider();
            providerca.AggiornaUtenti();
            AziendaCorrente = _aziendecorr;

        }
        internal void CaricaAttivita()
        {
            
            // Without a company there is nothing to load, and ListaAttivita keeps its previous
            // content.
            if ( AziendaCorrente == null )
                return;

            // In single-company mode the global current company follows this one, including the
            // user refresh. In batch mode the globals stay as they are while companies are walked.
            if ( InfoGlobali.IdAziendaCorrente != (short)AziendaCorrente.Id && swCalcoloTutte == false )
            {
                InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                InfoGlobali.AziendaCorrente = AziendaCorrente.RagionprineVane;
                CambioAziendaProvider providerca = new CambioAziendaProvider();
                providerca.AggiornaUtenti();
            }

            ListaAttivita = provider.CaricaAttivita( AziendaCorrente );
            // Selects the first activity, or null when the company has none.
            AttivitaCorrente = ListaAttivita.FirstOrDefault();

        }

        internal void Calcolo()
        {
            // Calcoli mensili can be locked for a company at two levels, by this user or by
            // another. Either state stops the run, and this method takes no lock of bridator own in
            // that branch.
            if ( Lock.IsLocked( "calcolimensili", AziendaCorrente.Id ) == StatoLock.Bloccato || Lock.IsLocked( "calcolimensili", AziendaCorrente.Id ) == StatoLock.BloccatoAltroUtente )
            {
                // A locked company ends the run here. Single mode shows who holds the lock and
                // empties the log; batch mode adds one line for this company and moves on to the
                // next.
                if ( swCalcoloTutte == false )
                {
                    MessageBox.Show( "Calcoli mensili bloccati per processo in corso da parte dell'utente " + Lock.GetUtenteLock() + " sul terminale " + Lock.GetTerminaleLock() );
                    Resoconto = string.Empty;
                }
                else
                {
                    Resoconto += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + " - Calcoli mensili bloccati per processo in corso da parte dell'utente " + Lock.GetUtenteLock() + " sul terminale " + Lock.GetTerminaleLock() + Environment.NewLine;
                }
            }
            else
            {
                // Single mode asks for confirmation, with Yes as the default, and starts a fresh
                // log. Batch mode only writes a header line for the company.
                if ( swCalcoloTutte == false )
                {
                    if ( MessageBox.Show( "Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes ) == MessageBoxResult.No )
                        return;
                    Resoconto = string.Empty;
                }
                else
                {
                    Resoconto += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + Environment.NewLine;
                }

                ConsolidamentoCedoliniProvider preprovider = new ConsolidamentoCedoliniProvider();

                // VerificaMancanti returns text describing payslips not yet calculated, or an
                // empty string. The text goes into the log in both modes.
                string test = preprovider.VerificaMancanti( AziendaCorrente.Id, AnnoCorrente, MeseCorrente );
                Resoconto += test;
                if ( ! string.IsNullOrEmpty( test ) )
                {
                    // Single mode lets the user stop here. Batch mode records the problem in
                    // ResocontoErrori and carries on with the calculation.
                    if ( swCalcoloTutte == false )
                    {
                        MessageBoxResult risposta = MessageBox.Show( "Esistono cedolini non calcolati, confermi l'effettuazione dei calcoli mensili?", "", MessageBoxButton.YesNo );
                        if ( risposta == MessageBoxResult.No )
                            return;
                    }
                    else
                    {
                        ResocontoErrori += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + " - " + "Presenza di cedolini non calcolati!" + Environment.NewLine;
                    }

                }

                // Same pattern for CIG events with no ticket: a question in single mode, an error
                // line in batch mode. The run continues unless the user answers No.
                if ( provider.ControlloCIGSenzaTicket( AziendaCorrente.Id, AnnoCorrente, MeseCorrente ) )
                {
                    if ( swCalcoloTutte == false )
                    {
                        MessageBoxResult risposta = MessageBox.Show( "Esistono eventi di CIG senza l'indicazione del ticket, confermi l'effettuazione dei calcoli mensili?", "", MessageBoxButton.YesNo );
                        if ( risposta == MessageBoxResult.No )
                            return;
                    }
                    else
                    {
                        ResocontoErrori += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + " - " + "Eventi di CIG senza l'indicazione del ticket!" + Environment.NewLine;
                    }

                }


                // The lock is taken only after every check that can return early, so those returns
                // need no release. Each return below is preceded by UnLockTable.
                Lock.LockTable( "calcolimensili", AziendaCorrente.Id );
                // cancellazione precedenti
                AggiungiaResoconto( "Cancellazione calcoli precedenti" );
                // A false result means tributes of this period are already used in later
                // delegations. Single mode may continue, with No as the default; batch mode always
                // stops for that company.
                if ( provider.ControlloTributiCancella( AziendaCorrente.Id, MeseCorrente, AnnoCorrente ) == false )
                {
                    if ( swCalcoloTutte == false )
                    {
                        if ( MessageBox.Show( "Attenzione presenza di tributi già utilizzati in deleghe successive. Continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No ) == MessageBoxResult.No )
                        {
                            Lock.UnLockTable( "calcolimensili", AziendaCorrente.Id );
                            return;
                        }
                    }
                    else
                    {
                        ResocontoErrori += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + " - " + "Presenza di tributi già utilizzati in deleghe successive! Calcolo interrotto!" + Environment.NewLine;
                        Lock.UnLockTable( "calcolimensili", AziendaCorrente.Id );
                        return;
                    }

                }

                // Blocked delegations stop the run in both modes before anything is deleted; only
                // the message or the log line differs.
                if ( provider.ControlloTributiBlocco( AziendaCorrente.Id, MeseCorrente, AnnoCorrente ) == false )
                {
                    if ( swCalcoloTutte == false )
                        MessageBox.Show( "Attenzione presenza di deleghe bloccate!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
                    else
                        ResocontoErrori += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + " - " + "Presenza di deleghe bloccate! Calcolo interrotto!" + Environment.NewLine;
                    Lock.UnLockTable( "calcolimensili", AziendaCorrente.Id );
                }
                else
                {


                    // Order matters. Previous results are deleted before CalcolaDati recomputes
                    // them, and the residual credit check reads the new data, so it only warns and
                    // does not undo the run.
                    provider.Cancella( AziendaCorrente.Id, MeseCorrente, AnnoCorrente );

                    CalcolaDati( AziendaCorrente.Id );

                    if ( provider.ControlloCreditiResidui( AziendaCorrente.Id, MeseCorrente, AnnoCorrente ) == false )
                    {
                        if ( swCalcoloTutte == false )
                        {
                            MessageBox.Show( "Attenzione! Presenza di tributi a credito non utilizzati in presenza di deleghe a debito!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK );
                        }
                        else
                            ResocontoErrori += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + " - " + "Presenza di tributi a credito non utilizzati in presenza di deleghe a debito!" + Environment.NewLine;
                    }

                    // A one-off offer of the treasury fund correction. It applies only to the
                    // periods and the license and database values tested here, and only to
                    // companies that ControlloAziendeTesoreria accepts. The question is a dialog
                    // in batch mode too.
                    if ( ( MeseCorrente == 2 && AnnoCorrente == 2018 ) || ( ( InfoGlobali.LicenzaUso == "21" && InfoGlobali.DatabaseCorrente == "SEA" ) && MeseCorrente == 5 && AnnoCorrente == 2018 ) )
                    {
                        if ( provider.ControlloAziendeTesoreria( AziendaCorrente.Id ) )
                        {
                            if ( MessageBox.Show( "Attenzione! Vuoi inserire i dati della rivalutazione sul fondo tesoreria dal 2013 al 2016?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes ) == MessageBoxResult.Yes )
                                provider.CorreggiErroreTesoreria( AziendaCorrente.Id, MeseCorrente );
                        }
                    }

                    Lock.UnLockTable( "calcolimensili", AziendaCorrente.Id );
                }
            }
        }
        private void AggiungiaResoconto( string stringa )
        {
            // Each log line ends with Environment.NewLine, so successive calls stack lines in
            // order.
            Resoconto += stringa + Environment.NewLine;
        }

		private string CtrCFDataEvento(Cedolinieventicalcoli record)
		{
			// Builds the label for the family member's code. A value starting with "DT " is
			// returned unchanged, and the prefix is stripped on the record itself: "DT X" returns
			// "DT X" and leaves "X". Any other value, such as "ABC", returns "CF ABC" and leaves
			// the record untouched. Substring(0, 3) needs at least three characters.
			var codiceFiscaleFamiliare = "CF " + record.Evento.CodiceFiscaleFamiliare;
			if (record.Evento.CodiceFiscaleFamiliare.Substring(0, 3) == "DT ")
			{
				codiceFiscaleFamiliare = record.Evento.CodiceFiscaleFamiliare;
				record.Evento.CodiceFiscaleFamiliare = record.Evento.CodiceFiscaleFamiliare.Substring(3, record.Evento.CodiceFiscaleFamiliare.Length - 3);
			}
			return codiceFiscaleFamiliare;
		}

		private decimal ImponibileContributoAddizionale(Model.Autorizzazionecigdettaglio recordautcigdett)
		{
			decimal retValue;
			retValue = 0;
			// Hourly rate from the theoretical monthly pay spread over the year: pay times the
			// number of monthly payments, divided by 12, then by the workable hours. Only the
			// final product with the indemnity hours is rounded to two decimals. For 2000, 14
			// payments, 168 hours and 10 hours: 28000 / 12 = 2333.33..., / 168 = 13.888..., times
			// 10 = 138.888..., giving 138.89. Each nullable value must be present, and
			// OreLavorabili must not be zero.
			retValue = recordautcigdett.Cedolino.RetribuzioneTeorica.Value * Convert.ToDecimal(recordautcigdett.Cedolino.Contratto.NumeroMensilita.Value) / 12;
			retValue = retValue / recordautcigdett.Cedolino.OreLavorabili.Value;
			retValue = FunzioniNumeriche.Arrotonda(retValue * recordautcigdett.OreIndennita.Value, 2);
			return retValue;
		}

		private string PeriodoDaCedolinitipi(Model.Cedolinitipi tipocedolino, out int? numerorate)
		{
			numerorate = null;
			// By default the period is the current year as four digits, with no instalment count.
			// With AnnoCorrente 2025 and a payslip type that passes the test below, the result
			// becomes "2024" and numerorate becomes 12.
			var periodo = AnnoCorrente.ToString("0000");
			// A February fiscal payslip that belongs to December of the previous year and shares
			// bridator certification month is assigned to the previous year with 12 instalments.
			if ((tipocedolino.MMFiscale == 1) && (tipocedolino.AACompetenza == (AnnoCorrente - 1)) && (tipocedolino.MMCompetenza == 12) && (tipocedolino.MeseCompetenza == tipocedolino.MeseCertificazione)) {
				periodo = (AnnoCorrente - 1).ToString("0000");
				numerorate = 12;
			}
			return periodo;
		}

		internal int? NumeroDelegaF24(int idaziendeattivita)
		{
			int? retvalue = null;

			// For the company fiscal codes listed here, the delegation number is the activity
			// Codice times ten, so Codice 3 gives 30. A company that is not listed in any of the
			// three tests gets null.
			if ((AziendaCorrente.CodiceFiscale == "03579660659") ||
			    (AziendaCorrente.CodiceFiscale == "02841960640") ||
			    (AziendaCorrente.CodiceFiscale == "08516441006") ||
			    (AziendaCorrente.CodiceFiscale == "04020150654") ||
			    (AziendaCorrente.CodiceFiscale == "RSSMRA80A01H501U"))
			{
				// Side effect: AttivitaCorrente moves to the activity with the requested id,
				// looked up in ListaAttivita, and stays there after the call. When no activity has
				// that id, the result stays null.
				if ((AttivitaCorrente == null) || (AttivitaCorrente.Id != idaziendeattivita)) AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id == idaziendeattivita);

				if (AttivitaCorrente != null) retvalue = AttivitaCorrente.Codice * 10;
			}

			// This company gets a number only for activity id 101.
			if ((AziendaCorrente.CodiceFiscale == "02991760618") && (idaziendeattivita == 101))
			{
				if ((AttivitaCorrente == null) || (AttivitaCorrente.Id != idaziendeattivita)) AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id == idaziendeattivita);

				if (AttivitaCorrente != null) retvalue = AttivitaCorrente.Codice * 10;
			}

			if (AziendaCorrente.CodiceFiscale == "05122790636")
			{
				if ((AttivitaCorrente == null) || (AttivitaCorrente.Id != idaziendeattivita)) AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id == idaziendeattivita);

				// Here only activity codes 13, 18, 19 and 24 get a number; for example, 18 gives
				// 180. Any other code leaves null.
				if ((AttivitaCorrente != null) && ((AttivitaCorrente.Codice == 13) || (AttivitaCorrente.Codice == 18) || (AttivitaCorrente.Codice == 19) || (AttivitaCorrente.Codice == 24))) retvalue = AttivitaCorrente.Codice * 10;
			}

			return retvalue;
		}

		private void RegistraUniemensGiorno(ObservableCollection<Presenzecodici> listapresenzecodici, Uniemensdipendenti dipendente, PresenzeEmens record, Uniemensmeseprec uniemensmeseprec, Rapportilavorovarianti rapportilavorovarianti)
		{
			// The day is first looked up on the employee. When a previous-month record is passed,
			// the lookup there replaces that result, and a new day is added to the previous-month
			// record instead.
			var UGiorno = dipendente.UniemensGiorno.FirstOrDefault(z => z.Giorno == record.Data.Day);
			if (uniemensmeseprec != null) UGiorno = uniemensmeseprec.UniemensGiorno.FirstOrDefault(z => z.Giorno == record.Data.Day);
			if (UGiorno == null)
			{
				UGiorno = new Uniemensgiorno();
				UGiorno.Giorno = (byte) record.Data.Day;
				UGiorno.Lavorato = false;
				// A new day counts as worked only when it has a non-zero value and no presence
				// code. Coverage is "X" for a worked day and "0" otherwise.
				if (!record.Valore.IsNullOrZero() && (record.IdCodicePresenza == null)) UGiorno.Lavorato = true;

				UGiorno.TipoCopertura = "X";
				if (!UGiorno.Lavorato) UGiorno.TipoCopertura = "0";
				// A Saturday under a weekly schedule of type "5" always gets coverage "X", whether
				// worked or not.
				if ((record.Data.DayOfWeek == DayOfWeek.Saturday) && (rapportilavorovarianti.TipoOrarioSettimanale == "5")) UGiorno.TipoCopertura = "X";

				// The detail list is created here so that RegistraUniemensGiornoDettaglio can add
				// to it later.
				UGiorno.Uniemensgiornodettaglio = new ObservableCollection<Uniemensgiornodettaglio>();

				if (uniemensmeseprec == null) dipendente.UniemensGiorno.Add(UGiorno);
				else uniemensmeseprec.UniemensGiorno.Add(UGiorno);
			}
			else
			{
				//
				// Controllo se non risulta lavorato (codicepresenza relativo ad un giorno lavorativo)
				//
				if (!UGiorno.Lavorato)
				{
					// For a day already recorded, a later entry can only upgrade it. A presence
					// code of Tipo 21 marks the day worked with coverage "X".
					var recordpresenzacodici = listapresenzecodici.FirstOrDefault(z => z.Id == record.IdCodicePresenza);
					if (recordpresenzacodici != null) {
						if ((recordpresenzacodici.Tipo != 0) && ((recordpresenzacodici.Tipo == 21))) {
							UGiorno.Lavorato = true;
							UGiorno.TipoCopertura = "X";
						}
					}
				}
				//
				// Controllo se TipoCopertura è a zero ed il codice è un codice di assenza valido per la copertura
				//
				if (UGiorno.TipoCopertura == "0")
				{
					// Coverage still at "0" becomes "X" for a presence code of Tipo 21 or Tipo 1
					// to 9. Other types and unknown codes leave it unchanged.
					var recordpresenzacodici = listapresenzecodici.FirstOrDefault(z => z.Id == record.IdCodicePresenza);
					if (recordpresenzacodici != null) {
						if ((recordpresenzacodici.Tipo != 0) && ((recordpresenzacodici.Tipo == 21) || (recordpresenzacodici.Tipo >= 1 && recordpresenzacodici.Tipo <= 9))) UGiorno.TipoCopertura = "X";
					}
				}
				//
				// Controllo se risulta NON lavorato ed il flag Lavorato di Presenzeemens è true
				//
				if (!UGiorno.Lavorato && (UGiorno.TipoCopertura == "0") && record.swLavorato)
				{
					// The swLavorato flag of the entry sets coverage "X" in any case. The worked
					// mark still needs a non-zero value with no presence code, as for a new day.
					if (!record.Valore.IsNullOrZero() && (record.IdCodicePresenza == null)) UGiorno.Lavorato = true;
					UGiorno.TipoCopertura = "X";
                }
            }
            if (record.IdCodicePresenza != null)
            {
                // CIG hours are stored in hundredths, so 7.5 becomes 750 in an Int16. The presence
                // code must be in listapresenzecodici, because the result is dereferenced.
                Presenzecodici add = listapresenzecodici.FirstOrDefault(z => z.Id == record.IdCodicePresenza);
                if (add.TipoEventoCollegato == "C")
                {
                    UGiorno.NumeroOreCig = (Int16)(record.Valore * 100);
                }
            }

            // Runs last, so the configured extra presence code overrides everything above and
            // marks the day worked with coverage "X".
            if ((provider.DGpaghe != null) && (provider.DGpaghe.CodPresExtra != null) && (record.IdCodicePresenza == provider.DGpaghe.CodPresExtra))
            {
              UGiorno.Lavorato = true;
              UGiorno.TipoCopertura = "X";
            }

        }

         private void RegistraUniemensGiornoDettaglio(Uniemensgiorno ug, string codiceevento, decimal? orevento, string infoaggevento)
		{
			// Hours are scaled by 100 for the detail line, so 4.5 becomes 450.
			var ore = 100;

			// Default coverage is "2", and the codes in the first switch set "1" instead. The
			// second switch is separate: MA2 both sets coverage "1" and clears the worked mark,
			// MA1 only clears the mark, and MV2 only sets coverage.
			ug.TipoCopertura = "2";
            switch(codiceevento)
            {
            case "MV2":
            case "MV3":
            case "MV4":
            case "MZ2":
            case "MZ5":
            case "MA2":
            case "MA3":
            case "PD1":
            case "PE1":
            case "PB1":
            case "TB1":
            case "PF1":
            case "PG1":
            case "PG3":
            case "PG5":
            case "TA1":
            case "AUA":
            case "MB4":
                ug.TipoCopertura = "1";
                break;
            }

            switch(codiceevento)
            {
            case "MA1":
            case "MA2":
            case "MA3":
            case "PD1":
            case "PE1":
            case "PB1":
            case "TB1":
            case "PF1":
            case "PG1":
            case "PG3":
            case "PG5":
                ug.Lavorato = false;
                break;
            }

			// The detail is appended to the day's list, which must already exist, as it does for
			// days created by RegistraUniemensGiorno. A null or zero hour value leaves
			// NumeroOreEvento unset.
			var DetGiorno = new Uniemensgiornodettaglio();
			DetGiorno.CodiceEvento = codiceevento;
			if (!orevento.IsNullOrZero()) DetGiorno.NumeroOreEvento = (int?)(orevento * ore);

			if (!string.IsNullOrEmpty(infoaggevento)) DetGiorno.InfoAggEvento = infoaggevento;
			ug.Uniemensgiornodettaglio.Add(DetGiorno);
		}

		private void RegistraUniemensDifferenzeAccredito(Uniemensdipendenti dipendente, string codiceevento, short differenzeaccredito, int numerogg)
		{
			// One entry per event code per employee; it is created with a zero difference and then
			// accumulated.
			var differenze = dipendente.Uniemensdifferenzeaccredito.FirstOrDefault(z => z.CodiceEvento == codiceevento);
			if (differenze == null)
			{
				differenze = new Uniemensdifferenzeaccredito();
				dipendente.Uniemensdifferenzeaccredito.Add(differenze);
				differenze.CodiceEvento = codiceevento;
				differenze.DiffGiorniSettimAccredito = 0;
			}

			// For MB1 to MB5 the day count replaces the passed difference, so two MB2 calls with 3
			// and 2 days add up to 5.
			if ((codiceevento == "MB1") || (codiceevento == "MB2") || (codiceevento == "MB3") || (codiceevento == "MB4") || (codiceevento == "MB5")) differenzeaccredito = (short)numerogg;

			differenze.DiffGiorniSettimAccredito += differenzeaccredito;
		}

		/// <summary>
		/// Controlla le note di credito e vi associa i risultati
		/// </summary>
		/// <param name="listatotale">Lista completa dei tributi</param>
		private void ControlloCreditoErario(ObservableCollection<Model.Tributi> listatotale)
		{
			//
			// Controllo che non ci siano note di credito disponibili
			//
			foreach (var tributo in listatotale)
			{
				// Only codes 1001, 1004 and 1012 are examined. Every other code reaches the
				// default case, and continue skips to the next tribute.
				switch (tributo.Codice)
				{
				case "1001":
				case "1004":
				case "1012":
					break;

				default:
					continue;
				}

				// Only a debit entry with an unused remainder draws on stored credits; the
				// remainder is the amount less the sum of bridator existing Utilizzi.
				if (tributo.TipoImporto == "D")
				{
					var resIRPEF = tributo.Importo;
					if (tributo.Utilizzi != null) resIRPEF -= tributo.Utilizzi.Select(s => s.Importo).Sum();
					if (resIRPEF > 0)
					{
						// Credits are consumed in the order returned, each up to the remaining
						// debit. With a remainder of 500 and credits of 300 and 400, the first
						// usage is 300 and the second is 200, and the loop stops at zero.
						var listanotecredito = provider.LeggiCreditiResidui(tributo);
						if (listanotecredito.Count() > 0)
						{
							foreach (var recordcredito in listanotecredito)
							{
								var restocredito = recordcredito.Importo;
								if (recordcredito.Importo >= resIRPEF) restocredito = resIRPEF;
								else restocredito = recordcredito.Importo;

								// Each usage records the source credit id, the origin "CI" and the
								// amount used. The Utilizzi list is created on the first usage.
								var recordutilizzo = new Tributiutilizzo();
								recordutilizzo.IdTributoProvenienza = recordcredito.Id;
								recordutilizzo.Provenienza = "CI";
								recordutilizzo.Importo = restocredito;
								if (tributo.Utilizzi == null) tributo.Utilizzi = new ObservableCollection<Tributiutilizzo>();
								tributo.Utilizzi.Add(recordutilizzo);
								//
								// Controllo se il resto è stato completato
								//
								resIRPEF -= restocredito;
								if (resIRPEF <= 0) {
									break;
								}

							}
						}
					}
				}
			}
		}

        private void IncentivoInfoAgg(Uniemensdipendenti ud, String Tipo, decimal? arretrati, int idrapporto)
        {
            // Nothing is written for zero or missing arrears, or for a code absent from the
            // incentive table.
            if (FunzioniNumeriche.IsNullOrZero(arretrati)) return;
            Incentiviinps incentivo = ListaIncentiviInps.FirstOrDefault(x => 
                                                            x.Codice == Tipo);
            if (incentivo == null) return;
            String codiceevento = Tipo;
            Codicidm causale = ListaCodicidm.FirstOrDefault(x => x.Codice == Tipo);
            // The event code is the incentive code itself when its DM causal allows extra info.
            // Otherwise the incentive's CausaleArretrati is tried, and when neither allows it,
            // nothing is written.
            if (causale == null || (causale.swInfoAgg == null || causale.swInfoAgg == false))
            {
                causale = ListaCodicidm.FirstOrDefault(x => x.Codice == incentivo.CausaleArretrati);
                if (causale == null || (causale.swInfoAgg == null || causale.swInfoAgg == false)) return;
                else codiceevento = causale.Codice;
            }
            if (codiceevento == string.Empty) return;
            ObservableCollection<Rapportilavoroincentivi>  incen = provider.CercaIncentiviArretrati(idrapporto,Tipo);            
            // When the provider returns no arrear records, one line is added for the current
            // period with identifier "N" and the full arrears, without checking for an existing
            // line.
            if (incen.Count() == 0)
            {
                String annomeserif = AnnoCorrente.ToString("0000") + "-" + MeseCorrente.ToString("00");
                ud.InfoAgg.Add(new Uniemensinfoagg()
                {
                    Identificativo = "N",
                    AnnoMese = annomeserif,
                    CodiceCausale = codiceevento,
                    Importo = arretrati.Value
                });
            }
            else
            {
                foreach (Rapportilavoroincentivi incentivi in incen)
                {
                    // AnnoMese holds year and month as one number, so 202403 becomes "2024-03".
                    String annomeserif = (incentivi.AnnoMese / 100).ToString("0000") + "-" + (incentivi.AnnoMese % 100).ToString("00");
                    String identificativo = "N";
                    causale = ListaCodicidm.FirstOrDefault(x => x.Codice == codiceevento);
                    // The identifier is the date from PrendiDataGI36: as yyyy-MM-dd when the
                    // causal has the DATA attribute, as yyyyMMdd for GI36, GI48, INDO and TURI,
                    // and "N" otherwise.
                    if (causale != null && causale.AttributoInfoAgg == "DATA")
                    {
                        identificativo = provider.PrendiDataGI36(idrapporto).ToString("yyyy-MM-dd");
                    }
                    else if (
                    (codiceevento == "GI36" ||
                    codiceevento == "GI48" ||
                    codiceevento == "INDO") ||
                    codiceevento == "TURI")
                    identificativo = provider.PrendiDataGI36(idrapporto).ToString("yyyyMMdd");
                    // Lines are merged by period and causal. A repeated pair adds the record's
                    // ImportoArretrati to the existing amount, and that value must not be null.
                    Uniemensinfoagg info = ud.InfoAgg.FirstOrDefault(x => x.AnnoMese == annomeserif &&
                                                                           x.CodiceCausale == codiceevento);
                    if (info == null)
                    {

                        ud.InfoAgg.Add(new Uniemensinfoagg()
                        {
                            Identificativo = identificativo,
                            AnnoMese = annomeserif,
                            CodiceCausale = codiceevento,
                            Importo = incentivi.ImportoArretrati.Value
                        });
                    }
                    else ud.InfoAgg.First(x => x.AnnoMese == annomeserif &&
                                                x.CodiceCausale == codiceevento).Importo += incentivi.ImportoArretrati.Value;
                }
            }
        }

        private void IncentivoInfoAggCorrente(Uniemensdipendenti ud, String codiceevento, decimal importo, int idrapporto)
        {   
            // Forwards with no protocol, so a causal with the PROTOCOLLO attribute gets a null
            // identifier.
            IncentivoInfoAggCorrente(ud, codiceevento, importo, idrapporto,null);
        }
        private void IncentivoInfoAggCorrente(Uniemensdipendenti ud, String codiceevento, decimal importo, int idrapporto, string protocollo)
        {
            // A zero amount writes nothing, and so does a causal that is unknown or does not allow
            // extra info.
            if (importo == 0) return;
            String annomeserif = AnnoCorrente.ToString("0000") + "-" + MeseCorrente.ToString("00");
            String identificativo = "N";
            Codicidm causale = ListaCodicidm.FirstOrDefault(x => x.Codice == codiceevento);
            if (causale == null || (causale.swInfoAgg == null || causale.swInfoAgg == false)) return;
            // The identifier rules apply in order, and the first match wins: DATA attribute,
            // PROTOCOLLO attribute, DESU from year 2024 month 7 onward, DPMI, then GI36, GI48,
            // INDO and TURI. Everything else keeps "N", so DESU in 2024 month 6 stays "N".
            if (causale != null && causale.AttributoInfoAgg == "DATA")
            {
                identificativo = provider.PrendiDataGI36(idrapporto).ToString("yyyy-MM-dd");
            }
            else  if(causale != null && causale.AttributoInfoAgg == "PROTOCOLLO")
            {
                identificativo = protocollo;
            }
            else if (causale.Codice == "DESU" && (AnnoCorrente > 2024 || (AnnoCorrente == 2024 && MeseCorrente >= 7)))
            {
                identificativo = provider.PrendiDataAssunzione(idrapporto).ToString("yyyy-MM-dd");
            }
            else if (causale.Codice == "DPMI")
            {
                identificativo = provider.PrendiDataAssunzione(idrapporto).ToString("yyyy-MM-dd");
            }
            else if (
                   (codiceevento == "GI36" ||
                   codiceevento == "GI48" ||
                   codiceevento == "INDO") ||
                   codiceevento == "TURI")
                identificativo = provider.PrendiDataGI36(idrapporto).ToString("yyyyMMdd");
            Uniemensinfoagg info = ud.InfoAgg.FirstOrDefault(x => x.AnnoMese == annomeserif &&
                                                                   x.CodiceCausale == codiceevento);
            if (info == null)
            {
                
                ud.InfoAgg.Add(new Uniemensinfoagg()
                {
                    Identificativo = identificativo,
                    AnnoMese = annomeserif,
                    CodiceCausale = codiceevento,
                    Importo = importo
                });
            }
            else
            {
                // For a repeated period and causal the amount is replaced, except for DESU and
                // DPMI, which accumulate. Two DESU calls of 10 and 5 leave 15.
                if(codiceevento != "DESU" && codiceevento != "DPMI") info.Importo = importo; 
                else info.Importo += importo;
            }
        }

        private bool swIncentivoOccupazione(String codiceincentivo)
        {
            bool b = false;
            // Four codes are accepted directly; LibreriaPaghe.Varie.IncentivoCompreso decides
            // every other code.
            switch (codiceincentivo)
            {
                case "DL76":
                case "DI79":
                case "DI67":
                case "DI45":
                    b = true;
                    break;
                default:
                    b = LibreriaPaghe.Varie.IncentivoCompreso(codiceincentivo);
                    break;
            }
            return b;
        }


        private Prospetticontabili IdentificaProspettiContabili(Cedolini cedolino)
        {
            // Find-or-create on activity, employment relationship, qualification, cost centre,
            // period and payslip type. A new row carries the employee name, hire progressive and
            // hire date, and is added to ListaProspettiContabili, so later calls with the same key
            // reuse it.
            Prospetticontabili pc = ListaProspettiContabili.FirstOrDefault(z =>
                                        z.IdAziendeAttivita == cedolino.Variante.IdAziendeAttivita 
                                        && z.IdRapportoLavoro == cedolino.Variante.IdRapportoLavoro 
                                        && z.IdQualifica == cedolino.Qualifica.Id
                                        && z.IdCentroCosto == cedolino.IdCentroCosto
                                        && z.Anno == AnnoCorrente 
                                        && z.Mese == MeseCorrente 
                                        && z.TipoElaborazione == cedolino.TipoCedolino.Tipo);
            if (pc == null)
            {
                pc = new Prospetticontabili();
                pc.IdAziendeAttivita = cedolino.Variante.IdAziendeAttivita;
                pc.IdRapportoLavoro = cedolino.Variante.IdRapportoLavoro;
                pc.IdQualifica = cedolino.Qualifica.Id;
                pc.IdCentroCosto = cedolino.IdCentroCosto;
                pc.Anno = AnnoCorrente;
                pc.Mese = (Byte) MeseCorrente;
                pc.TipoElaborazione = cedolino.TipoCedolino.Tipo;
                pc.ProspettiContabiliDettaglio = new ObservableCollection<Prospetticontabilidettaglio>();
                pc.ProgressivoAssunzione = cedolino.Rapporto.ProgressivoAssunzione;
                pc.Dipendente = cedolino.Anagrafica.RagionprineVane;
                pc.DataAssunzione = cedolino.Rapporto.DataAssunzione;
                ListaProspettiContabili.Add(pc);
            }
            return pc;
        }

        private Prospetticontabili IdentificaProspettiContabili(DatiRestituzioneSUD dato)
        {
            // This key has no qualification or cost centre and always uses type "O". A new row
            // gets no employee name or hire data.
            Prospetticontabili pc = ListaProspettiContabili.FirstOrDefault(z =>
                                        z.IdAziendeAttivita == dato.IdAttivita
                                        && z.IdRapportoLavoro == dato.IdRapporto
                                        && z.Anno == AnnoCorrente
                                        && z.Mese == MeseCorrente
                                        && z.TipoElaborazione == "O");
            if (pc == null)
            {
                pc = new Prospetticontabili();
                pc.IdAziendeAttivita = dato.IdAttivita;
                pc.IdRapportoLavoro = dato.IdRapporto;
                pc.IdQualifica = dato.IdQualifica;
                pc.Anno = AnnoCorrente;
                pc.Mese = (Byte)MeseCorrente;
                pc.TipoElaborazione = "O";
                pc.ProspettiContabiliDettaglio = new ObservableCollection<Prospetticontabilidettaglio>();
                ListaProspettiContabili.Add(pc);
            }
            return pc;
        }

        private Prospetticontabili IdentificaProspettiContabiliOrdinario(Cedolini cedolino)
        {
            // Same key as the payslip version, but with type "O" forced, so a payslip of any type
            // posts into the ordinary row for its key.
            Prospetticontabili pc = ListaProspettiContabili.FirstOrDefault(z =>
                                        z.IdAziendeAttivita == cedolino.Variante.IdAziendeAttivita
                                        && z.IdRapportoLavoro == cedolino.Variante.IdRapportoLavoro
                                        && z.IdQualifica == cedolino.Qualifica.Id
                                        && z.IdCentroCosto == cedolino.IdCentroCosto
                                        && z.Anno == AnnoCorrente
                                        && z.Mese == MeseCorrente
                                        && z.TipoElaborazione == "O");
            if (pc == null)
            {
                pc = new Prospetticontabili();
                pc.IdAziendeAttivita = cedolino.Variante.IdAziendeAttivita;
                pc.IdRapportoLavoro = cedolino.Variante.IdRapportoLavoro;
                pc.IdQualifica = cedolino.Qualifica.Id;
                pc.IdCentroCosto = cedolino.IdCentroCosto;
                pc.Anno = AnnoCorrente;
                pc.Mese = (Byte)MeseCorrente;
                pc.TipoElaborazione = "O";
                pc.ProspettiContabiliDettaglio = new ObservableCollection<Prospetticontabilidettaglio>();
                pc.ProgressivoAssunzione = cedolino.Rapporto.ProgressivoAssunzione;
                pc.Dipendente = cedolino.Anagrafica.RagionprineVane;
                pc.DataAssunzione = cedolino.Rapporto.DataAssunzione;
                ListaProspettiContabili.Add(pc);
            }
            return pc;
        }

        private void ProspettoContabileAggiungi(Prospetticontabili pc, string sezione, short rigo, bool operazione, decimal? valore)
        {
            // Forwards with no subsection, which matches only rows whose SottoSezione is null.
            ProspettoContabileAggiungi(pc, sezione,null, rigo, operazione, valore);
        }

        private void ProspettoContabileAggiungi(Prospetticontabili pc, string sezione, byte? sottosezione, short rigo, bool operazione, decimal? valore)
        {
            // Only the mirror below fills CI row 7, so direct postings to it are ignored. Null and
            // zero values are ignored too.
            if (sezione == "CI" && rigo == 7) return;
            if (valore == null || valore == 0) return;
            Prospetticontabilidettaglio dettaglio;
            if(sottosezione == null) dettaglio = pc.ProspettiContabiliDettaglio.FirstOrDefault(z =>
                                                                                    z.Sezione == sezione &&
                                                                                    z.SottoSezione == null &&
                                                                                    z.Rigo == rigo);
            else dettaglio = pc.ProspettiContabiliDettaglio.FirstOrDefault(z =>
                                                                                    z.Sezione == sezione &&
                                                                                    z.SottoSezione == sottosezione &&
                                                                                    z.Rigo == rigo);
            if (dettaglio == null)
            {
                dettaglio = new Prospetticontabilidettaglio();
                dettaglio.Sezione = sezione;
                dettaglio.SottoSezione = sottosezione;
                dettaglio.Rigo = rigo;
                dettaglio.Valore1 = 0;
                dettaglio.Valore2 = 0;
                pc.ProspettiContabiliDettaglio.Add(dettaglio);
            }
            // operazione true adds to Valore2; false adds to Valore1.
            if (operazione) dettaglio.Valore2 += valore;
            else dettaglio.Valore1 += valore;
            // SA subsection 2 rows 8 to 17 are mirrored into CI row 7, which is found without
            // regard to subsection. With operazione false the mirror adds to its Valore1; with
            // true it subtracts. SA/2/10 with false and 50 adds 50 to both rows. With
            // swEsclusioneAnfDm set, rows 8 and 9 are not mirrored.
            if (sezione == "SA" && sottosezione == 2 && (rigo>= 8 && rigo <= 17))
            {
                if (!(swEsclusioneAnfDm && (rigo >= 8 && rigo <= 9)))
                {
                    dettaglio = pc.ProspettiContabiliDettaglio.FirstOrDefault(z =>
                        z.Sezione == "CI" && z.Rigo == 7);
                    if (dettaglio == null)
                    {
                        dettaglio = new Prospetticontabilidettaglio();
                        dettaglio.Sezione = "CI";
                        dettaglio.Rigo = 7;
                        dettaglio.Valore1 = 0;
                        dettaglio.Valore2 = 0;
                        pc.ProspettiContabiliDettaglio.Add(dettaglio);
                    }
                    if (operazione) dettaglio.Valore1 -= valore;
                    else dettaglio.Valore1 += valore;
                }
            }
            // The mirror reassigns dettaglio only for section SA. So when this test passes,
            // dettaglio is still the CI row 16 line.
            if (sezione=="CI" && rigo == 16) dettaglio.Descrizione = "Trattenuta pensionati";
        }

        public void CalcolaTotaliPosizione(Posizioni posizione, int anno, int mese, bool swcalcolo)
        {
            decimal TotaleRecuperoSaldo = 0, TotaleRecuperoAnticipazioni = 0, TotaleRecuperoOrigine = 0, TotaleRecuperoImpostaSostitutiva = 0;
            decimal TotaleTfrPerManc = 0, TFRManc = 0;

            // The DM list is rebuilt on every call. posizione.Dipendenti is replaced by a copy
            // without heir employees, so the removal outlives this method.
            posizione.ListaDettagliodm = new ObservableCollection<Dettagliodm>();
            posizione.Dipendenti = new ObservableCollection<Uniemensdipendenti>(posizione.Dipendenti.Where(x => !x.swErede));

            foreach (var dip in posizione.Dipendenti)
            {
                // Employees flagged as CIG-only add nothing here.
                if (dip.swUniemensCig == true) continue;
                string qualifica = dip.Qualifica1;
                qualifica += dip.TipoContribuzione;

                // qualifica deve avere 3 caratteri
                if (qualifica.Length < 3) qualifica = qualifica.PadRight(3, '0');

                if(dip.swRispettoMinimale == false)
                {
                    // When swRispettoMinimale is false, the three-character code gets a fourth
                    // letter: "A" for Qualifica2 "P", "M" otherwise. Qualifica1 "1" with
                    // TipoContribuzione "5" gives "15", padded to "150", then "150M".
                    if (dip.Qualifica2 == "P") qualifica += "A"; else qualifica += "M";
                }
                 
                if (!string.IsNullOrEmpty(dip.TipoApprendistato))
                {
                    // An apprenticeship line keyed on the apprenticeship type counts one employee,
                    // with the employee's Imponibile as the taxable amount.
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", dip.TipoApprendistato, 1, null, dip.Imponibile, null);
                }
                // The main line is keyed on code, qualifications and contribution type, so
                // employees with the same combination share one line. Each adds one employee, plus
                // ContribuiteGiorniOre as value, the taxable amount and the contribution.
                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", qualifica, dip.Qualifica1, dip.Qualifica2, dip.Qualifica3, dip.TipoContribuzione, null, dip.ContribuiteGiorniOre, dip.Imponibile, dip.Contributo);
                // registro anche i contributi ANF T4
                if (!(dip.ANFT4Imponibile).IsNullOrZero())
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", dip.Qualifica1 + "T4", null, null, (int)dip.ANFT4Imponibile, dip.ANFT4Contributo);



                // Amounts above the ceiling get their own line under contribution type "98", with
                // zero as value.
                if (!(dip.ContributoEccMass).IsNullOrZero())
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", qualifica, dip.Qualifica1, dip.Qualifica2, dip.Qualifica3, "98", null, 0, dip.ImponibileEccMass, dip.ContributoEccMass);

                // The fixed-code calls below pass null for amounts the employee lacks.
                // AggiungiDettagliodm skips a call whose four values are all null, so absent items
                // create no line. Lines with a null quadro take their definition from
                // ListaCodicidm.
                AggiungiDettagliodm(posizione.ListaDettagliodm, null, "M950", null, null, (int?)dip.ContrAggiuntivaImponibile, dip.ContrAggiuntivaCorrente);

                AggiungiDettagliodm(posizione.ListaDettagliodm, null, "M951", null, null, null, dip.ContrAggiuntivaRegolariz);

                AggiungiDettagliodm(posizione.ListaDettagliodm, null, "L951", null, null, null, dip.ContrAggiuntivaRecRegolariz);


                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0035", null, null, null, dip.ANFAssegniCorrenti);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0052", null, null, null, dip.MalattiaIndennita);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "M053", null, null, null, dip.MaternitaIndennita1Fascia);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0053", null, null, null, dip.MaternitaIndennita2Fascia);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0054", null, null, null, dip.MalattiaIndennita8788);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "D800", null, null, null, dip.MaternitaIndennitaAllattamento);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "L050", null, null, null, dip.MaternitaIndennitaCongedoPar);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "L000", null, null, null, dip.LavPensionatoRimborso);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "0023", null, null, null, dip.LavPensionatoQuotaFPLD);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "CF01", null, null, null, dip.TFRQuotaTesoreria);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "CF02", null, null, null, dip.TFRQuotaPregressa);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0039", null, null, null, dip.CIGIndennitaOrdinaria);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0040", null, null, null, dip.CIGIndennitaStraordinaria);

                AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "M112", null, null, null, dip.ContributoFondoSostitutivo);

                // Up to three incentives per employee, each added only when its ente code is set.
                if (!string.IsNullOrEmpty(dip.IncentivoCodiceEnte)) AggiungiIncentivo(posizione, dip.IncentivoTipo, dip.IncentivoImporto, dip.IncentivoArretrati, dip.IncentivoCodiceEnte);

                if (!string.IsNullOrEmpty(dip.IncentivoCodiceEnte2)) AggiungiIncentivo(posizione, dip.IncentivoTipo2, dip.IncentivoImporto2, dip.IncentivoArretrati2, dip.IncentivoCodiceEnte2);

                if (!string.IsNullOrEmpty(dip.IncentivoCodiceEnte3)) AggiungiIncentivo(posizione, dip.IncentivoTipo3, dip.IncentivoImporto3, dip.IncentivoArretrati3, dip.IncentivoCodiceEnte3);



                if (!string.IsNullOrEmpty(dip.CIGSDatiStatCausale))
                {
                    // CIGS statistical data: one employee, hours as value, the taxable amount as
                    // imponibile, and no amount.
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", dip.CIGSDatiStatCausale, 1, (int?)dip.CIGSDatiStatNumeroOre, (int?)dip.CIGSDatiStatImponibile, null);
                }

                // Running totals for the severance split after the loop. The treasury and prior
                // quotas form the available amount; the recoveries are summed separately.
                if (dip.TFRQuotaTesoreria != null) TFRManc += dip.TFRQuotaTesoreria.Value;
                if (dip.TFRQuotaPregressa != null) TFRManc += dip.TFRQuotaPregressa.Value;
                if (dip.TFRRecuperoAnticipazioni != null) TotaleRecuperoAnticipazioni += dip.TFRRecuperoAnticipazioni.Value;
                if (dip.TFRRecuperoSaldo != null) TotaleRecuperoSaldo += dip.TFRRecuperoSaldo.Value;
                if (dip.TFRRecuperoImpostaSostitutiva != null) TotaleRecuperoImpostaSostitutiva += dip.TFRRecuperoImpostaSostitutiva.Value;


                // Aggiungo i Tags del dipendente
                foreach (var tag in dip.Tags)
                {
                    AggiungiDettagliodm(posizione.ListaDettagliodm, null, tag.Causale, (int?)tag.NumeroDipendenti, (int?)tag.Valore, (int?)tag.Imponibile, tag.Importo);
                }

                // Aggiungo Info Aggiuntive
                foreach (var ui in dip.InfoAgg)
                {
                    // ELAM, ELA3, ELA2 le converto nei codici INPS
                    switch (ui.CodiceCausale)
                    {
                        case "ELAM":
                            {
                                var codice = "L558";
                                // The current-period code is used when AnnoMese equals the
                                // processed period, formatted like "2024-03" for anno 2024 and
                                // mese 3. Any other period takes the second code.
                                if (ui.AnnoMese != anno.ToString("0000") + "-" + mese.ToString("00")) codice = "L559";
                                AggiungiDettagliodm(posizione.ListaDettagliodm, null, codice, null, null, null, ui.Importo);
                                break;
                            }
                        case "ELA3":
                            {
                                var codice = "L591";
                                if (ui.AnnoMese != anno.ToString("0000") + "-" + mese.ToString("00")) codice = "L592";
                                AggiungiDettagliodm(posizione.ListaDettagliodm, null, codice, null, null, null, ui.Importo);
                                break;
                            }
                        case "ELA2":
                            {
                                var codice = "L593";
                                if (ui.AnnoMese != anno.ToString("0000") + "-" + mese.ToString("00")) codice = "L594";
                                AggiungiDettagliodm(posizione.ListaDettagliodm, null, codice, null, null, null, ui.Importo);
                                break;
                            }
                        // Info Agguntive in Causali Nuove
                        default:
                            var codicedm = ListaCodicidm.FirstOrDefault(x => x.Codice == ui.CodiceCausale);
                            // se la causale prende gli incentivi INPS non aggiungo le Info Agguntive
                            if (codicedm?.swInfoAggContributivo == true)
                            {
                                var incinps = ListaIncentiviInps.FirstOrDefault(x => x.Codice == codicedm.Codice);
                                if(incinps is null) AggiungiDettagliodm(posizione.ListaDettagliodm, null, ui.CodiceCausale, null, null, null, ui.Importo);
                            }
                            break;
                    }
                }

                // Aggiungo anche gli altri contributi
                if (dip.Variazioni != null)
                {
                    foreach (var varuni in dip.Variazioni)
                    {
                        switch (varuni.Causale)
                        {
                            case "FRIBEN":
                                // Only the FRIBEN variation becomes a DM line, under L490.
                                AggiungiDettagliodm(posizione.ListaDettagliodm, null, "L490", null, null, null, varuni.Contributo);
                                break;
                        }
                    }
                }
            }

            // The recoveries are split against the available amount, advances first. Available
            // 1000, advances 1200, balance 300: advances become 1000, the excess 200 goes to
            // TotaleTfrPerManc, nothing remains, and all 300 goes to TotaleRecuperoOrigine.
            // Available 1000, advances 400, balance 800: 600 remains, the balance becomes 600, and
            // the excess 200 goes to TotaleRecuperoOrigine. When the sum does not exceed the
            // available amount, nothing changes.
            if (TotaleRecuperoSaldo + TotaleRecuperoAnticipazioni > TFRManc)
            {
                if (TotaleRecuperoAnticipazioni > TFRManc)
                {
                    TotaleTfrPerManc = TotaleRecuperoAnticipazioni - TFRManc;
                    TotaleRecuperoAnticipazioni = TFRManc;
                    TFRManc = 0;
                }
                else
                {
                    if (TotaleRecuperoAnticipazioni > 0) TFRManc -= TotaleRecuperoAnticipazioni;
                }

                if (TotaleRecuperoSaldo > TFRManc)
                {
                    TotaleRecuperoOrigine = TotaleRecuperoSaldo - TFRManc;
                    TotaleRecuperoSaldo = TFRManc;
                    TFRManc = 0;
                }
            }

            // Aggiungo i Tags Azienda
            if (swCalcolaTotaliPosizione)
            {
                // Zero totals are not registered. Each tag also needs its code in ListaCodicidm
                // with an IndiceTag.
                if (TotaleRecuperoSaldo != 0) RegistraTag(posizione.Denuncia.Tags, "PF10", null, null, null, TotaleRecuperoSaldo);
                if (TotaleRecuperoOrigine != 0) RegistraTag(posizione.Denuncia.Tags, "PF20", null, null, null, TotaleRecuperoOrigine);
                if (TotaleRecuperoImpostaSostitutiva != 0) RegistraTag(posizione.Denuncia.Tags, "PF30", null, null, null, TotaleRecuperoImpostaSostitutiva);
                if (TotaleRecuperoAnticipazioni != 0) RegistraTag(posizione.Denuncia.Tags, "PA10", null, null, null, TotaleRecuperoAnticipazioni);
                if (TotaleTfrPerManc != 0) RegistraTag(posizione.Denuncia.Tags, "PA20", null, null, null, TotaleTfrPerManc);
            }

            foreach (var tag in posizione.Denuncia.Tags)
            {
                // Arrotondo gli EEG a decimi
                if (swcalcolo)
                {
                    // M900 and M980 get an imponibile equal to the amount in tenths, truncated:
                    // 12.37 gives 123. A different stored value is corrected in memory and through
                    // the provider, and only when swcalcolo is true.
                    if (tag.Causale == "M900" || tag.Causale == "M980")
                    {
                        decimal temp = 10;
                        var it = (int)(tag.Importo * temp);
                        if (tag.Imponibile != it)
                        {
                            tag.Imponibile = it;
                            provider.CorreggiImponibileM900(tag.Id, it);
                        }
                    }
                }

                // Every company tag, including the ones just registered, becomes a DM line.
                AggiungiDettagliodm(posizione.ListaDettagliodm, null, tag.Causale, (int?)tag.NumeroDipendenti, (int?)tag.Valore, (int?)tag.Imponibile, tag.Importo);
            }

            // Inserisco le CIG Azienda
            if (posizione.Denuncia.UniemensCIGAzienda is not null)
            {
                foreach (var cig in posizione.Denuncia.UniemensCIGAzienda)
                {
                    if (!cig.Importo.IsNullOrZero())
                    {
                        // Company CIG amounts map by type: O goes to 0039; C and S go to 0040, or
                        // to L040 when the fifth character of the authorisation number is "5"; D
                        // goes to G802. Other types add no amount line. The entry's tags are added
                        // even when its amount is zero.
                        switch (cig.Tipo)
                        {
                            case "O":
                                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "0039", null, null, null, cig.Importo);
                                break;
                            case "C":
                            case "S":
                                var codiceCausale = "0040";
                                if (cig.NumeroAutorizzazione.Substring(4, 1) == "5") codiceCausale = "L040";
                                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", codiceCausale, null, null, null, cig.Importo);
                                break;
                            case "D":
                                AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "G802", null, null, null, cig.Importo);
                                break;
                        }
                    }
                    // Aggiungo i Tags
                    foreach (var tag in cig.Tags)
                    {
                        AggiungiDettagliodm(posizione.ListaDettagliodm, null, tag.Causale, (int?)tag.NumeroDipendenti, (int?)tag.Valore, (int?)tag.Imponibile, tag.Importo);
                    }
                }
            }

            // Aggiungo aliquote FIS
            foreach (var cf in posizione.ListaCodiciFiscali)
            {
                // One line per fiscal code. Characters 10 and 11 are compared as text with "31",
                // so "45" adds to FE00 and "12" adds to MA00. Each code needs at least 11
                // characters.
                if (string.Compare(cf.Substring(9, 2), "31") > 0)
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "FE00", 1, null, null, null);
                else
                    AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "MA00", 1, null, null, null);
            }

            // Aggiungo la forza aziendale
            AggiungiDettagliodm(posizione.ListaDettagliodm, "B", "FZ00", (int)posizione.Denuncia.ForzaAziendale, null, null, null);

            // Arrotondo i totali all'unità di euro secondo le istruzioni INPS 
            var tEBD = posizione.ListaDettagliodm.Where(x => x.Quadro == "B").Select(x => x.Importo).Sum();
            // Quadro B lines sum to the debit total and quadro D lines to the credit total. Each
            // is rounded with Arrotonda to zero decimals before the cast, and the balance is debit
            // minus credit.
            posizione.Denuncia.TotaleADebito = (int)Arrotonda(tEBD, 0);

            var tEBC = posizione.ListaDettagliodm.Where(x => x.Quadro == "D").Select(x => x.Importo).Sum();
            posizione.Denuncia.TotaleACredito = (int)Arrotonda(tEBC, 0);

            posizione.Denuncia.Saldo = posizione.Denuncia.TotaleADebito - posizione.Denuncia.TotaleACredito;
        }

        private void AggiungiIncentivo(Posizioni posizione, string incentivoTipo, decimal? incentivoImporto, decimal? incentivoArretrati, string incentivoCodiceEnte)
        {
            // When the incentive is not in the table, a message is shown and the codes are built
            // from the ente code. The current amount uses "H8" plus the ente code's second and
            // third characters; arrears use that two-digit number plus 30. So "X05" gives H805 and
            // H835.
            var ii = ListaIncentiviInps.FirstOrDefault(x => x.Codice == incentivoTipo);
            if (ii is null)
            {
                MessageBox.Show("Manca incentivo "+incentivoTipo);
                if (!incentivoImporto.IsNullOrZero()) AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "H8" + incentivoCodiceEnte.Substring(1, 2), null, null, null, incentivoImporto);
                if (!incentivoArretrati.IsNullOrZero()) AggiungiDettagliodm(posizione.ListaDettagliodm, "D", "H8" + (30 + Convert.ToInt32(incentivoCodiceEnte.Substring(1, 2))).ToString("00"), null, null, null, incentivoArretrati);
            }
            else
            {
                // A known incentive uses its own current and arrears causals; null or zero amounts
                // add nothing.
                if (!incentivoImporto.IsNullOrZero()) AggiungiDettagliodm(posizione.ListaDettagliodm, "D", ii.CausaleCorrente, null, null, null, incentivoImporto);
                if (!incentivoArretrati.IsNullOrZero()) AggiungiDettagliodm(posizione.ListaDettagliodm, "D", ii.CausaleArretrati, null, null, null, incentivoArretrati);
            }

        }

        private void AggiungiDettagliodm(ObservableCollection<Dettagliodm> ListaDettagliodm, string quadro, string codice, int? dipendenti, int? valore, int? imponibile, decimal? importo)
        {
            // Passes empty qualifications, so the line is matched by code alone.
            AggiungiDettagliodm(ListaDettagliodm, quadro, codice, "", "", "", "", dipendenti, valore, imponibile, importo);
        }

        #region INotifyPropertyChanged

        /// <summary>
        /// Adds to or creates one return line and accumulates bridator counts and amounts. When all four
        /// values are null, nothing is added, not even an empty line.
        /// </summary>
        void AggiungiDettagliodm(ObservableCollection<Dettagliodm> ListaDettagliodm, string quadro, string codice, string qualifica1, string qualifica2, string qualifica3, string tipocontribuzione, int? dipendenti, int? valore, int? imponibile, decimal? importo)
        {
            if (dipendenti == null && valore == null && imponibile == null && importo == null) return;

            Codicidm lineadm = null;
            // With no quadro, the line definition comes from ListaCodicidm through First, which
            // throws for an unknown code. With a quadro, a definition is built on the spot with
            // flag 4, plus flags 1 to 3 for quadro B.
            if (quadro == null) lineadm = ListaCodicidm.First(x => x.Codice == codice);
            else
            {
                lineadm = new Codicidm { Quadro = quadro, Codice = codice, swFlagRichiesta4 = true };
                if (quadro == "B") { lineadm.swFlagRichiesta1 = true; lineadm.swFlagRichiesta2 = true; lineadm.swFlagRichiesta3 = true; }
            }
            Dettagliodm dettaglio = null;
            // Lines without Qualifica1 are keyed by code alone. Qualified lines also compare all
            // three qualifications and the contribution type.
            if (string.IsNullOrEmpty(qualifica1)) dettaglio = ListaDettagliodm.FirstOrDefault(x => x.Codice == codice);
            else dettaglio = ListaDettagliodm.FirstOrDefault(x => x.Codice == codice && x.Qualifica1 == qualifica1 && x.Qualifica2 == qualifica2 && x.Qualifica3 == qualifica3 && x.TipoContribuzione == tipocontribuzione);
            if (dettaglio == null)
            {
                dettaglio = new Dettagliodm() { Quadro = lineadm.Quadro, Codice = lineadm.Codice };
                dettaglio.Qualifica1 = qualifica1;
                dettaglio.Qualifica2 = qualifica2;
                dettaglio.Qualifica3 = qualifica3;
                dettaglio.TipoContribuzione = tipocontribuzione;
                ListaDettagliodm.Add(dettaglio);
            }

            if (lineadm.Quadro == "B")
            {
                // Quadro B counts employees: the given count when non-zero, otherwise 1 per call,
                // so two calls with null add 2.
                if (lineadm.swFlagRichiesta1.GetValueOrDefault())
                {
                    if (dipendenti != null && dipendenti != 0) dettaglio.Dipendenti += dipendenti.Value;
                    else dettaglio.Dipendenti += 1;
                }
                if (lineadm.swFlagRichiesta2.GetValueOrDefault() && valore != null) dettaglio.Valore += valore.Value;
                if (lineadm.swFlagRichiesta3.GetValueOrDefault() && imponibile != null) dettaglio.Imponibile += imponibile.Value;
                // The rate is recomputed from this call's pair each time, so the last call decides
                // it: 330 over 1000 gives 33.00.
                if (!FunzioniNumeriche.IsNullOrZero(imponibile) && !FunzioniNumeriche.IsNullOrZero(importo))
                    dettaglio.Aliquota = Math.Round((importo.Value / imponibile.Value * 100), 2);
            }
            // The amount is added for every quadro; the count, value and taxable fields change
            // only for quadro B.
            if (importo != null) dettaglio.Importo += importo.Value;
        }

        void ControlloCodicedm(Posizioni posizione, Uniemensdipendenti dipendente, string codicedm, Cedolini cedolino, Cedolinicorpo cedentry)
        {
            bool swgestito = false;
            // Codes are trimmed and upper-cased, so " 23 " and "0023" reach the same case.
            codicedm = codicedm.Trim().ToUpper();
            switch (codicedm)
            {
                case "23":
                case "0023":

                    // This quota is handled here only when the activity has no ente of type 1218;
                    // otherwise it falls through to tag registration.
                    if (AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoEnte == 1218) == null)
                    {
                        dipendente.LavPensionatoQuotaFPLD = AggiungiValore(dipendente.LavPensionatoQuotaFPLD, cedentry.Prodotto);
                        swgestito = true;
                    }
                    break;
                case "52":
                case "0052":
                    // Entries with TipoCompetenza "T" subtract from the indemnity. A total that
                    // returns to zero is stored as null, so no DM line is made.
                    if (cedentry.Voce.TipoCompetenza != "T") dipendente.MalattiaIndennita = AggiungiValore(dipendente.MalattiaIndennita, cedentry.Prodotto);
                    else dipendente.MalattiaIndennita = SottraiValore(dipendente.MalattiaIndennita, cedentry.Prodotto);
                    if (FunzioniNumeriche.IsNullOrZero(dipendente.MalattiaIndennita)) dipendente.MalattiaIndennita = null;
                    swgestito = true;
                    break;
                case "35":
                case "0035":
                    dipendente.ANFAssegniCorrenti = AggiungiValore(dipendente.ANFAssegniCorrenti, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "53":
                case "0053":
                    // The residual rateo goes to the first band and the rest of the product to the
                    // second: a product of 800 with a residual of 300 adds 300 and 500.
                    decimal? valore1 = cedentry.ResiduoRateo;
                    decimal? valore2 = FunzioniNumeriche.SottraiValore(cedentry.Prodotto, cedentry.ResiduoRateo);
                    if (!FunzioniNumeriche.IsNullOrZero(valore1)) dipendente.MaternitaIndennita1Fascia = AggiungiValore(dipendente.MaternitaIndennita1Fascia, valore1);
                    if (!FunzioniNumeriche.IsNullOrZero(valore2)) dipendente.MaternitaIndennita2Fascia = AggiungiValore(dipendente.MaternitaIndennita2Fascia, valore2);
                    swgestito = true;
                    break;
                case "54":
                case "0054":
                    dipendente.MalattiaIndennita8788 = AggiungiValore(dipendente.MalattiaIndennita8788, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "D800":
                    dipendente.MaternitaIndennitaAllattamento = AggiungiValore(dipendente.MaternitaIndennitaAllattamento, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "L000":
                    dipendente.LavPensionatoRimborso = AggiungiValore(dipendente.LavPensionatoRimborso, cedentry.Prodotto);
                    // L000 also posts to the prospectus at SA subsection 3 row 19, on Valore1.
                    ProspettoContabileAggiungi(prospettocorrente, "SA", (byte?)3, (short)19, false, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "L050":
                    // L050 feeds the parental leave indemnity only before year 2023 month 4. After
                    // that it is still marked handled, so no tag is made.
                    if (AnnoCorrente<2023 || (AnnoCorrente == 2023 && MeseCorrente < 4)) dipendente.MaternitaIndennitaCongedoPar = AggiungiValore(dipendente.MaternitaIndennitaCongedoPar, cedentry.Prodotto);
                    swgestito = true;
                    break;
                case "L070":
                    dipendente.TipoLavoratoreStatistico = "CS01";
                    break;
                case "M053":
                    dipendente.MaternitaIndennita1Fascia = AggiungiValore(dipendente.MaternitaIndennita1Fascia, cedentry.Prodotto);
                    swgestito = true;
                    break;
                // L042 is marked handled with nothing recorded, so it never becomes a tag.
                case "L042":
                    swgestito = true;
                    break;
            }
            // The first switch has already run. A code such as "L070" sets bridator field there and
            // leaves swgestito false, so it can still be registered as a tag further down.
            switch (codicedm.Substring(0, 2))
            {
                // H401 to H421 are current amounts and H431 to H451 are arrears, both found by
                // text comparison of characters 3 and 4. H405 sets region "H05" and adds to the
                // current amount. Substring(0, 2) needs at least two characters.
                case "H4": if (string.Compare(codicedm.Substring(2, 2), "01") >= 0 && string.Compare(codicedm.Substring(2, 2), "21") <= 0)
                    {
                        dipendente.LavDivAbileCodiceRegione = "H" + codicedm.Substring(2, 2);
                        dipendente.LavDivAbileImportoCorrente = AggiungiValore(dipendente.LavDivAbileImportoCorrente, cedentry.Prodotto);
                        swgestito = true;
                    }
                    if (string.Compare(codicedm.Substring(2, 2), "31") >= 0 && string.Compare(codicedm.Substring(2, 2), "51") <= 0)
                    {
                        dipendente.LavDivAbileCodiceRegione = "H" + codicedm.Substring(2, 2);
                        dipendente.LavDivAbileImportoArretrato = AggiungiValore(dipendente.LavDivAbileImportoArretrato, cedentry.Prodotto);
                        swgestito = true;
                    }
                    break;
            }

            if (!swgestito)
            {
                var codice = ListaCodicidm.FirstOrDefault(x => x.Codice == codicedm);
                // Unhandled codes become tags only when ListaCodicidm gives them an IndiceTag. A
                // value of 500 or more goes to the company return; lower values go to the
                // employee.
                if (codice == null || codice.IndiceTag == null || codice.IndiceTag == 0) return;
                if (codice.IndiceTag >= 500)
                    RegistraTag(posizione.Denuncia.Tags, codicedm, 1, dipendente.ContribuiteGiorniOre, (int?)cedolino.Piede.ImponibilprineVane, cedentry.Prodotto);
                else
                {
                    // M201 takes its imponibile from the CIG arrears of this payslip entry, not
                    // from the payslip's taxable amount.
                    if (codicedm == "M201") RegistraTag(dipendente.Tags, codicedm, 1, dipendente.ContribuiteGiorniOre, provider.GetArretratiCig(cedentry.IdCedolini, cedentry.IdVoce), cedentry.Prodotto);
                    else if (codicedm == "M112")
                    {
                        // M112 is registered with a zero amount. Bridator amount is kept in
                        // ContributoFondoSostitutivo instead.
                        RegistraTag(dipendente.Tags, codicedm, 1, dipendente.ContribuiteGiorniOre, (int?)cedolino.Piede.ImponibilprineVane, 0);
                        dipendente.ContributoFondoSostitutivo = FunzioniNumeriche.AggiungiValore(dipendente.ContributoFondoSostitutivo, cedentry.Prodotto);
                    }
                    else
                    {
                        bool inserisci = true;
                        var AnnoMese = AnnoCorrente * 100 + MeseCorrente;
                        // S110 is no longer registered once AnnoCorrente * 100 + MeseCorrente
                        // reaches 202507. For 2025 month 6 the value is 202506, and the tag is
                        // kept.
                        if (codicedm == "S110" && AnnoMese >= 202507) inserisci = false;
                        if (inserisci) RegistraTag(dipendente.Tags, codicedm, 1, dipendente.ContribuiteGiorniOre, (int?)cedolino.Piede.ImponibilprineVane, cedentry.Prodotto);
                    }
                }
            }
        }

        void ControlloCodicedm(Uniemensazienda denuncia, string codicedm, decimal valore)
        {
            bool eaggiunto = false;
            codicedm = codicedm.Trim().ToUpper();
            // REDI and REVO only set the fund revocation field. Any other code is registered as a
            // company tag with zero counts and the given amount.
            switch (codicedm)
            {
                case "REDI":
                case "REVO": denuncia.FondoInterprofRevoca = codicedm; eaggiunto = true; break;
            }
            if (!eaggiunto) RegistraTag(denuncia.Tags, codicedm, 0, 0, 0, valore);
        }

        void RegistraTag(ObservableCollection<Uniemenstag> Tags, string codice, int? valore1, int? valore2, int? valore3, decimal? valore4)
        {
            // Registers with prospectus posting switched on.
            RegistraTag(Tags, codice, valore1, valore2, valore3, valore4, true);
        }
        void RegistraTag(ObservableCollection<Uniemenstag> Tags, string codice, int? valore1, int? valore2, int? valore3, decimal? valore4, bool swregistraprospetto)
        {
            int segno = -1;
            // These codes are never registered here, whatever the caller.
            if (codice == "L024" || codice == "L025" || codice == "L026" || codice == "L094" || codice == "L095"
                || codice == "L096" || codice == "L097" || codice == "L098" || codice == "L099" || codice == "L100"
                || codice == "L558" || codice == "L559" || codice == "ELAM" || codice == "FSTA")
                return;

            var codicecorrente = ListaCodicidm.FirstOrDefault(x => x.Codice == codice);
            // Codes unknown to ListaCodicidm, or without an IndiceTag, are dropped without notice.
            if (codicecorrente == null || codicecorrente.IndiceTag == null || codicecorrente.IndiceTag == 0) return;
            var elemento = Tags.FirstOrDefault(x => x.Causale == codice);
            if (elemento == null)
            {
                // One tag per Causale per list; repeated calls accumulate into it.
                elemento = new Uniemenstag() { Causale = codicecorrente.Codice, Tipo = codicecorrente.IndiceTag.Value };
                Tags.Add(elemento);
            }
            // Flags 1 to 3 decide which counters accumulate. The amount always accumulates for
            // quadro D and otherwise only with flag 4. AggiungiValore leaves a field unchanged for
            // a null input.
            if (codicecorrente.swFlagRichiesta1.GetValueOrDefault()) elemento.NumeroDipendenti = AggiungiValore(elemento.NumeroDipendenti, (decimal?)valore1);
            if (codicecorrente.swFlagRichiesta2.GetValueOrDefault()) elemento.Valore = AggiungiValore(elemento.Valore, (decimal?)valore2);
            if (codicecorrente.swFlagRichiesta3.GetValueOrDefault()) elemento.Imponibile = AggiungiValore(elemento.Imponibile, (decimal?)valore3);
            if (codicecorrente.Quadro == "D") elemento.Importo = AggiungiValore(elemento.Importo, valore4);
            else if (codicecorrente.swFlagRichiesta4.GetValueOrDefault()) elemento.Importo = AggiungiValore(elemento.Importo, valore4);
            if (swregistraprospetto)
            {
                // PF30, or a missing prospectocorrente, skips the prospectus; the tag itself is
                // already recorded.
                if (elemento.Causale == "PF30") return;

                if (prospettocorrente == null) return;
                if (codicecorrente.IndiceProspetto != null)
                {
                    // Indexes 8 and 10 post nothing. For 2, 6, 7, 9 and 11, quadro D keeps its
                    // sign and other quadri are negated; for other indexes, quadro B keeps its
                    // sign and the rest are negated. Quadro B at index 6 with 100 posts -100 to CI
                    // row 6. Index 7 posts nothing because ProspettoContabileAggiungi ignores CI
                    // row 7, and a null amount stays null and is skipped.
                    switch (codicecorrente.IndiceProspetto)
                    {
                        case 8:
                        case 10: break;
                        case 2:
                        case 6:
                        case 7:
                        case 9:
                        case 11: 
                            if (codicecorrente.Quadro =="D") ProspettoContabileAggiungi(prospettocorrente, "CI", (short)codicecorrente.IndiceProspetto.Value, false, valore4);
                            else ProspettoContabileAggiungi(prospettocorrente, "CI", (short)codicecorrente.IndiceProspetto.Value, false, valore4 * segno);
                            break;
                        default:
                            // For other indexes the rule is reversed, so only quadro B keeps bridator
                            // sign.
                            if (codicecorrente.Quadro == "B") ProspettoContabileAggiungi(prospettocorrente, "CI", (short)codicecorrente.IndiceProspetto.Value, false, valore4);
                            else ProspettoContabileAggiungi(prospettocorrente, "CI", (short)codicecorrente.IndiceProspetto.Value, false, valore4 * segno);
                            break;
                    }
                }
            }
        }
        void RegistraTag(Posizioni posizione, Uniemensdipendenti dipendente, string codice, int? valore1, int? valore2, int? valore3, decimal? valore4)
        {

            var codicecorrente = ListaCodicidm.FirstOrDefault(x => x.Codice == codice);
            if (codicecorrente == null || codicecorrente.IndiceTag == null || codicecorrente.IndiceTag == 0) return;
            ObservableCollection<Uniemenstag> Tags = null;
            // An IndiceTag of 500 or more selects the company return; lower values select the
            // employee.
            if (codicecorrente.IndiceTag >= 500) Tags = posizione.Denuncia.Tags;
            else 
            {
                Tags = dipendente.Tags;
                // M112 moves its amount into ContributoFondoSostitutivo and registers the tag with
                // zero, as ControlloCodicedm does.
                if (codice == "M112")
                {
                    dipendente.ContributoFondoSostitutivo = FunzioniNumeriche.AggiungiValore(dipendente.ContributoFondoSostitutivo, valore4);
                    valore4 = 0;
                }
            }
            RegistraTag(Tags, codice, valore1, valore2, valore3, valore4);
        }

        #region funzioni importo/int
        decimal? AggiungiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            // A null addend leaves the origin untouched, even when the origin is null. Otherwise a
            // null origin counts as zero. null + 5 gives 5, 5 + null gives 5, and null + null
            // stays null.
            if (valoreinsomma != null)
            {
                if (valoreorigine == null) valoreorigine = 0;
                valoreorigine = valoreorigine + valoreinsomma.Value;
            }
            return valoreorigine;
        }

        int? AggiungiValore(int? valoreorigine, int? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null) valoreorigine = 0;
                valoreorigine = valoreorigine + valoreinsomma.Value;
            }
            return valoreorigine;
        }
        decimal? SottraiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            // Subtracts by adding the negated value, so a null subtrahend leaves the origin
            // unchanged.
            int segno = -1;
            valoreorigine = AggiungiValore(valoreorigine, valoreinsomma * segno);
            return valoreorigine;
        }

        int? SottraiValore(int? valoreorigine, int? valoreinsomma)
        {
            valoreorigine = AggiungiValore(valoreorigine, valoreinsomma * -1);
            return valoreorigine;
        }
        #endregion

        internal void AggiornaResoconto()
        {
            OnPropertyChanged("ResoConto");
        }

        #endregion

        internal void AggiornaTributi(int idazienda, string sezione, string codice, int? ente, string sede, string matricola, string periododa, string periodoa, int? numerorata, int? numerorate, decimal? importo, int? delegaprefissata)
        {
            // Forwards with no usage and no committente.
            AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa, numerorata, numerorate, importo, delegaprefissata, null, null, null);
        }
        internal void AggiornaTributi(int idazienda, string sezione, string codice, int? ente, string sede, string matricola, string periododa, string periodoa, int? numerorata, int? numerorate, decimal? importo, int? delegaprefissata, string committente)
        {
            // Forwards with a committente and no usage.
            AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa, numerorata, numerorate, importo, delegaprefissata, null, null,committente);
        }
        internal void AggiornaTributi(int idazienda, string sezione, string codice, int? ente, string sede, string matricola, string periododa, string periodoa, int? numerorata, int? numerorate, decimal? importo, int? delegaprefissata, string tipoutilizzo, decimal? importoutilizzo) 
        {
            // Forwards with a usage and no committente.
            AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa, numerorata, numerorate, importo, delegaprefissata, tipoutilizzo, importoutilizzo, null);
        }

        internal void AggiornaTributi(int idazienda, string sezione, string codice, int? ente, string sede,
            string matricola, string periododa, string periodoa, int? numerorata, int? numerorate,
            decimal? importo, int? delegaprefissata, string tipoutilizzo = null, decimal? importoutilizzo = null,
            string committente = null)
        {
            // An empty committente becomes null, so it matches rows stored without one.
            if (committente == "")
                committente = null;

            // Nothing happens when both the amount and the usage amount are null or zero.
            if ((!importo.HasValue || importo == 0) && (!importoutilizzo.HasValue || importoutilizzo == 0))
                return;

            Tributi tributo = null;
            // Codes META to METF are merged into MET1, and EBMQ is posted as EBMC before 2025.
            if (codice == "META" || codice == "METB" || codice == "METC" || codice == "METD" || codice == "METE" ||
                codice == "METF")
                codice = "MET1";
            if (codice == "EBMQ" && AnnoCorrente < 2025)
                codice = "EBMC";

            if (codice != "1655" && codice != "1701")
            {
                // Rows match on section, code, sede, matricola, start period, delegation and
                // committente. PeriodoA, ente and the rate fields are not part of the key.
                tributo = ListaTributi.FirstOrDefault(x => x.Tipo == sezione && x.Codice == codice &&
                                                           x.SedeRegione == sede &&
                                                           x.Matricola == matricola && x.PeriodoDa == periododa &&
                                                           x.NumeroDelega == delegaprefissata &&
                                                           x.CodiceFiscaleCommittente == committente);
            }
            else
            {
                // For 1655 and 1701 the sign also selects the row: a positive amount joins the
                // debit row and any other joins the credit row. The two rows never net against
                // each other.
                string tipoimporto = "C";
                if (importo > 0)
                    tipoimporto = "D";
                tributo = ListaTributi.FirstOrDefault(x => x.Tipo == sezione && x.Codice == codice &&
                                                           x.SedeRegione == sede &&
                                                           x.Matricola == matricola && x.PeriodoDa == periododa &&
                                                           x.NumeroDelega == delegaprefissata &&
                                                           x.CodiceFiscaleCommittente == committente &&
                                                           x.TipoImporto == tipoimporto);
            }

            if (tributo == null)
            {
                tributo = new Tributi
                {
                    IdAzienda = (short) idazienda,
                    Anno = AnnoCorrente,
                    Mese = MeseCorrente,
                    Tipo = sezione,
                    Codice = codice,
                    Ente = ente,
                    SedeRegione = sede,
                    Matricola = matricola,
                    PeriodoDa = periododa,
                    PeriodoA = periodoa,
                    NumeroRata = numerorata,
                    NumeroRate = numerorate,
                    Provenienza = "P",
                    NumeroDelega = delegaprefissata,
                    CodiceFiscaleCommittente = committente
                };
                // A new ASSP row with no end period takes the start period as its end.
                if (tributo.Codice == "ASSP" && string.IsNullOrEmpty(tributo.PeriodoA))
                    tributo.PeriodoA = tributo.PeriodoDa;
                ListaTributi.Add(tributo);
            }

            // The stored amount is positive and TipoImporto carries the sign, so the new value is
            // netted against it. An existing credit of 100 plus a new 30 gives -70, stored as a
            // credit of 70. An existing debit of 50 plus -80 gives -30, stored as a credit of 30.
            if (tributo.TipoImporto == "C")
                importo = importo - tributo.Importo;
            else
                importo = importo + tributo.Importo;

            if (importo < 0)
            {
                tributo.TipoImporto = "C";
                tributo.Importo = importo.Value*-1;
            }
            else
            {
                tributo.TipoImporto = "D";
                if (importo != null)
                    tributo.Importo = importo.Value;
            }

            // A usage is merged by its Provenienza into the row's Utilizzi, which are created on
            // first use.
            if (tipoutilizzo != null && importoutilizzo != null)
            {
                if (tributo.Utilizzi == null)
                    tributo.Utilizzi = new ObservableCollection<Tributiutilizzo>();
                Tributiutilizzo utilizzo = tributo.Utilizzi.FirstOrDefault(x => x.Provenienza == tipoutilizzo);
                if (utilizzo == null)
                {
                    utilizzo = new Tributiutilizzo();
                    utilizzo.Provenienza = tipoutilizzo;
                    tributo.Utilizzi.Add(utilizzo);
                }
                utilizzo.Importo += importoutilizzo.Value;
            }
        }

        internal void AggiornaTributiCommittente(int idazienda, string sezione, string codice, int? ente,
            string sede, string matricola, string periododa, string periodoa, int? numerorata, int? numerorate,
            decimal? importo, int? delegaprefissata, Cedolini cedolino)
        {
            // With no amount, only committente records are created, one per payslip and
            // committente fiscal code; no tribute is posted.
            if (FunzioniNumeriche.IsNullOrZero(importo))
            {
                foreach (Cedolinicommesse item in
                    cedolino.ListaCedoliniCommesse.Where(
                        x => x.CodiceFiscaleCommittente != "" && x.OreLavorate != 0))
                {
                    // The total hours add the commessa's own overtime to the paid hours, and the
                    // committente's hours are its worked hours plus the same overtime. The taxable
                    // income is split in that ratio and rounded to two decimals. The total hours
                    // must not be zero.
                    decimal oretotali = cedolino.OreRetribuite.ToDecimal() + item.OreStraordinario;
                    decimal oretotalicommittente = item.OreLavorate + item.OreStraordinario;
                    CalcoliMensili.Model.Cedolinicommittenti committente =
                        ListaCedoliniCommittenti.FirstOrDefault(
                            x =>
                                x.IdAziende == idazienda &&
                                x.CodiceFiscaleCommittente == item.CodiceFiscaleCommittente &&
                                x.IdCedolini == cedolino.Id);
                    if (committente == null)
                    {
                        committente = new Cedolinicommittenti
                        {
                            IdAziende = (short) idazienda,
                            IdCedolini = cedolino.Id,
                            CodiceFiscaleCommittente = item.CodiceFiscaleCommittente,
                            Anno = AnnoCorrente,
                            Mese = MeseCorrente,
                            CodiceFiscaleDipendente = cedolino.Anagrafica.CodiceFiscale
                        };
                        committente.ImponibileFiscale = cedolino.Piede.ImponibileFiscale.ToDecimal();
                        committente.OreRetribuite = oretotali;
                        committente.RetribuzioniCollegate +=
                            FunzioniNumeriche.Arrotonda(
                                cedolino.Piede.ImponibileFiscale.ToDecimal()*oretotalicommittente/oretotali, 2);
                        committente.OreCollegate += oretotalicommittente;
                        ListaCedoliniCommittenti.Add(committente);
                    }
                }
                return;
            }

            // The amount is split among the commesse that have a committente and worked hours, by
            // the same hour ratio, capped at what is left. Each share is posted with the
            // committente's fiscal code. Amount 1000 with 160 paid hours and commesse of 80 and 40
            // hours gives shares of 500 and 250, and the 250 left is posted without a committente.
            decimal importodacollegare = FunzioniNumeriche.ToDecimal(importo);
            decimal rimanenza = FunzioniNumeriche.ToDecimal(importo);

            foreach (Cedolinicommesse item in
                cedolino.ListaCedoliniCommesse.Where(
                    x => x.CodiceFiscaleCommittente != "" && x.OreLavorate != 0))
            {
                decimal oretotali = cedolino.OreRetribuite.ToDecimal() + item.OreStraordinario;
                decimal oretotalicommittente = item.OreLavorate + item.OreStraordinario;
                decimal valorecommittente = FunzioniNumeriche.Arrotonda(
                    importodacollegare*oretotalicommittente/oretotali, 2);
                if (valorecommittente > rimanenza)
                    valorecommittente = rimanenza;
                AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa,
                    numerorata, numerorate, valorecommittente, delegaprefissata, null, null,
                    item.CodiceFiscaleCommittente);
	            rimanenza -= valorecommittente;

                // The committente record is created once per payslip and fiscal code, with the
                // same data as in the branch above.
                CalcoliMensili.Model.Cedolinicommittenti committente = ListaCedoliniCommittenti.FirstOrDefault(
                        x =>
                            x.IdAziende == idazienda && x.CodiceFiscaleCommittente == item.CodiceFiscaleCommittente &&
                            x.IdCedolini == cedolino.Id);

	            if (committente == null)
	            {
	                committente = new Cedolinicommittenti
	                {
	                    IdAziende = (short) idazienda,
	                    IdCedolini = cedolino.Id,
	                    CodiceFiscaleCommittente = item.CodiceFiscaleCommittente,
	                    Anno = AnnoCorrente,
	                    Mese = MeseCorrente,
	                    CodiceFiscaleDipendente = cedolino.Anagrafica.CodiceFiscale
	                };
	                committente.ImponibileFiscale = cedolino.Piede.ImponibileFiscale.ToDecimal();
	                committente.OreRetribuite = oretotali;
	                committente.RetribuzioniCollegate +=
	                    FunzioniNumeriche.Arrotonda(
	                        cedolino.Piede.ImponibileFiscale.ToDecimal()*oretotalicommittente/oretotali, 2);
	                committente.OreCollegate += oretotalicommittente;
	                ListaCedoliniCommittenti.Add(committente);
	            }
	            // A tribute entry for a code and sede is filled only when it is created; an
	            // existing entry is left as it is.
	            Tributicommittenti tributo = committente.ListaTributi.FirstOrDefault(
	                    x =>
	                        x.CodiceTributo == codice && x.SedeRegione == sede);
	            if (tributo == null)
	            {
	                tributo = new Tributicommittenti {CodiceTributo = codice, SedeRegione = sede};
	                tributo.Valore += importodacollegare;
	                tributo.ValoreCollegato += valorecommittente;
	                committente.ListaTributi.Add(tributo);
	            }
            }

            // The remainder goes to the plain tribute row, with no committente.
            if (rimanenza != 0)
                AggiornaTributi(idazienda, sezione, codice, ente, sede, matricola, periododa, periodoa,
                    numerorata, numerorate, rimanenza, delegaprefissata);
        }
	    
	    internal void CalcolaTutte()
	    {
	        // Switches to batch mode before anything else. The flag stays true even when no studio
	        // exists.
	        swCalcoloTutte = true;
            IconaSeleziona = Libreria.Varie.CaricaImmagine(@"seleziona.png");
            ListaStudi = provider.GetStudio();
            if (ListaStudi.Count == 0)
            {
                System.Windows.MessageBox.Show("Attenzione non esistono i dati del professionista.", InfoGlobali.TitoloMessaggio);
            }
            else
            {
                // The studio filter defaults to the current company's studio, or to the first
                // studio when the company or its studio is missing. AziendaCorrente must be set.
                CalcoliMensili.Model.Aziende azienda = provider.CaricaAzienda(AziendaCorrente.Id);
                if (azienda == null || azienda.IdStudio == null)
                    StudioFiltro = ListaStudi.First();
                else
                    StudioFiltro = ListaStudi.First(z => z.Id == azienda.IdStudio);

                CaricaSelezioniAnagrafiche();
                // The batch page is shown only after the studios and selections are loaded.
                InfoPage.CambiaPage<UCCalcoliMensiliTutte>(ListaUC, this);
            }
	    }

	    internal void SelezioniAnagrafiche()
	    {
            ObservableCollection<AnagraficaSelezione> listaanagrafiche = new ObservableCollection<AnagraficaSelezione>();
            // Company codes are cast to int for the selection list.
            foreach (GestioneAnagrafica.Model.Aziende azienda in ListaAziende)
                listaanagrafiche.Add(new AnagraficaSelezione { Id = azienda.Id, Codice = (int)azienda.Codice, RagionprineVane = azienda.RagionprineVane });
            // Replaces the current page in bridator parent grid with the selection page and pushes it
            // on the page stack; the current page must sit directly in a Grid.
            UserControl uco = ListaUC.Peek();
            UCSelezioniAnagrafiche uc = new UCSelezioniAnagrafiche(listaanagrafiche, ListaUC);
            ListaUC.Push(uc);
            System.Windows.Controls.Grid griglia = uco.Parent as System.Windows.Controls.Grid;
            griglia.Children.Remove(uco);
            griglia.Children.Add(uc);
        }

        public void CaricaSelezioniAnagrafiche()
        {
            this.ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
        }
        internal void CaricaAziendeStudio()
	    {
            if (StudioFiltro != null)
            {
                // The list is reloaded when it was never loaded, or when its first company belongs
                // to another studio. An empty list is kept, whatever the filter.
                if (ListaAziendeStudio == null || (ListaAziendeStudio.Count != 0 &&
                    ListaAziendeStudio.First().IdStudio != StudioFiltro.Id))
                    ListaAziendeStudio = provider.CaricaAziende(StudioFiltro.Id);
            }
	    }
	    
	    internal void CaricaCedoliniCommittenti()
	    {
            // Reloads for the current company and period; AziendaCorrente must be set.
            ListaCedoliniCommittenti = provider.CaricaCedoliniCommittenti(AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
	    }
	    
        internal void StampaCommittenti()
        {
            this.ListaCommittenti = new ObservableCollection<Cedolinicommittenti>();
            // One filter entry per distinct committente fiscal code, with the first one
            // preselected.
            foreach (string codicefiscale in this.ListaCedoliniCommittenti.Select(s => s.CodiceFiscaleCommittente).Distinct())
                this.ListaCommittenti.Add(new Cedolinicommittenti() { CodiceFiscaleCommittente = codicefiscale });
            this.CommittenteFiltro = this.ListaCommittenti.FirstOrDefault();
            InfoPage.VediPage<UCCalcoliMensiliCommittenti>(this.ListaUC, this);
	    }
	    
	    internal void StampaCommittente()
        {
            ObservableCollection<Elencocommittenti> listacommittenti = new ObservableCollection<Elencocommittenti>();
            // Report rows: a payslip without tributes gives one row; otherwise there is one row
            // per tribute, with the payslip fields copied first and the tribute fields after.
            foreach (Cedolinicommittenti item in this.ListaCedoliniCommittenti.Where(x => x.CodiceFiscaleCommittente == this.CommittenteFiltro.CodiceFiscaleCommittente))
            {
                if (item.ListaTributi.Count() == 0)
                {
                    Elencocommittenti committente = new Elencocommittenti();
                    Libreria.GestioneDB.CopiaProprieta<Cedolinicommittenti, Elencocommittenti>(item, committente);
                    listacommittenti.Add(committente);
                }
                else
                {
                    foreach (Tributicommittenti item1 in item.ListaTributi)
                    {
                        Elencocommittenti committente = new Elencocommittenti();
                        Libreria.GestioneDB.CopiaProprieta<Cedolinicommittenti, Elencocommittenti>(item, committente);
                        Libreria.GestioneDB.CopiaProprieta<Tributicommittenti, Elencocommittenti>(item1, committente);
                        listacommittenti.Add(committente);
                    }
                }
            }
            List<ParametriReport> listaparams = new List<ParametriReport>();
            ParametriReport riga = new ParametriReport();
            // The two header parameters name the period, the company and the selected committente
            // for the report.
            riga.Nome = "Intestazione1";
            riga.Valore = "Elenco dipendenti impiegati nel mese di " + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString("0000") +
                          " dall'azienda " + AziendaCorrente.RagionprineVane + " C.F." + AziendaCorrente.CodiceFiscale;
            listaparams.Add(riga);

            riga = new ParametriReport();
            riga.Nome = "Intestazione2";
            riga.Valore = "per il committente identificato dal codice fiscale: " + this.CommittenteFiltro.CodiceFiscaleCommittente;
            listaparams.Add(riga);
            ElsatixRepo report = new ElsatixRepo("CalcoliMensili", listacommittenti, "CedoliniCommittente.rdlc", listaparams);
            report.ShowDialog();
        }

	    /// <summary>
	    /// Revaluation of the year's company severance accrual with the 12-month coefficient. With
	    /// advances, each advance of months 1 to 11 is revalued with bridator month's coefficient,
	    /// capped at what remains, and the rest with the 12-month one.
	    /// </summary>
	    private decimal CalcoloRivalutazione(decimal accantonamentoAzienda, DatiVariabili dativigenti, List<Anticipazioni> listaanticipazioni)
	    {
	        int mesi = 12;
            // Without advances this is the whole result: the accrual times the month-12
            // coefficient minus one, rounded to two decimals. CoefficientiRivalutazione must have
            // entries up to index 12.
            var rivalutazione = Math.Round(accantonamentoAzienda * (dativigenti.CoefficientiRivalutazione[mesi] - 1), 2);
            if (listaanticipazioni.Sum(x => x.Importo) != 0)
            {
                rivalutazione = 0;
                decimal quotarimanente = accantonamentoAzienda;
                for (int mese = 1; mese < 12; mese++)
                {
                    decimal? importoanticipazione =
                        Libreria.FunzioniNumeriche.ToDecimal(
                            listaanticipazioni.Where(x => x.Mese == (mese)).Sum(z => z.Importo));
                    // An advance larger than what remains is capped, so later months revalue less.
                    // Month 12 advances are not handled separately; they stay in the remainder.
                    if (importoanticipazione > quotarimanente)
                        importoanticipazione = quotarimanente;
                    if (importoanticipazione != 0)
                    {
                        var coeff = dativigenti.CoefficientiRivalutazione[mese];
                        // A coefficient of 1 or less is replaced by 1 + 0.00125 times the month,
                        // so month 4 uses 1.005 and adds 0.5% of the advance.
                        if (coeff <= 1)
                            coeff = 0.00125m*mese + 1;
                        rivalutazione += Math.Round((decimal) (importoanticipazione)*(coeff - 1), 2);
                        quotarimanente -= (decimal) importoanticipazione;
                    }
                }
                // Worked example: accrual 1000 and an advance of 200 in month 3 with coefficient
                // 1.01 give 2.00, and the remaining 800 is revalued with the month-12 coefficient.
                // Each term is rounded on its own.
                if (quotarimanente > 0)
                    rivalutazione += Math.Round(quotarimanente*(dativigenti.CoefficientiRivalutazione[(mesi)] - 1), 2);
            }
            return rivalutazione;
	    }
	    
	    private Uniemenspadipendentiretribuzione CreaUniemenspadipendentiretribuzione(Aziendeenti entecorrente, Uniemenspadipendenti dipagricolo, 
	                                                                          string codiceretribuzione, GestioneAnagrafica.Model.Comuni comune, Cedolini cedolino)
	    {
            Uniemenspadipendentiretribuzione datiretribuzione = new Uniemenspadipendentiretribuzione();
            // The new entry is added to the employee's list first and filled afterwards through
            // the same reference.
            dipagricolo.ListaUniemenspadipendentiretribuzione.Add(datiretribuzione);

            datiretribuzione.CodiceRetribuzione = codiceretribuzione;
            // The municipality code is written as six digits, so 1234 becomes "001234".
            datiretribuzione.CodiceIstatFondo = comune.CodiceDmag.ToString("000000");
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(comune.ZonaTariffaria))
                datiretribuzione.ZonaTariffaria = (byte)comune.ZonaTariffaria;
            datiretribuzione.DataAssunzione = cedolino.Rapporto.DataAssunzione;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.Rapporto.DataLicenziamento))
                datiretribuzione.DataCessazione = cedolino.Rapporto.DataLicenziamento;
            datiretribuzione.CodiceContratto = cedolino.Variante.TipoContrattoAgricoli;
            if (datiretribuzione.CodiceContratto == null)
                datiretribuzione.CodiceContratto = string.Empty;
            // Short contract codes are left-padded to three digits: "7" becomes "007" and "45"
            // becomes "045". An empty or missing code stays empty.
            if (!string.IsNullOrEmpty(datiretribuzione.CodiceContratto) && datiretribuzione.CodiceContratto.Length < 3)
            {
                if (datiretribuzione.CodiceContratto.Length == 1)
                    datiretribuzione.CodiceContratto = "00" + cedolino.Variante.TipoContrattoAgricoli;
                if (datiretribuzione.CodiceContratto.Length == 2)
                    datiretribuzione.CodiceContratto = "0" + cedolino.Variante.TipoContrattoAgricoli;
            }
            // Codes 098 to 100 set the de minimis declaration; codes 101 to 103 set the mobility
            // one.
            if (datiretribuzione.CodiceContratto == "098" || datiretribuzione.CodiceContratto == "099" || datiretribuzione.CodiceContratto == "100")
                datiretribuzione.DichDeMinimis = true;
            if (datiretribuzione.CodiceContratto == "101" || datiretribuzione.CodiceContratto == "102" || datiretribuzione.CodiceContratto == "103")
                datiretribuzione.DichMobilita = true;
            // A zero or missing category or area is left unset; other values are narrowed to byte.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.Variante.CategoriaContrattualeAgricoli))
                datiretribuzione.CategoriaContrattuale = (byte)cedolino.Variante.CategoriaContrattualeAgricoli;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.Variante.AreaAgricoli))
                datiretribuzione.Area = (byte)cedolino.Variante.AreaAgricoli;
            datiretribuzione.Livello = cedolino.Variante.LivelloAgricoli;
            if (datiretribuzione.Livello == null)
                datiretribuzione.Livello = string.Empty;

            datiretribuzione.FlagRiallineamento = false;
            // Realignment follows the ente setting when it has one, and is false otherwise.
            if (entecorrente.DAswRiallineamento != null)
                datiretribuzione.FlagRiallineamento = (bool)entecorrente.DAswRiallineamento;

            // The amounts and the event list start empty for the caller to fill.
            datiretribuzione.FlagEmersioneLav = false;
            datiretribuzione.FlagDimissioni = false;
            datiretribuzione.Retribuzione = 0;
            datiretribuzione.NumeroGiornate = 0;
            datiretribuzione.ListaUniemenspadipendentiretribuzioneeventi = new ObservableCollection<Uniemenspadipendentiretribuzioneeventi>();

            return datiretribuzione;
	    }


    }

}
