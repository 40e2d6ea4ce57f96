/*
 * Turns a single UserControl, a collection of UserControls, a FlowDocument, a FixedDocument or a
 * data collection drawn through a template control into an XPS document shown in myReportViewer,
 * from which it can be printed or exported to XPS, CSV or PDF. Every instance path writes its
 * pages through an XpsDocumentWriter into a temp file named by the field temp, which the Closing
 * handler deletes if it still exists. The FlowDocument and FixedDocument constructors also copy
 * that file into the MemoryStream ms and set uri, and the pair ms and uri decides whether SalvaXps
 * and EsportaPdf work from the memory copy or from the temp file. PDF export hands the XPS file to
 * an external converter process and waits for it. The static printing helpers build an XPS package
 * in memory, rebuild its pages as a FlowDocument through ConvertXPSDocumentToFlowDocument and send
 * that to a PrintDialog.
 */
#region Imports

using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.IO.Packaging;
using System.Linq;
using System.Printing;
using System.Text;
using System.Windows;
using System.Windows.Data;
using System.Windows.Markup;
using System.Windows.Media;
using System.Windows.Xps;
using System.Windows.Xps.Packaging;
using System.Windows.Xps.Serialization;
using System.Windows.Documents;
using System.Diagnostics;
using System.Reflection;
using System.Windows.Controls;

#endregion

namespace Main
{

    public partial class ElsatixXPS : Window
    {        
        /// <summary>
        /// Set only by StampaDirettaPDF; while true, EsportaPdf uses pathexport as the full output
        /// path and shows no message. EsportaPdf sets it back to false at the end.
        /// </summary>
        bool swdirettapdf = false;

        /// <summary>
        /// Opened over a MemoryStream by the document constructors; SalvaXps closes it after saving
        /// from memory, and the instance builders close it when it is set.
        /// </summary>
        Package package;

        /// <summary>
        /// Holds the bytes of the finished temp XPS file after the document constructors have run;
        /// with uri non-null, SalvaXps saves these bytes instead of moving the temp file.
        /// </summary>
        MemoryStream ms;

        /// <summary>
        /// Non-null only after the FlowDocument or FixedDocument constructors; createxps and
        /// creadocumento set it to null so that saving uses the temp file.
        /// </summary>
        Uri uri;

        //collezione di dati da stampare
        object collezione;

        //userControl
        UserControl uc;

        bool fixeddimension;

        private FlowDocument flowdoc;

        /// <summary>
        /// Set only by the FlowDocument constructor that takes a flag; the CSV export reads it and
        /// does nothing while it is null.
        /// </summary>
        public FlowDocument FlowDoc
        {
            get
            {
                return flowdoc;
            }
            set
            {
                flowdoc = value;
            }
        }

        /// <summary>
        /// File name handed to Libreria.Varie.SalvaFile by both export handlers.
        /// </summary>
        string nomeexport = string.Empty;
        /// <summary>
        /// Folder under the StampeExport share, or a full file path in direct PDF mode; the export
        /// handlers rewrite it in place, so its value carries over to later exports from the same
        /// window.
        /// </summary>
        string pathexport = string.Empty;
        public string NomeExport
        {
            get
            {
                return nomeexport;
            }
            set
            {
                nomeexport = value;
            }
        }

        public string PathExport
        {
            get
            {
                return pathexport;
            }
            set
            {
                pathexport = value;
            }
        }
        /// <summary>
        /// Path of the XPS file written by the constructors; the Closing handler deletes it,
        /// SalvaXps may move it and EsportaPdf may convert and delete it.
        /// </summary>
        string temp = string.Empty;

        /// <summary>
        /// Passes true for the size flag and lets createxps choose the path from the runtime type
        /// of vista.
        /// </summary>
        public ElsatixXPS(object vista)
        {
            createxps(vista, true);
        }

        public ElsatixXPS(object vista, bool fixeddimension)
        {
            createxps(vista, fixeddimension);
        }

        /// <summary>
        /// Shared body of the two object constructors: an ObservableCollection goes to
        /// createlistofuc, a UserControl is written as one XPS page, and any other object leaves
        /// the window with its layout loaded but no document and no temp file.
        /// </summary>
        void createxps(object vista, bool fixeddimension)
        {
            // InitializeComponent must run before ImpostaPagina, which sets sizes on griglia and
            // myReportViewer created by it.
            InitializeComponent();            
            ImpostaPagina();
            uri = null;

            //verifico se si tratta di una collezione di dati di stampa
            if (vista.GetType().IsGenericType && vista.GetType().GetGenericTypeDefinition() == typeof(ObservableCollection<>))
            {
                // Only the generic type definition is compared, so an ObservableCollection of any
                // item type lands here; createlistofuc then treats each item as a UserControl.
                createlistofuc(vista, fixeddimension);
                Topmost = true;
                return;
            }           

            uc = vista as UserControl;

            // Reached when vista is neither a matching collection nor a UserControl; the Closing
            // handler is not attached on this path.
            if (uc == null)
                return;            

            //percorso temporaneo e nome del file temporaneo usato da XpsDocument per salvare le pagine del documento
            temp = System.IO.Path.GetTempFileName();
            // GetTempFileName creates an empty file at the returned path; it is deleted so
            // XpsDocument can create a new package at that path.
            if (File.Exists(temp))
                File.Delete(temp);
            
            XpsDocument doc = new XpsDocument(temp, FileAccess.ReadWrite);
            

            FixedDocument fixedDoc = new FixedDocument();
            
            // The page is the control's desired size plus 56 on each axis, leaving a 28-unit
            // border on every side; a DesiredSize of 700 by 500 gives a 756 by 556 page. A control
            // that has not been measured yet has a DesiredSize of zero, which gives a 56 by 56
            // page.
            Size ps = new Size(uc.DesiredSize.Width + 56, uc.DesiredSize.Height+56);

            fixedDoc.DocumentPaginator.PageSize = ps;
            
            FixedPage fixedPage = null;
            
            PageContent page = null;
            
            // The imageable area starts at the origin and covers the whole page, so the page is
            // arranged at its full size.
            Rect imageableArea = new Rect(new Point(), ps);
            
            fixedPage = new FixedPage();
            fixedPage.Background = Brushes.White;
            fixedPage.Width = ps.Width;
            fixedPage.Height = ps.Height;
            fixedPage.Measure(ps);            
            fixedPage.Arrange(imageableArea);
            fixedPage.UpdateLayout();

            page = new PageContent();
            
            ((IAddChild)page).AddChild(fixedPage);
            // A 28-unit left and top margin, half of the 56 added above, offsets the page inside
            // its PageContent.
            page.Child.Margin = new Thickness(28, 28, 0, 0);
            page.Width = page.Child.Width+28;
            
            fixedDoc.Pages.Add(page);

            XpsDocumentWriter xdw = XpsDocument.CreateXpsDocumentWriter(doc);

            PrintDocumentImageableArea ia = null;

            // The control itself is serialized as the page content of the XPS package, at the
            // layout it has at this point.
            xdw.Write(uc);
            
            // The control is then measured and arranged at the page size, which changes its live
            // layout in the window that owns it.
            uc.Measure(ps);
            uc.Arrange(new Rect(ps));
            uc.UpdateLayout();
           
            // The viewer gets the sequence read back from the package while doc is still open; the
            // document is closed right after.
            myReportViewer.Document = doc.GetFixedDocumentSequence();
           
            myReportViewer.Document.DocumentPaginator.PageSize = ps;
            
            doc.Close();
            
            
            if (package != null)
                package.Close();

            // Attached only on the successful paths so the temp file is removed when the window
            // closes.
            this.Closing += new System.ComponentModel.CancelEventHandler(ElsatixXPS_Closing);

            Topmost = true;
        }

