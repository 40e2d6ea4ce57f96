/*
 * Backs a hotel room board for data binding, holding the selected property, the displayed date,
 * the rooms and their types, all loaded through TableauProvider. Selecting a property or date, or
 * calling Refresh, raises a change event to its handlers, while CaricaCamere and CaricaCamera
 * reload rooms and use DisegnaCameraEvent to redraw single rooms. Meal totals and a card and
 * charge anomaly check run on BackgroundWorkers, and their results reach the UI through
 * DisegnaPastEvent and a modal dialog. A 30-second DispatcherTimer calls Refresh only while
 * CanRefresh is true, and each method that opens a dialog or edits a room clears the flag first
 * and sets it again afterwards. A separate daily-movements page has its own timer and keeps full
 * and filtered lists of arrivals, departures and guests.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Controlli;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using Main;
using Tableau.DataAccess;
using Tableau.Model;
using Tableau.VVModel;

namespace Tableau.VVModel
{
    public class TableauVVM : ZENRELORModel
    {
        /// <summary>
        /// Signature used by CaricaCamera to hand one room id and its reloaded reservations to
        /// whoever redraws that room.
        /// </summary>
        public delegate void DisegnaCameraEventHandler(int idrosorsa, ObservableCollection<Prenotazione> prenotazioni);

        
        /// <summary>
        /// Set while the anomaly dialog is open, so a second completed check cannot open another
        /// one on top of it.
        /// </summary>
        public bool swDialogAnomalieAperta { get; set; }
        /// <summary>
        /// Filled on a worker thread by cac_DoWork and read on the UI thread by
        /// _cac_RunWorkerCompleted, which splits it into the card and charge lists.
        /// </summary>
        private ObservableCollection<Anomalie> ListaAnomalie { get; set; }
        private ObservableCollection<Anomalie> listaanomaliecarte;
        public ObservableCollection<Anomalie> ListaAnomalieCarte
        {
            get { return listaanomaliecarte; }
            set
            {
                listaanomaliecarte = value;
                OnPropertyChanged("ListaAnomalieCarte");
            }
        }
        private ObservableCollection<Anomalie> listaanomalieaddebiti;
        public ObservableCollection<Anomalie> ListaAnomalieAddebiti
        {
            get { return listaanomalieaddebiti; }
            set
            {
                listaanomalieaddebiti = value;
                OnPropertyChanged("ListaAnomalieAddebiti");
            }
        }

        /// <summary>
        /// Nothing in this class reads this flag.
        /// </summary>
        public bool swTastiGrandi { get; set; }
        private ObservableCollection<TastiGrandi> datitastigrandi;
        public ObservableCollection<TastiGrandi> DatiTastiGrandi
        {
            get { return datitastigrandi; }
            set
            {
                datitastigrandi = value;
                OnPropertyChanged("DatiTastiGrandi");
            }
        }
        /// <summary>
        /// Meal totals for the displayed date. CaricaCamere replaces the object and each meal
        /// worker then adds its counts to it.
        /// </summary>
        public DatoPasti DatoPasti { get; set; }

        /// <summary>
        /// Stack of page controls that InfoPage.CambiaPage uses to switch between the board and the
        /// movements page.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// A public delegate field, not an event, and CaricaCamera invokes it with no null check,
        /// so it must be assigned before any single-room reload.
        /// </summary>
        public DisegnaCameraEventHandler DisegnaCameraEvent;
        public delegate void DisegnaPasti(DatoPasti datopasti);
        /// <summary>
        /// Starts with an empty handler, so the completed meal workers can raise it even when no
        /// view has subscribed.
        /// </summary>
        public event DisegnaPasti DisegnaPastEvent = delegate { };

        private bool canrefresh;
        /// <summary>
        /// Gate read by each timer tick. Methods that open dialogs or edit a room set it to false
        /// for the whole operation.
        /// </summary>
        public bool CanRefresh
        {
            get
            {
                return canrefresh;
            }
            set
            {
                canrefresh = value;
                OnPropertyChanged("CanRefresh");
            }
        }

        private DataContextChiusura dcchiusura;
        public DataContextChiusura DCChiusura
        {
            get
            {
                return dcchiusura;
            }
            set
            {
                dcchiusura = value;
                OnPropertyChanged("DCChiusura");
            }
        }

        private DataContextMessaggi dcmessaggi;
        public DataContextMessaggi DCMessaggi
        {
            get
            {
                return dcmessaggi;
            }
            set
            {
                dcmessaggi = value;
                OnPropertyChanged("DCMessaggi");
            }
        }

        public MainWindow FinestraPrincipale { get; set; }

        private DateTime datalavoro;
        /// <summary>
        /// Working date read from the provider by LeggiDatalavoro, which AttivaTimer calls. It is
        /// separate from DataCorrente, the date shown on the board.
        /// </summary>
        public DateTime DataLavoro
        {
            get
            {
                return datalavoro;
            }
            set
            {
                datalavoro = value;
                OnPropertyChanged("DataLavoro");
            }
        }

        internal void CaricaDatiTastiGrandi()
        {
            // The StackPanel created after this line is never used.
            DatiTastiGrandi = provider.GetDatiTastiGrandi(StrutturaCorrente.Id, DataCorrente);
            Controlli.StackPanel sp = new Controlli.StackPanel();
        }

        #region EventiPrivati

        /// <summary>
        /// The delegate is kept in a private field so the class can invoke it directly, which
        /// Refresh does without any property changing.
        /// </summary>
        private EventHandler<EventArgs> StrutturaCorrenteChangedEvent;
        public event EventHandler<EventArgs> StrutturaCorrenteChanged
        {
            add { StrutturaCorrenteChangedEvent += value; }
            remove { StrutturaCorrenteChangedEvent -= value; }
        }

        private EventHandler<EventArgs> DataCorrenteChangedEvent;
        public event EventHandler<EventArgs> DataCorrenteChanged
        {
            add { DataCorrenteChangedEvent += value; }
            remove { DataCorrenteChangedEvent -= value; }
        }
        #endregion

        #region Proprieta'
        private StrutturaRicettiva strutturacorrente;
        public StrutturaRicettiva StrutturaCorrente
        {
            get
            {
                return strutturacorrente;
            }
            set
            {
                // The event is raised only on an actual change, and only when the new property is
                // not null. Setting null still notifies bindings but raises no event.
                if (value != strutturacorrente)
                {
                    strutturacorrente = value;
                    OnPropertyChanged("StrutturaCorrente");
                    if (strutturacorrente != null) StrutturaCorrenteChangedEvent(this, new EventArgs());
                }
            }
        }

        /// <summary>
        /// Property id passed to the meal worker. bw_DoWork reads it instead of taking an argument,
        /// so CalcolaPasti sets it before starting each worker.
        /// </summary>
        public int IdStrutturaScarico { get; set; }
        private ObservableCollection<StrutturaRicettiva> listastrutture;
        public ObservableCollection<StrutturaRicettiva> ListaStrutture
        {
            get { return listastrutture; }
            set 
            { 
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        private DateTime datacorrente;
        public DateTime DataCorrente
        {
            get
            {
                return datacorrente;
            }
            set
            {
                // The comparison is by DateTime value, so assigning the same date twice raises the
                // event once.
                if (value != datacorrente)
                {
                    datacorrente = value;
                    OnPropertyChanged("DataCorrente");
                    // Setting DataCorrente to bridator current value raises nothing. Refresh raises the
                    // event directly in order to force a reload.
                    DataCorrenteChangedEvent(this, new EventArgs());
                }
            }
        }

        private ObservableCollection<Tipologierisorse> listatipologie;
        public ObservableCollection<Tipologierisorse> ListaTipologie
        {
            get { return listatipologie; }
            set
            {
                listatipologie = value;
                OnPropertyChanged("ListaTipologie");
            }
        }

        /// <summary>
        /// Source of all data in this class. It is assigned once in the constructor.
        /// </summary>
        private TableauProvider provider;
        private double altezzauc;
        public double AltezzaUC
        {
            get
            {
                return altezzauc;
            }
            set
            {
                altezzauc = value;
                OnPropertyChanged("AltezzaUC");
            }
        }

        private double larghezzauc;
        public double LarghezzaUC
        {
            get
            {
                return larghezzauc;
            }
            set
            {
                larghezzauc = value;
                OnPropertyChanged("LarghezzaUC");
            }
        }

        private ObservableCollection<Risorsa> listacamere;

        public ObservableCollection<Risorsa> ListaCamere
        {
            get { return listacamere; }
            set { listacamere = value;
                OnPropertyChanged("ListaCamere");
            }
        }

        public void MostraMessaggi(int idprenotazione, string numerocamera, int idrisorsa)
        {
            // A new message context is built on every call. The reload handler later reuses the
            // booking and room ids stored in it.
            DCMessaggi = new DataContextMessaggi();
            DCMessaggi.AbilitaMessaggi = false;
            DCMessaggi.Componenti = provider.GetComponenti(idprenotazione, idrisorsa);
            DCMessaggi.Messaggi = provider.GetMessaggi(idprenotazione, idrisorsa);
            DCMessaggi.Intestazione = "Messaggi relativi alla camera " + numerocamera;
            DCMessaggi.MessaggioCorrente = null;
            DCMessaggi.IdPrenotazione = idprenotazione;
            DCMessaggi.IdRisorsa = idrisorsa;
            WPFMessaggi dialog = new WPFMessaggi(DCMessaggi);
                // Update and delete go straight to the provider, while the reload handler
                // re-queries the list and clears the current selection.
                dialog.AggiornaMessaggio += dialog_AggiornaMessaggio;
                dialog.RicaricaMessaggi += dialog_RicaricaMessaggi;
                dialog.CancellaMessaggio += dialog_CancellaMessaggio;
                dialog.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                // The modal dialog blocks here. Refresh is held off for bridator whole lifetime so
                // timer ticks cannot reload rooms while messages are being edited.
                CanRefresh = false;
                dialog.ShowDialog();
                CanRefresh = true;
        }

        private void dialog_CancellaMessaggio(object sender, MessaggiEventArgs args)
        {
            // Only deletes on the provider. The dialog refreshes its list through the separate
            // reload event.
            provider.CancellaMessaggio(args.Messaggio.Id);
        }

        private void dialog_RicaricaMessaggi(object sender, MessaggiEventArgs args)
        {
            // Does nothing when no message dialog has been opened yet.
            if (DCMessaggi == null) return;
            DCMessaggi.Messaggi = provider.GetMessaggi(DCMessaggi.IdPrenotazione, DCMessaggi.IdRisorsa);
            DCMessaggi.AbilitaMessaggi = false;
            DCMessaggi.MessaggioCorrente = null;
        }

        private void dialog_AggiornaMessaggio(object sender, MessaggiEventArgs args)
        {
            provider.AggiornaMessaggio(args.Messaggio);
        }
        #endregion

        /// <summary>
        /// The full arrivals list from the provider. ListaArriviMovimenti holds the subset actually
        /// shown.
        /// </summary>
        private ObservableCollection<Movimenti> listaarrivimovimenticompleta;

        public ObservableCollection<Movimenti> ListaArriviMovimentiCompleta
        {
            get { return listaarrivimovimenticompleta; }
            set
            {
                listaarrivimovimenticompleta = value;
                OnPropertyChanged("ListaArriviMovimentiCompleta");
            }
        }

        private ObservableCollection<Movimenti> listaarrivimovimenti;

        public ObservableCollection<Movimenti> ListaArriviMovimenti
        {
            get { return listaarrivimovimenti; }
            set
            {
                listaarrivimovimenti = value;
                OnPropertyChanged("ListaArriviMovimenti");
            }
        }

        /// <summary>
        /// Decides whether completed arrivals are shown. The setter only notifies, and the filter
        /// itself is applied in RefreshMovimenti.
        /// </summary>
        private Boolean swincludiarrivati;

        public Boolean swIncludiArrivati
        {
            get { return swincludiarrivati; }
            set { swincludiarrivati = value;
            OnPropertyChanged("swIncludiArrivati");
            }
        }


        private ObservableCollection<Movimenti> listapartenzemovimenticompleta;

        public ObservableCollection<Movimenti> ListaPartenzeMovimentiCompleta
        {
            get { return listapartenzemovimenticompleta; }
            set
            {
                listapartenzemovimenticompleta = value;
                OnPropertyChanged("ListaPartenzeMovimentiCompleta");
            }
        }

        private ObservableCollection<Movimenti> listapartenzemovimenti;

        public ObservableCollection<Movimenti> ListaPartenzeMovimenti
        {
            get { return listapartenzemovimenti; }
            set
            {
                listapartenzemovimenti = value;
                OnPropertyChanged("ListaPartenzeMovimenti");
            }
        }
        /// <summary>
        /// Decides whether completed departures are shown. Like swIncludiArrivati, it takes effect
        /// at the next RefreshMovimenti.
        /// </summary>
        private Boolean swincludipartiti;

        public Boolean swIncludiPartiti
        {
            get { return swincludipartiti; }
            set
            {
                swincludipartiti = value;
                OnPropertyChanged("swIncludiPartiti");
            }
        }


        private ObservableCollection<Movimenti> listaospitimovimenticompleta;

        public ObservableCollection<Movimenti> ListaOspitiMovimentiCompleta
        {
            get { return listaospitimovimenticompleta; }
            set
            {
                listaospitimovimenticompleta = value;
                OnPropertyChanged("ListaOspitiMovimentiCompleta");
            }
        }

        private ObservableCollection<Movimenti> listaospitimovimenti;

        public ObservableCollection<Movimenti> ListaOspitiMovimenti
        {
            get { return listaospitimovimenti; }
            set
            {
                listaospitimovimenti = value;
                OnPropertyChanged("ListaOspitiMovimenti");
            }
        }

        private ObservableCollection<Movimenti> listamovimentiweb;

        public ObservableCollection<Movimenti> ListaMovimentiWeb
        {
            get { return listamovimentiweb; }
            set
            {
                listamovimentiweb = value;
                OnPropertyChanged("ListaMovimentiWeb");
            }
        }

        private ObservableCollection<PrenotazioniAttivita> listaattivita;

        public ObservableCollection<PrenotazioniAttivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        /// <summary>
        /// Text of the form "(done/total)" built by RefreshMovimenti from the full arrivals list.
        /// </summary>
        private string totalearrivati;

        public string TotaleArrivati
        {
            get { return totalearrivati; }
            set { totalearrivati = value;
            OnPropertyChanged("TotaleArrivati");
            }
        }

        private string totalepartiti;

        public string TotalePartiti
        {
            get { return totalepartiti; }
            set
            {
                totalepartiti = value;
                OnPropertyChanged("TotalePartiti");
            }
        }

        private string totaleospiti;

        public string TotaleOspiti
        {
            get { return totaleospiti; }
            set
            {
                totaleospiti = value;
                OnPropertyChanged("TotaleOspiti");
            }
        }

        //**************
        public System.Windows.Threading.DispatcherTimer refreshtimermovimenti = null;
        /// <summary>
        /// Board refresh timer. It is null until AttivaTimer runs and again after DisposeTimer or
        /// Dispose, and while it is null Refresh does nothing.
        /// </summary>
        public System.Windows.Threading.DispatcherTimer refreshtimer = null;
        public TableauVVM(TableauProvider provider)
        {
            // The handlers must be attached before DataCorrente and StrutturaCorrente are assigned
            // below, because both setters invoke the private delegates with no null check.
            DataCorrenteChanged += new EventHandler<EventArgs>(TableauVVM_DataCorrenteChanged);
            StrutturaCorrenteChanged += new EventHandler<EventArgs>(TableauVVM_StrutturaCorrenteChanged);
            this.provider = provider;
            DataCorrente = provider.DatiGeneraliHotel().DataLavoro;
            ListaStrutture = provider.ListaStrutture;
            // Defaults to the property with the lowest Id, which requires the list to hold at
            // least one entry.
            StrutturaCorrente = ListaStrutture.OrderBy(x => x.Id).First();
            // A globally selected property replaces the default, but only when its id is set and
            // present in the list.
            if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null) StrutturaCorrente = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            // For this one licence value the entry with Id 0 is selected. CaricaCamere treats Id 0
            // as all properties together.
            if(InfoGlobali.LicenzaUso=="1062") StrutturaCorrente = ListaStrutture.First(x => x.Id == 0);

            // The refresh timer is not created here. Ticks begin only after AttivaTimer.
            CanRefresh = true;

        }

        private void refreshtimer_Tick(object sender, EventArgs e)
        {
            // Ticks only reload when no dialog or edit has set CanRefresh to false and the board
            // is the active page, so a modal dialog never sees bridator data replaced underneath it.
            if(CanRefresh && MainWindow.GetActivePage()=="Tableau") Refresh();
        }

        public void LeggiDatalavoro()
        {
            // Calls the provider on each invocation and does not cache the result.
            DataLavoro = provider.DatiGeneraliHotel().DataLavoro;
        }

        void TableauVVM_StrutturaCorrenteChanged(object sender, EventArgs e)
        {
        }

        void TableauVVM_DataCorrenteChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Raises the date-changed event without changing the date, so its handlers reload with the
        /// same values.
        /// </summary>
        public void Refresh()
        {
            // With no active timer this is a no-op, so a manual Refresh before AttivaTimer does
            // nothing.
            if (refreshtimer == null) return;
            // Stopping during the reload means the next tick comes a full 30 seconds after the
            // handlers finish rather than during them.
            refreshtimer.Stop();
            DataCorrenteChangedEvent(this,new EventArgs());
            refreshtimer.Start();
        }

        public void CaricaCamere()
        {
            Stopwatch sw = new Stopwatch();
            sw.Start();
            try
            {
                // Totals are reset before the meal workers start, because each worker adds to
                // whatever object DatoPasti refers to when it runs.
                DatoPasti = new DatoPasti();
                // Id 0 is the all-properties view. Rooms of every real property are appended in
                // Ordine order, and a meal worker starts for each one.
                if (StrutturaCorrente.Id == 0)
                {
                    ListaCamere = new ObservableCollection<Risorsa>();
                    ListaTipologie = new ObservableCollection<Tipologierisorse>();
                    foreach (var struttura in ListaStrutture.Where(z => z.Id != 0).OrderBy(z => z.Ordine))
                    {
                        foreach (Risorsa risorsa in provider.GetCamere(ListaCamere, DataCorrente, struttura.Id))
                            ListaCamere.Add(risorsa);
                        foreach (Tipologierisorse tipologia in provider.GetTipologie())
                            ListaTipologie.Add(tipologia);
                        // One worker per property, each adding to the shared DatoPasti. For
                        // example, two properties with 10 and 5 breakfasts give Colazioni 15 once
                        // both have run.
                        CalcolaPasti(DataCorrente, struttura.Id);
                    }
                }
                else
                {                
                    ListaCamere = provider.GetCamere(ListaCamere, DataCorrente, StrutturaCorrente.Id);
                    ListaTipologie = provider.GetTipologie();
                    // For a single property the room and type lists are replaced wholesale and a
                    // single meal worker runs.
                    CalcolaPasti(DataCorrente, StrutturaCorrente.Id);
                }

                // The anomaly check starts only after the rooms are loaded. It runs in the
                // background and opens bridator own dialog when it finishes.
                ControlloAddebitiECarte();

            }
            catch (Exception)
            {
            }
        }

        public void CalcolaPasti(DateTime data, int idstruttura)
        {
            // The worker receives the property only through IdStrutturaScarico. It reads the date
            // from DataCorrente, not from the data argument.
            IdStrutturaScarico = idstruttura;
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += new DoWorkEventHandler(bw_DoWork);
            bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_bw_RunWorkerCompleted);
            bw.RunWorkerAsync();
        }

        void _bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // Runs on the UI thread once bridator worker completes. With several properties it fires
            // once per worker, each time with the running totals reached so far.
            DisegnaPastEvent(DatoPasti);
        }

        void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            // The DatoPasti created here is never used. The counts go into the shared DatoPasti
            // property instead.
            DatoPasti dp = new DatoPasti();
            var lsp = new LibroScarico.DataAccess.LibroScaricoProvider();
            int iddatoesterno1 = 0;
            int iddatoesterno2 = 0;
            int iddatoesterno3 = 0;
            int iddatoesterno4 = 0;
            // The four counters are filled through ref in the order the provider expects. The
            // first, second and third are added to breakfasts, lunches and dinners, and the fourth
            // is not used.
            lsp.GetDatiEsterni(IdStrutturaScarico, DataCorrente, ref iddatoesterno4, ref iddatoesterno1, ref iddatoesterno2, ref iddatoesterno3);
            // Runs on a pool thread and uses += so that workers for several properties add up
            // their counts.
            DatoPasti.Cene += iddatoesterno3;
            DatoPasti.Colazioni += iddatoesterno1;
            DatoPasti.Pranzi += iddatoesterno2;
        }

        public void ControlloAddebitiECarte()
        {
            BackgroundWorker bwcac = new BackgroundWorker();
            bwcac.DoWork += new DoWorkEventHandler(cac_DoWork);
            bwcac.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_cac_RunWorkerCompleted);
            bwcac.RunWorkerAsync();
        }

        void _cac_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // Opens the dialog only when anomalies exist and none is already open. ShowDialog
            // blocks here until the user closes it.
            if (ListaAnomalie.Count() != 0 && !swDialogAnomalieAperta)
            {
                swDialogAnomalieAperta = true;
                // Anomalies are split by Tipo into "C" (cards) and "A" (charges). Entries with any
                // other Tipo appear in neither list.
                ListaAnomalieCarte = new ObservableCollection<Anomalie>(ListaAnomalie.Where(x => x.Tipo == "C"));
                ListaAnomalieAddebiti = new ObservableCollection<Anomalie>(ListaAnomalie.Where(x => x.Tipo == "A"));
                WPFAnomalie dialog = new WPFAnomalie(this);
                dialog.ShowDialog();
                swDialogAnomalieAperta = false;
            }
        }

        void cac_DoWork(object sender, DoWorkEventArgs e)
        {
            // Checks against DataLavoro, the working date, not the date currently shown.
            ListaAnomalie = provider.ControlloAddebitiECarte(DataLavoro);
        }

        public void CaricaCamera(List<int> idrisorse)
        {
            // In the all-properties view the property is found from the room already in
            // ListaCamere whose id matches the first requested id.
            if(StrutturaCorrente.Id==0)
                ListaCamere = provider.GetCamere(ListaCamere, DataCorrente, ListaCamere.FirstOrDefault(z => z.Id == idrisorse.FirstOrDefault()).Struttura.Id, idrisorse);
            else
                ListaCamere = provider.GetCamere(ListaCamere, DataCorrente, StrutturaCorrente.Id, idrisorse);
            // Only rooms still present after the reload are redrawn. Ids not found are skipped
            // silently.
            foreach (int idrisorsa in idrisorse)
            {
                Risorsa risorsa = ListaCamere.FirstOrDefault(x => x.Id == idrisorsa);
                if (risorsa != null) DisegnaCameraEvent(idrisorsa, risorsa.Prenotazioni);
            }
        }

        internal void VaiAOggi()
        {
            CanRefresh = false;
            DateTime datalavoro = provider.DatiGeneraliHotel().DataLavoro;
            // Assigning a different date raises DataCorrenteChanged through the setter, and the
            // handlers reload the board.
            if (datalavoro != DataCorrente) DataCorrente = datalavoro;
            CanRefresh = true;
            
        }

        internal void DaRifare(int idrisorsa, bool darifare)
        {
            CanRefresh = false;
            // The flag is saved first, and then only that room is reloaded and redrawn.
            provider.DaRifare(idrisorsa, darifare);
            CaricaCamera(new List<int> { idrisorsa });
            CanRefresh = true;
        }

        internal void ChiusuraCamera(int idrisorsa)
        {
            CanRefresh = false;
            // The dialog edits this context in place. Both dates start at the working date, so the
            // default closes the room for one day.
            DCChiusura = new DataContextChiusura();
            DCChiusura.IdStruttura = StrutturaCorrente.Id;
            DCChiusura.IdRisorsa = idrisorsa;
            DCChiusura.DallaDataChiusura = DataLavoro;
            DCChiusura.AllaDataChiusura = DataLavoro;
            WPFChiusuraCamera dialog = new WPFChiusuraCamera(DCChiusura);
            dialog.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            // A cancelled or closed dialog restores refresh and returns without reloading the
            // room.
            if (!dialog.ShowDialog().GetValueOrDefault())
            {
                CanRefresh = true;
                return;
            }
            // The closure is applied only when ControlloRisorsa returns true. Otherwise the
            // message shown says reservations overlap the period.
            if (VarieHotel.ControlloRisorsa(0, dcchiusura.IdRisorsa, dcchiusura.DallaDataChiusura, dcchiusura.AllaDataChiusura))
                VarieHotel.ChiusuraCamera(dcchiusura);
            else
            {
                MessageBox.Show("Impossibile effettuare l'operazione. Presenza di prenotazioni per la risorsa che incidono sul periodo di chiusura");
            }
            // Refresh is enabled again before the room reload, whatever the outcome of the check.
            CanRefresh = true;
            CaricaCamera(new List<int> { idrisorsa });
        }

        internal void RiapriCamera(int idrisorsa)
        {
            CanRefresh = false;
            // Reopening starts from the displayed date, not the working date. The room is reloaded
            // even if the user answers No.
            var result = MessageBox.Show("Confermi la riapertura della camera a partire dalla data " + DataCorrente.ToString("dd/MM/yyyy"), InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (result == MessageBoxResult.Yes)
                VarieHotel.RiapriCamera(idrisorsa,DataCorrente);
            CanRefresh = true;
            CaricaCamera(new List<int> { idrisorsa });
        }

        internal void VisualizzaOspiti()
        {
            // The Window created here is never used.
            Window window = new Window();
            DatiTastiGrandi =new ObservableCollection<TastiGrandi>();
            foreach (Risorsa risorsa in ListaCamere)
                {
                    // SkipWhile drops only the leading reservations with Incasa 0 and stops at the
                    // first non-zero one. For example, a list with Incasa values [0, 2, 0] becomes
                    // [2, 0]. This replaces the collection on the rooms in ListaCamere itself.
                    risorsa.Prenotazioni = new ObservableCollection<Prenotazione>(risorsa.Prenotazioni.SkipWhile(x=>x.Incasa==0));
                }
                foreach (Risorsa risorsa in ListaCamere)
                {
                    TastiGrandi tastogrande = new TastiGrandi();
                    tastogrande.Camera = risorsa.Codice;
                    tastogrande.Tipologia = risorsa.Tipologia.Descrizione;
                    tastogrande.Ospiti = new ObservableCollection<string>();
                    if (risorsa.Prenotazioni != null && risorsa.Prenotazioni.Count != 0)
                    {
                        Prenotazione prenotazioneura;
                         // With several reservations on a room, the departing one is the one
                         // leaving on the displayed date or marked swCambioout.
                         if(risorsa.Prenotazioni.Count > 1)
                            {
                                Prenotazione partente = risorsa.Prenotazioni.FirstOrDefault(x => x.DataPartenza == DataCorrente || x.swCambioout);
                                if (partente != null)
                                {
                                    // The other reservation is shown if the departing one has
                                    // fully left (Partiti >= Pax), has InPartenza of 0 or more, or
                                    // is a room change out. Otherwise the departing one is still
                                    // shown.
                                    if (partente.Partiti >= partente.Pax || partente.InPartenza >= 0 || partente.swCambioout)
                                        prenotazioneura = risorsa.Prenotazioni.FirstOrDefault(x => !(x.Id == partente.Id));
                                    else
                                        prenotazioneura = risorsa.Prenotazioni.FirstOrDefault(x => x.Id == partente.Id);
                                }
                                else prenotazioneura = risorsa.Prenotazioni.FirstOrDefault();
                        }
                            else
                                prenotazioneura = risorsa.Prenotazioni.FirstOrDefault();
                        if (!string.IsNullOrEmpty(prenotazioneura.TooltipText))
                        {
                            // The tooltip is read line by line. Guest names and the agency are
                            // taken from fixed offsets after their line prefixes.
                            foreach (string stringa in prenotazioneura.TooltipText.Split(new string[] { Environment.NewLine }, StringSplitOptions.None))
                            {
                                if (stringa.StartsWith("Ospite ")) tastogrande.Ospiti.Add(stringa.Substring(11));
                                if (stringa.StartsWith("Agenzia")) tastogrande.Agenzia = stringa.Substring(10);
                            }
                        }
                        tastogrande.DataArrivo = prenotazioneura.DataArrivo;
                        tastogrande.DataPartenza = prenotazioneura.DataPartenza;
                        
                    }
                    DatiTastiGrandi.Add(tastogrande);
                }
                // Creates the guest view with this object as its source of DatiTastiGrandi.
                ControlliTableau.VisualizzazioneOspiti newpage = new ControlliTableau.VisualizzazioneOspiti(this);
         
        }

        internal bool IsLocked(int idprenotazione)
        {
            // Returns the provider's answer as is. The name suggests true means locked, but the
            // code does not show which value means what.
            return provider.ControlloPrenotazioneAperta(idprenotazione);
        }

        internal void SchedeNotifica(string NumeroCamera)
        {

           // Opens the external notification-card page, passing the room number as its only
           // argument.
           object page= MainWindow.NuovaPagina("SchedeNotifica", "SchedaEsterno", new object[] { NumeroCamera });
        }

        internal void DisposeTimer()
        {
            if (refreshtimer != null)
            {
                // Disabling and dropping the reference makes Refresh a no-op until AttivaTimer
                // creates a new timer. The Tick handler is left attached to the old instance.
                refreshtimer.IsEnabled = false;
                refreshtimer = null;
            }
        }

        internal void AttivaTimer()
        {
            // A timer is created only when none exists, so repeated calls never stack timers.
            if (refreshtimer == null)
            {
                // Reads the working date before ticks start, so DataLavoro is set before the first
                // anomaly check or movement filtering.
                LeggiDatalavoro();
                refreshtimer = new System.Windows.Threading.DispatcherTimer();
                refreshtimer.Interval = new TimeSpan(0, 0, 30);
                refreshtimer.Tick += new EventHandler(refreshtimer_Tick);
                refreshtimer.Stop();
                refreshtimer.Start();
                CanRefresh = true;
            }
        }

        internal void CambiaCamera(int idprenotazione, int idrisorsa, DateTime datainizio, DateTime datafine, string nuovarisorsa)
        {
            // Stops before any change when the provider reports the working date as out of date.
            if (!LibreriaHotelProvider.swDataLavorovalida(DataLavoro))
            {
                MessageBox.Show("Data lavoro non aggiornata, riavviare il programma");
                return;
            }

            
            string nuovacamera = string.Empty;
            int nuovaristid = 0;
            // On failure the provider returns bridator message in nuovacamera, which is then shown to
            // the user instead.
            if(provider.CambiaCamera(idprenotazione, idrisorsa, datainizio, datafine, nuovarisorsa, out nuovacamera, DataCorrente,ref nuovaristid))
            {
                // Both the old room and the room the booking moved to are reloaded. The new room's
                // id comes back through nuovaristid.
                List<int> ristorsaid = new List<int>() { idrisorsa, nuovaristid };
                CaricaCamera(ristorsaid);
            }
            else
                System.Windows.MessageBox.Show(nuovacamera, InfoGlobali.TitoloMessaggio);
        }

        internal void RicercaOspite()
        {
            // Searches guests on the working date for the selected property. With Id 0 the
            // provider receives 0.
            ObservableCollection<DatoOspite> listaospiti = provider.GetDatiOspiti(DataLavoro,StrutturaCorrente.Id);
            WPFRicercaOspiti wpfrisop = new WPFRicercaOspiti(listaospiti);

            wpfrisop.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            wpfrisop.ShowDialog();
        }

        internal void BloccaAddebiti(int idprenotazione, int idrisorsa, bool bloccato)
        {
            // The flag is saved first, and then only the affected room is reloaded.
            provider.BloccaAddebiti(idprenotazione, idrisorsa, bloccato);
            CaricaCamera(new List<int> { idrisorsa });
        }

        public void Dispose()
        {
            if (refreshtimer != null)
            {
                refreshtimer.Stop();
                // Removing a new delegate works because delegate equality compares the target and
                // the method.
                refreshtimer.Tick -= new EventHandler(refreshtimer_Tick);
                refreshtimer = null;
            }
            // Removes only this object's own handlers. Subscribers added from outside remain
            // attached.
            DataCorrenteChanged -= new EventHandler<EventArgs>(TableauVVM_DataCorrenteChanged);
            StrutturaCorrenteChanged -= new EventHandler<EventArgs>(TableauVVM_StrutturaCorrenteChanged);

        }

        internal void CancellaAddebitiAnomalie()
        {
            // Deletes the charges collected by the last anomaly check, so this is meaningful only
            // after _cac_RunWorkerCompleted has filled the list.
            provider.CancellaAddebitiAnomalie(ListaAnomalieAddebiti);
        }

        internal void MovimentoGiornaliero()
        {
            // The board timer is stopped while the movements page is shown. ChiudiMovimenti does
            // not start it again.
            if(refreshtimer!=null) refreshtimer.Stop();
            InfoPage.CambiaPage<UCTableauMovimenti>(ListaUC,this);
            // A new movements timer is created on every call and the previous one is not stopped
            // here.
            refreshtimermovimenti = new System.Windows.Threading.DispatcherTimer();
            refreshtimermovimenti.Interval = new TimeSpan(0, 0, 30);
            refreshtimermovimenti.Tick += new EventHandler(refreshtimermovimenti_Tick);
            refreshtimermovimenti.Start();
            // Loads immediately instead of waiting 30 seconds for the first tick.
            RefreshMovimenti();   
        }

        private void refreshtimermovimenti_Tick(object sender, EventArgs e)
        {
            RefreshMovimenti();
        }

        public void RefreshMovimenti()
        {
            // Needs both the movements timer and a selected property. The timer is stopped during
            // the reload so ticks do not overlap it.
            if (refreshtimermovimenti == null || StrutturaCorrente==null) return;
            refreshtimermovimenti.Stop();
            ListaArriviMovimentiCompleta = provider.GetListaArriviMovimenti(StrutturaCorrente.Id, DataCorrente);
            // The shown list is either the full list itself or a new collection holding only the
            // entries where Completo is false.
            if (swIncludiArrivati)
                ListaArriviMovimenti = ListaArriviMovimentiCompleta;
            else
                ListaArriviMovimenti = new ObservableCollection<Movimenti>(ListaArriviMovimentiCompleta.Where(x => !x.Completo));
            // Example: two arrivals with NumeroOspitiAzione 3 and 1 and NumeroOspiti 4 and 2 give
            // "(4/6)". Totals always count the full list, not the filtered one.
            TotaleArrivati = "(" + ListaArriviMovimentiCompleta.Sum(x => x.NumeroOspitiAzione) + "/" + ListaArriviMovimentiCompleta.Sum(x => x.NumeroOspiti) + ")";
            ListaPartenzeMovimentiCompleta = provider.GetListaPartenzeMovimenti(StrutturaCorrente.Id, DataCorrente);
            if (swIncludiPartiti)
                ListaPartenzeMovimenti = ListaPartenzeMovimentiCompleta;
            else
                ListaPartenzeMovimenti = new ObservableCollection<Movimenti>(ListaPartenzeMovimentiCompleta.Where(x => !x.Completo));
            TotalePartiti = "(" + ListaPartenzeMovimentiCompleta.Sum(x => x.NumeroOspitiAzione) + "/" + ListaPartenzeMovimentiCompleta.Sum(x => x.NumeroOspiti) + ")";
            ListaOspitiMovimentiCompleta = provider.GetListaOspitiMovimenti(StrutturaCorrente.Id, DataCorrente);
            // For a future date every guest entry is shown. Otherwise only entries with a non-zero
            // NumeroOspitiAzione are shown.
            if(DataCorrente>DataLavoro)
                ListaOspitiMovimenti = ListaOspitiMovimentiCompleta;
            else
                ListaOspitiMovimenti = new ObservableCollection<Movimenti>(ListaOspitiMovimentiCompleta.Where(x => x.NumeroOspitiAzione != 0));
            // Counts only total guests, unlike the arrival and departure totals.
            TotaleOspiti = "(" + ListaOspitiMovimentiCompleta.Sum(x=>x.NumeroOspiti) + ")";
            ListaMovimentiWeb = provider.GetListaMovimentiWeb(StrutturaCorrente.Id, DataCorrente);
            ListaAttivita = provider.GetListaAttivita(StrutturaCorrente.Id, DataCorrente);
            refreshtimermovimenti.Start();
        }

        internal void ChiudiMovimenti()
        {
            // Expects MovimentoGiornaliero to have created the movements timer first. The board
            // timer is left stopped.
            refreshtimermovimenti.Stop();
            InfoPage.CambiaPage<UCTableau>(ListaUC,this);
        }

        internal void VaiAComponente(int idanagrafica)
        {
            // Opens the guest record page for this id. The final false is passed through to
            // NuovaPagina.
            MainWindow.NuovaPagina("AnagraficaOspiti", "ModificaAnagraficaEsterno", new object[] { idanagrafica },false);
        }

    }
}
