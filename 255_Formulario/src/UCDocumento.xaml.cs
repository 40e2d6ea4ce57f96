/*
 * Hosts a rich-text editor for templates stored in the view-model, whose documents travel as
 * Base64-encoded RTF in FileAllegato. The model-taking constructor sets up the view-model, the
 * font-size list, a new document from the view-model and an A4 page, then builds a context menu
 * with editing commands, image insertion and a bookmark tree. Bookmark items insert "[#Codice#]"
 * placeholders at the caret. ApriDocumento and SalvaDocumento convert between the editor content
 * and FileAllegato, and CambiaSelezione keeps the toolbar toggles and combos in step with the
 * formatting under the selection.
 */
using System.Dynamic;
using Microsoft.SqlServer.Server;
using Libreria;
using System.Security.Policy;
using System.Windows;
using Microsoft.Win32;
using Formulario.Model;
using Formulario.VVModel;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Input;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Media.Animation;
using System.IO;
using System.Reflection.Metadata;


namespace Formulario
{
    /// <summary>
    /// Logica di interazione per UCDocumento.xaml
    /// </summary>
    public partial class UCDocumento : UserControl
    {
        /// <summary>
        /// Set only by the second constructor; every handler that reads it needs that constructor
        /// to have been used.
        /// </summary>
        private FormularioVVM model = null;

        /// <summary>
        /// Backing list for FontSizeCombo; each entry's Id is the size as a double, which is the
        /// value the combo selects by.
        /// </summary>
        List<dimensionefont> dimensioni;
        ContextMenu cxm;
        MenuItem cxmItemCut, cxmItemCopy, cxmItemPaste, cxmItemUndo, cxmItemRedo;
        /// <summary>
        /// Starts far outside the control as a marker for "no right-click yet"; it is overwritten
        /// on each right button press over the editor.
        /// </summary>
        private Point posizionemouse = new Point(-1000, -1000);
        /// <summary>
        /// Leaves model, the size list and the context menu unset, so only the designer-safe parts
        /// of the control work after this constructor.
        /// </summary>
        public UCDocumento()
        {
            InitializeComponent();
        }

