/*
 * Runs the external UniEmens validator on one file and shows its result. EseguiControllo clears
 * the Temp subfolders and starts a BackgroundWorker. ControllaFile then works off the UI thread:
 * it clears the working folders, writes the valida.xml request, copies the file in and waits for
 * the validator to exit. It also reads the positions CSV into the model, sorts the output files
 * and deserializes the _Output file into esito. FineControllo then runs on the UI thread and turns
 * esito and the output XML into the model's error list, a success message or a browser view of the
 * errors. Forzatura re-runs the check with the forcible outcomes saved in erroriforzabili.
 */
using ControlliTelematici.Model;
using ControlliTelematici.VVModel;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Shapes;
using System.Xml.Linq;
using System.Xml.Serialization;

namespace ControlliTelematici
{
    /// <summary>
    /// Logica di interazione per WPFControlloUniemens.xaml
    /// </summary>
    public partial class WPFControlloUniemens : System.Windows.Window
    {
        /// <summary>
        /// Validator process of the latest run; killProcess checks whether it still exists and may
        /// kill it.
        /// </summary>
        private Process process;
        private string filerichiesta;
        /// <summary>
        /// Path of the validator's output XML; ControllaFile sets it, and both ControllaFile and
        /// FineControllo read it.
        /// </summary>
        private string filelog;
        private ControlliTelematiciVVM model;
        private string filedacontrollare;
        private WPFDIalogDelete dlgdelete = new WPFDIalogDelete();
        /// <summary>
        /// Result deserialized at the end of ControllaFile and read by FineControllo; when it is
        /// null, FineControllo skips the results.
        /// </summary>
        private UniEMensIndivAutoInterface esito = null;
        /// <summary>
        /// True for a trial run: the request uses Prova mode, the success message differs, and
        /// closing the window deletes the checked file.
        /// </summary>
        private bool swcontrolldiprova = false;
        /// <summary>
        /// Outcomes whose RC is ErroriForzabili, kept from the last completion and sent back as
        /// overrides by the next forced run.
        /// </summary>
        private ObservableCollection<UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazione> erroriforzabili;

        public WPFControlloUniemens(ControlliTelematiciVVM model)
        {

            // The model is shared, so an override flag left by an earlier window is cleared here;
            // otherwise the first run would iterate erroriforzabili while it is still null.
            model.swForzabileUniemens = false;
            InitializeComponent();
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
            this.model = model;
            DataContext = model;
            filerichiesta = string.Empty;

            Unloaded += WPFControlloUniemens_Unloaded;
        }

        private void WPFControlloUniemens_Unloaded(object sender, RoutedEventArgs e)
        {
            browserEsito.Dispose();
        }

        /// <summary>
        /// Precondition: nomefile is a full file path, and its folder hosts Temp, Controllati,
        /// Esito and the per-terminal working folder. The call returns as soon as the worker
        /// starts, and the results arrive in FineControllo.
        /// </summary>
        public void EseguiControllo(string nomefile, bool swcontrolldiprova)
        {
            filedacontrollare = nomefile;

            Show();
            // The wait cursor stays until FineControllo sets it back to the arrow.
            Mouse.OverrideCursor = Cursors.Wait;
            // A fresh dialog is shown only while the Temp subfolders are being deleted, and is
            // then closed.
            dlgdelete = new WPFDIalogDelete();
            dlgdelete.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;
            dlgdelete.Show();
            FileInfo file = new FileInfo(filedacontrollare);
            // Example: for C:\Dati\F1.XML this is C:\Dati\Temp, the same folder ControllaFile
            // hands to the validator as its temporary path.
            string pathtemp = file.Directory?.ToString() + "\\Temp";
            if (!Directory.Exists(pathtemp))
                Directory.CreateDirectory(pathtemp);
            // Only subfolders are removed, because the validator leaves bridator working data in
            // folders under Temp, and those folders are later searched for the positions CSV.
            var dirs = Directory.GetDirectories(pathtemp);
            foreach (var dir in dirs)
            {
                Directory.Delete(dir, true);
            }
            dlgdelete.Close();
            // The flag is stored before the worker starts, since ControllaFile builds the request's
            // mode from it.
            this.swcontrolldiprova = swcontrolldiprova;
            // RunWorkerCompleted is raised on the UI thread that started the worker, so
            // FineControllo can update the window and the cursor.
            BackgroundWorker bg = new BackgroundWorker();
            bg.DoWork += ControllaFile;
            bg.RunWorkerCompleted += FineControllo;
            bg.RunWorkerAsync();

        }

