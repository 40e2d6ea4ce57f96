/*
 * Backs a WPF page that keeps a list of published update records and also drives pages for
 * notifications, newsletters and FAQs. The host calls CreaPannelloFTPAggiornamenti first, because
 * every method that enables, disables or highlights panel buttons walks Pannello.Children. Saving
 * an update through AggiornaAggiornamenti then takes one of two paths. One builds and uploads a
 * release package through PreparaAggiornamento and LeggiTS. The other publishes the package,
 * migrates the demo databases, writes release rows for every client licence and sends a
 * notification. Many steps switch the shared InfoGlobali settings (database, shared folder, SQL
 * instance) and set them back afterwards, so the order of those assignments matters.
 */
using Controlli;
using Controlli.Command;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Text;
using System.IO;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Xml;
using System.Xml.Serialization;
using FTPAggiornamenti.DataAccess;
using FTPAggiornamenti.Model;
using GestioneCopie.DataAccess;
using GestioneCopie.VVModel;
using Libreria.GestioneTabelle;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Main;
using Aggiornamenti = Libreria.Aggiornamenti;

namespace FTPAggiornamenti.VVModel
{
    public partial class FTPAggiornamentiVVM : ZENRELORModel
    {
        #region Dichiarazioni

        /// <summary>
        /// Stack of sub-pages handed to InfoPage.VediPage and InfoPage.EsciPage to open and leave
        /// the editor and list pages. This class never assigns it, so it has to be set before any
        /// page is opened.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Set once in the constructor; every load, save and delete of records, FAQs, products and
        /// clients goes through it.
        /// </summary>
        private FTPAggiornamentiProvider provider;

        private DateTime datainizio = new DateTime();

        private string m_username = "operatore";

        /// <summary>
        /// Holds the panel-selection buttons. It is assigned only by CreaPannelloFTPAggiornamenti,
        /// and AbilitaDisabilitaBottoniPannello and btn_Click dereference it.
        /// </summary>
        public Controlli.StackPanel Pannello { get; set; }
        /// <summary>
        /// Text of the panel button last clicked, starting as "Aggiornamenti"; RichiamoPannello
        /// switches on this exact text.
        /// </summary>
        private string PannelloAttivo { get; set; }
        /// <summary>
        /// Shared by all the panel buttons. It opens the page chosen by PannelloAttivo, which
        /// btn_Click sets from the pressed button.
        /// </summary>
        public DelegateCommand PannelloCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        #region libreria
        /// <summary>
        /// Stops the main window timer only outside debug mode, matching the constructor that
        /// starts it under the same condition, then closes the page registered under this key.
        /// </summary>
        private void ChiudiPage()
        {
            if (!InfoGlobali.ModalitaDebug)
            {
                Main.MainWindow.AttivaDisattivaTimer(false);
            }
            InfoGlobali.ChiudiPagina("FTPAggiornamenti");
        }

        /// <summary>
        /// Re-enables the panel buttons that the editor and FAQ methods disable, then leaves the
        /// current sub-page through ListaUC; every update path ends here.
        /// </summary>
        public void Esci()
        {
            AbilitaDisabilitaBottoniPannello(true);
            InfoPage.EsciPage(ListaUC);
        }


        #endregion libreria
        #region Aggiornamenti

        private bool swaggiornafiles;
        /// <summary>
        /// Chooses the build path in AggiornaAggiornamenti (PreparaAggiornamento with "NEW"). It
        /// cannot be combined with swAggiornaTabellaWeb.
        /// </summary>
        public bool swAggiornaFiles
        {
            get { return swaggiornafiles; }
            set
            {
                swaggiornafiles = value;
                OnPropertyChanged("swAggiornaFiles");
            }
        }

        private bool swaggiornatabellaweb;
        /// <summary>
        /// Chooses the publication path in AggiornaAggiornamenti; when both flags are false, saving
        /// only stores the record.
        /// </summary>
        public bool swAggiornaTabellaWeb
        {
            get { return swaggiornatabellaweb; }
            set
            {
                swaggiornatabellaweb = value;
                OnPropertyChanged("swAggiornaTabellaWeb");
            }
        }

        public DelegateCommand NuovoSezioniCommand { get; private set; }
        public DelegateCommand AggiornaSezioniCommand { get; private set; }
        public DelegateCommand CancellaSezioniCommand { get; private set; }

        public DelegateCommand NuovoAggiornamentiCommand { get; private set; }
        public DelegateCommand AggiornaAggiornamentiCommand { get; private set; }
        public DelegateCommand CancellaAggiornamentiCommand { get; private set; }


        ObservableCollection<FTPAggiornamenti.Model.Scadenze> lFTPScadenze;
        public ObservableCollection<FTPAggiornamenti.Model.Scadenze> LFTPScadenze
        {
            get { return lFTPScadenze; }
            set
            {
                lFTPScadenze = value;
                OnPropertyChanged("LFTPScadenze");
            }
        }

        private Scadenze scadenzacorrente;
        public Scadenze ScadenzaCorrente
        {
            get { return scadenzacorrente; }
            set
            {
                scadenzacorrente = value;
                OnPropertyChanged("ScadenzaCorrente");
            }
        }

        private DateTime? dalladatascadenze;
        public DateTime? DallaDataScadenze
        {
            get { return dalladatascadenze; }
            set
            {
                dalladatascadenze = value;
                OnPropertyChanged("DallaDataScadenze");
            }
        }

        private DateTime? alladatascadenze;
        public DateTime? AllaDataScadenze
        {
            get { return alladatascadenze; }
            set
            {
                alladatascadenze = value;
                OnPropertyChanged("AllaDataScadenze");
            }
        }

        private Contratto contrattofiltro;
        public Contratto ContrattoFiltro
        {
            get { return contrattofiltro; }
            set
            {
                contrattofiltro = value;
                OnPropertyChanged("ContrattoFiltro");
            }
        }

        private ObservableCollection<Contratto> contratti;
        public ObservableCollection<Contratto> Contratti
        {
            get { return contratti; }
            set
            {
                contratti = value;
                OnPropertyChanged("Contratti");
            }
        }

        private string licenzausonotifica;
        public string LicenzaUsoNotifica
        {
            get { return licenzausonotifica; }
            set
            {
                licenzausonotifica = value;
                OnPropertyChanged("LicenzaUsoNotifica");
            }
        }