        public UCDocumento(FormularioVVM model)
        {
            InitializeComponent();
            // Serve x far funzionare i binding
            this.model = model;
            this.DataContext = model;

            dimensioni = new List<dimensionefont>();
            dimensioni.Add(new dimensionefont(8));
            dimensioni.Add(new dimensionefont(12));
            dimensioni.Add(new dimensionefont(14));
            dimensioni.Add(new dimensionefont(16));
            dimensioni.Add(new dimensionefont(24));
            dimensioni.Add(new dimensionefont(32));
            FontSizeCombo.ItemsSource = dimensioni;
            FontSizeCombo.SelectedValuePath = "Id";
            FontSizeCombo.DisplayMemberPath = "Valore";
            // The value is a double literal so it equals the double Id of the 12 entry; a boxed
            // int 12 would not match any item.
            FontSizeCombo.SelectedValue = 12d;
            // The view-model creates the starting document; its page size is forced to A4 at the
            // end of the constructor.
            MainRichTextBox.Document = this.model.CreaReportDocumentoNuovoDocumento();

   
            // --- CONTEXT MENU
            cxm = new ContextMenu();
            // Enabling of Cut, Copy and Paste is decided each time the menu opens, not once here.
            cxm.Opened += new RoutedEventHandler(CxmOpened);

            cxmItemCut = new MenuItem();
            cxmItemCut.Header = "Taglia";
            cxm.Items.Add(cxmItemCut);
            cxmItemCut.Click += new RoutedEventHandler(ClickCut);

            cxmItemCopy = new MenuItem();
            cxmItemCopy.Header = "Copia";
            cxmItemCopy.Click += new RoutedEventHandler(ClickCopy);
            cxm.Items.Add(cxmItemCopy);

            cxm.Items.Add(new Separator());
            
            cxmItemPaste = new MenuItem();
            cxmItemPaste.Header = "Incolla";
            cxmItemPaste.Click += new RoutedEventHandler(ClickPaste);
            cxm.Items.Add(cxmItemPaste);

            cxmItemUndo = new MenuItem();
            cxmItemUndo.Header = "Annulla";
            cxmItemUndo.Click += new RoutedEventHandler(ClickUndo);
            cxm.Items.Add(cxmItemUndo);

            cxmItemRedo = new MenuItem();
            cxmItemRedo.Header = "Ripeti";
            cxmItemRedo.Click += new RoutedEventHandler(ClickRedo);
            cxm.Items.Add(cxmItemRedo);

            cxm.Items.Add(new Separator());
            MenuItem miimg = new MenuItem();
            miimg.Header = "Immagine";
            miimg.Click += new RoutedEventHandler(ClickImmagine);
            cxm.Items.Add(miimg);

            MenuItem mseganew = new MenuItem();
            mseganew.Header = "Segnalibri";
            cxm.Items.Add(mseganew);

            // Builds one submenu per filter, sorted by description; a filter with no matching
            // bookmarks still gets an empty submenu.
            foreach(var x in model.ListaSegnalibriFiltri.OrderBy(x => x.Descrizione))
            {
                // A local copy for the lambda below, so each iteration filters on bridator own filter.
                var filtro = x;
                MenuItem m = new MenuItem();
                m.Header = filtro.Descrizione;
                ObservableCollection<Segnalibri> list = new ObservableCollection<Segnalibri>();
                // A filter names tables through SegnalibriFiltriTabelle, and every bookmark whose
                // NomeTabella is one of those tables joins this filter's list; a table linked
                // twice would list its bookmarks twice.
                foreach (var filtrotab in model.SegnalibriFiltriTabelle.Where(x => x.IdSegnalibriFiltri == filtro.Id))
                {
                    foreach (var z in model.ListaSegnalibri.Where(x => x.NomeTabella == filtrotab.NomeTabella))
                    {
                        Segnalibri s = new Segnalibri();
                        // The menu is built from copies made with GetionDB's property copy, so the
                        // list holds its own Segnalibri objects rather than the view-model's.
                        GestioneDB.CopiaProprieta(z, s);
                        list.Add(s);
                    }
                }

                foreach (var z in list.OrderBy(z => z.Codice))
                {
                    MenuItem msegna = new MenuItem();
                    msegna.Header = z.Codice;
                    // Tag carries the code that msegna_Click wraps into the placeholder text.
                    msegna.Tag = z.Codice;
                    msegna.Click += new RoutedEventHandler(msegna_Click);
                    m.Items.Add(msegna);
                }
                mseganew.Items.Add(m);
            }

            // Menu X quelli senza NomeTabella
            if (model.ListaSegnalibri.Count(x => x.NomeTabella == "") > 0)
            {
                MenuItem m2 = new MenuItem();
                m2.Header = "Altri";

                foreach (var z in model.ListaSegnalibri.Where(x => x.NomeTabella == "").OrderBy(x => x.Codice))
                {
                    MenuItem msegna = new MenuItem();
                    msegna.Header = z.Codice;
                    msegna.Tag = z.Codice;
                    msegna.Click += new RoutedEventHandler(msegna_Click);
                    m2.Items.Add(msegna);
                }

                mseganew.Items.Add(m2);
            }

            MainRichTextBox.ContextMenu = cxm;

            // Records the click point before the context menu opens.
            MainRichTextBox.MouseRightButtonDown += MainRichTextBox_MouseRightButtonDown;
            // all'avvio forza la pagina A4
            MainRichTextBox.Document.PageWidth = 793.5987;
            MainRichTextBox.Document.PageHeight = 1122.3987;  
        }

        /// <summary>
        /// Evento x inserirer Immagine dentro Rtf
        /// </summary>
        private void ClickImmagine(object sender, RoutedEventArgs e)
        {
            OpenFileDialog op = new OpenFileDialog();
            Image image1 = new Image();
            op.Title = "Inserisci Immagine";
            // ShowDialog returns a nullable bool; the image is only created when the user confirms
            // a file.
            if ((bool)op.ShowDialog())
            {
                try
                {
                    // BitmapImage loads the picked file by its path; no file-type filter is set on
                    // the dialog.
                    image1.Source = new BitmapImage(new Uri(op.FileName));
                }
                catch (System.InvalidCastException iex)
                {
                    image1.Source = null;
                }
                // A BlockUIContainer is appended as a new block at the end of the document, not at
                // the caret.
                if (image1.Source != null)
                {
                    // evento Loaded dominio dell'immagine
                    image1.Loaded += img_Loaded;

                    // gestione spostamento e ridimensionamento immagine     
                    BlockUIContainer blockcontainerimg = new BlockUIContainer(image1);

                    // aggiunta immagine su documento
                    MainRichTextBox.Document.Blocks.Add(blockcontainerimg);
                }
           }
        }