        /// <summary>
        /// Builds one FixedPage of 825 by 1167 per item of the collection, writes all of them to
        /// the temp XPS file and shows the result. Each control sits in a Grid whose Width and
        /// Height are bound to the page's ActualWidth and ActualHeight, so the control gets the
        /// whole page.
        /// </summary>
        void createlistofuc(object vista, bool fixeddimension)
        {

            #region crea pagine da collezione di uc

            Size sp = new Size(825, 1167);

            //percorso temporaneo e nome del file temporaneo usato da XpsDocument per salvare le pagine del documento
            temp = System.IO.Path.GetTempFileName();
            if (File.Exists(temp))
                File.Delete(temp);

            XpsDocument doc;

            doc = new XpsDocument(temp, FileAccess.ReadWrite, System.IO.Packaging.CompressionOption.Fast);

            FixedDocument fixedDoc = new FixedDocument();

            Size dimodulo = new Size();
                
            // Items are read through ICollection; an item that is not a UserControl makes uc1 null
            // and the next line throws NullReferenceException, and a control that already has a
            // parent makes the Grid's Add throw.
            foreach (var uc in ((ICollection)vista))
            {
                UserControl uc1 = uc as UserControl;

                Grid g = new Grid();
                g.RenderSize = uc1.DesiredSize;
                    
                g.Children.Add(uc1);
                    
                FixedPage fp = new FixedPage();
                fp.Width = sp.Width;
                fp.Height = sp.Height;
                fp.Margin = new Thickness(0);

                fp.Children.Add(g);
                
                // Binding to the page's actual size instead of copying the numbers keeps the Grid
                // in step with any later layout pass of the page.
                Binding bvis = new Binding("ActualWidth"); 
                bvis.Source = fp;
                Binding benab = new Binding("ActualHeight");
                benab.Source = fp;
                    
                g.SetBinding(FrameworkElement.WidthProperty, bvis);
                g.SetBinding(FrameworkElement.HeightProperty, benab);
                    
                dimodulo = new Size(uc1.ActualWidth, uc1.ActualHeight);

                PageContent pagecontent = new PageContent();

                ((IAddChild)pagecontent).AddChild(fp);
                                        
                fixedDoc.Pages.Add(pagecontent);
            }

            XpsDocumentWriter xdw = XpsDocument.CreateXpsDocumentWriter(doc);
            // Here the whole FixedDocument is written, one XPS page per item of the collection.
            xdw.Write(fixedDoc);

            myReportViewer.Document = doc.GetFixedDocumentSequence();

            #endregion

            doc.Close();

            if (package != null)
                package.Close();

            this.Closing += new System.ComponentModel.CancelEventHandler(ElsatixXPS_Closing);

        }

        /// <summary>
        /// Paginates the FlowDocument with its own paginator into the temp XPS file, shows that
        /// file in the viewer and copies its bytes into ms so that export saves from memory.
        /// </summary>
        public ElsatixXPS(FlowDocument flowdoc)
        {

            InitializeComponent();

            ImpostaPagina();

            // package is opened over this first stream and stays attached to it; ms itself is
            // replaced by a new empty stream below before the file bytes are copied in.
            ms = new MemoryStream();
            package = Package.Open(ms, FileMode.Create, FileAccess.ReadWrite);
            // Setting uri together with ms marks this instance for the memory-copy branch of
            // SalvaXps and EsportaPdf.
            string packUriString = "pack://temp.xps";
            uri = new Uri(packUriString);
 
            temp = System.IO.Path.GetTempFileName();
            if (File.Exists(temp))
                File.Delete(temp);

            XpsDocument doc = new XpsDocument(temp, FileAccess.ReadWrite);

            ms = new MemoryStream();

            XpsDocumentWriter xdw = XpsDocument.CreateXpsDocumentWriter(doc);
            
            // The FlowDocument's own paginator is used, so page size and breaks follow the
            // document's settings.
            var paginator = ((IDocumentPaginatorSource)flowdoc).DocumentPaginator;
                      
            xdw.Write(paginator);
            
            myReportViewer.Document = doc.GetFixedDocumentSequence();

            doc.Close();

            
            // The file is reopened only after doc.Close, so the copy taken is of the finished
            // package.
            FileStream fs = File.OpenRead(temp);

            // SetLength grows the stream's buffer to the file length, so GetBuffer can be filled
            // directly by the read and ms.ToArray later returns the file bytes; the int cast
            // limits this to files under 2 GB.
            ms.SetLength(fs.Length);
            fs.Read(ms.GetBuffer(), 0, (int)fs.Length);
            ms.Flush();
            fs.Close();

            Topmost = true;
        }

        /// <summary>
        /// Same steps as the FlowDocument constructor, writing the FixedDocument's paginator, and
        /// also adds an 'Esporta dati' item to the File menu that calls the CSV export.
        /// </summary>
        public ElsatixXPS(FixedDocument fixeddoc)
        {
            InitializeComponent();
           
            ImpostaPagina();
            
            ms = new MemoryStream();
            package = Package.Open(ms, FileMode.Create, FileAccess.ReadWrite);
            string packUriString = "pack://temp.xps";
            uri = new Uri(packUriString);

            temp = System.IO.Path.GetTempFileName();
            if (File.Exists(temp))
                File.Delete(temp);

            XpsDocument doc = new XpsDocument(temp, FileAccess.ReadWrite);
            ms = new MemoryStream();
            
            XpsDocumentWriter xdw = XpsDocument.CreateXpsDocumentWriter(doc);
            
            var paginator = fixeddoc.DocumentPaginator;

            xdw.Write(paginator);
            
            myReportViewer.Document = doc.GetFixedDocumentSequence();
            
            doc.Close();


            FileStream fs = File.OpenRead(temp);
            
            ms.SetLength(fs.Length);
            fs.Read(ms.GetBuffer(), 0, (int)fs.Length);
            ms.Flush();
            fs.Close();

            MenuItem mi = new MenuItem();
            mi.Click += new RoutedEventHandler(mnuesporta_Click);
            mi.Header = "Esporta dati";
            mnuFile.Items.Add(mi);
            

            Topmost = true;
        }

