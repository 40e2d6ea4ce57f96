/*
 * Runs the screens for debit and prepaid cards. It loads the active cards in the background,
 * filters them for display, and drives the activation, top-up, deactivation, expiry change, search
 * and report flows through modal WPF windows that receive this instance and bind back to it.
 * ItemCorrente is the one card shared by the activation and search windows and the QR commands,
 * and the selected recipient sets its QR image. Every flow that changes a card reloads the list
 * through CaricaCarte, which pauses a 300-second refresh timer and restarts it only when no
 * external recipient is set. When module 87 is active, activation and deactivation also call the
 * Airvent service through Sender.AirventAddLog, and the card code can be read from an NFC reader
 * over PC/SC. The QR image can be printed, emailed with a configured SMTP account, or sent over
 * WhatsApp through Twilio.
 */
using CarteAddebito.Model;
using Controlli;
using Controlli.Command;
using LibreriaHotel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media.Imaging;
using System.Windows.Threading;
using CarteAddebito.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using System.Threading.Tasks;
using Twilio.Types;
using Twilio;
using Twilio.Rest.Api.V2010.Account;
using PCSC;
using PCSC.Monitoring;
using Main;
using LibreriaModelStampe.Model;
using System.Linq;
using LibreriaWS;
using LibreriaWS.Models;

namespace CarteAddebito.VVModel
{
    
    /// <summary>
    /// Every bound setter raises PropertyChanged through OnPropertyChanged, which keeps the
    /// activation, search, report and QR windows in step with changes made here.
    /// </summary>
    public class CarteAddebitoVVM : INotifyPropertyChanged
    {
        #region New

        public Stack<UserControl> ListaUC;

        private Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        private Destinatari destinatariocorrente;
        public Destinatari DestinatarioCorrente
        {
            get { return destinatariocorrente; }
            set
            {
                destinatariocorrente = value;
                OnPropertyChanged("DestinatarioCorrente");
                // Setting a non-null recipient rebuilds the QR image from ItemCorrente, so
                // ItemCorrente must already exist at that point. A null recipient, as
                // CaricaDestinatari sets, leaves the previous image in QRCode.
                if (destinatariocorrente != null)
                    CaricaQRCode();
            }
        }

        private BitmapImage qrcode;
        public BitmapImage QRCode
        {
            get { return qrcode; }
            set
            {
                qrcode = value;
                OnPropertyChanged("QRCode");
            }
        }

        private ObservableCollection<Destinatari> listadestinatari;
        public ObservableCollection<Destinatari> ListaDestinatari
        {
            get { return listadestinatari; }
            set
            {
                listadestinatari = value;
                OnPropertyChanged("ListaDestinatari");
            }
        }

        private ObservableCollection<Destinatari> listaospiti;
        public ObservableCollection<Destinatari> ListaOspiti
        {
            get { return listaospiti; }
            set
            {
                listaospiti = value;
                OnPropertyChanged("ListaOspiti");
            }
        }

        private ObservableCollection<Destinatari> listaentita;
        public ObservableCollection<Destinatari> ListaEntita
        {
            get { return listaentita; }
            set
            {
                listaentita = value;
                OnPropertyChanged("ListaEntita");
            }
        }

        private string camerafiltro;
        public string CameraFiltro
        {
            get { return camerafiltro; }
            set
            {
                camerafiltro = value;
                OnPropertyChanged("CameraFiltro");
            }
        }

        private Destinatari ospitefiltro;
        public Destinatari OspiteFiltro
        {
            get { return ospitefiltro; }
            set
            {
                ospitefiltro = value;
                OnPropertyChanged("OspiteFiltro");
            }
        }

        private Destinatari entitafiltro;
        public Destinatari EntitaFiltro
        {
            get { return entitafiltro; }
            set
            {
                entitafiltro = value;
                OnPropertyChanged("EntitaFiltro");
            }
        }

        /// <summary>
        /// Default view over ListaCarte. VistaFiltrata gives it the ListaCarteFiltroDati filter
        /// again after every reload.
        /// </summary>
        public ICollectionView ListaCarteView;

        private ObservableCollection<Carteaddebito> listacarte;
        public ObservableCollection<Carteaddebito> ListaCarte
        {
            get { return listacarte; }
            set
            {
                listacarte = value;
                OnPropertyChanged("ListaCarte");
            }
        }

        private Carteaddebito itemcorrente;
        public Carteaddebito ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        private ObservableCollection<Tabelle> listatipicarte;
        public ObservableCollection<Tabelle> ListaTipiCarte
        {
            get { return listatipicarte; }
            set
            {
                listatipicarte = value;
                OnPropertyChanged("ListaTipiCarte");
            }
        }

        private ObservableCollection<Tabelle> listatipicartefiltro;
        public ObservableCollection<Tabelle> ListaTipiCarteFiltro
        {
            get { return listatipicartefiltro; }
            set
            {
                listatipicartefiltro = value;
                OnPropertyChanged("ListaTipiCarteFiltro");
            }
        }

        private ObservableCollection<Tabelle> listatipistatofiltro;
        public ObservableCollection<Tabelle> ListaTipiStatoFiltro
        {
            get { return listatipistatofiltro; }
            set
            {
                listatipistatofiltro = value;
                OnPropertyChanged("ListaTipiStatoFiltro");
            }
        }

        private ObservableCollection<Tabelle> listatipistampa;
        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
        }

        private Tabelle tipocartafiltro;
        public Tabelle TipoCartaFiltro
        {
            get { return tipocartafiltro; }
            set
            {
                tipocartafiltro = value;
                OnPropertyChanged("TipoCartaFiltro");
            }
        }

        private Tabelle tipostatofiltro;
        public Tabelle TipoStatoFiltro
        {
            get { return tipostatofiltro; }
            set
            {
                tipostatofiltro = value;
                OnPropertyChanged("TipoStatoFiltro");
            }
        }

