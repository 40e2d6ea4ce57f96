/*
 * View model behind the update history screen. It holds the applied updates loaded from
 * AggiornamentiProvider, renders the selected one's release notes as an XPS document, and lazily
 * loads newsletters from a web service; each newsletter is shown as a PDF and the list is filtered
 * by area. It keeps a back-reference to its control in uc and writes directly into that control's
 * viewers, so nothing is rendered until uc is set. The repeat methods download a release's SQL
 * script and zipped DLL, run the script, and invoke a static method found by reflection in the
 * DLL. AggiornaTuttiDatabase runs one script file against every matching database on the SQL
 * server.
 */
using Aggiornamenti.DataAccess;
using Controlli;
using Controlli.Command;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Microsoft.SqlServer.Management.Common;
using Microsoft.SqlServer.Management.Smo;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Aggiornamenti.VVModel
{
    public class AggiornamentiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Assigned by the control's constructor after this object already exists. While it is
        /// null, the AggiornamentoCorrente and NewsletterCorrente setters skip rendering; VediNote
        /// and VediFaq dereference it, so they need it set.
        /// </summary>
        public UCAggiornamentiStorico uc;

        /// <summary>
        /// Page1 creates this with an initial capacity of 20 and pushes the history control onto
        /// it.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        private AggiornamentiProvider provider;

        private Aggiornamenti.Model.Aggiornamenti aggiornamentocorrente;
        public Aggiornamenti.Model.Aggiornamenti AggiornamentoCorrente
        {
            get { return aggiornamentocorrente; }
            // A new selection is rendered at once when the control exists. During construction uc
            // is still null, so the first selection is rendered later by the control's Loaded
            // handler.
            set
            {
                aggiornamentocorrente = value;
                if (uc != null)
                    VediNote();
                OnPropertyChanged("AggiornamentoCorrente");
            }
        }

        public void VediNote()
        {
            // A null selection leaves the viewer's current document in place. Otherwise the
            // library builds an XPS document from the release string and it replaces the viewer's
            // content.
            if (aggiornamentocorrente == null)
                return;

            uc.wbNoteXps.Document = Libreria.Aggiornamenti.CreaXpsNoteFile(aggiornamentocorrente.Release);
        }

        private ObservableCollection<Aggiornamenti.Model.Aggiornamenti> listaaggiornamenti;
        public ObservableCollection<Aggiornamenti.Model.Aggiornamenti> ListaAggiornamenti
        {
            get { return listaaggiornamenti; }
            set
            {
                listaaggiornamenti = value;
                OnPropertyChanged("ListaAggiornamenti");
            }
        }

        private BackgroundWorker _worker;

        public DelegateCommand StoricoCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        private ObservableCollection<Faq> listanewsletters;
        public ObservableCollection<Faq> ListaNewsletters
        {
            get { return listanewsletters; }
            set
            {
                listanewsletters = value;
                OnPropertyChanged("ListaNewsletters");
            }
        }

        private Faq newslettercorrente;
        public Faq NewsletterCorrente
        {
            get { return newslettercorrente; }
            set
            {
                newslettercorrente = value;
                if (uc != null)
                    VediFaq();
                OnPropertyChanged("NewsletterCorrente");
            }
        }

        public void VediFaq()
        {
            if (NewsletterCorrente == null)
                return;

            // GetTempFileName creates an empty .tmp file, and the PDF is written under the same
            // name with the extension swapped. Each selection therefore writes a fresh file.
            string pdfFilePath = Path.GetTempFileName().Replace(".tmp", ".pdf");

            // Contenuto holds the document as Base64; FromBase64String throws a FormatException if
            // the text is not valid Base64.
            using (System.IO.MemoryStream ms = new System.IO.MemoryStream(Convert.FromBase64String(NewsletterCorrente.Contenuto)))
            {
                using (System.IO.FileStream fs = System.IO.File.Create(pdfFilePath))
                {
                    ms.Seek(0, System.IO.SeekOrigin.Begin);
                    ms.CopyTo(fs);
                }
            }

            // The browser control is given a file path, so the file must be fully written, as it
            // is once the using blocks close, before navigating.
            uc.wbNote2.Navigate(pdfFilePath);
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaaree;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaAree
        {
            get { return listaaree; }
            set
            {
                listaaree = value;
                OnPropertyChanged("ListaAree");
            }
        }

        private Libreria.GestioneTabelle.Tabelle areafiltro;
        public Libreria.GestioneTabelle.Tabelle AreaFiltro
        {
            get { return areafiltro; }
            set
            {
                areafiltro = value;
                OnPropertyChanged("AreaFiltro");
                // The view exists only after CaricaNewsletters has run. Reassigning Filter makes
                // the view evaluate the predicate again over every item. When the view is first
                // created no filter is attached, so all newsletters show until AreaFiltro or
                // StatoFiltro changes.
                if (ListaNewslettersView != null)
                    ListaNewslettersView.Filter = new Predicate<object>(ListaNewslettersViewFiltro);
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listastati;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStati
        {
            get { return listastati; }
            set
            {
                listastati = value;
                OnPropertyChanged("ListaStati");
            }
        }

        private Libreria.GestioneTabelle.Tabelle statofiltro;
        public Libreria.GestioneTabelle.Tabelle StatoFiltro
        {
            get { return statofiltro; }
            set
            {
                statofiltro = value;
                OnPropertyChanged("StatoFiltro");
                if (ListaNewslettersView != null)
                    ListaNewslettersView.Filter = new Predicate<object>(ListaNewslettersViewFiltro);
            }
        }

        public ICollectionView ListaNewslettersView;

        /// <summary>
        /// Decides whether a newsletter passes the selected area. A code of T, or no area, keeps
        /// every item. G keeps only items with an empty Aree. C, M, P and H keep items whose Aree
        /// contains that letter. For example, with Aree "CM", filter M finds index 1 and keeps the
        /// item, while filter P finds -1 and drops it.
        /// </summary>
        private bool ListaNewslettersViewFiltro(object item)
        {
            Faq f = (Faq)item;

            if (f == null)
                return false;

            bool trovato = true;
            //Filtro Area
            if (AreaFiltro != null)
            {
                if (AreaFiltro.Codice == "G" && !string.IsNullOrEmpty(f.Aree))
                    trovato = false;
                if ((AreaFiltro.Codice == "C" || AreaFiltro.Codice == "M" || AreaFiltro.Codice == "P" || AreaFiltro.Codice == "H") && (string.IsNullOrEmpty(f.Aree) || f.Aree.IndexOf(AreaFiltro.Codice) < 0))
                    trovato = false;
            }
            return trovato;
        }

        /// <summary>
        /// Runs in this order: RecuperoDatiFtp, then loading the history and selecting its first
        /// entry if there is one, then building the filter lists. uc is still null here, so no
        /// notes are rendered yet. AreaFiltro defaults to the T entry, which the filter lets
        /// through unchanged.
        /// </summary>
        public AggiornamentiVVM(AggiornamentiProvider provider)
        {
            this.provider = provider;
            Libreria.Varie.RecuperoDatiFtp();
            ListaAggiornamenti = this.provider.ListaAggiornamentiFatti();
            if(ListaAggiornamenti.Count>0)
                AggiornamentoCorrente = ListaAggiornamenti.First();

            EsciCommand = new DelegateCommand(o => Esci(), o => true);

            ListaAree = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // These codes are the values ListaNewslettersViewFiltro compares against Faq.Aree.
            ListaAree.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "TUTTE" });
            ListaAree.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "G", Descrizione = "GENERICA" });
            ListaAree.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "CONTABILITA'" });
            ListaAree.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "MAGAZZINO" });
            ListaAree.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "PAGHE" });
            ListaAree.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "H", Descrizione = "HO.RE.CA." });
            AreaFiltro = ListaAree.First();

            ListaStati = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaStati.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "TUTTE" });
            ListaStati.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "L", Descrizione = "LETTE" });
            ListaStati.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "NON LETTE" });
            StatoFiltro = ListaStati.First();
        }

        public void Esci()
        {
            Libreria.InfoGlobali.ChiudiPagina("Aggiornamenti");
        }

        internal void CancellaUltimoAggiornamento()
        {
            // Stops when the entry First returns is release 2.2.0000, so that entry is never
            // deleted. First throws on an empty list, so at least one entry must be loaded. After
            // the provider deletes, the list is reloaded and its first entry is reselected.
            if (ListaAggiornamenti.First().Release == "2.2.0000")
                return;
            provider.CancellaUltimoAggiornamento();
            ListaAggiornamenti = provider.ListaAggiornamentiFatti();
            if (ListaAggiornamenti.Count > 0)
                AggiornamentoCorrente = ListaAggiornamenti.First();
        }

        internal void RipetiAggiornamentoDatabase(string versione)
        {
            bool aggiornamentoeffettuato = false;

            // When VerificaVersioneDB returns false, the user is told no update is needed and
            // nothing is downloaded.
            if (!Libreria.Aggiornamenti.VerificaVersioneDB(versione))
            {
                MessageBox.Show("Aggiornamento non necessario!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            Libreria.GestioneFtp gestioneFtpCorrente = new Libreria.GestioneFtp();
            //Operazioni Database
            string indirizzoFtpFile = "http://www.updates.example/areaclienti/query/" + versione + ".db.txt";
            // First stage: if the release's .db.txt script exists remotely, it is read as UTF-8
            // and passed to AggiornaFileSQL. An empty script does not count as an update.
            if (gestioneFtpCorrente.VerificaEsistenzaFileRemote(indirizzoFtpFile))
            {
                Stream s = gestioneFtpCorrente.ScaricoStreamHttp("areaclienti/query", versione + ".db.txt");
                string script = string.Empty;
                using (StreamReader sr = new StreamReader(s, System.Text.Encoding.UTF8))
                {
                    script = sr.ReadToEnd();
                }
                if (!string.IsNullOrEmpty(script))
                {
                    Libreria.Aggiornamenti.AggiornaFileSQL(script);
                    aggiornamentoeffettuato = true;
                }
            }
            //Operazioni Dll
            indirizzoFtpFile = "http://www.updates.example/areaclienti/aggiornamentiDLLcore/" + versione + ".zip";
            if (gestioneFtpCorrente.VerificaEsistenzaFileRemote(indirizzoFtpFile))
            {
                // The DLL cache is a folder named aggiornamentiDLL inside the
                // NomeCartellaCondivisa share on NomeServer, and it is created on first use.
                string directoryCartellaTemp = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\aggiornamentiDLL";
                if (!Directory.Exists(directoryCartellaTemp))
                    Directory.CreateDirectory(directoryCartellaTemp);
                string filedadecomprimere = directoryCartellaTemp + "\\" + versione + ".dll";
                // If the unpacked DLL for this release is already cached, the download is skipped.
                // For example, release 2.3.0001 looks for 2.3.0001.dll; if it is missing,
                // 2.3.0001.zip is fetched into the same folder and unpacked there.
                if (!File.Exists(filedadecomprimere))
                {
                    string file = versione + ".zip";
                    string fileComprimento = directoryCartellaTemp + "\\" + file;
                    indirizzoFtpFile = "http://www.updates.example/areaclienti/aggiornamentiDLL/" + file;
                    WebClient myWebClient = new WebClient();
                    myWebClient.DownloadFileAsync(new Uri(indirizzoFtpFile), fileComprimento);
                    // Polls IsBusy every 100 ms, which makes the asynchronous download block the
                    // caller until the client reports it is idle.
                    while (myWebClient.IsBusy)
                    {
                        Thread.Sleep(100);
                    }
                    myWebClient.Dispose();
                    // EsisteMetodo next loads filedadecomprimere, so the archive must unpack to a
                    // file with that exact name.
                    Libreria.Zip.UnZipFiles(fileComprimento, directoryCartellaTemp, "", true);
                }
                //Aggiornamento Metodo
                string classe = "AggiornamentoDLL";
                string metodo = "AggiornamentoDB";
                // Invoked with a null target and no arguments, so AggiornamentoDB must be a public
                // static method without parameters. When the type or method is not found, nothing
                // runs and this stage does not count as an update.
                Type tipo = AggiornamentiVVM.EsisteMetodo(filedadecomprimere, "LibreriaAggiornamenti." + classe, metodo);
                if (tipo != null)
                {
                    MethodInfo methodI = tipo.GetMethod(metodo);
                    methodI.Invoke(null, null);
                    aggiornamentoeffettuato = true;
                }
            }
            // Success is reported if either the script stage or the DLL stage ran.
            if (aggiornamentoeffettuato)
                MessageBox.Show("Aggiornamento effettuato!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
                MessageBox.Show("Aggiornamento non effettuato!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Runs the same two stages as RipetiAggiornamentoDatabase but for system updates: it uses
        /// the .system.txt script and the AggiornamentoSystem method. There is no version check
        /// first, and the success message is shown whichever stages ran.
        /// </summary>
        internal void RipetiAggiornamentoSystem(string versione)
        {
            Libreria.GestioneFtp gestioneFtpCorrente = new Libreria.GestioneFtp();

            //Operazioni Database
            string indirizzoFtpFile = "http://www.updates.example/areaclienti/query/" + versione + ".system.txt";
            if (gestioneFtpCorrente.VerificaEsistenzaFileRemote(indirizzoFtpFile))
            {
                Stream s = gestioneFtpCorrente.ScaricoStreamHttp("areaclienti/query", versione + ".system.txt");
                string script = string.Empty;
                using (StreamReader sr = new StreamReader(s, System.Text.Encoding.UTF8))
                {
                    script = sr.ReadToEnd();
                }
                if (!string.IsNullOrEmpty(script))
                {
                    Libreria.Aggiornamenti.AggiornaFileSQL(script);
                }
            }
            //Operazioni Dll
            indirizzoFtpFile = "http://www.updates.example/areaclienti/aggiornamentiDLL/" + versione + ".zip";
            if (gestioneFtpCorrente.VerificaEsistenzaFileRemote(indirizzoFtpFile))
            {
                string directoryCartellaTemp = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\aggiornamentiDLL";
                if (!Directory.Exists(directoryCartellaTemp))
                    Directory.CreateDirectory(directoryCartellaTemp);
                string filedadecomprimere = directoryCartellaTemp + "\\" + versione + ".dll";
                if (!File.Exists(filedadecomprimere))
                {
                    string file = versione + ".zip";
                    string fileComprimento = directoryCartellaTemp + "\\" + file;
                    indirizzoFtpFile = "http://www.updates.example/areaclienti/aggiornamentiDLL/" + file;
                    WebClient myWebClient = new WebClient();
                    myWebClient.DownloadFileAsync(new Uri(indirizzoFtpFile), fileComprimento);
                    while (myWebClient.IsBusy)
                    {
                        Thread.Sleep(100);
                    }
                    myWebClient.Dispose();
                    Libreria.Zip.UnZipFiles(fileComprimento, directoryCartellaTemp, "", true);
                }
                //Aggiornamento Metodo
                string classe = "AggiornamentoDLL";
                string metodo = "AggiornamentoSystem";
                Type tipo = AggiornamentiVVM.EsisteMetodo(filedadecomprimere, "LibreriaAggiornamenti." + classe, metodo);
                if (tipo != null)
                {
                    MethodInfo methodI = tipo.GetMethod(metodo);
                    methodI.Invoke(null, null);
                }
            }
            MessageBox.Show("Aggiornamento effettuato!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void CaricaNewsletters()
        {
            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient addressClient = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
            ListaNewsletters = new ObservableCollection<Faq>(addressClient.ElencaDatiFaq().ToList());
            // GetDefaultView returns the shared view that bound list controls display. Setting its
            // Filter in AreaFiltro or StatoFiltro therefore filters what the user sees.
            ListaNewslettersView = CollectionViewSource.GetDefaultView(ListaNewsletters);
        }

        /// <summary>
        /// Loads the assembly at percorso and returns the first type whose full name contains
        /// classe, but only if that type has a public method named metodo, compared ignoring case.
        /// Otherwise it returns null.
        /// </summary>
        public static Type EsisteMetodo(string percorso, string classe, string metodo)
        {
            Assembly curAssembly = Assembly.LoadFrom(percorso);
            AppDomain.CurrentDomain.Load(curAssembly.GetName());

            Type tipo = null;
            foreach (Type type in curAssembly.GetTypes())
            {
                // This is a substring match, so any type whose full name includes classe
                // qualifies; the first one GetTypes yields wins.
                if (type.FullName.Contains(classe))
                {
                    tipo = type;
                    break;
                }
            }
            if (tipo != null)
            {
                bool trovato = false;
                foreach (MethodInfo mi in tipo.GetMethods())
                {
                    if (mi.Name.ToLower() == metodo.ToLower())
                        trovato = true;
                }
                // With no matching method name, the type is discarded, so callers see null exactly
                // as when no type matched.
                if (!trovato)
                    tipo = null;
            }
            return tipo;
        }

        /// <summary>
        /// Collects the matching databases on the server, then runs the db.sql script file against
        /// each of them, one at a time.
        /// </summary>
        internal void AggiornaTuttiDatabase()
        {
            List<string> lista = new List<string>();
            lista.Clear();
            Microsoft.SqlServer.Management.Smo.Server svr = null;
            System.Data.SqlClient.SqlTransaction tn = null;
            System.Data.SqlClient.SqlConnection sc = null;
            try
            {
                ServerConnection serverConnection = new ServerConnection(Libreria.InfoGlobali.IndirizzoServer + "\\" + Libreria.InfoGlobali.NomeIstanzaSQL, "sa", "PASSWORD_PLACEHOLDER");
                svr = new Server(serverConnection);
                foreach (Database db in svr.Databases)
                {
                    // Only databases whose name contains ZENRELOR_ are considered. The part after
                    // the first four characters is kept, and the values SYSTEM and FILES, in any
                    // case, are skipped.
                    if (db.Name.IndexOf("ZENRELOR_") != -1)
                    {
                        bool vedi = true;
                        string name = db.Name.Substring(4);
                        if (name.ToUpper() == "SYSTEM" || name.ToUpper() == "FILES")
                            vedi = false;
                        if (vedi)
                            lista.Add(name);
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }

            // The script folder defaults to a network share and is replaced by a local folder on
            // one specific machine; db.sql in that folder is the script run everywhere.
            string scriptCalcoloAlbero = "\\\\fileserver.example\\lavoro\\zenrelor.net\\aggiornamento";
            switch (Libreria.InfoGlobali.NomeServer.ToLower())
            {
                case "fileserver.example":
                    break;
                case "workstation.example":
                    scriptCalcoloAlbero = "d:\\temp";
                    break;
            }
            scriptCalcoloAlbero += "\\db.sql";
            // The global current database is switched to each target before
            // VerificaAggiornamentiDB runs, and the saved value is restored after the loop.
            string databaseTmp = Libreria.InfoGlobali.DatabaseCorrente;

            foreach (string database in lista)
            {
                Libreria.InfoGlobali.DatabaseCorrente = database;
                Libreria.Aggiornamenti.VerificaAggiornamentiDB(Libreria.InfoGlobali.NomeIstanzaSQL);
                string cs = "Data Source=" + Libreria.InfoGlobali.NomeServer + "\\DEBUGCORE;Initial Catalog=ZENRELOR_" + database + ";User ID=USER_PLACEHOLDER;Password=PASSWORD_PLACEHOLDER;Trusted_Connection=False;";
                sc = new System.Data.SqlClient.SqlConnection(cs);
                sc.Open();
                // Each database gets its own connection and transaction. A SqlException rolls that
                // database back, is reported, and the loop moves on, so databases already
                // processed stay committed.
                tn = sc.BeginTransaction();
                try
                {
                    string testosql = string.Empty;
                    string linea = string.Empty;
                    using (StreamReader sr = new StreamReader(scriptCalcoloAlbero))
                    {
                        while (sr.Peek() >= 0)
                        {
                            linea = sr.ReadLine();
                            // The placeholder is renamed per target. For example, with database
                            // ABC, "USE ZENRELOR_DB" becomes "USE ZENRELOR_ABC", a line "GO"
                            // becomes empty and is dropped, and blank lines are skipped.
                            linea = linea.Replace("ZENRELOR_DB", "ZENRELOR_" + database);
                            linea = Regex.Replace(linea, "^go", "", RegexOptions.IgnoreCase);
                            if (!String.IsNullOrEmpty(linea))
                                testosql += linea + Environment.NewLine;
                        }
                    }
                    // The whole script is sent as a single command with a 600-second timeout.
                    // SqlCommand does not understand go batch separators, which is why they are
                    // stripped above.
                    SqlCommand scm = new System.Data.SqlClient.SqlCommand(testosql, sc, tn);
                    scm.CommandTimeout = 600;
                    scm.ExecuteNonQuery();
                    tn.Commit();
                }
                catch (SqlException er)
                {
                    MessageBox.Show(er.Message, Libreria.InfoGlobali.TitoloMessaggio);
                    tn.Rollback();
                }
                sc.Close();
            }
            Libreria.InfoGlobali.DatabaseCorrente = databaseTmp;
        }
    }
}
