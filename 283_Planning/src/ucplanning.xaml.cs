/*
 * Hosts the planning screen: toolbar, central calendar and side panel, all built on one shared
 * PlanningVVM. Model events trigger a refresh of the calendar and side panel, or a print. Loaded
 * and Unloaded start and drop the model's refresh timer. Printing lays out fresh calendar and side
 * controls in a two-column grid. The helper region turns an XPS stream into a FlowDocument. It
 * writes each font and image to disk, points the page markup at those files, and wraps every fixed
 * page in a block.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using Planning.VVModel;
using Planning.ControlliPlanning;
using System.Printing;
using System.Windows.Xps;
using System.Windows.Xps.Packaging;
using System.IO;
using System.IO.Packaging;
using System.Xml;
using System.Windows.Markup;
using System.Text.RegularExpressions;
using Libreria;

namespace Planning
{
    /// <summary>
    /// Interaction logic for UCPlanning.xaml
    /// </summary>
    public partial class UCPlanning : UserControl
    {
        /// <summary>
        /// The same model instance is passed to every child control, so a change made through one
        /// control is seen by all of them.
        /// </summary>
        private PlanningVVM model;
        private CalendarioPlanning calendario;
        private PlanningLaterale laterale;

        public UCPlanning()
        {
            InitializeComponent();
        }

        public UCPlanning(PlanningVVM model)
            : this()
        {
            this.model = model;
            // Cattura l'evento di aggiornamento.
            model.AggiornatoPlanning += new EventHandler<EventArgs>(model_AggiornatoPlannig);
            model.StampaPlanning += new EventHandler<EventArgs>(model_StampaPlanning);

            // Bindings in this control's XAML resolve against the model itself.
            this.DataContext = model;

            // Height and Width are read only after InfoPage.ImpostaDimensioniSchermo has run on
            // this control, and before the child controls are built from the model.
            InfoPage.ImpostaDimensioniSchermo(this);
            model.AltezzaUC = Height;
            model.LarghezzaUC = Width - 30;

            calendario = new CalendarioPlanning(model);
            // Cattura l'evento di pressione sul tasto Esc.
            calendario.KeyDown += new KeyEventHandler(calendario_KeyDown);
            laterale = new PlanningLaterale(model);

            ToolbarPlanning toolbar = new ToolbarPlanning(model);

            stkToolbar.Children.Add(toolbar);
            stkCentrale.Children.Add(calendario);
            stkLaterale.Children.Add(laterale);

            // attiva l'evento Unloaded
            this.Unloaded += new RoutedEventHandler(UCPlanning_Unloaded);
            this.Loaded += new RoutedEventHandler(UCPlanning_Loaded);
        }

        /// <summary>
        /// On the first load the planning is not drawn here and the flag is cleared; every later
        /// load redraws it, provided AbilitaVisualizza allows it.
        /// </summary>
        private void UCPlanning_Loaded(object sender, RoutedEventArgs e)
        {
            // carica il planning solo se non è la prima volta che viene mostrato
            if (model.swPrimaVolta == false)
            {
                // The wait cursor covers only the synchronous redraw.
                Mouse.OverrideCursor = Cursors.Wait;
                if (model.AbilitaVisualizza) model.VisualizzaPlanning();
                Mouse.OverrideCursor = Cursors.Arrow;
            }
            else model.swPrimaVolta = false;

            // avvia il timer di refresh del planning
            if (model.refreshtimer == null) model.AttivaTimer();
            else
            {
                // A timer that survived from earlier is restarted so its interval counts from this
                // load. Unloaded sets the field to null, so after a reload AttivaTimer creates a
                // new timer.
                model.refreshtimer.Stop();
                model.refreshtimer.Start();
            }
        }

        private void UCPlanning_Unloaded(object sender, RoutedEventArgs e)
        {
            // per terminare il refresh quando si chiude la pagina 
            if (model.refreshtimer != null)
            {
                // The timer is disabled before the reference is dropped, so it stops firing for a
                // page that is no longer shown.
                model.refreshtimer.IsEnabled = false;
                model.refreshtimer = null;
            }
        }

        private void model_StampaPlanning(object sender, EventArgs e)
        {
            // For this licence value the older print path is used and the grid below is never
            // built.
            if (InfoGlobali.LicenzaUso == "84")
            {
                model.StampaObsoleta();
                return;
            }

            UserControl UCStampa = new UserControl();
            // The zoom is set on the shared model, so the controls created below are laid out at
            // this factor.
            model.CoefficienteZoom = 2; // Stampa Planning
            PlanningLaterale lat = new PlanningLaterale(model);
            lat.Refresh();
            lat.Update();
            CalendarioPlanning cal = new CalendarioPlanning(model);
            Grid griglia = new Grid();
            griglia.UpdateLayout();
            // The first column is a fixed 150 units for the side panel. The star column is the
            // only proportional one, so its weight of 200 still means it takes all the remaining
            // width.
            ColumnDefinition def1 = new ColumnDefinition();
            def1.Width = new GridLength(150);
            ColumnDefinition def2 = new ColumnDefinition();
            def2.Width = new GridLength(200, GridUnitType.Star);
            griglia.ColumnDefinitions.Add(def1);
            griglia.ColumnDefinitions.Add(def2);
            Grid gd1 = new Grid();
            gd1.HorizontalAlignment = HorizontalAlignment.Stretch;
            gd1.Children.Add(lat);
            gd1.Background = Brushes.Transparent;
            gd1.Background.Freeze();
            Grid gd2 = new Grid();
            gd2.HorizontalAlignment = HorizontalAlignment.Stretch;
            gd2.Children.Add(cal);
            Grid.SetColumn(gd1, 0);
            Grid.SetColumn(gd2, 1);
            griglia.Children.Add(gd1);
            griglia.Children.Add(gd2);
            UCStampa.Content = griglia;
            UCStampa.UpdateLayout();
            // The assembled control is handed over to be printed only after UpdateLayout, so it
            // has been measured and arranged.
            Main.ElsatixXPS.StampaUC(UCStampa, true);
        }

        private void Print(FlowDocument document)
        {
            if (document != null)
            {
                // The landscape ticket is assigned before the dialog opens, so the dialog starts
                // from that orientation. Custom page ranges are turned off because the whole
                // paginator is printed.
                PrintTicket ticket = new PrintTicket();
                ticket.PageOrientation = PageOrientation.Landscape;
                PrintDialog dlg = new PrintDialog();
                dlg.UserPageRangeEnabled = false;
                DocumentPaginator paginator = ((IDocumentPaginatorSource)document).DocumentPaginator;
                dlg.PrintTicket = ticket;
                dlg.ShowDialog();
                dlg.PrintDocument(paginator, "Printing");
            }
        }
        #region Functions

        private FlowDocument ConvertXPSDocumentToFlowDocument(MemoryStream stream)
        {
            // Create Flow Document 
            FlowDocument flowDocument = new FlowDocument();
            flowDocument.FlowDirection = System.Windows.FlowDirection.LeftToRight;

            // Read XPS Document into a MemoryStream 
            Package package = Package.Open(stream, FileMode.Open, FileAccess.Read);
            // The package is registered in PackageStore under this fixed pack URI so XpsDocument
            // can resolve it by that string. AddPackage throws if the URI is already registered,
            // so two overlapping conversions cannot run.
            string packageUri = "pack://temp.xps";
            Uri packUri = new Uri(packageUri);
            PackageStore.AddPackage(packUri, package);

            XpsDocument xpsDocument = new XpsDocument(package, CompressionOption.Fast, packageUri);

            // Format the PageSize 
            DocumentPaginator paginator = xpsDocument.GetFixedDocumentSequence().DocumentPaginator;

            // Page size comes from the first page only. Later pages are assumed to match and are
            // not measured.
            DocumentPage currentDocumentPage = paginator.GetPage(0);
            flowDocument.PageHeight = currentDocumentPage.Size.Height;
            flowDocument.PageWidth = currentDocumentPage.Size.Width;
            // One column exactly one page wide, with zero gap and zero padding, so each fixed page
            // fills one flow page.
            flowDocument.ColumnGap = 0;
            flowDocument.ColumnWidth = currentDocumentPage.Size.Width;
            flowDocument.PagePadding = new Thickness(0, 0, 0, 0);

            DocumentPaginator flowDocumentPagenator = ((IDocumentPaginatorSource)flowDocument).DocumentPaginator;
            flowDocumentPagenator.PageSize = currentDocumentPage.Size;

            IXpsFixedDocumentSequenceReader xpsFDSR = xpsDocument.FixedDocumentSequenceReader;

            // These map each resource's original URI string to the file it was saved to. They live
            // across all pages, so a shared font or image is written only once.
            Dictionary<string, string> dctImageUri = new Dictionary<string, string>();
            Dictionary<string, string> dctFontUri = new Dictionary<string, string>();

            // Parse each Xps Fixed Document in Xps Document 
            foreach (IXpsFixedDocumentReader fr in xpsFDSR.FixedDocuments)
            {
                // Parse each Xps Fixed Page in Xps Fixed Document 
                foreach (IXpsFixedPageReader p in fr.FixedPages)
                {
                    // For each node the reader reaches, the markup is taken as a string,
                    // rewritten, parsed back into a FixedPage and added as one block.
                    while (p.XmlReader.Read())
                    {
                        string page = p.XmlReader.ReadOuterXml();

                        // Save the external resources into temp path and replace the resource uri. 
                        foreach (XpsFont font in p.Fonts)
                        {
                            string fileName = GetFileName(font.Uri);
                            // The part of the font file name before its first dot must parse as a
                            // GUID, otherwise the Guid constructor throws. The "N" form, 32 hex
                            // digits with no hyphens, names the folder the font is stored in.
                            string fontFlag = new Guid(GetFileName(font.Uri).Split('.')[0]).ToString("N");
                            // The result is AppData\<guid>\<name>.ttf, so fonts with the same base
                            // name from different parts do not collide.
                            fileName = System.IO.Path.Combine(fontFlag, System.IO.Path.GetFileNameWithoutExtension(fileName) + ".ttf");
                            string filePath = String.Format("{0}\\{1}", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), fileName);
                            // The font is written before it is recorded, while images below are
                            // recorded before they are written. Either way a URI already in the
                            // dictionary is skipped.
                            if (!dctFontUri.ContainsKey(font.Uri.OriginalString))
                            {
                                SaveToDisk(font, filePath);
                                dctFontUri.Add(font.Uri.OriginalString, filePath);
                            }
                        }

                        foreach (XpsImage image in p.Images)
                        {
                            string fileName = GetFileName(image.Uri);
                            string filePath = String.Format("{0}\\{1}", System.IO.Path.GetTempPath(), fileName);
                            if (!dctImageUri.ContainsKey(image.Uri.OriginalString))
                            {
                                dctImageUri.Add(image.Uri.OriginalString, filePath);
                                SaveToDisk(image, filePath);
                            }
                        }

                        // Every mapping collected so far is applied to each page, not just the
                        // ones found on that page.
                        foreach (KeyValuePair<string, string> fontUri in dctFontUri)
                        {
                            page = ReplaceAttribute(page, "FontUri", fontUri.Key, fontUri.Value);
                        }

                        foreach (KeyValuePair<string, string> imageUri in dctImageUri)
                        {
                            page = ReplaceAttribute(page, "ImageSource", imageUri.Key, imageUri.Value);
                        }

                        // Generate the Flow Document 
                        FixedPage fixedPage = XamlReader.Load(new MemoryStream(Encoding.Default.GetBytes(page))) as FixedPage;
                        // The cast yields null if the markup does not load as a FixedPage, and
                        // this loop then throws.
                        foreach (UIElement elem in fixedPage.Children)
                        {
                            if (elem is System.Windows.Documents.Glyphs)
                            {
                                Glyphs glyphs = (Glyphs)elem;

                                // Binds each Glyphs element's TextSearch.Text to its own
                                // UnicodeString, so text search over the flow document finds the
                                // glyph text.
                                Binding binding = new Binding();
                                binding.Source = glyphs;
                                binding.Path = new PropertyPath(Glyphs.UnicodeStringProperty);
                                glyphs.SetBinding(TextSearch.TextProperty, binding);
                            }
                        }

                        BlockUIContainer block = new BlockUIContainer();
                        block.Child = fixedPage;
                        block.Margin = new Thickness(0, 0, 0, 0);
                        block.Padding = new Thickness(0, 0, 0, 0);
                        flowDocument.Blocks.Add(block);
                    }
                }
            }
            package.Close();
            // The pack URI is released only after the package closes, so the same URI can be
            // registered again on the next call.
            PackageStore.RemovePackage(packUri);
            return flowDocument;
        }

        /// <summary>
        /// Creates the target folder first, since each font goes to bridator own GUID-named folder.
        /// </summary>
        public static void SaveToDisk(XpsFont font, string path)
        {
            // Fonts go into per-GUID subfolders that may not exist yet.
            string dir = System.IO.Path.GetDirectoryName(path);
            if (!Directory.Exists(dir))
                Directory.CreateDirectory(dir);
            using (Stream fsr = font.GetStream())
            {
                using (FileStream fsw = new FileStream(path, FileMode.Create))
                {
                    // The buffer is sized from the stream's Length, so the stream must report its
                    // length.
                    byte[] buffer = new byte[fsr.Length];
                    fsr.Read(buffer, 0, buffer.Length);
                    if (font.IsObfuscated)
                    {
                        // This is the same GUID as the folder name; the round trip through the "N"
                        // string does not change bridator value.
                        string fontFlag = new Guid(GetFileName(font.Uri).Split('.')[0]).ToString("N");
                        DeobfuscateData(buffer, new Guid(fontFlag));
                    }

                    fsw.Write(buffer, 0, buffer.Length);
                }
            }
        }

        private static void DeobfuscateData(byte[] fontData, Guid guid)
        {
            var guidRawData = guid.ToByteArray();
            // Rewrites only the first 32 bytes, in two passes of 16. Byte j of each pass is XORed
            // with GUID byte 15 - j. For example, bytes 0 and 16 both use GUID byte 15, and bytes
            // 15 and 31 both use GUID byte 0. Data shorter than 32 bytes makes the index go out of
            // range.
            for (var i = 0; i < 2; i++)
            {
                for (var j = 0; j < 16; j++)
                {
                    fontData[j + i * 16] = (byte)(fontData[j + i * 16] ^ guidRawData[15 - j]);
                }
            }
        }

        public static void SaveToDisk(XpsImage image, string path)
        {
            using (Stream fsr = image.GetStream())
            {
                using (FileStream fsw = new FileStream(path, FileMode.Create))
                {
                    byte[] buffer = new byte[fsr.Length];
                    fsr.Read(buffer, 0, buffer.Length);
                    fsw.Write(buffer, 0, buffer.Length);
                }
            }
        }

        public static string GetFileName(Uri uri)
        {
            // A relative URI has no Segments, so its original string is split on '/' and the last
            // piece is taken. For example, "/Resources/a.png" gives "a.png". An absolute URI uses
            // its last path segment instead.
            if (!uri.IsAbsoluteUri)
            {
                string[] segments = uri.OriginalString.Split('/');
                return segments[segments.Length - 1];
            }
            return uri.Segments[uri.Segments.Length - 1];
        }

        public static string ReplaceAttribute(string srs, string attributeName, string replacementValue)
        {
            // Matches the attribute name, case-insensitive, optionally followed by = and a quoted
            // or unquoted value. Every match is replaced with name="replacementValue", and a bare
            // name with no value also gets one.
            return Regex.Replace(srs, String.Format("{0}(?:\\s*=\\s*(\"[^\"]*\"|[^\\s>]*))?", attributeName), String.Format("{0}=\"{1}\"", attributeName, replacementValue), RegexOptions.IgnoreCase | RegexOptions.Compiled);
        }

        public static string ReplaceAttribute(string srs, string attributeName, string attributeValue, string replacementValue)
        {
            // attributeName is not used. Every occurrence of the value anywhere in the markup is
            // replaced, inside or outside that attribute.
            return srs.Replace(attributeValue, replacementValue);
        }
        #endregion


        #region Eventi

        /// <summary>Metodo invocato all'evento information received per aggiornare il planning</summary>
        void model_AggiornatoPlannig(object sender, EventArgs e)
        {
            // Both persistent child controls are redrawn from the model whenever it raises
            // AggiornatoPlanning.
            calendario.Refresh();
            laterale.Refresh();
        }


        /// <summary>Metodo invocato all'evento di pressione del tasto Esc per cancellare il drag della prenotazione.</summary>
        void calendario_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Escape)
                model.AnnullaOperazione();
        }

        #endregion
    }
}