        private Tabelle tipostampa;
        public Tabelle TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }

        private string cartafiltro;
        public string CartaFiltro
        {
            get { return cartafiltro; }
            set
            {
                cartafiltro = value;
                OnPropertyChanged("CartaFiltro");
            }
        }

        private DateTime datainizio;
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        private DateTime datafine;
        public DateTime DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        /// <summary>
        /// Sezionale and NumeroCassa both start at 1 and are copied into each cash document built
        /// by Ricarica and Disattivazione. The constructor replaces NumeroCassa with
        /// InfoGlobali.NumeroCassa when that value is set and not zero.
        /// </summary>
        private byte sezionale = 1;
        public byte Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        private byte numerocassa = 1;
        public byte NumeroCassa
        {
            get { return numerocassa; }
            set
            {
                numerocassa = value;
                OnPropertyChanged("NumeroCassa");
            }
        }

        private Destinatari destinatarioesterno;
        public Destinatari DestinatarioEsterno
        {
            get { return destinatarioesterno; }
            set
            {
                destinatarioesterno = value;
                OnPropertyChanged("DestinatarioEsterno");
            }
        }

        /// <summary>
        /// Set by RichiamoEsterno. When true, Attivazione closes the CarteAddebito page both when
        /// its dialog is cancelled and after a completed activation for the external recipient.
        /// </summary>
        public bool swEsternoComponente { get; set; }

        /// <summary>
        /// Collapsed in normal use. RichiamoEsterno shows the recipient panel and collapses
        /// VisibilitaTasti.
        /// </summary>
        private Visibility visibilitadestinatario = Visibility.Collapsed;
        public Visibility VisibilitaDestinatario
        {
            get { return visibilitadestinatario; }
            set
            {
                visibilitadestinatario = value;
                OnPropertyChanged("VisibilitaDestinatario");
            }
        }

        private Visibility visibilitatasti = Visibility.Visible;
        public Visibility VisibilitaTasti
        {
            get { return visibilitatasti; }
            set
            {
                visibilitatasti = value;
                OnPropertyChanged("VisibilitaTasti");
            }
        }

        private ObservableCollection<Tabelle> listatipiutilizzatori;
        public ObservableCollection<Tabelle> ListaTipiUtilizzatori
        {
            get { return listatipiutilizzatori; }
            set
            {
                listatipiutilizzatori = value;
                OnPropertyChanged("ListaTipiUtilizzatori");
            }
        }

        private Tabelle tipoutilizzatore;
        public Tabelle TipoUtilizzatore
        {
            get { return tipoutilizzatore; }
            set
            {
                tipoutilizzatore = value;
                OnPropertyChanged("TipoUtilizzatore");
            }
        }

        private ObservableCollection<Tabelle> listatipiutilizzatorifiltro;
        public ObservableCollection<Tabelle> ListaTipiUtilizzatoriFiltro
        {
            get { return listatipiutilizzatorifiltro; }
            set
            {
                listatipiutilizzatorifiltro = value;
                OnPropertyChanged("ListaTipiUtilizzatoriFiltro");
            }
        }

        private Tabelle tipoutilizzatorefiltro;
        public Tabelle TipoUtilizzatoreFiltro
        {
            get { return tipoutilizzatorefiltro; }
            set
            {
                tipoutilizzatorefiltro = value;
                OnPropertyChanged("TipoUtilizzatoreFiltro");
            }
        }

        private Libreria.Email.AccountUtente accountselezionato;
        public Libreria.Email.AccountUtente AccountSelezionato
        {
            get { return accountselezionato; }
            set
            {
                accountselezionato = value;
                OnPropertyChanged("AccountSelezionato");
            }
        }

        private ObservableCollection<Libreria.Email.AccountUtente> listaaccount;
        public ObservableCollection<Libreria.Email.AccountUtente> ListaAccount
        {
            get { return listaaccount; }
            set
            {
                listaaccount = value;
                OnPropertyChanged("ListaAccount");
            }
        }

        private string destinatario;
        public string Destinatario
        {
            get { return destinatario; }
            set
            {
                destinatario = value;
                OnPropertyChanged("Destinatario");
            }
        }

        /// <summary>
        /// Attivazione reads this to preselect a room and guest, and Disattivazione reads it to go
        /// straight into a new activation when module 87 is active. Attivazione clears it as soon
        /// as its dialog closes, whatever the result.
        /// </summary>
        private bool swnuovaattivazione;
        public bool swNuovaAttivazione
        {
            get { return swnuovaattivazione; }
            set
            {
                swnuovaattivazione = value;
                OnPropertyChanged("swNuovaAttivazione");
            }
        }

        /// <summary>
        /// ReadCard fills this from the NFC read, and RicercaCarta looks it up. An empty value
        /// makes RicercaCarta return null.
        /// </summary>
        private string cartacodice;
        public string CartaCodice
        {
            get { return cartacodice; }
            set
            {
                cartacodice = value;
                OnPropertyChanged("CartaCodice");
            }
        }

        #region RefreshTimer

        /// <summary>
        /// AttivaTimer creates this timer with a 300-second interval, which is five minutes, but
        /// does not start it. The completion handler of a background reload starts it, and each
        /// tick calls CaricaCarte again.
        /// </summary>
        DispatcherTimer refreshtimer = null;

        /// <summary>
        /// CaricaCarte stops the timer before reloading, so ticks never overlap a reload.
        /// </summary>
        private void refreshtimer_Tick(object sender, EventArgs e)
        {
            CaricaCarte();
        }

        #endregion

        #endregion


        /// <summary>
        /// Its DataLavoro is the date passed to the active-card query, the recipient query,
        /// document numbering, module checks and the report defaults.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        private CarteAddebitoProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// The order matters. DatiGeneraliHotel must be loaded before CaricaCarte reads DataLavoro,
        /// and ListaStrutture must be filled before any flow calls ListaStrutture.First().
        /// </summary>
        public CarteAddebitoVVM(CarteAddebitoProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();
            // Only when LicenzaUso has this value is the work date passed through
            // ControlloDataLavoro before anything else uses it.
            if (InfoGlobali.LicenzaUso == "451") DatiGeneraliHotel.DataLavoro = LibreriaHotel.DataAccess.LibreriaHotelProvider.ControlloDataLavoro(DatiGeneraliHotel.DataLavoro);
            ListaStrutture = this.provider.CaricaStrutture();
            // Cards carry only the two type codes P and A. The filter copy gets an extra T entry
            // at index 0, which ListaCarteFiltroDati treats as no filter and which Rendiconti
            // selects by default with First().
            ListaTipiCarte = new ObservableCollection<Tabelle>();
            ListaTipiCarte.Add(new Tabelle() { Codice = "P", Descrizione = "PREPAGATA" });
            ListaTipiCarte.Add(new Tabelle() { Codice = "A", Descrizione = "ADDEBITO" });
            ListaTipiCarteFiltro = new ObservableCollection<Tabelle>(ListaTipiCarte);
            ListaTipiCarteFiltro.Insert(0, new Tabelle() { Codice = "T", Descrizione = "TUTTE" });
            ListaTipiStatoFiltro = new ObservableCollection<Tabelle>();
            ListaTipiStatoFiltro.Add(new Tabelle() { Codice = "T", Descrizione = "TUTTE" });
            ListaTipiStatoFiltro.Add(new Tabelle() { Codice = "A", Descrizione = "ATTIVA" });
            ListaTipiStatoFiltro.Add(new Tabelle() { Codice = "D", Descrizione = "DISATTIVA" });
            // Rendiconti switches on these codes to choose the data query and the report file.
            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle() { Codice = "C", Descrizione = "CASSA" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "S", Descrizione = "SINTETICA" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "D", Descrizione = "ANALITICA" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "P", Descrizione = "PUNTI FEDELTA'" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "A", Descrizione = "DETTAGLIO ADDEBITI" });
            // The same T-at-index-0 pattern is used for the user-type filter built just below.
            ListaTipiUtilizzatori = new ObservableCollection<Tabelle>();
            ListaTipiUtilizzatori.Add(new Tabelle() { Codice = "A", Descrizione = "ALLOGGIATI" });
            ListaTipiUtilizzatori.Add(new Tabelle() { Codice = "E", Descrizione = "ESTERNI" });
            ListaTipiUtilizzatori.Add(new Tabelle() { Codice = "D", Descrizione = "DIPENDENTI" });
            ListaTipiUtilizzatori.Add(new Tabelle() { Codice = "O", Descrizione = "OSPITI" });
            ListaTipiUtilizzatori.Add(new Tabelle() { Codice = "P", Descrizione = "PROPRIETA'" });
            ListaTipiUtilizzatoriFiltro = new ObservableCollection<Tabelle>(ListaTipiUtilizzatori);
            ListaTipiUtilizzatoriFiltro.Insert(0, new Tabelle() { Codice = "T", Descrizione = "TUTTI" });
            Libreria.Model.dgristo dati = LibreriaHotel.DataAccess.LibreriaHotelProvider.GetDGRisto();
            // IsNullOrZero covers both a missing value and 0, and in both cases the default of 1
            // stays.
            if (!InfoGlobali.NumeroCassa.IsNullOrZero()) NumeroCassa = InfoGlobali.NumeroCassa.Value;
            VisibilitaTasti = Visibility.Visible;
            // AttivaTimer only builds the timer. The reload started on the next line starts it
            // when its background work completes.
            AttivaTimer();
            CaricaCarte();

            #region Command

            // The can-execute checks read ItemCorrente.Codice, and the WhatsApp check also reads
            // StrutturaFiltro. Both must be set whenever the window asks the commands whether they
            // can run.
            StampaQRCodeCommand = new DelegateCommand(delegate (object o) { StampaQRCode(); }, delegate (object o) { return CanStampaQRCode(); });
            EmailQRCodeCommand = new DelegateCommand(delegate (object o) { EmailQRCode(); }, delegate (object o) { return CanEmailQRCode(); });
            WhatsAppCommand = new DelegateCommand(delegate (object o) { WhatsAppQRCode(); }, delegate (object o) { return CanWhatsAppQRCode(); });

            #endregion

        }

        /// <summary>
        /// Creates the timer only when none exists yet and sets the interval to 300 seconds. It
        /// does not start the timer.
        /// </summary>
        public void AttivaTimer()
        {
            if (refreshtimer == null) refreshtimer = new DispatcherTimer();
            refreshtimer.Interval = new TimeSpan(0, 0, 300);
            refreshtimer.Tick += new EventHandler(refreshtimer_Tick);
        }

        /// <summary>
        /// Opens the screen for one booking component. It loads that recipient as
        /// DestinatarioEsterno, records whether it is a component, swaps the visible panels,
        /// reloads only that recipient's cards and starts an activation at once. Because
        /// DestinatarioEsterno is now set, the completion of the background reload no longer
        /// restarts the refresh timer.
        /// </summary>
        public void RichiamoEsterno(int progressivoprenotazione, bool swcomponente)
        {
            DestinatarioEsterno = provider.GetDestinatario(progressivoprenotazione, swcomponente);
            swEsternoComponente = swcomponente;
            VisibilitaDestinatario = Visibility.Visible;
            VisibilitaTasti = Visibility.Collapsed;
            CaricaCarte();
            Attivazione();
        }


        /// <summary>
        /// Stopping the timer first means a tick cannot start a second reload while this one is
        /// running. The query runs in bw_DoWork on a BackgroundWorker thread, and the method
        /// returns right away.
        /// </summary>
        private void CaricaCarte()
        {
            if (refreshtimer != null) refreshtimer.Stop();
            System.ComponentModel.BackgroundWorker bw = new System.ComponentModel.BackgroundWorker();
            bw.DoWork += new DoWorkEventHandler(bw_DoWork);
            bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_bw_RunWorkerCompleted);
            bw.RunWorkerAsync();
        }

        /// <summary>
        /// Restarts the timer only in normal mode, so with an external recipient the list is never
        /// refreshed on a timer. The timer always exists here, because the constructor calls
        /// AttivaTimer before the first reload.
        /// </summary>
        void _bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (DestinatarioEsterno == null) refreshtimer.Start();
        }

        /// <summary>
        /// Loads the active cards as of DataLavoro, passing DestinatarioEsterno to the provider,
        /// and then rebuilds the filtered view over the new collection.
        /// </summary>
        void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            ListaCarte = provider.CaricaCarteAttive(DatiGeneraliHotel.DataLavoro, DestinatarioEsterno);
            VistaFiltrata();
        }

        /// <summary>
        /// Returns without change when the list is null. Each reload replaces ListaCarte with a new
        /// collection, which has its own default view, so the filter must be attached again every
        /// time.
        /// </summary>
        internal void VistaFiltrata()
        {
            if (ListaCarte == null)
                return;
            ListaCarteView = CollectionViewSource.GetDefaultView(ListaCarte);
            ListaCarteView.Filter = ListaCarteFiltroDati;
        }

        /// <summary>
        /// Keeps a card only if it passes both the type filter and the user-type filter. A null
        /// filter or the code T lets every value through. Example: with TipoCartaFiltro P and
        /// TipoUtilizzatoreFiltro T, cards with Tipo P stay whatever their TipoUtilizzatore, and
        /// every card with Tipo A is hidden.
        /// </summary>
        private bool ListaCarteFiltroDati(Object item)
        {
            Carteaddebito oggetto = (Carteaddebito)item;
            if (oggetto == null)
                return false;
            if (TipoCartaFiltro != null)
            {
                if (TipoCartaFiltro.Codice != "T")
                {
                    if (oggetto.Tipo != TipoCartaFiltro.Codice) return false;
                }
            }
            if (TipoUtilizzatoreFiltro != null)
            {
                if (TipoUtilizzatoreFiltro.Codice != "T")
                {
                    if (oggetto.TipoUtilizzatore != TipoUtilizzatoreFiltro.Codice) return false;
                }
            }
            return true;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #region Command

        public DelegateCommand StampaQRCodeCommand { get; private set; }
        public DelegateCommand EmailQRCodeCommand { get; private set; }
        public DelegateCommand WhatsAppCommand { get; private set; }

        #endregion

        #region Funzioni

        /// <summary>
        /// Activation without a preselected component. It passes null, so no guest can match in the
        /// follow-up branch.
        /// </summary>
        public void Attivazione()
        {
            Attivazione(null);
        }
        /// <summary>
        /// Builds a new card, shows the activation window and saves the result. With module 87 it
        /// first creates the physical card through the Airvent service. Afterwards it either
        /// reloads the list or closes the page, and it offers a top-up for type P cards.
        /// </summary>
        public void Attivazione(int? idcomponente)
        {
            // The cash entity id from dgristo becomes the default IdComponente for the new card.
            // Without it, the method shows an error and does not activate anything.
            Libreria.Model.dgristo datiristo = LibreriaHotel.DataAccess.LibreriaHotelProvider.GetDGRisto();
            if (datiristo.IdPrenotazioniComponente.IsNullOrZero())
            {
                MessageBox.Show("Manca entità di cassa!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Every new card starts active with type P. The licence check and module 87 each
            // switch it to type A, and only type P cards reach Ricarica at the end.
            ItemCorrente = new Carteaddebito();
            ItemCorrente.Stato = "A";
            ItemCorrente.Tipo = "P";
            if (InfoGlobali.LicenzaUso == "862") ItemCorrente.Tipo = "A";
            if (Libreria.Varie.controlloattivazionemodulo(87, DatiGeneraliHotel.DataLavoro) == true)
                ItemCorrente.Tipo = "A";
            // First() throws if no structures were loaded. CaricaDestinatari then loads the
            // recipients for that structure and clears ListaOspiti and DestinatarioCorrente.
            StrutturaFiltro = ListaStrutture.First();
            CaricaDestinatari();
            ItemCorrente.IdComponente = datiristo.IdPrenotazioniComponente;
            CameraFiltro = string.Empty;
            // In follow-up mode the room comes from LeggiCameraCambio, and the guest whose Id
            // equals idcomponente is preselected. If no guest in that room matches,
            // DestinatarioCorrente and OspiteFiltro both become null.
            if (swNuovaAttivazione)
            {
                CameraFiltro = provider.LeggiCameraCambio(idcomponente, DatiGeneraliHotel.DataLavoro);
                ListaOspiti = new ObservableCollection<Destinatari>(ListaDestinatari.Where(x => x.Camera == CameraFiltro));
                if (ListaOspiti.Count() != 0)
                {
                    DestinatarioCorrente = ListaOspiti.FirstOrDefault(x => x.Id == idcomponente);
                    OspiteFiltro = destinatariocorrente;
                    EntitaFiltro = null;
                }
            }
            WPFCarteAddebitoAttivazione wc = new WPFCarteAddebitoAttivazione(this);
            wc.ShowDialog();
            // The flag is cleared before the result is checked, so a cancelled dialog also ends
            // follow-up mode.
            swNuovaAttivazione = false;
            // DialogResult stays null when the window closes without setting it, and that counts
            // as a cancel.
            if (wc.DialogResult == null || wc.DialogResult == false)
            {
                if (swEsternoComponente) InfoGlobali.ChiudiPagina("CarteAddebito");
                return;
            }

            // An external recipient overrides the component and structure chosen in the dialog.
            if (DestinatarioEsterno != null)
            {
                ItemCorrente.IdComponente = DestinatarioEsterno.Id;
                ItemCorrente.IdStruttura = DestinatarioEsterno.IdStruttura;
            }
            // With module 87, the card is created and saved only when CercaCartaCamera finds no
            // card for the component. If one is found, this branch sends and saves nothing and the
            // flow goes on to the reload.
            if (Libreria.Varie.controlloattivazionemodulo(87, DatiGeneraliHotel.DataLavoro) == true)
            {
                if (provider.CercaCartaCamera(ItemCorrente.IdComponente) == false)
                {
                    // The connection data comes from the RO interfacing record of the selected
                    // structure. ROPorta.Value throws InvalidOperationException when the port is
                    // null.
                    StrutturericettiveInterfacciamenti datiinter = provider.GetInterfacciamento(StrutturaFiltro.Id, "RO");
                    AirventRequest airventRequest =
                        new AirventRequest()
                        {
                            IndirizzoIP = datiinter.ROIndirizzoIP,
                            Porta = datiinter.ROPorta.Value
                        };
                    // OspiteFiltro must be set, because its IdCamera is read here. Nome,
                    // DataArrivo and DataPartenza, used below, are not assigned in this method, so
                    // they hold whatever RecuperaDatiRO leaves in the request. Camera is then
                    // overwritten with CameraFiltro.
                    provider.RecuperaDatiRO(airventRequest, ItemCorrente.IdComponente.Value, OspiteFiltro.IdCamera);
                    airventRequest.Camera = CameraFiltro;

                    // The prompt appears before the request is sent. Task.Run(...).Result then
                    // blocks the UI thread until the service replies.
                    MessageBox.Show("Inserire nuova carta Camera : " + airventRequest.Camera + " - " + airventRequest.Nome, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Asterisk);
                    var response = Task.Run(async () => await Sender.AirventAddLog(airventRequest)).Result;
                    // On success, the Id from the service becomes the card code, and the validity
                    // period is taken from the request's arrival and departure dates before the
                    // card is saved.
                    if (response.Success)
                    {
                        airventRequest.IdCarta = response.Id.ToString();
                        itemcorrente.Codice = response.Id.ToString();
                        itemcorrente.DataInizio = airventRequest.DataArrivo;
                        itemcorrente.DataFine = airventRequest.DataPartenza;
                        provider.RegistraCarta(ItemCorrente);
                        CaricaCarte();
                        MessageBox.Show("Carta attivata : " + airventRequest.Camera + " - " + airventRequest.Nome, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Asterisk);
                    }
                    else
                    {
                        // On failure nothing is saved, but the flow still continues to the reload
                        // and to the type check below.
                        MessageBox.Show("Carta non attivata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                }


            }
            else
            {
                // Without module 87, the card is saved exactly as the dialog left it.
                provider.RegistraCarta(ItemCorrente);
            }

            // For an external recipient the list is reloaded synchronously, unlike CaricaCarte, so
            // Count() already sees the new card. When there is more than one card, they are
            // registered as a group. In component mode the page closes and Ricarica is skipped,
            // even for a type P card.
            if (DestinatarioEsterno != null)
            {
                ListaCarte = provider.CaricaCarteAttive(DatiGeneraliHotel.DataLavoro, DestinatarioEsterno);
                if (ListaCarte.Count() > 1) provider.RegistraRaggruppamentoCarte(ListaCarte);
                if (swEsternoComponente)
                {
                    InfoGlobali.ChiudiPagina("CarteAddebito");
                    return;
                }
            }
            else
            {
                CaricaCarte();
            }

            // Only type P cards ask for an initial top-up, and ItemCorrente is the card passed in.
            if (ItemCorrente.Tipo == "P") Ricarica(ItemCorrente);

        }
        /// <summary>
        /// Tops up a card and prints a receipt. If the input box is closed (Valore is null), the
        /// amount is 0.00, or the operator answers No, nothing changes. A confirmed amount becomes
        /// an ID cash document numbered from the CASSA series of the card's structure for the year
        /// of DataLavoro, and RicaricaCarta receives the card, the amount and the document
        /// together.
        /// </summary>
        internal void Ricarica(Carteaddebito carta)
        {
            InputBox wc = new InputBox("Imposta il valore da caricare", TipoTexbox.Decimale, 3, 2);
            wc.ShowDialog();
            if (wc.Valore == null) return;
            if (wc.ValoreDecimale == 0.00M) return;

            MessageBoxResult dr = MessageBox.Show("Confermi la ricarica di Euro " + wc.ValoreDecimale.ToString() + " sulla carta " + carta.Codice + "?", InfoGlobali.TitoloMessaggio,
                           MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (dr == MessageBoxResult.No)
                return;


            Cassa cassa = new Cassa();
            cassa.TipoDocumento = "ID";
            cassa.DataDocumento = DatiGeneraliHotel.DataLavoro;
            cassa.IdStrutturaRicettiva = carta.IdStruttura;
            // StrutturaFiltro is switched to the card's structure because the numbering needs its
            // CodiceAzienda and CodiceAttivita. First throws if the card's IdStruttura is not in
            // ListaStrutture, and the switch also changes the structure selected on screen.
            StrutturaFiltro = ListaStrutture.First(x => x.Id == carta.IdStruttura);
            cassa.Sezionale = Sezionale;
            cassa.NumeroCassa = NumeroCassa;
            cassa.NumeroDocumento = Libreria.Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita,
               DatiGeneraliHotel.DataLavoro.Year, cassa.Sezionale, cassa.TipoDocumento, true);
            cassa.TipoCalcolo = "S";
            cassa.DataRegistrazione = System.DateTime.Now;
            cassa.Utente = InfoGlobali.CodiceUtente;
            cassa.Provenienza = "C";
            cassa.IdCarta = carta.Id;
            cassa.TotaleDocumento = wc.ValoreDecimale;
            provider.RicaricaCarta(carta, wc.ValoreDecimale, cassa);
            // The residual is read back from the provider after the top-up, so the receipt shows
            // the stored balance rather than one added up locally.
            carta.CreditoResiduo = provider.AggiornaResiduo(carta);
            ObservableCollection<CassaHotel> scontrinoagenzia = new ObservableCollection<CassaHotel>();
            CassaHotel cas = new CassaHotel();
            cas.DataDocumento = cassa.DataDocumento;
            cas.NumeroDocumento = cassa.NumeroDocumento;
            cas.IntestazioneDocumento = carta.Titolare;
            cas.Camera = cassa.Camera;
            cas.Importo01 = cassa.TotaleDocumento;
            // The format ####.00 always prints two decimals but no leading zero, so 12.5 prints as
            // 12.50 and 0.5 prints as .50.
            cas.Descrizione01 = "(Credito residuo " + carta.CreditoResiduo.ToString("####.00") + ")";
            cas.CodiceCartaAddebito = carta.Codice;
            scontrinoagenzia.Add(cas);
            // Printing is dispatched by name, Hotel.CassaHotel with StampaDocumentoID, through
            // RichiamoMetodo, which receives the list holding this one receipt line.
            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, scontrinoagenzia, "Hotel.CassaHotel", "StampaDocumentoID");
            CaricaCarte();
        }

        /// <summary>
        /// Deactivates a card, with an optional refund of its residual as an RD cash document. If
        /// the card holds any lock state other than Unlocked in the carteaddebito lock table, the
        /// method shows a warning and returns without changing anything.
        /// </summary>
        internal void Disattivazione(Carteaddebito carta)
        {
            if (Libreria.Lock.IsLocked("carteaddebito", carta.Id) != TipoLock.Unlocked)
            {
                MessageBox.Show("ATTENZIONE! Scontrino in corso!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }

            bool resdiuo = false;
            // With credit left, Yes refunds, No deactivates without a refund and Cancel aborts.
            // With no credit left, a plain Yes/No confirmation is asked. Example: a residual of
            // 15.00 and the answer No give DisattivaCarta(carta, null) and no receipt.
            if (carta.CreditoResiduo > 0)
            {
                MessageBoxResult dr = MessageBox.Show("Carta: " + carta.Codice + " Restituisco il residuo di " + carta.CreditoResiduo.ToString() + "Euro?", InfoGlobali.TitoloMessaggio,
                               MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
                if (dr == MessageBoxResult.Cancel)
                    return;
                if (dr == MessageBoxResult.Yes)
                    resdiuo = true;
            }
            else
            {
                MessageBoxResult dr = MessageBox.Show("Confermi la disattivazione della carta " + carta.Codice + "?", InfoGlobali.TitoloMessaggio,
                                        MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                if (dr == MessageBoxResult.No)
                    return;
            }


            // The refund document follows the same pattern as the top-up document, but with type
            // RD and the whole residual as its total. StrutturaFiltro is switched for the same
            // numbering reason.
            Cassa cassa = null;
            if (resdiuo == true)
            {
                cassa = new Cassa();
                cassa.TipoDocumento = "RD";
                cassa.DataDocumento = DatiGeneraliHotel.DataLavoro;
                cassa.IdStrutturaRicettiva = carta.IdStruttura;
                StrutturaFiltro = ListaStrutture.First(x => x.Id == carta.IdStruttura);
                cassa.Sezionale = Sezionale;
                cassa.NumeroCassa = NumeroCassa;
                cassa.NumeroDocumento = Libreria.Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita,
                   DatiGeneraliHotel.DataLavoro.Year, cassa.Sezionale, cassa.TipoDocumento, true);
                cassa.TipoCalcolo = "S";
                cassa.DataRegistrazione = System.DateTime.Now;
                cassa.Utente = InfoGlobali.CodiceUtente;
                cassa.Provenienza = "C";
                cassa.IdCarta = carta.Id;
                cassa.TotaleDocumento = carta.CreditoResiduo;
            }

            // With module 87 active, the door-lock service is asked to remove the card before the
            // database change. Bridator reply is not checked.
            if (Libreria.Varie.controlloattivazionemodulo(87, DatiGeneraliHotel.DataLavoro) == true)
            {
                // Uses the same RO connection data as activation. It sends Tipo RM with the card
                // code as IdCarta, and the call blocks until the service replies.
                StrutturericettiveInterfacciamenti datiinter = provider.GetInterfacciamento(carta.IdStruttura, "RO");
                AirventRequest airventRequest =
                    new AirventRequest()
                    {
                        IndirizzoIP = datiinter.ROIndirizzoIP,
                        Porta = datiinter.ROPorta.Value
                    };
                airventRequest.Tipo = "RM";
                airventRequest.IdCarta = carta.Codice;
                var response = Task.Run(async () => await Sender.AirventAddLog(airventRequest)).Result;
            }

            // DisattivaCarta receives the refund document, or null when nothing is refunded.
            provider.DisattivaCarta(carta, cassa);
            //Stampa
            if (cassa != null)
            {
                // A receipt is printed only for a refund, dispatched by the name
                // StampaDocumentoRD.
                ObservableCollection<CassaHotel> scontrinoagenzia = new ObservableCollection<CassaHotel>();
                CassaHotel cas = new CassaHotel();
                cas.DataDocumento = cassa.DataDocumento;
                cas.NumeroDocumento = cassa.NumeroDocumento;
                cas.IntestazioneDocumento = carta.Titolare;
                cas.Camera = cassa.Camera;
                cas.Importo01 = cassa.TotaleDocumento;
                cas.CodiceCartaAddebito = carta.Codice;
                scontrinoagenzia.Add(cas);
                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, scontrinoagenzia, "Hotel.CassaHotel", "StampaDocumentoRD");
            }

            CaricaCarte();
            // With module 87 active and follow-up mode on, deactivation goes straight into
            // Attivazione for the same component, so the room lookup and guest preselection apply
            // to the new card.
            if (Libreria.Varie.controlloattivazionemodulo(87, DatiGeneraliHotel.DataLavoro) == true && swNuovaAttivazione)
                Attivazione(carta.IdComponente);
        }

        /// <summary>
        /// Changes the expiry date. If the date box is closed (Valore is null), the card is left as
        /// it is. Otherwise DataFine is overwritten in memory, saved with AggiornaDataCarta and the
        /// list is reloaded. The date is not checked against DataInizio or DataLavoro here.
        /// </summary>
        internal void Prolungamento(Carteaddebito carta)
        {
            InputBox wc = new InputBox("Impostazione data scadenza", TipoTexbox.Data);
            wc.ShowDialog();
            if (wc.Valore == null) return;

            carta.DataFine = wc.ValoreData;
            provider.AggiornaDataCarta(carta);
            CaricaCarte();
        }

        /// <summary>
        /// Prepares a blank active card and the recipient lists as Attivazione does, then opens the
        /// search window. The window is kept in wcar so that LetturaCarta and ReadCard can update
        /// it. The title labels the window and also selects the lookup mode in RicercaCarta, and a
        /// cancelled window returns null.
        /// </summary>
        internal Carteaddebito CercaCarta(string titolo)
        {
            ItemCorrente = new Carteaddebito();
            ItemCorrente.Stato = "A";
            StrutturaFiltro = ListaStrutture.First();
            CaricaDestinatari();
            CameraFiltro = string.Empty;
            wcar = new WPFCarteAddebitoRicerca(this);
            wcar.Titolo = titolo;
            wcar.AggiornaTitolo();
            wcar.ShowDialog();
            if (wcar.DialogResult == null || wcar.DialogResult == false) return null;
            Carteaddebito datiritorno = RicercaCarta(titolo);
            return datiritorno;
        }

        /// <summary>
        /// Chooses between two modes by title, compared case-insensitively with associazione. Any
        /// other title looks the code up only among the loaded ListaCarte and refreshes its
        /// residual. The associazione mode reads the card from the provider by code, asks for
        /// confirmation, binds it to DestinatarioEsterno (which must be set) and regroups that
        /// recipient's cards when there are more than one. A No answer or an unknown code returns
        /// null.
        /// </summary>
        private Carteaddebito RicercaCarta(string titolo)
        {
            string codicecarta = CartaCodice;
            if (string.IsNullOrEmpty(codicecarta)) return null;
            Carteaddebito datiritorno;
            if (titolo.ToLower() != "associazione")
            {
                datiritorno = ListaCarte.FirstOrDefault(x => x.Codice == codicecarta);
                if (datiritorno != null) datiritorno.CreditoResiduo = provider.AggiornaResiduo(datiritorno);
            }
            else
            {
                datiritorno = provider.LeggiCarta(codicecarta);
                if (datiritorno != null)
                {
                    MessageBoxResult dr = MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio,
                                   MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                    if (dr == MessageBoxResult.No)
                    {
                        datiritorno = null;
                    }
                    else
                    {
                        provider.AssociaCarta(datiritorno, DestinatarioEsterno.Id);
                        ListaCarte = provider.CaricaCarteAttive(DatiGeneraliHotel.DataLavoro, DestinatarioEsterno);
                        if (ListaCarte.Count() > 1) provider.RegistraRaggruppamentoCarte(ListaCarte);
                    }
                }
            }
            return datiritorno;
        }

        internal bool ControlloAltraAttivazione(string codicecarta)
        {
            return provider.ControlloAltraAttivazione(codicecarta);
        }

        /// <summary>
        /// Resets the report form before showing it: both dates become the work date and each list
        /// goes to its first entry (CASSA for the print type, T for the filters), so earlier
        /// choices do not carry over. After confirmation, the print type chooses the query and the
        /// report file, and each branch passes a single Intestazione1 parameter holding the date
        /// range.
        /// </summary>
        internal void Rendiconti()
        {
            DataInizio = DatiGeneraliHotel.DataLavoro;
            DataFine = DatiGeneraliHotel.DataLavoro;
            TipoStampa = ListaTipiStampa.First();
            TipoCartaFiltro = ListaTipiCarteFiltro.First();
            TipoStatoFiltro = ListaTipiStatoFiltro.First();
            TipoUtilizzatoreFiltro = ListaTipiUtilizzatoriFiltro.First();
            CartaFiltro = string.Empty;
            WPFCarteAddebitoRendiconti wc = new WPFCarteAddebitoRendiconti(this);
            wc.ShowDialog();
            if (wc.DialogResult == false || wc.DialogResult == null) return;
            List<ParametriReport> listaparametri;
            ParametriReport par;
            ElsatixRepo rep;

            List<object> source = new List<object>();
            switch (TipoStampa.Codice)
            {
                case "C":
                    // The cash report uses only the date range and ignores the card filters.
                    ObservableCollection<CarteCassa> dscassa = provider.CaricaCarteRendicontoCassa(DataInizio, DataFine);
                    listaparametri = new List<ParametriReport>();
                    par = new ParametriReport();
                    par.Nome = "Intestazione1";
                    par.Valore = "Rendiconto di cassa carte addebito dal " + DataInizio.ToShortDateString()
                        + " al " + DataFine.ToShortDateString();
                    listaparametri.Add(par);
                    source.Add(dscassa);

                    rep = new ElsatixRepo("CarteAddebito", source, "RendicontoCassa.rdlc", listaparametri, true);
                    rep.ShowDialog();
                    break;
                case "S":
                    // The summary and analytic reports pass all four filter values, including
                    // unchanged T codes.
                    ObservableCollection<Carteaddebito> ds = provider.CaricaCarteRendicontoSintetico(DataInizio, DataFine, TipoCartaFiltro.Codice,
                        TipoStatoFiltro.Codice, CartaFiltro, TipoUtilizzatoreFiltro.Codice);
                    listaparametri = new List<ParametriReport>();
                    par = new ParametriReport();
                    par.Nome = "Intestazione1";
                    par.Valore = "Rendiconto sintetico carte addebito emesse dal " + DataInizio.ToShortDateString()
                        + " al " + DataFine.ToShortDateString();
                    listaparametri.Add(par);
                    source.Add(ds);

                    rep = new ElsatixRepo("CarteAddebito", source, "RendicontoSintetico.rdlc", listaparametri, true);
                    rep.ShowDialog();
                    break;
                case "D":
                    ObservableCollection<Cassa> dratm1 = new ObservableCollection<Cassa>();
                    // The analytic query also returns cash movements through the out parameter.
                    // They are added as the second data source, after the cards, next to the
                    // subreport name RendicontoAnaliticoCassa.
                    ObservableCollection<Carteaddebito> ds2 = provider.CaricaCarteRendicontoAnalitico(
                        DataInizio, DataFine, TipoCartaFiltro.Codice, TipoStatoFiltro.Codice, CartaFiltro,
                        TipoUtilizzatoreFiltro.Codice, out dratm1);
                    listaparametri = new List<ParametriReport>();
                    par = new ParametriReport();
                    par.Nome = "Intestazione1";
                    par.Valore = "Rendiconto analitico carte addebito emesse dal " + DataInizio.ToShortDateString()
                        + " al " + DataFine.ToShortDateString();
                    listaparametri.Add(par);
                    source.Add(ds2);
                    source.Add(dratm1);
                    ObservableCollection<object> listasubreport = new ObservableCollection<object>();
                    listasubreport.Add("RendicontoAnaliticoCassa");
                    rep = new ElsatixRepo("CarteAddebito", source, "RendicontoAnalitico.rdlc", listaparametri, true, listasubreport);
                    rep.ShowDialog();
                    break;
            }
        }

        /// <summary>
        /// Loads the recipients of StrutturaFiltro as of the work date and splits them. Entries
        /// with an empty or null Camera become ListaEntita, sorted by Descrizione. Guests are
        /// listed later, one room at a time, by CaricaOspiti. Clearing DestinatarioCorrente does
        /// not rebuild the QR image, because the setter skips null.
        /// </summary>
        internal void CaricaDestinatari()
        {
            ListaDestinatari = provider.CaricaDestinatari(StrutturaFiltro, DatiGeneraliHotel.DataLavoro);
            ListaEntita = new ObservableCollection<Destinatari>(ListaDestinatari.Where(x => string.IsNullOrEmpty(x.Camera)).OrderBy(o => o.Descrizione));
            ListaOspiti = null;
            DestinatarioCorrente = null;
        }

        /// <summary>
        /// Matches CameraFiltro exactly. It makes the first guest of the room both the current
        /// recipient and OspiteFiltro, and clears EntitaFiltro. If no guest matches, the previous
        /// selection stays.
        /// </summary>
        internal void CaricaOspiti()
        {
            ListaOspiti = new ObservableCollection<Destinatari>(ListaDestinatari.Where(x => x.Camera == CameraFiltro));
            if (ListaOspiti.Count() != 0)
            {
                DestinatarioCorrente = ListaOspiti.First();
                OspiteFiltro = destinatariocorrente;
                EntitaFiltro = null;
            }
        }

        /// <summary>
        /// Makes sure the card code follows the chosen recipient, then renders it as a QR image. An
        /// empty code takes the recipient's Id. A positive numeric code that matches the Id of
        /// another listed recipient is replaced by the current recipient's Id. Example: code 15, a
        /// recipient 15 in the list, and current recipient 22 give code 22. A non-numeric code, or
        /// a numeric one not in the list, is kept.
        /// </summary>
        private void CaricaQRCode()
        {
            if (String.IsNullOrEmpty(ItemCorrente.Codice)) ItemCorrente.Codice = DestinatarioCorrente.Id.ToString();
            int iddestinatario = 0;
            int.TryParse(ItemCorrente.Codice, out iddestinatario);
            if (iddestinatario > 0)
            {
                if (ListaDestinatari.FirstOrDefault(z => z.Id == iddestinatario) != null)
                {
                    if (DestinatarioCorrente.Id != iddestinatario) ItemCorrente.Codice = DestinatarioCorrente.Id.ToString();
                }
            }
            // The bitmap is saved as PNG bytes and loaded into a WPF BitmapImage. OnLoad reads the
            // whole stream during EndInit, so the stream can be disposed afterwards, and Freeze
            // lets other threads use the image.
            System.Drawing.Bitmap bitmap = Libreria.QRCode.GeneraImmagine(ItemCorrente.Codice);
            System.IO.MemoryStream ms = new System.IO.MemoryStream();
            bitmap.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
            byte[] imgbytes = ms.ToArray();
            BitmapImage imag = new BitmapImage();
            using (System.IO.MemoryStream imgstream = new System.IO.MemoryStream(imgbytes))
            {
                imgstream.Position = 0;
                imag.BeginInit();
                imag.CreateOptions = BitmapCreateOptions.PreservePixelFormat;
                imag.CacheOption = BitmapCacheOption.OnLoad;
                imag.UriSource = null;
                imag.StreamSource = imgstream;
                imag.EndInit();
            }
            imag.Freeze();
            QRCode = imag;
        }

        //Stampa
        private bool CanStampaQRCode()
        {
            // The print, email and WhatsApp commands are all enabled only while the current card
            // has a code.
            if (String.IsNullOrEmpty(ItemCorrente.Codice)) return false;
            return true;
        }
        /// <summary>
        /// Counts the extra copies that StampaDocumentoQRCode has already printed.
        /// </summary>
        public int numerocopieqrcode { get; set; }
        /// <summary>
        /// Asks for a printer and a copy count, and prints nothing if the window is cancelled.
        /// </summary>
        private void StampaQRCode()
        {
            LibreriaStampe.WPFSelezioneStampante wc = new LibreriaStampe.WPFSelezioneStampante();
            wc.ShowDialog();
            if (wc.DialogResult == null || wc.DialogResult == false) return;
            StampaDocumentoQRCode(wc.NomeStampante, wc.NumeroCopie);
        }

        /// <summary>
        /// Prints one page per call and calls itself for further copies. Example with the counter
        /// at 0 and 3 copies: print, 0&lt;2 so the counter becomes 1 and it recurses; print, 1&lt;2
        /// so the counter becomes 2 and it recurses; print, then 2&lt;2 stops it, for three pages.
        /// The byte cast keeps only the low eight bits of the count, so a request for 258 acts as
        /// 2.
        /// </summary>
        private void StampaDocumentoQRCode(string nomestampante, int numerocopierichieste)
        {
            // Setting up a print job using pdoc PrintDocument class
            System.Drawing.Printing.PrintDocument pdoc = new System.Drawing.Printing.PrintDocument();
            // Creating the objects for setting the printer
            System.Windows.Forms.PrintDialog PrintDialog1 = new System.Windows.Forms.PrintDialog();
            System.Drawing.Printing.PrinterSettings ps = new System.Drawing.Printing.PrinterSettings();

            // Setting printer with objects on the printer dialog
            PrintDialog1.Document = pdoc;
            // pdoc_PrintPage draws the content, and PrinterName routes the job to the printer
            // chosen in the selection window.
            pdoc.PrintPage += new System.Drawing.Printing.PrintPageEventHandler(pdoc_PrintPage);
            pdoc.PrinterSettings.PrinterName = nomestampante;
            pdoc.Print();
            if ((byte)numerocopierichieste > 1)
            {
                // numerocopieqrcode is never reset here, so bridator value carries over from one print
                // request to the next.
                if (numerocopieqrcode < ((byte)numerocopierichieste - 1))
                {
                    numerocopieqrcode = numerocopieqrcode + 1;
                    StampaDocumentoQRCode(nomestampante, numerocopierichieste);
                }
            }
        }

        /// <summary>
        /// Layout in page units from the top: header at 40 (the label at x 0, the code at x 90), a
        /// separator at 60, a 150 by 150 QR square from 80, a separator at 250, the current time at
        /// 270, an empty string at 290 and a dot at 310. The code and image are taken from
        /// ItemCorrente at print time.
        /// </summary>
        private void pdoc_PrintPage(System.Object sender, System.Drawing.Printing.PrintPageEventArgs e)
        {
            System.Drawing.SolidBrush myBrush = new System.Drawing.SolidBrush(System.Drawing.Color.Black);
            System.Drawing.Font myFont = new System.Drawing.Font("Arial", 10f);
            System.Drawing.Graphics g = e.Graphics;

            string separatore = new string('-', 30);
            float linesPerPage = myFont.GetHeight();

            int topPos = 40;

            //Intestazione
            g.DrawString("CARTA", myFont, myBrush, 0, topPos);
            g.DrawString(ItemCorrente.Codice, myFont, myBrush, 90, topPos);
            topPos = topPos + 20;
            g.DrawString(separatore, myFont, myBrush, 0, topPos);
            topPos = topPos + 20;

            //QRCode
            System.Drawing.Rectangle rect = new System.Drawing.Rectangle(0, topPos, 150, 150);
            System.Drawing.Bitmap img = Libreria.QRCode.GeneraImmagine(ItemCorrente.Codice);
            g.DrawImage(img, rect);
            topPos = topPos + 170;
            g.DrawString(separatore, myFont, myBrush, 0, topPos);
            topPos = topPos + 20;
            g.DrawString(DateTime.Now.ToString(), myFont, myBrush, 0, topPos);
            topPos = topPos + 20;
            g.DrawString("", myFont, myBrush, 0, topPos);
            topPos = topPos + 20;
            g.DrawString(".", myFont, myBrush, 0, topPos);

        }

        private bool CanEmailQRCode()
        {
            if (String.IsNullOrEmpty(ItemCorrente.Codice)) return false;
            return true;
        }

        /// <summary>
        /// Picks a sending account, lets the operator confirm the account and the recipient
        /// address, stores the address on the recipient's record if it had none, and mails the QR
        /// image. The account list is read once and then reused on later calls.
        /// </summary>
        private void EmailQRCode()
        {
            if (ListaAccount == null) ListaAccount = Libreria.Email.LeggiAccounts();
            string emailtecnico = Libreria.Email.LeggiEmailTecnico();
            // Account choice in order: the account whose address matches the technician email,
            // ignoring case; then the one marked Predefinito; then the first in the list.
            if (!String.IsNullOrEmpty(emailtecnico)) AccountSelezionato = ListaAccount.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == emailtecnico.ToLower());
            if (AccountSelezionato == null) AccountSelezionato = ListaAccount.FirstOrDefault(x => x.Predefinito != null && x.Predefinito.Value == true);
            if (AccountSelezionato == null) AccountSelezionato = ListaAccount.FirstOrDefault();
            Destinatario = String.Empty;
            if (!String.IsNullOrEmpty(DestinatarioCorrente.IndirizzoEmail)) Destinatario = DestinatarioCorrente.IndirizzoEmail;
            WPFCarteAddebitoQRCodeEmail wc = new WPFCarteAddebitoQRCodeEmail(this);
            wc.ShowDialog();
            if (wc.DialogResult == null || wc.DialogResult == false) return;
            // Sends nothing when no account is selected or the recipient address is empty, even
            // after the dialog was confirmed.
            if (AccountSelezionato == null || String.IsNullOrEmpty(Destinatario)) return;
            // If the recipient had no email, the address typed in the dialog is saved through its
            // IdAnagrafica.
            if (String.IsNullOrEmpty(DestinatarioCorrente.IndirizzoEmail)) provider.DestinatarioAggiornaEmail((int)DestinatarioCorrente.IdAnagrafica, Destinatario);

            //Immagine
            System.Drawing.Bitmap bitmap = Libreria.QRCode.GeneraImmagine(ItemCorrente.Codice);
            // The QR image goes as PNG bytes in a linked resource of an HTML message.
            System.IO.MemoryStream ms = new System.IO.MemoryStream();
            bitmap.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
            byte[] imgbytes = ms.ToArray();

            Libreria.EmailMailKit.DatiEmail dati = new Libreria.EmailMailKit.DatiEmail();
            dati.emailmittente = AccountSelezionato.IndirizzoEmail;
            dati.ServerSMTP = AccountSelezionato.ServerSMTP;
            dati.PortaSMTP = AccountSelezionato.PortaSMTP;
            dati.Username = AccountSelezionato.Username;
            dati.Password = AccountSelezionato.Password;
            dati.swConfermaRicezione = AccountSelezionato.swConfermaRicezione;
            dati.swCCStesso = AccountSelezionato.swCCStesso;
            dati.swConfermaRicezione = AccountSelezionato.swConfermaRicezione;
            dati.swSSL = AccountSelezionato.swSSL;

            // There is exactly one recipient: the address confirmed in the dialog.
            dati.listadestinatari = new string[1]; dati.listadestinatari[0] = destinatario;
            dati.oggetto = "Carta " + ItemCorrente.Codice;

            dati.swHtml = true;
            dati.swLinkedResources = true;
            dati.LinkedResourcesListaByte = imgbytes;

            // EmailSent returns an error text, and an empty or null result is treated as success.
            string emailinviata = Libreria.EmailMailKit.EmailSent(dati);
            if (!String.IsNullOrEmpty(emailinviata)) MessageBox.Show(emailinviata); else MessageBox.Show("Email inviata con successo");
        }

        private bool CanWhatsAppQRCode()
        {
            if (String.IsNullOrEmpty(ItemCorrente.Codice)) return false;
            // WhatsApp also needs a Twilio account SID on the selected structure.
            if (String.IsNullOrEmpty(StrutturaFiltro.TwilioAccountSid)) return false;
            return true;
        }

        /// <summary>
        /// Sends the QR image over WhatsApp through Twilio. The operator confirms the mobile
        /// number, which is stored on the recipient when missing. The image is written to a temp
        /// file, uploaded by FTP, sent as a media URL and then deleted both locally and remotely.
        /// </summary>
        private void WhatsAppQRCode()
        {
            Destinatario = String.Empty;
            if (!String.IsNullOrEmpty(DestinatarioCorrente.NumeroCellulare)) Destinatario = DestinatarioCorrente.NumeroCellulare;

            WPFCarteAddebitoQRCodeWhatsApp wc = new WPFCarteAddebitoQRCodeWhatsApp(this);
            wc.ShowDialog();
            if (wc.DialogResult == null || wc.DialogResult == false) return;
            if (String.IsNullOrEmpty(DestinatarioCorrente.NumeroCellulare))
            {
                provider.DestinatarioAggiornaNumeroCellulare((int)DestinatarioCorrente.IdAnagrafica, Destinatario);
                DestinatarioCorrente.NumeroCellulare = Destinatario;
            }

            // The Twilio SID, token and sender number belong to each structure and are read from
            // StrutturaFiltro.
            string accntSid = StrutturaFiltro.TwilioAccountSid;
            string authToken = StrutturaFiltro.TwilioAuthToken;
            TwilioClient.Init(accntSid, authToken);

            // The PNG is named after the card code in the temp folder, and an older file with the
            // same name is deleted first.
            string filenomepng = ItemCorrente.Codice.ToString() + ".png";
            string filequrcodeimage = System.IO.Path.GetTempPath() + filenomepng;

            if (System.IO.File.Exists(filequrcodeimage)) System.IO.File.Delete(filequrcodeimage);
            Libreria.QRCode.GeneraImmagine(ItemCorrente.Codice, filequrcodeimage);
            Libreria.GestioneFtp gestioneftp = new Libreria.GestioneFtp();
            // Twilio receives the image by URL, so the file is uploaded to a folder named after
            // InfoGlobali.LicenzaUso. The address built next points to that same folder and file
            // name.
            bool inviofile = gestioneftp.InvioFtp(@"twilio\" + InfoGlobali.LicenzaUso, filequrcodeimage, filenomepng);

            List<Uri> mediaurl = new[]
            {
                new Uri("https://www.zalnevex.com/twilio/" + InfoGlobali.LicenzaUso + "/" + filenomepng)
            }.ToList();
            // The whatsapp: prefix on both numbers sends the message over WhatsApp, and the body
            // carries the card code.
            var message = MessageResource.Create(
                from: new Twilio.Types.PhoneNumber("whatsapp:" + StrutturaFiltro.TwilioTelefono),
                to: new Twilio.Types.PhoneNumber("whatsapp:" + Destinatario),
                body: "Carta " + ItemCorrente.Codice,
                mediaUrl: mediaurl
            );
            // The local file and the uploaded copy are both deleted as soon as Create returns.
            if (System.IO.File.Exists(filequrcodeimage)) System.IO.File.Delete(filequrcodeimage);
            bool cancellazioneftp = gestioneftp.CancellaFtp(@"twilio\" + InfoGlobali.LicenzaUso, filenomepng);
            gestioneftp = null;
        }

        /// <summary>
        /// Only with module 87 active, waits for a card on the first PC/SC reader and hands it to
        /// ReadCard. If no reader is found, it shows a message and returns. Otherwise it blocks
        /// until the read finishes or the card is removed, then refreshes the code in the search
        /// window that CercaCarta opened.
        /// </summary>
        internal void LetturaCarta(string titolo)

        {
            if (Libreria.Varie.controlloattivazionemodulo(87, DatiGeneraliHotel.DataLavoro) == true)
            {
                IContextFactory contextFactory = ContextFactory.Instance;
                ISCardContext context = contextFactory.Establish(SCardScope.System);
                string[] readers = context.GetReaders();
                if (readers.Length == 0)
                {
                    MessageBox.Show("Nessun lettore NFC trovato.", "NFC", MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }

                MessageBox.Show("Avvicinare carta al lettore", "NFC", MessageBoxButton.OK, MessageBoxImage.Asterisk);
                // Use the first reader.
                string readerName = readers[0];
                IMonitorFactory monitorFactory = MonitorFactory.Instance;
                ISCardMonitor monitor = monitorFactory.Create(SCardScope.System);
                // ReadCard runs on every card insertion on this reader.
                monitor.CardInserted += (sender, eventArgs) =>
                    ReadCard(context, readerName);
                // Assigning through the property also attaches CardRemoved, which clears
                // swLetturaCarta.
                Monitor = monitor;
                monitor.Start(readerName);
                // The loop spins until swLetturaCarta is cleared, either by ReadCard after a
                // successful read or by removing the card. A read that fails keeps the loop
                // running until the card is removed.
                swLetturaCarta = true;
                while (swLetturaCarta)
                {
                }
                wcar.AggiornaCodice();
            }
        }

        /// <summary>
        /// Each assignment of a non-null monitor attaches Monitor_CardRemoved to it.
        /// </summary>
        public ISCardMonitor Monitor
        {
            get
            {
                return monitor;
            }
            set
            {
                monitor = value;
                if (monitor != null) monitor.CardRemoved += new CardRemovedEvent(Monitor_CardRemoved);
            }
        }

        /// <summary>
        /// True while LetturaCarta is waiting. ReadCard and Monitor_CardRemoved set it to false.
        /// </summary>
        public bool swLetturaCarta { get; set; }
        private ISCardMonitor monitor;

        private void Monitor_CardRemoved(object sender, CardStatusEventArgs e)
        {
            swLetturaCarta = false;
        }

        /// <summary>
        /// The search window opened by CercaCarta. LetturaCarta and ReadCard write to it, so
        /// CercaCarta must have run first.
        /// </summary>
        private WPFCarteAddebitoRicerca wcar;
        /// <summary>
        /// Connects to the reader in shared mode and sends three commands in order. Each reply must
        /// end in the status bytes 90 00; any other reply shows that step's error and stops without
        /// clearing swLetturaCarta. After a successful read, the card code is stored and looked up.
        /// </summary>
        private void ReadCard(ISCardContext context, string readerName)
        {
            using (ICardReader reader = context.ConnectReader(readerName, SCardShareMode.Shared, SCardProtocol.Any))
            {
                byte[] SELECT = ConvertHexStringToByteArray("FF82000006FFFFFFFFFFFF");
                SCardPCI receivePci = new SCardPCI();
                IntPtr sendPci = SCardPCI.GetPci(reader.Protocol);
                byte[] receiveBuffer = new byte[2];
                int bytesReceived = reader.Transmit(sendPci, SELECT, 11, receivePci, receiveBuffer, receiveBuffer.Length);

                if (receiveBuffer.Length != 2 || receiveBuffer[0] != 0x90 || receiveBuffer[1] != 0x00)
                {
                    MessageBox.Show("Errore Load KEY card", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }

                byte[] AUTENTICATE1 = ConvertHexStringToByteArray("FF860000050100056000");
                bytesReceived = reader.Transmit(sendPci, AUTENTICATE1, 10, receivePci, receiveBuffer, receiveBuffer.Length);
                if (receiveBuffer.Length != 2 || receiveBuffer[0] != 0x90 || receiveBuffer[1] != 0x00)
                {
                    MessageBox.Show("Errore Authenticate KEY card", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }

                byte[] READBINARYUID = ConvertHexStringToByteArray("FFB0000510");

                // The read reply is 18 bytes: 16 data bytes followed by the two status bytes
                // checked at positions 16 and 17.
                byte[] readidbuffer = new byte[18];
                bytesReceived = reader.Transmit(sendPci, READBINARYUID, 5, receivePci, readidbuffer, readidbuffer.Length);
                if (readidbuffer.Length != 18 || readidbuffer[16] != 0x90 || readidbuffer[17] != 0x00)
                {
                    MessageBox.Show("Errore Read Binary card", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                // The 16 data bytes are decoded as UTF-8 and trimmed into the card code, which is
                // written both to the search window and to CartaCodice.
                wcar.CodiceCarta = Encoding.UTF8.GetString(readidbuffer, 0, readidbuffer.Length - 2).Trim();
                CartaCodice = Encoding.UTF8.GetString(readidbuffer, 0, readidbuffer.Length - 2).Trim();
                // Clearing the flag ends the wait loop in LetturaCarta.
                swLetturaCarta = false;
                // The lookup mode follows the search window's title. If the card found has a room,
                // that room and its guests are selected.
                Carteaddebito key = RicercaCarta(wcar.Titolo);
                if (key != null && !String.IsNullOrEmpty(key.Camera))
                {
                    CameraFiltro = key.Camera;
                    CaricaOspiti();
                }
            }
        }

        /// <summary>
        /// Turns each pair of hex digits into one byte, so 0A1F gives 0x0A, 0x1F. An odd length
        /// throws ArgumentException, and a pair that is not hex makes byte.Parse throw.
        /// </summary>
        public byte[] ConvertHexStringToByteArray(string hexString)
        {
            if (hexString.Length % 2 != 0)
            {
                throw new ArgumentException(string.Format(System.Globalization.CultureInfo.InvariantCulture,
                                                          "The binary key cannot have an odd number of digits: {0}",
                                                          hexString));
            }
            byte[] HexAsBytes = new byte[hexString.Length / 2];
            for (int index = 0; index < HexAsBytes.Length; index++)
            {
                string byteValue = hexString.Substring(index * 2, 2);
                HexAsBytes[index] = byte.Parse(byteValue, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture);
            }
            return HexAsBytes;
        }

        /// <summary>
        /// Looks the card up by the current recipient's Id, so DestinatarioCorrente must be set.
        /// </summary>
        internal string LeggiCarta()
        {
            return provider.LeggiCarta(DestinatarioCorrente.Id);
        }


        #endregion
    }
}