        /// <summary>
        /// Writes the FlowDocument through HeaderedFlowDocumentPaginator at the document's own page
        /// size, keeps it in FlowDoc so the CSV export has a source, and copies the finished file
        /// into ms.
        /// </summary>
        public ElsatixXPS(System.Windows.Documents.FlowDocument flowdoc, bool swstampapiede)
        {
            InitializeComponent();

            ImpostaPagina();

            // The CSV export item is added before FlowDoc is set; clicks only happen once the
            // window is shown, when FlowDoc already holds flowdoc.
            MenuItem mi = new MenuItem();
            mi.Click += new RoutedEventHandler(mnuesporta_Click);
            mi.Header = "Esporta dati";
            mnuFile.Items.Add(mi);

            FlowDoc = flowdoc;

            ms = new MemoryStream();
            package = Package.Open(ms, FileMode.Create, FileAccess.ReadWrite);
            string packUriString = "pack://temp.xps";
            uri = new Uri(packUriString);

            temp = System.IO.Path.GetTempFileName();
            if (File.Exists(temp))
                File.Delete(temp);

            XpsDocument doc = new XpsDocument(temp, FileAccess.ReadWrite);

            ms = new MemoryStream();
            XpsDocumentWriter xdw = XpsDocument.CreateXpsDocumentWriter(doc);
            
            // This paginator variant takes bridator page size from the flow document's own page width
            // and height.
            HeaderedFlowDocumentPaginator dp = new HeaderedFlowDocumentPaginator(flowdoc);
            dp.PageSize = new Size(flowdoc.PageWidth, flowdoc.PageHeight);

            xdw.Write(dp);
            
            myReportViewer.Document = doc.GetFixedDocumentSequence();

            // Giving the viewer the same page size as the written pages keeps the display in step
            // with the printed layout.
            myReportViewer.Document.DocumentPaginator.PageSize = new Size(flowdoc.PageWidth, flowdoc.PageHeight);

            doc.Close();

            FileStream fs = File.OpenRead(temp);
            
            ms.SetLength(fs.Length);
            fs.Read(ms.GetBuffer(), 0, (int)fs.Length);
            ms.Flush();
            fs.Close();

          
            Topmost = true;
        }

        /// <summary>
        /// Exports FlowDoc to CSV: its first block must be a Table, and each row of the table's
        /// first row group becomes one line, with the text of every cell followed by a semicolon.
        /// </summary>
        private void mnuesporta_Click(object sender, RoutedEventArgs e)
        {
            if (FlowDoc == null)
                return;

            Microsoft.Win32.SaveFileDialog dlg = new Microsoft.Win32.SaveFileDialog();           
            dlg.DefaultExt = ".csv"; // Default file extension
            dlg.Filter = "Documento Csv (.csv)|*.csv"; // Filter files by extension
                        
            
            // Show save file dialog box
            Nullable<bool> result = dlg.ShowDialog();

            // Process save file dialog box results
            if (result == true)
            {
                // FirstOrDefault returns null for an empty document, and the as cast returns null
                // when the first block is not a Table; either way the next line throws
                // NullReferenceException.
                Table ftab = FlowDoc.Blocks.FirstOrDefault() as Table;

                // Only RowGroups[0] is exported; rows in any later row group are not written.
                TableRowCollection trc = ftab.RowGroups[0].Rows;
                // StreamWriter without an encoding argument writes UTF-8 and overwrites an
                // existing file.
                StreamWriter strw = new StreamWriter(dlg.FileName);
               
                foreach (TableRow tr in trc)
                {
                    string riga = string.Empty;
                    // A row with cells "A" and "B" gives the line A;B; with a trailing separator,
                    // since every cell appends one.
                    foreach (TableCell tc in tr.Cells)
                        riga += new TextRange(tc.ContentStart, tc.ContentEnd).Text+";";

                    // Each cell adds at least a semicolon, so only a row with no cells is skipped.
                    if (!string.IsNullOrEmpty(riga))
                        strw.WriteLine(riga);
                }
                strw.Flush();
                strw.Close();
            }
        }
            

        /// <summary>
        /// For each item of the collection it creates numerocopie new instances of uc's type, sets
        /// the item as their DataContext and puts each on its own FixedPage of uc.Width + 56 by
        /// uc.Height + 56. The template's Width and Height must be set explicitly, since their
        /// default NaN would carry into every page size below.
        /// </summary>
        void creadocumento(object observableCollection, UserControl uc, int numerocopie)
        {
            // The first generic argument is the item type; for a non-generic object
            // GetGenericArguments returns an empty array and indexing it throws
            // IndexOutOfRangeException.
            Type tipodati = observableCollection.GetType().GetGenericArguments()[0];
            
            if (tipodati == null)
                throw new Exception("La collezione di dati deve essere di tipo ObservableCollection<T>");
             
            Type collectionType = typeof(ObservableCollection<>).MakeGenericType(new[] { tipodati });

            object collection = Activator.CreateInstance(collectionType);

            // The freshly created instance is thrown away and replaced by the caller's collection;
            // only bridator type check remains.
            collection = observableCollection;
         
            // Count is read through reflection and converted with Convert.ToInt16, so a count
            // above 32767 throws OverflowException.
            int numerorecord = Convert.ToInt16(collection.GetType().GetProperty("Count").GetValue(collection, null));
            
            // An empty collection returns before InitializeComponent and ImpostaPagina run, so the
            // window has no loaded content and no Closing handler.
            if (numerorecord == 0)
                return;
            
            collezione = collection;
            this.uc = uc;

            // InitializeComponent is called here, not by the constructors that call this method.
            InitializeComponent();
            ImpostaPagina();
            // With uri and ms null, SalvaXps moves the temp file and EsportaPdf converts the temp
            // file itself.
            uri = null;
            ms = null;
            
            temp = System.IO.Path.GetTempFileName();
            if (File.Exists(temp))
                File.Delete(temp);

            XpsDocument doc = new XpsDocument(temp, FileAccess.ReadWrite);
            

            FixedDocument fixedDoc = new FixedDocument();

            fixedDoc.DocumentPaginator.PageSize = new Size(uc.Width+56,uc.Height+56);
            
            object uci = null;
            FixedPage fixedPage = null;
            

            Size imageSize = new Size(uc.Width+56,uc.Height+56);
            PageContent page = null;
            
            Rect imageableArea = new Rect(new Point(), imageSize);

            // Casting ObservableCollection<T> to IEnumerable<object> works only when T is a
            // reference type; for a value type the as cast yields null and the foreach throws.
            foreach (var ele in collection as IEnumerable<object>)
            {
               
                // Copies of one item are consecutive: 3 items with numerocopie 2 give 6 pages,
                // item 1 twice, then item 2 twice, then item 3 twice; zero or a negative count
                // gives no pages.
                for (int i = 0; i < numerocopie; i++)
                {
                    // Activator.CreateInstance needs a public parameterless constructor on the
                    // template's type.
                    uci = Activator.CreateInstance(uc.GetType());

                    // GetMethod finds only a public InitializeComponent; if the type has none, the
                    // lookup returns null and Invoke throws NullReferenceException.
                    uci.GetType().GetMethod("InitializeComponent").Invoke(uci, null);

                    // Setting DataContext before layout lets bindings in the new instance resolve
                    // against the item.
                    uci.GetType().GetProperty("DataContext").SetValue(uci, ele, null);
                    // consolida runs after DataContext is set and before UpdateLayout, so
                    // templates are applied and choice controls are disabled before the page is
                    // measured.
                    consolida(uci as DependencyObject);
                    uci.GetType().GetMethod("UpdateLayout").Invoke(uci, null);

                    fixedPage = new FixedPage();
                    fixedPage.Background = Brushes.White;
                    fixedPage.Width = uc.Width+56;
                    fixedPage.Height = uc.Height+56;
                    fixedPage.Children.Add(uci as UserControl);
                    
                    fixedPage.Measure(imageSize);
                    fixedPage.Arrange(imageableArea);
                    fixedPage.UpdateLayout();


                    page = new PageContent();
                    
                    ((IAddChild)page).AddChild(fixedPage);
                    // Same 28-unit left and top offset as in createxps, half of the 56 added to
                    // the page size.
                    page.Child.Margin = new Thickness(28, 28, 0, 0);
        
                    page.Width = page.Child.Width+28;
                                        
                    fixedDoc.Pages.Add(page);

                }
            }

            // The viewer shows the in-memory FixedDocument itself, while the XPS file below
            // receives a serialized copy of the same pages.
            myReportViewer.Document = fixedDoc;


            myReportViewer.Document.DocumentPaginator.PageSize=new Size(uc.Width+56,uc.Height+56);
            
            XpsDocumentWriter xdw = XpsDocument.CreateXpsDocumentWriter(doc);

            xdw.Write(fixedDoc.DocumentPaginator);

            doc.Close();

            if (package != null)
                package.Close();
            this.Closing += new System.ComponentModel.CancelEventHandler(ElsatixXPS_Closing);
        }

