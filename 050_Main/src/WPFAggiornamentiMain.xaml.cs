/*
 * Lets the user confirm and install a list of updates, showing the selected update's release notes
 * as an XPS document. On OK it asks about other connected users and kills a running process found
 * by name. It then applies each release in list order on the UI thread: an optional system SQL
 * script, the release step, and an optional DLL zip whose AggiornamentoSystem method is invoked by
 * reflection. A BackgroundWorker then handles table recovery and the client update, and its
 * completion closes the window and restarts the client. While swChiudi is false, closing is
 * cancelled.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Libreria;

using Controlli;
using System.Threading;
using System.Text;

using Main.Model;

using Aggiornamenti = Main.Model.Aggiornamenti;
using Button = Controlli.Button;
using ListView = Controlli.ListView;
using System.Net.Http;

namespace Main
{
    /// <summary>
    /// Logica di interazione per WPFAggiornamentiMain.xaml
    /// </summary>
    public partial class WPFAggiornamentiMain : Window
    {
        public MainWindow MainWindow { get; set; }

        public event PropertyChangedEventHandler PropertyChanged = delegate { };
        #region Properties
        /// <summary>
        /// indica se il pulsante close è attivo
        /// </summary>
        private bool swchiudi = true;
        /// <summary>
        /// Cleared while updates run; OnClosing cancels every close attempt until it is set back to
        /// true.
        /// </summary>
        public bool swChiudi { get
            {
                return swchiudi;
            } 
            set
            {
                swchiudi = value;
                OnPropertyChanged("swChiudi");
            }
        }
        private Visibility visibilitaprogressbar;
        public Visibility VisibilitaProgressbar
        {
            get { return visibilitaprogressbar; }
            set { this.visibilitaprogressbar = value; OnPropertyChanged("VisibilitaProgressbar"); }
        }
        private byte? percentualeftp;
        public byte? PercentualeFtp
        {
            get { return percentualeftp; }
            set { this.percentualeftp = value; OnPropertyChanged("PercentualeFtp"); }
        }

        ObservableCollection<Aggiornamenti> listaaggiornamenti;
        public ObservableCollection<Aggiornamenti> ListaAggiornamenti { get { return listaaggiornamenti; } set { this.listaaggiornamenti = value; OnPropertyChanged("ListaAggiornamenti"); } }
        Aggiornamenti aggiornamentocorrente;
        public Aggiornamenti AggiornamentoCorrente
        {
            get { return aggiornamentocorrente; }
            set
            {
                aggiornamentocorrente = value;
                // A null selection leaves the previously shown notes in place.
                if (aggiornamentocorrente != null)
                    wbNoteXps.Document = Libreria.Aggiornamenti.CreaXpsNoteFile(aggiornamentocorrente.Release);
                OnPropertyChanged("AggiornamentoCorrente");
            }
        }
        #endregion
        #region Costruttore
        public WPFAggiornamentiMain()
        {
            InitializeComponent();

            this.DataContext = this;

        }
        #endregion
        #region INotifyPropertyChanged
        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Raises only when the two arguments are different references, so equal boxed values still
        /// raise, while the same object or two nulls do not.
        /// </summary>
        public void OnPropertyChanged(string propertyName, object valoreprecedente, object nuovovalore)
        {
            if (PropertyChanged != null)
            {
                if (valoreprecedente != nuovovalore)
                    PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            if (Libreria.Aggiornamenti.VerificaPresenzaUtenti())
            {
                // Defaults to No; answering No stops before anything is changed.
                if (MessageBox.Show("ATTENZIONE! Presenza altri utenti! Confermi comunque l'aggiornamento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }

            // Only the first process with that name is killed; if none is running, nothing
            // happens.
            Process ps = Process.GetProcessesByName("GAEChannelSchedulerCore").FirstOrDefault();
            if (ps != null)
                ps.Kill();

            // Runs synchronously on the UI thread, so the window stays unresponsive until every
            // release is processed; the background work starts only afterwards.
            FaiAggiornamentiSystem();

            BackgroundWorker bw = new BackgroundWorker();
            bw.RunWorkerCompleted += Bw_RunWorkerCompleted;

            bw.DoWork += new DoWorkEventHandler(Bw_DoWork);
            bw.RunWorkerAsync();
        }

        internal void FaiAggiornamentiSystem()
        {
            string directoryDownload = "";

            Varie.RiposizionaDirectory();
            
            // Verifica creazione cartella release
            directoryDownload = Environment.CurrentDirectory + "\\aggiornamenti";
            // The folder is made under the current directory as left by
            // Varie.RiposizionaDirectory.
            if (!Directory.Exists(directoryDownload)) Directory.CreateDirectory(directoryDownload);

            // Example: server SRV and share DATA give \\SRV\DATA\PatchesScaricate.
            Varie.SvuotaCartella(@"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\PatchesScaricate");

            // Blocks closing and both buttons for the whole update; Bw_RunWorkerCompleted resets
            // swChiudi and the cursor.
            swChiudi = false;

            btnOK.IsEnabled = false;
            btnChiudi.IsEnabled = false;

            Mouse.OverrideCursor = Cursors.Wait;

            GestioneFtp ftp = new GestioneFtp();
            // For each release, the system script runs before
            // Libreria.Aggiornamenti.AggiornaRelease is called for it, and the DLL step comes
            // last.
            foreach (Aggiornamenti aggiornamento in ListaAggiornamenti)
            {
                // Controllo se nella query ci sono dei file sql di sistema. In caso scarico ed aggiorno prima il database
                string fileremote = "http://www.vendor-updates.example/areaclienti/query/" + aggiornamento.Release + ".system.txt";
                if (ftp.VerificaEsistenzaFileRemote(fileremote))
                {
                    string contenuto = string.Empty;
                    using (Stream stream = ftp.ScaricoStreamHttp("areaclienti/query", aggiornamento.Release + ".system.txt"))
                    {
                        using (StreamReader reader = new StreamReader(stream, Encoding.UTF8))
                        {
                            contenuto = reader.ReadToEnd();
                        }
                    }
                    // An empty downloaded script is skipped without calling AggiornaFileSQL.
                    if (!string.IsNullOrEmpty(contenuto))
                        Libreria.Aggiornamenti.AggiornaFileSQL(contenuto);
                }

                Libreria.Aggiornamenti.AggiornaRelease(aggiornamento.Release);

                string vDLLName = "http://www.vendor-updates.example/areaclienti/aggiornamentiDLLcore/" + aggiornamento.Release + ".zip";
                if (ftp.VerificaEsistenzaFileRemote(vDLLName))
                {
                    string vpath = @"\\" + InfoGlobali.NomeServer + "\\"+ InfoGlobali.NomeCartellaCondivisa + @"\aggiornamentiDLL";
                    if (!Directory.Exists(vpath)) Directory.CreateDirectory(vpath);
                    string vNomeFile = aggiornamento.Release + ".zip";
                    // Example: release R1 is saved to \\SRV\DATA\aggiornamentiDLL\R1.zip, and
                    // after unzipping there it is expected as R1.dll in the same folder.
                    string vLocalFullName = vpath + "\\" + vNomeFile;
                    vDLLName = "http://www.vendor-updates.example/areaclienti/aggiornamentiDLLcore/" + vNomeFile;

                    // WebDownload
                    WebClient myWebClient = new WebClient();

                    // The download starts asynchronously and is then polled every 100 ms, so this
                    // thread waits until the WebClient is no longer busy before unzipping.
                    myWebClient.DownloadFileAsync(new Uri(vDLLName), vLocalFullName);

                    while (myWebClient.IsBusy)
                    {
                        Thread.Sleep(100);
                    }

                    myWebClient.Dispose();

                    Zip.UnZipFiles(vLocalFullName, vpath, "", true);

                    string nomedll = vpath + "\\" + aggiornamento.Release + ".dll";
                    string metodo = "AggiornamentoSystem";
                    // Verifica esistenza metodo
                    Type controllo = Libreria.Aggiornamenti.EsisteMetodo(nomedll, "LibreriaAggiornamenti.AggiornamentoDLL", metodo);
                    // A null result means the type or method was not found, and the release's DLL
                    // step is skipped.
                    if (controllo != null)
                    {
                        // Esiste il metodo
                        MethodInfo mi = controllo.GetMethod(metodo);
                        // Invoked with this window as target and no arguments.
                        mi.Invoke(this, null);
                    }
                }
            }
        }

        /// <summary>
        /// Runs on a worker thread; MainWindow must be assigned before OK is clicked, or the last
        /// call throws. Tables are recovered only when ControlloScaricoTabelle returns true, but
        /// SvuotaScaricoTabelle always runs.
        /// </summary>
        private void Bw_DoWork(object sender, DoWorkEventArgs e)
        {
            if (Libreria.Aggiornamenti.ControlloScaricoTabelle()) Libreria.Aggiornamenti.EseguiRecuperoTabelle();
            Libreria.Aggiornamenti.SvuotaScaricoTabelle();

            this.MainWindow.AggiornamentoClient();
        }

        /// <summary>
        /// Runs back on the UI thread after Bw_DoWork, whether it finished or threw. It then calls
        /// MainWindow.RipartenzaClient and restores the arrow cursor.
        /// </summary>
        private void Bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();

            swChiudi = true;

            this.MainWindow.RipartenzaClient();

            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void btnChiudi_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Fits the XPS notes viewer to the window width once the window has loaded.
            wbNoteXps.FitToWidth();
        }
        protected override void OnClosing(System.ComponentModel.CancelEventArgs e)
        {
            if (!swChiudi)
                e.Cancel = true;
            base.OnClosing(e);
        }
    }
}
