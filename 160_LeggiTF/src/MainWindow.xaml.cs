/*
 * Copies the build outputs of projects changed in version control since the last recorded
 * installation into a destination folder. Esegui reads the start date from the releaseprg table,
 * picks the solution name from suffisso, and binds a fresh Dati to the window. It then starts a
 * BackgroundWorker, whose CaricaDatiTeam queries the history of every team project from that date
 * to now. For each change under $/GaeSuite/<solution>, CaricaDatiTeam logs it, derives a project
 * folder and name, and, once per name, calls AggiornaFile to copy DLL, PDB and sometimes EXE or
 * config files from this machine's share. suffisso and nomecartelladestinazione must be set before
 * Esegui, because the worker reads them and the fields Esegui fills.
 */
using System;
using System.Collections;
using System.IO;
using System.Net;
using System.Data;
using System.Data.SqlClient;
using System.Windows;
using System.Collections.ObjectModel;
using Microsoft.TeamFoundation.Client;
using Microsoft.TeamFoundation.VersionControl.Client;
using System.Windows.Controls;
using System.ComponentModel;

namespace LeggiTF
{
    public partial class MainWindow : Window
    {
        /// <summary>
        /// Destination root for all copies; App sets it from the second part of the command-line
        /// argument.
        /// </summary>
        internal string nomecartelladestinazione { get; set; }
        /// <summary>
        /// "NEW" or "OLD" chooses the solution and the file layout used by AggiornaFile; when it is
        /// left null, neither layout-specific branch runs.
        /// </summary>
        internal string suffisso { get; set; }
        public string NomeSoluzione { get; set; }

        /// <summary>
        /// Starting with an empty delegate lets OnPropertyChanged invoke the event without a null
        /// check.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };
        string m_username = "utente1";

        Dati mieidati;
        public Dati MieiDati
        {
            get
            {
                return mieidati;
            }
            set
            {
                mieidati = value;
                OnPropertyChanged("MieiDati");
            }
        }

        /// <summary>
        /// Report text exposed to the window through DataContext; each setter raises
        /// PropertyChanged with its own property name.
        /// </summary>
        public class Dati : INotifyPropertyChanged
        {
            string resocontomodifiche;
            public string ResoContoModifiche
            {
                get
                {
                    return resocontomodifiche;
                }
                set
                {
                    resocontomodifiche = value;
                    OnPropertyChanged("ResoContoModifiche");
                }
            }

            string resocontodll;
            public string ResoContoDll
            {
                get
                {
                    return resocontodll;
                }
                set
                {
                    resocontodll = value;
                    OnPropertyChanged("ResoContoDll");
                }
            }

            string progettocorrente;
            public string ProgettoCorrente
            {
                get
                {
                    return progettocorrente;
                }
                set
                {
                    progettocorrente = value;
                    OnPropertyChanged("ProgettoCorrente");
                }
            }

            public event PropertyChangedEventHandler PropertyChanged = delegate { };
            public void OnPropertyChanged(string propertyName)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        string[] lista3;
        public string[] Lista3
        {
            get
            {
                return lista3;
            }
            set
            {
                lista3 = value;
                OnPropertyChanged("Lista3");
            }
        }

        ObservableCollection<string> listamodifiche;
        public ObservableCollection<string> ListaModifiche
        {
            get
            {
                return listamodifiche;
            }
            set
            {
                listamodifiche = value;
                OnPropertyChanged("ListaModifiche");
            }
        }

        ObservableCollection<string> listadll;
        public ObservableCollection<string> ListaDll
        {
            get
            {
                return listadll;
            }
            set
            {
                listadll = value;
                OnPropertyChanged("ListaDll");
            }
        }