        /// <summary>
        /// Evento dominio dell'immagine
        /// </summary>
        private void img_Loaded(object sender, RoutedEventArgs e)
        {
            // The adorner layer exists only once the image is in the visual tree, which is why
            // resizing is attached on Loaded instead of at insertion.
            var imgSource = sender as Image;
            // aggiunge funzionalità spostamento/ridimensionamento
            var adornerLayer = AdornerLayer.GetAdornerLayer(imgSource);
            if (adornerLayer is not null)
                adornerLayer.Add(new ResizingAdorner(imgSource));
        }

        private void MainRichTextBox_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            posizionemouse = e.GetPosition(MainRichTextBox);
        }

        private void msegna_Click(object sender, RoutedEventArgs e)
        {
            MenuItem mi = sender as MenuItem;
            // For a code "ABC" the inserted text is "[#ABC#]".
            string segnalibro = "[#" + mi.Tag.ToString() + "#]";
            // The caret is moved to the same spot with forward direction, so the text goes in at
            // the current caret, not at the recorded right-click point.
            MainRichTextBox.CaretPosition = MainRichTextBox.CaretPosition.GetPositionAtOffset(0, LogicalDirection.Forward);
            MainRichTextBox.CaretPosition.InsertTextInRun(segnalibro);
        }

        private void CambiaFont(object sender, EventArgs e)
        {
            // Returns early when the font combo has no FontFamily selected, leaving the selection
            // unchanged.
            FontFamily fontfamilyselected = cmbfont.SelectedValue as FontFamily;
            if (fontfamilyselected == null) return;
            
            MainRichTextBox.Selection.ApplyPropertyValue(Control.FontFamilyProperty, fontfamilyselected);
            MainRichTextBox.Focus();    
        }

        /// <summary>
        /// Opening loads into the current FlowDocument, replacing bridator content. The page size set in
        /// the constructor is not reapplied here.
        /// </summary>
        public void ApriDocumento(Model.Formule item)
        {
            try
            {
                // Reverses SalvaDocumento: Base64 text becomes the RTF bytes, which are loaded
                // over the whole document range; a null or malformed value and unreadable RTF all
                // end in the error message.
                Byte[] b = Convert.FromBase64String(item.FileAllegato);
                TextRange tr = new TextRange(MainRichTextBox.Document.ContentStart, MainRichTextBox.Document.ContentEnd);
                MemoryStream stream = new MemoryStream(b);
                stream.Position = 0;
                tr.Load(stream, DataFormats.Rtf);
                stream.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show("Errore nell'apertura del documento!");
            }
        }