        /// <summary>
        /// Runs on the UI thread after ControllaFile. With no result, or a result lacking messages
        /// or outcomes, it only calls killProcess and leaves the model's previous list in place.
        /// Otherwise it rebuilds EsitoControlli from three sources: validation errors in the output
        /// XML, and the ex-INPDAP registry errors and extended-check errors of the first outcome.
        /// It then flags any forcible outcomes.
        /// </summary>
        private void FineControllo(object? sender, RunWorkerCompletedEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Arrow;
            if (esito == null || esito.AreaMessaggi == null || esito.EsitiElaborazione == null)
            {
                killProcess();
                return;
            }
            // A new collection replaces the old one, so errors from a previous run are not kept;
            // InfoControlli, by contrast, is appended to.
            model.EsitoControlli = new ObservableCollection<ErroriUniemens>();
            esito.AreaMessaggi.ToList().ForEach(x => {
                model.InfoControlli = model.InfoControlli + x.Testo + Environment.NewLine;
            });
            // filelog is the _Output file found by ControllaFile; the ErroriValidazione block is
            // read from it as raw XML rather than from esito.
            XDocument xml = XDocument.Load(filelog);
            var errorivalidazione = XMLHelper.getDescendants(xml, "ErroriValidazione").FirstOrDefault();
            // An ErroriValidazione block sets swErroriUniemens; without one, swControlloDistinta
            // is set instead.
            if (errorivalidazione != null)
            {

                model.swErroriUniemens = true;
                foreach (XElement element in XMLHelper.getDescendants(errorivalidazione, "Errore"))
                {
                    Errore errore = new Errore();
                    errore.Msg = new ControlliTelematici.Model.ErroreMsg();
                    // The context has the shape "AnnoMeseDenuncia : A CFAzienda : B Matricola : M
                    // CFLavoratore : L", built from the four attributes of the Errore element. The
                    // element's text becomes the message, and the severity is fixed at "1".
                    var precontesto = new StringBuilder("AnnoMeseDenuncia : ");
                    precontesto.Append(XMLHelper.GetAttributeValue(element, "AnnoMeseDenuncia").ToString());
                    precontesto.Append(" CFAzienda : ");
                    precontesto.Append(XMLHelper.GetAttributeValue(element, "CFAzienda").ToString());
                    precontesto.Append(" Matricola : ");
                    precontesto.Append(XMLHelper.GetAttributeValue(element, "Matricola").ToString());
                    precontesto.Append(" CFLavoratore : ");
                    precontesto.Append(XMLHelper.GetAttributeValue(element, "CFLavoratore").ToString());


                    errore.contesto = precontesto.ToString();
                    errore.Msg.Value = element.Value;
                    errore.gravita = "1";
                    model.EsitoControlli.Add(new ErroriUniemens(errore));
                }
            }
            else
                model.swControlloDistinta = true;
            // Only the first outcome is read here; each of its ex-INPDAP registry errors becomes
            // an entry whose header is the error's reason.
            foreach (var erroreExinpdap in esito.EsitiElaborazione.First().ErroriVerificaAnagraficaExINPDAP)
            {
                model.EsitoControlli.Add(new ErroriUniemens()
                {
                    Testa = erroreExinpdap.MotivoErrore
                });
            }
            // Each extended-check error of the first outcome is wrapped as an entry when its
            // Errore array is present.
            if (esito.EsitiElaborazione != null)
                if(esito.EsitiElaborazione.First() != null)
                    if (esito.EsitiElaborazione.First().EsitoControlliEstesi.Errore != null)
                    {
                        esito.EsitiElaborazione.First().EsitoControlliEstesi.Errore.ToList().ForEach(x => model.EsitoControlli.Add(new ErroriUniemens(x)));
                    }
            if (esito.EsitiElaborazione != null)
            {
                // When any outcome has RC ErroriForzabili, every such outcome is kept in
                // erroriforzabili and swForzabileUniemens is raised; Forzatura's re-run then reads
                // both to send overrides.
                var esiti = esito.EsitiElaborazione.FirstOrDefault(x => x.RC == ValoriEsitoElaborazione.ErroriForzabili);
                if (esiti != null)
                {
                    model.swForzabileUniemens = true;
                    erroriforzabili = new ObservableCollection<UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazione>(esito.EsitiElaborazione.Where(x => x.RC == ValoriEsitoElaborazione.ErroriForzabili));
                }
                    

            }
            // An empty list means no error came from any source; the message shown differs only by
            // trial mode.
            if (model.EsitoControlli.Count == 0)
            {
                if (!swcontrolldiprova)
                {
                    MessageBox.Show("Il file è corretto e pronto per l'invio");
                }
                else
                    MessageBox.Show("Nessun errore rilevato dal controllo UNIEMENS");

            }
            else
            {
                FileInfo file = new FileInfo(filedacontrollare);
                // The error PDF is looked up in the esito subfolder of the validator output, which
                // ControllaFile creates. Example: F1.XML gives F1_Errori.pdf. Replace is
                // case-sensitive, so only an upper-case .XML extension is changed.
                string pathesito = file.Directory?.ToString() + "\\"+InfoGlobali.NomeTerminale +"\\Controllati\\Esito\\";
                string nomefile = file.Name.Replace(".XML", "_Errori.pdf");
                // The PDF is copied to the system temp folder, overwriting any earlier copy, and
                // the browser then shows that copy.
                string pathtemp = System.IO.Path.GetTempPath()+nomefile;
                if (File.Exists(pathesito + nomefile))
                {
                    File.Copy(pathesito + nomefile, pathtemp,true);
                }
                else
                {
                    // Without a PDF, a text file holding each error's Testa and Corpo lines is
                    // written instead. Replace swaps every "pdf" in the path, so ...\F1_Errori.pdf
                    // becomes ...\F1_Errori.txt.
                    pathtemp = pathtemp.Replace("pdf", "txt");
                    using (StreamWriter writer = new StreamWriter(pathtemp))
                    {

                        foreach (var x in model.EsitoControlli)
                        {
                            writer.WriteLine(x.Testa);
                            writer.WriteLine(x.Corpo);
                        };
                        writer.Flush();

                        writer.Close();
                    }
                }
                browserEsito.Navigate(pathtemp);

            }
            // Called without force, so a running validator is only checked, not killed.
            killProcess();

        }
        /// <summary>
        /// Runs on the worker thread. The working folders sit under the file's folder plus
        /// NomeTerminale: for C:\Dati\F1.XML and terminal T1, input goes to C:\Dati\T1\, output to
        /// C:\Dati\T1\Controllati and logs to C:\Dati\T1\Logs. Files a previous run left in these
        /// folders are deleted first; subfolders are kept.
        /// </summary>
        private async void ControllaFile(object? sender, DoWorkEventArgs e)
        {
            FileInfo file = new FileInfo(filedacontrollare);
            // File name without its extension, e.g. F1 for F1.XML; it names the moved summary HTML
            // and the .UniEM file.
            var nomefile = file.Name.Replace(file.Extension, "");
            string pathtemp = file.Directory?.ToString() + "\\"+InfoGlobali.NomeTerminale + "\\";
            string pathtempctr = pathtemp + "Controllati";
            string pathesito = pathtemp + "Esito";
            string pathlog = pathtemp + "Logs";
            string pathctresito = pathtempctr+ "\\esito";
            if (!Directory.Exists(pathtemp))
                Directory.CreateDirectory(pathtemp);
            if (!Directory.Exists(pathtempctr))
                Directory.CreateDirectory(pathtempctr);
            if (!Directory.Exists(pathlog))
                Directory.CreateDirectory(pathlog);
            if (!Directory.Exists(pathesito))
                Directory.CreateDirectory(pathesito);
            if (!Directory.Exists(pathctresito))
                Directory.CreateDirectory(pathctresito);

            foreach (var itemtemp in Directory.GetFiles(pathtemp))
            {
                File.Delete(itemtemp);
            }
            foreach (var itemtempctr in Directory.GetFiles(pathtempctr))
            {
                File.Delete(itemtempctr);
            }
            foreach (var itemtemplog in Directory.GetFiles(pathlog))
            {
                File.Delete(itemtemplog);
            }
            foreach (var itemesito in Directory.GetFiles(pathctresito))
            {
                File.Delete(itemesito);
            }
            // Default log path; it is replaced by the _Output file found after the validator
            // exits.
            filelog = pathlog + "\\valida_Output.xml";
            if (Directory.Exists(pathlog))
            {
                var fileslog = Directory.GetFiles(pathlog);
                foreach (var filelog in fileslog)
                {
                    File.Delete(filelog);
                }
            }

            var xml = new UniEMensIndivAutoInterface();
            xml.Ambiente = new UniEMensIndivAutoInterfaceAmbiente();
            xml.FileDaElaborare = new UniEMensIndivAutoInterfaceFileDaElaborare();
            // A trial run asks the validator for Prova mode, and a normal run asks for Esecuzione.
            if (!swcontrolldiprova)
                xml.FileDaElaborare.Modalita = ModalitaEsecuzione.Esecuzione;
            else
                xml.FileDaElaborare.Modalita = ModalitaEsecuzione.Prova;

            // Final folders outside the terminal folder: Controllati receives the .UniEM file, and
            // Esito receives the summary HTML that VisualizzaDistinta and OnClosing use.
            string pathcontrollati = file.Directory?.ToString() + "\\Controllati";
            if (!Directory.Exists(pathcontrollati))
                Directory.CreateDirectory(pathcontrollati);

            // The temp path matches the Temp folder whose subfolders EseguiControllo deleted; the
            // positions CSV is searched for there later.
            xml.Ambiente.PercorsoFileTemporanei = file.Directory?.ToString()+"\\Temp";
            string diresito = file.Directory?.ToString() + "\\Esito";
            if (!Directory.Exists(diresito))
                Directory.CreateDirectory(diresito);
            // The validator reads its input from the terminal folder, writes results to its
            // Controllati subfolder and writes logs to Logs.
            xml.Ambiente.PercorsoOutput = pathtempctr;
            xml.Ambiente.PercorsoFileLog = pathlog;
            xml.Ambiente.NomeFileLog = "LogUniemensInd";
            xml.FileDaElaborare.Percorso = pathtemp;
            // On a forced re-run each forcible outcome is returned with bridator file name, controls
            // version and extended-check interval and errors, as the validator expects for
            // overrides.
            if (model.swForzabileUniemens)
            {
                List<UniEMensIndivAutoInterfaceForzatura> forzature = new List<UniEMensIndivAutoInterfaceForzatura>();
                foreach(var forzabile in erroriforzabili)
                {
                    forzature.Add(new UniEMensIndivAutoInterfaceForzatura()
                    {
                        NomeFile = forzabile.NomeFile,
                        VersCtrlPrimaEsecuzione = forzabile.VersCtrl,
                        EsitoControlliEstesi = new UniEMensIndivAutoInterfaceForzaturaEsitoControlliEstesi()
                        {
                            Inizio = forzabile.EsitoControlliEstesi.Inizio,
                            Fine = forzabile.EsitoControlliEstesi.Fine,
                            Errore = forzabile.EsitoControlliEstesi.Errore
                        }
                    });
                }
                xml.ForzaturaElaborazioni = forzature.ToArray();
            }
            // The flag is cleared right after use, so the next run sends no overrides unless
            // FineControllo raises it again.
            model.swForzabileUniemens = false;
            // The same serializer later deserializes the _Output file, which assumes the output
            // has the request's root type.
            XmlSerializer serializer = new XmlSerializer(typeof(UniEMensIndivAutoInterface));
            filerichiesta = pathtemp + "valida.xml";
            StreamWriter writer = new StreamWriter(filerichiesta);
            serializer.Serialize(writer, xml);
            writer.Flush();
            writer.Close();
            Varie.RiposizionaDirectory();
            // The validator runs from a versioned folder under .\Eseguibili, chosen by
            // InfoGlobali.VersioneUniemens; in debug mode the same layout is used on the
            // NomeServer debug share.
            process = new Process();
            process.StartInfo.WorkingDirectory = Varie.CartellaControlloUniemens(".\\Eseguibili");
            process.StartInfo.FileName = ".\\Eseguibili\\inps-controlli-uniemens-auto" + InfoGlobali.VersioneUniemens + "\\INPS.ValidatoreAuto";
            if (InfoGlobali.ModalitaDebug)
            {
                process.StartInfo.WorkingDirectory = Varie.CartellaControlloUniemens("\\\\" + InfoGlobali.NomeServer + "\\debug");
                process.StartInfo.FileName = "\\\\" + InfoGlobali.NomeServer + "\\debug\\inps-controlli-uniemens-auto" + InfoGlobali.VersioneUniemens + "\\INPS.ValidatoreAuto";
            }


            process.StartInfo.UseShellExecute = false;
            // The arguments are interface --file followed by the quoted request path.
            process.StartInfo.Arguments = " interface --file \"" + filerichiesta + "\"";
            process.StartInfo.CreateNoWindow = false;
            // The file is copied into the input folder. FileInfo.CopyTo does not overwrite, so the
            // earlier cleanup of that folder keeps this copy from failing.
            pathtemp += file.Name;
            file.CopyTo(pathtemp);
            process.Start();
            bool controlloterminato = false;
            model.InfoControlli = "Attesa controllo ";
            if(swcontrolldiprova)
                model.InfoControlli += "di prova ";
            model.InfoControlli += "del file " + filedacontrollare + "...";
            // Polling every 100 ms blocks only the worker thread, and it waits until the validator
            // exits whatever its exit code.
            while (!process.HasExited)
            {
                Thread.Sleep(100);
            }
            // Success is judged only by a file whose name contains _Output in the output folder;
            // the first match becomes filelog.
            var files = Directory.GetFiles(pathtempctr);
            foreach (var filexml in files)
            {
                if (filexml.Contains("_Output"))
                {
                    filelog = filexml;
                    controlloterminato = true;
                    break;
                }
            }

            // Without output the run ends here, and esito keeps whatever it held before.
            if (!controlloterminato)
            {
                model.InfoControlli = "Controllo UniEmens non riuscito interrotto dall'utente";
                return;
            }
            // The positions CSV sits two levels down: in the first Temp subfolder whose name
            // contains a hyphen, then in that folder's first subfolder with a hyphen in its name.
            var dirtempuni= Directory.GetDirectories(file.Directory?.ToString()+"\\Temp").FirstOrDefault(x => x.Contains("-"));
            
            if(!string.IsNullOrEmpty(dirtempuni) )
            {
                var dirtempsubs = Directory.GetDirectories(dirtempuni);
                string dircsc = string.Empty;
                foreach(var item in dirtempsubs)
                {
                    DirectoryInfo directoryInfo= new DirectoryInfo(item);
                    if (directoryInfo.Name.Contains("-"))
                    {
                        dircsc = directoryInfo.FullName;
                        break;
                    }
                }
                if (!string.IsNullOrEmpty(dircsc))
                {
                    FileInfo filecsc = new FileInfo(dircsc + "\\CCPosContributive.csv");
                    if(filecsc.Exists)
                    {
                        StreamReader readerctr = new StreamReader(filecsc.FullName);
                        string content = readerctr.ReadToEnd();
                        readerctr.Close();
                        // The first line is a header, and comparing by value skips any line equal
                        // to it. Every other non-empty line needs at least four ';'-separated
                        // fields; fields 0, 2 and 3 go to AggiornaCaratteristiche, so "a;b;c;d"
                        // passes a, c and d.
                        var lines = content.Split(new string[] { Environment.NewLine }, StringSplitOptions.None);
                        foreach (var line in lines)
                        {
                            if (line == lines.First())
                                continue;
                            if (line.Length > 0)
                            {
                                var data = line.Split(';');
                                model.AggiornaCaratteristiche(data[0], data[2], data[3]);
                            }
                        }
                    }
                }
            }
            FileInfo f = new FileInfo(filedacontrollare);
            // Output files are sorted here. The Distinta HTML and the .UniEM file are moved to the
            // final folders, replacing older copies. Other HTML files, .txt, .csv and .gif files,
            // and any name containing Ricevuta are deleted. No extension rule matches .xml, so the
            // output XML stays for the deserialization below and for FineControllo.
            foreach (string filename in Directory.GetFiles(pathtempctr))
            {
                FileInfo filetemp = new FileInfo(filename);
                if (filetemp.Extension == ".html")
                {
                    if (filetemp.Name.Contains("Distinta"))
                    {
                        var precdistinta = diresito + "\\" + nomefile + ".html";

                        if (File.Exists(precdistinta))
                            File.Delete(precdistinta);
                        filetemp.MoveTo(precdistinta);
                    }
                    else
                        filetemp.Delete();

                }
                if(filetemp.Extension == ".txt")
                    filetemp.Delete();
                if (filetemp.Extension == ".csv")
                    filetemp.Delete();
                if (filename.Contains("Ricevuta"))
                    filetemp.Delete();
                if(filetemp.Extension == ".UniEM")
                {
                    var precuoniem = pathcontrollati + "\\" + nomefile + ".UniEM";
                    if (!Directory.Exists(pathcontrollati))
                        Directory.CreateDirectory(pathcontrollati);
                    if(File.Exists(precuoniem))
                        File.Delete(precuoniem);
                    filetemp.MoveTo(precuoniem);
                }
                if (filetemp.Extension==".gif")
                {
                    
                    filetemp.Delete();
                }

            }
            // This line is reached only after output was found, so the summary flag is set whether
            // or not errors follow.
            model.swControlloDistinta = true;
            // esito is filled last, just before the worker completes and FineControllo reads it.
            esito = new UniEMensIndivAutoInterface();
            StreamReader reader = new StreamReader(filelog);
            esito = serializer.Deserialize(reader) as UniEMensIndivAutoInterface;
            reader.Close();
        }
        

