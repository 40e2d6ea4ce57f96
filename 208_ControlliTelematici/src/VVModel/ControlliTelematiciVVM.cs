using ControlliTelematici.DataAccess;
using ControlliTelematici.Model;
using Libreria;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Windows;
using System.Windows.Controls;

namespace ControlliTelematici.VVModel
{
    /// <summary>
    /// View model of the telematic checks: the check programs, the files found in their folders on
    /// the shared server, and the outcome of the last check (Entratel programs or the Uniemens
    /// validator).
    /// </summary>
    public class ControlliTelematiciVVM : INotifyPropertyChanged
    {
        private ControlliTelematiciProvider provider;
        private ObservableCollection<Model.ControlliTelematici> listacontrolli;
        private Model.ControlliTelematici controllocorrente;
        private ObservableCollection<DatoFile> listafiles;
        private DatoFile filecorrente;
        private int? annofiltro;
        private int? aziendafiltro;
        private ObservableCollection<ErroriUniemens> esitocontrolli;
        private string infocontrolli;
        private string fileesito;
        private bool swforzabileuniemens;
        private bool swerroriuniemens;
        private bool swcontrollodistinta;

        public event PropertyChangedEventHandler PropertyChanged;

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>Studio whose files are checked (0 when the caller names none).</summary>
        public int IdStudio { get; set; }

        public ObservableCollection<Model.ControlliTelematici> ListaControlli
        {
            get { return listacontrolli; }
            set { listacontrolli = value; OnPropertyChanged("ListaControlli"); }
        }
        public Model.ControlliTelematici ControlloCorrente
        {
            get { return controllocorrente; }
            set { controllocorrente = value; OnPropertyChanged("ControlloCorrente"); }
        }
        public ObservableCollection<DatoFile> ListaFiles
        {
            get { return listafiles; }
            set { listafiles = value; OnPropertyChanged("ListaFiles"); }
        }
        public DatoFile FileCorrente
        {
            get { return filecorrente; }
            set { filecorrente = value; OnPropertyChanged("FileCorrente"); }
        }
        public int? AnnoFiltro
        {
            get { return annofiltro; }
            set { annofiltro = value; OnPropertyChanged("AnnoFiltro"); }
        }
        public int? AziendaFiltro
        {
            get { return aziendafiltro; }
            set { aziendafiltro = value; OnPropertyChanged("AziendaFiltro"); }
        }
        public ObservableCollection<ErroriUniemens> EsitoControlli
        {
            get { return esitocontrolli; }
            set { esitocontrolli = value; OnPropertyChanged("EsitoControlli"); }
        }
        public string InfoControlli
        {
            get { return infocontrolli; }
            set { infocontrolli = value; OnPropertyChanged("InfoControlli"); }
        }
        /// <summary>Report of the last Entratel check (.wri), printed by StampaEsito.</summary>
        public string FileEsito
        {
            get { return fileesito; }
            set { fileesito = value; OnPropertyChanged("FileEsito"); }
        }
        public bool swForzabileUniemens
        {
            get { return swforzabileuniemens; }
            set { swforzabileuniemens = value; OnPropertyChanged("swForzabileUniemens"); }
        }
        public bool swErroriUniemens
        {
            get { return swerroriuniemens; }
            set { swerroriuniemens = value; OnPropertyChanged("swErroriUniemens"); }
        }
        public bool swControlloDistinta
        {
            get { return swcontrollodistinta; }
            set { swcontrollodistinta = value; OnPropertyChanged("swControlloDistinta"); }
        }

        public ControlliTelematiciVVM(ControlliTelematiciProvider provider)
        {
            this.provider = provider;
            ListaFiles = new ObservableCollection<DatoFile>();
            EsitoControlli = new ObservableCollection<ErroriUniemens>();
            AnnoFiltro = DateTime.Now.Year;
            ListaControlli = provider.GetControlli();
        }

        /// <summary>Used by the parts that only hand a file to check.</summary>
        public ControlliTelematiciVVM()
        {
            provider = new ControlliTelematiciProvider();
            EsitoControlli = new ObservableCollection<ErroriUniemens>();
        }

        public ControlliTelematiciVVM(int idstudio) : this()
        {
            IdStudio = idstudio;
        }

        /// <summary>Folder of a check program on the shared server, as Entratel.NomeFileTelematici builds it.</summary>
        public static string CartellaControllo(Model.ControlliTelematici controllo)
        {
            return @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\" + InfoGlobali.DatabaseCorrente + @"\" + controllo.Cartella;
        }

