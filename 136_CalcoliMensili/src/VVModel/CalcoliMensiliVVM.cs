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
using Main.DataAccess;
using System.Windows.Controls;
using GestioneAnagrafica.DataAccess;
using System.Linq;

namespace CalcoliMensili.VVModel
{

    public partial class CalcoliMensiliVVM : INotifyPropertyChanged
    {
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
                // CaricaAttivita reads AziendaCorrente, and the backing field was assigned on the
                // line above, so it already sees the new company.
                CaricaAttivita();
                AnagraficaAzienda = provider.CaricaAnagraficaAzienda( aziendacorrente.Id );
                OnPropertyChanged( "AziendaCorrente" );
            }
        }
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
                // The flag is recomputed on every change of month or year. It is true only for
                // January 2021 and is reset to false for any other period.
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
                // Same rule as in MeseCorrente. The two setters each check both values, so the
                // order in which month and year are set does not matter.
                if ( AnnoCorrente == 2021 && MeseCorrente == 1 )
                    swEscludiDecontribuzioneSUD = true;
                else
                    swEscludiDecontribuzioneSUD = false;
            }
        }
        public string Resoconto
        {
            get { return resoconto; }
            set
            {
                resoconto = value;
                OnPropertyChanged( "Resoconto" );
            }
        }
        public string ResocontoErrori
        {
            get { return resocontoerrori; }
            set
            {
                resocontoerrori = value;
                OnPropertyChanged( "ResocontoErrori" );
            }
        }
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

        public ObservableCollection<Cedolinicommittenti> ListaCedoliniCommittenti
        {
            get { return listacedolinicommittenti; }
            set
            {
                listacedolinicommittenti = value;
                OnPropertyChanged( "ListaCedoliniCommittenti" );
            }
        }
        public ObservableCollection<Cedolinicommittenti> ListaCommittenti
        {
            get { return listacommittenti; }
            set
            {
                listacommittenti = value;
                OnPropertyChanged( "ListaCommittenti" );
            }
        }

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

        public bool swCalcolaTotaliPosizione { get; set; }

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

        /// <summary>
        /// The check starts out enabled.
        /// </summary>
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
        /// Stack of open user controls. The most recently opened one is on top.
        /// </summary>
        public Stack<UserControl> ListaUC;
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
            ListaAziende = RicercaAziendaProvider.GetAziende();
            ListaCodicidm = this.provider.GetCodicidm();
            ListaIncentiviInps = this.provider.GetIncentiviInps();
            ListaVoci = this.provider.GetVocipaga();
            ListaEnti = this.provider.GetRitenuteEnti();
            ListaProspettiContabiliDescrizioni = GestoreTabelle.GetTabelle( "PROSPDIT" );
            // The descriptions come from two sources, the general tables and the parameter table
            // under the same key. The two lists are merged and sorted by Codice. Entries that
            // appear in both sources are kept twice.
            var appolista = TabellaParametri.LetturaTabella<Tabelle>( "PROSPDIT", new Tabelle() );
            appolista = new ObservableCollection<Tabelle>( appolista );
            ListaProspettiContabiliDescrizioni = new ObservableCollection<Tabelle>( ListaProspettiContabiliDescrizioni.Concat( appolista ).OrderBy( z => z.Codice ) );

            ListaComuni = RicercaComuneProvider.ListaComuniNascita;
            ListaSottotipiCongedoParentale = GestoreTabelle.GetTabellaTampone( 88 );
            ListaSottotipiPermessoHandicap = GestoreTabelle.GetTabellaTampone( 89 );
            ListaSindacati = this.provider.GetSindacati();
            // Single-company mode is the default. It enables the confirmation dialogs and the
            // clearing of Resoconto in Calcolo.
            swCalcoloTutte = false;
            btnIsEnabled = true;
            // This repeats the rule from the setters. The flag is only ever set to true here,
            // never to false.
            if ( AnnoCorrente == 2021 && MeseCorrente == 1 )
                swEscludiDecontribuzioneSUD = true;

            // swcontrollouniemens already starts out true, so in debug mode this line does not
            // change bridator value.
            if ( InfoGlobali.ModalitaDebug )
                swControlloUniemens = true;
        }

        protected void OnPropertyChanged( string propertyName )
        {
            if ( PropertyChanged != null )
                PropertyChanged( this, new PropertyChangedEventArgs( propertyName ) );
        }

        /// <summary>
        /// A cancelled dialog returns null and leaves everything unchanged. Otherwise the global
        /// company is updated and the user list refreshed. Then AziendaCorrente is set, and it
        /// loads the activities and personal data.
        /// </summary>
        internal void RicercaAziende()
        {
            WPFRicercaAzienda wpfric = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende _aziendecorr = wpfric.ShowDialog();
            if ( _aziendecorr == null )
                return;
            // The Id is cast to short to match InfoGlobali.IdAziendaCorrente. A value above 32767
            // would wrap to a negative number.
            InfoGlobali.IdAziendaCorrente = (short)_aziendecorr.Id;
            InfoGlobali.AziendaCorrente = _aziendecorr.RagionprineVane;
            CambioAziendaProvider providerca = new CambioAziendaProvider();
            providerca.AggiornaUtenti();
            AziendaCorrente = _aziendecorr;

        }
        internal void CaricaAttivita()
        {
            
            if ( AziendaCorrente == null )
                return;

            // The global current company is switched only when it differs and the run is not for
            // many companies. In batch mode the global selection stays as the user left it.
            if ( InfoGlobali.IdAziendaCorrente != (short)AziendaCorrente.Id && swCalcoloTutte == false )
            {
                InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                InfoGlobali.AziendaCorrente = AziendaCorrente.RagionprineVane;
                CambioAziendaProvider providerca = new CambioAziendaProvider();
                providerca.AggiornaUtenti();
            }

            ListaAttivita = provider.CaricaAttivita( AziendaCorrente );
            // With no activities, AttivitaCorrente becomes null.
            AttivitaCorrente = ListaAttivita.FirstOrDefault();

        }

        internal void Calcolo()
        {
            // Calcoli mensili can be locked for a company at two levels, by this user or by
            // another. Either state stops the run, and this method takes no lock of bridator own in
            // that branch.
            if ( Lock.IsLocked( "calcolimensili", AziendaCorrente.Id ) == StatoLock.Bloccato || Lock.IsLocked( "calcolimensili", AziendaCorrente.Id ) == StatoLock.BloccatoAltroUtente )
            {
                // With a single company the message goes to the user and the summary is cleared.
                // When many companies run, the message is appended to Resoconto instead, so the
                // batch can go on to the next company.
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
                // In single-company mode the user must confirm first. Resoconto is cleared only
                // after the Yes, so pressing No leaves the previous summary on screen.
                if ( swCalcoloTutte == false )
                {
                    if ( MessageBox.Show( "Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes ) == MessageBoxResult.No )
                        return;
                    Resoconto = string.Empty;
                }
                else
                {
                    // In batch mode Resoconto is never cleared here. Each company adds a header
                    // line, so the text builds up into one report for the whole run.
                    Resoconto += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + Environment.NewLine;
                }

                ConsolidamentoCedoliniProvider preprovider = new ConsolidamentoCedoliniProvider();

                // VerificaMancanti returns text about payslips that are not calculated. That text
                // is always appended, even when it is empty. A non-empty result is what sets off
                // the warning below.
                string test = preprovider.VerificaMancanti( AziendaCorrente.Id, AnnoCorrente, MeseCorrente );
                Resoconto += test;
                // A No here returns before any lock is taken, so nothing has to be released. In
                // batch mode the run goes on and the problem is only written to ResocontoErrori.
                if ( ! string.IsNullOrEmpty( test ) )
                {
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

                // Wage-subsidy events without a ticket follow the same rule: ask in single-company
                // mode, log and continue in batch mode. This also happens before the lock.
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


                // From this point every path that leaves the method must call UnLockTable for the
                // same key, "calcolimensili" plus company Id. Otherwise later runs for this
                // company will see it as locked. Each early return below releases the lock first
                // for this reason.
                Lock.LockTable( "calcolimensili", AziendaCorrente.Id );
                // cancellazione precedenti
                AggiungiaResoconto( "Cancellazione calcoli precedenti" );
                // If tax payments from this period were already used in later payment forms,
                // deleting them is risky. The user may still choose to go on. In batch mode there
                // is nobody to ask, so the company is always skipped.
                if ( provider.ControlloTributiCancella( AziendaCorrente.Id, MeseCorrente, AnnoCorrente ) == false )
                {
                    if ( swCalcoloTutte == false )
                    {
                        // The default button is No, so pressing Enter by mistake stops the run and
                        // releases the lock.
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

                // Blocked payment forms always stop the run, in both modes. The OK box only
                // informs the user. The lock is released and no delete or recalculation takes
                // place, so the earlier results stay as they are.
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


                    // The earlier results must be deleted before CalcolaDati. The new results are
                    // written for the same company, month and year, and they would otherwise sit
                    // beside the old ones.
                    provider.Cancella( AziendaCorrente.Id, MeseCorrente, AnnoCorrente );

                    CalcolaDati( AziendaCorrente.Id );

                    // The check on unused credit payments runs after the recalculation, because it
                    // looks at the new results. It is only a warning: the run is already finished
                    // and is not undone.
                    if ( provider.ControlloCreditiResidui( AziendaCorrente.Id, MeseCorrente, AnnoCorrente ) == false )
                    {
                        if ( swCalcoloTutte == false )
                        {
                            MessageBox.Show( "Attenzione! Presenza di tributi a credito non utilizzati in presenza di deleghe a debito!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK );
                        }
                        else
                            ResocontoErrori += "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + " - " + "Presenza di tributi a credito non utilizzati in presenza di deleghe a debito!" + Environment.NewLine;
                    }

                    // This step runs only for the month and year shown here, and the second
                    // condition also depends on the licence and database values. The user is asked
                    // only when ControlloAziendeTesoreria reports that the company qualifies.
                    // There is no batch branch, so in batch mode the question still shows up as a
                    // message box.
                    if ( ( MeseCorrente == 2 && AnnoCorrente == 2018 ) || ( ( InfoGlobali.LicenzaUso == "21" && InfoGlobali.DatabaseCorrente == "SEA" ) && MeseCorrente == 5 && AnnoCorrente == 2018 ) )
                    {
                        if ( provider.ControlloAziendeTesoreria( AziendaCorrente.Id ) )
                        {
                            if ( MessageBox.Show( "Attenzione! Vuoi inserire i dati della rivalutazione sul fondo tesoreria dal 2013 al 2016?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes ) == MessageBoxResult.Yes )
                                provider.CorreggiErroreTesoreria( AziendaCorrente.Id, MeseCorrente );
                        }
                    }

                    // This is the normal release of the lock, reached only after the delete and
                    // the recalculation.
                    Lock.UnLockTable( "calcolimensili", AziendaCorrente.Id );
                }
            }
        }
        /// <summary>
        /// This only appends. Clearing the summary is left to Calcolo in single-company mode.
        /// </summary>
        private void AggiungiaResoconto( string stringa )
        {
            Resoconto += stringa + Environment.NewLine;
        }
    }

}