        public void OnPropertyChanged(string propertyName)
        {
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        private int m_index { get; set; }

        string stringapath;
        public string StringaPath
        {
            get
            {
                return stringapath;
            }
            set
            {
                stringapath = value;
                OnPropertyChanged("StringaPath");
            }
        }

        /// <summary>
        /// Stays DateTime.MinValue unless the query in Esegui returns a row.
        /// </summary>
        DateTime datainizio = new DateTime();

        public MainWindow()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Fills datainizio, NomeSoluzione and the collections before the worker starts, because
        /// CaricaDatiTeam reads all of them.
        /// </summary>
        internal void Esegui()
        {
            SqlConnection connection = new SqlConnection();
            connection.ConnectionString =
                "Server=sqlserver.example\\INSTANCE;Database=ZENRELOR_System;User ID=<user>;Password=<password>;Trusted_Connection=False;";

            //  Legge i dati dalla data dell'ultimo aggiornamento
            SqlDataAdapter adapter2 =
                new SqlDataAdapter("Select * From releaseprg where Username is null", connection);
            DataSet ds2 = new DataSet("releaseprg");
            adapter2.FillSchema(ds2, SchemaType.Source, "releaseprg");
            adapter2.Fill(ds2, "releaseprg");
            DataTable dt2 = ds2.Tables["releaseprg"];
            // Each row overwrites datainizio, so the last row returned wins; with no rows, the
            // history starts from DateTime.MinValue.
            foreach (DataRow dr in dt2.Rows)
            {
                datainizio = Convert.ToDateTime(dr["DataInstallazione"]);
            }

            NomeSoluzione = "ZENRELOR.NET";
            // Only "NEW" switches to the core solution. Any other value, null included, keeps
            // ZENRELOR.NET.
            if (suffisso=="NEW")
                NomeSoluzione = "zenrelor.net.core";

            MieiDati = new Dati();
            MieiDati.ResoContoModifiche = string.Empty;
            MieiDati.ResoContoDll = string.Empty;

            ListaModifiche = new ObservableCollection<string>();
            ListaDll = new ObservableCollection<string>();

            // Bindings resolve against Dati, not against the window's own properties.
            this.DataContext = MieiDati;

            // The history query and the file copies run off the UI thread, so the window appears
            // while they run.
            var bw = new BackgroundWorker();
            bw.DoWork += bw_DoWork;
            bw.RunWorkerCompleted += bw_RunWorkerCompleted;
            bw.RunWorkerAsync();
        }

        void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            CaricaDatiTeam();
        }

        /// <summary>
        /// An exception thrown in CaricaDatiTeam arrives here in e.Error and is only shown as a
        /// message box.
        /// </summary>
        void bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
             // null if there was no exception
            if (e.Error != null) 
            {
                MessageBox.Show(e.Error.Message);
            }
        }