        /// <summary>
        /// Reads a file name written by Entratel.NomeFileTelematici: company(4) year(4) period(1)
        /// month(2) then the rest up to the extension. Null when the name is shorter or its numbers
        /// are not numbers.
        /// </summary>
        public static DatoFile LeggiNomeFile(string nomefilecompleto, string codicemodello, string tipo)
        {
            string nome = Path.GetFileNameWithoutExtension(nomefilecompleto);
            if (nome.Length < 11) return null;
            if (!int.TryParse(nome.Substring(0, 4), out int azienda) || !int.TryParse(nome.Substring(4, 4), out int anno) || !int.TryParse(nome.Substring(9, 2), out int mese))
                return null;
            DatoFile dato = new DatoFile();
            dato.CodiceModello = codicemodello;
            // Zeros stand for a value the name does not carry.
            dato.CodiceAzienda = azienda == 0 ? null : azienda;
            dato.Azienda = azienda == 0 ? string.Empty : azienda.ToString("0000");
            dato.Anno = anno == 0 ? null : anno;
            dato.TipoPeriodo = nome.Substring(8, 1);
            dato.Mese = mese == 0 ? null : mese;
            dato.Altro = nome.Substring(11);
            dato.Tipo = tipo;
            dato.NomeFileCompleto = nomefilecompleto;
            return dato;
        }

        /// <summary>
        /// Lists the files of the chosen check program (of all when none is chosen): the documents
        /// in its folder, the checked ones in Controllati, the outcomes in Esito and the receipts in
        /// Ricevute, filtered by year and company.
        /// </summary>
        public void FiltraFiles()
        {
            ObservableCollection<DatoFile> lista = new ObservableCollection<DatoFile>();
            IEnumerable<Model.ControlliTelematici> controlli = ControlloCorrente != null ? new[] { ControlloCorrente } : (ListaControlli ?? new ObservableCollection<Model.ControlliTelematici>()).AsEnumerable();
            foreach (Model.ControlliTelematici controllo in controlli)
                foreach (DatoFile dato in CercaFiles(CartellaControllo(controllo), controllo.Codice))
                    if ((!AnnoFiltro.HasValue || dato.Anno == AnnoFiltro) && (!AziendaFiltro.HasValue || dato.CodiceAzienda == AziendaFiltro))
                        lista.Add(dato);
            ListaFiles = new ObservableCollection<DatoFile>(lista.OrderByDescending(x => x.DataCreazione));
        }

        public static List<DatoFile> CercaFiles(string cartella, string codicemodello)
        {
            List<DatoFile> lista = new List<DatoFile>();
            foreach (var (sottocartella, tipo) in new[] { ("", "D"), ("Controllati", "C"), ("Esito", "E"), ("Ricevute", "R") })
            {
                string percorso = string.IsNullOrEmpty(sottocartella) ? cartella : Path.Combine(cartella, sottocartella);
                if (!Directory.Exists(percorso)) continue;
                foreach (string nomefile in Directory.GetFiles(percorso))
                {
                    DatoFile dato = LeggiNomeFile(nomefile, codicemodello, tipo);
                    if (dato == null) continue;
                    dato.DataCreazione = File.GetCreationTime(nomefile);
                    lista.Add(dato);
                }
            }
            return lista;
        }

        /// <summary>Menu of the selected file: check, trial check, open, delete.</summary>
        public ContextMenu CreateContextMenu()
        {
            ContextMenu menu = new ContextMenu();
            DatoFile dato = FileCorrente;
            if (dato == null) return menu;
            if (dato.Tipo == "D")
            {
                MenuItem controlla = new MenuItem { Header = "Controlla" };
                controlla.Click += (s, e) => ControllaFile(dato.CodiceModello, dato.NomeFileCompleto, dato.CodiceAzienda, dato.Anno.GetValueOrDefault(), false);
                menu.Items.Add(controlla);
                MenuItem prova = new MenuItem { Header = "Controllo di prova" };
                prova.Click += (s, e) => ControllaFile(dato.CodiceModello, dato.NomeFileCompleto, dato.CodiceAzienda, dato.Anno.GetValueOrDefault(), true);
                menu.Items.Add(prova);
            }
            MenuItem apri = new MenuItem { Header = "Visualizza" };
            apri.Click += (s, e) => Varie.ProcessStart(dato.NomeFileCompleto);
            menu.Items.Add(apri);
            MenuItem elimina = new MenuItem { Header = "Elimina" };
            elimina.Click += (s, e) =>
            {
                if (MessageBox.Show("Confermi la cancellazione del file " + dato.NomeFileCompleto + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) != MessageBoxResult.Yes)
                    return;
                File.Delete(dato.NomeFileCompleto);
                FiltraFiles();
            };
            menu.Items.Add(elimina);
            return menu;
        }