        private LibreriaWS.WSAttivazioni.Notifiche notificacorrente;
        public LibreriaWS.WSAttivazioni.Notifiche NotificaCorrente
        {
            get { return notificacorrente; }
            set
            {
                notificacorrente = value;
                OnPropertyChanged("NotificaCorrente");
            }
        }

        private string descrizftpaggiornamentifiltro;
        /// <summary>
        /// Filter text for the update list; setting it also (re)installs the filter predicate on
        /// the view.
        /// </summary>
        public string DescrizFTPAggiornamentiFiltro

        {

            get { return descrizftpaggiornamentifiltro; }
            set
            {
                descrizftpaggiornamentifiltro = value;
                // Assigning Filter makes the view re-evaluate every item. The view only exists
                // after CaricaDatiAggiornamenti has run, so the text must not be set before that.
                LFTPAggiornamentiView.Filter = LFTPAggiornamentiFiltroDati;
                OnPropertyChanged("DescrizFTPAggiornamentiFiltro");
            }
        }

        private FTPAggiornamenti.Model.FTPAggiornamenti ftpaggiornamentocorrente;
        public FTPAggiornamenti.Model.FTPAggiornamenti FTPAggiornamentoCorrente
        {
            get { return ftpaggiornamentocorrente; }
            set
            {
                ftpaggiornamentocorrente = value;
                OnPropertyChanged("FTPAggiornamentoCorrente");
            }
        }

        private ObservableCollection<FTPAggiornamenti.Model.FTPAggiornamenti> lftpaggiornamenti;
        public ObservableCollection<FTPAggiornamenti.Model.FTPAggiornamenti> LFTPAggiornamenti
        {
            get { return lftpaggiornamenti; }
            set
            {
                lftpaggiornamenti = value;
                OnPropertyChanged("LFTPAggiornamenti");
            }
        }
        /// <summary>
        /// Default collection view over LFTPAggiornamenti, rebuilt on each load; a new collection
        /// gets a fresh view with no filter until the filter text is set again.
        /// </summary>
        public ICollectionView LFTPAggiornamentiView;


        private ObservableCollection<Tabelle> listaaree;
        /// <summary>
        /// Fixed set of four FAQ areas, each with a one-letter code. A FAQ stores its areas as the
        /// concatenation of the selected codes, so codes must stay single characters and unique.
        /// </summary>
        public ObservableCollection<Tabelle> ListaAree
        {
            get { return listaaree; }
            set
            {
                listaaree = value;
                OnPropertyChanged("ListaAree");
            }
        }

        private FTPAggiornamenti.Model.Ftpfaq faqcorrente;
        public FTPAggiornamenti.Model.Ftpfaq FaqCorrente
        {
            get { return faqcorrente; }
            set
            {
                faqcorrente = value;
                OnPropertyChanged("FaqCorrente");
            }
        }

        private bool abilitafaq;
        /// <summary>
        /// True while a FAQ is being created or edited; AggiornaFaq and CancellaFaq set it back to
        /// false.
        /// </summary>
        public bool AbilitaFaq
        {
            get { return abilitafaq; }
            set
            {
                abilitafaq = value;
                OnPropertyChanged("AbilitaFaq");
            }
        }

        private ObservableCollection<FTPAggiornamenti.Model.Ftpfaq> lftpfaq;
        public ObservableCollection<FTPAggiornamenti.Model.Ftpfaq> LFTPFaq
        {
            get { return lftpfaq; }
            set
            {
                lftpfaq = value;
                OnPropertyChanged("LFTPFaq");
            }
        }

        private ObservableCollection<Tabelle> listaprodotti;
        public ObservableCollection<Tabelle> ListaProdotti
        {
            get { return listaprodotti; }
            set
            {
                listaprodotti = value;
                OnPropertyChanged("ListaProdotti");
            }
        }

        private Tabelle prodottofiltro;
        /// <summary>
        /// Product chosen for notifications: when set and no licence is given, AggiornaNotifica
        /// sends only to the recipients the provider returns for this product; null sends to
        /// everyone.
        /// </summary>
        public Tabelle ProdottoFiltro
        {
            get { return prodottofiltro; }
            set
            {
                prodottofiltro = value;
                OnPropertyChanged("ProdottoFiltro");
            }
        }

        #endregion Aggiornamenti

        private Dati mieidati;
        private string[] lista3;
        private ObservableCollection<string> listamodifiche;
        private ObservableCollection<string> listadll;
        private int m_index { get; set; }
        private string stringapath;
        public Dati MieiDati
        {
            get { return mieidati; }
            set
            {
                mieidati = value;
                OnPropertyChanged("MieiDati");
            }
        }

        public string NomeSoluzione { get; set; }

        public string[] Lista3
        {
            get { return lista3; }
            set
            {
                lista3 = value;
                OnPropertyChanged("Lista3");
            }
        }

        public ObservableCollection<string> ListaModifiche
        {
            get { return listamodifiche; }
            set
            {
                listamodifiche = value;
                OnPropertyChanged("ListaModifiche");
            }
        }

        public ObservableCollection<string> ListaDll
        {
            get { return listadll; }
            set
            {
                listadll = value;
                OnPropertyChanged("ListaDll");
            }
        }

        public string StringaPath
        {
            get { return stringapath; }
            set
            {
                stringapath = value;
                OnPropertyChanged("StringaPath");
            }
        }

        #endregion Dichiarazioni

        #region Metodi

        #region Costruttore

        /// <summary>
        /// Wires the commands, fills the area and product lists and starts the main timer. Panel
        /// buttons are not created here; that waits for CreaPannelloFTPAggiornamenti.
        /// </summary>
        public FTPAggiornamentiVVM(FTPAggiornamentiProvider provider)
        {
            this.provider = provider;
            PannelloAttivo = "Aggiornamenti";
            // The command parameter is ignored and the command can always run; the target page
            // comes from PannelloAttivo instead.
            PannelloCommand = new DelegateCommand(o => RichiamoPannello(),
                                                                   (x) => (true));
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(),
                                                (x) => (true));
            EsciCommand = new DelegateCommand(o => Esci(),
                                                (x) => (true));

