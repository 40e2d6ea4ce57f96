/*
 * Runs a WPF screen that backs up, restores, ships over FTP, drops and patches SQL Server
 * databases, and copies some shared folders, showing progress through bound properties. CambiaUC
 * swaps the visible user control to match TipoOperazione and reloads ListaDatabase from the
 * provider for that mode. The Esegui* methods then act on the entries whose Selezionato flag is
 * set. Local or terminal-server sessions run SMO Backup/Restore through a DNRCOPIETEMP folder on
 * the shared server path, while cloud sessions hand the work to a web service and an FTP folder.
 * DatabaseCorrente must point at the entry being processed before any backup, restore or transfer
 * starts, because every progress handler writes into it.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Xml.Linq;
using GestioneAnagrafica;
using GestioneCopie.Model;
using GestioneCopie.DataAccess;
using Libreria;
using Libreria.Model;
using Microsoft.SqlServer.Management.Smo;
using Zip = Libreria.Zip;
using Varie = Libreria.Varie;
using Database = GestioneCopie.Model.Database;
using System.Windows.Forms;
using LibreriaWS;


namespace GestioneCopie.VVModel
{
    /// <summary>
    /// View-model shared by every user control CambiaUC creates; each control receives this
    /// instance and binds to it. Most setters call the inherited OnPropertyChanged so bound
    /// controls refresh when a value is replaced.
    /// </summary>
    public class GestioneCopieVVM : ZENRELORModel
    {
        public int PercentualeFtp
        {
            get { return percentualeFtp; }
            set
            {
                percentualeFtp = value;
                OnPropertyChanged("PercentualeFtp");
            }
        }
        /// <summary>
        /// Cleared while EseguiInvioPatch and EseguiInvioPersonalizzazioni run and set back to true
        /// when they finish; the constructor starts it at true.
        /// </summary>
        public bool Abilitato
        {
            get { return abilitato; }
            set
            {
                abilitato = value;
                OnPropertyChanged("Abilitato");
            }
        }
        /// <summary>
        /// Target of the SMO and FTP progress handlers (Percentuale, PercentualeFtp). The loops
        /// point it at the entry being processed, and single-shot operations assign a throwaway
        /// Database so the handlers have somewhere to write.
        /// </summary>
        public Database DatabaseCorrente
        {
            get { return databasecorrente; }
            set
            {
                databasecorrente = value;
                OnPropertyChanged("DatabaseCorrente");
            }
        }
        /// <summary>
        /// Its content depends on the active mode: live databases, backup files found in
        /// PercorsoCopie, .zbk files on FTP, or downloadable patches. Callers usually replace the
        /// whole collection, so the notifying setter is what makes the grid pick up the new list.
        /// </summary>
        public ObservableCollection<Database> ListaDatabase
        {
            get { return listadatabase; }
            set
            {
                listadatabase = value;
                OnPropertyChanged("ListaDatabase");
            }
        }
        /// <summary>
        /// Plain auto-property with no change notification; SceltaDirectory and GetFilebak call
        /// AggiornaStato to raise "PercorsoCopie" by hand after changing it.
        /// </summary>
        public string PercorsoCopie { get; set; }
        /// <summary>
        /// License code that CambiaUC mode "D" uses to filter the FTP backup list; debug mode
        /// forces it to "9999".
        /// </summary>
        public string PercorsoFtp
        {
            get { return percorsoftp; }
            set
            {
                percorsoftp = value;
                OnPropertyChanged("PercorsoFtp");
            }
        }
        /// <summary>
        /// Filled once in the constructor with one-letter operation codes; which codes appear
        /// depends on user, debug, cloud and current-database checks.
        /// </summary>
        public List<TipiOperazione> ListaTipiOperazione { get; set; }
        /// <summary>
        /// One-letter code that CambiaUC switches on; the constructor defaults it to the first list
        /// entry, which is always "C".
        /// </summary>
        public string TipoOperazione { get; set; }
        /// <summary>
        /// Read only by EseguiCopia, where true makes every entry count as selected regardless of
        /// its Selezionato flag.
        /// </summary>
        public bool CopiaTutto { get; set; }
        /// <summary>
        /// Must sit directly inside a Grid; otherwise CambiaUC returns without doing anything.
        /// </summary>
        public System.Windows.Controls.UserControl UCCorrente { get; set; }
        /// <summary>
        /// When non-empty, restores write into the fixed prefix plus this name instead of the
        /// backup's own name. EseguiRipristino then allows only one selected entry, and
        /// AggiornaDatabaseRipristinato patches the renamed database.
        /// </summary>
        public string NomeDestinazione
        {
            get { return nomedestinazione; }
            set
            {
                nomedestinazione = value;
                OnPropertyChanged("NomeDestinazione");
            }
        }
        /// <summary>
        /// Case-insensitive substring that ListaDatabaseFiltro matches against Database.Nome; empty
        /// or null lets every entry through.
        /// </summary>
        public string NomeOrigine { get; set; }
        public ObservableCollection<Database> ListaPercorsi
        {
            get { return listapercorsi; }
            set
            {
                listapercorsi = value;
                OnPropertyChanged("ListaPercorsi");
            }
        }
        /// <summary>
        /// Full path of the patch zip; set by ScegliPatch or CreaPatch, and rewritten by
        /// EseguiInvioPatch when it renames the file with a prefix.
        /// </summary>
        public string PercorsoPatch
        {
            get { return percorsopatch; }
            set
            {
                percorsopatch = value;
                OnPropertyChanged("PercorsoPatch");
            }
        }
        public ObservableCollection<Programmi> ListaProgrammi 
        { 
            get { return listaprogrammi; }
            set 
            {
                listaprogrammi = value;
                OnPropertyChanged("ListaProgrammi");
            }
        }
        /// <summary>
        /// Loaded from the provider when mode "M" is shown; one of its items may be chosen as
        /// ClientePatch.
        /// </summary>
        public ObservableCollection<Model.Cliente> ListaClienti 
        { 
            get { return listaclienti; } 
            set 
            {
                listaclienti = value; 
                OnPropertyChanged("ListaClienti");
            } 
        }
        /// <summary>
        /// Null means the patch file name gets the ReleaseProgramma prefix; otherwise it gets this
        /// client's LicenzaUso.
        /// </summary>
        public Model.Cliente ClientePatch 
        {
            get { return clientepatch; }
            set 
            {
                clientepatch = value;
                OnPropertyChanged("ClientePatch");
            }
        }
        /// <summary>
        /// When true, EseguiCopia zips each backup into a .zbk in PercorsoCopie instead of moving
        /// the raw .bak there.
        /// </summary>
        public bool swCopiaCompressa
        {
            get { return swcopiacompressa; }
            set 
            {
                swcopiacompressa = value;
                OnPropertyChanged("swCopiaCompressa");
            }
        }
        /// <summary>
        /// This flag and the four below it each add one shared subfolder to the file list built by
        /// EseguiAltreCopie.
        /// </summary>
        public bool swCopiaStampe
        {
            get { return swcopiastampe; }
            set 
            {
                swcopiastampe = value;
                OnPropertyChanged("swCopiaStampe");
            }
        }
        public bool swCopiaFormulario
        {
            get { return swcopiaformulario; }
            set
            {
                swcopiaformulario = value;
                OnPropertyChanged("swCopiaFormulario");
            }
        }
        public bool swCopiaTelematici
        {
            get
            {
                return swcopiatelematici;
            }
            set
            {
                swcopiatelematici = value;
                OnPropertyChanged("swCopiaTelematici");
            }
        }
        public bool swCopiaDocumenti
        {
            get
            {
                return swcopiadocumenti;
            }
            set
            {
                swcopiadocumenti = value;
                OnPropertyChanged("swCopiaDocumenti");
            }
        }
        public bool swStoricoPrenotazioni
        {
            get 
            {
                return swstoricoprenotazioni;
            }
            set
            {
                swstoricoprenotazioni = value;
                OnPropertyChanged("swStoricoPrenotazioni");
            }
        }
        /// <summary>
        /// Reassigning Filter makes the view re-run ListaProgrammiViewFiltro over every program, so
        /// each keystroke in the filter box re-filters the list immediately.
        /// </summary>
        public string FiltroPatch
        {
            get { return filtropatch; }
            set
            {
                filtropatch = value;
                OnPropertyChanged("FiltroPatch");
                ListaProgrammiView.Filter = ListaProgrammiViewFiltro;
            }
        }
        /// <summary>
        /// Chooses the core variants: the "patchescore" FTP folder, the .CORE repository and
        /// framework subfolder in CreaPatch, and the LibreriaStampe.Core source tree for
        /// personalizations. Defaults to true.
        /// </summary>
        public bool swCore
        {
            get { return swcore; }
            set 
            { 
                swcore = value;
                OnPropertyChanged("swCore");
            }
        }
        /// <summary>
        /// Rebuilt from scratch at the start of each EseguiAltreCopie run and then consumed by
        /// EseguiAltraCopia.
        /// </summary>
        public ObservableCollection<FilesCopia> ListaFilesCopia { get; set; }
        public string NomeFileCopia 
        { 
            get { return nomefilecopia; }
            set 
            {
                nomefilecopia = value;
                OnPropertyChanged("NomeFileCopia");
            }
        }
        /// <summary>
        /// Whole-number percentage from 0 to 100 of bytes copied so far, recomputed after each file
        /// in EseguiAltraCopia.
        /// </summary>
        public int PercentualeCopia 
        { 
            get { return percentualecopia; }
            set 
            {
                percentualecopia = value;
                OnPropertyChanged("PercentualeCopia");
            }
        }
        /// <summary>
        /// Sum of all queued file sizes in bytes; EseguiAltraCopia divides by it to get
        /// PercentualeCopia.
        /// </summary>
        public long DimensioneTotale { get; set; }
        public ICollectionView ListaDatabaseView;
        public Visibility VisibilitaBarra 
        { 
            get { return visibilitabarra; }
            set 
            {
                visibilitabarra = value;
                OnPropertyChanged("VisibilitaBarra");
            }
        }
        /// <summary>
        /// Default collection view over ListaProgrammi. It is fetched again each time
        /// ListaProgrammi is replaced, so the filter acts on the collection currently shown.
        /// </summary>
        public ICollectionView ListaProgrammiView;
        public string LicenzaUso 
        {
            get { return licenzauso; } 
            set 
            {
                licenzauso = value; 
                OnPropertyChanged("LicenzaUso");
            }
        }
        /// <summary>
        /// Starts true; GetFilebak clears it when the provider reports backups it flags as
        /// superior, and the code here never sets it back to true.
        /// </summary>
        public bool swLimitazione
        {
            get { return swlimitazione; }
            set
            {
                swlimitazione = value;
                OnPropertyChanged("swLimitazione");
            }
        }
        #region Metodi
        private int percentualeFtp;
        private bool abilitato;
        private Database databasecorrente = null;
        /// <summary>
        /// Data-access object that supplies every list this view-model shows (databases, backup
        /// files, patches, programs, clients, users).
        /// </summary>
        private GestioneCopieProvider provider;
        private ObservableCollection<Database> listadatabase;
        private string percorsoftp;
        private string nomedestinazione;
        private ObservableCollection<Database> listapercorsi; 
        private string percorsopatch;
        private ObservableCollection<Programmi> listaprogrammi; 
        private ObservableCollection<Model.Cliente> listaclienti; 
        private Model.Cliente clientepatch;
        private bool swcopiacompressa = false;
        private bool swcopiastampe;
        private bool swcopiaformulario;
        private bool swcopiatelematici;
        private bool swcopiadocumenti;
        private bool swstoricoprenotazioni;
        private string filtropatch;
        /// <summary>
        /// Defaults to true, so the core variants are chosen unless the user switches them off.
        /// </summary>
        private bool swcore = true;
        private string nomefilecopia;
        private int percentualecopia;
        private Visibility visibilitabarra;
        private string licenzauso;
        /// <summary>
        /// Starts true and is only cleared by GetFilebak.
        /// </summary>
        private bool swlimitazione = true;

        /// <summary>
        /// Builds the operation menu, loads the live database list and selects Backup as the first
        /// mode. The provider must be ready, because GetDatabase is called immediately.
        /// </summary>
        public GestioneCopieVVM(GestioneCopieProvider provider)
        {
            this.provider = provider;
            ListaDatabase = this.provider.GetDatabase();
            ListaTipiOperazione = new List<TipiOperazione>();
            ListaTipiOperazione.Add(new TipiOperazione() { Codice = "C", Descrizione = "Backup" });
            // Restore is offered only to the "admin" user (compared case-insensitively) or in
            // debug mode, and never in a cloud session.
            if ((InfoGlobali.CodiceUtente.ToLower() == "admin" || InfoGlobali.ModalitaDebug) && !InfoGlobali.swCloud)
                ListaTipiOperazione.Add(new TipiOperazione() { Codice = "R", Descrizione = "Ripristino" });
            ListaTipiOperazione.Add(new TipiOperazione() { Codice = "I", Descrizione = "Invio ftp" });
            if (!InfoGlobali.swCloud)
                ListaTipiOperazione.Add(new TipiOperazione() { Codice = "T", Descrizione = "Scarico tabelle interne" });
            if (!InfoGlobali.swCloud)
                ListaTipiOperazione.Add(new TipiOperazione() { Codice = "D", Descrizione = "Recupero database ftp" });
            ListaTipiOperazione.Add(new TipiOperazione() { Codice = "P", Descrizione = "Installazione patches" });
            ListaTipiOperazione.Add(new TipiOperazione() { Codice = "A", Descrizione = "Altre copie" });
            // The two publishing operations appear only in debug mode or when the current database
            // has one specific name.
            if (InfoGlobali.ModalitaDebug || InfoGlobali.DatabaseCorrente.ToUpper() == "BRARIREL")
            {
                ListaTipiOperazione.Add(new TipiOperazione() { Codice = "M", Descrizione = "Pubblicazione patch" });
                ListaTipiOperazione.Add(new TipiOperazione() { Codice = "S", Descrizione = "Pubblicazione personalizzazioni" });
            }
            // Dropping databases is restricted to "admin" or debug mode; CambiaUC asks for an
            // extra password outside debug mode as well.
            if (InfoGlobali.CodiceUtente.ToLower() == "admin" || InfoGlobali.ModalitaDebug)
                ListaTipiOperazione.Add(new TipiOperazione() { Codice = "E", Descrizione = "Elimina database" });
            TipoOperazione = ListaTipiOperazione[0].Codice;
            CopiaTutto = false;
            PercorsoCopie = InfoGlobali.PercorsoCopie;
            Abilitato = true;
            // FTP settings are fetched at startup unless the screen was opened by a manual call.
            if (!InfoGlobali.RichiamoManuale)
                Varie.RecuperoDatiFtp();
            // Starts with an empty collection so ListaProgrammiView is never built over null; the
            // real program list is loaded only in debug mode.
            ListaProgrammi = new ObservableCollection<Programmi>();
            if (InfoGlobali.ModalitaDebug)
                ListaProgrammi = this.provider.GetProgrammi();
            ListaProgrammiView = CollectionViewSource.GetDefaultView(ListaProgrammi);
        }

        /// <summary>
        /// Filter predicate for ListaProgrammiView: non-Programmi items are hidden, and an empty
        /// FiltroPatch shows everything. Otherwise it keeps programs whose NomeAssembly contains
        /// the filter ignoring case, so "lib" matches "LibreriaStampe".
        /// </summary>
        private bool ListaProgrammiViewFiltro(object item)
        {
            bool swrisultato = true;
            Programmi programma = item as Programmi;
            if (programma != null)
            {
                if (!string.IsNullOrEmpty(FiltroPatch))
                    swrisultato = programma.NomeAssembly.ToUpper().Contains(FiltroPatch.ToUpper());
                return swrisultato;
            }
            return false;
        }


        /// <summary>
        /// Lets the user pick a folder starting from the current one, then refreshes the bindings
        /// because PercorsoCopie does not notify by itself.
        /// </summary>
        public void SceltaDirectory()
        {
            PercorsoCopie = Varie.SceltaDirectory(PercorsoCopie);
            AggiornaStato();
        }

        /// <summary>
        /// Raises change notifications for the path, the list and the current entry together, so
        /// progress bars bound through DatabaseCorrente redraw after each handler update.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("PercorsoCopie");
            OnPropertyChanged("ListaDatabase");
            OnPropertyChanged("DatabaseCorrente");
        }

        /// <summary>
        /// Backs up every selected database (or every one if CopiaTutto) into PercorsoCopie as .bak
        /// or zipped .zbk. A .bak is first produced in the shared temp folder, either by SMO or
        /// downloaded from the cloud service, and then moved or compressed. It stops at the first
        /// failure without showing the closing message.
        /// </summary>
        internal void EseguiCopia()
        {
            if (!Directory.Exists(PercorsoCopie))
            {
                System.Windows.Forms.MessageBox.Show("Percorso copie inesistente", InfoGlobali.TitoloMessaggio,
                                                     MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            string nomedestinazione = null;
            // With NomeServer "SRV" and share "DATI", temppath is "SRV\DATI" and path becomes
            // "\\SRV\DATI\DNRCOPIETEMP". pathistanza "SRV\<instance>" has no leading slashes
            // because it is an SMO server name, not a UNC path.
            string temppath = InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa;
            string pathistanza = InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeIstanzaSQL;
            string path = "\\\\" + temppath + "\\DNRCOPIETEMP";
            if (!Directory.Exists(path))
            {
                Directory.CreateDirectory(path);
            }
            string zipPath = null;

            // Clears the progress of every entry first, so entries skipped in this run do not keep
            // bars from an earlier run.
            foreach (Database database in ListaDatabase)
            {
                database.Percentuale = null;
                database.PercentualeZip = null;
            }

            foreach (Database database in ListaDatabase)
            {
                if (database.Selezionato || CopiaTutto)
                {
                    DatabaseCorrente = database;
                    database.Completato = null;
                    database.Compresso = false;
                    // The database name is the fixed prefix plus Nome, except for the CREATABELLE
                    // entry, which keeps its name unchanged; the backup file is named after that
                    // result.
                    if (database.Nome.ToUpper() != "CREATABELLE")
                        nomedestinazione = "ZENRELOR_" + database.Nome;
                    else
                        nomedestinazione = database.Nome;
                    string outPath = string.Empty;
                    // A terminal-server session always takes the local SMO route, even when
                    // swCloud is set; only a non-terminal cloud client goes through the web
                    // service.
                    if (SystemInformation.TerminalServerSession || !InfoGlobali.swCloud)
                    {
                        zipPath = path + "\\" + nomedestinazione + ".bak";
                        Backup sqlBackup = new Backup();
                        sqlBackup.Action = BackupActionType.Database;
                        sqlBackup.BackupSetDescription = "ArchiveDataBase:" + DateTime.Now.ToShortDateString();
                        sqlBackup.BackupSetName = "Archive";
                        sqlBackup.Database = nomedestinazione;
                        BackupDeviceItem bkpDevice = new BackupDeviceItem(zipPath, DeviceType.File);
                        Microsoft.SqlServer.Management.Common.ServerConnection con = new Microsoft.SqlServer.Management.Common.ServerConnection(pathistanza, "<DB_USER>", "<DB_PASSWORD>");
                        con.ConnectTimeout = 70000;
                        con.StatementTimeout = 70000;
                        Server sqlServer = new Server(con);
                        Microsoft.SqlServer.Management.Smo.Database db = getdatabase(nomedestinazione);
                        // Initialize overwrites any backup sets already in the target file instead
                        // of appending, so each run leaves one backup per file; Checksum verifies
                        // pages while writing.
                        sqlBackup.Initialize = true;
                        sqlBackup.Checksum = true;
                        sqlBackup.ContinueAfterError = true;
                        sqlBackup.Devices.Add(bkpDevice);
                        sqlBackup.Incremental = false;
                        sqlBackup.LogTruncation = BackupTruncateLogType.TruncateOnly;
                        sqlBackup.FormatMedia = false;

                        // Handlers are attached to this new Backup object, and DatabaseCorrente
                        // was set above so they update the correct row.
                        sqlBackup.Complete += sqlBackup_Complete;
                        // Raises PercentComplete every 5 percent, which gives about 20 progress
                        // updates per database.
                        sqlBackup.PercentCompleteNotification = 5;
                        sqlBackup.PercentComplete += sqlBackup_PercentComplete;
                        bool result = true;
                        try
                        {

                            sqlBackup.SqlBackup(sqlServer);
                        }
                        catch (Exception err)
                        {
                            System.Windows.Forms.MessageBox.Show(err.InnerException.ToString());
                            result = false;
                            // Leaves the whole method: later databases are skipped, "Fine copia"
                            // is not shown and the last-copy date is not written.
                            return;
                        }
                        database.Completato = result;
                        outPath = path + "\\" + nomedestinazione + ".bak";
                    }
                    else
                    {
                        // Cloud route: the service backs up remotely and publishes the file to
                        // FTP, then it is downloaded into the temp folder.
                        var wsc = EndPoints.CreaIstanzaWSCloud();
                        if (!wsc.EseguiBackup(nomedestinazione))
                        {
                            System.Windows.Forms.MessageBox.Show("Errore nell'effettuazione del backup remoto!", InfoGlobali.TitoloMessaggio,
                                   MessageBoxButtons.OK, MessageBoxIcon.Error);
                            return;
                        }
                        wsc.PubblicaFTP(nomedestinazione, InfoGlobali.LicenzaUso);
                        Libreria.GestioneFtp ftp = new GestioneFtp();
                        // The FTP file carries the license as a prefix, such as license "123"
                        // giving "123" + name + ".bak". It is renamed to the plain name so both
                        // routes leave the same outPath.
                        string filename = InfoGlobali.LicenzaUso + nomedestinazione + ".bak";
                        ftp.ScaricoFtp("copiews", filename);
                        outPath = path + "\\" + nomedestinazione + ".bak";
                        if (File.Exists(outPath))
                            File.Delete(outPath);
                        File.Move(path + "\\" + filename, outPath);
                    }

                    // Compressed mode writes a .zbk into PercorsoCopie, replacing any older one.
                    // Otherwise the .bak is moved there, which also empties the temp folder.
                    if (swCopiaCompressa)
                    {
                        string destPath = PercorsoCopie + "\\" + nomedestinazione + ".zbk";
                        if (File.Exists(destPath))
                            File.Delete(destPath);
                        // Progress<int> posts its callbacks to the synchronization context
                        // captured when it is created. PercentualeZip is then forced to 100 so the
                        // bar ends full.
                        Zip.CreaFileZip(destPath, outPath, new Progress<int>(p => database.PercentualeZip = (byte)p));
                        database.Compresso = true;
                        database.PercentualeZip = 100;
                    }
                    else
                    {
                        string destPath = PercorsoCopie + "\\" + nomedestinazione + ".bak";
                        if (File.Exists(destPath))
                            File.Delete(destPath);
                        File.Move(outPath, destPath);

                    }

                }
            }
            System.Windows.Forms.MessageBox.Show("Fine copia", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
            // Outside debug mode, stamps the time of the last completed copy on the first cliente
            // row of the system context.
            if (!InfoGlobali.ModalitaDebug)
            {
                using (var myContext = new Libreria.DataContext.LibreriaSystemContext())
                {
                    var obj = myContext.cliente.FirstOrDefault();
                    obj.DataUltimaCopia = DateTime.Now;
                    myContext.SaveChanges();
                }
            }

        }

        /// <summary>
        /// Looks up a database by name through SMO on IndirizzoServer\NomeIstanzaSQL. Any
        /// connection error is shown in a message box and null is returned instead of throwing.
        /// </summary>
        private Microsoft.SqlServer.Management.Smo.Database getdatabase(string databaseName)
        {
            Microsoft.SqlServer.Management.Smo.Database databaseReturn = null;
            try
            {
                Microsoft.SqlServer.Management.Common.ServerConnection con = new Microsoft.SqlServer.Management.Common.ServerConnection(InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL, "sa", "<SA_PASSWORD>");
                Server sqlServer = new Server(con);
                databaseReturn = sqlServer.Databases[databaseName];
                
            }
            catch (Exception err)
            {
                System.Windows.Forms.MessageBox.Show(err.Message);
                databaseReturn = null;
            }
            return databaseReturn;
        }

        /// <summary>
        /// Shared by every SMO backup in this class: marks the current row at 100 and refreshes
        /// bindings.
        /// </summary>
        private void sqlBackup_Complete(object sender, Microsoft.SqlServer.Management.Common.ServerMessageEventArgs e)
        {
            DatabaseCorrente.Percentuale = 100;
            AggiornaStato();
        }

        /// <summary>
        /// PercentCompleteEventArgs.Percent is cast to byte; SMO reports 0–100, so the value fits.
        /// </summary>
        private void sqlBackup_PercentComplete(object sender, PercentCompleteEventArgs e)
        {
            DatabaseCorrente.Percentuale = (byte)e.Percent;
            AggiornaStato();
        }

        /// <summary>
        /// Replaces the current user control inside its parent Grid with the one for TipoOperazione
        /// and loads that mode's data. Each case returns early if the matching control is already
        /// shown, so choosing the same mode twice does not reload its data.
        /// </summary>
        public void CambiaUC()
        {
            Grid parent = UCCorrente.Parent as Grid;
            if (parent == null)
                return;
            switch (TipoOperazione)
            {
                case "C":       //BACKUP DATABASE

                    if (UCCorrente.GetType() == typeof(UCGestioneCopie))
                        return;
                    // Clearing the old collection first empties the grid of the outgoing control,
                    // whose binding still refers to that instance.
                    ListaDatabase.Clear();
                    parent.Children.Remove(UCCorrente);
                    ListaDatabase = provider.GetDatabase();
                    var ucgc = new UCGestioneCopie(this);
                    UCCorrente = ucgc;
                    parent.Children.Add(ucgc);
                    break;

                case "R":       //RIPRISTINO DATABASE
                    if (UCCorrente.GetType() == typeof(UCGestioneCopieRipristino))
                        return;
                    ListaDatabase.Clear();
                    parent.Children.Remove(UCCorrente);
                    var ucgcr = new UCGestioneCopieRipristino(this);
                    UCCorrente = ucgcr;
                    parent.Children.Add(ucgcr);
                    // The backup file list is loaded only when a copy path has been set;
                    // GetFilebak handles a path that does not exist.
                    if (PercorsoCopie != "")
                        GetFilebak();
                    break;

                case "I":       //INVIO SU FTP

                    // The license is copied even when the control is already visible, so
                    // EseguiInvioftp always reads the current global value.
                    LicenzaUso = InfoGlobali.LicenzaUso;
                    if (UCCorrente.GetType() == typeof(UCGestioneCopieInvioftp))
                        return;
                    ListaDatabase.Clear();
                    parent.Children.Remove(UCCorrente);
                    ListaDatabase = provider.GetDatabase();
                    // The Files database is left out of FTP sending except on the DEBUGCORE
                    // instance, where EseguiInvioftp uploads it under license 9999.
                    if (InfoGlobali.NomeIstanzaSQL.ToUpper() != "DEBUGCORE")
                        ListaDatabase = new ObservableCollection<Model.Database>(from x in ListaDatabase
                                                                                  where x.Nome.ToUpper() != "FILES"
                                                                                  select x);
                    var ucgi = new UCGestioneCopieInvioftp(this);
                    UCCorrente = ucgi;
                    parent.Children.Add(ucgi);
                    break;

                case "T":       //AGGIORNAMENTO TABELLE INTERNE DA FILES ESTERNI

                    if (UCCorrente.GetType() == typeof(UCGestioneCopieTabelleInterne))
                        return;
                    ListaDatabase.Clear();
                    parent.Children.Remove(UCCorrente);
                    var ut = new UCGestioneCopieTabelleInterne(this);
                    UCCorrente = ut;
                    parent.Children.Add(ut);
                    break;

                case "P":       //INSTALLAZIONE PATCHES

                    if (UCCorrente.GetType() == typeof(UCGestioneCopiePatches))
                        return;
                    ListaDatabase.Clear();
                    parent.Children.Remove(UCCorrente);
                    // In this mode the list holds downloadable patches instead of databases;
                    // EseguiPatch treats NomeCompletoPatch as the file name.
                    ListaDatabase = provider.GetPatches();
                    var up = new UCGestioneCopiePatches(this);
                    UCCorrente = up;
                    parent.Children.Add(up);
                    break;

                case "D":       //RECUPERO DATABASE FTP

                    // Outside debug mode, and unless the license is 9999, a password dialog must
                    // return true; a cancel or false result leaves the screen unchanged.
                    if (!InfoGlobali.ModalitaDebug && InfoGlobali.LicenzaUso != "9999")
                    {
                        var win = new WPFInputPassword("", "RD");
                        win.ShowDialog();
                        if (win.DialogResult == null || win.DialogResult == false)
                            return;
                    }
                    if (UCCorrente.GetType() == typeof(UCGestioneCopieRipristinoFtp))
                        return;
                    ListaDatabase.Clear();
                    parent.Children.Remove(UCCorrente);
                    // The FTP list is filtered by the session license; debug mode widens it to the
                    // 9999 value.
                    PercorsoFtp = InfoGlobali.LicenzaUso;
                    if (InfoGlobali.ModalitaDebug)
                        PercorsoFtp = "9999";
                    var ucgrf = new UCGestioneCopieRipristinoFtp(this);
                    UCCorrente = ucgrf;
                    parent.Children.Add(ucgrf);
                    // Loads the .zbk files available on FTP before the license filtering below
                    // narrows them.
                    GetFilezbk();
                    // Path of an optional license list on the shared folder that decides which FTP
                    // backups are shown.
                    string licenzetxt = @"\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + @"\LicenzeClienti.xml";
                    // Without the XML, a normal license sees only its own backups. With the XML,
                    // only backups whose license appears in it are kept. For license 9999 or debug
                    // without the XML, every backup stays.
                    if (InfoGlobali.LicenzaUso != "9999" && !InfoGlobali.ModalitaDebug && !File.Exists(licenzetxt))
                        ListaDatabase = new ObservableCollection<Database>(from x in ListaDatabase where x.LicenzaUso == PercorsoFtp select x);
                    else if (File.Exists(licenzetxt))
                    {
                        ObservableCollection<Database> templistadatabase = new ObservableCollection<Database>(ListaDatabase);
                        ListaDatabase = new ObservableCollection<Database>();
                        List<Model.Cliente> licenze = new List<Model.Cliente>();
                        XDocument xdoc = XDocument.Load(licenzetxt);
                        // Each Licenza element gives a numeric Numero and a Cliente name.
                        // Convert.ToInt16 requires numbers within the Int16 range.
                        licenze = xdoc.Descendants("Licenza").Select(item => new Model.Cliente
                        {
                            LicenzaUso = Convert.ToInt16(item.Element("Numero").Value),
                            NomeCliente = item.Element("Cliente").Value
                        }).ToList();
                        foreach (Database item in templistadatabase)
                        {
                            // Keeps a backup when some license in the XML equals its own, both
                            // compared as Int16.
                            if (licenze.FirstOrDefault(x => x.LicenzaUso == Convert.ToInt16(item.LicenzaUso)) != null)
                                ListaDatabase.Add(item);
                        }
                            
                    }
                    // Sorts by LicenzaUso as text, so "10" comes before "9".
                    ListaDatabase = new ObservableCollection<Database>(from x in ListaDatabase orderby x.LicenzaUso select x);
                    break;

                case "M":       // INVIO PATCH

                    if (UCCorrente.GetType() == typeof(UCGestioneCopieInvioPatch))
                        return;
                    parent.Children.Remove(UCCorrente);
                    var ip = new UCGestioneCopieInvioPatch(this);
                    UCCorrente = ip;
                    parent.Children.Add(ip);
                    // Clients are loaded after the control is added; the patch sender can target
                    // one of them through ClientePatch.
                    ListaClienti = provider.GetClienti();
                    break;

                case "S":       // INVIO PERSONALIZZAZIONI

                    // Runs before the early return, so choosing "S" again still reloads
                    // personalizations, for example after swCore changed.
                    GetPersonalizzazioni();
                    if (UCCorrente.GetType() == typeof(UCGestioneCopieInvioPersonalizzazioni))
                        return;
                    parent.Children.Remove(UCCorrente);
                    var ups = new UCGestioneCopieInvioPersonalizzazioni(this);
                    UCCorrente = ups;
                    parent.Children.Add(ups);
                    break;

                case "A":       // ALTRE COPIE

                    if (UCCorrente.GetType() == typeof(UCGestioneAltreCopie))
                        return;
                    parent.Children.Remove(UCCorrente);
                    var uac = new UCGestioneAltreCopie(this);
                    UCCorrente = uac;
                    parent.Children.Add(uac);
                    break;

                case "E":       // ELIMINA DATABASE

                    // Same password gate as mode "D", but with the "O" code passed to the dialog.
                    if (!InfoGlobali.ModalitaDebug && InfoGlobali.LicenzaUso != "9999")
                    {
                        var win = new WPFInputPassword("", "O");
                        win.ShowDialog();
                        if (win.DialogResult == null || win.DialogResult == false)
                            return;
                    }
                    if (UCCorrente.GetType() == typeof(UCGestioneCopieEliminazione))
                        return;
                    ListaDatabase.Clear();
                    parent.Children.Remove(UCCorrente);
                    ListaDatabase = provider.GetDatabase();
                    // The system, files and creatabelle databases are never offered for dropping.
                    ListaDatabase = new ObservableCollection<Model.Database>(from x in ListaDatabase
                                                                              where x.Nome.ToLower() != "system"
                                                                              && x.Nome.ToLower() != "files"
                                                                              && x.Nome.ToLower() != "creatabelle"
                                                                              select x);
                    // Clears leftover selections so nothing is preselected for deletion.
                    foreach (Model.Database item in from x in ListaDatabase where x.Selezionato select x)
                        item.Selezionato = false;
                    // NomeCompletoPatch is used here as a "users in this group" list: each user
                    // whose GruppoCorrente matches adds "Descrizione;". EseguiEliminazione refuses
                    // any selected entry where this text is not empty.
                    foreach (Model.Utenti item in provider.GetUtenti())
                    {
                        Model.Database database = (from x in ListaDatabase where x.Nome.ToLower() == item.GruppoCorrente.ToLower() select x).FirstOrDefault();
                        if (database != null)
                            database.NomeCompletoPatch = database.NomeCompletoPatch + item.Descrizione + ";";
                    }
                    var uce = new UCGestioneCopieEliminazione(this);
                    UCCorrente = uce;
                    parent.Children.Add(uce);
                    break;
            }
        }

        /// <summary>
        /// Reloads the personalization programs for the current swCore and rebuilds the view. The
        /// filter must be reassigned (through FiltroPatch) before it applies to the new view.
        /// </summary>
        internal void GetPersonalizzazioni()
        {
            ListaProgrammi = provider.GetPersonalizzazioni(swCore);
            ListaProgrammiView = CollectionViewSource.GetDefaultView(ListaProgrammi);
        }

        /// <summary>
        /// Restores each selected backup from PercorsoCopie. Locally, the .bak is copied or
        /// unzipped into the shared temp folder and restored through SMO. In the cloud, it is
        /// re-zipped, uploaded to FTP, and the web service restores it. An error stops the run
        /// without the closing message.
        /// </summary>
        internal void EseguiRipristino()
        {
            if (ListaDatabase == null)
                return;
            string nomefiledestinazione = null;
            string inPath = null;
            string temppath = InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa;
            // Renaming sends every selected backup to the same target name, so when
            // NomeDestinazione is set at most one entry may be selected, and it cannot be system,
            // files or creatabelle.
            if (!string.IsNullOrEmpty(NomeDestinazione))
            {
                int contatore = 0;
                foreach (Database database in ListaDatabase)
                {
                    if (database.Selezionato)
                    {
                        if (database.Nome.ToUpper() == "SYSTEM" || database.Nome.ToUpper() == "FILES" || database.Nome.ToUpper() == "CREATABELLE")
                        {
                            System.Windows.Forms.MessageBox.Show("Operazione non valida per il database selezionato", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Error);
                            return;
                        }
                        contatore++;
                    }
                }
                if (contatore > 1)
                {
                    System.Windows.Forms.MessageBox.Show("Selezionare un solo elemento", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
            }

            string path = "\\\\" + temppath + "\\DNRCOPIETEMP";
            if (!Directory.Exists(path))
                Directory.CreateDirectory(path);
            if (SystemInformation.TerminalServerSession || !InfoGlobali.swCloud)
            {
                // Resets progress on every row so only the rows restored now show bars.
                foreach (Database database in ListaDatabase)
                {
                    database.Percentuale = null;
                    database.PercentualeZip = null;
                }
                foreach (Database database in ListaDatabase)
                {
                    if (database.Selezionato)
                    {
                        DatabaseCorrente = database;
                        database.Completato = null;
                        AggiornaStato();
                        if (database.Nome.ToUpper() != "CREATABELLE")
                            nomefiledestinazione = "ZENRELOR_" + database.Nome;
                        else
                            nomefiledestinazione = database.Nome;

                        // inPath is the staging .bak on the share that SQL Server reads; outPath
                        // is the backup file in PercorsoCopie.
                        inPath = @"\\" + temppath + @"\DNRCOPIETEMP\" + nomefiledestinazione + ".bak";
                        string outPath = PercorsoCopie + @"\" + nomefiledestinazione + ".bak";

                        // Removes a stale staging file so the later Move or Copy does not fail
                        // because the target already exists.
                        if (File.Exists(inPath))
                            File.Delete(inPath);
                        // Unzipping into PercorsoCopie produces the .bak there, which is then
                        // moved into staging. Uncompressed backups are copied instead, so the
                        // original .bak in PercorsoCopie stays.
                        if (database.Compresso)
                        {
                            string zipPath = PercorsoCopie + @"\" + nomefiledestinazione + ".zbk";
                            string extractPath = PercorsoCopie;
                            Zip.UnZipFiles(zipPath, extractPath, "", false, new Progress<int>(p => database.PercentualeZip = (byte)p));
                            database.PercentualeZip = 100;
                            File.Move(outPath, inPath);
                        }
                        else
                        {
                            File.Copy(outPath, inPath);
                        }
                    
                        // Renaming happens only after the file paths are built, so the staging
                        // file keeps the backup's name while the restore target uses the prefix
                        // plus NomeDestinazione.
                        if (!string.IsNullOrEmpty(NomeDestinazione))
                            nomefiledestinazione = "ZENRELOR_" + NomeDestinazione;
                        outPath = inPath;
                        Restore sqlRestore = new Restore();

                        BackupDeviceItem bkpDevice = new BackupDeviceItem(outPath, DeviceType.File);
                        sqlRestore.Devices.Add(bkpDevice);
                        sqlRestore.Database = nomefiledestinazione;
                        // The instance comes from Varie.CheckCore applied to the entry's license,
                        // so different licenses can restore to different instances on the same
                        // server.
                        string nomeserver = InfoGlobali.NomeServer + @"\" + Varie.CheckCore(database.LicenzaUso);
                        Microsoft.SqlServer.Management.Common.ServerConnection con = new Microsoft.SqlServer.Management.Common.ServerConnection(nomeserver, "<DB_USER>", "<DB_PASSWORD>");
                        Server sqlServer = new Server(con);
                        sqlRestore.ReplaceDatabase = true;
                        sqlRestore.Action = RestoreActionType.Database;
                        Microsoft.SqlServer.Management.Smo.Database db = sqlServer.Databases[nomefiledestinazione];
                        // When the target database does not exist, its data and log files are
                        // relocated into the DATA folder of the share, and ReplaceDatabase is
                        // turned off because there is nothing to replace.
                        if (db == null)
                        {
                            string percorsosql = @"\\" + temppath + @"\DATA";
                            string mdfPath = percorsosql + '\\' + nomefiledestinazione + ".mdf";
                            string ldfPath = percorsosql + '\\' + nomefiledestinazione + @"_Log.ldf";
                            // The logical file names passed to RelocateFile must match those
                            // stored in the backup, which is why they are chosen by database type.
                            if (database.Nome.ToUpper() == "CREATABELLE")
                            {
                                sqlRestore.RelocateFiles.Add(new RelocateFile("Creatabelle", mdfPath));
                                sqlRestore.RelocateFiles.Add(new RelocateFile("Creatabelle_log", ldfPath));
                            }
                            else if (database.Nome.ToUpper() == "ZENRELOR_SYSTEM")
                            {
                                sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_System", mdfPath));
                                sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_System_log", ldfPath));
                            }
                            else if (database.Nome.ToUpper() == "ZENRELOR_FILES")
                            {
                                sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_Files", mdfPath));
                                sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_Files_log", ldfPath));
                            }
                            else
                            {
                                sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_DB", mdfPath));
                                sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_DB_log", ldfPath));
                            }

                            sqlRestore.ReplaceDatabase = false;
                        }
                        sqlRestore.Complete += sqlRestore_Complete;
                        sqlRestore.PercentCompleteNotification = 5;
                        sqlRestore.PercentComplete += sqlRestore_PercentComplete;
                        bool result = true;
                        try
                        {
                            // Open connections to the target are closed before the restore,
                            // because SQL Server cannot replace a database that is in use.
                            sqlServer.KillAllProcesses(nomefiledestinazione);
                            sqlRestore.Wait();
                            sqlRestore.SqlRestore(sqlServer);
                        }
                        catch (Exception err)
                        {
                            System.Windows.Forms.MessageBox.Show(err.InnerException.ToString());
                            result = false;
                            return;
                        }
                        database.Completato = result;
                        // Removes the staging .bak, then reloads the database object after the
                        // restore and brings it online.
                        File.Delete(inPath);
                        //ora devo rimetterlo online
                        db = sqlServer.Databases[nomefiledestinazione];
                        db.SetOnline();
                        try
                        {
                            // Refresh errors are ignored because the restore has already finished.
                            sqlServer.Refresh();
                        }
                        catch (Exception) { }

                    }
                }
            }
            else
            {
                // Cloud route: nothing is restored locally; the backup travels to the service
                // through FTP.
                Libreria.GestioneFtp ftp = new GestioneFtp();
                string zippedfile = string.Empty;
                foreach (Database database in ListaDatabase)
                {
                    if (database.Selezionato)    //solo se il database è selezionato
                    {
                        DatabaseCorrente = database;
                        database.Completato = null;
                        AggiornaStato();
                        if (database.Nome.ToUpper() != "CREATABELLE")
                            nomefiledestinazione = "ZENRELOR_" + database.Nome;
                        else
                            nomefiledestinazione = database.Nome;
                        // The staging name carries the session license as a prefix, matching what
                        // the remote restore looks for.
                        string backupfile = @"\\" + temppath + @"\DNRCOPIETEMP\" + InfoGlobali.LicenzaUso + nomefiledestinazione + ".bak";

                        if (File.Exists(backupfile))
                            File.Delete(backupfile);
                        string sorgentebak = PercorsoCopie + '\\' + nomefiledestinazione + ".bak";
                        if (database.Compresso)
                        {
                            zippedfile = PercorsoCopie + '\\' + nomefiledestinazione + ".zbk";
                            string extractPath = PercorsoCopie;
                            Zip.UnZipFiles(zippedfile, extractPath, "", false, new Progress<int>(p => database.PercentualeZip = (byte)p));
                            File.Move(sorgentebak, backupfile);
                        }
                        else
                        {
                            File.Copy(sorgentebak, backupfile);
                        }

                        //ora si inviano i file sul ftp del servizio
                        zippedfile = path + '\\' + InfoGlobali.LicenzaUso + nomefiledestinazione + ".zbk";
                        Zip.CreaFileZip(zippedfile, backupfile);
                        File.Delete(backupfile);
                        ftp.InvioFtp("copiews", zippedfile);
                        File.Delete(zippedfile);


                        //ora si richiama sul servizio
                        string nomefilebackup = nomefiledestinazione;
                        if (!string.IsNullOrEmpty(NomeDestinazione))
                            nomefilebackup = "ZENRELOR_" + NomeDestinazione;
                        var wsc = EndPoints.CreaIstanzaWSCloud();
                        if (!wsc.EseguiRipristino(nomefiledestinazione, InfoGlobali.LicenzaUso, nomefilebackup))
                        {
                            System.Windows.Forms.MessageBox.Show("Errore nell'effettuazione del ripristino remoto!", InfoGlobali.TitoloMessaggio,
                                   MessageBoxButtons.OK, MessageBoxIcon.Error);
                            return;
                        }

                    }
                }
            }
            // Reached only when no entry hit an early return.
            System.Windows.Forms.MessageBox.Show("Fine ripristino", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Sends only the Files database by FTP, using a one-item list marked selected so
        /// EseguiInvioftp processes it.
        /// </summary>
        public void AggiornamentoTabelleInterne()
        {
            ListaDatabase = new ObservableCollection<Database>();
            ListaDatabase.Add(new Database { Selezionato = true, Nome = "Files" });
            EseguiInvioftp();
        }
        /// <summary>
        /// Backs up DB, Files and System into a fixed shared setup folder, then sends three demo
        /// databases over FTP. ListaDatabase and PercorsoCopie are both overwritten and left
        /// changed afterwards.
        /// </summary>
        public void AggiornamentoInterno()
        {
            ListaDatabase = new ObservableCollection<Database>();
            ListaDatabase.Add(new Database { Selezionato = true, Nome = "DB" });
            ListaDatabase.Add(new Database { Selezionato = true, Nome = "Files" });
            ListaDatabase.Add(new Database { Selezionato = true, Nome = "System" });
            // EseguiCopia checks that this folder exists and stops with an error message if it
            // does not.
            PercorsoCopie = @"\\fileserver.example\LAVORO\ZENRELOR.NET\SETUP\DATA";
            EseguiCopia();

            ListaDatabase = new ObservableCollection<Database>();
            ListaDatabase.Add(new Database { Selezionato = true, Nome = "HOTDEMO" });
            ListaDatabase.Add(new Database { Selezionato = true, Nome = "PAGDEMO" });
            ListaDatabase.Add(new Database { Selezionato = true, Nome = "AZIDEMO" });
            EseguiInvioftp();
        }

        /// <summary>
        /// Same progress handling as the backup handlers, but for SMO Restore objects.
        /// </summary>
        private void sqlRestore_Complete(object sender, Microsoft.SqlServer.Management.Common.ServerMessageEventArgs e)
        {
            DatabaseCorrente.Percentuale = 100;
            AggiornaStato();
        }

        private void sqlRestore_PercentComplete(object sender, PercentCompleteEventArgs e)
        {
            DatabaseCorrente.Percentuale = (byte)e.Percent;
            AggiornaStato();
        }


        /// <summary>
        /// Lists backup files in PercorsoCopie through the provider. A path that does not exist is
        /// reset to empty first, so the provider is never given a missing folder.
        /// </summary>
        internal void GetFilebak()
        {
            if (!Directory.Exists(PercorsoCopie))
                PercorsoCopie = string.Empty;
            bool ciSonoBackupSuperiori = false;
            ListaDatabase = provider.GetFilebak(PercorsoCopie, out ciSonoBackupSuperiori);
            // The provider's flag only ever clears swLimitazione; it is never set back to true
            // here.
            if (ciSonoBackupSuperiori)
                swLimitazione = false;
            AggiornaStato();

        }

        /// <summary>
        /// Filter predicate over Database items: non-Database items are hidden, an empty
        /// NomeOrigine shows all, and otherwise the match is a case-insensitive substring, such as
        /// "demo" matching "HOTDEMO".
        /// </summary>
        internal bool ListaDatabaseFiltro(object item)
        {
            Database database = item as Database;
            if (database == null)
                return false;
            if (string.IsNullOrEmpty(NomeOrigine))
                return true;
            bool swrisultato = true;
            if (!database.Nome.ToLower().Contains(NomeOrigine.ToLower()))
                swrisultato = false;
            return swrisultato;
        }

        /// <summary>
        /// Backs up each selected database, zips it, and uploads it to the "copiews" FTP folder as
        /// license + name + ".zbk". Cloud sessions instead ask the web service to back up and
        /// publish. It stops at the first error without the closing message.
        /// </summary>
        internal void EseguiInvioftp()
        {
            string nomedestinazione = null;
            string temppath = InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa;
            string pathistanza = InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeIstanzaSQL;
            string path = "\\\\" + temppath + "\\DNRCOPIETEMP";
            if (!Directory.Exists(path))
            {
                Directory.CreateDirectory(path);
            }
            string zipPath = null;

            // Resets backup, FTP and zip progress on every row before the run.
            foreach (Database database in ListaDatabase)
            {
                database.Percentuale = null;
                database.PercentualeFtp = null;
                database.PercentualeZip = null;
            }

            foreach (Database database in ListaDatabase)
            {
                if (database.Selezionato)
                {
                    DatabaseCorrente = database;
                    database.Completato = null;
                    database.Compresso = false;
                    if (database.Nome.ToUpper() != "CREATABELLE")
                        nomedestinazione = "ZENRELOR_" + database.Nome;
                    else
                        nomedestinazione = database.Nome;
                    if (SystemInformation.TerminalServerSession || !InfoGlobali.swCloud)
                    {
                        // Uses the LicenzaUso property that CambiaUC mode "I" sets. With license
                        // "123" and a database "DEMO", the files become "123" + prefix + "DEMO" +
                        // ".bak" and then ".zbk".
                        string licenza = LicenzaUso; 
                        // On the DEBUGCORE instance, Files and Creatabelle are always published
                        // under license 9999.
                        if (InfoGlobali.NomeIstanzaSQL.ToUpper() == "DEBUGCORE" && (database.Nome.ToUpper() == "FILES" || database.Nome.ToUpper() == "CREATABELLE"))
                            licenza = "9999";
                        zipPath = path + "\\" + licenza + nomedestinazione + ".bak";
                        Backup sqlBackup = new Backup();
                        sqlBackup.Action = BackupActionType.Database;
                        sqlBackup.BackupSetDescription = "ArchiveDataBase:" + DateTime.Now.ToShortDateString();
                        sqlBackup.BackupSetName = "Archive";
                        sqlBackup.Database = nomedestinazione;
                        BackupDeviceItem bkpDevice = new BackupDeviceItem(zipPath, DeviceType.File);
                        Microsoft.SqlServer.Management.Common.ServerConnection con = new Microsoft.SqlServer.Management.Common.ServerConnection(pathistanza, "<DB_USER>", "<DB_PASSWORD>");
                        Server sqlServer = new Server(con);
                        Microsoft.SqlServer.Management.Smo.Database db = sqlServer.Databases[nomedestinazione];
                        sqlBackup.Initialize = true;
                        sqlBackup.Checksum = true;
                        sqlBackup.ContinueAfterError = true;
                        sqlBackup.Devices.Add(bkpDevice);
                        sqlBackup.Incremental = false;
                        sqlBackup.LogTruncation = BackupTruncateLogType.TruncateOnly;
                        sqlBackup.FormatMedia = false;

                        sqlBackup.Complete += sqlBackup_Complete;
                        sqlBackup.PercentCompleteNotification = 5;
                        sqlBackup.PercentComplete += sqlBackup_PercentComplete;
                        bool result = true;
                        try
                        {

                            sqlBackup.SqlBackup(sqlServer);
                        }
                        catch (Exception err)
                        {
                            System.Windows.Forms.MessageBox.Show(err.InnerException.ToString());
                            result = false;
                            return;
                        }
                        database.Completato = result;
                        if (result)
                        {
                            string outPath = path + "\\" + licenza + nomedestinazione + ".bak";
                            string destPath = path + "\\" + licenza + nomedestinazione + ".zbk";
                            // Remote name without a folder, used as the target name on the FTP
                            // server.
                            string zippedfile = licenza + nomedestinazione + ".zbk";
                            if (File.Exists(destPath))
                                File.Delete(destPath);
                            Zip.CreaFileZip(destPath, outPath, new Progress<int>(p => database.PercentualeZip = (byte)p));
                            database.Compresso = true;
                            database.PercentualeZip = 100;
                            Libreria.GestioneFtp ftp = new GestioneFtp();
                            ftp.CambioPercentuale += new EventHandler(ftp_CambioPercentuale);
                            // Uploads with a new GestioneFtp whose progress event drives the
                            // current row's FTP bar.
                            bool invioFtpriuscito = ftp.InvioFtp("copiews", destPath, zippedfile);
                            database.PercentualeFtp = 100;

                            // For Files on DEBUGCORE, the same archive is renamed to .zip and
                            // uploaded a second time under a .zip name.
                            if (InfoGlobali.NomeIstanzaSQL.ToUpper() == "DEBUGCORE" && database.Nome.ToUpper() == "FILES")
                            {
                                string destPath2 = destPath.Replace(".zbk", ".zip");
                                if (File.Exists(destPath2))
                                    File.Delete(destPath2);
                                File.Move(destPath, destPath2);
                                ftp = new GestioneFtp();
                                ftp.CambioPercentuale += new EventHandler(ftp_CambioPercentuale);
                                invioFtpriuscito = ftp.InvioFtp("copiews", destPath2, zippedfile.Replace(".zbk", ".zip"));
                                database.PercentualeFtp = 100;
                            }

                            // Removes the local archive; after the .zip rename this path no longer
                            // exists, and File.Delete does nothing for a missing file.
                            File.Delete(destPath);
                        }
                    }
                    else
                    {
                        // Cloud route: the remote backup must succeed before PubblicaFTP is asked
                        // to place it on FTP under the license.
                        var wsc = EndPoints.CreaIstanzaWSCloud();
                        if (!wsc.EseguiBackup(nomedestinazione))
                        {
                            System.Windows.Forms.MessageBox.Show("Errore nell'effettuazione del backup remoto!", InfoGlobali.TitoloMessaggio,
                                   MessageBoxButtons.OK, MessageBoxIcon.Error);

                            return;
                        }
                        wsc.PubblicaFTP(nomedestinazione, LicenzaUso);

                    }
                }
            }
            System.Windows.Forms.MessageBox.Show("Fine invio Ftp", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// The sender must be a GestioneFtp; its Percentuale goes into the current row's FTP
        /// progress.
        /// </summary>
        private void ftp_CambioPercentuale(object sender, EventArgs e)
        {
            DatabaseCorrente.PercentualeFtp = (byte)(sender as Libreria.GestioneFtp).Percentuale;
            AggiornaStato();
        }

        /// <summary>
        /// Downloads the Files database published under license 9999 and restores it over
        /// ZENRELOR_Files on the current instance; cloud sessions ask the web service instead. A
        /// placeholder DatabaseCorrente gives the progress handlers a target.
        /// </summary>
        public void EseguiRecuperoTabelle()
        {
            DatabaseCorrente = new Database();
            DatabaseCorrente.Nome = "Tabelle interne";
            string nomefiledestinazione = "ZENRELOR_Files";
            string inPath = null;
            string temppath = InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa;
            string pathistanza = InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeIstanzaSQL;
            if (SystemInformation.TerminalServerSession || !InfoGlobali.swCloud)
            {
                string path = "\\\\" + temppath + "\\DNRCOPIETEMP";
                if (!Directory.Exists(path))
                    Directory.CreateDirectory(path);

                // The archive must contain a .bak named "9999" + database name, because the
                // restore reads exactly this path after extraction.
                inPath = @"\\" + temppath + @"\DNRCOPIETEMP\9999" + nomefiledestinazione + ".bak";

                if (File.Exists(inPath))
                    File.Delete(inPath);

                Libreria.GestioneFtp ftp = new GestioneFtp();
                ftp.CambioPercentuale += new EventHandler(ftp_CambioPercentuale);
                string estensionefile = "zbk";
                // License "884" downloads the .zip variant over HTTP; every other license
                // downloads the .zbk over FTP. A failed download ends the method silently.
                if (InfoGlobali.LicenzaUso == "884")
                {
                    estensionefile = "zip";
                    if (!ftp.ScaricoHttp("copiews", "9999" + nomefiledestinazione + '.' + estensionefile))
                        return;
                }
                else
                {
                    if (!ftp.ScaricoFtp("copiews", "9999" + nomefiledestinazione + '.' + estensionefile))
                        return;
                }
                DatabaseCorrente.PercentualeFtp = 100;
                // The path must match where the download placed the file; the archive is deleted
                // once it has been extracted.
                string zipPath = @"\\" + temppath + @"\DNRCOPIETEMP\9999ZENRELOR_Files." + estensionefile;
                string extractPath = @"\\" + temppath + @"\DNRCOPIETEMP";
                Zip.UnZipFiles(zipPath, extractPath, "", false, new Progress<int>(p => DatabaseCorrente.PercentualeZip = (byte)p));
                File.Delete(zipPath);

                string outPath = inPath;
                Restore sqlRestore = new Restore();

                BackupDeviceItem bkpDevice = new BackupDeviceItem(outPath, DeviceType.File);
                sqlRestore.Devices.Add(bkpDevice);
                sqlRestore.Database = nomefiledestinazione;

                Microsoft.SqlServer.Management.Common.ServerConnection con = new Microsoft.SqlServer.Management.Common.ServerConnection(pathistanza, "<DB_USER>", "<DB_PASSWORD>");
                Server sqlServer = new Server(con);
                sqlRestore.ReplaceDatabase = true;
                sqlRestore.Action = RestoreActionType.Database;
                // A missing target database is created with relocated files, using the ZENRELOR_DB
                // logical names.
                Microsoft.SqlServer.Management.Smo.Database db = sqlServer.Databases[nomefiledestinazione];
                if (db == null)
                {
                    string percorsosql = @"\\" + temppath + @"\DATA";
                    string mdfPath = percorsosql + '\\' + nomefiledestinazione + ".mdf";
                    string ldfPath = percorsosql + '\\' + nomefiledestinazione + @"_Log.ldf";
                    sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_DB", mdfPath));
                    sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_DB_log", ldfPath));
                    sqlRestore.ReplaceDatabase = false;
                }
                sqlRestore.Complete += sqlRestore_Complete;
                sqlRestore.PercentCompleteNotification = 5;
                sqlRestore.PercentComplete += sqlRestore_PercentComplete;
                try
                {
                    // Open connections are closed first; an error shows the inner exception and
                    // ends the method.
                    sqlServer.KillAllProcesses(nomefiledestinazione);
                    sqlRestore.Wait();
                    sqlRestore.SqlRestore(sqlServer);
                }
                catch (Exception err)
                {
                    System.Windows.Forms.MessageBox.Show(err.InnerException.ToString());
                    return;
                }
                File.Delete(inPath);
                //ora devo rimetterlo online
                db = sqlServer.Databases[nomefiledestinazione];
                db.SetOnline();
                try
                {
                    sqlServer.Refresh();
                }
                catch (Exception) { }
            }
            else
            {
                // Cloud route: source and target names are the same, so the remote Files database
                // is overwritten.
                var wsc = EndPoints.CreaIstanzaWSCloud();
                if (!wsc.EseguiRipristino(nomefiledestinazione, InfoGlobali.LicenzaUso, nomefiledestinazione))
                {
                    System.Windows.Forms.MessageBox.Show("Errore nell'effettuazione del ripristino remoto!", InfoGlobali.TitoloMessaggio,
                           MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
            }
            System.Windows.Forms.MessageBox.Show("Fine recupero", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Downloads each selected patch from "patchescore" over HTTP, unzips it into
        /// PatchesScaricate on the share, and then moves any Query files into the share's Query
        /// folder.
        /// </summary>
        internal void EseguiPatch()
        {
            string cartellaftp = "patchescore";
            Varie.RiposizionaDirectory();
            Libreria.GestioneFtp ftp = new GestioneFtp();

            foreach (Database database in ListaDatabase.Where(x => x.Selezionato))
            {
                DatabaseCorrente = database;

                ftp.CambioPercentuale += new EventHandler(ftp_CambioPercentuale);
                ftp.ScaricoHttp(cartellaftp, database.NomeCompletoPatch);
                database.PercentualeFtp = 100;
                // The download is expected in DNRCOPIETEMP under the patch file name; the archive
                // is deleted after extraction.
                string zipPath = "\\\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\" + database.NomeCompletoPatch;
                string extractPath = "\\\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + "\\PatchesScaricate";
                if (!Directory.Exists(extractPath))
                    Directory.CreateDirectory(extractPath);
                Zip.UnZipFiles(zipPath, extractPath, "", false, new Progress<int>(p => DatabaseCorrente.PercentualeZip = (byte)p));
                database.PercentualeZip = 100;
                File.Delete(zipPath);

                // Patches whose name starts with the current ReleaseProgramma stay on FTP; other
                // patches, such as those prefixed with a client license, are deleted after
                // download.
                if (!database.NomeCompletoPatch.StartsWith(InfoGlobali.ReleaseProgramma))
                    ftp.CancellaFtp(cartellaftp, database.NomeCompletoPatch);
            }
            // Query files are moved into the share's Query folder, replacing files with the same
            // name, and the source folder is removed once it is empty.
            string sourcedir = "\\\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + "\\PatchesScaricate\\Query";
            string destinationdir = "\\\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + "\\Query";
            if (Directory.Exists(sourcedir))
            {
                if (!Directory.Exists(destinationdir))
                    Directory.CreateDirectory(destinationdir);
                foreach (string file in Directory.GetFiles(sourcedir))
                {
                    FileInfo fileInfo = new FileInfo(file);
                    string destfile = destinationdir + '\\' + fileInfo.Name;
                    if (File.Exists(destfile))
                        File.Delete(destfile);
                    File.Move(file, destfile);
                }
                if (Directory.GetFiles(sourcedir).Count() == 0)
                    Directory.Delete(sourcedir);
            }
            System.Windows.Forms.MessageBox.Show("Fine installazione patches", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Reloads the list of .zbk backups on FTP and refreshes the bindings.
        /// </summary>
        internal void GetFilezbk()
        {
            ListaDatabase = provider.GetFilezbk();
            AggiornaStato();
        }

        /// <summary>
        /// Downloads each selected .zbk from FTP, unzips it into the shared temp folder, and
        /// restores it through SMO. Cloud sessions delegate each restore to the web service.
        /// </summary>
        internal void EseguiRipristinoFtp()
        {
            if (ListaDatabase == null)
                return;
            string nomefiledestinazione = null;
            string inPath = null;
            string temppath = InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa;
            string path = "\\\\" + temppath + "\\DNRCOPIETEMP";
            if (!Directory.Exists(path))
                Directory.CreateDirectory(path);
            // Unlike EseguiRipristino, these checks always run: system and files are rejected, and
            // at most one entry may be selected.
            int contatore = 0;
            foreach (Database database in ListaDatabase)
            {
                if (database.Selezionato)
                {
                    if (database.Nome.ToUpper() == "SYSTEM" || database.Nome.ToUpper() == "FILES")
                    {
                        System.Windows.Forms.MessageBox.Show("Operazione non valida per il database selezionato", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return;
                    }
                    contatore++;
                }
            }
            if (contatore > 1)
            {
                System.Windows.Forms.MessageBox.Show("Selezionare un solo elemento", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            if (SystemInformation.TerminalServerSession || !InfoGlobali.swCloud)
            {
                foreach (Database database in ListaDatabase)
                {
                    database.Percentuale = null;
                    database.PercentualeZip = null;
                    database.PercentualeFtp = null;
                }
                foreach (Database database in ListaDatabase)
                {
                    if (database.Selezionato)
                    {
                        DatabaseCorrente = database;
                        string cartellaftp = "copiews";
                        Libreria.GestioneFtp ftp = new GestioneFtp();
                        ftp.CambioPercentuale += new EventHandler(ftp_CambioPercentuale);
                        // The remote name is license + prefix + Nome + ".zbk", or license + Nome +
                        // ".zbk" for CREATABELLE, matching what EseguiInvioftp uploads.
                        if (database.Nome.ToUpper() != "CREATABELLE")
                            ftp.ScaricoFtp(cartellaftp, database.LicenzaUso + "ZENRELOR_" + database.Nome + ".zbk");
                        else
                            ftp.ScaricoFtp(cartellaftp, database.LicenzaUso + database.Nome + ".zbk");
                        database.Completato = null;
                        database.PercentualeFtp = 100;
                        AggiornaStato();
                        if (database.Nome.ToUpper() != "CREATABELLE")
                            nomefiledestinazione = "ZENRELOR_" + database.Nome;
                        else
                            nomefiledestinazione = database.Nome;

                        // The extracted .bak is expected under the same license-prefixed name as
                        // the archive.
                        inPath = @"\\" + temppath + @"\DNRCOPIETEMP\" + database.LicenzaUso + nomefiledestinazione + ".bak";

                        string zippedfile = @"\\" + temppath + @"\DNRCOPIETEMP\" + database.LicenzaUso + nomefiledestinazione + ".zbk";
                        Zip.UnZipFiles(zippedfile, path, "", false, new Progress<int>(p => database.PercentualeZip = (byte)p));
                        database.PercentualeZip = 100;
                        File.Delete(zippedfile);
                        string outPath = inPath;
                        if (!string.IsNullOrEmpty(NomeDestinazione))
                            nomefiledestinazione = "ZENRELOR_" + NomeDestinazione;
                        Restore sqlRestore = new Restore();

                        BackupDeviceItem bkpDevice = new BackupDeviceItem(outPath, DeviceType.File);
                        sqlRestore.Devices.Add(bkpDevice);
                        sqlRestore.Database = nomefiledestinazione;
                        // The instance comes from CheckCore on the backup's license; CREATABELLE
                        // always goes to the DEBUGCORE instance.
                        string nomeserver = InfoGlobali.NomeServer + @"\" + Varie.CheckCore(database.LicenzaUso);
                        if (database.Nome.ToUpper() == "CREATABELLE")
                            nomeserver = InfoGlobali.NomeServer + @"\DEBUGCORE";
                        Microsoft.SqlServer.Management.Common.ServerConnection con = new Microsoft.SqlServer.Management.Common.ServerConnection(nomeserver, "<DB_USER>", "<DB_PASSWORD>");
                        Server sqlServer = new Server(con);
                        sqlRestore.ReplaceDatabase = true;
                        sqlRestore.Action = RestoreActionType.Database;
                        Microsoft.SqlServer.Management.Smo.Database db = sqlServer.Databases[nomefiledestinazione];
                        if (db == null)
                        {
                            string percorsosql = @"\\" + temppath + @"\DATA";
                            string mdfPath = percorsosql + '\\' + nomefiledestinazione + ".mdf";
                            string ldfPath = percorsosql + '\\' + nomefiledestinazione + @"_Log.ldf";
                            if (database.Nome.ToUpper() == "CREATABELLE")
                            {
                                sqlRestore.RelocateFiles.Add(new RelocateFile("Creatabelle", mdfPath));
                                sqlRestore.RelocateFiles.Add(new RelocateFile("Creatabelle_log", ldfPath));
                            }
                            else
                            {
                                sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_DB", mdfPath));
                                sqlRestore.RelocateFiles.Add(new RelocateFile("ZENRELOR_DB_log", ldfPath));
                            }

                            sqlRestore.ReplaceDatabase = false;
                        }
                        sqlRestore.Complete += sqlRestore_Complete;
                        sqlRestore.PercentCompleteNotification = 5;
                        sqlRestore.PercentComplete += sqlRestore_PercentComplete;
                        bool result = true;
                        try
                        {
                            // Open connections are closed first; on error the method stops and the
                            // downloaded .bak stays in staging.
                            sqlServer.KillAllProcesses(nomefiledestinazione);
                            sqlRestore.Wait();
                            sqlRestore.SqlRestore(sqlServer);
                        }
                        catch (Exception err)
                        {
                            System.Windows.Forms.MessageBox.Show(err.InnerException.ToString());
                            result = false;
                            return;
                        }
                        database.Completato = result;
                        File.Delete(inPath);
                        //ora devo rimetterlo online
                        db = sqlServer.Databases[nomefiledestinazione];
                        db.SetOnline();
                        try
                        {
                            sqlServer.Refresh();
                        }
                        catch (Exception) { }

                    }
                }
            }
            else
            {
                // Cloud route: source name, session license and optional renamed target are passed
                // to the web service.
                foreach (Database database in ListaDatabase)
                {
                    if (database.Selezionato)
                    {
                        if (database.Nome.ToUpper() != "CREATABELLE")
                            nomefiledestinazione = "ZENRELOR_" + database.Nome;
                        else
                            nomefiledestinazione = database.Nome;

                        string nomefilebackup = nomefiledestinazione;
                        if (!string.IsNullOrEmpty(NomeDestinazione))
                            nomefilebackup = "ZENRELOR_" + NomeDestinazione;

                        var wsc = EndPoints.CreaIstanzaWSCloud();
                        if (!wsc.EseguiRipristino(nomefiledestinazione, InfoGlobali.LicenzaUso, nomefilebackup))
                        {
                            System.Windows.Forms.MessageBox.Show("Errore nell'effettuazione del ripristino remoto!", InfoGlobali.TitoloMessaggio,
                                   MessageBoxButtons.OK, MessageBoxIcon.Error);
                            return;
                        }
                    }
                }
            }
            System.Windows.Forms.MessageBox.Show("Fine ripristino", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Deletes each selected backup from the "copiews" FTP folder and then reloads the list, so
        /// deleted entries disappear from the grid.
        /// </summary>
        internal void EseguiCancellazioneFtp()
        {
            if (ListaDatabase == null)
                return;
            foreach (Database database in ListaDatabase)
            {
                if (database.Selezionato)
                {
                    string cartellaftp = "copiews";
                    Libreria.GestioneFtp ftp = new GestioneFtp();
                    // The remote name is always license + prefix + Nome + ".zbk".
                    ftp.CancellaFtp(cartellaftp, database.LicenzaUso + "ZENRELOR_" + database.Nome + ".zbk");
                }
            }
            GetFilezbk();
            System.Windows.Forms.MessageBox.Show("Fine cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);

        }

        /// <summary>
        /// Opens a zip file picker; if the user cancels, PercorsoPatch is left unchanged, otherwise
        /// the first chosen file is taken.
        /// </summary>
        internal void ScegliPatch()
        {
            string[] fileselezionati = Varie.SceltaFile("zip");
            if (fileselezionati == null)
                return;
            PercorsoPatch = fileselezionati[0];
        }

        /// <summary>
        /// Renames the chosen patch with a release or client prefix if needed and uploads it to
        /// "patches" or "patchescore". Abilitato is false during the upload.
        /// </summary>
        internal void EseguiInvioPatch()
        {
            if (string.IsNullOrEmpty(PercorsoPatch))
                return;
            Abilitato = false;
            DatabaseCorrente = new Model.Database();
            Libreria.GestioneFtp ftp = new GestioneFtp();
            ftp.CambioPercentuale += new EventHandler(ftp_CambioPercentuale);
            FileInfo fileinfo = new FileInfo(PercorsoPatch);
            // DirectoryName ends with a backslash only at a drive root, such as "C:\", so no extra
            // separator is added there.
            string filestacca = "\\";
            if (fileinfo.DirectoryName.EndsWith(filestacca))
                filestacca = string.Empty;
            // With no client, a file "x.zip" becomes release + "x.zip". With a client, it gets the
            // client's license prefix. Any existing file with the new name is deleted first so
            // MoveTo succeeds.
            if (ClientePatch == null)
            {
                if (!fileinfo.Name.StartsWith(InfoGlobali.ReleaseProgramma))
                {
                    PercorsoPatch = fileinfo.DirectoryName + filestacca + InfoGlobali.ReleaseProgramma + fileinfo.Name;
                    FileInfo oldInfo = new FileInfo(PercorsoPatch);
                    if (oldInfo.Exists)
                        oldInfo.Delete();
                    fileinfo.MoveTo(PercorsoPatch);
                }
            }
            else
            {
                if (!fileinfo.Name.StartsWith(ClientePatch.LicenzaUso+""))
                {
                    PercorsoPatch = fileinfo.DirectoryName + filestacca + ClientePatch.LicenzaUso + fileinfo.Name;
                    FileInfo oldInfo = new FileInfo(PercorsoPatch);
                    if (oldInfo.Exists)
                        oldInfo.Delete();
                    fileinfo.MoveTo(PercorsoPatch);
                }
            }
            // Core patches go to "patchescore", the folder EseguiPatch downloads from.
            string dove = "patches";
            if (swCore)
                dove += "core";
            ftp.InvioFtp(dove, PercorsoPatch);
            DatabaseCorrente.PercentualeFtp = 100;
            Abilitato = true;
            // DefaultDesktopOnly shows the box on the default desktop.
            System.Windows.Forms.MessageBox.Show("Fine invio patch", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK , MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.DefaultDesktopOnly);
        }

        /// <summary>
        /// Debug-only packaging: copies the selected programs' debug binaries and PDBs (or query
        /// XML) from this machine into the share's patches folder, then zips them into
        /// PercorsoPatch.
        /// </summary>
        internal void CreaPatch()
        {
            string repository = @"ZENRELOR.NET";
            string tempdir = string.Empty;
            if (swCore)
            {
                repository = @"ZENRELOR.NET.CORE";
                tempdir = InfoGlobali.Framework;
            }
            // Returns outside debug mode, or when no program is selected.
            if (!InfoGlobali.ModalitaDebug)
                return;
            if (ListaProgrammi.Where(x => x.Selezione).Count() == 0)
                return;
            string nomepatch = "patch";
            // One selected program names the zip after its assembly in lower case; several give
            // the default name "patch".
            if (ListaProgrammi.Where(x => x.Selezione).Count() == 1)
                nomepatch = ListaProgrammi.Where(x => x.Selezione).First().NomeAssembly.ToLower();
            PercorsoPatch = Varie.SalvaFile("", nomepatch, "zip");
            if (string.IsNullOrEmpty(PercorsoPatch))
                return;
            ArrayList zipFiles = new ArrayList();
            string sorgente = Environment.MachineName;
            // The staging folder is created or emptied so files from an earlier package never end
            // up in this zip.
            string destinazione = @"\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + @"\patches\";
            if (!Directory.Exists(destinazione))
                Directory.CreateDirectory(destinazione);
            else
                Varie.SvuotaCartella(destinazione);
            foreach (Programmi item in ListaProgrammi.Where(x => x.Selezione))
            {
                string sorgentepatch;
                string destinazionepatch;
                string estensioneplus = ".DLL";
                string nomecartella = item.Cartella + '\\' + item.NomeAssembly;
                // Non-core layout: Main ships as .EXE, LIBRERIA* assemblies go to the staging
                // root, and others keep their Cartella subfolder.
                if (!swCore)
                {
                    if (string.IsNullOrEmpty(item.Cartella))
                        nomecartella = item.NomeAssembly;
                    if (item.NomeAssembly.ToLower() == "main")
                        estensioneplus = ".EXE";
                    if (item.NomeAssembly.ToUpper().StartsWith("LIBRERIA"))
                        destinazionepatch = destinazione + item.NomeAssembly;
                    else
                        destinazionepatch = destinazione + nomecartella;
                }
                else
                {
                    destinazionepatch = destinazione + item.NomeAssembly;
                }

                string destinazionedlldebug = destinazionepatch + estensioneplus;
                string destinazionepdbdebug = destinazionepatch + ".PDB";
                string sorgentequery = string.Empty;
                // Query items copy an XML file into the Query subfolder instead of binaries; a
                // missing source is skipped.
                if (item.swQuery)
                {
                    estensioneplus = ".xml";
                    sorgentequery = @"\\fileserver.example\debug\query\";
                    sorgentepatch = sorgentequery + item.NomeAssembly + estensioneplus;
                    destinazionepatch = destinazione + @"Query\" + item.NomeAssembly + estensioneplus;
                    if (File.Exists(sorgentepatch))
                    {
                        if (!File.Exists(destinazionepatch))
                        {
                            string cartella = destinazione + @"Query";
                            if (!Directory.Exists(cartella))
                                Directory.CreateDirectory(cartella);
                        }
                        File.Copy(sorgentepatch, destinazionepatch, true);
                        zipFiles.Add(destinazionepatch);
                    }
                }
                else
                {
                    // Binaries are read from this machine's repository share; assemblies named
                    // LibreriaStampe-something other than plain "libreriastampe" come from the
                    // separate LibreriaStampe tree.
                    sorgentequery = @"\\" + sorgente + @"\ZENRELOR.NET\" + repository + @"\";
                    if (item.NomeAssembly.ToLower().StartsWith("libreriastampe") && item.NomeAssembly.ToLower() != "libreriastampe")
                        sorgentequery = @"\\" + sorgente + @"\ZENRELOR.NET\LibreriaStampe\";
                    // tempdir is empty for non-core builds, giving ...\BIN\DEBUG\Name; core builds
                    // add the framework subfolder.
                    sorgentepatch = sorgentequery + nomecartella + @"\BIN\DEBUG\" + tempdir + item.NomeAssembly;
                    string dllpatch = sorgentepatch + estensioneplus;
                    string pdbpatch = sorgentepatch + ".PDB";
                    if (File.Exists(dllpatch))
                    {
                        if (!File.Exists(destinazionedlldebug))
                        {
                            if (!string.IsNullOrEmpty(item.Cartella) && !swCore)
                            {
                                string cartella = destinazione + item.Cartella;
                                if (!Directory.Exists(cartella))
                                    Directory.CreateDirectory(cartella);
                            }
                        }
                        // The PDB must exist next to the DLL, because both are copied.
                        File.Copy(dllpatch, destinazionedlldebug, true);
                        File.Copy(pdbpatch, destinazionepdbdebug, true);
                        zipFiles.Add(destinazionedlldebug);
                        zipFiles.Add(destinazionepdbdebug);
                        // A core Main also ships its .EXE, found by replacing "DLL" with "EXE" in
                        // both paths.
                        if (swCore && item.NomeAssembly.ToLower() == "main")
                        {
                            File.Copy(dllpatch.Replace("DLL", "EXE"), destinazionedlldebug.Replace("DLL", "EXE"), true);
                            zipFiles.Add(destinazionedlldebug.Replace("DLL", "EXE"));
                        }
                    }
                }
            }
            string percorsozip = @"\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + @"\patches";
            // Zips the collected files, with paths taken relative to the patches staging folder,
            // into PercorsoPatch.
            Zip.ZipFiles(percorsozip, PercorsoPatch, zipFiles);
        }

        /// <summary>
        /// Uploads the DLL and PDB of each selected personalization from this machine's debug build
        /// to the "LibreriaStampe" FTP folder; missing files are skipped.
        /// </summary>
        internal void EseguiInvioPersonalizzazioni()
        {
            Abilitato = false;
            DatabaseCorrente = new Model.Database();
            Libreria.GestioneFtp ftp = new GestioneFtp();
            string sorgenteFTP = Environment.MachineName;
            foreach (Programmi item in ListaProgrammi.Where(x => x.Selezione))
            {
                string sorgenteFTPConPercorso;
                string path = string.Empty;
                // The source tree is LibreriaStampe, or LibreriaStampe.Core when swCore is set.
                path = @"\\" + sorgenteFTP + @"\ZENRELOR.NET\LibreriaStampe\";
                if (swCore)
                {
                    path = @"\\" + sorgenteFTP + @"\ZENRELOR.NET\LibreriaStampe.Core\";
                }
                sorgenteFTPConPercorso = path + item.NomeAssembly + @"\BIN\DEBUG\" + InfoGlobali.Framework + item.NomeAssembly;
                string dllfile = sorgenteFTPConPercorso + ".DLL";
                string pdbfile = sorgenteFTPConPercorso + ".PDB";
                if (File.Exists(dllfile))
                    ftp.InvioFtp("LibreriaStampe", dllfile);
                if (File.Exists(pdbfile))
                    ftp.InvioFtp("LibreriaStampe", pdbfile);
            }
            DatabaseCorrente.PercentualeFtp = 100;
            Abilitato = true;
            System.Windows.Forms.MessageBox.Show("Fine invio personalizzazioni", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Copies the flagged shared folders in the direction given by tipooperazione ("C" or
        /// restore), after first listing every file so the progress bar knows the total size.
        /// </summary>
        internal void EseguiAltreCopie(string tipooperazione)
        {
            if (!Directory.Exists(PercorsoCopie))
            {
                System.Windows.Forms.MessageBox.Show("Percorso copie inesistente", InfoGlobali.TitoloMessaggio,
                                                     MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            // Every flagged folder appends to this one list, so all folders share a single
            // progress total.
            ListaFilesCopia = new ObservableCollection<FilesCopia>();
            if (swCopiaStampe)
                EseguiAltreCopie("StampeExport", tipooperazione);
            if (swCopiaFormulario)
                EseguiAltreCopie("Formulario", tipooperazione);
            if (swCopiaTelematici)
                EseguiAltreCopie("Telematici", tipooperazione);
            if (swCopiaDocumenti)
                EseguiAltreCopie("Documenti", tipooperazione);
            if (swStoricoPrenotazioni)
                EseguiAltreCopie(@"Data\\Storico", tipooperazione);

            // The total in bytes is the divisor for PercentualeCopia; the bar is shown only during
            // the copy.
            DimensioneTotale = ListaFilesCopia.Select(z => z.Dimensione).Sum();
            VisibilitaBarra = Visibility.Visible;
            EseguiAltraCopia();
            string messaggio = tipooperazione == "C" ? "copia" : "ripristino";
            System.Windows.Forms.MessageBox.Show("Fine " + messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
            VisibilitaBarra = Visibility.Hidden;

        }

        /// <summary>
        /// Builds source and destination paths for one folder, then passes them to
        /// PreparaAltraCopia. Because PreparaAltraCopia reads from its first argument, "C" reads
        /// from PercorsoCopie\cartella and writes into the server share, and other codes go the
        /// other way.
        /// </summary>
        private void EseguiAltreCopie(string cartella, string tipooperazione)
        {
            string pathdestinazione = string.Empty;
            string pathorigine = string.Empty;
            if (tipooperazione == "C")
            {
                pathdestinazione = "\\\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + '\\' + cartella;
                pathorigine = PercorsoCopie + '\\' + cartella;
            }
            else
            {
                pathdestinazione = PercorsoCopie + '\\' + cartella;
                pathorigine = "\\\\" + InfoGlobali.NomeServer + '\\' + InfoGlobali.NomeCartellaCondivisa + '\\' + cartella;
            }
            PreparaAltraCopia(pathdestinazione, pathorigine);
        }

        /// <summary>
        /// Copies files in list order, overwriting existing ones. With a 400-byte total, after a
        /// 100-byte file PercentualeCopia is 100*100/400 = 25.
        /// </summary>
        private void EseguiAltraCopia()
        {
            long totalebyte = 0;
            foreach (FilesCopia item in ListaFilesCopia)
            {
                NomeFileCopia = item.PathOrigine;
                File.Copy(item.PathOrigine, item.PathDestinazione, true);
                totalebyte += item.Dimensione;
                PercentualeCopia = Convert.ToInt16((totalebyte * 100) / DimensioneTotale);
            }
        }

        /// <summary>
        /// Walks the first folder recursively and queues a file pair per file, skipping paths that
        /// contain "Thumbs.db". It creates each destination folder up front, so the later copy
        /// always finds its target directory.
        /// </summary>
        private void PreparaAltraCopia(string cartellaorigine, string cartelladestinazione)
        {
            if (!Directory.Exists(cartelladestinazione))
                Directory.CreateDirectory(cartelladestinazione);
            string[] files = Directory.GetFiles(cartellaorigine);
            foreach (string s in files)
            {
                // Use static Path methods to extract only the file name from the path.
                if (!s.Contains("Thumbs.db"))
                {
                    FilesCopia filescopia = new FilesCopia();
                    FileInfo fileInfo = new FileInfo(s);
                    filescopia.PathOrigine = s;
                    string fileName = System.IO.Path.GetFileName(s);
                    filescopia.PathDestinazione = System.IO.Path.Combine(cartelladestinazione, fileName);
                    filescopia.Dimensione = fileInfo.Length;
                    ListaFilesCopia.Add(filescopia);
                }
            }

            // Copy directories
            string[] directories = Directory.GetDirectories(cartellaorigine);
            foreach (string source in directories)
            {
                string nomecartella = System.IO.Path.GetFileName(source);
                string destination = System.IO.Path.Combine(cartelladestinazione, nomecartella);
                PreparaAltraCopia(source, destination);
            }
        }

        /// <summary>
        /// Drops the selected databases, refusing if any is in use by users (see mode "E"), and
        /// asks for confirmation with No as the default.
        /// </summary>
        internal void EseguiEliminazione()
        {
            if (ListaDatabase.Where(x => x.Selezionato && !string.IsNullOrEmpty(x.NomeCompletoPatch)).Count() > 0)
            {
                System.Windows.Forms.MessageBox.Show("Non è possibile eliminare un database utilizzato!", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            if (ListaDatabase.Where(x => x.Selezionato).Count() == 0)
                return;
            System.Windows.MessageBoxResult result;
            result = System.Windows.MessageBox.Show("Confermi l'eliminazione dei databases selezionati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (result == MessageBoxResult.No)
                return;
            // Connects to IndirizzoServer\NomeIstanzaSQL without a catalog, because DROP DATABASE
            // runs from the server context.
            string connString = "Data Source=" + InfoGlobali.IndirizzoServer + '\\' + InfoGlobali.NomeIstanzaSQL +
                                ";User ID=<DB_USER>;Password=<DB_PASSWORD>;Trusted_Connection=False;";
            SqlConnection con = new SqlConnection(connString);
            con.Open();
            bool contieneerrori = false;
            foreach (Database item in ListaDatabase.Where(x => x.Selezionato))
            {
                try
                {
                    // Brackets quote the name and any "]" is doubled, so Nome "a]b" becomes
                    // [prefix + a]]b]. A failure on one database is reported and the loop
                    // continues.
                    string sql = "DROP DATABASE [ZENRELOR_" + item.Nome.Replace("]", "]]") + "]";
                    SqlCommand sqlcommand = new SqlCommand(sql, con);
                    sqlcommand.ExecuteNonQuery();
                    item.Completato = true;
                }
                catch (SqlException err)
                {
                    System.Windows.Forms.MessageBox.Show(err.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    contieneerrori = true;
                }
            }
            // Rebuilds the grid from the entries that are not selected and whose Completato is
            // true.
            ListaDatabase = new ObservableCollection<Database>(from x in ListaDatabase where (!x.Selezionato && x.Completato == true) select x);
            if (!contieneerrori)
                System.Windows.Forms.MessageBox.Show("Fine eliminazione!", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Information);
            else
                System.Windows.Forms.MessageBox.Show("Fine eliminazione! Alcuni databases non sono stati eliminati!", InfoGlobali.TitoloMessaggio, MessageBoxButtons.OK, MessageBoxIcon.Error);
        }

        /// <summary>
        /// After a restore, runs a SQL update script against each selected user database, then sets
        /// AUTO_CLOSE OFF and RECOVERY SIMPLE and forces a checkpoint. It does nothing in debug
        /// mode, for license 9999, or in cloud sessions.
        /// </summary>
        internal void AggiornaDatabaseRipristinato()
        {
            if (InfoGlobali.ModalitaDebug || InfoGlobali.LicenzaUso == "9999" || InfoGlobali.swCloud)
                return;
            // Falls back to asking for a .SQL file when the default script is missing; cancelling
            // ends the method.
            string pathpatch = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\DB.SQL";
            if (!File.Exists(pathpatch))
            {
                var filedaaprire = Varie.SceltaFile("SQL");
                if (filedaaprire == null)
                    return;
                pathpatch = filedaaprire[0];
            }
            if (!InfoGlobali.ModalitaDebug)
                Main.MainWindow.AttivaDisattivaTimer(true);

            // InfoGlobali.DatabaseCorrente is changed for each database inside the loop, so the
            // original value is saved here and put back afterwards.
            string vecchio = InfoGlobali.DatabaseCorrente;
            foreach (Database database in ListaDatabase.Where(x => x.Selezionato))
            {
                if (database.Nome.ToUpper() != "FILES" && database.Nome.ToUpper() != "SYSTEM" && database.Nome.ToUpper() != "CREATABELLE")
                {
                    string nomedatabase = database.Nome;
                    if (!string.IsNullOrWhiteSpace(NomeDestinazione))
                        nomedatabase = NomeDestinazione;
                    InfoGlobali.DatabaseCorrente = nomedatabase;
                    // The instance name comes from CheckCore on the backup's license, and the
                    // update check runs before the script.
                    string licenza = Varie.CheckCore(database.LicenzaUso);
                    Aggiornamenti.VerificaAggiornamentiDB(licenza);
                    string databasenome = "ZENRELOR_" + nomedatabase;
                    string connString = "Data Source=" + InfoGlobali.NomeServer + '\\' + licenza + ";Initial Catalog=" + databasenome + @";User ID=<DB_USER>;Password=<DB_PASSWORD>;Trusted_Connection=False;";

                    var con = new SqlConnection(connString);
                    con.Open();
                    SqlTransaction trans = con.BeginTransaction();
                    try
                    {
                        string ssql = string.Empty;
                        string strRiga = string.Empty;
                        // Reads the script line by line, replacing the template database name with
                        // the real one.
                        using (StreamReader sr = new StreamReader(pathpatch))
                        {
                            while (sr.Peek() >= 0)
                            {
                                strRiga = sr.ReadLine();
                                strRiga = strRiga.Replace("ZENRELOR_DB", databasenome);
                                // Removes a leading "go" regardless of case, so a "GO" line
                                // becomes empty and is dropped, and "go -- x" becomes " -- x".
                                // This lets the whole script run as one batch.
                                strRiga = Regex.Replace(strRiga, "^go", "", RegexOptions.IgnoreCase);
                                if (!string.IsNullOrEmpty(strRiga))
                                    ssql += strRiga + Environment.NewLine;
                            }
                        }
                        // The whole script runs as one command inside a transaction with a
                        // 600-second timeout; any SqlException rolls back every change.
                        SqlCommand cmd = new SqlCommand(ssql, con, trans);
                        cmd.CommandTimeout = 600;
                        cmd.ExecuteNonQuery();

                        trans.Commit();
                    }
                    catch (SqlException er)
                    {
                        System.Windows.Forms.MessageBox.Show(er.Message.ToString(), InfoGlobali.TitoloMessaggio);
                        trans.Rollback();
                    }
                    con.Close();
                    // Bracket-quotes the name, doubling "]", before building the ALTER and USE
                    // statements.
                    string databasequotato = "[" + databasenome.Replace("]", "]]") + "]";
                    EseguiScriptSQL("ALTER DATABASE " + databasequotato + " SET AUTO_CLOSE OFF", licenza);
                    EseguiScriptSQL("ALTER DATABASE " + databasequotato + " SET RECOVERY SIMPLE", licenza);
                    EseguiScriptSQL("USE " + databasequotato + " checkpoint", licenza);
                }
            }
            InfoGlobali.DatabaseCorrente = vecchio;
            if (InfoGlobali.ModalitaDebug && DatabaseCorrente != null && DatabaseCorrente.LicenzaUso != "9999")
            {
                if (!string.IsNullOrEmpty(NomeDestinazione))
                    InfoGlobali.DatabaseCorrente = NomeDestinazione;
                else
                    InfoGlobali.DatabaseCorrente = ListaDatabase.Where(x => x.Selezionato).First().Nome;
                if (InfoGlobali.LicenzaUsoDatabase() == "9999")
                {
                    System.Windows.MessageBoxResult result;
                    result = System.Windows.MessageBox.Show("Inserisco la licenza del gruppo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                    if (result == MessageBoxResult.No)
                        return;

                    InfoGlobali.AggiornaGruppoDebug(InfoGlobali.DatabaseCorrente, DatabaseCorrente.LicenzaUso);
                }
            }
            // Restores the global current database name saved before the loop.
            InfoGlobali.DatabaseCorrente = vecchio;
            if (!InfoGlobali.ModalitaDebug)
                Main.MainWindow.AttivaDisattivaTimer(false);


        }

        /// <summary>
        /// Sets Selezione on every program, including ones the filter hides, then clears the filter
        /// so all of them are visible.
        /// </summary>
        internal void SelezioneProgrammi(bool selezione)
        {
            foreach (Programmi item in ListaProgrammi)
                item.Selezione = selezione;
            FiltroPatch = string.Empty;
        }

        /// <summary>
        /// Runs one statement on NomeServer\nomeistanza without an initial catalog; SQL errors are
        /// shown and not rethrown, so callers always continue.
        /// </summary>
        private void EseguiScriptSQL(string SQLscript, string nomeistanza)
        {
            string connString = "Data Source=" + InfoGlobali.NomeServer + '\\' + nomeistanza +
                                ";User ID=<DB_USER>;Password=<DB_PASSWORD>;Trusted_Connection=False;";

            SqlConnection myConnection = new SqlConnection(connString);
            myConnection.Open();
            try
            {
                using (var sqlCommand = new SqlCommand(SQLscript, myConnection))
                {
                    sqlCommand.ExecuteNonQuery();
                }
            }
            catch (SqlException er)
            {
                System.Windows.Forms.MessageBox.Show(er.Message.ToString(), InfoGlobali.TitoloMessaggio);
            }

            myConnection.Close();
        }

        /// <summary>
        /// Suggests a restore target name for the row with this hash. Rows other than "DB" clear
        /// NomeDestinazione. For "DB", the provider's group name fills an empty target, or, if it
        /// differs from the current one, the user is asked before it replaces it.
        /// </summary>
        internal void ImpostaNome(int codicehash)
        {
            Database database = ListaDatabase.FirstOrDefault(x => x.CodiceHash == codicehash);
            if (database.Nome.ToUpper() != "DB")
            {
                NomeDestinazione = string.Empty;
                return;
            }
            string nomegruppo = provider.GetNomeGruppo(database);
            if (!string.IsNullOrEmpty(nomegruppo))
            {
                if (string.IsNullOrEmpty(NomeDestinazione))
                {
                    NomeDestinazione = nomegruppo;
                    return;
                }
                if (nomegruppo != NomeDestinazione)
                {
                    System.Windows.MessageBoxResult result;
                    result = System.Windows.MessageBox.Show("Cambio il nome di destinazione in " + nomegruppo + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                    if (result == MessageBoxResult.Yes)
                        NomeDestinazione = nomegruppo;
                }
            }
            
        }

        #endregion
    }
}
