/*
 * Manages the files attached to one record. They live in a shared folder named after the server,
 * share and current database, and each file name joins the record's prefix, its Id padded to ten
 * digits, a dash, a four-digit order number and an extension. LeggiDocumenti rebuilds
 * ListaDocumenti from the files matching that stem, sorted by order, and selects the first.
 * Setting DocumentoCorrente swaps in a new embedded browser showing the file, or the address
 * stored in a .url file. Import, scan, stream and link operations each write a file with a higher
 * order number, and deletion frees the viewer first, then retries.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Controlli;
using WIA;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Interaction logic for WPFGestioneDocumenti.xaml
    /// </summary>
    public partial class WPFGestioneDocumenti : Window, INotifyPropertyChanged
    {
        /// <summary>
        /// Identifies the owner of the documents: Prefisso followed by Id formatted to ten digits
        /// is the stem of every file name, so prefix CL and Id 42 give CL0000000042.
        /// </summary>
        public class Documenti : ZENRELORModel
        {
            int id;
            string prefisso;

            public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
            public string Prefisso { get { return prefisso; } set { prefisso = value; OnPropertyChanged("Prefisso"); } }
        }
        /// <summary>
        /// One file in the folder; Ordine is parsed from its name and decides the list order.
        /// </summary>
        public class ElencoDocumenti : ZENRELORModel
        {
            string nomedocumento;
            string percorsodocumento;
            int ordine;

            public string NomeDocumento { get { return nomedocumento; } set { nomedocumento = value; OnPropertyChanged("NomeDocumento"); } }
            public string PercorsoDocumento { get { return percorsodocumento; } set { percorsodocumento = value; OnPropertyChanged("PercorsoDocumento"); } }
            public int Ordine { get { return ordine; } set { ordine = value; OnPropertyChanged("Ordine"); } }
        }
        #region VARIABILI

        /// <summary>
        /// Start folder for the import file picker, set only by SetCartellaDefault; while empty,
        /// the picker opens without one.
        /// </summary>
        string cartelladefault;
        Documenti documento;
        ElencoDocumenti documentocorrente;
        System.Collections.ObjectModel.ObservableCollection<ElencoDocumenti> listadocumenti;
        string cartelladocumenti;
        #endregion
        #region PROPRIETA
        /// <summary>
        /// Browser control currently shown; the constructor creates one so the first
        /// DocumentoCorrente change has a control to dispose.
        /// </summary>
        public UCGestioneDocumentiWebBroser UCWB { get; set; }
        public Documenti Documento
        {
            get { return documento; }
            set { documento = value; OnPropertyChanged("Documento"); }
        }

        public ElencoDocumenti DocumentoCorrente
        {
            get { return documentocorrente; }
            set
            {
                // A null value changes only the field, so the viewer keeps the previous document,
                // as happens when LeggiDocumenti finds no files.
                if (value != null)
                {
                    if (grdDocumento != null)
                    {
                        // The old browser is disposed and removed before a new one is built, so
                        // each document gets a fresh control.
                        UCWB.wbNote.Dispose();

                        grdDocumento.Children.Clear();
                    }
                    string percorso = value.PercorsoDocumento;
                    // A ".url" file holds the link text written by LinkDocumento. Bridator content,
                    // with line breaks removed, is navigated to instead of the file itself.
                    if (value.PercorsoDocumento.ToLower().EndsWith("url"))
                    {
                        StreamReader sr = new StreamReader(value.PercorsoDocumento);
                        percorso = sr.ReadToEnd().Replace("\r\n", string.Empty).Trim();
                        sr.Close();
                    }
                    if (!string.IsNullOrEmpty(value.PercorsoDocumento))
                    {
                        UCWB = new UCGestioneDocumentiWebBroser();
                        grdDocumento.Children.Add(UCWB);
                        UCWB.wbNote.Navigate(new Uri(percorso));
                    }
                }
                documentocorrente = value;
                OnPropertyChanged("DocumentoCorrente");
            }
        }

        public System.Collections.ObjectModel.ObservableCollection<ElencoDocumenti> ListaDocumenti
        {
            get { return listadocumenti; }
            set { listadocumenti = value; OnPropertyChanged("ListaDocumenti"); }
        }

        public string CartellaDocumenti
        {
            get { return cartelladocumenti; }
            set { cartelladocumenti = value; OnPropertyChanged("CartellaDocumenti"); }
        }

        #endregion
        #region COSTRUTTORE
        public WPFGestioneDocumenti(Documenti documentoctr)
        {
            InitializeComponent();
            this.DataContext = this;
            // This Documento names every file the window reads and writes.
            documento = documentoctr;
            UCWB = new UCGestioneDocumentiWebBroser();
        }

        public void ShowDialog()
        {
            base.ShowDialog();
        }

        #endregion
        #region EVENTI

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            bmpScanner.Source = Libreria.Varie.CaricaImmagine("scanner.ico");
            bmpImporta.Source = Libreria.Varie.CaricaImmagine("upload.ico");
            bmpEsci.Source = Libreria.Varie.CaricaImmagine("esci.ico");
            bmpCancella.Source = Libreria.Varie.CaricaImmagine("cancella.ico");
            bmpLink.Source = Libreria.Varie.CaricaImmagine("linkurl.jpg");
            // For example, server SRV, share DATI and database DB1 give \\SRV\DATI\documenti\DB1.
            CartellaDocumenti = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\documenti\" + Libreria.InfoGlobali.DatabaseCorrente;
            LeggiDocumenti();

        }

        private void LeggiDocumenti()
        {
            // The folder is created on first use, so an empty record simply lists nothing.
            if (!Directory.Exists(CartellaDocumenti))
                Directory.CreateDirectory(CartellaDocumenti);
            ListaDocumenti = new System.Collections.ObjectModel.ObservableCollection<ElencoDocumenti>();
            DirectoryInfo d = new DirectoryInfo(CartellaDocumenti);
            // The search pattern is the stem plus *.*, for example CL0000000042*.*.
            string nomecercare = Documento.Prefisso + Documento.Id.ToString("0000000000") + "*.*";
            FileInfo[] Files = d.GetFiles(nomecercare);
            int NumeroDocumenti = Files.Count();
            if (NumeroDocumenti != 0)
            {
                for (int i = 0; i <= NumeroDocumenti - 1; i++)
                {
                    ElencoDocumenti ed = new ElencoDocumenti();
                    ed.NomeDocumento = Files[i].Name;
                    ed.PercorsoDocumento = CartellaDocumenti + @"\" + ed.NomeDocumento;
                    // The order follows the prefix, the ten Id digits and the dash. For
                    // CL0000000042-0003.pdf it starts at index 2 + 11 = 13, giving "0003" and thus
                    // 3. A name in any other form makes Substring or Convert throw.
                    ed.Ordine = Convert.ToInt32(ed.NomeDocumento.Substring(Documento.Prefisso.Length + 11, 4));
                    ListaDocumenti.Add(ed);
                }
                // Sorting by Ordine makes Last() the highest order number, and the adding methods
                // build the next number from it.
                ListaDocumenti = new System.Collections.ObjectModel.ObservableCollection<ElencoDocumenti>(ListaDocumenti.OrderBy(x => x.Ordine));
            }
            DocumentoCorrente = ListaDocumenti.FirstOrDefault();
        }

        private void lstDocumenti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (lstDocumenti.SelectedItem == null)
                return;
            DocumentoCorrente = (ElencoDocumenti)lstDocumenti.SelectedItem;
        }



        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void ImportDocumento(object sender, RoutedEventArgs e)
        {
            string[] nomeFile;
            // Uses the folder from SetCartellaDefault when one was given; a null result means the
            // user cancelled.
            if (string.IsNullOrEmpty(cartelladefault))
                nomeFile = Libreria.Varie.SceltaFile();
            else
                nomeFile = Libreria.Varie.SceltaFile(cartelladefault, "*.*");

            if (nomeFile == null)
                return;
            int c = 0;
            int maxc = nomeFile.Count() - 1;
            int ordine = 0;
            // Numbering continues from the highest loaded order and increments before use. With no
            // documents, the first import gets 0001; three files added after order 0005 become
            // 0006, 0007 and 0008. File.Copy does not overwrite, so an existing target name
            // throws.
            if (ListaDocumenti.Count() != 0)
                ordine = ListaDocumenti.Last().Ordine;
            while (c <= maxc)
            {
                ordine++;
                string estensione = Path.GetExtension(nomeFile[c]);
                string nuovonomefile = CartellaDocumenti + @"\" + Documento.Prefisso + Documento.Id.ToString("0000000000") + "-" + ordine.ToString("0000") + estensione;
                File.Copy(nomeFile[c], nuovonomefile);
                c++;
            }
            LeggiDocumenti();
        }

        /// <summary>
        /// Writes a stream as a new document and returns its full path. It recomputes the folder
        /// and reloads the list first, so it does not rely on Window_Loaded; the name comes from
        /// the window's Documento. The order is the highest plus one, or 0000 when the folder is
        /// empty.
        /// </summary>
        public string AggiungiDocumento(Documenti documento, Stream stream, string extension)
        {
            CartellaDocumenti = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\documenti\" + Libreria.InfoGlobali.DatabaseCorrente;
            LeggiDocumenti();
            int ordine = 0;
            if (ListaDocumenti.Count() != 0)
                ordine = ListaDocumenti.Last().Ordine + 1;
            string percorsodocumento = CartellaDocumenti + @"\" + Documento.Prefisso + Documento.Id.ToString("0000000000") + "-" + ordine.ToString("0000") + extension;
            // FileMode.Create replaces any file already at that path, and CopyTo reads from the
            // stream's current position.
            FileStream fs = new FileStream(percorsodocumento, FileMode.Create, FileAccess.Write);
            stream.CopyTo(fs);
            fs.Flush();
            fs.Close();
            return percorsodocumento;
        }

        /// <summary>
        /// Stores a web address as a .url text file in the same numbering, starting at 0001 when
        /// there are no documents.
        /// </summary>
        public void LinkDocumento(object sender, RoutedEventArgs e)
        {
            InputBox ip = new InputBox("Imposta il percorso", TipoTexbox.Standard, 256);
            if (!(bool)ip.ShowDialog() || ip.Valore == null)
                return;
            CartellaDocumenti = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\documenti\" + Libreria.InfoGlobali.DatabaseCorrente;
            LeggiDocumenti();
            int ordine = 1;
            if (ListaDocumenti.Count() != 0)
                ordine = ListaDocumenti.Last().Ordine + 1;
            string nomefile = CartellaDocumenti + @"\" + Documento.Prefisso + Documento.Id.ToString("0000000000") + "-" + ordine.ToString("0000") + ".url";
            string testo = ip.ValoreStringa;
            if (!string.IsNullOrEmpty(testo))
                if (!testo.ToLower().StartsWith("http"))
                    testo = "http://" + testo;
            StreamWriter sw = new StreamWriter(nomefile);
            // WriteLine appends a line break, which the DocumentoCorrente setter strips when it
            // reads the link back.
            sw.WriteLine(testo);
            sw.Flush();
            sw.Close();
            LeggiDocumenti();
        }

        private void CancellaDocumento(object sender, RoutedEventArgs e)
        {
            if (lstDocumenti.SelectedItem == null)
                return;
            ElencoDocumenti doccanc = lstDocumenti.SelectedItem as ElencoDocumenti;
            // Makes the selected entry current, so the confirmation and the delete act on it.
            if (doccanc != DocumentoCorrente)
                DocumentoCorrente = doccanc;
            if (!string.IsNullOrEmpty(DocumentoCorrente.PercorsoDocumento))
            {
                if (MessageBox.Show("Confermi la cancellazione del documento?" + Environment.NewLine + DocumentoCorrente.NomeDocumento, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    string nomeot = DocumentoCorrente.PercorsoDocumento;
                    ElencoDocumenti ed = new ElencoDocumenti();
                    // Pointing the viewer at a placeholder file disposes the browser that held the
                    // document before the delete is attempted.
                    ed.PercorsoDocumento = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Immagini\" + "vuoto.pdf";
                    DocumentoCorrente = ed;
                    bool loop = false;
                    Stopwatch st = new Stopwatch();
                    st.Start();
                    TimeSpan elapsed = st.Elapsed;
                    // Retries File.Delete while it throws IOException, as with a file still in
                    // use, for up to one minute and then reports failure. Other exceptions are not
                    // caught and end the handler.
                    while (!loop)
                    {
                        try
                        {
                            File.Delete(nomeot);
                            loop = true;
                        }
                        catch (IOException)
                        { }
                        if (st.Elapsed > new TimeSpan(0, 1, 0))
                        {
                            loop = true;                            
                            MessageBox.Show("File in uso, non cancellabile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        }
                    }
                    st.Stop();
                    LeggiDocumenti();
                }
            }
        }

        private void AcquisizioneDocumento(object sender, RoutedEventArgs e)
        {
            // Opens the Windows Image Acquisition dialog for a scanner at maximum quality; a null
            // image means nothing was acquired.
            CommonDialog cd = new CommonDialog();
            ImageFile img = null;
            img = cd.ShowAcquireImage(WiaDeviceType.ScannerDeviceType, WiaImageIntent.UnspecifiedIntent, WiaImageBias.MaximizeQuality, "{00000000-0000-0000-0000-000000000000}", false, true, false);
            if (img == null)
                return;
            // maxc is 0, so the loop saves exactly one image, numbered one past the highest loaded
            // order.
            int c = 0;
            int maxc = 0;
            int ordine = 0;
            if (ListaDocumenti.Count() != 0)
                ordine = ListaDocumenti.Last().Ordine;
            while (c <= maxc)
            {
                ordine++;
                string estensione = img.FileExtension;
                // A dot is added when FileExtension lacks one, so names end like -0004.jpg.
                if (!estensione.StartsWith("."))
                    estensione = "." + estensione;
                string nuovonomefile = CartellaDocumenti + @"\" + Documento.Prefisso + Documento.Id.ToString("0000000000") + "-" + ordine.ToString("0000") + estensione;
                img.SaveFile(nuovonomefile);
                c++;
            }            LeggiDocumenti();
        }

        public event PropertyChangedEventHandler PropertyChanged;

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Clicking the entry that is already selected raises no SelectionChanged, so this handler
        /// reloads it into the viewer.
        /// </summary>
        private void lstDocumenti_MouseDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (lstDocumenti.SelectedItem == null)
                return;
            DocumentoCorrente = (ElencoDocumenti)lstDocumenti.SelectedItem;
        }
        #endregion

        /// <summary>
        /// Sets the start folder for ImportDocumento's file picker; it takes effect on the next
        /// import.
        /// </summary>
        public void SetCartellaDefault(string percorso)
        {
            cartelladefault = percorso;
        }
    }
}