        private void CambiaSelezione(object sender, RoutedEventArgs e)
        {
            // Called on selection changes to mirror the formatting under the selection onto the
            // toolbar.
            TextRange rangemain = new TextRange(MainRichTextBox.Selection.Start, MainRichTextBox.Selection.End);
            
            // Mixed weights in the selection give a non-Bold value, so the button shows unchecked.
            if (rangemain.GetPropertyValue(TextElement.FontWeightProperty).ToString() == "Bold")
            {
                BoldButton.IsChecked = true;
            }
            else
            {
                BoldButton.IsChecked = false;
            }
            if (rangemain.GetPropertyValue(TextElement.FontStyleProperty).ToString() == "Italic")
            {
                ItalicsButton.IsChecked = true;
            }
            else
            {
                ItalicsButton.IsChecked = false;
            }
            // Compared by reference, so the button is checked only when the value is the
            // TextDecorations.Underline collection itself.
            if (rangemain.GetPropertyValue(Inline.TextDecorationsProperty) == TextDecorations.Underline)
            {
                UnderlineButton.IsChecked = true;
            }
            else
            {
                UnderlineButton.IsChecked = false;
            }
            // When the selected paragraphs mix alignments none of the four tests match, and the
            // four buttons keep their previous state.
            if (rangemain.GetPropertyValue(FlowDocument.TextAlignmentProperty).ToString() == "Left")
            {
                LeftAlignButton.IsChecked = true;
                RightAlignButton.IsChecked = false;
                CenterAlignButton.IsChecked = false;
                JustifyAlignButton.IsChecked = false;
            }
            if (rangemain.GetPropertyValue(FlowDocument.TextAlignmentProperty).ToString() == "Center")
            {
                LeftAlignButton.IsChecked = false;
                RightAlignButton.IsChecked = false;
                CenterAlignButton.IsChecked = true;
                JustifyAlignButton.IsChecked = false;
            }
            if (rangemain.GetPropertyValue(FlowDocument.TextAlignmentProperty).ToString() == "Right")
            {
                LeftAlignButton.IsChecked = false;
                RightAlignButton.IsChecked = true;
                CenterAlignButton.IsChecked = false;
                JustifyAlignButton.IsChecked = false;
            }
            if (rangemain.GetPropertyValue(FlowDocument.TextAlignmentProperty).ToString() == "Justify")
            {
                LeftAlignButton.IsChecked = false;
                RightAlignButton.IsChecked = false;
                CenterAlignButton.IsChecked = false;
                JustifyAlignButton.IsChecked = true;
            }
            // When the selection mixes font sizes, GetPropertyValue returns
            // DependencyProperty.UnsetValue rather than a double. The "as double?" then gives
            // null, and the combo keeps bridator previous value.
            double? fontSize = rangemain.GetPropertyValue(System.Windows.Documents.TextElement.FontSizeProperty) as double?;

            if (fontSize.HasValue)
            {
                // The size is truncated to a whole number, so 12.7 selects the 12 entry; only
                // sizes that truncate to one of the six listed Ids find an item.
                FontSizeCombo.SelectedValue = (double)(int)fontSize;
            }
            FontFamily fontfamily = rangemain.GetPropertyValue(System.Windows.Documents.TextElement.FontFamilyProperty) as FontFamily;
            // Skipped when the selection mixes fonts, because the value is then not a FontFamily.
            if (fontfamily != null) cmbfont.SelectedItem = fontfamily;

        }

        private void CambiaDimensioneFont(object sender, EventArgs e)
        {
            // SelectedValue is the chosen entry's double Id, or null with nothing selected, in
            // which case nothing is applied.
            if (FontSizeCombo.SelectedValue as double? != null)
            {
                MainRichTextBox.Selection.ApplyPropertyValue(Control.FontSizeProperty, (double)FontSizeCombo.SelectedValue);
                MainRichTextBox.Focus();
            }
        }

        /// <summary>
        /// The four alignment handlers make the toggles act as a radio group: checking one unchecks
        /// the other three, while unchecking leaves all four off; they change only button states.
        /// </summary>
        private void AllineaSx(object sender, RoutedEventArgs e)
        {
            if (LeftAlignButton.IsChecked==true)
            {
                CenterAlignButton.IsChecked = false;
                RightAlignButton.IsChecked = false;
                JustifyAlignButton.IsChecked = false;
            }
        }
        private void AllineaDx(object sender, RoutedEventArgs e)
        {
            if (RightAlignButton.IsChecked == true)
            {
                CenterAlignButton.IsChecked = false;
                LeftAlignButton.IsChecked = false;
                JustifyAlignButton.IsChecked = false;
            }
        }
        private void AllineaCx(object sender, RoutedEventArgs e)
        {
            if (CenterAlignButton.IsChecked == true)
            {
                RightAlignButton.IsChecked = false;
                LeftAlignButton.IsChecked = false;
                JustifyAlignButton.IsChecked = false;
            }
        }
        private void AllineaJust(object sender, RoutedEventArgs e)
        {
            if (JustifyAlignButton.IsChecked == true)
            {
                RightAlignButton.IsChecked = false;
                LeftAlignButton.IsChecked = false;
                CenterAlignButton.IsChecked = false;
            }
        }