        /// <summary>
        /// Walks the logical tree of the control: it goes down only through Grid children, of
        /// either Grid type, disables CheckBox and RadioButton children, and calls ApplyTemplate on
        /// every other FrameworkElement it reaches. Children inside panels other than Grid are not
        /// visited.
        /// </summary>
        void consolida(DependencyObject uc)
        {
            if (uc as FrameworkElement == null)
                return;
        
            foreach (var c in LogicalTreeHelper.GetChildren(uc))
            {

                if (c is FrameworkElement)
                {

                    // Grids are only recursed into; ApplyTemplate is not called on the Grid
                    // itself.
                    if (c is System.Windows.Controls.Grid || c is Controlli.Grid)
                        consolida(c as DependencyObject);
                    else
                    {
                        if (c is System.Windows.Controls.CheckBox || c is Controlli.CheckBox
                            || c is System.Windows.Controls.RadioButton)
                            c.GetType().GetProperty("IsEnabled").SetValue(c, false, null);
                        // ApplyTemplate builds the control's visual tree now, so it exists when
                        // the page is laid out and serialized.
                        c.GetType().GetMethod("ApplyTemplate").Invoke(c, null);
                    }
                }
             }
        }

        public ElsatixXPS(object observableCollection, UserControl uc, int numerocopie)
        {
           
            creadocumento(observableCollection, uc, numerocopie);

        }

        /// <summary>
        /// Same as the constructor with a copy count, with one page per item.
        /// </summary>
        public ElsatixXPS(object observableCollection, UserControl uc)
        {
            
            creadocumento(observableCollection, uc, 1);

        }

        /// <summary>
        /// The Exists check matters because SalvaXps moves the temp file and EsportaPdf deletes it,
        /// so it may already be gone when the window closes.
        /// </summary>
        void ElsatixXPS_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            if (!string.IsNullOrEmpty(temp))
                if (File.Exists(temp))
                    File.Delete(temp);
        }

