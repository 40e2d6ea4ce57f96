/*
 * Acts as the main window and runs the whole startup sequence. The constructor reads the server,
 * SQL instance and user settings from the registry and from a side XML file, then checks the SQL
 * instance and the licence and runs the login. After login it applies client, patch and
 * custom-library updates, builds the menu, status bar, tray icon and style, and finally syncs
 * formulas from a web service. Menu items, toolbar buttons and tree-menu nodes carry a menu Id in
 * Tag. mi_Click resolves that Id and either loads a page assembly into a closeable tab of the
 * shared TabControl tb or hands a command name to ZENRELORRichiamoInterno. Static helpers such as
 * NuovaPagina, GetTabitem and RefreshPages reach this instance through
 * Application.Current.Windows[0] and find pages by tab Name. A single static DispatcherTimer,
 * created by CaricaStatusBar, refreshes the status bar every second and polls for communications
 * and notifications.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Xml.Linq;
using System.ServiceProcess;
using System.Runtime.InteropServices;
using System.Net;
using System.Threading;
using System.Windows;
using System.Windows.Data;
using System.Windows.Media;
using System.Windows.Media.Effects;
using System.Windows.Media.Imaging;

using System.Windows.Input;
using System.Windows.Forms;
using System.Windows.Threading;
using System.Windows.Controls;
using Libreria;
using System.Text.RegularExpressions;
using TreeMenu;
using Main.DataAccess;
using Main.Model;
using Main.ViewModel;
using Microsoft.SqlServer.Management.Smo;
using Microsoft.SqlServer.Management.Common;
using Microsoft.Win32;
using GestioneAnagrafica.DataAccess;
using Microsoft.Reporting.WinForms;
using Controlli;
using Libreria.GestioneTabelle;
using Libreria.Comunicazioni;
using LibreriaWS;
using MenuItem = Controlli.MenuItem;
using Image = System.Windows.Controls.Image;
using Label = System.Windows.Controls.Label;
using Frame = Controlli.Frame;
using StackPanel = System.Windows.Controls.StackPanel;
using TextBlock = System.Windows.Controls.TextBlock;
using Lock = Libreria.Lock;
using Varie = Libreria.Varie;
using Separator = System.Windows.Controls.Separator;
using MessageBox = System.Windows.MessageBox;
using Application = System.Windows.Application;
using Button = System.Windows.Controls.Button;
using ComboBox = System.Windows.Controls.ComboBox;
using TabControl = System.Windows.Controls.TabControl;
using Panel = System.Windows.Controls.Panel;
using HorizontalAlignment = System.Windows.HorizontalAlignment;
using Aggiornamenti = Libreria.Aggiornamenti;
using GestioneAnagrafica;
using LoginUtente;
using Libreria.DataContext;
using System.Linq.Expressions;
using GestioneAnagrafica.Model;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Formule = Libreria.Model.formule;
using LibreriaWS.WSAttivazioni;
using LibreriaWS.WSInterventi;
using LibreriaHotel;

namespace Main
{
    public partial class MainWindow : Window, INotifyPropertyChanged
    {
        #region Variabili
        // Indicatore di visualizzazione dell'icona di notifica
        private bool swnotificavisible = false;
        // Classe che gestisce la splash screen
        private SplashScreenViewModel splashscreenviewmodel;
        /// <summary>
        /// Static so that AttivaDisattivaTimer can stop and restart it; it is created once, by the
        /// first CaricaStatusBar call that passes the ContatoreStatusBar guard.
        /// </summary>
        public static DispatcherTimer _timer;

        /// <summary>
        /// Tree-style menu docked in dcpTreemenu; CreaTreeMenu replaces it with a new instance and
        /// rewires its four events each time it runs.
        /// </summary>
        private TreeMenu.TreeMenu treemenudnr = null;

        /// <summary>
        /// Shared TabControl that hosts every opened program page; it is created lazily and added
        /// to ZENRELORGriglia, and CloseTab removes it from the grid again once its last tab
        /// closes.
        /// </summary>
        private TabControl tb = null;

        /// <summary>
        /// Alias-search flag handed to WPFExtempor and read back after the dialog, so the user's
        /// choice carries over to the next time the dialog opens.
        /// </summary>
        private bool CercaAlias { get; set; }
        // Classe di modellizzazione dei dati
        MainVVM vvmodel = null;
        // Identificazione del'oggetto a livello di sistema
        private System.Windows.Forms.NotifyIcon iconaNotifica = null;
        // Indicatore di aggiornamento del programma
        private bool AggiornatoClient = false;
        // Indicatore di chiusura programma
        private bool swChiudiMain = false;
        // Stato shappreset
        WindowState m_storedWindowState = WindowState.Normal;
        #endregion
        #region Proprietà
        /// <summary>
        /// Bindable wrapper over splashscreenviewmodel; the setter raises PropertyChanged so that a
        /// progress bar bound to it follows the replacement made in VerificaAggiornamenti.
        /// </summary>
        public SplashScreenViewModel splashScreenViewModel
        {
            get => splashscreenviewmodel;
            set
            {
                splashscreenviewmodel = value;
                OnPropertyChanged("splashScreenViewModel");
            }
        }

        /// <summary>
        /// Counts how many times the status-bar timer has been created; CaricaStatusBar builds the
        /// timer only while it is 0, and AttivaDisattivaTimer(false) puts it back to 0.
        /// </summary>
        public static int ContatoreStatusBar { get; set; }
        /// <summary>
        /// Tri-state request used by AttivaDisattivaTimer: true stops the timer, false restarts it
        /// and is then reset to null, and null leaves the timer as it is.
        /// </summary>
        public static bool? ChiudiTimer { get; set; }

        #endregion
        #region Costruttore
        /// <summary>
        /// Startup runs in a fixed order: server address, instance, then licence, login, updates,
        /// activation, database and finally the UI. The later steps read InfoGlobali values filled
        /// by the earlier ones, so moving a block can leave those values empty.
        /// </summary>
        public MainWindow()
        {
            InitializeComponent();
            // Published before any other step so that code reached during startup can already find
            // the main window through InfoGlobali.
            InfoGlobali.MainWindow = this;
            // Inizializzazione delle proprietà statiche statiche 
            ChiudiTimer = null;
            // Recupera i dati di registro
            string chiaveregistro = Regedit.ChiaveRegistro();
            // The key path comes from Regedit.ChiaveRegistro(), and the same path is reused for
            // every read and write in this constructor. A null result leaves the matching
            // InfoGlobali value unchanged.
            object leggiregistro;
            leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chklm, chiaveregistro, "NomeServer");
            if (leggiregistro != null)
                InfoGlobali.NomeServer = leggiregistro.ToString();
            leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chklm, chiaveregistro, "IndirizzoIpServer");
            if (leggiregistro != null)
                InfoGlobali.IndirizzoIpServer = leggiregistro.ToString();
            // Recupero del server....
            // Qui si va a leggere il file di configurazione che è a contorno dell'eseguibile per
            // recupero di dati, Ip e altro...
            XElement configurazione = null;
            // server.zenrelor in the working directory is a fallback: its NomeServer and
            // IndirizzoIpServer elements are used only when the registry left those values empty,
            // so registry settings win.
            if (File.Exists(Environment.CurrentDirectory + "\\server.zenrelor"))
            {
                configurazione = XElement.Load(Environment.CurrentDirectory + "\\server.zenrelor");

                if (string.IsNullOrEmpty(InfoGlobali.NomeServer))
                    InfoGlobali.NomeServer = configurazione.Element("NomeServer").Value;
                // IndirizzoIpServer is optional in the XML; the FirstOrDefault test avoids calling
                // Value on a missing element, whereas NomeServer above is read without such a
                // test.
                if (string.IsNullOrEmpty(InfoGlobali.IndirizzoIpServer))
                    if (configurazione.Elements().FirstOrDefault(x => x.Name == "IndirizzoIpServer") != null)
                        InfoGlobali.IndirizzoIpServer = configurazione.Element("IndirizzoIpServer").Value;
            }

            // Startup is abandoned only when both the name and the IP are missing; either one is
            // enough to build IndirizzoServer.
            if (string.IsNullOrEmpty(InfoGlobali.NomeServer) && string.IsNullOrEmpty(InfoGlobali.IndirizzoIpServer))
            {
                MessageBox.Show("Impossibile individuare il server! Contattare l'assistenza!");
                Application.Current.Shutdown();
            }

            // The IP wins over the name when both exist. For example, a name with no IP gives
            // IndirizzoServer = the name, while a name plus an IP gives the IP. Connection strings
            // and SMO use IndirizzoServer, but UNC share paths elsewhere still use NomeServer.
            InfoGlobali.IndirizzoServer = InfoGlobali.NomeServer;
            if (!string.IsNullOrEmpty(InfoGlobali.IndirizzoIpServer))
                InfoGlobali.IndirizzoServer = InfoGlobali.IndirizzoIpServer;

            leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "Utente");
            if (leggiregistro != null)
                InfoGlobali.UtentePartenza = leggiregistro.ToString();

            // Cleared here so that only the debug-only registry read further down can set a start
            // module.
            InfoGlobali.ModuloAvvio = null;

            // Recupero il richiamo dalla configurazione
            InfoGlobali.RichiamoManuale = false;
            InfoGlobali.ModalitaDebug = false;

            // A Modalita value of "DEBUG" or "DEBUGCORE" has the same effect: debug mode, the
            // DEBUGCORE instance and the DEBUG shared folder. Any other value keeps the ZENRELOR
            // defaults set just below.
            leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "Modalita");
            InfoGlobali.NomeIstanzaSQL = "ZENRELOR";
            InfoGlobali.NomeCartellaCondivisa = "ZENRELOR";
            if (leggiregistro != null)
            {
                if (leggiregistro.ToString() == "DEBUG")
                {
                    InfoGlobali.ModalitaDebug = true;
                    InfoGlobali.NomeIstanzaSQL = "DEBUGCORE";
                    InfoGlobali.NomeCartellaCondivisa = "DEBUG";
                }
                if (leggiregistro.ToString() == "DEBUGCORE")
                {
                    InfoGlobali.ModalitaDebug = true;
                    InfoGlobali.NomeIstanzaSQL = "DEBUGCORE";
                    InfoGlobali.NomeCartellaCondivisa = "DEBUG";
                }

            }
            // Captures the instance chosen by mode before any per-user NomeIstanzaSQL override
            // from the registry, so CheckZENRELORFiles still connects to the mode's instance even
            // when the user override points elsewhere.
            InfoGlobali.NomeIstanzaSQLAmbiente = InfoGlobali.NomeIstanzaSQL;
            if (InfoGlobali.NomeIstanzaSQLAmbiente == "DEBUGCORE")
                InfoGlobali.NomeIstanzaSQLAmbiente = "DEBUGCORE";
            leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "NomeIstanzaSQL");
            if (leggiregistro != null)
                InfoGlobali.NomeIstanzaSQL = leggiregistro.ToString();
            // A per-user shared-folder override; the block below reuses this same read, so a
            // folder named exactly "DEMO" also switches on ModalitaServerDemo.
            leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "NomeCartellaCondivisa");
            if (leggiregistro != null)
                InfoGlobali.NomeCartellaCondivisa = leggiregistro.ToString();
            if (leggiregistro != null)
            {
                if (leggiregistro.ToString() == "DEMO")
                    InfoGlobali.ModalitaServerDemo = true;
            }

            // Empty registry strings are skipped so that the parse calls never see "". A
            // non-numeric value is not guarded against.
            leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "IdStrutturaRicettiva");
            if (leggiregistro != null && !string.IsNullOrEmpty(leggiregistro.ToString()))
                InfoGlobali.IdStrutturaRicettivaCorrente = int.Parse(leggiregistro.ToString());
            leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "LivelloIniziale");
            if (leggiregistro != null && !string.IsNullOrEmpty(leggiregistro.ToString()))
                InfoGlobali.LivelloVisibilita = Convert.ToInt16(leggiregistro.ToString());
            // Database, company, activity, year, month and start module are preloaded from the
            // registry only in debug mode; in normal mode they come from the login and the later
            // database steps.
            if (InfoGlobali.ModalitaDebug)
            {
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "Database");
                if (leggiregistro != null)
                    InfoGlobali.DatabaseCorrente = leggiregistro.ToString();
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "IdAziendaCorrente");
                if (leggiregistro != null && !string.IsNullOrEmpty(leggiregistro.ToString()))
                    InfoGlobali.IdAziendaCorrente = Convert.ToInt16(leggiregistro.ToString());
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "IdAttivitaCorrente");
                if (leggiregistro != null && !string.IsNullOrEmpty(leggiregistro.ToString()))
                    InfoGlobali.IdAttivitaCorrente = Convert.ToInt16(leggiregistro.ToString());
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "AnnoCorrente");
                if (leggiregistro != null && !string.IsNullOrEmpty(leggiregistro.ToString()))
                    InfoGlobali.AnnoCorrente = Convert.ToInt16(leggiregistro.ToString());
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "MeseCorrente");
                if (leggiregistro != null && !string.IsNullOrEmpty(leggiregistro.ToString()))
                    InfoGlobali.MeseCorrente = Convert.ToInt16(leggiregistro.ToString());
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "ModuloAvvio");
                if (leggiregistro != null)
                    InfoGlobali.ModuloAvvio = leggiregistro.ToString();
            }

            // In normal mode a restart target left by a previous run is read into ProgrammaRiavvio
            // and then blanked at once, so the restart path below runs for one start only.
            if (!InfoGlobali.ModalitaDebug)
            {
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "UtenteRiavvio");
                if (leggiregistro != null)
                    InfoGlobali.UtenteRiavvio = leggiregistro.ToString();
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "ProgrammaRiavvio");
                if (leggiregistro != null)
                    InfoGlobali.ProgrammaRiavvio = leggiregistro.ToString();
                Regedit.ScriviChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "ProgrammaRiavvio", "");
                leggiregistro = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "ProgrammaPartenza");
                if (leggiregistro != null)
                    InfoGlobali.ProgrammaPartenza = leggiregistro.ToString();
            }

            // FTP connection data is loaded here because AggiornamentoPersonalizzazioni uses
            // GestioneFtp later in the startup.
            Varie.RecuperoDatiFtp();

            // AggiornamentiMP is kept for the whole constructor; it supplies the instance status,
            // the licence values, the password and log switches, and the release number read
            // further down.
            var aggiornamentimp = new AggiornamentiMP();

            //Se è caduta l'istanza SQL non si va avanti e si prova ad inviare un errore in automatico
            if (aggiornamentimp.swerroreistanza)
            {
                // When the SQL instance is reported down, the user may send a support email that
                // carries the company name typed into an InputBox plus the OS and runtime
                // versions. The application is shut down whether or not the email is sent.
                if (MessageBox.Show("Istanza SQL non attiva! Vuoi inviare la richiesta di assistenza?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    var ib = new Controlli.InputBox("Ragione sociale azienda", TipoTexbox.Testo, 50);
                    ib.ShowDialog();
                    // An empty or blank company name skips the email, and control goes straight to
                    // Shutdown.
                    if (!string.IsNullOrWhiteSpace(ib.ValoreStringa))
                    {
                        var rsazienda = ib.ValoreStringa;
                        // Creazione del modello dei dati
                        var dati = new EmailMailKit.DatiEmail();
                        // Dati del mittente
                        dati.listadestinatari = new string[1];
                        dati.listadestinatari[0] = "assistenza@gestionale.example";
                        dati.emailmittente = "assistenza@gestionale.example";
                        dati.nomemittente = "Assistenza";
                        dati.ServerSMTP = "smtps.aruba.it";
                        dati.PortaSMTP = 465;
                        dati.Username = "assistenza@gestionale.example";
                        dati.Password = "<SMTP_PASSWORD>";
                        dati.swSSL = true;
                        dati.oggetto = "Errore avvio procedura";
                        dati.corpomessaggio = "Errore avvio procedura" + Environment.NewLine;
                        dati.corpomessaggio += "Ragione Sociale Cliente: " + rsazienda + Environment.NewLine;
                        dati.corpomessaggio += "Sistema Operativo Utente: " + Environment.OSVersion?.ToString() + Environment.NewLine;
                        dati.corpomessaggio += "Versione .Net Framework Utente: " + Environment.Version?.ToString() + Environment.NewLine;
                        // EmailMailKit.EmailSent reports success only through the exact text
                        // "Email inviata"; any other returned text is shown to the user as the
                        // error.
                        string A = EmailMailKit.EmailSent(dati);
                        if (A != "Email inviata")
                            MessageBox.Show("Errore invio email : " + A, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                }
                Application.Current.Shutdown();
            }

            // The licence is read from the database first; a non-empty LicenzaUso registry value
            // then replaces it and is written back through SetLicenzaUso, so the registry can
            // reassign the licence.
            InfoGlobali.LicenzaUso = aggiornamentimp.GetLicenzaUso();
            var licenzaReg = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "LicenzaUso");
            if (licenzaReg != null && licenzaReg.ToString() != "")
            {
                InfoGlobali.LicenzaUso = licenzaReg.ToString();
                aggiornamentimp.SetLicenzaUso();
            }

            InfoGlobali.swPasswordObbligatoria = aggiornamentimp.GetPasswordObbligatoria();
            InfoGlobali.swLogAccessi = aggiornamentimp.GetLogAccessi();
            InfoGlobali.swCloud = aggiornamentimp.GetswCloud();
            InfoGlobali.IntestazioneLicenza = aggiornamentimp.GetIntestazioneLicenza();
            // Licence "9000" starts the demo path: the LicenzaDimostrativa key is parsed as an int
            // and sent to the web service, which returns the expiry date plus the demo code and
            // description.
            if (InfoGlobali.LicenzaUso == "9000")
            {
                InfoGlobali.LicenzaDimostrativa = string.Empty;
                var licenzaDimo = Regedit.LeggiChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "LicenzaDimostrativa");
                if (licenzaDimo != null && licenzaDimo.ToString() != "")
                {
                    InfoGlobali.LicenzaDimostrativa = licenzaDimo.ToString();
                    var tipoDemo = Convert.ToInt32(InfoGlobali.LicenzaDimostrativa);
                    var nomeDemo = string.Empty;
                    var descDemo = string.Empty;
                    WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
                    var dataScadenza = ws.GetDataScadenzaDemo(tipoDemo, out nomeDemo, out descDemo);
                    InfoGlobali.UtentePartenza = "DEMO";
                    // An expiry date before today closes the program; a null date or one from
                    // today onward accepts the demo and sets the start-user label from the
                    // returned code (H, P or A; other codes keep "DEMO").
                    if (dataScadenza != null && dataScadenza < DateTime.Today)
                    {
                        ChiudiMain();
                    }
                    else
                    {
                        InfoGlobali.TipoDemo = nomeDemo;
                        InfoGlobali.IntestazioneLicenza = descDemo;
                        switch (InfoGlobali.TipoDemo)
                        {
                            case "H":
                                InfoGlobali.UtentePartenza = "DEMO HOTEL";
                                break;
                            case "P":
                                InfoGlobali.UtentePartenza = "DEMO PAGHE";
                                break;
                            case "A":
                                InfoGlobali.UtentePartenza = "DEMO AZIENDA";
                                break;
                        }
                    }
                }
            }

            // Login already calls ChiudiMain when the result is false. A null result does not stop
            // startup here, because only false returns.
            var ok = Login();
            if (ok == false)
                return;

            // Writes the "AP" access record once the login has succeeded.
            Varie.LeggiVersioneOS();
            RegistrazioneAccesso("AP");
            Process procs = null;
            // An empty ProgrammaRiavvio means a normal start, with splash, updates and activation
            // checks; otherwise the else branch further down runs a short restart that reopens
            // ProgrammaRiavvio directly.
            if (string.IsNullOrEmpty(InfoGlobali.ProgrammaRiavvio))
            {
                splashScreenViewModel = SplashScreen.ShowSplashScreen();
                // A running process with this name is killed before the update steps and started
                // again further down when it is not running and the program is not in debug mode.
                procs = Process.GetProcessesByName("GAEChannelSchedulerCore").FirstOrDefault();
                if (procs != null)
                {
                    procs.Kill();
                }

                InfoGlobali.ReleaseProgramma = aggiornamentimp.GetReleaseProgramma();
                splashScreenViewModel.LicenzaDUso = "Licenza n. " + InfoGlobali.LicenzaUso + " concessa a " + InfoGlobali.IntestazioneLicenza + " rel. "+InfoGlobali.ReleaseProgramma;
                splashScreenViewModel.StatusSplash = "Inizializzazione...";

                // Client updates run only outside debug and only with a licence other than empty
                // or "0". When any of them replaced files, AggiornatoClient is true;
                // RipartenzaClient then asks for a shutdown with relaunch, and the constructor
                // returns.
                if (!InfoGlobali.ModalitaDebug && !string.IsNullOrEmpty(InfoGlobali.LicenzaUso) && InfoGlobali.LicenzaUso != "0")
                {
                    // Controllo aggiornamenti
                    splashScreenViewModel.StatusSplash = "Aggiornamento client...";
                    ControlloAggiornamentiInstallati();
                    AggiornamentoClient();
                    AggiornamentoPatches();
                    AggiornamentoPersonalizzazioni();
                    RipartenzaClient();
                    if (AggiornatoClient) return;
                }

                // Se non in modalita debug
                if (!InfoGlobali.ModalitaDebug)
                {
                    // Activation is checked before any database work; each failure result other
                    // than AttivazioneOk closes the program, and only the limit-reached and
                    // wrong-code cases show a message first.
                    splashScreenViewModel.StatusSplash = "Controllo attivazione...";
                    // Prima di tutto si controlla se il numero utenze è effettuato
                    var attivazione = ControlloAttivazione.CtrAttivazione();
                    if (attivazione != TipoAttivazione.AttivazioneOk)
                    {
                        // Messaggio di errore
                        switch (attivazione)
                        {
                            case TipoAttivazione.AttivazionePostazioni:
                                MessageBox.Show("Raggiunto limite postazioni attive", InfoGlobali.TitoloMessaggio);
                                break;
                            case TipoAttivazione.AttivazioneNumero:
                                MessageBox.Show("Codice di attivazione sbagliato", InfoGlobali.TitoloMessaggio);
                                break;
                        }
                        ChiudiMain();
                    }

                    // The active modules are checked only after CtrAttivazione, and only with a
                    // licence other than empty or "0".
                    if (!string.IsNullOrEmpty(InfoGlobali.LicenzaUso) && InfoGlobali.LicenzaUso != "0")
                        ControlloAttivazione.CtrModuliAttivi();
                }
                // Controllo se le licenze sono state caricate
                if (InfoGlobali.ModalitaDebug)
                {
                    // In debug mode the database comes from the registry value read earlier,
                    // falling back to GruppoCorrente and then to "DB". The licence is then taken
                    // from that database.
                    var ap = new DataAccess.AttivazioneProvider();
                    var accessi = ap.GetAccessi();
                    if (string.IsNullOrEmpty(InfoGlobali.DatabaseCorrente))
                    {
                        if (string.IsNullOrEmpty(InfoGlobali.GruppoCorrente))
                            InfoGlobali.DatabaseCorrente = "DB";
                        else
                            InfoGlobali.DatabaseCorrente = InfoGlobali.GruppoCorrente;
                    }
                    InfoGlobali.LicenzaUso = InfoGlobali.LicenzaUsoDatabase();

                    // Debug only: after the core check, VerificaFileDaAggiornareDebug refreshes
                    // the print and payroll libraries from local build outputs.
                    Varie.CheckCore();
                    VerificaFileDaAggiornareDebug();
                }
                else
                {
                    // Outside debug the database is always GruppoCorrente, or "DB" when no group
                    // is set.
                    if (string.IsNullOrEmpty(InfoGlobali.GruppoCorrente))
                        InfoGlobali.DatabaseCorrente = "DB";
                    else
                        InfoGlobali.DatabaseCorrente = InfoGlobali.GruppoCorrente;
                }

                // When the chosen database does not exist, the group dialog opens so the user can
                // pick another one before any database update runs.
                if (!CambioGruppoProvider.CheckEsistenzaDB(InfoGlobali.DatabaseCorrente))
                    CambioGruppo();

                // Non-admin users in normal mode run the database update, but only when the
                // "AppoggioRelease" lock is not held by another user; otherwise the program exits
                // so that two clients never update the schema at the same time.
                if (!InfoGlobali.ModalitaDebug && !InfoGlobali.IsAmministratore())
                {
                    splashScreenViewModel.StatusSplash = "Aggiornamento database...";
                    if (Lock.IsLocked("AppoggioRelease") == StatoLock.LockedByOtherUser)
                    {
                        MessageBox.Show("Aggiornamento Database in corso", InfoGlobali.TitoloMessaggio);
                        Application.Current.Shutdown();
                        return;
                    }

                    Aggiornamenti.VerificaAggiornamentiDB();

                }
                procs = Process.GetProcessesByName("GAEChannelSchedulerCore").FirstOrDefault();
                if (procs == null && !InfoGlobali.ModalitaDebug)
                {
                    if (File.Exists("GAEChannelSchedulerCore.exe"))
                        Process.Start("GAEChannelSchedulerCore.exe");
                }

                // When Varie.controlloattivazionemodulo(65, today) is true, the automatic till is
                // opened here, and ChiudiMain closes it again under the same check.
                if (Varie.controlloattivazionemodulo(65, DateTime.Today) == true)
                    VarieHotel.AvviaCassaAutomatica();

                // Starts the background upload of connection data; see InviaDatiCollegamento for
                // the cases it skips.
                InviaDatiCollegamento();

                // Locks left by earlier sessions are released before any page can take new ones.
                Lock.UnLockAll();
                // Carica le informazioni su azienda corrente
                splashScreenViewModel.StatusSplash = "Caricamento azienda corrente...";
                MainProvider.CtrAziendaAttivitaCorrente();

                // Applica stile
                splashScreenViewModel.StatusSplash = "Caricamento stile...";
                // The style must be merged before CaricaStatusBar and the menu code call
                // FindResource for StileStatusBarItem, StileSeparator and ColoreTestoMenu.
                ApplicaStile();

                // CloseableTabItem raises CloseTabEvent as a routed event; handling it on the
                // window lets CloseTab remove tabs from any TabControl under it.
                AddHandler(CloseableTabItem.CloseTabEvent, new RoutedEventHandler(CloseTab));
                vvmodel = new MainVVM();
                // A user with no module profiles cannot build a menu, so the program is closed.
                if (vvmodel.ListaZENRELORModuliProfili.Count == 0)
                {
                    MessageBox.Show("Attenzione!!! Profilo non corretto");
                    ChiudiMain();
                }

                splashScreenViewModel.StatusSplash = "Inizializzazione menu profilo...";
                var mi = new MenuItem();
                CreaMenu();
                CaricaStatusBar();

                // Imposta l'icona di notifica 
                iconaNotifica = new NotifyIcon();
                iconaNotifica.BalloonTipText = "Il programma è stato ridotto ad icona. Clicca la tray icon per visualizzarlo.";
                iconaNotifica.BalloonTipTitle = "ZENRELOR.NET";
                iconaNotifica.Text = "ZENRELOR.NET";
                iconaNotifica.Icon = Properties.Resources.iconaprogramma;
                // The tray icon is created hidden; OnIsVisibleChanged shows it only while the
                // window is not visible, and a click on it restores the window.
                iconaNotifica.Click += new EventHandler(icona_Click);
                // Runs after the UI is built so that its message box and table download appear
                // over a ready window.
                CheckZENRELORFiles();
                RicercaComuneProvider.CaricaComuni();
                splashScreenViewModel.StatusSplash = "Fine caricamento.";
                // The splash is disposed before the web update check, which shows its own update
                // window.
                splashScreenViewModel.Dispose();
                InfoGlobali.NumeroCassa = Email.LeggiNumeroCassaTecnico();
                // The web release check runs late, after the splash is gone. If it replaced the
                // client, the constructor returns at once without the backup warning or the start
                // program.
                if (!InfoGlobali.ModalitaDebug && InfoGlobali.LicenzaUso != "0")
                {
                    // Controllo aggiornamenti
                    VerificaAggiornamenti();
                    if (AggiornatoClient) return;
                }
                // Se non in modalita debug e non programmi di assistenza ZENRELOR o esecuzioni parziali
                if (!InfoGlobali.ModalitaDebug && InfoGlobali.LicenzaUso!="9999" && InfoGlobali.LicenzaUso != "9000")
                if (!vvmodel.ControlloBackup())
                    MessageBox.Show("ATTENZIONE! Non sono state effettuate copie di sicurezza da almeno 7 giorni!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                // Passaggio su programma custom
                if (!string.IsNullOrEmpty(InfoGlobali.ProgrammaPartenza))
                {
                    // ProgrammaPartenza from the registry opens a chosen program at startup, but
                    // only when the user is authorised; when NuovaPagina does not return true, the
                    // name is passed to ZENRELORRichiamoInterno as a built-in command.
                    var programma = MainProvider.GetProgramma(InfoGlobali.ProgrammaPartenza, true);
                    if (MainProvider.GetctrAutorizzazione(programma.Id))
                    {
                        if (!(bool)NuovaPagina(programma.NomeAssembly))
                            ZENRELORRichiamoInterno(programma.NomeAssembly);
                    }
                }
            }
            else
            {
                // Restart path: it skips the splash, the updates, activation and lock checks, but
                // rebuilds the UI and reopens the program named in ProgrammaRiavvio.
                InfoGlobali.ReleaseProgramma = aggiornamentimp.GetReleaseProgramma();

                var ap = new DataAccess.AttivazioneProvider();
                var accessi = ap.GetAccessi();
                if (string.IsNullOrEmpty(InfoGlobali.GruppoCorrente))
                    InfoGlobali.DatabaseCorrente = "DB";
                else
                    InfoGlobali.DatabaseCorrente = InfoGlobali.GruppoCorrente;
                Lock.UnLockAll();

                // Carica le informazioni su azienda corrente
                MainProvider.CtrAziendaAttivitaCorrente();
                // Applica stile

                ApplicaStile();
                AddHandler(CloseableTabItem.CloseTabEvent, new RoutedEventHandler(CloseTab));
                vvmodel = new MainVVM();
                var mi = new MenuItem();
                CreaMenu();
                CaricaStatusBar();
                RicercaComuneProvider.CaricaComuni();
                InfoGlobali.NumeroCassa = Email.LeggiNumeroCassaTecnico();
                // ProgrammaRiavvio was read from the registry and blanked there earlier in this
                // constructor, so this reopen happens once.
                Libreria.Model.programmi program = MainProvider.GetProgramma(InfoGlobali.ProgrammaRiavvio, true);
                if (!(bool)NuovaPagina(program.NomeAssembly))
                    ZENRELORRichiamoInterno(program.NomeAssembly);
            }

            // Carica le variabili globali che si passano alle allert...
            InfoGlobali.MW = this;

            // The popup manager raises OnVisualizzaMessage to open the memorandum panel and
            // OnIconStateChanged to drive the notification icon that the status-bar timer shows or
            // hides.
            PopupZenrelorManager.Manager.OnVisualizzaMessage += Manager_OnVisualizzaMessage;
            PopupZenrelorManager.Manager.OnIconStateChanged += Manager_OnCambiaStatoIcona;

            //Memorandum
            if (!InfoGlobali.ModalitaDebug && InfoGlobali.CodiceUtente.ToUpper() != "ADMIN" && !InfoGlobali.NomeIstanzaSQL.ToLower().Contains("debug"))
                Vedimemorandum();

            // Pagheanomalie
            if (!InfoGlobali.ModalitaDebug && InfoGlobali.ModuloUtente == 4)
            {
                // Payroll anomalies are shown in a modal list only when the user's module is 4 and
                // the program is not in debug mode.
                var mp = new MainProvider();
                var pagheanomalie = mp.PagheAnomalie();
                if ((pagheanomalie.Count()) > 0)
                {
                    var wpfpagheanomalie = new WPFPagheAnomalie(pagheanomalie);
                    wpfpagheanomalie.ShowDialog();
                }
            }
            // Gestione formule contabili

            if (Varie.VerificaConnessione())
            {
                // Formula sync: every formula listed by the web service for this licence is
                // matched locally on Tipo, Nome and LicenzaUso, then inserted or refreshed.
                var wsa = EndPoints.CreaIstanzaWSAttivazioni();

                // LicenzaUso must hold a numeric string here, because Convert.ToInt32 parses it
                // for the web call.
                var licsoft = Convert.ToInt32(InfoGlobali.LicenzaUso);
                if (!InfoGlobali.ModalitaDebug)
                {
                    using (LibreriaSystemContext _context = new LibreriaSystemContext())
                    {
                        List<DatiFormule> listaWeb = new List<DatiFormule>(wsa.GetFormule(licsoft));
                        foreach (var itemFormulaWeb in listaWeb)
                        {
                            // A web formula with a licence matches only a local row with the same
                            // licence, and a web formula with a null licence matches only a local
                            // row with a null licence; a generic and a licence-specific formula of
                            // the same name are therefore stored as two rows.
                            var formule = _context.formule.FirstOrDefault(x =>
                                x.Tipo == itemFormulaWeb.Tipo && x.Nome == itemFormulaWeb.Nome &&
                                (itemFormulaWeb.LicenzaUso != null && x.LicenzaUso == itemFormulaWeb.LicenzaUso ||
                                 (itemFormulaWeb.LicenzaUso == null && x.LicenzaUso == null)));
                            // A missing formula is fetched in full through GetDatiFormula and
                            // inserted; SaveChanges runs once per formula, so formulas saved
                            // before a failing one stay stored.
                            if (formule == null)
                            {
                                var datiformula = wsa.GetDatiFormula(itemFormulaWeb.Id);
                                formule = new Formule();
                                formule.Tipo = datiformula.Tipo;
                                formule.Nome = datiformula.Nome;
                                formule.Data = datiformula.Data;
                                formule.FileAllegato = datiformula.FileAllegato;
                                formule.FileSecondario = datiformula.FileSecondario;
                                formule.LicenzaUso = datiformula.LicenzaUso;
                                _context.formule.Add(formule);
                                _context.SaveChanges();
                            }
                            else
                            {
                                // An existing row is refreshed only when its Data is earlier than
                                // the web Data; only Data and the two attachments change, while
                                // Tipo, Nome and LicenzaUso stay as they were.
                                if (formule.Data < itemFormulaWeb.Data)
                                {
                                    var datiformula = wsa.GetDatiFormula(itemFormulaWeb.Id);
                                    formule.Data = datiformula.Data;
                                    formule.FileAllegato = datiformula.FileAllegato;
                                    formule.FileSecondario = datiformula.FileSecondario;
                                    _context.SaveChanges();
                                }

                            }
                        }
                    }
                }
            }
        }
        #endregion
        /// <summary>
        /// Compares the release written in the local release.txt with the database release and,
        /// when ConfrontaRelease reports the local file ahead, runs the system database updates
        /// before the client updates.
        /// </summary>
        void ControlloAggiornamentiInstallati()
        {
            // The database is chosen the same way as in the non-debug startup path, because this
            // runs before that path sets it.
            InfoGlobali.DatabaseCorrente = string.IsNullOrEmpty(InfoGlobali.GruppoCorrente) ? "DB" : InfoGlobali.GruppoCorrente;
            if (Varie.VerificaConnessione())
            {
                try
                {
                    string relDb = Aggiornamenti.GetVersione(null);
                    string relDbAff = InfoGlobali.LicenzaUso;
                    string infoPath = Environment.CurrentDirectory + @"\release.txt";
                    // With no release.txt next to the executable there is nothing to compare, and
                    // the check ends quietly.
                    if (!File.Exists(infoPath)) return;
                    StreamReader sr = new StreamReader(infoPath);
                    string rel = sr.ReadLine();
                    sr.Close();

                    if (Varie.ConfrontaRelease(rel, relDb) > 0)
                    {
                        MessageBox.Show("Aggiornamento server necessario! L'operazione potrebbe richiedere del tempo!");
                        // swCambioGruppo stays true for the whole update so that CaricaStatusBar
                        // returns at once if something calls it meanwhile.
                        InfoGlobali.swCambioGruppo = true;
                        var wpfa = new WPFAggiornamentiMain();
                        wpfa.ListaAggiornamenti = MainProvider.ElencoAggiornamenti();
                        // The update window starts from the first item returned by
                        // ElencoAggiornamenti and runs the system updates without being shown.
                        wpfa.AggiornamentoCorrente = wpfa.ListaAggiornamenti.First();
                        wpfa.FaiAggiornamentiSystem();
                        // Downloaded table data is loaded only when the download area holds data;
                        // the area is emptied afterwards in every case.
                        if (Aggiornamenti.ControlloScaricoTabelle())
                            Aggiornamenti.EseguiRecuperoTabelle();

                        Aggiornamenti.SvuotaScaricoTabelle();
                        InfoGlobali.swCambioGruppo = false;
                    }
                }
                catch (Exception ex)
                {
                    // Any failure is only reported, showing the inner exception's message when
                    // there is one, and startup continues.
                    if (ex.InnerException != null)
                        MessageBox.Show(ex.InnerException.Message);
                    else
                        MessageBox.Show(ex.Message);
                }
            }
        }

        /// <summary>
        /// Sends the OS label, machine name, OS version string and installed .NET Framework release
        /// of this PC to the activation web service, but only when a connection is available.
        /// </summary>
        void inviadatisistema()
        {
            if (Varie.VerificaConnessione())
            {
                InfoUtente infoUtente = new InfoUtente();
                // The label comes from the platform plus the major and minor version numbers. For
                // example, Win32NT 6.1 gives "Win7/Win2008Server R2" and Win32NT 10.x gives
                // "Windows 10"; any pair not listed leaves SO unset.
                switch (Environment.OSVersion.Platform)
                {
                    case PlatformID.Win32S:
                        infoUtente.SO = "Win 3.1";
                        break;
                    case PlatformID.Win32Windows:
                        switch (Environment.OSVersion.Version.Minor)
                        {
                            case 0:
                                infoUtente.SO = "Win95";
                                break;
                            case 10:
                                infoUtente.SO = "Win98";
                                break;
                            case 90:
                                infoUtente.SO = "WinME";
                                break;
                        }
                        break;
                    case PlatformID.Win32NT:
                        switch (Environment.OSVersion.Version.Major)
                        {
                            case 3:
                                infoUtente.SO = "NT 3.51";
                                break;
                            case 4:
                                infoUtente.SO = "NT 4.0";
                                break;
                            case 5:
                                switch (Environment.OSVersion.Version.Minor)
                                {
                                    case 0:
                                        infoUtente.SO = "Win2000";
                                        break;
                                    case 1:
                                        infoUtente.SO = "WinXP";
                                        break;
                                    case 2:
                                        infoUtente.SO = "Win2003";
                                        break;
                                }
                                break;
                            case 6:
                                switch (Environment.OSVersion.Version.Minor)
                                {
                                    case 0:
                                        infoUtente.SO = "Vista/Win2008Server";
                                        break;
                                    case 1:
                                        infoUtente.SO = "Win7/Win2008Server R2";
                                        break;
                                    case 2:
                                        infoUtente.SO = "Win8/Win2012Server";
                                        break;
                                    case 3:
                                        infoUtente.SO = "Win8.1/Win2012Server R2";
                                        break;
                                }
                                break;
                            case 10:
                                infoUtente.SO = "Windows 10";
                                break;
                        }
                        break;
                    case PlatformID.WinCE:
                        infoUtente.SO = "Win CE";
                        break;
                }
                infoUtente.LicenzaUso = InfoGlobali.LicenzaUso;
                infoUtente.NomePc = Environment.MachineName;
                infoUtente.Versione = Environment.OSVersion.VersionString;
                // The Framework text comes from the registry mapping in Get45PlusFromRegistry.
                infoUtente.Framework = Get45PlusFromRegistry();
                WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
                // The asynchronous send is started and not awaited, so a failure of the call is
                // not seen here.
                ws.InsertInfoCliente64Async(infoUtente, Environment.Is64BitOperatingSystem);
            }

        }

        /// <summary>
        /// Skipped in debug, for licence "9999" and for the ADMIN user; otherwise the uploads run
        /// on a BackgroundWorker so that the slow web calls do not hold the UI thread.
        /// </summary>
        internal void InviaDatiCollegamento()
        {
            if (InfoGlobali.ModalitaDebug || InfoGlobali.LicenzaUso == "9999" || InfoGlobali.CodiceUtente.ToUpper() == "ADMIN") return;
            if (Varie.VerificaConnessione())
            {
                BackgroundWorker worker = new BackgroundWorker();
                worker.DoWork += bw_InvioDatiZENRELOR;
                worker.RunWorkerAsync();
            }
        }

        /// <summary>
        /// Runs on a background thread: it uploads connection data, sends payslips when due and
        /// applies pending payroll transfers. It touches no UI element.
        /// </summary>
        private void bw_InvioDatiZENRELOR(object sender, DoWorkEventArgs e)
        {
            var mp = new MainProvider();
            DatiCollegamento[] datiCollegamento = mp.LeggiDatiCollegamento();
            WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
            // Connection data is uploaded only when there is at least one record.
            if (datiCollegamento != null && datiCollegamento.Count() > 0)
            {
                wsa.InsertDatiCollegamento(datiCollegamento);
            }

            LicenzePaghe licenzePaghe = wsa.LeggiLicenzaPaghe(Convert.ToInt32(InfoGlobali.LicenzaUso));
            // Payslips are sent when they were never sent, or when the last send plus one month
            // falls before today. For example, a send 40 days ago qualifies and one 10 days ago
            // does not.
            if (licenzePaghe != null && (licenzePaghe.UltimoInvio == null || licenzePaghe.UltimoInvio.Value.AddMonths(1) < DateTime.Today))
            {
                mp.InviaCedolini(wsa, licenzePaghe);
            }

            LicenzePagheTravasi[] licenzePagheTravasis = wsa.LeggiLicenzePagheTravasi(Convert.ToInt32(InfoGlobali.LicenzaUso));
            if (licenzePagheTravasis != null && licenzePagheTravasis.Count() > 0)
            {
                // Each transfer is applied locally first; its date is marked on the web service
                // only when the local update reports success, so a failed one is offered again on
                // the next run.
                for (int i = 0; i < licenzePagheTravasis.Length; i++)
                {
                    var fatto = mp.AggiornaPassaggioCentroPaghe(licenzePagheTravasis[i]);
                    if (fatto)
                        wsa.AggiornaDataLicenzePagheTravasi(licenzePagheTravasis[i].Id);
                }
            }

        }

        /// <summary>
        /// Returns true when the SQL Server named-instance service cannot be queried or fails to
        /// start. A stopped or stop-pending service is started and waited on first.
        /// </summary>
        private bool VerificaIstanzaSQLInattiva()
        {
            var swistanzainattiva = false;
            var servizio = "MSSQL$ZENRELOR";
            string nomiservizio;
            ServiceController sqlService = new ServiceController(servizio);

            // Reading Status throws when the service does not exist, which is treated as an
            // inactive instance.
            try
            {
                nomiservizio = sqlService.Status.ToString();
            }
            catch (Exception exception)
            {
                Console.WriteLine("Service not found. It is probably not installed. [exception=" + exception.Message + "]");
                return true;
            }

            if (sqlService.Status.Equals(ServiceControllerStatus.Stopped) | sqlService.Status.Equals(ServiceControllerStatus.StopPending))
            {
                try
                {
                    Console.WriteLine("Starting the service...");
                    sqlService.Start();
                    // WaitForStatus without a timeout blocks until the service reports Running.
                    sqlService.WaitForStatus(ServiceControllerStatus.Running);
                    Console.WriteLine("The service is now " + sqlService.Status.ToString());
                }
                catch (Exception exception)
                {
                    Console.WriteLine("Error in starting the service: " + exception.Message);
                    swistanzainattiva = true;
                }
            }
            return swistanzainattiva;
        }


        /// <summary>
        /// Controllo di eventuali chiamate dal ZENRELOR.
        /// Il controllo presero è su file o cartelli che non devono esserci e viceversa.
        /// </summary>
        private void CheckZENRELORFiles()
        {
            // Controllo file
            var ok = false;
            // SMO checks that the files database exists on the mode's instance
            // (NomeIstanzaSQLAmbiente), not on any per-user instance override.
            ServerConnection serverConnection =
                new ServerConnection(InfoGlobali.IndirizzoServer + @"\" + InfoGlobali.NomeIstanzaSQLAmbiente, "sa",
                                     "<SA_PASSWORD>");
            var server = new Microsoft.SqlServer.Management.Smo.Server(serverConnection);
            Database dnrfilesdb = server.Databases["ZENRELOR_Files"];
            if (dnrfilesdb != null)
                ok = true;
            if (ok)
            {
                using LibreriaFilesContext context = new LibreriaFilesContext();
                try
                {
                    // Reading one comuni row checks that the table exists and has data: an empty
                    // table makes First throw, and this counts as missing tables as well.
                    var com = context.comuni.First();
                }
                catch (Exception)
                {
                    ok = false;
                }
            }
            if (!ok)
            {
                MessageBox.Show("ATTENZIONE! Mancano le tabelle interne, premere OK per iniziare il download",
                                InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                // Missing or empty tables start the download of the internal tables, after an
                // information message.
                Aggiornamenti.EseguiRecuperoTabelle();
            }
        }


        // Aggiorna le modifiche effettuate
        internal void AggiornamentoClient()
        {
            // The client update comes only from the web release packages; see AggiornaClientdaFtp.
            AggiornaClientdaFtp();
        }
        /// <summary>
        /// Se è stato dato cambio di utente o di ultimo aggiornamento prima di iniziare
        /// a mostrare la pagina di benvenuto lo programma si ri- apre...
        /// </summary>
        internal void RipartenzaClient()
        {
            // Either the files were replaced or a restart was requested, and the program then
            // relaunches itself; otherwise this start either follows a restart or is a plain
            // start, and the two are told apart by UtenteRiavvio.
            string chiaveregistro = Regedit.ChiaveRegistro();
            // Se ho aggiornato ricominciamo da capo....
            if (AggiornatoClient || InfoGlobali.Ripartenza)
            {
                // The relaunch is tied to Application.Exit so that it starts only as this process
                // exits. Replace turns ".dll" into ".exe" in the assembly path, so for example
                // Main.dll becomes Main.exe.
                Application.Current.Exit += new ExitEventHandler((sender, e) => { Varie.ProcessStart(Application.ResourceAssembly.Location.Replace("dll", "exe")); });
                Application.Current.Shutdown();
                // The user written here is read back as UtenteRiavvio on the next start, which
                // marks that start as a restart.
                Regedit.ScriviChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "UtenteRiavvio", InfoGlobali.CodiceUtente);
            }
            else
            // Se c'è una variabile di riavvio la lo elimino dalla chiave e setto la variabile
            {
                // On the first start after a restart the marker is cleared and the backup folder
                // is kept. Only the plain start after it deletes the backup, so replaced files
                // survive one restart.
                if (!string.IsNullOrEmpty(InfoGlobali.UtenteRiavvio))
                {
                    InfoGlobali.UtenteRiavvio = string.Empty;
                    Regedit.ScriviChiave(Regedit.TipoRegistro.chkcurrent, chiaveregistro, "UtenteRiavvio", InfoGlobali.UtenteRiavvio);
                }
                else
                // Cancella la directory di backup
                {
                    // Only the top-level files of the backup folder are deleted before the folder
                    // itself is removed.
                    string dir = Environment.CurrentDirectory + "\\backup";
                    if (Directory.Exists(dir))
                    {
                        DirectoryInfo directorydaeliminare = new DirectoryInfo(dir);
                        foreach (FileInfo fileinfo in directorydaeliminare.GetFiles())
                            fileinfo.Delete();
                        Directory.Delete(dir);
                    }

                }
            }
        }


        // Aggiorna i file patches scaricati
        internal void AggiornamentoPatches()
        {
            // Patches are taken from the PatchesScaricate folder on the server share, which uses
            // NomeServer and not IndirizzoServer; when the folder is missing nothing happens.
            string localdir = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\PatchesScaricate";
            if (!Directory.Exists(localdir))
                return;

            // swKill starts false so that the first file to copy kills the other processes; see
            // VerificaFileDaAggiornare.
            bool swKill = false;
            try
            {
                // Any IO or other failure is shown with the same text, and startup goes on with
                // whatever files were already copied.
                VerificaFileDaAggiornare(localdir, "", swKill);
            }
            catch (IOException ex)
            {
                MessageBox.Show(@"Errore AggiornaClientdaPatch " + ex.Message);
            }
            catch (Exception ex)
            {
                MessageBox.Show(@"Errore AggiornaClientdaPatch " + ex.Message);
            }
        }


        /// <summary>
        /// Recursively mirrors the remote folder tree into the working directory. A file is copied
        /// when it is missing locally or when the remote copy has a later LastWriteTime, and the
        /// local file is first moved into the backup folder.
        /// </summary>
        private void VerificaFileDaAggiornare(string CartellaAggiornamenti, string nomedirectory, bool swKillMain)
        {
            // nomedirectory is the subfolder path relative to the root, with a leading backslash.
            // For example, a remote folder CartellaAggiornamenti\\sub\\deep gives "\\sub\\deep",
            // which is appended to both the local and the remote base.
            string pathLocale = Environment.CurrentDirectory + @"\";
            if (nomedirectory != "")
                pathLocale += nomedirectory + @"\";
            string pathRemoto = CartellaAggiornamenti + @"\";
            if (nomedirectory != "")
                pathRemoto += nomedirectory + @"\";
            string percorsoCompletoLocale = string.Empty;
            foreach (string itemFile in Directory.GetFiles(pathRemoto))
            {
                // Files whose full path contains a folder named query, in any case, are never
                // copied.
                if (!itemFile.ToLower().Contains(@"\query\"))
                {
                    FileInfo fileremoto = new FileInfo(itemFile);
                    bool swCopia = false;
                    percorsoCompletoLocale = pathLocale + fileremoto.Name;
                    if (!File.Exists(percorsoCompletoLocale))
                    {
                        if (!string.IsNullOrEmpty(pathLocale))
                            if (!Directory.Exists(pathLocale))
                                Directory.CreateDirectory(pathLocale);
                        swCopia = true;
                    }
                    else
                    {
                        FileInfo filelocale = new FileInfo(percorsoCompletoLocale);
                        // Only a strictly later remote time triggers a copy. The old local file
                        // moves to the backup folder, replacing any earlier backup of the same
                        // name, which also clears the target for File.Copy.
                        if (fileremoto.LastWriteTime > filelocale.LastWriteTime)
                        {
                            swCopia = true;
                            string dir2 = Environment.CurrentDirectory + @"\backup";
                            if (!Directory.Exists(dir2))
                                Directory.CreateDirectory(dir2);
                            if (File.Exists(dir2 + @"\" + filelocale.Name))
                                File.Delete(dir2 + @"\" + filelocale.Name);
                            File.Move(filelocale.FullName, dir2 + @"\" + filelocale.Name);
                        }
                    }
                    if (swCopia)
                    {
                        // Other processes are killed before the first copy. swKillMain is a value
                        // parameter, so setting it here does not reach the caller, and a sibling
                        // folder may kill the processes again.
                        if (!swKillMain)
                        {
                            Varie.KillAltriProcessi();
                            swKillMain = true;
                        }
                        File.Copy(fileremoto.FullName, percorsoCompletoLocale);
                        // Any copied file marks the client as updated, which makes
                        // RipartenzaClient relaunch the program.
                        AggiornatoClient = true;
                    }
                }
            }
            // Subfolders are handled after the files of the current folder, each with its path
            // relative to CartellaAggiornamenti.
            foreach (string itemDir in Directory.GetDirectories(pathRemoto))
            {
                string nomedirs = itemDir.Replace(CartellaAggiornamenti, "");
                VerificaFileDaAggiornare(CartellaAggiornamenti, nomedirs, swKillMain);
            }
        }

        /// <summary>
        /// Debug only: copies libraries whose names contain "libreria" together with "stampe" or
        /// "paghe" from their bin\\debug build folders under the fixed source root when the build
        /// output is newer.
        /// </summary>
        private void VerificaFileDaAggiornareDebug()
        {
            string pathLocale = Environment.CurrentDirectory;
            string pathRemoto = @"C:\ZENRELOR.NET\ZENRELOR.NET.core";
            foreach (var itemFile in Directory.GetFiles(pathLocale).Where(x => x.ToLower().Contains("libreria") && (x.ToLower().Contains("stampe") || x.ToLower().Contains("paghe"))))
            {
                FileInfo fileLocale = new FileInfo(itemFile);
                FileInfo filepathremoto;
                // The source path comes from the file name. For example, LibreriaPaghe.dll maps to
                // root\\paghe\\LibreriaPaghe\\bin\\debug\\ followed by InfoGlobali.Framework and
                // the file name; names without "paghe" drop the paghe level.
                if (fileLocale.Name.ToLower().Contains("paghe"))
                    filepathremoto = new FileInfo(pathRemoto + @"\paghe\" + Path.GetFileNameWithoutExtension(fileLocale.Name) + @"\bin\debug\" + InfoGlobali.Framework + fileLocale.Name);
                else
                    filepathremoto = new FileInfo(pathRemoto + @"\" + Path.GetFileNameWithoutExtension(fileLocale.Name) + @"\bin\debug\" + InfoGlobali.Framework + fileLocale.Name);
                // Overwrites only when the build output has a later LastWriteTime.
                if (filepathremoto.LastWriteTime > fileLocale.LastWriteTime)
                    File.Copy(filepathremoto.FullName, fileLocale.FullName, true);

            }
        }

        /// <summary>
        /// Verifica se ci sono aggiornamenti di personalizzazioni in attesa
        /// </summary>
        private void AggiornamentoPersonalizzazioni()
        {
            // Downloads the licence-specific print library and its symbol file from the FTP folder
            // LibreriaStampe when the local copy is missing or older than the server's.
            GestioneFtp gestioneFtp = new GestioneFtp();
            List<DateTime> arrayData = null;
            // GetFileList returns the names together with a parallel list of dates through
            // arrayData; index j in one list matches index j in the other.
            string[] filelist = gestioneFtp.GetFileList("LibreriaStampe", "DLL", out arrayData);
            // The expected name is built from the licence; for example, licence 123 gives
            // LibreriaStampe123.DLL. The name is relative, so FileInfo resolves it against the
            // current directory.
            string pathLocale = "LibreriaStampe" + InfoGlobali.LicenzaUso + ".DLL";
            if (filelist == null || filelist.Count() == 0)
                return;
            // The name match ignores case; without a match the method ends before the index loop
            // below.
            string trovato = filelist.Where(x => x != null).FirstOrDefault(x => x.ToLower() == pathLocale.ToLower());
            if (string.IsNullOrEmpty(trovato))
                return;
            var j = 0;
            // Finds the position of the same name so that its server date can be read from
            // arrayData.
            while (filelist[j].ToLower() != pathLocale.ToLower())
                j++;
            DateTime dtremoto = arrayData[j];
            FileInfo fileInfo = new FileInfo(pathLocale);
            if (!fileInfo.Exists || fileInfo.LastWriteTime < dtremoto)
            {
                gestioneFtp.ScaricoFtp("LibreriaStampe", pathLocale, Environment.CurrentDirectory);
                // The PDB name comes from replacing the upper-case "DLL" in the built name, for
                // example LibreriaStampe123.PDB.
                pathLocale = pathLocale.Replace("DLL", "PDB");
                gestioneFtp.ScaricoFtp("LibreriaStampe", pathLocale, Environment.CurrentDirectory);
            }
        }

        // Svuota la cartella degli errori che erano andati in timeout...
        private void SvuotaErrori()
        {
            // Targets this terminal's folder under LogErrori on the server share.
            string localdir = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\LogErrori\" + InfoGlobali.NomeTerminale + @"\";
            if (Directory.Exists(localdir))
            {
                // Deletes only the files that match the ".xml" search pattern in this terminal's
                // folder.
                foreach (var file in Directory.GetFiles(localdir, ".xml"))
                    File.Delete(file);
            }
        }
        //Applica il dizionario di risorse
        private void ApplicaStile()
        {
            // An empty NomeSkin falls back to the "generic" theme.
            string nomeskin = InfoGlobali.NomeSkin;
            if (string.IsNullOrEmpty(InfoGlobali.NomeSkin))
                nomeskin = "generic";
            ResourceDictionary theme = new ResourceDictionary();
            try
            {
                // Setting Source loads the theme XAML. If it fails, a message names the requested
                // skin and "generic" is loaded in its place.
                theme.Source = new Uri("themes\\" + nomeskin + ".xaml", UriKind.Relative);
            }
            catch (Exception ex)
            {
                MessageBox.Show("Impossibile applicare lo stile " + InfoGlobali.NomeSkin, InfoGlobali.TitoloMessaggio);
                nomeskin = "generic";
                theme.Source = new Uri("themes\\" + nomeskin + ".xaml", UriKind.Relative);
                string miserr = ex.ToString();
            }
            // The theme is merged into the application resources, so FindResource calls in this
            // window and in others see its styles; each call adds one more merged dictionary.
            ResourceDictionary dict = (Application.Current as App).Resources;
            dict.MergedDictionaries.Add(theme);
            Image img = new Image();
            // Remote desktop sessions get the SfondoProgramma256 background instead of
            // SfondoProgramma.
            if (!SystemInformation.TerminalServerSession)
                img.Source = (ImageSource)FindResource("SfondoProgramma");
            else
                img.Source = (ImageSource)FindResource("SfondoProgramma256");

            img.Stretch = Stretch.Fill;
            // The background is the first child added to ZENRELORGriglia at startup, which is what
            // the teleassistenza and toglisfondo commands expect when they remove child 0.
            ZENRELORGriglia.Children.Add(img);
        }

        // Window proprieties events
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // For licence "21" with user UTENTEPROVA the window takes the right half of the work
            // area. For example, on a 1920-wide screen with no side taskbar, Width is 960 and Left
            // = 960*2-960 = 960, while Height is the screen height minus any bottom taskbar.
            if (InfoGlobali.LicenzaUso == "21" && InfoGlobali.CodiceUtente.ToUpper() == "UTENTEPROVA")
            {

                Width = (SystemParameters.PrimaryScreenWidth - (Screen.PrimaryScreen.Bounds.Right - Screen.PrimaryScreen.WorkingArea.Right)) / 2;
                Height = SystemParameters.PrimaryScreenHeight - (Screen.PrimaryScreen.Bounds.Bottom - Screen.PrimaryScreen.WorkingArea.Bottom);
                Left = Width * 2 - Width;
                Top = 0;
                WindowState = System.Windows.WindowState.Normal;
            }

            // The tree menu is built here and not in the constructor because it needs vvmodel and
            // the loaded dock panel.
            CreaTreeMenu();
            //Creo eventi conosciuti solo da questa window

            Closed += MainWindow_Closed;
            //Inserisco il form treemenu nel dockpanel
            dcpTreemenu.Children.Add(treemenudnr);
            // The tree menu starts collapsed, and SetOrder then runs on the new instance.
            treemenudnr.ChiudiTreemenu();
            treemenudnr.SetOrder();
        }

        /// <summary>
        /// Builds a new tree menu on the current view model and wires its events. The left margin
        /// of the content panel leaves room for it: 211 when the menu is locked open, 42 otherwise.
        /// </summary>
        private void CreaTreeMenu()
        {
            treemenudnr = new TreeMenu.TreeMenu(vvmodel);
            treemenudnr.CloseTreeMenu += treemenudnr_CloseTreeMenu;
            treemenudnr.RidimTreeMenu += treemenudnr_RidimTreeMenu;
            treemenudnr.SelezitemTreeMenu += treemenudnr_SeleztitemTreeMenu;
            treemenudnr.CambiaStato += treemenudnr_RidimTreeMenu;

            if (treemenudnr.IsLocked())
                dcpZENRELOR.Margin = new Thickness(211, 0, 0, 0);
            else
                dcpZENRELOR.Margin = new Thickness(42, 0, 0, 0);
        }

        // Eventi che ricevono dal TreeMenu
        private void MainWindow_Closed(object sender, EventArgs e)
        {
            // Closing the window runs the same close sequence as the close command; the
            // swChiudiMain flag in ChiudiMain keeps it from running twice.
            ChiudiMain();
        }

        private void ApriMain()
        {
            Application.Current.Shutdown();
        }
        /// <summary>
        /// Runs the close sequence at most once after a user is logged in: it closes the till when
        /// that module is active, closes the accesses, logs "CP" and sets swChiudiMain. With no
        /// logged user it only shuts down and leaves the flag unset.
        /// </summary>
        private void ChiudiMain()
        {
            if (!swChiudiMain)
            {
                // Chiusura
                if (Varie.controlloattivazionemodulo(65, DateTime.Today) == true)
                    VarieHotel.ChiusuraCassaAutomatica();

                if (InfoGlobali.CodiceUtente == null)
                {
                    Application.Current.Shutdown();
                }
                else
                {
                    ControlloAttivazione.ChiudiAccessi();
                    RegistrazioneAccesso("CP");
                    swChiudiMain = true;
                    Application.Current.Shutdown();
                }
            }
        }

        /// <summary>
        /// With the tree menu closed, the content panel takes the full width.
        /// </summary>
        private void treemenudnr_CloseTreeMenu(object sender, EventArgs e)
        {
            //Nascondo il treeview e mostro la griglia zenrelor a doppio
            dcpZENRELOR.Margin = new Thickness(0, 0, 0, 0);
        }
        /// <summary>
        /// When the tree menu is locked or hidden, the content starts after its full width;
        /// otherwise only the 42-unit strip is reserved.
        /// </summary>
        private void treemenudnr_RidimTreeMenu(object sender, EventArgs e)
        {
            if (treemenudnr.IsLocked() || dcpTreemenu.Visibility == Visibility.Hidden)
                dcpZENRELOR.Margin = new Thickness(dcpTreemenu.Width, 0, 0, 0);
            else
                dcpZENRELOR.Margin = new Thickness(42, 0, 0, 0);

        }
        private void treemenudnr_SeleztitemTreeMenu(object sender, EventArgs e)
        {
            // Tree-menu selections reuse the menu click path; mi_Click gets the menu Id from the
            // sender's Tag.
            mi_Click(sender, (RoutedEventArgs)e);
        }

        private bool? Login()
        {
            WPFLogin WPFLog = new WPFLogin();

            // MostraDialog gives a nullable result; only false closes the program, and callers act
            // on true.
            bool? ok = WPFLog.MostraDialog();

            if (ok == false)
            {
                ChiudiMain();
            }
            return ok;
        }

        /// <summary>
        /// Rebuilds the main menu and the toolbar for InfoGlobali.ModuloUtente. Both are cleared
        /// first so that a module or user change leaves no stale items.
        /// </summary>
        private void CreaMenu()
        {
            int idmodulo = InfoGlobali.ModuloUtente;
            DNRWPFMenu.Items.Clear();
            toolBar1.Items.Clear();
            // Entries with IdModulo 100 are included in every module's menu, next to the entries
            // of the current module.
            List<ZENRELORMenu> menumodulo = vvmodel.ListaZENRELORMenu.Where(listamenu => listamenu.IdModulo == idmodulo || listamenu.IdModulo == 100).ToList();
            List<ZENRELORMenu> menuprima = menumodulo.Where(listamenu => listamenu.IdParent == 0).OrderBy(c => c.Ordine).ToList();
            foreach (ZENRELORMenu item in menuprima)
            {
                var dnrmenu = vvmodel.ListaZENRELORMenuProfilo.FirstOrDefault(z => z.Id == item.Id);
                // An entry appears only when the user's profile has an entry with the same Id that
                // is enabled; a missing profile entry hides it just as a disabled one does.
                if (dnrmenu != null && dnrmenu.Abilitato == true)
                {
                    MenuItem mi = new MenuItem();
                    mi.Name = "Menu" + item.Id;
                    mi.Header = item.Descrizione;
                    mi.SubmenuOpened += mi_SubmenuOpened;
                    mi.MouseEnter += mi_MouseEnter;
                    mi.Margin = new Thickness(0, 4, 0, 0);

                    //Inserisco l'item di menu nel menu
                    DNRWPFMenu.Items.Add(mi);

                    // Children are added recursively under the new item, starting from its Id.
                    nodimenu(mi, menumodulo, item.Id);
                }
            }

            // Modulo
            if(vvmodel.ListaZENRELORModuliProfili.Count>1)
            { 
            // The module switcher is added only when the profile has more than one module; its
            // SelectedValue is the module Id, which CambioModulo reads back.
            ComboBox cb = new ComboBox();
            cb.ItemsSource = vvmodel.ListaZENRELORModuliProfili;
            cb.DisplayMemberPath = "Descrizione";
            cb.SelectedValuePath = "Id";
            cb.SelectedValue = InfoGlobali.ModuloUtente;
            cb.Width = 150;
            cb.SelectionChanged += CambioModulo;
            cb.Focusable = false;
            toolBar1.Items.Add(cb);
            }

            // For module 12 the side panel is opened through the matrimonidatecontatti command;
            // for any other module it is removed.
            if (idmodulo == 12)
                apridatecontattimatrimoni();
            else
                chiudidatecontattimatrimoni();

        }

        private void mi_MouseEnter(object sender, System.Windows.Input.MouseEventArgs e)
        {
            System.Windows.Controls.MenuItem mnu = sender as System.Windows.Controls.MenuItem;

            // An item whose submenu is open keeps its foreground; otherwise the colour is reset to
            // the theme's ColoreTestoMenu brush.
            if (mnu.IsSubmenuOpen) return;

            risettacolore(mnu);
        }

        private void mi_SubmenuOpened(object sender, RoutedEventArgs e)
        {
            System.Windows.Controls.MenuItem mnu = sender as System.Windows.Controls.MenuItem;
            risettacolore(mnu);
        }

        private void risettacolore(System.Windows.Controls.MenuItem m)
        {
            m.Foreground = (SolidColorBrush)FindResource("ColoreTestoMenu");
        }

        /// <summary>
        /// Adds the enabled children of idparent, ordered by Ordine, under mi and recurses into
        /// each. A missing or disabled profile entry skips the whole subtree below it.
        /// </summary>
        private void nodimenu(MenuItem mi, List<ZENRELORMenu> menumodulo, int idparent)
        {
            List<ZENRELORMenu> menumoduloultimo = menumodulo.Where(listamenu => listamenu.IdParent == idparent).OrderBy(c => c.Ordine).ToList();
            foreach (ZENRELORMenu item in menumoduloultimo)
            {
                var dnrmenu = vvmodel.ListaZENRELORMenuProfilo.FirstOrDefault(z => z.Id == item.Id);
                if (dnrmenu != null && dnrmenu.Abilitato == true)
                {
                    // The Separatore flag puts a styled separator before the item; it does not
                    // replace the item.
                    if (item.Separatore)
                    {
                        Separator sp = new Separator();
                        sp.Style = (Style)FindResource("StileSeparator");
                        mi.Items.Add(sp);
                    }
                    MenuItem mi1 = new MenuItem();
                    mi1.Name = "Menu" + item.Id;
                    mi1.Header = item.Descrizione;

                    // Only entries with a program (IdProgramma not 0) are clickable, and their Tag
                    // holds the menu Id that dnrmenu resolves. Entries without a program act
                    // purely as submenu headers.
                    if (item.IdProgramma != 0)
                    {
                        mi1.Tag = item.Id;
                        mi1.Click += mi_Click;
                        if (!string.IsNullOrEmpty(item.Icona))
                        {
                            BitmapImage myBitmapImage = new BitmapImage();
                            myBitmapImage.BeginInit();
                            myBitmapImage.UriSource = new Uri(@"Images\" + item.Icona, UriKind.Relative);
                            myBitmapImage.EndInit();
                            // Two Image elements share one bitmap, because a WPF element can have
                            // only one visual parent: one goes to the menu item and one to the
                            // toolbar button.
                            Image image = new Image();
                            image.Source = myBitmapImage;
                            Image img = new Image();
                            img.Source = myBitmapImage;
                            img.Height = 16.0;
                            img.Width = 16.0;
                            mi1.Icon = img;

                            // The toolbar button carries the same Id in Tag and the same Click
                            // handler, so the button and the menu item open the same entry.
                            Button button = new Button();
                            button.Name = "Button" + item.Id;
                            button.Content = image;
                            button.ToolTip = item.Tooltip;
                            button.Tag = item.Id;
                            button.Focusable = false;
                            button.Click += mi_Click;
                            toolBar1.Items.Add(button);
                            Separator separator = new Separator();
                            toolBar1.Items.Add(separator);
                        }
                    }
                    mi.Items.Add(mi1);

                    nodimenu(mi1, menumodulo, item.Id);
                }
            }
        }

        /// <summary>
        /// Resolves the clicked entry and either runs it as a built-in command, when its
        /// PathAssembly file does not exist, or opens its assembly's Page.xaml in a closeable tab,
        /// focusing an existing tab of the same name instead of opening a second one.
        /// </summary>
        private void mi_Click(object sender, RoutedEventArgs e)
        {
            ZENRELORMenu menu;
            // dnrmenu returns null for senders that are not a MenuItem, a Button or a
            // TreeViewItem, and the click is then ignored.
            menu = dnrmenu(sender);

            if (menu == null)
                return;

            // A missing assembly file means the menu's NomeAssembly is a built-in command name
            // handled by ZENRELORRichiamoInterno.
            if (!File.Exists(menu.PathAssembly))
            {
                ZENRELORRichiamoInterno(menu.NomeAssembly);
            }
            else
            {
                // A tab's Name takes no dot, which an assembly name such as RateiRisconti.VVModel holds.
                string nomeassembly = menu.NomeAssembly.Replace(".", "_");
                // tb is reused only while it is still in the grid. CloseTab removes it once it is
                // empty, and in that case a new TabControl is created and added at the end of this
                // method.
                var _gridControl = ZENRELORGriglia.Children.Contains(tb);
                bool swRileva = false;
                if (!_gridControl)
                    tb = new TabControl();
                // Underscores and hyphens are stripped from the description used for the tab
                // header; the change is made on the menu object itself, so it persists in the view
                // model list.
                menu.Descrizione = menu.Descrizione.Replace("_", "").Replace("-", "");
                // Tabs are matched by Name; a match only focuses that tab, and no second copy is
                // opened.
                foreach (TabItem item in tb.Items)
                {
                    if (item.Name == nomeassembly)
                    {
                        swRileva = true;
                        item.Focus();
                    }
                }
                if (!swRileva)
                {
                    if (!File.Exists(menu.PathAssembly))
                    {
                        MessageBox.Show("Funzione non implementata");
                    }
                    else
                    {
                        // Logs "AF" with the tab name, which has dots replaced by underscores;
                        // ChiudiFunzione later logs "CF" with the same name.
                        RegistrazioneAccesso("AF", nomeassembly);
                        //Genero il tabitem...
                        CloseableTabItem tbitem = new CloseableTabItem();
                        tbitem.Name = nomeassembly;
                        StackPanel sp = new StackPanel() { Orientation = System.Windows.Controls.Orientation.Horizontal };
                        BitmapImage myBitmapImage = new BitmapImage();
                        myBitmapImage.BeginInit();
                        myBitmapImage.UriSource = new Uri(@"images\" + menu.Icona, System.UriKind.Relative);
                        myBitmapImage.EndInit();
                        System.Windows.Controls.Image image = new System.Windows.Controls.Image() { Height = 12, Source = myBitmapImage };
                        System.Windows.Controls.TextBlock tbtesto = new TextBlock();
                        tbtesto.Text = " " + menu.Descrizione;
                        sp.Children.Add(image);
                        sp.Children.Add(tbtesto);
                        tbitem.Name = nomeassembly;
                        tbitem.Header = sp;
                        this.tb.Items.Add(tbitem);
                        tbitem.CloseTab += ChiudiFunzione;
                        //Carico l'assembly del programma
                        var myassembly = Assembly.LoadFrom(@menu.PathAssembly);
                        Frame CustCtrl = new Frame();
                        try
                        {
                            // A failure to set Source is only reported, and the tab stays open
                            // with an empty frame.
                            CustCtrl.Source = new Uri("pack://application:,,,/" + myassembly.GetName().Name + ";component/Page.xaml", System.UriKind.Absolute);
                        }
                        catch (Exception ex)
                        {
                            MessageBox.Show(ex.InnerException.Message);
                        }
                        CustCtrl.VerticalAlignment = System.Windows.VerticalAlignment.Top;
                        CustCtrl.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
                        CustCtrl.BorderBrush = Brushes.Black;
                        CustCtrl.Margin = new Thickness(0, 0, 0, 0);
                        // Add the Content
                        // Create DropShadowEffet
                        DropShadowEffect myDropShadowEffect = new DropShadowEffect();
                        myDropShadowEffect.Color = Colors.Black;
                        CustCtrl.Effect = myDropShadowEffect;
                        tbitem.Content = CustCtrl;
                        tbitem.Focus();
                        // Aggiungo il tag al TabItem...
                        tbitem.Tag = menu.PathAssembly;
                        if (!_gridControl)
                            this.ZENRELORGriglia.Children.Add(tb);
                    }
                }
            }
        }

        /// <summary>
        /// Static so that the static nuovaPagina can also attach it; it logs "CF" with the closing
        /// tab's Name.
        /// </summary>
        static private void ChiudiFunzione(object sender, RoutedEventArgs e)
        {
            TabItem itab = sender as TabItem;
            RegistrazioneAccesso("CF", itab.Name);
        }
        /// <summary>
        /// Every access record goes through Varie.AggiornaLogAccessi. The codes used in this window
        /// are AP at startup, CP at close, AF when a page opens, CF when it closes and AI for a
        /// logged internal command.
        /// </summary>
        private static void RegistrazioneAccesso(string tipo, string funzione="")
        {
            Varie.AggiornaLogAccessi(tipo, funzione);
        }

        /// <summary>
        /// Runs a built-in command by name, ignoring case. Names that match none of the cases get a
        /// "not implemented" message.
        /// </summary>
        private void ZENRELORRichiamoInterno(string richiamo)
        {
            // Every command except the ones listed here is logged as "AI" before it runs.
            switch (richiamo.ToLower())
            {
                case "extempor":
                case "calcolatrice":
                case "ppp":
                case "informazioni":
                case "eseguiscript":
                case "visualizzatreemenu":
                case "db":
                case "toglisfondo":
                case "cambiaclu":
                case "mac":
                    break;
                default:
                    RegistrazioneAccesso("AI", richiamo.ToLower());
                    break;
            }

            switch (richiamo.ToLower())
            {
                case "cambioutente":
                    // UtentePartenza is emptied before Login runs. On success the view model,
                    // style, menu, status bar and tree menu are rebuilt for the new user, and the
                    // tab control is removed from the grid.
                    InfoGlobali.UtentePartenza = string.Empty;
                    var ok = Login();
                    if (ok == true)
                    {
                        // The same profile and activation checks as at startup are repeated for
                        // the new user; a failure closes the program.
                        vvmodel = new MainVVM();
                        if (vvmodel.ListaZENRELORModuliProfili.Count == 0)
                        {
                            MessageBox.Show("Attenzione!!! Profilo non corretto");
                            ChiudiMain();
                        }

                        var attivazione = ControlloAttivazione.CtrAttivazione();
                        if (attivazione != TipoAttivazione.AttivazioneOk)
                        {
                            MessageBox.Show("Attenzione!!! Attivazione incorretta!");
                            ChiudiMain();
                        }

                        MenuItem mi = new MenuItem();
                        ApplicaStile();
                        CreaMenu();
                        CaricaStatusBar();
                        // Removing tb from the grid makes the next page open create a new
                        // TabControl.
                        if (ZENRELORGriglia.Children.Contains(tb))
                            ZENRELORGriglia.Children.Remove(tb);
                        // The existing tree menu is pointed at the new view model and its buttons
                        // are rebuilt, showing the new user's module.
                        treemenudnr.SetViewModel(vvmodel);
                        treemenudnr.CreaBottoniTreeView();
                        treemenudnr.MostraTreeView(InfoGlobali.ModuloUtente);

                        InfoGlobali.NumeroCassa = Email.LeggiNumeroCassaTecnico();
                    }
                    break;
                case "cambiopassword":
                    var wpflog = new WPFCambioPassword();
                    wpflog.ShowDialog();
                    break;
                case "chiuditutto":
                    // With tabs open, closing needs confirmation; Cancel, which is also the
                    // default button, keeps the program running.
                    if (ContaPannelli() > 0)
                    {
                        if (MessageBox.Show("Altri programmi in esecuzione! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel,
                            MessageBoxImage.Question, MessageBoxResult.Cancel) == MessageBoxResult.Cancel)
                            break;
                    }
                    ChiudiMain();
                    break;
                case "visualizzatreemenu":
                    // Makes the tree menu visible again by building a new instance and adding it
                    // to the dock panel.
                    dcpTreemenu.Visibility = Visibility.Visible;
                    CreaTreeMenu();
                    treemenudnr.CreaBottoniTreeView();
                    dcpTreemenu.Children.Add(treemenudnr);
                    treemenudnr.ChiudiTreemenu();
                    treemenudnr.SetOrder();
                    break;
                case "cambiogruppo":
                    // Changing group or company is refused while any tab is open, because open
                    // pages were loaded against the current database or company.
                    if (ContaPannelli() > 0)
                        MessageBox.Show("Altri programmi in esecuzione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    else
                    {
                        CambioGruppo();
                        CaricaStatusBar();
                    }
                    break;
                case "cambiomese":
                    CambioMese();
                    break;
                case "cambioazienda":
                    if (ContaPannelli() > 0)
                        MessageBox.Show("Altri programmi in esecuzione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    else
                        CambioAzienda();
                    break;
                case "teleassistenza":
                    // Only one remote-assistance session may run; a running process with that name
                    // blocks a new one.
                    if (Varie.IfProcessExist("LiveLet"))
                    {
                        MessageBox.Show("Un'altra istanza di teleassistenza è già in esecuzione!");
                        break;
                    }
                    var listaassistenza = new List<Assistenza>();
                    var wsw = EndPoints.CreaIstanzaWSInterventi();
                    // Loads the open support requests for this licence, using the state string
                    // "AP". With none, the user must confirm, and No is the default button.
                    listaassistenza = new List<Assistenza>(wsw.CaricaRichieste(InfoGlobali.LicenzaUso, null, null, "AP"));
                    if (listaassistenza.Count() == 0)
                    {
                        if (MessageBox.Show("Non è stata inserita una richiesta d'intervento! Confermi la teleassistenza?",
                                            InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                                            MessageBoxResult.No) == MessageBoxResult.No)
                            break;
                    }
                    // The background at child 0 is swapped for the SfondoProgramma256 image before
                    // the assistance process starts.
                    ZENRELORGriglia.Children.RemoveAt(0);
                    Image img = new Image();
                    img.Source = (ImageSource)FindResource("SfondoProgramma256");
                    img.Stretch = Stretch.Fill;
                    ZENRELORGriglia.Children.Insert(0, img);
                    Varie.RiposizionaDirectory();
                    Varie.ProcessStart("LiveLet");
                    break;
                case "extempor":
                    // The dialog always opens with alias search on and returns the chosen program
                    // name. Cancel, or no selection, ends the command.
                    CercaAlias = true;
                    WPFExtempor WPFextempor = new WPFExtempor();
                    WPFextempor.CercaAlias = CercaAlias;
                    WPFextempor.ShowDialog();
                    if (WPFextempor.DialogResult == null || WPFextempor.DialogResult == false || WPFextempor.Programma == null)
                        return;

                    if (CercaAlias != WPFextempor.CercaAlias)
                        CercaAlias = WPFextempor.CercaAlias;
                    // A few names typed in the dialog are special commands. Any other name is
                    // looked up as a program, by alias when CercaAlias is set, and then opened as
                    // a page or, when NuovaPagina does not return true, run as a built-in command.
                    switch (WPFextempor.Programma.ToString().ToLower())
                    {
                        case "eseguiscript":
                            ZENRELORRichiamoInterno(WPFextempor.Programma.ToString().ToLower());
                            break;
                        case "sbloccalock":
                            Lock.SbloccaLock();
                            break;
                        case "db":
                            Varie.RiposizionaDirectory();
                            Varie.ProcessStart("Database4");
                            break;
                        case "ppp":
                            // The result of Varie.Calcoloppp is shown only after the password
                            // dialog returns true.
                            var wpfinput = new WPFInputPassword("", "O");
                            wpfinput.ShowDialog();
                            if (wpfinput.DialogResult == null || wpfinput.DialogResult == false)
                                return;
                            MessageBox.Show(Varie.Calcoloppp().ToString());
                            break;
                        case "toglisfondo":
                            // Removes child 0 of the grid, which is the background image while it
                            // is still the first child.
                            ZENRELORGriglia.Children.RemoveAt(0);
                            break;
                        case "cambiaclu":
                            if (InfoGlobali.CodiceUtente.ToLower() == "admin")
                            {
                                var winCLU = new WPFCambiaCLU();
                                winCLU.ShowDialog();
                            }
                            break;
                        case "tele":
                            ZENRELORGriglia.Children.RemoveAt(0);
                            Image img1 = new Image();
                            img1.Source = (ImageSource)FindResource("SfondoProgramma256");
                            img1.Stretch = Stretch.Fill;
                            ZENRELORGriglia.Children.Insert(0, img1);
                            Varie.RiposizionaDirectory();
                            Varie.ProcessStart("LiveLetN");
                            break;

                        case "mac":
                            MessageBox.Show("MacAddress : " + Arp.LeggiMacAddressServer(), InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Information);
                            break;

                        default:                           
                            var programma = MainProvider.GetProgramma(WPFextempor.Programma.ToString(), CercaAlias);
                            if (programma == null)
                                return;
                            // Same fallback as at startup: a page that cannot be opened is tried
                            // as a built-in command.
                            if (!(bool)NuovaPagina(programma.NomeAssembly))
                                ZENRELORRichiamoInterno(programma.NomeAssembly);
                            break;
                    }

                    break;
                case "help":
                    // The help address is built from the module: a subfolder for modules 2, 3/13,
                    // 4 and 6/7, and a work-in-progress page for any other module.
                    string riferimento = @"http://www.gestionale.example/manuali/";
                    string sottopath = string.Empty;
                    switch (InfoGlobali.ModuloUtente)
                    {
                        case 2:
                            sottopath = "Contabilita";
                            break;
                        case 3:
                        case 13:
                            sottopath = "Magazzino";
                            break;
                        case 4:
                            sottopath = "Paghe";
                            break;
                        case 6:
                        case 7:
                            sottopath = "hotel";
                            break;
                        default:
                            riferimento = riferimento + @"workinprogress/workinprogress1.html";
                            break;
                    }
                    // Help for a known module points at the page named after the selected tab. For
                    // example, module 4 with tab Cedolini selected gives the base address plus
                    // "Paghe/Cedolini.html".
                    if (!riferimento.Contains("workinprogress"))
                    {
                        System.Windows.Controls.Grid ZENRELORGriglia_ = Application.Current.MainWindow.FindName("ZENRELORGriglia") as System.Windows.Controls.Grid;
                        foreach (TabControl tbControl in ZENRELORGriglia_.Children.OfType<TabControl>())
                        {
                            foreach (TabItem item in tbControl.Items)
                            {
                                if (item.IsSelected)
                                    riferimento = riferimento + @"" + sottopath + @"/" + item.Name + @".html";
                            }
                        }
                    }
                    // With no selected tab the address falls back to the module's own index page
                    // in the same subfolder.
                    if (!riferimento.Contains(".html"))
                        riferimento = riferimento + @"" + sottopath + @"/GAE SUite " + sottopath + @".html";
                    Varie.ProcessStart(riferimento);
                    break;
                case "calcolatrice":
                    Varie.ProcessStart("Calc");
                    break;
                case "clu":
                    // Toggles the default offered in the input box: a current level of 1 offers 9,
                    // and any other level offers 1. The level becomes whatever the user enters.
                    int inputlivello = InfoGlobali.LivelloVisibilita;
                    if (inputlivello == 1)
                        inputlivello = 9;
                    else
                        inputlivello = 1;
                    var wpfinputlivello = new Controlli.InputBox("Livello", inputlivello, TipoTexbox.Numerico, 2);
                    wpfinputlivello.ShowDialog();
                    if (!string.IsNullOrEmpty(wpfinputlivello.Valore.ToString()))
                        InfoGlobali.LivelloVisibilita = Convert.ToInt32(wpfinputlivello.Valore);
                    break;
                case "informazioni":
                    {
                        // Reloads the licence, holder and release from the database so that the
                        // information splash shows current values, together with the server and
                        // computer names.
                        var splash = SplashScreen.ShowSplashScreen();
                        var aggiornamentimp = new AggiornamentiMP();
                        InfoGlobali.LicenzaUso = aggiornamentimp.GetLicenzaUso();
                        InfoGlobali.IntestazioneLicenza = aggiornamentimp.GetIntestazioneLicenza();
                        InfoGlobali.ReleaseProgramma = aggiornamentimp.GetReleaseProgramma();
                        splash.LicenzaDUso = "Licenza n. " + InfoGlobali.LicenzaUso + " concessa a " + InfoGlobali.IntestazioneLicenza + " rel. " + InfoGlobali.ReleaseProgramma;
                        splash.NomeServer = "Server : " + InfoGlobali.NomeServer.Trim() + "        Nome computer : " + InfoGlobali.NomeTerminale.Trim();
                    }
                    break;
                case "eseguiscript":
                    // A gaescript.sql file next to the executable is run once against the system
                    // database in a single transaction and then deleted.
                    string percorscript = Environment.CurrentDirectory + "\\gaescript.sql";
                    if (File.Exists(percorscript))
                    {
                        string ConnCliente = @"Data Source=" + InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL + ";Initial Catalog=ZENRELOR_System;User ID=zenrelor;Password=<DB_PASSWORD>;Trusted_Connection=False;";
                        var connessione = new SqlConnection(ConnCliente);
                        connessione.Open();
                        var transazione = connessione.BeginTransaction();
                        try
                        {
                            String command = string.Empty;
                            string query = string.Empty;
                            using (StreamReader sr = new StreamReader(percorscript))
                            {
                                // Each line is trimmed of a leading "go", in any case, and empty
                                // lines are dropped, so the whole file runs as one batch in a
                                // single SqlCommand.
                                while (sr.Peek() >= 0)
                                {
                                    query = sr.ReadLine();
                                    query = Regex.Replace(query, @"^go", "", RegexOptions.IgnoreCase);
                                    if (!string.IsNullOrEmpty(query))
                                        command += (query + System.Environment.NewLine);
                                }
                            }
                            SqlCommand comandosql = new SqlCommand(command, connessione, transazione);
                            comandosql.ExecuteNonQuery();
                            transazione.Commit();
                        }
                        catch (SqlException ex)
                        {
                            MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                            // On a SqlException the transaction is rolled back; in both outcomes
                            // the script file is then deleted, so it never runs twice.
                            transazione.Rollback();
                        }

                        File.Delete(percorscript);
                        connessione.Close();
                    }
                    break;
                case "finanza":
                    // Only creates a Finanza instance, with nothing else done to it.
                    var wpfFin = new Finanza();
                    break;
                case "matrimonidatecontatti":
                    var program = MainProvider.GetProgramma("matrimonidatecontatti", true);
                    if (program == null)
                        return;
                    var percorsofinale = string.Empty;
                    // Builds the assembly path the same way as nuovaPagina; in debug mode it
                    // points at the build output under PathDebug.
                    if (!string.IsNullOrEmpty(program.Cartella))
                    {
                        percorsofinale = Environment.CurrentDirectory.ToString() + "\\" + program.NomeAssembly + ".dll";
                        if (InfoGlobali.ModalitaDebug)
                            percorsofinale = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + program.Cartella + "\\" + program.NomeAssembly + @"\bin\debug\" + InfoGlobali.Framework + program.NomeAssembly + ".dll";
                    }
                    else
                    {
                        percorsofinale = Environment.CurrentDirectory.ToString() + "\\" + program.NomeAssembly + ".dll";
                        if (InfoGlobali.ModalitaDebug)
                            percorsofinale = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + program.NomeAssembly + @"\bin\debug\" + InfoGlobali.Framework + program.NomeAssembly + ".dll";
                    }

                    // A missing assembly ends the command without a message.
                    if (!File.Exists(percorsofinale))
                        return;
                    System.Windows.Controls.Frame frame = new System.Windows.Controls.Frame();
                    var assembly = Assembly.LoadFrom(percorsofinale);
                    dynamic wnd = null;

                    // The type to create is the assembly name plus ".Page1", and the instance is
                    // placed right-aligned in a Frame on mainGrid.
                    var type = assembly.GetType(assembly.GetName().Name + ".Page1");
                    wnd = Activator.CreateInstance(type);

                    frame.Content = wnd as UIElement;
                    frame.HorizontalAlignment = HorizontalAlignment.Right;

                    // The frame gets Z index 0 on mainGrid, and chiudidatecontattimatrimoni later
                    // removes the first Frame found there.
                    Panel.SetZIndex(frame, 0);

                    mainGrid.Children.Add(frame);
                    break;

                default:
                    MessageBox.Show(richiamo + " funzione non implementata");
                    break;
            }
        }

        /// <summary>
        /// Records the popup manager's icon state; the status-bar timer reads it every second to
        /// show or hide imgNotifiche.
        /// </summary>
        private void Manager_OnCambiaStatoIcona(bool stato)
        {
            swnotificavisible = stato;
        }

        void Manager_OnVisualizzaMessage(PopupEvent popupEvent)
        {
            if (popupEvent != null)
                Vedimemorandum();
        }
        /// <summary>
        /// Shows unread communications in the memorandum panel, except for ADMIN. The panel's left
        /// margin follows the tree menu so that the two do not overlap.
        /// </summary>
        void Vedimemorandum()
        {
            if (InfoGlobali.CodiceUtente.ToUpper() == "ADMIN")
                return;
            var listaComunicazioni = Comunicazioni.MostraMemorandum();
            if (listaComunicazioni.Count() != 0)
            {
                lvEventi.ItemsSource = listaComunicazioni;
                dcpMemorandum.Visibility = Visibility.Visible;
                // When the tree menu is hidden the panel starts after its full width; otherwise
                // only the 42-unit strip is reserved.
                if (dcpTreemenu.Visibility == Visibility.Hidden)
                    dcpMemorandum.Margin = new Thickness(dcpTreemenu.Width, 0, 0, 0);
                else
                    dcpMemorandum.Margin = new Thickness(42, 0, 0, 0);
            }
        }
        void CambioGruppo()
        {
            // swCambioGruppo stays true while the dialog is open, so any CaricaStatusBar call
            // meanwhile returns at once; the caller refreshes the status bar afterwards.
            InfoGlobali.swCambioGruppo = true;
            var wpfc = new WPFCambioGruppo();
            wpfc.Tag = this;
            wpfc.ShowDialog();
            InfoGlobali.swCambioGruppo = false;
        }
        /// <summary>
        /// The dialog gets this window through Tag.
        /// </summary>
        void CambioMese()
        {
            var wpfc = new WPFCambioMese();
            wpfc.Tag = this;
            wpfc.ShowDialog();
        }
        /// <summary>
        /// Lets the user pick a company; cancelling leaves everything unchanged. The chosen Id is
        /// cast to short for InfoGlobali.
        /// </summary>
        public void CambioAzienda()
        {
            var mw = this;
            var wpfric = new GestioneAnagrafica.WPFRicercaAzienda();
            var azienda = wpfric.ShowDialog();

            if (azienda == null)
                return;

            InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
            InfoGlobali.AziendaCorrente = azienda.RagionprineVane;
            mw.sbazienda.Text = InfoGlobali.AziendaCorrente;
            var cambio = new CambioAziendaProvider();
            // After the switch, CambioAziendaProvider.AggiornaUtenti is called.
            cambio.AggiornaUtenti();
        }

        /// <summary>
        /// Counts the tabs in tb, or returns 0 when no tab control was ever created; the close,
        /// group and company commands use it.
        /// </summary>
        private int ContaPannelli()
        {
            int pannelli = 0;
            pannelli = 0;
            if (tb != null)
            {
                pannelli = (tb.Items.Count);
            }
            return pannelli;
        }

        /// <summary>
        /// Switches the user's module from the combobox and rebuilds the menu and the status bar
        /// for it.
        /// </summary>
        private void CambioModulo(object sender, SelectionChangedEventArgs e)
        {
            ComboBox cb = (ComboBox)sender;
            int modulo = (int)cb.SelectedValue;
            // In debug mode the module's Sigla is stored as ModuloAvvio, which the constructor
            // reads on the next debug start.
            if (InfoGlobali.ModalitaDebug && InfoGlobali.ModuloUtente != modulo)
                Regedit.ScriviChiave(Regedit.TipoRegistro.chkcurrent, Regedit.ChiaveRegistro(), "ModuloAvvio", vvmodel.ListaZENRELORModuliProfili.FirstOrDefault(x => x.Id == modulo).Sigla);
            InfoGlobali.ModuloUtente = (short)modulo;
            CreaMenu();
            CaricaStatusBar();
        }

        /// <summary>
        /// Maps the sender's Tag to its menu entry. The Tag must be an int Id present in
        /// ListaZENRELORMenu, because First throws when no entry has that Id.
        /// </summary>
        private Main.Model.ZENRELORMenu dnrmenu(object sender)
        {
            if (sender is MenuItem mu)
            {
                return vvmodel.ListaZENRELORMenu.First(z => z.Id == (int)mu.Tag);
            }

            if (sender is Button but)
            {
                return vvmodel.ListaZENRELORMenu.First(z => z.Id == (int)but.Tag);
            }

            if (sender is TreeViewItem tri)
            {
                return vvmodel.ListaZENRELORMenu.First(z => z.Id == (int)tri.Tag);
            }

            return null;
        }

        /// <summary>
        /// Handles CloseTabEvent from any closeable tab: the tab's content is disposed through
        /// InfoGlobali.ZenrelorDispose before the tab is removed.
        /// </summary>
        public void CloseTab(object source, RoutedEventArgs args)
        {
            if (args != null)
            {
                if (args.Source is TabItem tab)
                {
                    var tabControl = tab.Parent as TabControl;
                    if (tabControl != null)
                    {
                        InfoGlobali.ZenrelorDispose(tab);
                        tabControl.Items.Remove(tab);
                    }
                }
                // Once tb has no tabs it is taken off the grid; mi_Click and nuovaPagina then
                // create a new one on the next open.
                if (((CollectionView)(tb).Items).Count == 0)
                {
                    ZENRELORGriglia.Children.Remove(tb);
                }
            }

            // A pending restart request is carried out on a tab close.
            if (InfoGlobali.Ripartenza)
                RipartenzaClient();
        }

        /// <summary>
        /// For code that has no reference to the window; it takes the first application window as
        /// the main window.
        /// </summary>
        public static void AggiornaStatusBar()
        {
            MainWindow mw = Application.Current.Windows[0] as MainWindow;
            mw.CaricaStatusBar();
        }

        /// <summary>
        /// Restyles and refills the status-bar fields. On its first eligible call it also starts
        /// the one-second timer; it is skipped entirely while swCambioGruppo is set.
        /// </summary>
        private void CaricaStatusBar()
        {
            if (InfoGlobali.swCambioGruppo)
                return;
            // Variabili
            sbdataora.Style = (Style)FindResource("StileStatusBarItem");
            sbazienda.Style = (Style)FindResource("StileStatusBarItem");
            sbcaps.Style = (Style)FindResource("StileStatusBarItem");
            sbgruppo.Style = (Style)FindResource("StileStatusBarItem");
            sbins.Style = (Style)FindResource("StileStatusBarItem");
            sbmodulo.Style = (Style)FindResource("StileStatusBarItem");
            sbnum.Style = (Style)FindResource("StileStatusBarItem");
            sbutente.Style = (Style)FindResource("StileStatusBarItem");
            InfoGlobali.InfoModulo = string.Empty;
            // Module 3 shows the warehouse year and module 6 the working date; any other module
            // leaves the module field empty.
            switch (InfoGlobali.ModuloUtente)
            {
                case 2:
                    break;
                case 3:
                    InfoGlobali.InfoModulo = "Esercizio: " + MagazzinoProvider.GetEsercizioMagazzino().ToString();
                    break;
                case 6:
                    DateTime dtlavoro = VarieHotel.GetObviTix().DataLavoro;
                    InfoGlobali.InfoModulo = "Data odierna " + dtlavoro.ToShortDateString();
                    break;
            }
            sbdataora.Text = "";
            sbmodulo.Text = "";
            sbutente.Text = InfoGlobali.DescrizioneUtente;
            sbgruppo.Text = InfoGlobali.DatabaseCorrente;
            sbmodulo.Text = InfoGlobali.InfoModulo;
            sbazienda.Text = InfoGlobali.AziendaCorrente;


            // The timer is created once: only while ContatoreStatusBar is 0, and not in debug
            // mode, on a debug instance or for ADMIN.
            if (ContatoreStatusBar == 0 && !InfoGlobali.ModalitaDebug && !InfoGlobali.NomeIstanzaSQL.ToUpper().Contains("DEBUG") && InfoGlobali.CodiceUtente.ToUpper() != "ADMIN")
            {
                ContatoreStatusBar++;
                _timer = new DispatcherTimer();
                // In secondi il tempo che ci impiega a fare il controllo...
                var secondicomunicazioni = 20;
                // Both counters start part-way so the first checks come early. With 20, the
                // communications check first runs on tick 11 and then every 30 ticks. Licences
                // "17" and "816" start at 1800.
                if (InfoGlobali.LicenzaUso == "17" || InfoGlobali.LicenzaUso == "816")
                    secondicomunicazioni = 1800;
                // With 180, the notification check first runs on tick 121, when the counter
                // reaches 300, and then every 300 ticks, because the check resets the counter to
                // 0.
                var secondinotifiche = 180;
                if (InfoGlobali.LicenzaUso == "17" || InfoGlobali.LicenzaUso == "816")
                    secondinotifiche = 1800;
                _timer.Tick += new EventHandler((s, a) =>
                {
                    sbdataora.Text = System.DateTime.Now.ToString();
                    // Only the case of the existing caps text changes; NUM and INS are rewritten
                    // on every tick.
                    if (Console.CapsLock)
                    {
                        sbcaps.Text = sbcaps.Text.ToUpper();
                    }
                    else
                        sbcaps.Text = sbcaps.Text.ToLower();
                    sbnum.Text = "";
                    if (Console.NumberLock)
                        sbnum.Text = "NUM";
                    sbins.Text = "";
                    if (System.Windows.Input.Keyboard.GetKeyStates(System.Windows.Input.Key.Insert) == System.Windows.Input.KeyStates.Toggled)
                        sbins.Text = "INS";

                    if (swnotificavisible)
                        imgNotifiche.Visibility = Visibility.Visible;
                    else
                        imgNotifiche.Visibility = Visibility.Hidden;

                    // Communications are checked only on a demo-free server while the memorandum
                    // panel is collapsed, so an open panel is not refreshed under the user.
                    if (secondicomunicazioni == 0 && InfoGlobali.ModalitaServerDemo == false && dcpMemorandum.Visibility == Visibility.Collapsed)
                    {
                        // True shows the panel at once and false queues a popup that calls
                        // VediMemorandum; any other result only triggers CheckPopups.
                        var check = Comunicazioni.GetNuoveComunicazioni();
                        if (check == true)
                        {
                            // Visualizzo subito il riquadro memo...
                            Vedimemorandum();
                        }
                        else if (check == false)
                        {
                            // Lascio l'evento per chi è ancora in avvio 
                            PopupZenrelorManager.Manager.AddPopup(new MessaggioPopup() { Tipo = "CO", PopupEvent = new PopupEvent() { Program = "Main", Method = "VediMemorandum" } });
                        }
                        PopupZenrelorManager.Manager.CheckPopups();
                    }
                    secondicomunicazioni++;
                    if (secondicomunicazioni == 30) secondicomunicazioni = 0;

                    // Notifications are fetched from the web service after the last stored Id.
                    // Each becomes a general memorandum; type "PP" is marked as PAT and needs one
                    // confirmation only.
                    if (secondinotifiche == 0 || secondinotifiche == 300)
                    {
                        // Controllo connessione
                        if (Varie.VerificaConnessione() && InfoGlobali.CodiceUtente.ToLower() != "admin" && !InfoGlobali.ModalitaDebug && !InfoGlobali.ModalitaServerDemo && InfoGlobali.NomeIstanzaSQL.ToUpper() != "DEBUG")
                        {
                            var ultimanotifica = MainProvider.GetUltimaNotifica();
                            var wsa = EndPoints.CreaIstanzaWSAttivazioni();
                            var osnotifiche = new ObservableCollection<LibreriaWS.WSAttivazioni.Notifiche>(wsa.GetNotificheLicenza(ultimanotifica, InfoGlobali.LicenzaUso));
                            // Caricamento delle notifiche...
                            // Interrogazione del servizio...
                            foreach (var notifica in osnotifiche)
                            {
                                // Preparazione modelllo dei dati
                                var memo = new Memorandum();
                                memo.Tipo = "C";
                                memo.TipoDestinatari = "G";
                                memo.Oggetto = notifica.Oggetto;
                                memo.Corpo = notifica.Testo;
                                memo.DataOraRegistrazione = notifica.DataPubblicazione.Date;
                                memo.Provenienza = "ZENRELOR";
                                if (notifica.Tipo == "PP")
                                {
                                    memo.Provenienza = "PAT";
                                    memo.swConfermaUnica = true;
                                }

                                Comunicazioni.AggiornaMemorandum(memo);
                                // The last Id processed is saved after the loop, so the next fetch
                                // starts after it.
                                ultimanotifica = notifica.Id;
                            }
                            MainProvider.PutUltimaNotifica(ultimanotifica);
                        }
                        secondinotifiche = 0;
                    }
                    secondinotifiche++;
                });
                _timer.Interval = TimeSpan.FromMilliseconds(1000);
                _timer.Start();
            }
        }

        /// <summary>
        /// Runs only while the tray icon exists: it disposes the icon and the popup manager and
        /// shuts down the dispatcher, and a second call finds the icon null and returns.
        /// </summary>
        private void OnClose(object sender, CancelEventArgs args)
        {
            // Chiusura degli oggetti...
            if (iconaNotifica == null)
                return;
            iconaNotifica.Dispose();
            iconaNotifica = null;

            PopupZenrelorManager.Manager.Close();

            Dispatcher.InvokeShutdown();
        }

        private void OnStateChanged(object sender, EventArgs args)
        {
        }

        /// <summary>
        /// The tray icon shows exactly while the window is not visible.
        /// </summary>
        private void OnIsVisibleChanged(object sender, DependencyPropertyChangedEventArgs args)
        {
            CheckTrayIcon();
        }

        /// <summary>
        /// Shows the window again and restores the state held in m_storedWindowState.
        /// </summary>
        private void icona_Click(object sender, EventArgs e)
        {
            Show();
            WindowState = m_storedWindowState;
        }


        private void CheckTrayIcon()
        {
            ShowTrayIcon(!IsVisible);
        }

        private void ShowTrayIcon(bool show)
        {
            if (iconaNotifica != null)
                iconaNotifica.Visible = show;
        }
        /// <summary>
        /// Funzioni di controllo per aggiornamenti clientbase
        /// </summary>
        private void AggiornaClientdaFtp()
        {
            // Downloads and applies every client release between this PC's recorded release and
            // the database release, one zip per release, through the local aggiornamenti folder.
            Varie.RiposizionaDirectory();
            // The folder is created when missing and emptied first, so leftovers from an earlier
            // run are never applied.
            string localdir = Environment.CurrentDirectory + @"\aggiornamenti";
            if (!Directory.Exists(localdir))
                Directory.CreateDirectory(localdir);
            // Svuotare il contenuto degli aggiornamenti.
            Varie.SvuotaCartella(localdir);
            // The local release is recorded per machine name, or per demo licence under licence
            // "9000"; an update runs only when ConfrontaRelease reports the database ahead of it.
            string relDb = Aggiornamenti.GetVersione(null);
            string relLc = string.Empty;
            if (InfoGlobali.LicenzaUso != "9000")
                relLc = Aggiornamenti.GetVersione(Environment.MachineName);
            else
                relLc = Aggiornamenti.GetVersione(InfoGlobali.LicenzaDimostrativa);
            if (Varie.ConfrontaRelease(relDb, relLc) > 0)
            {
                splashscreenviewmodel.VisibilitaProgressbar = Visibility.Visible;
                // Other processes are killed before any download, because the files they hold may
                // be replaced.
                Varie.KillAltriProcessi();
                // GetVersioni lists the releases to apply from relLc to relDb, and they are
                // downloaded and unpacked in that list's order.
                List<string> versionedapilio = Aggiornamenti.GetVersioni(relLc, relDb);
                foreach (string rel in versionedapilio)
                {
                    if (splashScreenViewModel != null)
                    {
                        splashScreenViewModel.NomeDownload = "File agg. " + rel;
                        splashScreenViewModel.PercentualeFtp = 0;
                        splashScreenViewModel.StatusSplash = "Aggiornamento client rel. " + rel;
                        splashScreenViewModel.VisibilitaProgressbar = Visibility.Visible;
                    }
                    if (!Directory.Exists(localdir))
                        Directory.CreateDirectory(localdir);
                    string fileupload = rel.Trim() + ".zip";
                    string targetPath = localdir + @"\" + fileupload;
                    string remotePath = @"http://www.gestionale.example/areaclienti/aggiornamenticore/" + fileupload;
                    System.Net.WebClient fileReader = new System.Net.WebClient();
                    fileReader.DownloadProgressChanged += fileReader_DownloadProgressChanged;
                    fileReader.DownloadFileAsync(new Uri(remotePath), targetPath);
                    // The asynchronous download is polled every 100 ms until it ends, so each zip
                    // is complete before it is unpacked and deleted.
                    while (fileReader.IsBusy)
                    {
                        Thread.Sleep(100);
                    }
                    fileReader.Dispose();
                    if (splashScreenViewModel != null)
                        splashScreenViewModel.PercentualeFtp = 100;
                    // Each zip is unpacked into the same folder, so a file from a later release
                    // overwrites the same file from an earlier one before anything is moved.
                    Libreria.Zip.UnZipFiles(targetPath, localdir, "", true);
                    File.Delete(targetPath);
                }
                bool swErrore = false;
                try
                {
                    // The unpacked tree is then moved over the working directory; any failure is
                    // shown and leaves the release record unchanged.
                    VerificaFileDaAggiornareFtp(localdir, "");
                }
                catch (IOException ex)
                {
                    MessageBox.Show(@"Errore AggiornaClientdaFtp " + ex.Message);
                    swErrore = true;
                }
                catch (Exception ex)
                {
                    MessageBox.Show(@"Errore AggiornaClientdaFtp " + ex.Message);
                    swErrore = true;
                }
                if (!swErrore)
                {
                    AggiornatoClient = true;
                    // On success the last release in the list is recorded for this client and the
                    // folder is emptied; AggiornatoClient then triggers the relaunch.
                    MainProvider.AggiornaReleaseClient(versionedapilio.Last());
                    // Svuotare il contenuto degli aggiornamenti.
                    Varie.SvuotaCartella(localdir);
                }
            }
        }

        private void fileReader_DownloadProgressChanged(object sender, DownloadProgressChangedEventArgs e)
        {
            // The download percentage (0 to 100) drives the splash progress bar.
            splashScreenViewModel.PercentualeFtp = (byte)e.ProgressPercentage;
        }

        /// <summary>
        /// Moves every unpacked file into the working directory, replacing existing files whatever
        /// their dates. A local file older than the unpacked one is moved to the backup folder
        /// first.
        /// </summary>
        private void VerificaFileDaAggiornareFtp(string CartellaAggiornamenti, string nomedirectory)
        {
            string pathLocale = Environment.CurrentDirectory + @"\";
            if (nomedirectory != "")
                pathLocale += nomedirectory + @"\";
            string pathRemoto = CartellaAggiornamenti + @"\";
            if (nomedirectory != "")
                pathRemoto += nomedirectory + @"\";
            string percorsoCompletoLocale = string.Empty;
            foreach (string itemFile in Directory.GetFiles(pathRemoto))
            {
                FileInfo fileremoto = new FileInfo(itemFile);
                percorsoCompletoLocale = pathLocale + fileremoto.Name;
                if (!File.Exists(percorsoCompletoLocale))
                {
                    if (!string.IsNullOrEmpty(pathLocale))
                        if (!Directory.Exists(pathLocale))
                            Directory.CreateDirectory(pathLocale);
                }
                else
                {
                    FileInfo filelocale = new FileInfo(percorsoCompletoLocale);
                    // Only older local files are backed up; a failed backup move is ignored, and
                    // the local file is deleted below anyway.
                    if (fileremoto.LastWriteTime > filelocale.LastWriteTime)
                    {
                        string dir2 = Environment.CurrentDirectory + @"\backup";
                        if (!Directory.Exists(dir2))
                            Directory.CreateDirectory(dir2);
                        try
                        {
                            if (File.Exists(dir2 + @"\" + filelocale.Name))
                                File.Delete(dir2 + @"\" + filelocale.Name);
                            File.Move(filelocale.FullName, dir2 + @"\" + filelocale.Name);
                        }
                        catch (Exception)
                        {
                        }
                    }
                }
                if (File.Exists(percorsoCompletoLocale))
                    File.Delete(percorsoCompletoLocale);
                // system.sql is never moved into the working directory; it stays in the update
                // folder until that folder is emptied.
                if (fileremoto.Name.ToLower() != "system.sql")
                    File.Move(fileremoto.FullName, percorsoCompletoLocale);
            }
            foreach (string itemDir in Directory.GetDirectories(pathRemoto))
            {
                // Subfolders are handled the same way, each with its path relative to the update
                // folder, with a leading backslash.
                string nomedirs = itemDir.Replace(CartellaAggiornamenti, "");
                VerificaFileDaAggiornareFtp(CartellaAggiornamenti, nomedirs);
            }
        }

        /// <summary>
        /// Compares the release published on the web with the database release and opens the update
        /// window when the web release is ahead. It is skipped when offline or when the web service
        /// reports the customer in assistance.
        /// </summary>
        private void VerificaAggiornamenti()
        {
            if (!Varie.VerificaConnessione()) return;

            WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            bool inAssistenza = ws.GetAssistenzaCliente(Convert.ToInt32(InfoGlobali.LicenzaUso));
            if (inAssistenza) return;

            // Runs only when updates are enabled for this installation or on a demo server.
            if (InfoGlobali.AbilitazioneUpdate == true || InfoGlobali.ModalitaServerDemo)
            {
                try
                {
                    string relDb = Aggiornamenti.GetVersione(null);
                    string relDbAff = InfoGlobali.LicenzaUso;
                    if (string.IsNullOrEmpty(relDbAff)) return;
                    // release.txt is downloaded into the DNRCOPIETEMP folder on the server share,
                    // which is created when missing; only its first line is read.
                    string directory = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\DNRCOPIETEMP";
                    if (!Directory.Exists(directory))
                        Directory.CreateDirectory(directory);
                    string percorsofile = directory + @"\release.txt";
                    string filetoload = @"http://www.gestionale.example/areaclienti/aggiornamenti/release.txt";
                    // When the direct address cannot be reached, the file is fetched through
                    // GestioneFtp.ScaricoHttp instead.
                    if (VerificaEsistenzaFileRemote(filetoload))
                    {
                        System.Net.WebClient myWebClient = new System.Net.WebClient();
                        myWebClient.DownloadFile(filetoload, percorsofile);
                        myWebClient.Dispose();
                    }
                    else
                    {
                        var gestioneFtp = new GestioneFtp();
                        gestioneFtp.ScaricoHttp(@"areaclienti/aggiornamenti", @"release.txt");
                    }
                    string rel = string.Empty;
                    StreamReader sr = new StreamReader(percorsofile);
                    rel = sr.ReadLine();
                    sr.Close();
                    // Waits one second after reading before deleting the temporary file.
                    Thread.Sleep(1000);
                    File.Delete(percorsofile);
                    // Cliente di prova
                    if (InfoGlobali.LicenzaUso == "9999")
                    {
                        filetoload = @"http://www.gestionale.example/areaclienti/aggiornamenti/releaseprova.txt";
                        if (VerificaEsistenzaFileRemote(filetoload))
                        {
                            System.Net.WebClient myWebClient = new System.Net.WebClient();
                            myWebClient.DownloadFile(filetoload, percorsofile);
                            myWebClient.Dispose();
                        }
                        string relprova = string.Empty;
                        sr = new StreamReader(percorsofile);
                        relprova = sr.ReadLine();
                        sr.Close();
                        File.Delete(percorsofile);
                        // Licence "9999" also reads releaseprova.txt and takes the higher of the
                        // two releases.
                        if (Varie.ConfrontaRelease(relprova, rel) > 0)
                            rel = relprova;
                    }

                    if (Varie.ConfrontaRelease(rel, relDb) > 0)
                    {
                        // swCambioGruppo is held during the update window, and a new splash model
                        // drives its progress bar. Setting splashScreenViewModel raises
                        // PropertyChanged for it.
                        InfoGlobali.swCambioGruppo = true;
                        var wpfa = new WPFAggiornamentiMain();
                        wpfa.ListaAggiornamenti = MainProvider.ElencoAggiornamenti();
                        wpfa.AggiornamentoCorrente = wpfa.ListaAggiornamenti.First();
                        splashScreenViewModel = new SplashScreenViewModel();
                        wpfa.grigliaProgress.Children.Add(new UCProgressBar(splashScreenViewModel));
                        splashScreenViewModel.VisibilitaProgressbar = Visibility.Visible;
                        splashScreenViewModel.swAggiornamentoProgramma = true;
                        splashScreenViewModel.WindowAggiornamenti = wpfa;
                        wpfa.MainWindow = this;
                        wpfa.ShowDialog();
                        InfoGlobali.swCambioGruppo = false;
                    }
                }
                catch (Exception ex)
                {
                    if (ex.InnerException != null)
                        MessageBox.Show(ex.InnerException.Message);
                    else
                        MessageBox.Show(ex.Message);
                }
            }
        }

        /// <summary>
        /// Treats any exception from GetResponse, such as a 404, as a missing file; a response that
        /// was opened is always closed.
        /// </summary>
        private bool VerificaEsistenzaFileRemote(string url)
        {
            System.Net.WebRequest request = System.Net.WebRequest.Create(url);
            System.Net.WebResponse response = null;
            try
            {
                response = request.GetResponse();
            }
            catch
            {
                return false;
            }
            finally
            {
                if (response != null)
                    response.Close();
            }
            return true;
        }

        /// <summary>
        /// Static version of ContaPannelli for code without a window reference; it uses the first
        /// application window.
        /// </summary>
        public static int ContaPannelliEsterno()
        {
            MainWindow mw = Application.Current.Windows[0] as MainWindow;
            int pannelli = 0;
            pannelli = 0;
            if (mw.tb != null)
            {
                pannelli = (mw.tb.Items.Count);
            }
            return pannelli;
        }

        /// <summary>
        /// Stops the status-bar timer for true. For false it resets ContatoreStatusBar, so a later
        /// CaricaStatusBar passes its guard again, and restarts the timer with a one-second
        /// interval.
        /// </summary>
        public static void AttivaDisattivaTimer(bool? valore)
        {
            ChiudiTimer = valore;
            if (ChiudiTimer == true)
                _timer.Stop();
            else if (ChiudiTimer == false)
            {
                // Resetta il contatore dell'avvio della procedura.
                ContatoreStatusBar = 0;
                ChiudiTimer = null;
                _timer.Interval = TimeSpan.FromMilliseconds(1000);
                _timer.Start();
            }
        }
        /// <summary>
        /// The overloads default checkExists and mostraform to true and nomemetodo and args to
        /// null; all of them go to nuovaPagina.
        /// </summary>
        public static object NuovaPagina(string nomeprogramma)
        {
            return nuovaPagina(nomeprogramma, null, null, true, true);
        }
        public static object NuovaPagina(string nomeprogramma, bool checkExists)
        {
            return nuovaPagina(nomeprogramma, null, null, checkExists, true);
        }
        public static object NuovaPagina(string nomeprogramma, string nomemetodo, object[] args)
        {
            return nuovaPagina(nomeprogramma, nomemetodo, args, true, true);
        }
        public static object NuovaPagina(string nomeprogramma, string nomemetodo, object[] args, bool checkExists)
        {
            return nuovaPagina(nomeprogramma, nomemetodo, args, checkExists, true);
        }
        public static object NuovaPagina(string nomeprogramma, string nomemetodo, object[] args, bool checkExists, bool mostraform)
        {
            return nuovaPagina(nomeprogramma, nomemetodo, args, checkExists, mostraform);
        }

        /// <summary>
        /// Opens a program's Page1 in a new closeable tab, after checking authorisation. It returns
        /// null when the program is unknown or not authorised, false when the dll is missing, the
        /// page is already open or the method cannot be called, and true otherwise.
        /// </summary>
        private static object nuovaPagina(string nomeprogramma, string nomemetodo, object[] args, bool checkExists, bool mostraform)
        {
            var program = MainProvider.GetProgramma(nomeprogramma, false);
            if (program == null)
                return null;
            if (!MainProvider.GetctrAutorizzazione(program.Id))
            {
                MessageBox.Show("Utente non autorizzato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return null;
            }
            var percorsofinale = string.Empty;
            // The dll path depends on Cartella only in debug mode. For example, NomeAssembly
            // Magazzino in normal mode gives CurrentDirectory\\Magazzino.dll; in debug mode with
            // Cartella X it gives PathDebug, X\\Magazzino\\bin\\debug\\, the Framework value and
            // Magazzino.dll.
            if (!string.IsNullOrEmpty(program.Cartella))
            {
                percorsofinale = Environment.CurrentDirectory.ToString() + "\\" + program.NomeAssembly + ".dll";
                if (InfoGlobali.ModalitaDebug)
                    percorsofinale = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + program.Cartella + "\\" + program.NomeAssembly + @"\bin\debug\" + InfoGlobali.Framework + program.NomeAssembly + ".dll";
            }
            else
            {
                percorsofinale = Environment.CurrentDirectory.ToString() + "\\" + program.NomeAssembly + ".dll";
                if (InfoGlobali.ModalitaDebug)
                    percorsofinale = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + program.NomeAssembly + @"\bin\debug\" + InfoGlobali.Framework + program.NomeAssembly + ".dll";
            }
            // Returning false makes callers fall back to ZENRELORRichiamoInterno with the same
            // name.
            if (!File.Exists(percorsofinale))
                return false;

            var mw = Application.Current.Windows[0] as MainWindow;
            var swEsistenza = false;
            // The duplicate check compares tab names with dots replaced by underscores, matching
            // how tab names are stored below.
            if (checkExists)
            {
                if (mw.tb != null)
                {
                    foreach (var item in mw.tb.Items)
                    {
                        if (item is CloseableTabItem ti)
                        {
                            if (ti.Name == nomeprogramma.Replace(".", "_"))
                            {
                                swEsistenza = true;
                                break;
                            }
                        }
                    }
                    if (swEsistenza)
                    {
                        MessageBox.Show("Attenzione! Operazione già in esecuzione in un'altra finestra");
                        return false;
                    }
                }
            }

            // A missing tab control, or one already removed from the grid, is replaced by a new
            // one before the tab is added.
            if (mw.tb == null || !mw.ZENRELORGriglia.Children.Contains(mw.tb))
            {
                mw.tb = new TabControl();
                mw.ZENRELORGriglia.Children.Add(mw.tb);
            }
            // The header shows the raw program name, while Name keeps the underscore form used by
            // the duplicate checks.
            var wn = new CloseableTabItem
            {
                Header = nomeprogramma,
                Name = nomeprogramma.Replace(".", "_")
            };
            RegistrazioneAccesso("AF", nomeprogramma);

            wn.CloseTab += ChiudiFunzione;
            mw.tb.Items.Add(wn);
            // The layout is updated so the new tab exists visually before the page instance is
            // created.
            mw.UpdateLayout();

            var frame = new Frame();
            var assembly = Assembly.LoadFrom(percorsofinale);

            dynamic wnd = null;

            try
            {
                // The page type is the assembly name plus ".Page1"; a failure is reported, and the
                // frame is left empty.
                var type = assembly.GetType(assembly.GetName().Name + ".Page1");
                wnd = Activator.CreateInstance(type);
                frame.Content = wnd;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.InnerException.Message);
            }

            frame.VerticalAlignment = VerticalAlignment.Top;
            frame.HorizontalAlignment = HorizontalAlignment.Left;
            frame.BorderBrush = Brushes.Black;
            frame.Margin = new Thickness(0, 0, 0, 0);
            // Add the Content
            // Create DropShadowEffet
            DropShadowEffect myDropShadowEffect = new DropShadowEffect();
            myDropShadowEffect.Color = Colors.Black;
            frame.Effect = myDropShadowEffect;
            wn.Content = frame;
            wn.Focus();
            // Aggiungo il tag al TabItem...
            wn.Tag = program.Cartella;

            // When a method name is given, it is looked up on the page's Model property and
            // invoked with args. For example, nomemetodo "Carica" with args {5} calls
            // Model.Carica(5) once the tab is open.
            if (!string.IsNullOrEmpty(nomemetodo))
            {
                var appoggiomodel = wnd.GetType().GetProperty("Model").GetValue(wnd, null);
                if (appoggiomodel == null) return false;

                var method = appoggiomodel.GetType().GetMethod(nomemetodo);
                if (method == null) return false;

                method.Invoke(appoggiomodel, args);
            }

            // Returns true even when the page could not be created, as long as no method call was
            // requested.
            return true;
        }

        /// <summary>
        /// Returns true when a closeable tab named exactly nomeprogramma is open; unknown programs
        /// return false without any tab lookup.
        /// </summary>
        public static bool RicercaTabItem(string nomeprogramma)
        {
            var program = MainProvider.GetProgramma(nomeprogramma, false);
            if (program == null)
                return false;

            var mw = Application.Current.Windows[0] as MainWindow;
            var swEsistenza = false;
            if (mw.tb != null)
            {
                foreach (var item in mw.tb.Items)
                {
                    if (item is CloseableTabItem ti)
                    {
                        if (ti.Name == nomeprogramma)
                        {
                            swEsistenza = true;
                            break;
                        }
                    }
                }
                if (swEsistenza)
                {
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Finds the open tab whose page Model has an int property path equal to value. For
        /// example, nomeproperty "Prenotazione.Id" with value 42 matches a page whose
        /// Model.Prenotazione.Id is 42.
        /// </summary>
        public static TabItem GetTabitem(string nomeprogramma, string nomeproperty, int value)
        {
            var program = MainProvider.GetProgramma(nomeprogramma, false);
            if (program == null) return null;
            if (!MainProvider.GetctrAutorizzazione(program.Id))
            {
                MessageBox.Show("Utente non autorizzato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return null;
            }
            var percorsofinale = string.Empty;
            if (!string.IsNullOrEmpty(program.Cartella))
            {
                percorsofinale = Environment.CurrentDirectory.ToString() + "\\" + program.NomeAssembly + ".dll";
                if (InfoGlobali.ModalitaDebug)
                    percorsofinale = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + program.Cartella + "\\" + program.NomeAssembly + @"\bin\debug\" + InfoGlobali.Framework + program.NomeAssembly + ".dll";
            }
            else
            {
                percorsofinale = Environment.CurrentDirectory.ToString() + "\\" + program.NomeAssembly + ".dll";
                if (InfoGlobali.ModalitaDebug)
                    percorsofinale = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + program.NomeAssembly + @"\bin\debug\" + InfoGlobali.Framework + program.NomeAssembly + ".dll";
            }
            if (!File.Exists(percorsofinale))
                return null;
            // The assembly is loaded so that Page1 can be created, but each check below reads the
            // page already hosted in the tab.
            var assembly = Assembly.LoadFrom(percorsofinale);
            TabItem wnt = null;
            var mw = Application.Current.Windows[0] as MainWindow;
            // No tab control means no open pages, so the result is null.
            if (mw.tb == null) return null;
            foreach (var item in mw.tb.Items)
            {
                if (item is CloseableTabItem ti)
                {
                    var ti1 = new Frame();
                    ti1 = ti.Content as Frame;
                    if (ti1 != null)
                    {
                        var ti2 = ti1.Content;
                        if (ti2 != null)
                        {
                            var type = assembly.GetType(assembly.GetName().Name + ".Page1");
                            var variabiletipowindow = Activator.CreateInstance(type);
                            variabiletipowindow = ti2;
                            // Tabs whose page has no Model, or a null Model, are skipped.
                            PropertyInfo propertyInfo = variabiletipowindow.GetType().GetProperty("Model");
                            if (propertyInfo == null)
                            {
                                continue;
                            }

                            var appoggiomodel = propertyInfo.GetValue(variabiletipowindow, null);
                            if (appoggiomodel == null)
                            {
                                continue;
                            }

                            // The path is walked one property at a time. A null value in the
                            // middle ends the whole search with null, while a missing property
                            // name leaves the current object unchanged.
                            string[] arraypropri = nomeproperty.Split('.');
                            object ob = appoggiomodel;
                            foreach (var itemproprio in arraypropri)
                            {
                                if (ob == null) return null;

                                var propinfo = ob.GetType().GetProperty(itemproprio);

                                if (propinfo != null)
                                {
                                    if (itemproprio == arraypropri.Last())
                                    {
                                        var valoreproprio = propinfo.GetValue(ob, null) as int?;

                                        // break leaves only the property loop, so scanning goes on
                                        // through the later tabs, and the last matching tab is the
                                        // one returned.
                                        if (valoreproprio != null && value == valoreproprio.Value)
                                        {
                                            wnt = ti;
                                            break;
                                        }
                                    }
                                    else
                                        ob = propinfo.GetValue(ob, null);
                                }
                            }
                        }
                    }
                }
            }
            return wnt;
        }

        /// <summary>
        /// Returns the Name of the first tab whose hosted Page reports IsLoaded, or an empty string
        /// when none does.
        /// </summary>
        public static string GetActivePage()
        {
            string nomepage = string.Empty;
            var mw = Application.Current.Windows[0] as MainWindow;
            foreach (var item in mw.tb.Items)
            {
                if (item is CloseableTabItem ti)
                {
                    var page = (ti.Content as System.Windows.Controls.Frame).Content as Page;
                    if (page.IsLoaded)
                    {
                        nomepage = ti.Name;
                        break;
                    }
                }
            }
            return nomepage;
        }

        /// <summary>
        /// Calls Refresh on the hotel tabs named Tableau, TableauEventi, Arrivi and TableauRisorse,
        /// and FineRegistrazione on Primanota, by reflection on each page.
        /// </summary>
        public static void RefreshPages()
        {
            var mw = Application.Current.Windows[0] as MainWindow;

            foreach (var item in mw.tb.Items)
            {
                if (item is CloseableTabItem ti)
                {
                    if (ti.Name == "Tableau" || ti.Name == "TableauEventi" || ti.Name == "Arrivi" || ti.Name == "TableauRisorse")
                    {
                        var mypage = (ti.Content as System.Windows.Controls.Frame).Content as Page;
                        MethodInfo mi = mypage.GetType().GetMethod("Refresh");
                        mi.Invoke(mypage, null);
                    }
                    if (ti.Name == "Primanota")
                    {
                        var mypage = (ti.Content as System.Windows.Controls.Frame).Content as Page;
                        MethodInfo mi = mypage.GetType().GetMethod("FineRegistrazione");
                        mi.Invoke(mypage, null);
                    }
                }
            }
        }

        /// <summary>
        /// Asks every open Planning tab to redraw the booking with the given Id by calling its
        /// DisegnaPrenotazione method.
        /// </summary>
        public static void AggiornaPlanning(int idprenotazionerisorsa)
        {
            var mw = Application.Current.Windows[0] as MainWindow;

            foreach (var item in mw.tb.Items)
            {
                if (item is CloseableTabItem ti)
                {
                    if (ti.Name == "Planning")
                    {
                        var mypage = (ti.Content as System.Windows.Controls.Frame).Content as Page;
                        MethodInfo mi = mypage.GetType().GetMethod("DisegnaPrenotazione");
                        mi.Invoke(mypage, new object[] { idprenotazionerisorsa });
                    }
                }
            }
        }

        /// <summary>
        /// Starts with an empty delegate, so the event always has at least one handler.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };
        public void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Uses object !=, which compares references: two boxed equal values, such as 5 and 5,
        /// still raise the event, and only the same instance or two nulls suppress it.
        /// </summary>
        public void OnPropertyChanged(string propertyName, object valoreprecedente, object nuovovalore)
        {

            if (valoreprecedente != nuovovalore)
                PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Static entry point that opens the side panel through the matrimonidatecontatti command
        /// on the first window.
        /// </summary>
        public static void ApriDateContattiMatrimoni()
        {
            MainWindow mw = Application.Current.Windows[0] as MainWindow;
            mw.apridatecontattimatrimoni();
        }
        void apridatecontattimatrimoni()
        {
            ZENRELORRichiamoInterno("matrimonidatecontatti");

        }
        public static void ChiudiDateContattiMatrimoni()
        {
            MainWindow mw = Application.Current.Windows[0] as MainWindow;
            mw.chiudidatecontattimatrimoni();
        }
        /// <summary>
        /// Removes the first Frame found among mainGrid's children, which is where the
        /// matrimonidatecontatti command places its frame.
        /// </summary>
        void chiudidatecontattimatrimoni()
        {
            System.Windows.Controls.Frame framecliente = null;
            foreach (var casella in mainGrid.Children)
            {
                if (casella is System.Windows.Controls.Frame)
                {
                    framecliente = casella as System.Windows.Controls.Frame;
                    break;
                }
            }
            if (framecliente != null)
                mainGrid.Children.Remove(framecliente);
        }

        /// <summary>
        /// Shows the popups queued in the popup manager.
        /// </summary>
        private void mostraPopup(object sender, MouseButtonEventArgs e)
        {
            PopupZenrelorManager.Manager.ShowPopups();
        }

        /// <summary>
        /// Reads the .NET Framework 4.x Release value from the 32-bit registry view; a missing key
        /// or value gives the pre-4.5 text.
        /// </summary>
        private string Get45PlusFromRegistry()
        {
            using (RegistryKey ndpKey = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32).OpenSubKey("SOFTWARE\\Microsoft\\NET Framework Setup\\NDP\\v4\\Full\\"))
            {
                if (ndpKey != null && ndpKey.GetValue("Release") != null)
                {
                    return CheckFor45PlusVersion((int)ndpKey.GetValue("Release"));
                }
                else
                {
                    return "Precedente al 4.5";
                }
            }
        }

        // Checking the version using >= will enable forward compatibility.
        internal static string CheckFor45PlusVersion(int releaseKey)
        {
            // The bands run from the highest down, so the first threshold reached wins. For
            // example, 394802 gives "4.6.2", 461814 gives "4.7.2", and 461815 gives "4.7.2 o
            // superiore".
            if (releaseKey > 461814)
                return "4.7.2 o superiore";
            if (releaseKey >= 461808)
                return "4.7.2";
            if (releaseKey >= 461308)
                return "4.7.1";
            if (releaseKey >= 460798)
                return "4.7";
            if (releaseKey >= 394802)
                return "4.6.2";
            if (releaseKey >= 394254)
                return "4.6.1";
            if (releaseKey >= 393295)
                return "4.6";
            if (releaseKey >= 379893)
                return "4.5.2";
            if (releaseKey >= 378675)
                return "4.5.1";
            if (releaseKey >= 378389)
                return "4.5";
            // This code should never execute. A non-null release key should mean
            // that 4.5 or later is installed.
            return "No 4.5 o superiore";
        }

        /// <summary>
        /// Marks every listed memorandum as selected; items that are not Memorandum would make the
        /// cast give null.
        /// </summary>
        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            if (lvEventi.ItemsSource != null)
            {
                foreach (var itemmemorandum in lvEventi.ItemsSource)
                {
                    var memo = itemmemorandum as Memorandum;
                    memo.Selezione = true;
                }
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (lvEventi.ItemsSource != null)
            {
                foreach (var itemmemorandum in lvEventi.ItemsSource)
                {
                    var memo = itemmemorandum as Memorandum;
                    memo.Selezione = false;
                }
            }
        }

        private void btnChiudiMemorandum(object sender, RoutedEventArgs e)
        {
            dcpMemorandum.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Only the selected communications are marked as read through
        /// Comunicazioni.AggiornaLettura; the panel then closes in every case.
        /// </summary>
        private void btnConfermaLettiMemorandum(object sender, RoutedEventArgs e)
        {
            if (lvEventi.ItemsSource != null)
            {
                foreach (var itemmemorandum in lvEventi.ItemsSource)
                {
                    var memo = itemmemorandum as Memorandum;
                    if (memo.Selezione)
                        Comunicazioni.AggiornaLettura(memo);
                }
            }
            dcpMemorandum.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// A double click shows the selected communication's body, with its subject as the caption.
        /// </summary>
        private void lvEventi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lvEventi.SelectedItem == null)
                return;
            var memo = lvEventi.SelectedItem as Memorandum;
            MessageBox.Show(memo.Corpo,memo.Oggetto);
        }
    }
}