        private void ClickPaste(object sender, RoutedEventArgs args)
        {
            MainRichTextBox.Paste();
        }

        private void ClickCopy(object sender, RoutedEventArgs args)
        {
            MainRichTextBox.Copy();
        }

        private void ClickCut(object sender, RoutedEventArgs args)
        {
            MainRichTextBox.Cut();
        }

        private void ClickSelectAll(object sender, RoutedEventArgs args)
        {
            MainRichTextBox.SelectAll();
        }

        private void ClickUndo(object sender, RoutedEventArgs args)
        {
            MainRichTextBox.Undo();
        }

        private void ClickRedo(object sender, RoutedEventArgs args)
        {
            MainRichTextBox.Redo();
        }

        private void CxmOpened(object sender, RoutedEventArgs args)
        {
            // Cut and Copy are enabled only with a non-empty selection; Undo and Redo stay enabled
            // either way.
            if (MainRichTextBox.Selection.IsEmpty)
                cxmItemCopy.IsEnabled = cxmItemCut.IsEnabled = false;
            else
                cxmItemCopy.IsEnabled = cxmItemCut.IsEnabled = true;
            // Paste is enabled only when the clipboard reports text.
            if (Clipboard.ContainsText() == true)
                cxmItemPaste.IsEnabled = true;
            else
                cxmItemPaste.IsEnabled = false;
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            // Saves the current document under its existing record.
            SalvaDocumento();
        }

        private void button4_Click(object sender, RoutedEventArgs e)
        {
            Controlli.InputBox ib = new Controlli.InputBox("Immetti il nome del documento");
            ib.ShowDialog();
            // A null Valore is treated as a cancelled dialog, and nothing is copied or saved.
            if (ib.Valore == null)
                return;
            // The copy takes the new name and Id 0, and becomes the current document before
            // saving. This way the save writes the copy, and the original keeps bridator Id.
            var c = model.DocumentoCorrente.Clone() as Formule;
            c.Nome = ib.Valore.ToString();
            c.Id = 0;
            model.ListaFormule.Add(c);
            model.DocumentoCorrente = c;
            SalvaDocumento();
        }

        /// <summary>
        /// Serializes the whole document to RTF, wraps it as Base64 in the current record's
        /// FileAllegato, then asks the view-model to persist it; FileAllegato must be set before
        /// model.SalvaDocumento runs.
        /// </summary>
        public void SalvaDocumento()
        {
            // Stream solo x Rtf
            TextRange tr = new TextRange(MainRichTextBox.Document.ContentStart, MainRichTextBox.Document.ContentEnd);
            MemoryStream stream = new MemoryStream();
            tr.Save(stream, DataFormats.Rtf);
            // Rewinds the stream after writing so the reader starts at the first RTF character.
            stream.Position = 0;
            StreamReader sr = new StreamReader(stream);
            string content = sr.ReadToEnd();
            sr.Close();
                
            // Converting Rrt to Base64 String
            string base64 = Convert.ToBase64String(Encoding.ASCII.GetBytes(content));
            stream.Close();

            model.DocumentoCorrente.FileAllegato = base64;
            model.SalvaDocumento();
        }

        private void button2_Click(object sender, RoutedEventArgs e)
        {
            // Deletes through the view-model, then leaves the page.
            model.CancellaDocumento();
            escipagina();
        }
        private void escipagina()
        {
            // Leaving the page is delegated to InfoPage, which receives the view-model's ListaUC.
            InfoPage.EsciPage(model.ListaUC);
        }
        private void button3_Click(object sender, RoutedEventArgs e)
        {
            // Leaves without saving.
            escipagina();
        }

        /// <summary>
        /// Item type for the font-size combo: Id is the selected value and Valore the displayed
        /// text.
        /// </summary>
        private class dimensionefont
        {
            private double id;

            public double Id
            {
                get { return id; }
                set { id = value; }
            }

            public string Valore
            {
                // Displays the size as text, so Id 8 shows as "8".
                get { return id.ToString(); }
            }

            /// <summary>
            /// Takes whole sizes only; the int is widened to the double Id.
            /// </summary>
            public dimensionefont(int id)
            {
                Id = id;
            }
        }

    }

    
}