            //aree per filtri interni
            ListaAree = new ObservableCollection<Tabelle>();
            // Codes C, M, P and H are the characters ModificaFaq looks up one by one in a FAQ's
            // Aree string.
            ListaAree.Add(new Tabelle { Codice = "C", Descrizione = "Contabilità" });
            ListaAree.Add(new Tabelle { Codice = "M", Descrizione = "Magazzino" });
            ListaAree.Add(new Tabelle { Codice = "P", Descrizione = "Paghe" });
            ListaAree.Add(new Tabelle { Codice = "H", Descrizione = "Hotel" });

            //Prodotti
            ListaProdotti = provider.GetProdottiInterno();
            // Starts with no product selected, so a notification without a licence goes to all
            // clients until a product is picked.
            ProdottoFiltro = null;

            NuovoAggiornamentiCommand = new DelegateCommand(o => NuovoAggiornamenti(),
                                    (x) => (true));
            // Save and delete are enabled only through the can-execute checks below, which need a
            // current record (valid for save, already stored for delete).
            AggiornaAggiornamentiCommand = new DelegateCommand(o => AggiornaAggiornamenti(),
                                    (x) => (CanAggiornaAggiornamenti()));
            CancellaAggiornamentiCommand = new DelegateCommand(o => CancellaAggiornamenti(),
                                    (x) => (CanCancellaAggiornamenti()));

            // Timer started only outside debug mode; ChiudiPage stops it under the same condition.
            if (!InfoGlobali.ModalitaDebug)
            {
                Main.MainWindow.AttivaDisattivaTimer(true);
            }

        }

        #endregion Costruttore

        #region Aggiornamenti

        /// <summary>
        /// Replaces the whole list from the provider and rebinds the view to the new collection.
        /// Any filter set on the previous view does not carry over.
        /// </summary>
        public void CaricaDatiAggiornamenti()
        {
            LFTPAggiornamenti = provider.GetFTPAggiornamenti();
            LFTPAggiornamentiView = CollectionViewSource.GetDefaultView(LFTPAggiornamenti);
        }

        /// <summary>
        /// Predicate used by the view. It hides every item while the filter text is null, and uses
        /// a case-sensitive Contains, so "" shows all items and "Rel" matches "Release 5" but not
        /// "release 5".
        /// </summary>
        private bool LFTPAggiornamentiFiltroDati(object item)
        {
            FTPAggiornamenti.Model.FTPAggiornamenti ft = item as FTPAggiornamenti.Model.FTPAggiornamenti;

            if (ft == null || DescrizFTPAggiornamentiFiltro == null)
                return false;
            else
                return ft.Descrizione.Contains(DescrizFTPAggiornamentiFiltro);
        }

        /// <summary>
        /// Opens the edit page with the panel buttons disabled; FTPAggiornamentoCorrente must not
        /// be null here.
        /// </summary>
        public void VediPageAggiornamenti()
        {
            AbilitaDisabilitaBottoniPannello(false);
            // For a stored record (Id not 0) the form binds to the object returned by Clone()
            // instead of the one selected in the list; a new record is used as is.
            if (FTPAggiornamentoCorrente.Id != 0)
                FTPAggiornamentoCorrente = FTPAggiornamentoCorrente.Clone() as FTPAggiornamenti.Model.FTPAggiornamenti;

            InfoPage.VediPage<UCFTPAggiornamenti>(ListaUC, this);
        }

        /// <summary>
        /// Starts a blank record dated now and opens the same editor as an existing one, so save
        /// and delete go through the same commands.
        /// </summary>
        private void NuovoAggiornamenti()
        {
            AbilitaDisabilitaBottoniPannello(false);
            FTPAggiornamentoCorrente = new FTPAggiornamenti.Model.FTPAggiornamenti();
            FTPAggiornamentoCorrente.DataAggiornamento = DateTime.Now;
            VediPageAggiornamenti();
        }

