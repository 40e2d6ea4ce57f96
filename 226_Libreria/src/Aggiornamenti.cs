/*
 * Finds the installed program and database release versions, applies pending database updates,
 * builds release notes, and restores a database from a downloaded backup. VerificaAggiornamentiDB
 * drives the update path: it reads the program version with GetVersione(null), the database
 * version with GetVersioneDB and the versions in between with GetVersioni. For each of those
 * versions it runs a downloaded SQL script through AggiornaFileSQL and records it with
 * AggiornaReleaseDB, then loads a downloaded DLL whose method is found by EsisteMetodo and
 * invoked. The only state shared between methods is the static configuration in InfoGlobali
 * (license, server, instance, shared folder, current database). CreaXpsNoteFile deserializes a
 * notes XML into a FlowDocument through AppendText and AppendTable and returns it as an in-memory
 * XPS sequence.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.IO.Packaging;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows;
using System.Windows.Documents;
using System.Windows.Media;
using System.Windows.Xps.Packaging;
using System.Xml.Serialization;
using System.Windows.Forms;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria
{
    /// <summary>
    /// Holds no fields; every method that reads or writes data opens its own context or connection,
    /// so nothing carries over between calls except what InfoGlobali holds.
    /// </summary>
    public static class Aggiornamenti
    {
        /// <summary>
        /// With a null or empty username this returns the license-wide version, taken from the
        /// highest-Id row without a username, and may return an empty string. With a username it
        /// looks up that user's row and never returns empty, because of the fallbacks at the end.
        /// </summary>
        public static string GetVersione(string? username)
        {
            // InfoGlobali.LicenzaUso is text, so a non-numeric value throws a FormatException
            // here; in debug mode the license is forced to 9999 for every lookup below.
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug) LicenzaUso = 9999;
            string result = string.Empty;
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                // Rows with neither license nor username are adopted by this license, but only
                // when the license already owns a row of its own. For example, if license 12 has
                // one row and two unassigned rows exist, both unassigned rows get LicenzaUso 12 in
                // a single SaveChanges.
                if (LicenzaUso != 0)
                {
                    var prgPres = db.releaseprg.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && string.IsNullOrEmpty(x.Username));
                    var prgNonPres = db.releaseprg.FirstOrDefault(x => x.LicenzaUso == null && string.IsNullOrEmpty(x.Username));
                    if (prgPres != null && prgNonPres != null)
                    {
                        foreach (var row in db.releaseprg.Where(x => x.LicenzaUso == null && string.IsNullOrEmpty(x.Username))) row.LicenzaUso = LicenzaUso;
                        db.SaveChanges();
                    }
                }

                releaseprg prgdir = null;
                // Without a username the latest row by Id wins; with a username FirstOrDefault has
                // no ordering, so if several rows match, any one of them may be returned.
                if (string.IsNullOrEmpty(username))
                    prgdir = db.releaseprg.Where(x => x.LicenzaUso == LicenzaUso && string.IsNullOrEmpty(x.Username)).OrderByDescending(o => o.Id).FirstOrDefault();
                else
                    prgdir = db.releaseprg.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && x.Username.ToLower() == username.ToLower());

                // Versions are trimmed on read and in every comparison in this class, so padded
                // values in the table still match.
                if (prgdir != null) result = prgdir.Versione.Trim();

                #region patch
                // The lookup uses InfoGlobali.NomeTerminale rather than the username argument. A
                // matching unlicensed row with version 2.2.0001 is claimed for this license, its
                // Username becomes the machine name, and that version is returned.
                if (string.IsNullOrEmpty(result) && !string.IsNullOrEmpty(username))
                {
                    var prgnomeutente = db.releaseprg.FirstOrDefault(x => x.Username.ToLower() == InfoGlobali.NomeTerminale.ToLower() && x.Versione.Trim() == "2.2.0001");
                    if (prgnomeutente != null && prgnomeutente.LicenzaUso == null)
                    {
                        prgnomeutente.LicenzaUso = LicenzaUso;
                        prgnomeutente.Username = Environment.MachineName;
                        db.SaveChanges();
                        result = "2.2.0001";
                    }
                }
                // This applies only to the license-wide call. When the result is 2.2.0000, an
                // unassigned 2.2.0001 row is claimed for this license. The test here is Username
                // == null, so rows with an empty-string username are not matched.
                if(string.IsNullOrEmpty(username))
                {
                    if (result == "2.2.0000")
                    {
                        var prgdef = db.releaseprg.FirstOrDefault(x => x.LicenzaUso == null && x.Username == null && x.Versione.Trim() == "2.2.0001");
                        if (prgdef != null && prgdef.LicenzaUso == null)
                        {
                            prgdef.LicenzaUso = LicenzaUso;
                            db.SaveChanges();
                            result = "2.2.0001";
                        }
                    }
                }
                #endregion
            }

            // Only for a named user: the first line of release.txt in the current directory
            // competes with the database value.
            if (!string.IsNullOrEmpty(username))
            {
                string file = Environment.CurrentDirectory + @"\release.txt";
                string versionereplicata = string.Empty;
                if (File.Exists(file))
                {
                    using (var inputFile = new StreamReader(file))
                    {
                        versionereplicata = inputFile.ReadLine();
                        inputFile.Close();
                    }
                }
                if (!string.IsNullOrEmpty(result) && !string.IsNullOrEmpty(versionereplicata))
                {
                    // When ConfrontaRelease(file version, database version) returns a positive
                    // value, the file's version replaces the database one.
                    if (Varie.ConfrontaRelease(versionereplicata, result) > 0) result = versionereplicata;
                }
                // The fallback order is database version, then the file's version, then the
                // literal 2.2.0000.
                if (string.IsNullOrEmpty(result))
                {
                    if (!string.IsNullOrEmpty(versionereplicata)) result = versionereplicata;
                    else result = "2.2.0000";
                }
            }
            return result;
        }

        /// <summary>
        /// Returns the versions that come after versioneiniziale, up to and including
        /// versionefinale, ordered by row Id rather than by version text. For example, rows Id 10 =
        /// 2.2.0001, 11 = 2.2.0002 and 12 = 2.2.0003 with the range 2.2.0001 to 2.2.0003 give
        /// [2.2.0002, 2.2.0003].
        /// </summary>
        public static List<string> GetVersioni(string versioneiniziale, string versionefinale)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug) LicenzaUso = 9999;
            List<string> result = new List<string>();
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                releaseprg prginiziale = db.releaseprg.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && x.Versione.Trim() == versioneiniziale && string.IsNullOrEmpty(x.Username));
                // If the starting version has no row for this license, for instance an empty
                // database version, the list comes back empty and nothing is updated.
                if (prginiziale != null)
                {
                    int idiniziale = prginiziale.Id;
                    // First throws InvalidOperationException when versionefinale has no
                    // license-wide row.
                    int idfinale = db.releaseprg.First(x => x.LicenzaUso == LicenzaUso && x.Versione.Trim() == versionefinale && string.IsNullOrEmpty(x.Username)).Id;
                    foreach (releaseprg p in db.releaseprg.Where(x => x.LicenzaUso == LicenzaUso && string.IsNullOrEmpty(x.Username) && x.Id > idiniziale && x.Id <= idfinale).OrderBy(o => o.Id)) result.Add(p.Versione.Trim());
                }
            }
            return result;
        }

        /// <summary>
        /// Points InfoGlobali.NomeIstanzaSQL at the requested instance while the context is created
        /// and queried, then restores the previous value. It returns the trimmed version of the
        /// highest-Id releasedb row, or an empty string when the table has no rows.
        /// </summary>
        public static string GetVersioneDB(string nomeistanza)
        {
            string result = string.Empty;
            string memoriatemp = InfoGlobali.NomeIstanzaSQL;
            InfoGlobali.NomeIstanzaSQL = nomeistanza;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                releasedb prgdir = db.releasedb.OrderByDescending(o => o.Id).FirstOrDefault();
                if (prgdir != null) result = prgdir.Versione.Trim();
            }
            InfoGlobali.NomeIstanzaSQL = memoriatemp;
            return result;
        }

        /// <summary>
        /// Removes the first row whose version equals the argument exactly, with no trimming; it
        /// does nothing when no row matches.
        /// </summary>
        public static void CancellaAggiornamentoDB(string versione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                releasedb rel = db.releasedb.FirstOrDefault(x => x.Versione == versione);
                if (rel != null)
                {
                    db.releasedb.Remove(rel);
                    db.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Uses the same exact, untrimmed match as CancellaAggiornamentoDB.
        /// </summary>
        public static bool VerificaVersioneDB(string versione)
        {
            bool result = false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                releasedb prgdir = db.releasedb.FirstOrDefault(x => x.Versione == versione);
                if (prgdir != null) result = true;
            }
            return result;
        }

        /// <summary>
        /// Inserts a new row stamped with local time on every call, without checking for an
        /// existing one. The outcome is whatever GestioneDB.Salvadati reports.
        /// </summary>
        public static bool AggiornaReleaseDB(string versione)
        {
            using (LibreriaDBContext dbl = new LibreriaDBContext())
            {
                releasedb pdb = new releasedb();
                pdb.Versione = versione.Trim();
                pdb.DataInstallazione = DateTime.Now;
                dbl.releasedb.Add(pdb);
                return GestioneDB.Salvadati(dbl);
            }
        }

        public static void VerificaAggiornamentiDB()
        {
            VerificaAggiornamentiDB(InfoGlobali.NomeIstanzaSQL);
        }

        /// <summary>
        /// Versions are processed in Id order; for each one the SQL script is applied before the
        /// DLL step.
        /// </summary>
        public static void VerificaAggiornamentiDB(string nomeistanza)
        {
            GestioneFtp fl = new GestioneFtp();
            // The license-wide version is used here, so a per-user version never drives database
            // updates.
            string? versionecorrente = GetVersione(null);
            string versionedb = GetVersioneDB(nomeistanza);
            List<string> elenco = GetVersioni(versionedb, versionecorrente);
            foreach (string? el in elenco)
            {
                string remoteFile = "http://updates.example/areaclienti/query/" + el + ".db.txt";
                // Existence is checked first so that versions without a script skip straight to
                // the DLL step.
                if (fl.VerificaEsistenzaFileRemote(remoteFile))
                {
                    Lock.LockTable("AppoggioRelease", 1);
                    Stream istr = fl.ScaricoStreamHttp("areaclienti/query", el + ".db.txt");
                    string query = string.Empty;
                    // se non è stato possibile scaricare allora esco
                    if (istr == null)
                    {
                        // A failed download stops the whole loop, so later versions are not
                        // applied; execution then continues after the loop.
                        break;
                    }
                    using (StreamReader reader = new StreamReader(istr, Encoding.UTF8))
                    {
                        query = reader.ReadToEnd();
                    }
                    // An empty script is skipped, but the version is still written to releasedb so
                    // it is not considered again.
                    if (!string.IsNullOrEmpty(query)) AggiornaFileSQL(query);
                    AggiornaReleaseDB(el);
                }

                remoteFile = "http://updates.example/areaclienti/aggiornamentiDLLcore/" + el + ".zip";
                if (fl.VerificaEsistenzaFileRemote(remoteFile))
                {
                    // recupero la cartella
                    string aggiornamenti = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\aggiornamentiDLL";
                    // DLL updates are kept in a folder on the shared server path, so every client
                    // sees the same files.
                    if (!Directory.Exists(aggiornamenti)) System.IO.Directory.CreateDirectory(aggiornamenti);
                    string filedll = aggiornamenti + @"\" + el + ".dll";
                    // The extracted DLL acts as a cache: once it exists in the shared folder,
                    // later runs skip the download.
                    if (!File.Exists(filedll))
                    {
                        // scarico il file zippato
                        string nomezip = el + ".zip";
                        string filezip = aggiornamenti + @"\" + nomezip;
                        remoteFile = "http://updates.example/areaclienti/aggiornamentiDLL/" + nomezip;
                        WebClient wc = new WebClient();
                        wc.DownloadFileAsync(new Uri(remoteFile), filezip);
                        // The download is started asynchronously but polled every 100 ms until
                        // IsBusy clears, so the zip is complete before extraction.
                        while (wc.IsBusy)
                        {
                            Thread.Sleep(100);
                        }
                        wc.Dispose();
                        // lo dezippo
                        Zip.UnZipFiles(filezip, aggiornamenti, "", true);
                    }
                    string nomemetodo = "AggiornamentoDB";
                    // verifico se esiste la modifica da effettuare sulla dll
                    Type tipoeseguire = EsisteMetodo(filedll, "LibreriaAggiornamenti.AggiornamentoDLL", nomemetodo);
                    if (tipoeseguire != null)
                    {
                        MethodInfo method = tipoeseguire.GetMethod(nomemetodo);
                        // Invoke with a null target and null arguments only works for a static
                        // method with no parameters; anything else throws here.
                        method.Invoke(null, null);
                    }
                }
            }
            Lock.UnLockTable("AppoggioRelease", 1);
        }

        /// <summary>
        /// Returns null when the notes XML for the release does not exist remotely. Otherwise it
        /// returns a paginated document: a title, then change titles per module, then attachments
        /// per module.
        /// </summary>
        public static FixedDocumentSequence? CreaXpsNoteFile(string release)
        {
            GestioneFtp fl = new GestioneFtp();
            string remoteFile = "http://updates.example/areaclienti/note/" + release + ".xml";
            if (!fl.VerificaEsistenzaFileRemote(remoteFile)) return null;
            // scarico il file xml delle note
            var istr = fl.ScaricoStreamHttp("areaclienti/note", release + ".xml");
            Aggiornamento aggiornamento = new Aggiornamento();
            var serializer = new XmlSerializer(typeof(Aggiornamento));
            // The as-cast yields null if the XML deserializes to another type, and the title line
            // below then fails.
            aggiornamento = serializer.Deserialize(istr) as Aggiornamento;

            FlowDocument document = new FlowDocument();
            System.Windows.Size documentSize = new System.Windows.Size(816, 1056); // size = 8.5in x 11in @ 96 dpi
            document.PageWidth = documentSize.Width;
            document.PageHeight = documentSize.Height;
            document.ColumnWidth = documentSize.Width;
            document.PagePadding = new Thickness(50);
            AppendText(document, "Aggiornamento alla procedura Gae.NET rel. " + aggiornamento.Release, FontStyles.Normal, FontWeights.ExtraBold, TextAlignment.Left, 20);
            AppendText(document, "", FontStyles.Normal, FontWeights.Normal, TextAlignment.Left, 14);
            // The common ANATAB module is always shown; any other module appears only if
            // Varie.controlloattivazionemodulo accepts it.
            foreach (Modulo? modulo in aggiornamento.Moduli)
            {
                if (modulo.Nome.ToUpper() == "ANATAB" || Varie.controlloattivazionemodulo(modulo.Nome))
                {
                    AppendText(document, "", FontStyles.Normal, FontWeights.Normal, TextAlignment.Left, 14);
                    if (modulo.Nome.ToUpper() == "ANATAB") AppendText(document, "Parte comune a tutti i moduli", FontStyles.Normal, FontWeights.Bold, TextAlignment.Center, 14);
                    else AppendText(document, "Modulo " + Varie.DescrizioneModulo(modulo.Nome).ToUpper(), FontStyles.Normal, FontWeights.Bold, TextAlignment.Center, 14);
                    foreach (Titolo titolo in modulo.Titoli)
                    {
                        bool applica = true;
                        // A title with an empty LicenzaUso or Framework applies to everyone.
                        // Otherwise it is shown only when the license matches exactly and the
                        // framework is CORE.
                        if (!string.IsNullOrEmpty(titolo.LicenzaUso) && InfoGlobali.LicenzaUso != titolo.LicenzaUso) applica = false;
                        if (!string.IsNullOrEmpty(titolo.Framework) && titolo.Framework != "CORE") applica = false;
                        if (applica)
                        {
                            AppendText(document, "", FontStyles.Normal, FontWeights.Normal, TextAlignment.Left, 14);
                            AppendText(document, titolo.Descrizione, FontStyles.Normal, FontWeights.Bold, TextAlignment.Left, 14);
                            foreach (Rigo rigo in titolo.Righe) AppendText(document, rigo.Descrizione, FontStyles.Normal, FontWeights.Normal, TextAlignment.Justify, 14);
                        }
                    }
                }
            }
            AppendText(document, "", FontStyles.Normal, FontWeights.Normal, TextAlignment.Left, 14);
            // This second pass uses the same module filter but lists attachments only, so every
            // attachment follows all the change titles.
            foreach (Modulo? modulo in aggiornamento.Moduli)
            {
                if (modulo.Nome.ToUpper() == "ANATAB" || Varie.controlloattivazionemodulo(modulo.Nome))
                {
                    if (modulo.Allegati != null)
                    {
                        foreach (Allegato? allegato in modulo.Allegati)
                        {
                            AppendText(document, allegato.Descrizione, FontStyles.Normal, FontWeights.Bold, TextAlignment.Left, 14);
                            // In Addizionali attachments each row becomes its own five-column
                            // table, with widths 40, 25, 300, 40 and 300 device-independent units.
                            if (allegato.Tipo == "Addizionali")
                            {
                                foreach (Rigo rigo in allegato.Righe)
                                {
                                    int colonne = 5;
                                    int[] larghezza = new int[colonne];
                                    larghezza[0] = 40;
                                    larghezza[1] = 25;
                                    larghezza[2] = 300;
                                    larghezza[3] = 40;
                                    larghezza[4] = 300;
                                    AppendTable(document, rigo.Descrizione, FontStyles.Normal, FontWeights.Normal, TextAlignment.Justify, 14, colonne, larghezza);
                                }
                            }
                            else
                            {
                                foreach (Rigo rigo in allegato.Righe) AppendText(document, rigo.Descrizione, FontStyles.Normal, FontWeights.Normal, TextAlignment.Justify, 14);
                            }
                        }
                    }
                }
            }
            MemoryStream ms = new MemoryStream();
            Package package = Package.Open(ms, FileMode.Create, FileAccess.ReadWrite);
            string Packageuri = "pack://temp.xps";
            Uri uri = new Uri(Packageuri);
            // The XPS package is registered in PackageStore under a fixed pack URI so the
            // XpsDocument can resolve its parts. A later call removes and replaces the package
            // registered by an earlier one.
            if (PackageStore.GetPackage(uri) != null) PackageStore.RemovePackage(uri);
            PackageStore.AddPackage(uri, package);
            XpsDocument xpsDoc = new XpsDocument(package, CompressionOption.NotCompressed);
            xpsDoc.Uri = uri;
            System.Windows.Xps.XpsDocumentWriter xpsWriter = XpsDocument.CreateXpsDocumentWriter(xpsDoc);
            var paginator = ((IDocumentPaginatorSource)document).DocumentPaginator;
            // Writing through the flow document's paginator splits it into fixed 816x1056 pages
            // with the 50-unit padding set above.
            xpsWriter.Write(paginator);
            ms.Flush();
            // The writing document is closed and a second XpsDocument is opened on the same
            // package for reading. The package stays open and registered so the returned sequence
            // can still load its pages.
            xpsDoc.Close();
            var doc = new XpsDocument(package);
            doc.Uri = uri;
            var fixedDoc = doc.GetFixedDocumentSequence();
            return fixedDoc;
        }

        /// <summary>
        /// Splits the text on CR and LF separately, so "a;b\r\nc" gives three rows, the middle one
        /// a single empty cell. Each line is then split on semicolons into cells, so
        /// "1;x;desc;y;more" fills one row of five cells.
        /// </summary>
        private static void AppendTable(FlowDocument documento, string testo, FontStyle stile, FontWeight weight, TextAlignment allineamento, double size, int colonne, int[] larghezzacolonne)
        {
            Table table = new Table();
            // The width array must have at least colonne entries, or indexing throws.
            for (int i = 0; i < colonne; i++) table.Columns.Add(new TableColumn { Width = new GridLength(larghezzacolonne[i]) });
            var Group = new TableRowGroup();
            char[] delimiterChars = { '\r', '\n' };
            string[] vettore = testo.Split(delimiterChars);
            for (int i = 0; i < vettore.Count(); i++)
            {
                var riga = new TableRow();
                riga.FontFamily = new FontFamily("Arial");
                riga.FontStyle = stile;
                riga.FontSize = size;
                riga.FontWeight = weight;
                string[] vettorecolonne = vettore[i].Split(';');
                for (int k = 0; k < vettorecolonne.Count(); k++) riga.Cells.Add(new TableCell(new Paragraph(new Run(vettorecolonne[k]))));
                Group.Rows.Add(riga);
            }
            table.RowGroups.Add(Group);
            documento.Blocks.Add(table);
        }

        /// <summary>
        /// Each call adds one Arial paragraph. Callers pass an empty string to produce a blank
        /// spacer line.
        /// </summary>
        private static void AppendText(FlowDocument documento, string testo, FontStyle stile, FontWeight weight, TextAlignment allineamento, double size)
        {
            Block block = new Paragraph(new Run(testo));
            block.FontFamily = new FontFamily("Arial");
            block.FontSize = size;
            block.FontWeight = weight;
            block.TextAlignment = allineamento;
            block.LineHeight = 1;
            documento.Blocks.Add(block);
        }

        /// <summary>
        /// True when another terminal of this license has an access row with a non-empty user.
        /// Terminal Ids are compared case-insensitively, and unlike GetVersione there is no debug
        /// override of the license.
        /// </summary>
        public static bool VerificaPresenzaUtenti()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            bool result = false;
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                if (db.accessi.Where(z => z.LicenzaUso == LicenzaUso && z.Utente != "" && z.Id.ToUpper()!= InfoGlobali.NomeTerminale.ToUpper()).Count() > 0) result = true;
            }
            return result;
        }

        /// <summary>
        /// Records a license-wide program version once. If the row already exists it returns true
        /// without saving or calling the service.
        /// </summary>
        public static bool AggiornaRelease(string versione)
        {
            bool result;
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                releaseprg prgdir = db.releaseprg.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && x.Versione.Trim() == versione && string.IsNullOrEmpty(x.Username));
                if (prgdir == null)
                {
                    releaseprg rel = new releaseprg();
                    rel.LicenzaUso = LicenzaUso;
                    rel.Versione = versione.Trim();
                    rel.DataInstallazione = DateTime.Now;
                    db.releaseprg.Add(rel);

                    LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient service = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
                    // The web service is notified before the local save, so a failed save still
                    // leaves the registration done remotely.
                    service.RegistraAggiornamentiCliente(LicenzaUso, versione, "A");
                    result = GestioneDB.Salvadati(db);
                }
                else result = true;
            }
            return result;
        }

        /// <summary>
        /// Reads the flag from the first cliente row; First throws when the table is empty, and a
        /// null flag counts as false.
        /// </summary>
        public static bool ControlloScaricoTabelle()
        {
            bool result = false;
            using (LibreriaSystemContext context = new LibreriaSystemContext())
            {
                cliente cli = context.cliente.First();
                if (cli.swScaricoTabelle.GetValueOrDefault()) result = true;
            }
            return result;
        }

        public static void SvuotaScaricoTabelle()
        {
            using (LibreriaSystemContext context = new LibreriaSystemContext())
            {
                cliente cli = context.cliente.First();
                // The flag is cleared to null rather than false, which ControlloScaricoTabelle
                // also reads as false.
                cli.swScaricoTabelle = null;
                context.SaveChanges();
            }
        }

        /// <summary>
        /// Runs the whole script as one command inside a single transaction on the current
        /// database. It returns false only when SQL Server reports an error.
        /// </summary>
        public static bool AggiornaFileSQL(string query)
        {
            bool result = true;
            string connectionstring = "Data Source=" + InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL + ";" +
                                                        "Initial Catalog=ZENRELOR_" + InfoGlobali.DatabaseCorrente + ";" +
                                                        "User ID=zenrelor;" +
                                                        "Password=<password>;" +
                                                        "Trusted_Connection=False;";

            SqlConnection conn = new SqlConnection(connectionstring);
            conn.Open();
            SqlTransaction transaction = conn.BeginTransaction();
            try
            {
                string sql = string.Empty;
                sql = query;
                // Scripts name the target database ZENRELOR_DB, and that name is replaced with the
                // current one.
                sql = sql.Replace("ZENRELOR_DB", "ZENRELOR_" + InfoGlobali.DatabaseCorrente);
                sql = Regex.Replace(sql, @"([/*][*]).*([*][/])", "");
                // Runs of two or more whitespace characters, line breaks included, collapse to one
                // space, so the script is sent as a single line.
                sql = Regex.Replace(sql, @"\s{2,}", " ");
                SqlCommand command = new SqlCommand(sql, conn, transaction);
                // Allows the script up to 600 seconds before the command times out.
                command.CommandTimeout = 600;
                command.ExecuteNonQuery();
                transaction.Commit();
            }
            catch (SqlException err)
            {
                // Only SqlException is caught: the message is shown, the transaction is rolled
                // back and false is returned; other exceptions propagate with the connection still
                // open.
                System.Windows.MessageBox.Show(err.Message.ToString(), InfoGlobali.TitoloMessaggio);
                result = false;
                transaction.Rollback();
            }
            conn.Close();
            return result;
        }

        /// <summary>
        /// Returns the first type whose full name contains classe as a substring, provided it has a
        /// public method whose name matches metodo ignoring case; otherwise it returns null.
        /// </summary>
        public static Type EsisteMetodo(string percorso, string classe, string metodo)
        {
            Assembly assemblyini = Assembly.LoadFrom(percorso);
            var currentDomain = AppDomain.CurrentDomain;
            currentDomain.Load(assemblyini.GetName());

            Type tipoConMetodo = null;
            foreach (Type tipo in assemblyini.GetTypes())
            {
                if (tipo.FullName.Contains(classe))
                {
                    tipoConMetodo = tipo;
                    break;
                }
            }

            if (tipoConMetodo != null)
            {
                bool trovato = false;
                foreach (MethodInfo methodini in tipoConMetodo.GetMethods())
                {
                    // The loop keeps going after a match; the flag only records whether any method
                    // name matched.
                    if (methodini.Name.ToLower() == metodo.ToLower()) trovato = true;
                }
                if (!trovato) tipoConMetodo = null;
            }

            return tipoConMetodo;
        }

        /// <summary>
        /// Restores ZENRELOR_Files. Outside cloud mode, or inside a terminal server session, it
        /// downloads and restores the backup locally through SMO; otherwise a web service performs
        /// the restore remotely.
        /// </summary>
        public static void EseguiRecuperoTabelle()
        {
            string nomedatabase = "ZENRELOR_Files";
            if (InfoGlobali.swCloud == false || SystemInformation.TerminalServerSession)
            {
                string _databaseMaster = null;
                string _pathBackUpDevice = InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa;
                string pathTemp = @"\\" + _pathBackUpDevice + @"\" + @"DNRCOPIETEMP";
                if (!System.IO.Directory.Exists(pathTemp)) System.IO.Directory.CreateDirectory(pathTemp);
                string _filenameBackup = @"\\" + _pathBackUpDevice + @"\" + @"DNRCOPIETEMP\9999" + nomedatabase + ".bak";
                // A leftover backup from an earlier run is deleted first, so the restore can only
                // read the file extracted below.
                if (System.IO.File.Exists(_filenameBackup)) System.IO.File.Delete(_filenameBackup);
                GestioneFtp fl = new GestioneFtp();
                string estensione = "zbk";
                // License 884 downloads a .zip over HTTP; every other license downloads a .zbk
                // over FTP.
                if (InfoGlobali.LicenzaUso == "884") estensione = "zip";
                bool scaricato = false;
                if (estensione == "zbk") scaricato = fl.ScaricoFtp("copiews", "9999" + nomedatabase + "." + estensione);
                if (estensione == "zip") scaricato = fl.ScaricoHttp("copiews", "9999" + nomedatabase + "." + estensione); 
                // A failed download ends the method silently, without a message.
                if (!scaricato) return;
                string file = @"\\" + _pathBackUpDevice + @"\DNRCOPIETEMP\9999ZENRELOR_Files." + estensione;
                string cartella = @"\\" + _pathBackUpDevice + @"\DNRCOPIETEMP";
                // The downloaded archive is extracted into the temporary folder, where the restore
                // expects the .bak file, and the archive is then deleted.
                Zip.UnZipFiles(file, cartella, "", false);
                System.IO.File.Delete(file);
                _databaseMaster = _filenameBackup;

                Microsoft.SqlServer.Management.Smo.Restore _restoreDatabase = new Microsoft.SqlServer.Management.Smo.Restore();
                Microsoft.SqlServer.Management.Smo.BackupDeviceItem _deviceDatabaseMaster = new Microsoft.SqlServer.Management.Smo.BackupDeviceItem(_databaseMaster, Microsoft.SqlServer.Management.Smo.DeviceType.File);
                _restoreDatabase.Devices.Add(_deviceDatabaseMaster);
                _restoreDatabase.Database = nomedatabase;
                string stringainizializzazioneSQL = InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeIstanzaSQL;
                Microsoft.SqlServer.Management.Common.ServerConnection _serverConnessione = new Microsoft.SqlServer.Management.Common.ServerConnection(stringainizializzazioneSQL, "zenrelor", "<password>");
                Microsoft.SqlServer.Management.Smo.Server _serverSmo = new Microsoft.SqlServer.Management.Smo.Server(_serverConnessione);

                // An existing database is overwritten. When the database does not exist yet, its
                // logical files are relocated into the DATA folder of the share and
                // ReplaceDatabase is turned off.
                _restoreDatabase.ReplaceDatabase = true;
                _restoreDatabase.Action = Microsoft.SqlServer.Management.Smo.RestoreActionType.Database;
                Microsoft.SqlServer.Management.Smo.Database _databaseDaRipristinare = _serverSmo.Databases[nomedatabase];

                if (_databaseDaRipristinare == null)
                {
                    string pathdati = @"\\" + _pathBackUpDevice + @"\DATA";
                    string mdfPathName = pathdati + @"\" + nomedatabase + ".mdf";
                    string ldfPathName = pathdati + @"\" + nomedatabase + "_Log.ldf";
                    _restoreDatabase.RelocateFiles.Add(new Microsoft.SqlServer.Management.Smo.RelocateFile("ZENRELOR_Files", mdfPathName));
                    _restoreDatabase.RelocateFiles.Add(new Microsoft.SqlServer.Management.Smo.RelocateFile("ZENRELOR_Files_log", ldfPathName));
                    _restoreDatabase.ReplaceDatabase = false;
                }
                _restoreDatabase.PercentCompleteNotification = 5;

                try
                {
                    // Open connections to the database are killed before the restore. On any error
                    // the message is shown and the method returns with the .bak file still in
                    // place.
                    _serverSmo.KillAllProcesses(nomedatabase);
                    _restoreDatabase.Wait();
                    _restoreDatabase.SqlRestore(_serverSmo);
                }
                catch (Exception err)
                {
                    System.Windows.MessageBox.Show((err.InnerException ?? err).ToString());
                    return;
                }
                System.IO.File.Delete(_filenameBackup);
                _databaseDaRipristinare = _serverSmo.Databases[nomedatabase];
                // The database is reloaded from the server and set online after a successful
                // restore; errors from the final Refresh are ignored.
                _databaseDaRipristinare.SetOnline();
                try
                {
                    _serverSmo.Refresh();
                }
                catch (Exception)
                {

                }

            }
            else
            {
                LibreriaWS.WSCloud.WSCloudSoapClient service = LibreriaWS.EndPoints.CreaIstanzaWSCloud();
                // A false result from the remote restore is reported with an error message box.
                if (!service.EseguiRipristino(nomedatabase, InfoGlobali.LicenzaUso, nomedatabase))
                {
                    System.Windows.MessageBox.Show("Errore nell'effettuazione del ripristino remoto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }
        }
    }
}
