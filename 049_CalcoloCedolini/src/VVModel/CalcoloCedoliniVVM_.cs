/*
 * Holds the bindable state of a WPF view model: selections, collections, visibility switches and
 * commands that the view reads, with most setters raising PropertyChanged. Choosing a company, an
 * activity, a Cedolinitipi entry, a month or a year drives a chain of setters. Company loads
 * activities and registry data, activity reloads the types and the cedolini, and type clears and
 * reloads the cedolini. The activity and type setters also write the chosen ids into the shared
 * InfoGlobali, so other code reads the same selection. MostraVerifica730 is recomputed from the
 * month and from a per-company, per-year provider check.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using System.Windows.Threading;
using System.Windows;
using System.Windows.Resources;
using System.IO.Packaging;
using System.Windows.Markup;
using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using Controlli;
using Controlli.Command;
using Libreria;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region Proprietà generali

        string notaweb;
        /// <summary>
        /// Like most setters in this class, it raises PropertyChanged on every assignment, even
        /// when the new value equals the old one, so bindings re-read the value each time it is
        /// set.
        /// </summary>
        public string NotaWeb
        {
            get { return notaweb; }
            set
            {
                notaweb = value;
                OnPropertyChanged("NotaWeb");
            }
        }

        /// <summary>
        /// A switch read outside these setters. AttivitaCorrente holds it at false while
        /// CaricaCedolinitipi runs and then restores the value it had before, so the call leaves it
        /// unchanged.
        /// </summary>
        bool swcaricacedolini;
        public bool swCaricaCedolini
        {
            get { return swcaricacedolini; }
            set 
            { 
                swcaricacedolini = value;
                OnPropertyChanged("swCaricaCedolini");
            }
        }

        /// <summary>
        /// When true, AttivitaCorrente skips the AggiornaUtenti call on a new
        /// CambioAziendaProvider. It does not stop the reload of types or cedolini in that setter.
        /// </summary>
        bool swrichiamoesterno;
        public bool swRichiamoEsterno
        {
            get { return swrichiamoesterno; }
            set 
            { 
                swrichiamoesterno = value;
                OnPropertyChanged("swRichiamoEsterno");
            }
        }

        /// <summary>
        /// Backing delegate for the public CedolinoCalcolato event. It is null until the first
        /// handler is added, so code that raises it has to test for null. The explicit add and
        /// remove accessors only combine handlers into this field and take them out of it.
        /// </summary>
        private EventHandler<EventArgs> CedolinoCalcolatoEvent;
        public event EventHandler<EventArgs> CedolinoCalcolato
        {
            add { CedolinoCalcolatoEvent += value; }
            remove { CedolinoCalcolatoEvent -= value; }
        }

        /// <summary>
        /// Same pattern as CedolinoCalcolatoEvent. Subscribers attach through FineSequenza, and the
        /// class raises the event by invoking this private delegate, which is null while nobody is
        /// subscribed.
        /// </summary>
        private EventHandler<EventArgs> FineSequenzaEvent;
        public event EventHandler<EventArgs> FineSequenza
        {
            add { FineSequenzaEvent += value; }
            remove { FineSequenzaEvent -= value; }
        }

        ObservableCollection<Info> infocedolini;
        /// <summary>
        /// Replacing the collection raises PropertyChanged. Adding to or removing from the current
        /// instance notifies through the collection's own CollectionChanged instead.
        /// </summary>
        public ObservableCollection<Info> InfoCedolini
        {
            get { return infocedolini; }
            set 
            { 
                infocedolini = value;
                OnPropertyChanged("InfoCedolini");
            }
        }

        /// <summary>
        /// A public field, not a property, so assigning a new stack raises no notification. Push
        /// and Pop give last-in, first-out order: the last control pushed is the first one popped.
        /// </summary>
        public Stack<UserControl> ListaUC = new Stack<UserControl>();

        #endregion

        #region Costruttore

        /// <summary>
        /// Used by the AziendaCorrente and MeseCorrente setters for swAssistenzaFiscaleGiugno. It
        /// must be assigned before either setter runs with a non-null company, or that call throws
        /// a NullReferenceException.
        /// </summary>
        CalcoloCedoliniProvider provider;

        #endregion

        #region Delegati

        /// <summary>
        /// Commands bound by the view. The private setters mean only this class can assign them,
        /// and a command still null at binding time is not picked up later because these properties
        /// raise no notification.
        /// </summary>
        public DelegateCommand Verifica730Command { get; private set; }
        public DelegateCommand CancellaEventoCommand { get; private set; }
        public DelegateCommand StampaEventoMalattiaCommand { get; private set; }
        public DelegateCommand StampaEventoMalattiaEdileCommand { get; private set; }
        public DelegateCommand MalattiaEventiCovidCommand { get; private set; }
        public DelegateCommand StampaEventoInfortunioCommand { get; private set; }
        public DelegateCommand CalcoloContributoLicenziamentoCommand { get; private set; }
        public DelegateCommand CalcoloPercentualePartTimeCommand { get; private set; }

        #endregion

        #region Proprietà

        /// <summary>
        /// Raised through OnPropertyChanged with literal property names; a renamed property needs
        /// bridator string updated too, or bindings stop refreshing.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Plain auto-property with no notification. A binding does not see a later reassignment,
        /// only the value present when it reads.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }

        public Controlli.Canvas FrameCalcolo { get; set; }

        ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
        /// <summary>
        /// Replacing the company list notifies. The list is independent of AziendaCorrente, which
        /// is not cleared when the list changes.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set 
            { 
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        GestioneAnagrafica.Model.Aziende aziendacorrente;
        public GestioneAnagrafica.Model.Aziende AziendaCorrente
        {
            get
            {
                // This getter has a side effect. While swVerificaPresenzaProspettiContabili is
                // set, the first read opens the CalcoliMensili page and clears the flag, so only
                // one read navigates. Any other code reading AziendaCorrente, including the
                // MeseCorrente setter, can trigger it.
                if (swVerificaPresenzaProspettiContabili)
                {
                    Main.MainWindow.NuovaPagina("CalcoliMensili");
                    swVerificaPresenzaProspettiContabili = false;
                }
                return aziendacorrente;
            }
            set
            {
                // VerificaPresenzaProspettiContabili runs first and may set
                // swVerificaPresenzaProspettiContabili. When it does, the setter returns before
                // assigning: the previous company stays selected, nothing reloads and no
                // PropertyChanged is raised.
                VerificaPresenzaProspettiContabili();
                if (swVerificaPresenzaProspettiContabili) return;
                aziendacorrente = value;
                // Activities and registry data load only for a non-null company. A null company
                // still resets swCedolinoCalcolato and recomputes the 730 visibility, and it does
                // not clear ListaAttivita or AnagraficaAzienda.
                if (AziendaCorrente != null)
                {
                    CaricaAttivita();
                    AnagraficaAzienda = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                }
                swCedolinoCalcolato = false;

                // The 730 check is shown only from month mesemassimo onward: 7 by default, or 6
                // when swAssistenzaFiscaleGiugno is true for this company and AnnoCorrente. For
                // example, MeseCorrente 6 gives Collapsed with a limit of 7 but Visible with a
                // limit of 6, and month 0 is always Collapsed. The same block is repeated in
                // MeseCorrente, so both copies must change together.
                MostraVerifica730 = Visibility.Visible;
                int mesemassimo = 7;
                if (AziendaCorrente != null && provider.swAssistenzaFiscaleGiugno(AziendaCorrente.Id, AnnoCorrente)) mesemassimo = 6;
                if (MeseCorrente < mesemassimo) MostraVerifica730 = Visibility.Collapsed;
                
                OnPropertyChanged("AziendaCorrente");
            }
        }

        GestioneAnagrafica.Model.Anagrafica anagraficaazienda;
        public GestioneAnagrafica.Model.Anagrafica AnagraficaAzienda
        {
            get { return anagraficaazienda; }
            set
            {
                anagraficaazienda = value;
                OnPropertyChanged("AnagraficaAzienda");
            }
        }
        
        Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set 
            {
                // ayay keeps the previous activity, so the types are reloaded only when the new
                // activity differs from the old one by !=.
                Aziendeattivita ayay = attivitacorrente;
                attivitacorrente = value;
                // A null activity is stored in the field, but the setter stops here. InfoGlobali
                // keeps the previous id, nothing reloads and no PropertyChanged is raised, so
                // bindings still show the old selection.
                if (attivitacorrente == null) return;
                InfoGlobali.IdAttivitaCorrente = attivitacorrente.Id;
                // Unless swRichiamoEsterno is set, every non-null assignment calls AggiornaUtenti
                // on a new CambioAziendaProvider, even when the same activity is set again.
                if (!swRichiamoEsterno)
                {
                    Main.DataAccess.CambioAziendaProvider cap = new Main.DataAccess.CambioAziendaProvider();
                    cap.AggiornaUtenti();
                }
                if ((attivitacorrente != ayay) && (attivitacorrente != null))
                {
                    // swib saves the switch. It is forced to false only for the duration of
                    // CaricaCedolinitipi and put back right after, so the order of these three
                    // lines must stay as it is.
                    bool swib = swCaricaCedolini;
                    swCaricaCedolini = false;
                    CaricaCedolinitipi();
                    swCaricaCedolini = swib;
                }
                // Runs on every non-null assignment, whether or not the activity changed. When it
                // changed, this runs after the types have been reloaded.
                CaricaCedolini();

                OnPropertyChanged("AttivitaCorrente");
            }
        }

        Cedolinitipi cedolinitipicambio;
        /// <summary>
        /// Stored and notified only. Nothing in these setters reads it or reloads anything when it
        /// changes.
        /// </summary>
        public Cedolinitipi CedoliniTipiCambio
        {
            get { return cedolinitipicambio; }
            set 
            { 
                cedolinitipicambio = value;
                OnPropertyChanged("CedoliniTipiCambio");
            }
        }

        Cedolinitipi cedolinitipicorrente;
        public Cedolinitipi CedolinitipiCorrente
        {
            get 
            { 
                return cedolinitipicorrente; 
            }
            set
            {
                // ListaCedolini is cleared in place rather than replaced, so views bound to that
                // instance show it empty before CaricaCedolini runs. A null ListaCedolini is
                // skipped instead of throwing.
                cedolinitipicorrente = value;
                if (ListaCedolini != null) ListaCedolini.Clear();
                // A null type leaves InfoGlobali.IdCedoliniTipi at bridator previous value, but
                // CaricaCedolini still runs.
                if (cedolinitipicorrente != null)
                    InfoGlobali.IdCedoliniTipi = cedolinitipicorrente.Id;
                CaricaCedolini();
                OnPropertyChanged("CedolinitipiCorrente");
            }
        }

        ObservableCollection<Cedolinitipi> listacedolinitipi;
        /// <summary>
        /// Replacing the list does not change CedolinitipiCorrente. The current type can still
        /// refer to an item from the previous list.
        /// </summary>
        public ObservableCollection<Cedolinitipi> ListaCedolinitipi
        {
            get { return listacedolinitipi; }
            set 
            { 
                listacedolinitipi = value;
                OnPropertyChanged("ListaCedolinitipi");
            }
        }

        ObservableCollection<CedolinoTampone> listacedolinistampa;
        public ObservableCollection<CedolinoTampone> ListaCedoliniStampa
        {
            get { return listacedolinistampa; }
            set 
            { 
                listacedolinistampa = value;
                OnPropertyChanged("ListaCedoliniStampa");
            }
        }

        ObservableCollection<Cedolini> storicocedolini;
        public ObservableCollection<Cedolini> StoricoCedolini
        {
            get { return storicocedolini; }
            set
            {
                storicocedolini = value;
                OnPropertyChanged("StoricoCedolini");
            }
        }

        ObservableCollection<Cedolini> storicocedolinifiscale;
        public ObservableCollection<Cedolini> StoricoCedoliniFiscale
        {
            get { return storicocedolinifiscale; }
            set
            {
                storicocedolinifiscale = value;
                OnPropertyChanged("StoricoCedoliniFiscale");
            }
        }

        bool swmoduloattivo;
        public bool swModuloAttivo
        {
            get { return swmoduloattivo; }
            set
            {
                swmoduloattivo = value;
                OnPropertyChanged("swModuloAttivo");

            }
        }

        int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                // imcy holds the old month. CaricaCedolinitipi runs only on a real change, while
                // the 730 visibility and ControlloAttivazionePaghe run on every assignment. For
                // example, setting 5 when the month is already 5 skips the reload but still runs
                // both.
                int imcy = mesecorrente;
                mesecorrente = value;
                if (mesecorrente != imcy) CaricaCedolinitipi();
                MostraVerifica730 = Visibility.Visible;
                int mesemassimo = 7;
                // Reads AziendaCorrente through its getter, which navigates to CalcoliMensili if
                // swVerificaPresenzaProspettiContabili is still set. A null company keeps the
                // limit at 7.
                if (AziendaCorrente != null && provider.swAssistenzaFiscaleGiugno(AziendaCorrente.Id, AnnoCorrente)) mesemassimo = 6;
                if (MeseCorrente < mesemassimo) MostraVerifica730 = Visibility.Collapsed;
                ControlloAttivazionePaghe();
                OnPropertyChanged("MeseCorrente");
            }
        }

        int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                // iacy holds the old year, so CaricaCedolinitipi runs only when the year changes.
                // ControlloAttivazionePaghe runs on each assignment, and the first set to 0 on a
                // fresh instance counts as no change.
                int iacy = annocorrente;
                annocorrente = value;
                if (annocorrente != iacy) CaricaCedolinitipi();
                ControlloAttivazionePaghe();
                OnPropertyChanged("AnnoCorrente");
            }
        }

        /// <summary>
        /// Separate from MeseCorrente and AnnoCorrente. Setting these causes no reload, no check
        /// and no notification.
        /// </summary>
        public int MeseCalendario { get; set; }
        public int AnnoCalendario { get; set; }

        private Cedolini cedolinocorrente;
        public Cedolini CedolinoCorrente
        {
            get { return cedolinocorrente; }
            set
            {
                cedolinocorrente = value;
                OnPropertyChanged("CedolinoCorrente");
            }
        }

        ObservableCollection<Cedolini> listacedolini;
        /// <summary>
        /// The instance assigned here is the one CedolinitipiCorrente later clears in place, so a
        /// view bound to it sees that clear.
        /// </summary>
        public ObservableCollection<Cedolini> ListaCedolini
        {
            get { return listacedolini; }
            set 
            {
                listacedolini = value;
                OnPropertyChanged("ListaCedolini");
            }
        }

        Dipendenti dipendentecorrente;
        /// <summary>
        /// Stored and notified only. Nothing in these setters keeps it consistent with
        /// ListaDipendenti.
        /// </summary>
        public Dipendenti DipendenteCorrente
        {
            get { return dipendentecorrente; }
            set
            {
                dipendentecorrente = value;
                OnPropertyChanged("DipendenteCorrente");
            }
        }

        ObservableCollection<Dipendenti> listadipendenti;
        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get { return listadipendenti; }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");

            }
        }

        /// <summary>
        /// Plain strings without notification. Changes made from code are not shown by bindings
        /// until they read the value again.
        /// </summary>
        public string APartireDa { get; set; }
        public string TipoSequenza { get; set; }
        public string TipoElaborazione { get; set; }

        bool isenabledtipoelaborazione;
        /// <summary>
        /// Notifies, unlike the neighbouring IndiceTipoElaborazioneR, so a view can enable or
        /// disable the control live.
        /// </summary>
        public bool isEnabledTipoElaborazione
        {
            get { return isenabledtipoelaborazione; }
            set 
            { 
                isenabledtipoelaborazione = value;
                OnPropertyChanged("isEnabledTipoElaborazione");
            }
        }

        public int IndiceTipoElaborazioneR { get; set; }

        /// <summary>
        /// Auto-properties without notification. Replacing one of these lists is not seen by
        /// bindings, while item changes on the current instance still notify through the
        /// collection.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiSequenza { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiElaborazione { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiMensilita { get; set; }

        public ObservableCollection<Ritenuteenti> ListaRitenuteEnti { get; set; }
        public ObservableCollection<Enpalstestata> ListaRitenuteEnpals { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCentriCosto { get; set; }
        public LibreriaPaghe.DatiVariabili DatiVigenti { get; set; }

        Visibility agricoliotd;
        /// <summary>
        /// A Visibility left unassigned holds its default, Visible, so every Visibility switch in
        /// this class starts shown until code sets it.
        /// </summary>
        public Visibility AgricoliOTD
        {
            get { return agricoliotd; }
            set 
            { 
                agricoliotd = value;
                OnPropertyChanged("AgricoliOTD");
            }
        }

        Visibility calendariosfasato;
        public Visibility CalendarioSfasato
        {
            get { return calendariosfasato; }
            set 
            { 
                calendariosfasato = value;
                OnPropertyChanged("CalendarioSfasato");
            }
        }

        Visibility cedolinidomestici;
        public Visibility CedoliniDomestici
        {
            get { return cedolinidomestici; }
            set 
            { 
                cedolinidomestici = value;
                OnPropertyChanged("CedoliniDomestici");
            }
        }

        Visibility mostraverifica730;
        /// <summary>
        /// Written by the AziendaCorrente and MeseCorrente setters. A value assigned directly is
        /// overwritten at the next month assignment or accepted company change.
        /// </summary>
        public Visibility MostraVerifica730
        {
            get { return mostraverifica730; }
            set 
            { 
                mostraverifica730 = value;
                OnPropertyChanged("MostraVerifica730");
            }
        }

        string dipendentesequenzacorrente;
        public string DipendenteSequenzaCorrente
        {
            get { return dipendentesequenzacorrente; }
            set 
            { 
                dipendentesequenzacorrente = value;
                OnPropertyChanged("DipendenteSequenzaCorrente");
            }
        }

        bool swcalcolalordodanetto;
        /// <summary>
        /// Stored and notified only. The setter runs no calculation.
        /// </summary>
        public bool swCalcolaLordodaNetto
        {
            get { return swcalcolalordodanetto; }
            set 
            { 
                swcalcolalordodanetto = value;
                OnPropertyChanged("swCalcolaLordodaNetto");
            }
        }

        /// <summary>
        /// Plain flags with no notification. AziendaCorrente resets swCedolinoCalcolato to false on
        /// each accepted assignment, and the AziendaCorrente getter clears
        /// swVerificaPresenzaProspettiContabili after navigating.
        /// </summary>
        public bool swCedolinoCalcolato { get; set; }
        public bool swVerificaPresenzaProspettiContabili { get; set; }

        ObservableCollection<Bancaore> listabancaore;
        public ObservableCollection<Bancaore> ListaBancaOre
        {
            get { return listabancaore; }
            set 
            { 
                listabancaore = value;
                OnPropertyChanged("ListaBancaOre");
            }
        }

        bool cedolinologoinail;
        public bool CedolinoLogoInail
        {
            get { return cedolinologoinail; }
            set 
            { 
                cedolinologoinail = value;
                OnPropertyChanged("CedolinoLogoInail");
            }
        }

        string ragionprinevanestudio;
        public string RagionprineVaneStudio
        {
            get { return ragionprinevanestudio; }
            set 
            { 
                ragionprinevanestudio = value;
                OnPropertyChanged("RagionprineVaneStudio");
            }
        }

        string cedolinotiponumerazione;
        /// <summary>
        /// Stored as a string and notified. Nothing here checks its value.
        /// </summary>
        public string CedolinoTipoNumerazione
        {
            get { return cedolinotiponumerazione; }
            set 
            { 
                cedolinotiponumerazione = value;
                OnPropertyChanged("CedolinoTipoNumerazione");
            }
        }

        Prospettitfr prospettotfrcorrente;
        /// <summary>
        /// Stored and notified. The print command declared below is assigned only inside this
        /// class.
        /// </summary>
        public Prospettitfr ProspettoTFRCorrente
        {
            get { return prospettotfrcorrente; }
            set 
            { 
                prospettotfrcorrente = value;
                OnPropertyChanged("ProspettoTFRCorrente");
            }
        }
        public DelegateCommand StampaProspettoTFRCommand { get; private set; }

        public Controlli.Canvas CanvasEventi { get; set; }

        ObservableCollection<Cedolinieventi> listacedolinieventi;
        /// <summary>
        /// Replacing the collection notifies. EventoCorrente is not reset when the list changes.
        /// </summary>
        public ObservableCollection<Cedolinieventi> ListaCedolinieventi
        {
            get { return listacedolinieventi; }
            set 
            { 
                listacedolinieventi = value;
                OnPropertyChanged("ListaCedolinieventi");
            }
        }

        Cedolinieventi eventocorrente;
        public Cedolinieventi EventoCorrente
        {
            get { return eventocorrente; }
            set 
            { 
                eventocorrente = value;
                OnPropertyChanged("EventoCorrente");
            }
        }

        /// <summary>
        /// Without notification, so this list should be in place before the view binds to it.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaEventiCedolino { get; set; }

        Libreria.GestioneTabelle.Tabelle tipoeventocorrente;
        public Libreria.GestioneTabelle.Tabelle TipoEventoCorrente
        {
            get { return tipoeventocorrente; }
            set 
            { 
                tipoeventocorrente = value;
                OnPropertyChanged("TipoEventoCorrente");
            }
        }

        ObservableCollection<Libreria.GestioneTabelle.Tabelle> listasottotipimalattia;
        /// <summary>
        /// Notifies on replacement, unlike the three sub-type lists below it. Those are seen only
        /// if set before binding or changed in place.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSottotipiMalattia
        {
            get { return listasottotipimalattia; }
            set 
            { 
                listasottotipimalattia = value;
                OnPropertyChanged("ListaSottotipiMalattia");
            }
        }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSottotipiCig { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSottotipiCongedoParentale { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSottotipiPermessoHandicap { get; set; }
        
        bool focusdataparto;
        /// <summary>
        /// A focus request that notifies on each set, so setting true twice raises PropertyChanged
        /// both times. The view decides what the repeat does.
        /// </summary>
        public bool FocusDataParto
        {
            get { return focusdataparto; }
            set 
            { 
                focusdataparto = value;
                OnPropertyChanged("FocusDataParto");
            }
        }

        Visibility visibilitapuc;
        /// <summary>
        /// Defaults to Visible, like every other Visibility switch here, until assigned.
        /// </summary>
        public Visibility VisibilitaPUC
        {
            get { return visibilitapuc; }
            set 
            { 
                visibilitapuc = value;
                OnPropertyChanged("VisibilitaPUC");
            }
        }

        bool focustipoevento;
        public bool FocusTipoEvento
        {
            get { return focustipoevento; }
            set 
            { 
                focustipoevento = value;
                OnPropertyChanged("FocusTipoEvento");
            }
        }

        bool focusgiorniprecedenti;
        public bool FocusGiorniPrecedenti
        {
            get { return focusgiorniprecedenti; }
            set 
            { 
                focusgiorniprecedenti = value;
                OnPropertyChanged("FocusGiorniPrecedenti");
            }
        }

        bool focusretribuzionemedia;
        public bool FocusRetribuzioneMedia
        {
            get { return focusretribuzionemedia; }
            set 
            { 
                focusretribuzionemedia = value;
                OnPropertyChanged("FocusRetribuzioneMedia");
            }
        }

        bool focusoreindennita;
        public bool FocusOreIndennita
        {
            get { return focusoreindennita; }
            set 
            { 
                focusoreindennita = value;
                OnPropertyChanged("FocusOreIndennita");
            }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiRetribuzioneMalattia {get;set;}

        Visibility swgestionesolidarietatipob;
        /// <summary>
        /// Holds a Visibility, not a bool, so a binding can use it directly as an element's
        /// Visibility, with Visible as the default.
        /// </summary>
        public Visibility swGestioneSolidarietaTipoB
        {
            get { return swgestionesolidarietatipob; }
            set 
            { 
                swgestionesolidarietatipob = value;
                OnPropertyChanged("swGestioneSolidarietaTipoB");
            }
        }

        /// <summary>
        /// Presence commands with private setters, so only this class assigns them.
        /// </summary>
        public DelegateCommand PeriodoPresenzeCommand { get; private set; }
        public DelegateCommand AggiornaPresenzeCommand { get; private set; }
        public DelegateCommand CancellaPresenzeCommand { get; private set; }
        public DelegateCommand ModificaTempiCommand { get; private set; }
        public DelegateCommand RiposiPresenzeCommand { get; private set; }

        ObservableCollection<Presenze.Model.Presenzecodici> listapresenzecodici;
        /// <summary>
        /// These three presence collections have setters without PropertyChanged. Replacing a
        /// collection is not seen by bindings, and only adds and removes on the current instance
        /// are.
        /// </summary>
        public ObservableCollection<Presenze.Model.Presenzecodici> ListaPresenzecodici
        {
            get { return listapresenzecodici; }
            set { listapresenzecodici = value; }
        }

        ObservableCollection<Presenze.Model.Presenze> listapresenzemese;
        public ObservableCollection<Presenze.Model.Presenze> ListaPresenzeMese
        {
            get { return listapresenzemese; }
            set { listapresenzemese = value; }
        }

        ObservableCollection<Presenze.Model.Presenze> listapresenzecedolino;
        public ObservableCollection<Presenze.Model.Presenze> ListaPresenzeCedolino
        {
            get { return listapresenzecedolino; }
            set { listapresenzecedolino = value; }
        }

        Presenze.DataAccess.PresenzeProvider presenzeprovider;
        /// <summary>
        /// Replacing the provider notifies. The presence collections above are not reloaded by this
        /// setter.
        /// </summary>
        public Presenze.DataAccess.PresenzeProvider PresenzeProvider
        {
            get { return presenzeprovider; }
            set 
            {
                presenzeprovider = value;
                OnPropertyChanged("PresenzeProvider");
            }
        }

        Presenze.VVModel.PresenzeVVM presenzevvm;
        /// <summary>
        /// Stored and notified only. Setting it does not copy any state into or out of the other
        /// presence properties.
        /// </summary>
        public Presenze.VVModel.PresenzeVVM PresenzeVVM
        {
            get { return presenzevvm; }
            set
            {
                presenzevvm = value;
                OnPropertyChanged("PresenzeVVM");
            }
        }

        ObservableCollection<Cedolinicorpo> listavocicorpomanuali;
        /// <summary>
        /// The manual, linked and discarded item lists are independent collections. Each setter
        /// notifies on replacement only and does not touch VocecorpoCorrente.
        /// </summary>
        public ObservableCollection<Cedolinicorpo> ListaVocicorpoManuali
        {
            get { return listavocicorpomanuali; }
            set 
            { 
                listavocicorpomanuali = value;
                OnPropertyChanged("ListaVocicorpoManuali");
            }
        }

        ObservableCollection<Cedolinicorpo> listavocicorpocollegate;
        public ObservableCollection<Cedolinicorpo> ListaVocicorpoCollegate
        {
            get { return listavocicorpocollegate; }
            set 
            { 
                listavocicorpocollegate = value;
                OnPropertyChanged("ListaVocicorpoCollegate");
            }
        }

        ObservableCollection<Cedolinicorpo> listavociscartate;
        public ObservableCollection<Cedolinicorpo> ListaVociScartate
        {
            get { return listavociscartate; }
            set 
            { 
                listavociscartate = value;
                OnPropertyChanged("ListaVociScartate");
            }
        }

        Cedolinicorpo vocecorpocorrente;
        /// <summary>
        /// Stored and notified. None of the five editability switches below is changed by this
        /// setter.
        /// </summary>
        public Cedolinicorpo VocecorpoCorrente
        {
            get { return vocecorpocorrente; }
            set 
            {
                vocecorpocorrente = value;
                OnPropertyChanged("VocecorpoCorrente");
            }
        }

        /// <summary>
        /// Unlike the other commands, these two have public setters, so code outside the class can
        /// replace them.
        /// </summary>
        public DelegateCommand AggiornaVocicorpoCommand { get; set; }
        public DelegateCommand CancellaVocicorpoCommand { get; set; }

        /// <summary>
        /// Plain flag without notification. A view does not see a change made from code.
        /// </summary>
        public bool NuovaVocecorpo { get; set; }

        string descrizionemoltiplicatorevocecorpo;
        public string DescrizioneMoltiplicatoreVocecorpo
        {
            get { return descrizionemoltiplicatorevocecorpo; }
            set
            {
                descrizionemoltiplicatorevocecorpo = value;
                OnPropertyChanged("DescrizioneMoltiplicatoreVocecorpo");
            }
        }

        public UCCalcoloCedoliniVociAggiuntive UCccva { get; set; }

        bool codicevocecorpomodificabile;
        /// <summary>
        /// The five editability switches for a body item each notify on their own. They are
        /// independent of one another and of VocecorpoCorrente in these setters.
        /// </summary>
        public bool CodiceVocecorpoModificabile
        {
            get { return codicevocecorpomodificabile; }
            set 
            { 
                codicevocecorpomodificabile = value;
                OnPropertyChanged("CodiceVocecorpoModificabile");
            }
        }

        bool descrizionevocecorpomodificabile;
        public bool DescrizioneVocecorpoModificabile
        {
            get { return descrizionevocecorpomodificabile; }
            set 
            { 
                descrizionevocecorpomodificabile = value;
                OnPropertyChanged("DescrizioneVocecorpoModificabile");
            }
        }

        bool datobasevocecorpomodificabile;
        public bool DatoBaseVocecorpoModificabile
        {
            get { return datobasevocecorpomodificabile; }
            set 
            { 
                datobasevocecorpomodificabile = value;
                OnPropertyChanged("DatoBaseVocecorpoModificabile");
            }
        }

        bool moltiplicatorevocecorpomodificabile;
        public bool MoltiplicatoreVocecorpoModificabile
        {
            get { return moltiplicatorevocecorpomodificabile; }
            set 
            { 
                moltiplicatorevocecorpomodificabile = value;
                OnPropertyChanged("MoltiplicatoreVocecorpoModificabile");
            }
        }

        bool prodottovocecorpomodificabile;
        public bool ProdottoVocecorpoModificabile
        {
            get { return prodottovocecorpomodificabile; }
            set 
            { 
                prodottovocecorpomodificabile = value;
                OnPropertyChanged("ProdottoVocecorpoModificabile");
            }
        }

        ObservableCollection<Libreria.GestioneTabelle.Tabelle> commesse;
        /// <summary>
        /// Replacing the list notifies. CedolinoCommessaCorrente is not checked against it.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> Commesse
        {
            get { return commesse; }
            set 
            { 
                commesse = value;
                OnPropertyChanged("Commesse");
            }
        }

        Cedolinicommesse cedolinocommessacorrente;
        public Cedolinicommesse CedolinoCommessaCorrente
        {
            get { return cedolinocommessacorrente; }
            set 
            { 
                cedolinocommessacorrente = value;
                OnPropertyChanged("CedolinoCommessaCorrente");
            }
        }
        /// <summary>
        /// Commands with private setters, so only this class assigns them.
        /// </summary>
        public DelegateCommand AggiungiCedoliniDmagCommand { get; private set; }
        public DelegateCommand RimuoviCedoliniDmagCommand { get; private set; }

        Cedolinidmag cedolinodmagcorrente;
        public Cedolinidmag CedolinoDmagCorrente
        {
            get { return cedolinodmagcorrente; }
            set 
            { 
                cedolinodmagcorrente = value;
                OnPropertyChanged("CedolinoDmagCorrente");
            }
        }

        ObservableCollection<GestioneAnagrafica.Model.Comuni> listacomuni;
        /// <summary>
        /// Replacing the list notifies. CedolinoDmagCorrente is not updated when it changes.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Comuni> ListaComuni
        {
            get { return listacomuni; }
            set 
            { 
                listacomuni = value;
                OnPropertyChanged("ListaComuni");
            }
        }

        bool swcedolinodmagparttime;
        /// <summary>
        /// Stored and notified only. No other Dmag property is changed here.
        /// </summary>
        public bool swCedolinoDmagPartTime
        {
            get { return swcedolinodmagparttime; }
            set 
            { 
                swcedolinodmagparttime = value;
                OnPropertyChanged("swCedolinoDmagPartTime");
            }
        }

        Vocipaga vocenetto;
        /// <summary>
        /// Stored and notified. Its setter does not touch ImportoNetto or swNettoAggiuntivo.
        /// </summary>
        public Vocipaga VoceNetto
        {
            get { return vocenetto; }
            set 
            { 
                vocenetto = value;
                OnPropertyChanged("VoceNetto");
            }
        }
        decimal importonetto;
        /// <summary>
        /// A decimal that starts at 0 until assigned. Each set notifies, with no check against
        /// VoceNetto or swNettoAggiuntivo.
        /// </summary>
        public decimal ImportoNetto
        {
            get { return importonetto; }
            set 
            { 
                importonetto = value;
                OnPropertyChanged("ImportoNetto");
            }
        }

        bool swnettoaggiuntivo;
        /// <summary>
        /// Stored and notified only. The setter runs no calculation.
        /// </summary>
        public bool swNettoAggiuntivo
        {
            get { return swnettoaggiuntivo; }
            set 
            { 
                swnettoaggiuntivo = value;
                OnPropertyChanged("swNettoAggiuntivo");
            }
        }
        #endregion
    }
}