        /// <summary>
        /// Saves the current record and then runs at most one of two follow-up paths, chosen by the
        /// two flags; with neither flag set, it just saves and leaves.
        /// </summary>
        private void AggiornaAggiornamenti()
        {
            // Both flags set is rejected before anything is saved, and the page stays open.
            if ((swAggiornaFiles) && (swAggiornaTabellaWeb))
            {
                MessageBox.Show("Selezionare solo una scelta!");
                return;
            }

            // The record is stored before either path, so the publication path can pass its Id to
            // RegistraAggiornamento and use its Release in file names.
            provider.AggiornaAggiornamenti(FTPAggiornamentoCorrente);

            if (swAggiornaFiles)
            {
                // Build path: packages and uploads the "NEW" variant of this release.
                PreparaAggiornamento("NEW");
            }

            if (swAggiornaTabellaWeb)
            {
                // Global flag that stays true for the whole publication, including the database
                // checks below; it is cleared at the end of the block.
                InfoGlobali.swPubblicazioneAggiornamento = true;
                provider.RegistraAggiornamento(FTPAggiornamentoCorrente.Id);
                // The release number is written as one line to a text file, which is then uploaded
                // to the updates area.
                string filePathRelease = @"\\fileserver.example\LAVORO\ZENRELOR.NET\SETUP\INSTALLCORE\release.txt";
                StreamWriter sw1 = new StreamWriter(filePathRelease);
                sw1.WriteLine(FTPAggiornamentoCorrente.Release);
                sw1.Flush();
                sw1.Close();
                GestioneFtp gf = new GestioneFtp();
                gf.InvioFtp("areaclienti/aggiornamenti", filePathRelease);
                // Same layout that PreparaAggiornamento produces (release folder, NEW subfolder,
                // release-named zip), so publication expects that build to have run for this
                // release.
                string pathZipRef = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\" + FTPAggiornamentoCorrente.Release + @"\NEW\" + FTPAggiornamentoCorrente.Release + ".zip";
                string pathDestinazione = @"\\fileserver.example\LAVORO\ZENRELOR.NET\SETUP\INSTALLCORE";
                // Unpacks the release package into the install folder.
                Libreria.Zip.UnZipFiles(pathZipRef, pathDestinazione, "", false);

                //svuoto bollettino, queries, eseguibili e dll
                if (MessageBox.Show("Svuoto bollettino, queries ed eseguibili?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    string pathBollVuoto = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\bollettinovuoto.XML";
                    string pathBoll = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\bollettino.XML";
                    // Overwrites the working bulletin with the empty template (overwrite is
                    // allowed).
                    File.Copy(pathBollVuoto, pathBoll, true);

                    // The database name loses its prefix and is lower-cased, so this call writes
                    // system.sql and the next writes db.sql. These are the files
                    // PreparaAggiornamento later reads as SYSTEM.SQL and db.SQL.
                    Creafilequery("ZENRELOR_System");
                    Creafilequery("ZENRELOR_DB");

                    Libreria.Varie.SvuotaCartella(@"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\Eseguibili");
                    Libreria.Varie.SvuotaCartella(@"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\DLL\NEW");
                }

                //Aggiorno DEBUG DB

                string dbprecedentetf = InfoGlobali.DatabaseCorrente;
                // Points the shared folder and SQL instance at the debug environment so the
                // database checks below run there; they are set back before the release table is
                // updated.
                InfoGlobali.NomeCartellaCondivisa = "DEBUG";
                InfoGlobali.NomeIstanzaSQL = "DEBUGCORE";

                // Each assignment selects one demo database, then runs the same schema check on
                // it; the order is DB, hotel, payroll and companies.
                InfoGlobali.DatabaseCorrente = "DB";
                Aggiornamenti.VerificaAggiornamentiDB();

                //HOTEL
                InfoGlobali.DatabaseCorrente = "HOTDEMO";
                Aggiornamenti.VerificaAggiornamentiDB();
                //PAGHE
                InfoGlobali.DatabaseCorrente = "PAGDEMO";
                Aggiornamenti.VerificaAggiornamentiDB();
                //AZIENDE
                InfoGlobali.DatabaseCorrente = "AZIDEMO";
                Aggiornamenti.VerificaAggiornamentiDB();

                // Only the database name is restored here; the folder and instance are switched
                // again further down.
                InfoGlobali.DatabaseCorrente = dbprecedentetf;

                //Instanzio il webservice di attivazioni
                WSAttivazioniSoapClient client = EndPoints.CreaIstanzaWSAttivazioni();

                //Aggiorniamo data notifiche
                int maverificanotifiche = client.GetUltimaNotifica();
                // Passes the latest notification value read from the activation service to
                // MainProvider.PutUltimaNotifica.
                Main.DataAccess.MainProvider.PutUltimaNotifica(maverificanotifiche);
                GestioneCopieProvider gcProvider = new GestioneCopieProvider();
                GestioneCopieVVM gcVVM = new GestioneCopieVVM(gcProvider);
                gcVVM.LicenzaUso = "9999"; // Per ZENRELOR
                // Runs the internal update for the fixed licence set on the line above.
                gcVVM.AggiornamentoInterno();

                // aggiorno la tabella RELEASEPRG
                InfoGlobali.NomeCartellaCondivisa = "ZENRELOR";
                InfoGlobali.NomeIstanzaSQL = "ZENRELOR";
                // Becomes true once at least one release row is inserted; only then is the
                // downloaded system script run.
                bool swaggiorna = false;
                // controllo se aggiungere il record per addetto 
                SqlConnection connection = new SqlConnection();
                // The server name comes from the current-user registry key, then the local-machine
                // key, then InfoGlobali.NomeServer, and is always used with the named instance
                // appended.
                connection.ConnectionString = "Server=" + (Regedit.LeggiChiave(Regedit.TipoRegistro.CurrentUser, Regedit.ChiaveRegistro(), "IndirizzoServerAggiornamenti") ?? Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, Regedit.ChiaveRegistro(), "IndirizzoServerAggiornamenti") ?? InfoGlobali.NomeServer) + "\\ZENRELOR;Database=ZENRELOR_System;User ID=utente_db;Password=<password>;Trusted_Connection=False;";
                connection.Open();

                SqlCommand sqlcmd = new SqlCommand();
                sqlcmd.CommandText = "select LicenzaUso, RagionprineVane From cliente";
                sqlcmd.Connection = connection;
                // The licence of every client is read first and the reader is closed before the
                // loop, because a connection can have only one open reader at a time unless
                // multiple active result sets are enabled.
                SqlDataReader sqldatareader = sqlcmd.ExecuteReader();
                List<int> lista = new List<int>();
                while (sqldatareader.Read())
                {
                    int licenzauso = Convert.ToInt32(sqldatareader[0]);
                    lista.Add(licenzauso);
                }
                sqldatareader.Close();


                // For each licence, a row is inserted only when none exists yet for this version
                // with no Username, so running publication twice adds nothing. For example,
                // licences 10 and 20 with a row already stored for 10 give one insert, for 20.
                foreach (int licenzauso in lista)
                {
                    SqlCommand sqlcmdRel = new SqlCommand();
                    sqlcmdRel.CommandText = "select * From releaseprg where versione = @versione and LicenzaUso = @licenzauso and Username is null";
                    // A null release is sent as an empty string both here and in the insert, so
                    // the lookup and the insert use the same value.
                    sqlcmdRel.Parameters.AddWithValue("@versione", FTPAggiornamentoCorrente.Release ?? string.Empty);
                    sqlcmdRel.Parameters.AddWithValue("@licenzauso", licenzauso);
                    sqlcmdRel.Connection = connection;
                    SqlDataReader sqldatareaderRel = sqlcmdRel.ExecuteReader();
                    if (!sqldatareaderRel.HasRows)
                    {
                        sqldatareaderRel.Close();
                        SqlCommand sqlcmdIns = new SqlCommand();
                        sqlcmdIns.CommandText = "insert into releaseprg (Versione,DataInstallazione,LicenzaUso) VALUES (@versione,@datainstallazione,@licenzauso)";
                        sqlcmdIns.Parameters.AddWithValue("@versione", FTPAggiornamentoCorrente.Release ?? string.Empty);
                        // The installation date is stored as text in the current culture's default
                        // date-time format.
                        sqlcmdIns.Parameters.AddWithValue("@datainstallazione", DateTime.Now.ToString());
                        sqlcmdIns.Parameters.AddWithValue("@licenzauso", licenzauso);
                        sqlcmdIns.Connection = connection;
                        sqlcmdIns.ExecuteNonQuery();
                        swaggiorna = true;
                    }
                    else sqldatareaderRel.Close();
                }
                sqldatareader.Close();

                if (swaggiorna)
                {
                    // eseguo query scaricabili 
                    gf = new Libreria.GestioneFtp();
                    // The http address is used only to check that the release's system script
                    // exists before downloading it.
                    string filestart = InfoGlobali.IndirizzoHttp + "/areaclienti/query/" + FTPAggiornamentoCorrente.Release + ".system.txt";
                    if (gf.VerificaEsistenzaFileRemote(filestart))
                    {
                        Stream ms = gf.ScaricoStreamHttp("areaclienti/query", FTPAggiornamentoCorrente.Release + ".system.txt");
                        string sqlfile = string.Empty;
                        // The downloaded script is read as UTF-8 into one string.
                        using (var response = new StreamReader(ms, Encoding.UTF8))
                        {
                            sqlfile = response.ReadToEnd();
                        }
                        if (!string.IsNullOrEmpty(sqlfile))
                        {
                            // The whole script runs in one transaction. A SqlException shows its
                            // message and rolls back; other exceptions are not caught here.
                            SqlTransaction myTrans = connection.BeginTransaction();
                            try
                            {
                                string sqlcommand = string.Empty;
                                sqlcommand = sqlfile;
                                sqlcommand = Regex.Replace(sqlcommand, @"([/*][*]).*([*][/])", "");
                                // Collapses every run of two or more whitespace characters,
                                // newlines included, into one space, so "a\r\nb" becomes "a b" and
                                // the script runs as a single command.
                                sqlcommand = Regex.Replace(sqlcommand, @"\s{2,}", " ");
                                SqlCommand sqlcommand1 = new SqlCommand(sqlcommand, connection, myTrans);
                                // The timeout is 600 seconds, so a long script is not cut off by
                                // the default.
                                sqlcommand1.CommandTimeout = 600;
                                sqlcommand1.ExecuteNonQuery();
                                myTrans.Commit();
                            }
                            catch (SqlException e)
                            {
                                MessageBox.Show(e.Message.ToString(), InfoGlobali.TitoloMessaggio);
                                myTrans.Rollback();
                            }
                        }

                    }
                }
                connection.Close();
                // Notifies all clients with type "AP", naming the release and its date in the
                // current culture's short format.
                client.PutNotifiche("AP", "Aggiornamento " + FTPAggiornamentoCorrente.Release, "In data " + FTPAggiornamentoCorrente.DataAggiornamento.ToShortDateString() + " è stato pubblicato un aggiornamento");
                InfoGlobali.swPubblicazioneAggiornamento = false;
            }
            Esci();
        }