        /// <summary>
        /// Prints the page shown in browserEsito by running window.print() through execScript.
        /// </summary>
        private void StampaEsito(object sender, RoutedEventArgs e)
        {
            browserEsito.InvokeScript("execScript", new Object[] { "window.print();", "JavaScript" });
        }

        private void Chiudi(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Opens the summary HTML that ControllaFile moved to the Esito folder, using the system's
        /// default handler for .html.
        /// </summary>
        private void VisualizzaDistinta(object sender, RoutedEventArgs e)
        {
            FileInfo f = new FileInfo(filedacontrollare);
            Process.Start(new ProcessStartInfo(f.Directory?.ToString() + "\\Esito\\" + f.Name.Replace(f.Extension, "") + ".html") { UseShellExecute = true });
        }

        /// <summary>
        /// Closing always kills a running validator. For a trial run it also deletes the checked
        /// file and bridator archived summary, so they do not look ready to send.
        /// </summary>
        protected override void OnClosing(CancelEventArgs e)
        {
            base.OnClosing(e);
            killProcess(true);
            if (swcontrolldiprova)
            {
                FileInfo file = new FileInfo(filedacontrollare);
                if (file.Exists)
                    file.Delete();
                // This is the same path ControllaFile moved the summary HTML to.
                string pathesito = file.Directory?.ToString() + "\\Esito\\" + file.Name.Replace(file.Extension, "") + ".html";
                if (File.Exists(pathesito))
                    File.Delete(pathesito);
            }
        }
        private void killProcess()
        {
            killProcess(false);
        }
        /// <summary>
        /// Kills only when swforza is true, and only if a process with the stored Id still exists;
        /// GetProcessById throws ArgumentException when none does. Clearing esito first makes a
        /// completion that finds no new output return early in FineControllo. Any other exception
        /// is ignored.
        /// </summary>
        private void killProcess( bool swforza)
        {
            try
            {
                if (process != null)
                {
                    bool swstop = true;
                    try
                    {
                        Process.GetProcessById(process.Id);
                    }
                    catch (ArgumentException)
                    {
                        // Process with an Id is not running.
                        swstop = false;
                    }

                    if (swstop)
                    {
                        if (swforza)
                        {
                            esito = null;
                            process.Kill();

                        }
                    }
                }
            }
            catch(Exception)
            { 
                // possibile eccezione se il processo è morto
            }
           
        }

        /// <summary>
        /// Re-runs the same file in execution mode. FineControllo left swForzabileUniemens set, so
        /// ControllaFile sends the saved forcible outcomes as overrides. EsitoControlli is cleared
        /// right after the worker starts; FineControllo, raised on the UI thread after this handler
        /// returns, fills a new one.
        /// </summary>
        private void Forzatura(object sender, RoutedEventArgs e)
        {
            EseguiControllo(filedacontrollare, false);
            model.EsitoControlli = null;   
        }
    }
}