        /// <summary>
        /// Updates the check programs from the published list (a JSON array of codiceFornitura,
        /// descrizione, link, mainControllo, mainDiagnostico) chosen by the user.
        /// </summary>
        public void UpdateFromJson()
        {
            string[] dati = Varie.SceltaFile("json");
            if (dati == null) return;
            List<JsonItem> lista = LeggiJson(File.ReadAllText(dati[0]));
            int n = provider.AggiornaControlli(lista);
            ListaControlli = provider.GetControlli();
            MessageBox.Show("Aggiornati " + n.ToString() + " controlli", InfoGlobali.TitoloMessaggio);
        }

        public static List<JsonItem> LeggiJson(string testo)
        {
            return JsonConvert.DeserializeObject<List<JsonItem>>(testo) ?? new List<JsonItem>();
        }

        public void ControllaFile(string codice, string nomefile)
        {
            ControllaFile(codice, nomefile, null, DateTime.Now.Year, false);
        }

        /// <summary>
        /// Checks a file with the program stored under codice: the Uniemens validator for
        /// UNIEMENS, otherwise the program's control and diagnostic classes in Entratel. A trial
        /// check leaves no checked copy behind.
        /// </summary>
        public void ControllaFile(string codice, string nomefile, int? idazienda, int anno, bool swcontrollodiprova)
        {
            Model.ControlliTelematici controllo = provider.GetControllo(codice);
            if (controllo == null)
            {
                MessageBox.Show("Controllo " + codice + " non previsto", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (codice == "UNIEMENS")
            {
                WPFControlloUniemens w = new WPFControlloUniemens(this);
                w.EseguiControllo(nomefile, swcontrollodiprova);
                return;
            }
            string esito = ControlloEntratel(controllo, nomefile, swcontrollodiprova);
            if (esito == null)
            {
                MessageBox.Show("Controllo non eseguito: file, Java o Entratel non trovati", InfoGlobali.TitoloMessaggio);
                return;
            }
            FileEsito = esito;
            InfoControlli = File.Exists(esito) ? File.ReadAllText(esito) : string.Empty;
            WPFControlliTelematici finestra = new WPFControlliTelematici(this);
            finestra.ShowDialog();
        }

        /// <summary>Java's and Entratel's folders from the registry, as Entratel.Controllo reads them.</summary>
        private string ControlloEntratel(Model.ControlliTelematici controllo, string nomefilecompleto, bool swcontrollodiprova)
        {
            object versione = Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\JavaSoft\Java Runtime Environment\", "BrowserJavaVersion");
            if (versione == null) return null;
            object javahome = Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\JavaSoft\Java Plug-in\" + versione.ToString(), "JavaHome");
            if (javahome == null) return null;
            object entratel = Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Entratel", "InstallLocation");
            if (entratel == null) return null;
            return ControlloEntratel(controllo, nomefilecompleto, swcontrollodiprova, javahome.ToString(), entratel.ToString());
        }

        /// <summary>
        /// The two Entratel steps, as Entratel.Controllo runs them, with the class names of the
        /// stored program: the control class writes the diagnostics (.dgn) and the checked copy
        /// (.dcm), the diagnostic class turns the diagnostics into the report (.wri).
        /// </summary>
        public static string ControlloEntratel(Model.ControlliTelematici controllo, string nomefilecompleto, bool swcontrollodiprova, string javahome, string cartellaentratel)
        {
            FileInfo fileinfo = new FileInfo(nomefilecompleto);
            if (!fileinfo.Exists) return null;
            string nomefilebase = Path.GetFileNameWithoutExtension(fileinfo.Name);
            string java = javahome + @"\bin\java.exe";
            string parametri = " -ms30M -mx800M -cp .;" + cartellaentratel + "/prog/;";
            string filedgn = cartellaentratel + @"\documenti\esito\" + nomefilebase + ".dgn";
            string filedcm = cartellaentratel + @"\documenti\controllati\" + nomefilebase + ".dcm";
            string filewri = cartellaentratel + @"\documenti\esito\" + nomefilebase + ".wri";
            // The classpath starts with ".", so both steps run in Entratel's prog folder; the current directory is restored after.
            string cartellacorrente = Directory.GetCurrentDirectory();
            Directory.SetCurrentDirectory(cartellaentratel + "/prog/");
            bool eseguito = Varie.EseguiComandoDos(java, parametri + " " + controllo.ClasseControllo + " " + nomefilecompleto + " " + filedgn + " " + filedcm)
                && Varie.EseguiComandoDos(java, parametri + " " + controllo.ClasseDiagnostico + " " + filedgn);
            Directory.SetCurrentDirectory(cartellacorrente);
            if (!eseguito) return null;
            // The checked copy is kept beside the file, in Controllati, unless the check is a trial.
            if (File.Exists(filedcm))
            {
                if (!swcontrollodiprova)
                {
                    string cartellacontrollati = Path.Combine(fileinfo.DirectoryName, "Controllati");
                    Directory.CreateDirectory(cartellacontrollati);
                    File.Copy(filedcm, Path.Combine(cartellacontrollati, nomefilebase + ".dcm"), true);
                }
                else
                    File.Delete(filedcm);
            }
            return filewri;
        }

        /// <summary>
        /// Copies a Uniemens file made by another part to its place among the telematic files
        /// (company, year, month, and altro such as "NOCOLLAB") and starts its check.
        /// </summary>
        public void AvviaControlloUniemensEsterno(string nomefile, int? codiceazienda, int anno, int mese, string altro, bool swcontrollodiprova)
        {
            string destinazione = Entratel.NomeFileTelematici("UNIEMENS", codiceazienda, anno, mese, "M", altro);
            if (string.IsNullOrEmpty(destinazione))
            {
                MessageBox.Show("Controllo UNIEMENS non previsto", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (!string.Equals(Path.GetFullPath(nomefile), Path.GetFullPath(destinazione), StringComparison.OrdinalIgnoreCase))
                File.Copy(nomefile, destinazione, true);
            WPFControlloUniemens w = new WPFControlloUniemens(this);
            w.EseguiControllo(destinazione, swcontrollodiprova);
        }

        /// <summary>Stores the contribution code and authorisation of a registration number.</summary>
        public void AggiornaCaratteristiche(string matricola, string csc, string ca)
        {
            provider.AggiornaCaratteristiche(matricola, csc, ca);
        }

        /// <summary>
        /// Ids of the 730-4 files that the InvioFacile platform holds for the studio and the year
        /// (a JSON array of strings); on failure one item, "ERR - " and the reason.
        /// </summary>
        public async Task<List<string>> Get730InvioFacile(int anno)
        {
            string risposta = await RichiestaInvioFacile("730/" + anno.ToString());
            if (risposta.StartsWith("ERR - "))
                return new List<string> { risposta };
            return JsonConvert.DeserializeObject<List<string>>(risposta) ?? new List<string>();
        }

        /// <summary>The XML of one file of the platform; on failure "ERR - " and the reason.</summary>
        public Task<string> GetAllegatoInvioFacile(string idfile)
        {
            return RichiestaInvioFacile("allegati/" + Uri.EscapeDataString(idfile));
        }

        /// <summary>
        /// GET of a resource of the platform, whose address is the registry value
        /// IndirizzoInvioFacile under the program's key, with the studio's token as bearer.
        /// </summary>
        private async Task<string> RichiestaInvioFacile(string risorsa)
        {
            string token = provider.GetTokenInvioFacile(IdStudio);
            if (string.IsNullOrEmpty(token))
                return "ERR - Token della piattaforma InvioFacile non impostato per lo studio";
            object indirizzo = Regedit.LeggiChiave(Regedit.TipoRegistro.CurrentUser, Regedit.ChiaveRegistro(), "IndirizzoInvioFacile")
                ?? Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, Regedit.ChiaveRegistro(), "IndirizzoInvioFacile");
            if (indirizzo == null)
                return "ERR - Indirizzo della piattaforma InvioFacile non impostato";
            try
            {
                using (HttpClient client = new HttpClient())
                {
                    client.DefaultRequestHeaders.Authorization = new System.Net.Http.Headers.AuthenticationHeaderValue("Bearer", token);
                    using (HttpResponseMessage risposta = await client.GetAsync(indirizzo.ToString().TrimEnd('/') + "/" + risorsa))
                    {
                        string testo = await risposta.Content.ReadAsStringAsync();
                        return risposta.IsSuccessStatusCode ? testo : "ERR - " + (int)risposta.StatusCode + " " + testo;
                    }
                }
            }
            catch (Exception ex)
            {
                return "ERR - " + ex.Message;
            }
        }

        /// <summary>Prints the report of the last check with the program the system associates with it.</summary>
        public void StampaEsito()
        {
            if (string.IsNullOrEmpty(FileEsito) || !File.Exists(FileEsito)) return;
            Process.Start(new ProcessStartInfo(FileEsito) { Verb = "print", UseShellExecute = true });
        }
    }
}