        /// <summary>
        /// Builds a release package for the given variant. A staging folder named AGGIORNAMENTO
        /// plus the suffix (for example AGGIORNAMENTONEW) is filled by LeggiTS and the copies
        /// below. It is zipped as &lt;Release&gt;.zip, moved into &lt;Release&gt;\&lt;suffix&gt;
        /// and uploaded. For "NEW" it also publishes the bulletin and scripts and updates the
        /// internal tables.
        /// </summary>
        private void PreparaAggiornamento(string suffisso)
        {
            string filePathNewZip = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\" + FTPAggiornamentoCorrente.Release + @"\" + suffisso + @"\" + FTPAggiornamentoCorrente.Release + ".zip";
            string cartellaCorrente = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\" + FTPAggiornamentoCorrente.Release;
            string cartellaDestinazione = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\AGGIORNAMENTO" + suffisso;
            string fileBollettino = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\BOLLETTINO.XML";
            string fileBollettinoCopy = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\" + FTPAggiornamentoCorrente.Release + @"\" + FTPAggiornamentoCorrente.Release + ".XML";
            string filesSQL = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\SYSTEM.SQL";
            string filesSQLCopy = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\" + FTPAggiornamentoCorrente.Release + @"\" + FTPAggiornamentoCorrente.Release + ".system.txt";
            string filedbSQL = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\db.SQL";
            string filedbSQLCopy = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\" + FTPAggiornamentoCorrente.Release + @"\" + FTPAggiornamentoCorrente.Release + ".db.txt";
            string cartellaEseguibili = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\Eseguibili";
            string cartellaDLL = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\DLL\";

            //verifico se esiste la cartella
            if (!Directory.Exists(cartellaCorrente + @"\" + suffisso)) Directory.CreateDirectory(cartellaCorrente + @"\" + suffisso);

            // leggo il TS da applicare
            LeggiTS(suffisso, cartellaDestinazione);

            // A missing staging folder after the tool ran stops the build with a message and
            // leaves the page.
            if (!Directory.Exists(cartellaDestinazione))
            {
                MessageBox.Show("Mancano files dell'aggiornamento!");
                Esci();
                return;
            }

            //copio eseguibili e dll nella cartella di destinazione
            if (Directory.Exists(cartellaEseguibili)) Libreria.Varie.CopiaCartella(cartellaEseguibili, cartellaDestinazione + @"\Eseguibili");
            Libreria.Varie.CopiaCartella(cartellaDLL + suffisso, cartellaDestinazione);

            //Faccio uno zip del contenuto della cartella di destinazione
            Libreria.Zip.ZipFiles(cartellaDestinazione, FTPAggiornamentoCorrente.Release + ".zip", "", true);


            if (!File.Exists(cartellaDestinazione + @"\" + FTPAggiornamentoCorrente.Release + ".zip"))
            {
                Esci();
                return;
            }

            // Sposto il file 
            File.Move(cartellaDestinazione + @"\" + FTPAggiornamentoCorrente.Release + ".zip", filePathNewZip);
            File.Delete(cartellaDestinazione + @"\" + FTPAggiornamentoCorrente.Release + ".zip");

            if (!File.Exists(filePathNewZip))
            {
                Esci();
                return;
            }
            //carico il file su server
            GestioneFtp gf = new Libreria.GestioneFtp();
            string applicazione = "areaclienti/aggiornamenti";
            // The "NEW" package goes to the "aggiornamenticore" area, any other suffix to
            // "aggiornamenti".
            if (suffisso == "NEW") applicazione += "core";
            gf.InvioFtp(applicazione, filePathNewZip);

            //copio file su bolettino su server
            if (suffisso == "NEW")
            {
                // bollettino
                if (File.Exists(fileBollettino))
                {
                    // The bulletin is copied as <Release>.XML, and the first attribute of its root
                    // "Aggiornamento" element is set to the release before upload;
                    // SelectSingleNode returns null if the root has another name.
                    File.Copy(fileBollettino, fileBollettinoCopy, true);
                    XmlDocument xmldoc = new XmlDocument();
                    xmldoc.Load(fileBollettinoCopy);
                    XmlNode node = xmldoc.SelectSingleNode("Aggiornamento");
                    node.Attributes[0].Value = FTPAggiornamentoCorrente.Release;
                    xmldoc.Save(fileBollettinoCopy);
                    gf.InvioFtp("areaclienti/note", fileBollettinoCopy);
                }

                //System
                if (File.Exists(filesSQL))
                {
                    // Uploaded as <Release>.system.txt, the name the publication path later checks
                    // for and downloads from the query area.
                    File.Copy(filesSQL, filesSQLCopy, true);
                    gf.InvioFtp("areaclienti/query", filesSQLCopy);
                }

                //DB
                if (File.Exists(filedbSQL))
                {
                    File.Copy(filedbSQL, filedbSQLCopy, true);
                    gf.InvioFtp("areaclienti/query", filedbSQLCopy);
                }

                // eseguo l'aggiornamento interno
                GestioneCopieProvider gcProvider = new GestioneCopieProvider();
                GestioneCopieVVM gcVVM = new GestioneCopieVVM(gcProvider);
                gcVVM.LicenzaUso = "9999"; // Per ZENRELOR
                // The internal tables are updated against the debug folder and instance, which are
                // then set to fixed production values rather than to the values they had before.
                InfoGlobali.NomeCartellaCondivisa = "DEBUG";
                InfoGlobali.NomeIstanzaSQL = "DEBUGCORE";
                gcVVM.AggiornamentoTabelleInterne();
                InfoGlobali.NomeCartellaCondivisa = "ZENRELOR";
                InfoGlobali.NomeIstanzaSQL = "ZENRELOR";

                // scrivo il file con la nuova release e lo carico su server
                string filePathRelease = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\releaseprova.txt";
                StreamWriter sw1 = new StreamWriter(filePathRelease);
                sw1.Write(FTPAggiornamentoCorrente.Release);
                sw1.Flush();
                sw1.Close();
                gf.InvioFtp("areaclienti/aggiornamenti", filePathRelease);
                System.IO.File.Delete(filePathRelease);
            }
        }

        /// <summary>
        /// Writes, and overwrites, an empty-transaction script for the database: USE, BEGIN
        /// TRANSACTION, COMMIT. For the system database it also adds an update that sets
        /// swScaricoTabelle on every client.
        /// </summary>
        private void Creafilequery(string nomedatabase)
        {
            string fileSql = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\" + nomedatabase.Replace("ZENRELOR_", "").ToLower() + ".sql";
            StreamWriter sw = new StreamWriter(fileSql);

            sw.WriteLine("USE " + nomedatabase);
            sw.WriteLine("BEGIN TRANSACTION");
            sw.WriteLine("");
            if (nomedatabase.ToLower() == "zenrelor_system")
            {
                sw.WriteLine("\t/* scarico tabelle interne */");
                sw.WriteLine("\tUPDATE cliente set swScaricoTabelle = 'True'");
                sw.WriteLine("");
            }
            sw.WriteLine("");
            sw.WriteLine("COMMIT");
            sw.Flush();
            sw.Close();
        }

        /// <summary>
        /// Save needs a current record that reports itself valid; DelegateCommand calls this to
        /// enable the command.
        /// </summary>
        private bool CanAggiornaAggiornamenti()
        {
            if (FTPAggiornamentoCorrente == null)
                return false;

            return FTPAggiornamentoCorrente.IsValid;
        }

        /// <summary>
        /// Deletes through the provider and leaves the page; the list shown is not reloaded here.
        /// </summary>
        private void CancellaAggiornamenti()
        {
            provider.CancellaAggiornamenti(FTPAggiornamentoCorrente);
            Esci();
        }

        /// <summary>
        /// Only a stored record (Id not 0) can be deleted, so a record made by NuovoAggiornamenti
        /// cannot be.
        /// </summary>
        private bool CanCancellaAggiornamenti()
        {
            if (FTPAggiornamentoCorrente == null)
                return false;

            return FTPAggiornamentoCorrente.Id != 0;
        }

        #endregion Aggiornamenti

        #region Metodi Pannelli
        /// <summary>
        /// Stores the panel and rebuilds its three buttons; their texts must match the cases in
        /// RichiamoPannello.
        /// </summary>
        public void CreaPannelloFTPAggiornamenti(Controlli.StackPanel stackPanel1)
        {
            Pannello = stackPanel1;
            stackPanel1.Children.Clear();
            // Bottone di selezione pannello Aggiornamenti
            AggiungiBottonePannello("Aggiornamenti");
            AggiungiBottonePannello("Notifiche");
            AggiungiBottonePannello("Newsletters");
        }

        /// <summary>
        /// Each button gets both the click handler, which records its text, and the shared command,
        /// which opens the page for that text.
        /// </summary>
        private void AggiungiBottonePannello(string testo)
        {
            Controlli.Button btn = new Controlli.Button();
            btn.Content = testo;
            btn.HorizontalAlignment = HorizontalAlignment.Stretch;
            btn.Click += btn_Click;
            btn.Command = PannelloCommand;
            Pannello.Children.Add(btn);
        }

        /// <summary>
        /// Enables or disables every Button child of the panel, so the user cannot switch pages
        /// while an editor is open.
        /// </summary>
        private void AbilitaDisabilitaBottoniPannello(bool valore)
        {
            foreach (var item in Pannello.Children)
            {
                Controlli.Button bt = item as Controlli.Button;
                if (bt != null)
                    bt.IsEnabled = valore;
            }
        }

        /// <summary>
        /// Sets every panel button to normal weight and then the clicked one to bold, so exactly
        /// one stays highlighted, and stores its text as the active panel.
        /// </summary>
        private void btn_Click(object sender, RoutedEventArgs e)
        {
            foreach (var item in Pannello.Children)
            {
                Controlli.Button bt = item as Controlli.Button;
                if (bt != null)
                    bt.FontWeight = FontWeights.Normal;
            }

            var button = (Controlli.Button)sender;
            button.FontWeight = FontWeights.Bold;
            PannelloAttivo = button.Content.ToString();
        }

        /// <summary>
        /// Opens the sub-page for the active panel text; any other text does nothing.
        /// </summary>
        private void RichiamoPannello()
        {
            switch (PannelloAttivo)
            {
                case "Aggiornamenti":
                    InfoPage.VediPage<UCFTPAggiornamentiVisualizza>(ListaUC, this);
                    break;

                case "Notifiche":
                    InfoPage.VediPage<UCFTPNotifiche>(ListaUC, this);
                    break;

                case "Newsletters":
                    InfoPage.VediPage<UCFTPNewsletters>(ListaUC, this);
                    break;
                default:
                    break;
            }
        }

        #endregion Metodi Pannelli

        #region Dati ed elenchi
        /// <summary>
        /// Asks the activation service for downloads of the current record's release with licence 0
        /// and "A", and shows them as a report.
        /// </summary>
        internal void ElencoScaricati()
        {
            WSAttivazioniSoapClient client = EndPoints.CreaIstanzaWSAttivazioni();
            List<AggiornamentiWeb> elenco = new List<AggiornamentiWeb>(client.ElencaAggiornamentiCliente(0, FTPAggiornamentoCorrente.Release, "A"));

            VisualizzaElenco(elenco);
        }

        /// <summary>
        /// Prompts for a numeric licence of up to 6 digits. An empty entry or 0 cancels; otherwise
        /// it lists that licence's downloads with an empty release.
        /// </summary>
        internal void ElencoScaricatiLicenza()
        {
            //Richiede il valore della licenza
            int licenza = 0;
            var input = new InputBox("Imposta la licenza", TipoTexbox.Numerico, 6);
            input.ShowDialog();
            if (input == null || string.IsNullOrEmpty(input.Valore.ToString())) return;
            licenza = input.ValoreIntero;
            if (licenza == 0) return;

            WSAttivazioniSoapClient client = EndPoints.CreaIstanzaWSAttivazioni();
            List<AggiornamentiWeb> elenco = new List<AggiornamentiWeb>(client.ElencaAggiornamentiCliente(licenza, "", "A"));

            VisualizzaElenco(elenco);
        }

        /// <summary>
        /// Joins each download with the client list by licence. A licence with no matching client
        /// gets an empty company name, then the rows are shown in the ElencoAggiornamenti.rdlc
        /// report dialog.
        /// </summary>
        private void VisualizzaElenco(List<AggiornamentiWeb> elenco)
        {
            List<ClientiInterno> clienti = provider.GetClienti();
            string ragionprinevane = string.Empty;
            ObservableCollection<Model.ElencoAggiornamenti> listaA = new ObservableCollection<Model.ElencoAggiornamenti>();

            foreach (var item in elenco)
            {
                var cliente = clienti.FirstOrDefault(x => x.Licenzauso == item.LicenzaUso);
                ragionprinevane = string.Empty;
                if (cliente != null)
                    ragionprinevane = cliente.RagionprineVane;
                Model.ElencoAggiornamenti ea = new Model.ElencoAggiornamenti();
                ea.LicenzaUso = item.LicenzaUso;
                ea.RagionprineVane = ragionprinevane;
                ea.Release = item.Release;
                ea.DataEffettuazione = item.DataEffettuazione;
                listaA.Add(ea);
            }

            ElsatixRepo DialogRepo = new ElsatixRepo("FTPAggiornamenti", listaA, "ElencoAggiornamenti.rdlc");
            DialogRepo.ShowDialog();
        }

        /// <summary>
        /// Sends NotificaCorrente, which must not be null, in one of three ways. With a licence it
        /// goes only to that licence. Without a licence but with a product, it goes to each
        /// recipient the provider returns, by that recipient's Id. With neither, it goes to all
        /// clients.
        /// </summary>
        internal void AggiornaNotifica()
        {
            WSAttivazioniSoapClient client = EndPoints.CreaIstanzaWSAttivazioni();

            if (string.IsNullOrEmpty(LicenzaUsoNotifica))
            {
                // Comunico a tutti
                if (ProdottoFiltro != null)
                {
                    // Invio notifiche solo per i clienti che hanno il famiglio che ho scelto in combo (InfoGlobali.TipoFamiglia)
                    ObservableCollection<Tabelle> listaemailaree = provider.CaricaDestinatariEmail(ProdottoFiltro);
                    foreach (Tabelle email in listaemailaree)
                    {
                        client.PutNotificheLicenza(NotificaCorrente.Tipo, NotificaCorrente.Oggetto, NotificaCorrente.Testo, email.Id.ToString());
                    }
                }
                else
                {
                    // invio notifiche per tutti i clienti
                    client.PutNotifiche(NotificaCorrente.Tipo, NotificaCorrente.Oggetto, NotificaCorrente.Testo);
                }
            }
            else
            {
                // Comunico solo il cliente interessato 
                client.PutNotificheLicenza(NotificaCorrente.Tipo, NotificaCorrente.Oggetto, NotificaCorrente.Testo, LicenzaUsoNotifica);
            }
        }

        #endregion Dati ed elenchi

        #region Faq

        internal void CaricaFaq()
        {
            LFTPFaq = provider.CaricaFaq();
        }

        /// <summary>
        /// Starts a blank FAQ and disables panel navigation until the FAQ is saved or deleted.
        /// </summary>
        internal void NuovaFaq()
        {
            AbilitaDisabilitaBottoniPannello(false);
            FaqCorrente = new Ftpfaq();
            AbilitaFaq = true;
        }

        /// <summary>
        /// Edits the list item itself and marks the areas named in its Aree string: each character
        /// is looked up as an area code, so "CP" selects Contabilità and Paghe.
        /// </summary>
        internal void ModificaFaq(Ftpfaq item)
        {
            AbilitaDisabilitaBottoniPannello(false);
            FaqCorrente = item;
            AbilitaFaq = true;
            if (FaqCorrente.Aree != null && FaqCorrente.Aree.Length > 0)
            {
                for (int i = 0; i < FaqCorrente.Aree.Length; i++)
                {
                    string codice = FaqCorrente.Aree.Substring(i, 1);
                    // First throws when a character matches none of the four codes. Flags already
                    // set by an earlier edit are not cleared here.
                    ListaAree.First(x => x.Codice == codice).Selezionato = true;
                }
            }
        }

        /// <summary>
        /// Rebuilds Aree from the selected areas in list order, so selecting Magazzino and Hotel
        /// gives "MH" and selecting none gives null. It then checks title and content, stores the
        /// FAQ and mirrors it to the activation service.
        /// </summary>
        internal void AggiornaFaq()
        {
            FaqCorrente.Aree = null;
            foreach (Tabelle area in ListaAree.Where(x => x.Selezionato))
                FaqCorrente.Aree = FaqCorrente.Aree + area.Codice;

            if (string.IsNullOrEmpty(FaqCorrente.Titolo))
            {
                MessageBox.Show("Impostare il titolo!");
                return;
            }
            if (string.IsNullOrEmpty(FaqCorrente.Contenuto))
            {
                MessageBox.Show("Impostare il contenuto!");
                return;
            }
            // data faq

            if (FunzioniNumeriche.IsNullOrZero(FaqCorrente.Data))
                FaqCorrente.Data = DateTime.Today;

            provider.AggiornaFaq(FaqCorrente);

            // aggiorno faqprova per sincronizzare dei dati con Area Riservata
            WSAttivazioniSoapClient client = EndPoints.CreaIstanzaWSAttivazioni();

            // The web copy is synchronized after the local save, with the same Id, date, title,
            // content and area codes.
            client.SincronizzaDatiFaq(FaqCorrente.Id, FaqCorrente.Data, FaqCorrente.Titolo, FaqCorrente.Contenuto, FaqCorrente.Aree);
            AbilitaFaq = false;
            // A FAQ is added to the shown list only when no item with its Id is there, so editing
            // an existing one does not duplicate it.
            if (LFTPFaq.FirstOrDefault(x => x.Id == FaqCorrente.Id) == null)
                LFTPFaq.Add(FaqCorrente);
            FaqCorrente = new Ftpfaq();
            FaqCorrente = null;
        }

        /// <summary>
        /// Asks for confirmation with No as the default, then deletes locally, on the web service
        /// by Id, and from the shown list.
        /// </summary>
        internal void CancellaFaq()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaFaq(FaqCorrente);

            // aggiorno faqprova per sincronizzare dei dati con Area Riservata
            WSAttivazioniSoapClient client = EndPoints.CreaIstanzaWSAttivazioni();

            client.CancellaDatiFaq(FaqCorrente.Id);

            AbilitaFaq = false;
            if (LFTPFaq.IndexOf(FaqCorrente) >= 0)
                LFTPFaq.Remove(FaqCorrente);
            FaqCorrente = new Ftpfaq();
            FaqCorrente = null;
        }

        #endregion

        /// <summary>
        /// Prepares the staging folder (empties it if present, else creates it) and runs the
        /// LeggiTF tool, waiting on it according to the last argument. The tool path depends on
        /// debug mode, and it is started with "suffix|folder", for example
        /// "NEW|...\AGGIORNAMENTONEW".
        /// </summary>
        public void LeggiTS(string suffisso, string nomecartelladestinazione)
        {
            //Svuota la cartella di destinazione se esiste, altrimenti la crea.
            if (Directory.Exists(nomecartelladestinazione))
                Libreria.Varie.SvuotaCartella(nomecartelladestinazione);
            else
                Directory.CreateDirectory(nomecartelladestinazione);

            // leggo il TS da applicare
            string prelancio;
            if (InfoGlobali.ModalitaDebug)
                prelancio = System.Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + @"..\LeggiTF\bin\debug";
            else
                prelancio = System.Environment.CurrentDirectory.ToString() + @"\Eseguibili\LeggiTF";

            prelancio += @"\LeggiTF.exe";
            string dbLeggiTS = suffisso + "|" + nomecartelladestinazione;
            Libreria.Varie.ProcessStart(prelancio, dbLeggiTS, true);
        }

        /// <summary>
        /// Walks a solution file under InfoGlobali.PathRelease after skipping its first two lines.
        /// For each line starting with "Project", the following line is split on quotes and its
        /// fourth piece names a folder. That folder's Aggiornamenti.txt is cut back to its leading
        /// blank lines plus the first non-blank line.
        /// </summary>
        private void CaricaDatiTeam(string NomeSoluzione)
        {
            string nomefile = InfoGlobali.PathRelease + @"\" + NomeSoluzione + ".sln";
            StreamReader sr = new StreamReader(nomefile, true);
            sr.ReadLine(); // prima riga non mi occorre
            sr.ReadLine(); // prima riga non mi occorre

            while (!sr.EndOfStream)
            {
                if (sr.ReadLine().StartsWith("Project"))
                {
                    // Index 3 of the quote split is the second quoted value on that line; fewer
                    // than two quoted values would throw.
                    string[] nomeDir = sr.ReadLine().Split('"');
                    string file = InfoGlobali.PathRelease + @"\" + NomeSoluzione + @"\" + nomeDir[3] + "\\Aggiornamenti.txt";
                    StreamReader notech = new StreamReader(file, true);
                    StreamWriter sw = new StreamWriter(file + "_new", false);

                    // Lines are copied up to and including the first non-blank one, so a file with
                    // two blank lines, then "Title", then older notes keeps only the blank lines
                    // and "Title".
                    while (!notech.EndOfStream)
                    {
                        string na = notech.ReadLine();
                        sw.WriteLine(na);
                        if (na.Trim().Length > 0) break;
                    }
                    notech.Close();
                    sw.Flush();
                    sw.Close();
                    // The shortened copy replaces the original and the temporary "_new" file is
                    // removed.
                    File.Copy(file + "_new", file, true);
                    File.Delete(file + "_new");
                }
            }
            sr.Close();
        }

        #endregion Metodi

        /// <summary>
        /// Small notifying holder for three text values (change report, DLL report, current
        /// project) exposed through MieiDati for binding.
        /// </summary>
        public class Dati : INotifyPropertyChanged
        {
            private string resocontomodifiche;
            private string resocontodll;
            private string progettocorrente;

            public string ResoContoModifiche
            {
                get { return resocontomodifiche; }
                set
                {
                    resocontomodifiche = value;
                    OnPropertyChanged("ResoContoModifiche");
                }
            }

            public string ResoContoDll
            {
                get { return resocontodll; }
                set
                {
                    resocontodll = value;
                    OnPropertyChanged("ResoContoDll");
                }
            }

            public string ProgettoCorrente
            {
                get { return progettocorrente; }
                set
                {
                    progettocorrente = value;
                    OnPropertyChanged("ProgettoCorrente");
                }
            }

            /// <summary>
            /// Starts with an empty delegate, so raising the event with no subscribers does
            /// nothing.
            /// </summary>
            public event PropertyChangedEventHandler PropertyChanged = delegate { };

            public void OnPropertyChanged(string propertyName)
            {
                if (PropertyChanged != null)
                {
                    PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
                }
            }
        }
    }
}