        private void CaricaDatiTeam()
        {
            ICredentials credential = new NetworkCredential("<username>", "<password>");
            BasicAuthCredential basicCred = new BasicAuthCredential(credential);
            TfsClientCredentials panCred = new TfsClientCredentials(basicCred);
            // With no interactive prompt, bad credentials make Authenticate throw, and the worker
            // reports that error.
            panCred.AllowInteractive = false;
            TfsTeamProjectCollection tfs = new TfsTeamProjectCollection(new Uri("https://devops.example/DefaultCollection"), panCred);
            tfs.Authenticate();

            var vcs = (VersionControlServer)tfs.GetService(typeof(VersionControlServer));
            var TeamProjects = vcs.GetAllTeamProjects(true);
            foreach (TeamProject MyTeam in TeamProjects)
            {
                // The range is rebuilt for each project, so vTo moves forward with the clock
                // during a long run.
                VersionSpec vFrom = GetDateVSpec(datainizio);
                VersionSpec vTo = GetDateVSpec(DateTime.Now);

                // Includes changes so that c.Changes is populated, and asks for up to
                // Int32.MaxValue changesets in the date range, for any user.
                IEnumerable history = vcs.QueryHistory("$/" + MyTeam.Name, VersionSpec.Latest, 0, RecursionType.Full,
                    null, vFrom, vTo, Int32.MaxValue, true, true);

                foreach (Changeset c in history)
                {
                    foreach (Change ch in c.Changes)
                    {
                        // StartsWith is case-sensitive here, so the solution folder must match
                        // NomeSoluzione's exact casing.
                        if (ch.Item.ServerItem.StartsWith("$/GaeSuite/" + NomeSoluzione))
                        {
                            // 12 + name length is "$/GaeSuite/" (11 characters) plus the solution
                            // name plus the following "/". For ZENRELOR.NET that is 24, so the
                            // solution folder itself is skipped and Substring below cannot go out
                            // of range.
                            if ((ch.Item.ServerItem.ToLower().Contains("reportviewer")) ||
                                (ch.Item.ServerItem.Length < 12 + NomeSoluzione.Length))
                                continue;

                            // "$/GaeSuite/ZENRELOR.NET/Paghe/Cedolini/Form1.cs" gives modifica
                            // "Paghe/Cedolini/Form1.cs".
                            string modifica = ch.Item.ServerItem.Substring(12 + NomeSoluzione.Length);
                            // Skips IDE folders, package folders, solution files and project
                            // files, which produce no build output to copy.
                            if ((modifica.StartsWith(".vs") || modifica.StartsWith("packages") ||
                                 (modifica == "ZENRELOR.NET.sln") || (modifica == "zenrelor.net.core.sln") ||
                                 modifica.EndsWith("csproj")))
                                continue;

                            // ProgettoCorrente shows only the latest change, while
                            // ResoContoModifiche below keeps appending lines.
                            MieiDati.ProgettoCorrente = ch.Item.CheckinDate.ToString() + " - " + modifica;

                            MieiDati.ResoContoModifiche += ch.Item.CheckinDate.ToString() + " - " + modifica + Environment.NewLine;

                            string[] stringSeparators = new string[] { "/" };
                            string[] result = modifica.Split(stringSeparators, StringSplitOptions.None);

                            ListaModifiche.Add(modifica);

                            string nomecompleto = string.Empty;
                            // "Paghe/Cedolini/Form1.cs" splits into "Paghe", "Cedolini",
                            // "Form1.cs", so nomeprogetto is "Paghe" and nomefile is "Cedolini",
                            // the second segment.
                            string nomeprogetto = result[0];
                            string nomefile = string.Empty;
                            if (result.Length == 1)
                            {
                                nomefile = result[0];
                                nomeprogetto = string.Empty;
                            }
                            else
                                nomefile = result[1];

                            // These folders group several projects; any other first segment is
                            // itself the project, handled by default.
                            switch (nomeprogetto.ToUpper())
                            {
                                case "ANATAB":
                                case "CONFIGURAZIONE":
                                case "CONTABILITA":
                                case "HOTEL":
                                case "INTERNO":
                                case "MAGAZZINO":
                                case "MATRIMONI":
                                case "CONDOMINI":
                                case "OPZIONI":
                                case "PAGHE":
                                case "PRESENZE":
                                case "PARCELLAZIONE":
                                case "SVILUPPO":

                                    // "Paghe/LibreriaPaghe/x.cs" gives "LibreriaPaghe", while
                                    // "Paghe/Cedolini/x.cs" gives "Paghe\Cedolini".
                                    if (nomefile.ToUpper().StartsWith("LIBRERIA"))
                                        nomecompleto = nomefile;
                                    else
                                        nomecompleto = nomeprogetto + "\\" + nomefile;

                                    break;

                                default:

                                    // "Main/Form1.cs" makes nomefile "Main" with no folder, so
                                    // nomecompleto is "Main".
                                    nomefile = nomeprogetto;
                                    nomeprogetto = string.Empty;

                                    nomecompleto = nomefile;
                                    break;
                            }

                            string tmp = nomecompleto.ToLower();
                            // Lower-cased keys make "Main" and "main" the same entry, so each
                            // output is copied at most once per run, however many changes touch
                            // it.
                            if (ListaDll.IndexOf(tmp) < 0) // Aggiorni solo se non ancora trattato
                            {
                                ListaDll.Add(tmp);
                                MieiDati.ResoContoDll += nomecompleto + Environment.NewLine;

                                AggiornaFile(nomefile, nomeprogetto, "DLL");
                                AggiornaFile(nomefile, nomeprogetto, "PDB");
                                // Only NEW builds copy a separate EXE for main. In OLD the DLL
                                // call already maps main to .EXE, and bridator config is copied only
                                // when app.config itself changed.
                                if ((suffisso == "NEW") && (nomefile.ToLower() == "main"))
                                    AggiornaFile(nomefile, nomeprogetto, "EXE");
                                // result[1] exists here, because nomefile can only be main when
                                // the path had at least two segments; "Main/app.config" yields
                                // "app.config".
                                if ((suffisso == "OLD") && (nomefile.ToLower() == "main"))
                                {
                                    if (result[1].ToLower() == "app.config")
                                        AggiornaFile("MAIN.EXE", nomeprogetto, "CONFIG");
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Builds the source path under this machine's ZENRELOR.NET share and copies it to the
        /// destination folder, overwriting. A missing source file is silently skipped.
        /// </summary>
        private void AggiornaFile(string nomefile, string nomecartella, string estensione)
        {
            // "DLL" becomes ".DLL", or ".EXE" for main under OLD; any other kind just gets a dot,
            // as "PDB" becomes ".PDB".
            if (estensione.ToUpper() == "DLL")
            {
                estensione = ".DLL";
                if ((nomefile.ToLower() == "main") && (suffisso == "OLD")) estensione = ".EXE";
            }
            else
            {
                estensione = "." + estensione;
            }

            string nomemacchina = Environment.MachineName;
            // Share on the local machine, for example \\PC1\ZENRELOR.NET\zenrelor.net.core\ under
            // NEW.
            string cartelladisco = @"\\" + nomemacchina + @"\ZENRELOR.NET\" + NomeSoluzione + @"\";
            string nomecompleto = nomecartella + "\\" + nomefile;
            if (string.IsNullOrEmpty(nomecartella)) //caso singolo file
                nomecompleto = nomefile;

            string nomesorgente;
            string nomedestinazione;
            // NEW copies flat: Paghe\Cedolini as DLL reads
            // ...\Paghe\Cedolini\BIN\DEBUG\net6.0-windows\Cedolini.DLL and writes
            // <dest>\Cedolini.DLL.
            if (suffisso == "NEW")
            {
                nomedestinazione = nomecartelladestinazione + "\\" + nomefile + estensione;
                // In the core solution, names containing libreriaws build into netcoreapp3.1, and
                // all others into net6.0-windows.
                if (!nomefile.ToLower().Contains("libreriaws"))
                    nomesorgente = cartelladisco + nomecompleto + @"\BIN\DEBUG\" + (NomeSoluzione.Contains("core")?@"net6.0-windows\":string.Empty) + nomefile + estensione;
                else
                    nomesorgente = cartelladisco + nomecompleto + @"\BIN\DEBUG\" + (NomeSoluzione.Contains("core") ? @"netcoreapp3.1\" : string.Empty) + nomefile + estensione;

                if (File.Exists(nomesorgente))
                    File.Copy(nomesorgente, nomedestinazione, true);
            }
            else
            {
                // OLD keeps the project subfolder in the destination, except for Libreria
                // projects, which go to the root.
                if (nomefile.ToUpper().StartsWith("LIBRERIA"))
                    nomedestinazione = nomecartelladestinazione + "\\" + nomefile + estensione;
                else
                    nomedestinazione = nomecartelladestinazione + "\\" + nomecompleto + estensione;

                // For config, ".EXE" is removed from the folder part, so MAIN.EXE reads from
                // ...\MAIN\BIN\DEBUG\MAIN.EXE.CONFIG.
                nomesorgente = cartelladisco + (estensione.ToLower() == ".config" ? nomecompleto.Replace(".EXE","") : nomecompleto) + @"\BIN\DEBUG\" + (NomeSoluzione.Contains("core") ? @"net6.0-windows\" : string.Empty) + nomefile + estensione;

                if (File.Exists(nomesorgente))
                {
                    // The subfolder is created only when the destination file is missing. If the
                    // file already exists, bridator folder already exists.
                    if (!File.Exists(nomedestinazione))
                    {
                        //non dovrebbe essere mai il caso del singlo file
                        if (!string.IsNullOrEmpty(nomecartella))
                        {
                            // Creates <dest>\Paghe so that a copy to <dest>\Paghe\Cedolini.DLL has
                            // an existing parent directory.
                            nomecartella = nomecartelladestinazione + "\\" + nomecartella;
                            if (!Directory.Exists(nomecartella))
                                Directory.CreateDirectory(nomecartella);
                        }
                    }
                    // Overwrites any file left by an earlier run.
                    File.Copy(nomesorgente, nomedestinazione, true);
                }
            }

        }

        private static VersionSpec GetDateVSpec(DateTime date)
        {
            // "D" marks a date version spec; 5 March 2024 14:07 gives "D2024-03-05T14:07", and
            // year 1 formats as "001".
            string dateString = String.Format("D" + "{0:yyy}-{0:MM}-{0:dd}T{0:HH}:{0:mm}", date);

            // The empty user argument is used when the spec is parsed.
            return VersionSpec.ParseSingleSpec(dateString, "");
        }// end GetDateVSpec()
    }
}