        /// <summary>
        /// Sets the title from the global settings, sizes the window and griglia from the primary
        /// screen minus the space the taskbar takes, then maximizes the window and hooks
        /// StateChanged to ridimensiona.
        /// </summary>
        void ImpostaPagina()
        {
            Title = Libreria.InfoGlobali.TitoloMessaggio;

            // Bounds.Right minus WorkingArea.Right is the space a taskbar takes on the right edge;
            // a 1920-wide screen with no taskbar there gives a width of 1820.
            this.Width = SystemParameters.PrimaryScreenWidth-100-(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right-System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);


            // A 1080-high screen with a 40-high taskbar at the bottom gives 1080 - 100 - 40 = 940.
            this.Height = SystemParameters.PrimaryScreenHeight-100-(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Bottom-System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Bottom);

            this.griglia.Width = SystemParameters.PrimaryScreenWidth-300 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Bottom-System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Bottom);
            this.griglia.Height = SystemParameters.PrimaryScreenHeight-300 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Bottom-System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Bottom);

            // The sizes above apply when the window leaves the maximized state; StateChanged then
            // calls ridimensiona to fit the inner elements to the window.
            this.WindowState = WindowState.Maximized;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            myReportViewer.FitToWidth();
            StateChanged+=new EventHandler(ElsatixXPS_StateChanged);

        }

        void ElsatixXPS_StateChanged(object sender, EventArgs e)
        {
            ridimensiona();
        }

        /// <summary>
        /// Prints to the named printer with one copy; showdialog decides whether the print dialog
        /// is shown first.
        /// </summary>
        public void StampaDiretta(string nomestampante, bool showdialog)
        {
            stampadiretta(nomestampante, 1, showdialog);
        }

        public void StampaDiretta(string nomestampante, int numerocopie, bool showdialog)
        {

            
            stampadiretta(nomestampante, numerocopie, showdialog);
        }

  

        public void StampaDiretta(bool showdialog)
        {
            stampadiretta(string.Empty, 1, showdialog);
        }

        /// <summary>
        /// Prints the viewer's current document with the given copy count on the named queue, or on
        /// the dialog's default queue when the name is empty. The page orientation follows the
        /// shape of the document's pages.
        /// </summary>
        void stampadiretta(string nomestampante, int numerocopie, bool showdialog)
        {

            PrintDialog printDlg = new PrintDialog();

            #region nuova

            // Reads the paginator of whatever the viewer shows, so a window whose constructor set
            // no document throws here.
            DocumentPaginator xdoc = myReportViewer.Document.DocumentPaginator;

            EnumeratedPrintQueueTypes[] enumerationFlags = { EnumeratedPrintQueueTypes.Local, EnumeratedPrintQueueTypes.Shared };

            // LocalPrintServer and the queue list are created only when a printer name is given.
            if (!string.IsNullOrEmpty(nomestampante))
            {
                LocalPrintServer LPS = new LocalPrintServer();
                PrintQueueCollection localPrinterCollection = LPS.GetPrintQueues(enumerationFlags);

                try
                {
                    // A name such as \\srv\Laser becomes Substring(2) = srv\Laser, split into srv
                    // and Laser, giving server \\srv and queue Laser; a name with no second
                    // backslash leaves nomi with one element and nomi[1] throws
                    // IndexOutOfRangeException, which this catch does not handle.
                    if (nomestampante.StartsWith(@"\\"))
                    {
                        string[] nomi = nomestampante.Substring(2).Split(new string[] { @"\" }, StringSplitOptions.None);
                        printDlg.PrintQueue = new PrintQueue(new PrintServer(@"\\" + nomi[0]), nomi[1]);
                    }
                    else
                        printDlg.PrintQueue = new PrintQueue(new PrintServer(), nomestampante);
                }
                catch (PrintQueueException)
                {
                    // If the named queue cannot be opened, the dialog is forced open so the user
                    // can choose a printer.
                    showdialog = true;
                }
            }

          

            // The copy count and orientation are set on the ticket before any dialog opens, so
            // they show there as defaults.
            printDlg.PrintTicket.CopyCount = numerocopie;
            // Wider-than-tall pages print landscape: a 1167 by 825 page gives Landscape, an 825 by
            // 1167 page gives Portrait, and a square page gives Portrait.
            printDlg.PrintTicket.PageOrientation = xdoc.PageSize.Width>xdoc.PageSize.Height? PageOrientation.Landscape:PageOrientation.Portrait;

            if (showdialog)
            {
                // ShowDialog returns a nullable bool; anything other than true, including a
                // cancel, prints nothing.
                if ((bool)printDlg.ShowDialog())
                    printDlg.PrintDocument(xdoc, "In stampa");
               
            }
            else
            
            {
                
                printDlg.PrintDocument(xdoc, "In Stampa");
            }



            #endregion
           
        }

        

        /// <summary>
        /// Menu handler that always shows the print dialog and prints the viewer's document when
        /// the user confirms.
        /// </summary>
        void StampaDocumento(object sender, RoutedEventArgs e)
        {
            PrintDialog printDlg = new PrintDialog();
            if ((bool)printDlg.ShowDialog())
            {
                DocumentPaginator xdoc = myReportViewer.Document.DocumentPaginator;
                printDlg.PrintDocument(xdoc, "In stampa");
            }
        }

        /// <summary>
        /// Saves the current document as XPS into a per-terminal folder on the shared server, runs
        /// the external converter on it to write a PDF, then deletes that XPS file. In direct mode
        /// the output path is pathexport as given; otherwise pathexport is placed under the
        /// StampeExport share and SalvaFile supplies the target.
        /// </summary>
        void EsportaPdf(object sender, RoutedEventArgs e)
        {
            string percorso = string.Empty;

            //creare la cartella con la stessa univocita' al terminale per evitare concorrenza tra route diverse che utilizzino lo stesso nome file
            //esempio 2 terminali diversi potrebbero emettere stampe diverse e creare lo stesso nome file (c'è da esaminare nel caso di asincronicità tra aree)

            string pf = @"\\" + Libreria.InfoGlobali.NomeServer +@"\"+ Libreria.InfoGlobali.NomeCartellaCondivisa + @"\TempXps\" + Libreria.InfoGlobali.NomeTerminale + @"\";

            // CreateDirectory also creates any missing parent folders below the share.
            if (!Directory.Exists(pf))
                Directory.CreateDirectory(pf);
                
            // Path.Combine adds its own separator, so the trailing backslash is removed first.
            if (pf.EndsWith(@"\"))
                pf = pf.Substring(0, pf.Length - 1);

            string nomefilexps = "xps" + DateTime.Now.ToString("ddMMyyyyHH:mm:ss") + ".xps";
            
            // ':' is not allowed in Windows file names, so the time separators in the stamp become
            // underscores.
            nomefilexps=nomefilexps.Replace(':', '_');

            string filexps=System.IO.Path.Combine(pf,nomefilexps);
            
            #region salva documento in formato xps

            // In this branch SalvaXps also closes the package and the window; otherwise the
            // window's own temp file is the converter's input.
            if (uri != null && ms!=null)
            {
                SalvaXps(filexps);
                
            }
            else
                filexps = temp;
            
            #endregion


            #region salvataggio su percorso pdf

            string pathsavepdf = @"\\" + Libreria.InfoGlobali.NomeServer +@"\"+ Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";

            // In direct mode pathexport is the full PDF path set by StampaDirettaPDF; otherwise it
            // is first placed under \\NomeServer\NomeCartellaCondivisa\StampeExport.
            if (swdirettapdf)
            {
                percorso = pathexport;
                
            }
            else
            {
                pathexport = @"\\" + Libreria.InfoGlobali.NomeServer +@"\"+ Libreria.InfoGlobali.NomeCartellaCondivisa +@"\StampeExport\" + pathexport;
            
                percorso = Libreria.Varie.SalvaFile(pathexport, nomeexport, "pdf");
            }
            // Conversion runs only when an output path came back.
            if (percorso != null)
            {
                #region nuovo stampaxps

                Libreria.Varie.RiposizionaDirectory();

                Process p = new Process();

                // The converter is looked up under the process's current directory, so it depends
                // on the working directory at the time of the call.
                p.StartInfo.WorkingDirectory = Environment.CurrentDirectory + @"\gxps";
                p.StartInfo.FileName = Environment.CurrentDirectory + @"\gxps\gxps.exe";

                // ArgumentList quotes each argument on its own, so paths with spaces reach the
                // converter as single arguments.
                p.StartInfo.ArgumentList.Add("-sDEVICE=pdfwrite");
                p.StartInfo.ArgumentList.Add("-sOutputFile=" + percorso);
                p.StartInfo.ArgumentList.Add("-dNOPAUSE");
                p.StartInfo.ArgumentList.Add(filexps);
                
                p.StartInfo.CreateNoWindow = false;
                p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                
                try
                {
                    p.Start();
                }
                catch (Exception)
                {
                    throw;
                }
                
                // Waiting for the converter to exit ensures it has finished with the XPS input
                // before that file is deleted.
                p.WaitForExit();

                if (!swdirettapdf)
                    MessageBox.Show("File pdf salvato correttamente");

                // When the input was the temp file, deleting it here makes the Closing handler's
                // Exists check skip it.
                File.Delete(filexps);

                #endregion

            }

            #endregion

            // Cleared on every run, so direct mode lasts for one export only.
            swdirettapdf = false;
        }

        /// <summary>
        /// Places pathexport under \\NomeServer\NomeCartellaCondivisa\StampeExport, asks SalvaFile
        /// for an .xps target and saves the document there through SalvaXps.
        /// </summary>
        void EsportaXps(object sender, RoutedEventArgs e)
        {

            #region salvataggio su percorso xps

            // An empty pathexport becomes the share root; a value that already contains the root
            // is kept, so calling this again does not add the prefix twice; any other value, say
            // X, becomes the root followed by \X.
            string pathsavexps = @"\\" + Libreria.InfoGlobali.NomeServer +@"\"+ Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            if (string.IsNullOrEmpty(pathexport))
                pathexport = pathsavexps;
            else
            {
                if (!pathexport.Contains(pathsavexps))
                {
                    pathexport = @"\\" + Libreria.InfoGlobali.NomeServer +@"\"+ Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\" + pathexport;
                
                }
            }

            string fileexport = Libreria.Varie.SalvaFile(pathexport, nomeexport, "xps");

            if (fileexport != null)
               SalvaXps(fileexport);
            #endregion
        }


        /// <summary>
        /// Writes the document to nomefile from one of two sources chosen by the same ms and uri
        /// test as EsportaPdf.
        /// </summary>
        void SalvaXps(string nomefile)
        {
             // Memory branch: ms.ToArray copies the file bytes taken in the constructor,
             // FileMode.Create overwrites nomefile, then the package and the window are closed and
             // uri is removed from PackageStore. Temp branch: File.Move throws if nomefile already
             // exists and leaves nothing at temp, so the Closing handler's delete is skipped.
             if (uri != null && ms!=null)
            {
                byte[] buffer = ms.ToArray();

                FileStream fsDest = new FileStream(nomefile, FileMode.Create);
                fsDest.Write(buffer, 0, buffer.Length);
                fsDest.Flush();
                fsDest.Close();

                package.Close();
                Close();
                //anche lo store package va eliminato
                PackageStore.RemovePackage(uri);
            }
            else
                File.Move(temp, nomefile);
            
        }
        

        void Ridimensiona(object sender, SizeChangedEventArgs e)
        {
            ridimensiona();
        }

        /// <summary>
        /// Sets griglia, the viewer and the dock to the window's current Width and Height, with the
        /// viewer pinned to the top left.
        /// </summary>
        private void ridimensiona()
        {

            
            myReportViewer.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
            myReportViewer.VerticalAlignment = System.Windows.VerticalAlignment.Top;

            this.griglia.Width = this.Width;
            this.griglia.Height =this.Height;

            myReportViewer.Width = this.Width;
            myReportViewer.Height = this.Height;
            
            dock.Width = this.Width;
        }

        #region stampa uc

        /// <summary>
        /// Prints a control at its natural size: it is serialized into an in-memory XPS package,
        /// serialized again through VisualDocumentPaginator onto pages of dimpagina, rebuilt as a
        /// FlowDocument by ConvertXPSDocumentToFlowDocument and sent to a PrintDialog.
        /// </summary>
        public static void StampaUC(UserControl dastampare, bool swLandscape)
        {
         
            #region stampa uc

            UserControl uc = dastampare;

            FrameworkElement element = (FrameworkElement)uc;
            
            // Measuring with unlimited space gives the control bridator natural size, which becomes the
            // XPS page size.
            element.Measure(new Size(int.MaxValue, int.MaxValue));
            
            // Measure and Arrange at the natural size give the control a real layout before it is
            // serialized.
            Size size = element.DesiredSize;
            
            element.Arrange(new Rect(new Point(), size));
            
            MemoryStream ms = new MemoryStream();

            // The pack URI carries a second-resolution timestamp; any package already registered
            // under the same URI is removed before AddPackage.
            string packUriString = "pack://temp" + DateTime.Now.ToString("yyyyMMddHHmmss") + ".xps";

            Uri uri = new Uri(packUriString);

            DocumentPaginator xpsdp;
            // Landscape swaps the two sides of the portrait page, 794 by 1120 becoming 1120 by
            // 794.
            Size dimpagina = new Size(794, 1120);
            if (swLandscape)
                dimpagina = new Size(1120, 794);


            #region nuova gestione stampa

            using (Package package = Package.Open(ms, FileMode.Create))
            {
                if (PackageStore.GetPackage(uri) != null)
                    PackageStore.RemovePackage(uri);

                PackageStore.AddPackage(uri, package);

                using (XpsDocument xpsDocument =new XpsDocument(package,CompressionOption.Fast,packUriString))
                {
                    // SaveAsXaml writes the control as the content of the XPS document in this
                    // package.
                    XpsSerializationManager xpsSerializationManager = new XpsSerializationManager(new XpsPackagingPolicy(xpsDocument), false);
                    xpsSerializationManager.SaveAsXaml(uc);

                    // The paginator is read while the package and document are still open.
                    xpsdp = xpsDocument.GetFixedDocumentSequence().DocumentPaginator;

                    xpsdp.PageSize = size;

                }
                PackageStore.RemovePackage(uri);
            }

            // The second package is opened over the same MemoryStream with FileMode.Create; its
            // result is what ms holds when it is converted below.
            using (Package package = Package.Open(ms, FileMode.Create))
            {

                using (XpsDocument xpsDocument = new XpsDocument(package,CompressionOption.Fast, packUriString))
                {
                    VisualDocumentPaginator vbp = new VisualDocumentPaginator(xpsdp, new Size(dimpagina.Width, dimpagina.Height), new Size(0, 0));

                    XpsSerializationManager xpsSerializationManager1 = new XpsSerializationManager(new XpsPackagingPolicy(xpsDocument), false);
                    xpsSerializationManager1.SaveAsXaml(vbp);

                }
                PackageStore.RemovePackage(uri);

            }
            // The converter opens ms as a read-only package and registers it under its own fixed
            // pack URI.
            FlowDocument flw = ConvertXPSDocumentToFlowDocument(ms);

            if (flw != null)
            {
                PrintDialog printDlg = new PrintDialog();
                
                // Page ranges are turned off in the dialog, so the user cannot pick a subset of
                // pages.
                printDlg.UserPageRangeEnabled = false;
                DocumentPaginator paginator = ((IDocumentPaginatorSource)flw).DocumentPaginator;

                // Orientation is set on the ticket before the dialog opens, so it shows there as
                // the default.
                if (swLandscape)
                    printDlg.PrintTicket.PageOrientation = System.Printing.PageOrientation.Landscape;

                printDlg.ShowDialog();
                
                printDlg.PrintDocument(paginator, "Printing");
            }
            #endregion

            #endregion
        }

        /// <summary>
        /// Makes a shallow copy: creates a new instance of the same type and copies every public
        /// writable property value, so reference-type properties end up shared between the two
        /// objects.
        /// </summary>
        static object CloneObject(object o)
        {
            // InvokeMember with BindingFlags.CreateInstance calls the public parameterless
            // constructor and throws MissingMethodException if there is none; an indexer property
            // makes GetValue with a null index throw.
            Type typeSource = o.GetType();
            
            // Get all the properties of source object type  
            PropertyInfo[] propertyInfo = typeSource.GetProperties();

            // Create a new instance of the source type  
            object objTarget = typeSource.InvokeMember("", BindingFlags.CreateInstance, null, o, null);
            
            // Assign all source property to taget object 's properties  
            foreach (PropertyInfo property in propertyInfo)
            {
                // Check whether property can be written to  
                if (property.CanWrite)
                    property.SetValue(objTarget, property.GetValue(o, null), null);
            }
            return objTarget;
        }    
        
        #endregion

        #region stampa di una collezione o lista di elementi di stampa come UC

        /// <summary>
        /// Prints a collection of UserControls one per 794 by 1120 page: the pages are written to a
        /// temp XPS file, copied into memory, rebuilt as a FlowDocument and sent to a PrintDialog.
        /// </summary>
        public static void StampaListaUC(object listofUC)
        {
            #region crea pagine da collezione di uc per stampa diretta

            Size sp = new Size(794, 1120);

            // GetTempFileName creates the file, so it is deleted before XpsDocument creates a
            // package at that path.
            string path = System.IO.Path.GetTempFileName();
            if (File.Exists(path))
                File.Delete(path);

            XpsDocument doc;

            doc = new XpsDocument(path, FileAccess.ReadWrite);

            FixedDocument fixedDoc = new FixedDocument();


            Size dimodulo = new Size();

            // As in createlistofuc, an item that is not a UserControl, or a control that already
            // has a parent, makes the Grid's Add throw.
            foreach (var uc in ((ICollection)listofUC))
            {
                UserControl uc1 = uc as UserControl;
                    
                Grid g = new Grid();
                    
                g.Children.Add(uc1);
                    
                FixedPage fp = new FixedPage();
                    
                fp.Width = sp.Width;
                fp.Height = sp.Height;
                fp.Margin = new Thickness(0);

                fp.Children.Add(g);

                Binding bvis = new Binding("ActualWidth");
                bvis.Source = fp;
                Binding benab = new Binding("ActualHeight");
                benab.Source = fp;

                g.SetBinding(FrameworkElement.WidthProperty, bvis);
                g.SetBinding(FrameworkElement.HeightProperty, benab);

                dimodulo = new Size(uc1.ActualWidth, uc1.ActualHeight);
                PageContent pagecontent = new PageContent();

                ((IAddChild)pagecontent).AddChild(fp);

                fixedDoc.Pages.Add(pagecontent);
            }

            XpsDocumentWriter xdw = XpsDocument.CreateXpsDocumentWriter(doc);
            xdw.Write(fixedDoc);

            doc.Close();

            MemoryStream ms = new MemoryStream();
            
            // The file is read only after doc.Close, so the copy in ms is the finished package.
            using (FileStream fs = new FileStream(path, FileMode.Open, FileAccess.Read))
            {
                byte[] b = new byte[fs.Length];
                fs.Read(b, 0, (int)fs.Length);
                ms.Write(b, 0, (int)fs.Length);
            }

            // ConvertXPSDocumentToFlowDocument needs ms to hold a complete XPS package.
            FlowDocument flw = ConvertXPSDocumentToFlowDocument(ms);

            if (flw != null)
            {
                PrintDialog printDlg = new PrintDialog();

                printDlg.UserPageRangeEnabled = false;
                DocumentPaginator paginator = ((IDocumentPaginatorSource)flw).DocumentPaginator;

                printDlg.ShowDialog();

                printDlg.PrintDocument(paginator, "Printing");

            }
            #endregion


        }

        #endregion

        /// <summary>
        /// Rebuilds an in-memory XPS package as a FlowDocument: each fixed page's markup is read,
        /// its font and image references are pointed at local files, it is parsed back into a
        /// FixedPage and added as a BlockUIContainer. The first page's size sets the flow
        /// document's page size, so each fixed page fills one flow page.
        /// </summary>
        static FlowDocument ConvertXPSDocumentToFlowDocument(MemoryStream stream)
        {
            FlowDocument flow = new FlowDocument();
            flow.FlowDirection = FlowDirection.LeftToRight;

            // The stream is opened read-only with FileMode.Open, so it must already hold a
            // complete package.
            Package package = Package.Open(stream, FileMode.Open, FileAccess.Read);

            string packUriString = "pack://temp.xps";

            Uri uri1 = new Uri(packUriString);

            // The package is registered under a fixed pack URI so the XpsDocument below can
            // resolve bridator parts; a second package already registered under the same URI makes
            // AddPackage throw, which is why it is removed again at the end.
            PackageStore.AddPackage(uri1, package);

            XpsDocument doc = new XpsDocument(package, CompressionOption.Fast, packUriString);

            DocumentPaginator dp = ((IDocumentPaginatorSource)doc.GetFixedDocumentSequence()).DocumentPaginator;
                
            // Only page 0 is read to size the flow document; pages of other sizes keep the first
            // page's size.
            DocumentPage page = dp.GetPage(0);
                

            flow.PageHeight = page.Size.Height;
            flow.PageWidth = page.Size.Width;

            // No column gap, a column as wide as the page and no padding give each flow page a
            // single column exactly the size of a fixed page.
            flow.ColumnGap = 0;
            flow.ColumnWidth = page.Size.Width;
            flow.PagePadding = new Thickness(0.0, 0.0, 0.0, 0.0);
                
            DocumentPaginator paginator = ((IDocumentPaginatorSource)flow).DocumentPaginator;
            paginator.PageSize = page.Size;

            // Fonts and images are collected across all pages; both maps are keyed by the part
            // URI's original string, so each part is handled once.
            IXpsFixedDocumentSequenceReader seqReader = doc.FixedDocumentSequenceReader;
            Dictionary<string, string> ImageMap = new Dictionary<string, string>();
            Dictionary<string, string> FontMap = new Dictionary<string, string>();

            #region nuova gestione conversione

            foreach (IXpsFixedDocumentReader docReader in seqReader.FixedDocuments)
            {
                foreach (IXpsFixedPageReader pageReader in docReader.FixedPages)
                {
                    #region legge tutti i dati contenuti in ogni pagina                        
                    // Each Read and ReadOuterXml pair takes the markup of the node the reader is
                    // on and moves past it; each string is then rewritten and parsed as a
                    // FixedPage.
                    while (pageReader.XmlReader.Read())
                    {
                        string xamlmarkup = pageReader.XmlReader.ReadOuterXml();
                        foreach (XpsFont font in pageReader.Fonts)
                        {
                            string filename = GetFileName(font.Uri);
                            // The part's file name before the first dot must parse as a GUID, or
                            // new Guid throws FormatException.
                            string guidname = new Guid(GetFileName(font.Uri).Split('.')[0]).ToString("N");

                            filename = Path.Combine(guidname, Path.GetFileNameWithoutExtension(filename) + ".ttf");
                                
                            string paths = String.Format(@"{0}\{1}", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), filename);
                            if (!FontMap.ContainsKey(font.Uri.OriginalString))
                            {
                                // Every font URI maps to the first file in the system Fonts folder
                                // whose path contains segoeuii.ttf; First throws
                                // InvalidOperationException when no such file exists.
                                FontMap.Add(font.Uri.OriginalString, Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.Fonts)).ToList().First(x => x.Contains(@"segoeuii.ttf")));
                            }
                        }
                        foreach (XpsImage image in pageReader.Images)
                        {
                            string filename = GetFileName(image.Uri);
                            string paths = String.Format(@"{0}\{1}", Path.GetTempPath(), filename);
                            // Each image is written once to the user's temp folder under its part
                            // file name, and its URI maps to that path.
                            if (!ImageMap.ContainsKey(image.Uri.OriginalString))
                            {
                                ImageMap.Add(image.Uri.OriginalString, paths);
                                SaveToDisk(image, paths);
                            }
                        }


                        // This ReplaceAttribute overload ignores the attribute name and replaces
                        // every occurrence of the URI text anywhere in the markup.
                        foreach (KeyValuePair<string, string> uri in FontMap)
                        {
                            xamlmarkup = ReplaceAttribute(xamlmarkup, "FontUri", uri.Key, uri.Value);
                        }

                        foreach (KeyValuePair<string, string> uri in ImageMap)
                        {
                            xamlmarkup = ReplaceAttribute(xamlmarkup, "ImageSource", uri.Key, uri.Value);
                        }

                        // XamlReader.Load takes a stream, so the markup is encoded as UTF-16; if
                        // the result is not a FixedPage, fixedPage is null and the next loop
                        // throws NullReferenceException.
                        FixedPage fixedPage = System.Windows.Markup.XamlReader.Load(new MemoryStream(Encoding.Unicode.GetBytes(xamlmarkup))) as FixedPage;

                        // Binding TextSearch.Text to each Glyphs element's UnicodeString makes the
                        // element's text available through that attached property.
                        foreach (UIElement uie in fixedPage.Children)
                        {
                            if (uie is Glyphs)
                            {
                                Glyphs glyph = (Glyphs)uie;
                                Binding bind = new Binding();
                                bind.Source = glyph;
                                bind.Path = new System.Windows.PropertyPath(Glyphs.UnicodeStringProperty);
                                glyph.SetBinding(TextSearch.TextProperty, bind);
                            }
                        }

                        // Wrapping the page in a BlockUIContainer with zero margin and padding
                        // lets it fill one column of the flow document.
                        BlockUIContainer block = new BlockUIContainer();
                        block.Child = fixedPage;
                        block.Margin = new Thickness(0);
                        block.Padding = new Thickness(0);
                        flow.Blocks.Add(block);
                    }
                    #endregion
                }
            }

            #endregion

            package.Close();

            PackageStore.RemovePackage(uri1);

           
            return flow;
        }

        public static void SaveToDisk(XpsFont font, string path)
        {
            //occorre accertarsi che esista la directory di salvataggio dei font se nn esiste la crea

            string dirname = Path.GetDirectoryName(path);
            if (!Directory.Exists(dirname))
                Directory.CreateDirectory(dirname);

            // Files shorter than 32 bytes make the XOR loop below index past the buffer.
            using (Stream stream = font.GetStream())
            {
                using (FileStream outFont = new FileStream(path, FileMode.Create))
                {
                    byte[] buff = new byte[stream.Length];
                    stream.Read(buff, 0, buff.Length);
                    if (font.IsObfuscated)
                    {
                        Guid guid = new Guid(Path.GetFileName(font.Uri.ToString()).Split('.')[0]);
                        string guidstr = guid.ToString("N");
                        // The key is the 32 hex digits of the N form read in order: key[0] comes
                        // from digits 0 and 1, key[1] from digits 2 and 3, and so on.
                        byte[] guidarr = new byte[16];
                        for (int i = 0; i < guidarr.Length; ++i)
                        {
                            guidarr[i] = System.Convert.ToByte(guidstr.Substring(i * 2, 2), 16);
                        }
                        // The key is applied in reverse: bytes 0 and 16 are XORed with key[15],
                        // bytes 15 and 31 with key[0].
                        for (int i = 0; i < 2; ++i)
                        {
                            for (int j = 0; j < 16; ++j)
                            {
                                buff[j + i * 16] ^= guidarr[15 - j];
                            }
                        }
                    }
                    outFont.Write(buff, 0, buff.Length);
                }
            }
        }

        /// <summary>
        /// Same copy as the font overload of SaveToDisk, except that the file name is taken from
        /// the URI as in GetFileName and the output folder must already exist.
        /// </summary>
        void DeobfuscateFont(XpsFont font, string outname)
        {
            using (Stream stream = font.GetStream())
            {
                using (FileStream outFont = new FileStream(outname, FileMode.Create))
                {
                    byte[] buff = new byte[stream.Length];
                    stream.Read(buff, 0, buff.Length);
                    if (font.IsObfuscated)
                    {
                        string filename = string.Empty;
                        if (!font.Uri.IsAbsoluteUri)
                        {
                            string[] parts = font.Uri.OriginalString.Split('/');
                            filename = parts[parts.Length - 1];
                        }
                        else
                            filename = font.Uri.Segments[font.Uri.Segments.Length - 1];

                        string guidstr = new Guid(filename.Split('.')[0]).ToString("N");
                        byte[] guidarr = new byte[16];
                        for (int i = 0; i < guidarr.Length; ++i)
                            guidarr[i] = System.Convert.ToByte(guidstr.Substring(i * 2, 2), 16);
                        // j = 15 - (i % 16) gives 15 for i = 0, 0 for i = 15 and 15 again for i =
                        // 16, the same pairing as the nested loops in SaveToDisk.
                        for (int i = 0; i < 32; ++i)
                        {
                            int j = guidarr.Length - (i % guidarr.Length) - 1;
                            buff[i] ^= guidarr[j];
                        }
                    }
                    outFont.Write(buff, 0, buff.Length);
                }
            }
        }

        /// <summary>
        /// Applies the same reversed XOR pattern to the first 32 bytes of fontData in place, taking
        /// the key from a Guid value.
        /// </summary>
        static void DeobfuscateData(byte[] fontData, Guid guid)
        {
            // Guid.ToByteArray stores the first three GUID fields little-endian, so for bytes 0 to
            // 7 this key order differs from the hex-digit order used in the two methods above;
            // bytes 8 to 15 match.
            byte[] guidBytes = guid.ToByteArray();

            for (int i = 0; i < 2; ++i)
            {
                for (int j = 0; j < 16; ++j)
                {
                    fontData[j + i * 16] = (byte)(fontData[j + i * 16] ^ guidBytes[15 - j]);
                }
            }
        }

        /// <summary>
        /// Copies an XPS image part byte for byte to path, overwriting any existing file.
        /// </summary>
        public static void SaveToDisk(XpsImage image, string path)
        {
            using (Stream stream = image.GetStream())
            {
                using (FileStream outFont = new FileStream(path, FileMode.Create))
                {
                    byte[] buff = new byte[stream.Length];
                    stream.Read(buff, 0, buff.Length);
                    outFont.Write(buff, 0, buff.Length);
                }
            }
        }



        /// <summary>
        /// Returns the last path segment: a relative /Resources/a.png gives a.png, and an absolute
        /// pack URI ending in /Pages/1.fpage gives 1.fpage; a relative URI ending in a slash gives
        /// an empty string.
        /// </summary>
        public static string GetFileName(Uri uri)
        {
            if (!uri.IsAbsoluteUri)
            {
                string[] parts = uri.OriginalString.Split('/');
                return parts[parts.Length - 1];
            }
            else
            {
                return uri.Segments[uri.Segments.Length - 1];
            }
        }

        /// <summary>
        /// Case-insensitive regex that matches the attribute name with an optional =value, either
        /// double-quoted or unquoted, and writes name="replacement" in its place;
        /// ImageSource="a.png" becomes ImageSource="C:\t.png". The name is inserted unescaped into
        /// the pattern, and a bare occurrence of the name inside other text also matches.
        /// </summary>
        public static string ReplaceAttribute(string srs, string attributeName, string replacementValue)
        {
            return System.Text.RegularExpressions.Regex.Replace(srs,
                string.Format(@"{0}(?:\s*=\s*(""[^""]*""|[^\s>]*))?", attributeName),
                string.Format(@"{0}=""{1}""", attributeName, replacementValue),
                System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Compiled);
        }

        /// <summary>
        /// attributeName is not used: every case-sensitive occurrence of attributeValue in the text
        /// is replaced, wherever it appears.
        /// </summary>
        public static string ReplaceAttribute(string srs, string attributeName, string attributeValue, string replacementValue)
        {
            return srs.Replace(attributeValue, replacementValue);
        }

        private void MenuItem_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Passes null as the output path.
        /// </summary>
        public void StampaDirettaPDF()
        {
            StampaDirettaPDF(null);
        }

        /// <summary>
        /// Turns on direct mode and calls EsportaPdf at once with pathfile as the full PDF path,
        /// without going through the export menu.
        /// </summary>
        public void StampaDirettaPDF(string pathfile)
        {
            swdirettapdf = true;
            pathexport = pathfile;
            EsportaPdf(this, new RoutedEventArgs());
        }

        public static void StampaWPF(UserControl modulo)
        {

            PrintDialog printDialog = new PrintDialog();
            if (printDialog.ShowDialog() == true)
            {
                PrintCapabilities capabilities =
                        printDialog.PrintQueue.GetPrintCapabilities(printDialog.PrintTicket);
                // The control is scaled by the smaller of the two ratios so it fits the printable
                // area with bridator aspect kept; a control with zero actual size gives an infinite
                // scale.
                double scale = Math.Min(capabilities.PageImageableArea.ExtentWidth /
                               modulo.ActualWidth, capabilities.PageImageableArea.ExtentHeight /
                               modulo.ActualHeight);
                // An imageable area of 720 by 1000 with a 900 by 600 control gives min(0.8, 1.667)
                // = 0.8; the transform stays on the control after printing, so it keeps the scaled
                // layout on screen.
                modulo.LayoutTransform = new System.Windows.Media.ScaleTransform(scale, scale);
                Size sz = new Size(capabilities.PageImageableArea.ExtentWidth,
                                  capabilities.PageImageableArea.ExtentHeight);
                // Measure and Arrange at the imageable size and origin lay the scaled control out
                // on the printable area before PrintVisual sends it.
                modulo.Measure(sz);
                modulo.Arrange(new Rect(new System.Windows.Point(capabilities.PageImageableArea.OriginWidth,
                   capabilities.PageImageableArea.OriginHeight), sz));
                printDialog.PrintVisual(modulo, "First Fit to Page WPF Print");
            }
        }

    }
}
