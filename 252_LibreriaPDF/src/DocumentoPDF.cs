/*
 * Produces PDF output in two separate ways. The first way writes raw PDF objects by hand into the
 * in-memory stream filepdf. The default constructor and the collection constructor use it,
 * together with ScriviTesto, DisegnaLinea, DisegnaRettangolo and NuovaPagina, and FinalizzaPDF
 * ends it by writing the catalog, page tree, xref and trailer and then asking for a file name. The
 * second way is the UserControl-only constructor, which walks a WPF visual tree and draws it
 * through iTextSharp straight to a chosen file. On the hand-written path, oggetti numbers objects
 * in write order, so hard-coded references hold only while that order is kept. Every path flips
 * WPF's top-down y axis with lunghezzamodulo.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using iTextSharp.text;
using iTextSharp.text.pdf;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Shapes;
using Libreria;
using System.Windows.Media;
using System.Collections.ObjectModel;
using Microsoft.Win32;

namespace LibreriaPDF
{
    /// <summary>
    /// WPF measures y downward from the top edge, while PDF measures it upward from the bottom
    /// edge, so every drawing method turns a control y into lunghezzamodulo - y.
    /// </summary>
    public class DocumentoPDF
    {
        /// <summary>
        /// Page height in points, used for that flip. The default 842 is the height of an A4 page
        /// and matches the 595 by 842 MediaBox that FinalizzaPDF writes when there is no control.
        /// The collection and UserControl constructors replace it with the control's Height.
        /// </summary>
        private double lunghezzamodulo = 842;
        /// <summary>
        /// iTextSharp document, opened and closed only by the UserControl-only constructor. The
        /// hand-written path never uses it.
        /// </summary>
        iTextSharp.text.Document documentopdf = new iTextSharp.text.Document();
        /// <summary>
        /// Byte position in filepdf taken when a page's content stream opens. finepagina subtracts
        /// it from the stream length to get the value it writes as the length object.
        /// </summary>
        long startstream = 0;
        /// <summary>
        /// iTextSharp direct content of the current page, set only by the UserControl-only
        /// constructor. disegnaelementi, disegnalinea(object), disegnarettangolo,
        /// scrivitesto(object) and writetext draw through it, so they work only on that path.
        /// </summary>
        private PdfContentByte cb = null;
        Dictionary<int, string> fontsfile;
        /// <summary>
        /// Maps a font number N, used as /FN in content, to the family name plus "", "Bold",
        /// "Italic" or "BoldItalic". Only the collection constructor fills it, and that constructor
        /// reads it back to choose a font for each text element.
        /// </summary>
        public Dictionary<int,string> FontsFile
        {
            get { return fontsfile; }
            set { fontsfile = value; }
        }
        /// <summary>
        /// Control being rendered. It stays null in the default constructor, and FinalizzaPDF
        /// checks it to choose between the A4 box and the control's size.
        /// </summary>
        UserControl uc = null;
        /// <summary>
        /// Raw PDF bytes for the hand-written path. FinalizzaPDF copies them to the file and
        /// disposes the stream, so no writing call may follow FinalizzaPDF.
        /// </summary>
        MemoryStream filepdf;
        /// <summary>
        /// One entry per PDF object written so far; bridator count is the number of the next object, so
        /// every hard-coded reference ("3 0 R", "9 0 R", "12 0 R") depends on the exact order of
        /// writes.
        /// </summary>
        List<Object> oggetti;
        /// <summary>
        /// Page object numbers in creation order. FinalizzaPDF writes them as /Kids and their count
        /// as /Count, and nuovapagina treats a non-empty list as a sign that a page is open and
        /// must be closed first.
        /// </summary>
        List<PageReference> kids;
        /// <summary>
        /// Flat list of drawable controls collected by getelementi. The collection constructor
        /// rebuilds it for every item it renders.
        /// </summary>
        List<ElementoWpf> elementi;
        private double percy;
        private double percx;
        /// <summary>
        /// inizializza una nuova pagina
        /// </summary>
        public DocumentoPDF()
        {
            // The header goes first, so each offset recorded later counts from the very start of
            // the file.
            string testo = "%PDF-1.7\n";
            filepdf = new MemoryStream();
            // Convertire il testo in un array di byte
            UTF8Encoding encoding = new UTF8Encoding();
            byte[] byteArray = encoding.GetBytes(testo);
            filepdf.Write(byteArray, 0, byteArray.Length);
            filepdf.Flush();
            oggetti = new List<Object>();
            kids = new List<PageReference>();
            // Numbering from here: Info is object 1, 2 and 3 are reserved, the four Courier fonts
            // are 4 to 7, the encoding is 8, the resource dictionary is 9, the color-space
            // dictionary is 10 and the raw array is 11. nuovapagina then makes the first page 12
            // and its content stream 13.
            scrivioggetto(intestazione());
            // Reserves numbers 2 and 3 without writing any bytes. FinalizzaPDF later writes the
            // catalog and the page tree under those numbers.
            for (int i = 0; i < 2; i++)
                oggetti.Add(new Object());
            // font Courier
            string t = "/Type /Font";
            t += "\n/Subtype /Type1";
            t+="\n/Name /F1";
            // All four fonts point at the WinAnsi encoding. It is object 8 only because it is the
            // fifth object written after Info and the two reserved entries.
            t += "\n/Encoding 8 0 R";
            t += "\n/BaseFont /Courier";
            scrivioggetto(t);
            // font Courier-Oblique
            t = "/Type /Font";
            t += "\n/Subtype /Type1";
            t += "\n/Name /F2";
            t += "\n/Encoding 8 0 R";
            t += "\n/BaseFont /Courier-Oblique";
            scrivioggetto(t);
            // font Courier-Bold
            t = "/Type /Font";
            t += "\n/Subtype /Type1";
            t += "\n/Name /F3";
            t += "\n/Encoding 8 0 R";
            t += "\n/BaseFont /Courier-Bold";
            scrivioggetto(t);
            // font Courier-BoldOblique
            t = "/Type /Font";
            t += "\n/Subtype /Type1";
            t += "\n/Name /F4";
            t += "\n/Encoding 8 0 R";
            t += "\n/BaseFont /Courier-BoldOblique";
            scrivioggetto(t);
            // /Type /Encoding
            t = "/Type /Encoding";
            t += "\n/BaseEncoding /WinAnsiEncoding";
            scrivioggetto(t);
            // Resource dictionary, object 9. Its names are what ScriviTesto's font argument
            // selects: 1 is Courier, 2 is Courier-Oblique, 3 is Courier-Bold and 4 is
            // Courier-BoldOblique.
            t = "  /Font << /F1 4 0 R /F2 5 0 R /F3 6 0 R /F4 7 0 R >>";
            t+="\n  /ProcSet [ /PDF /Text ]";
            scrivioggetto(t);
            string p = "/ColorSpace << /Cs12 12 0 R >>\n";
            p += "/Pattern << /P1 15 0 R >>";
            scrivioggetto(p);
            // Written raw, so bridator number is predicted as Count + 1, the number scrivitesto will
            // assign.
            string q = (oggetti.Count + 1).ToString() + " 0 obj\n";
            q += "[/Pattern /DeviceRGB]\n";
            q += "endobj";
            scrivitesto(q);
            // Opens the first page so drawing calls can follow at once. Later pages need
            // NuovaPagina.
            nuovapagina();
        }
        /// <summary>
        /// crea un documento pdf partendo da una collection , se il documento è formato da righe ad un livello
        /// </summary>
        /// <param name="observableCollection"></param>
        /// <param name="uc"></param>
        public DocumentoPDF(object observableCollection, UserControl uc)
        {
            // Ottieni il tipo della collezione osservabile
            Type observableCollectionType = observableCollection.GetType();

            // Ottieni il tipo di elementi all'interno della collezione osservabile
            Type elementType = observableCollectionType.GetGenericArguments()[0];
            if (elementType == null)
            {
                throw new Exception("La collezione di dati deve essere di tipo ObservableCollection<T>");
            }
            // Crea un nuovo tipo di collezione osservabile con elementi dello stesso tipo
            Type newObservableCollectionType = typeof(ObservableCollection<>).MakeGenericType(elementType);

            // Crea una nuova istanza della collezione osservabile vuota
            object newObservableCollection = Activator.CreateInstance(newObservableCollectionType);
            newObservableCollection = observableCollection;
            this.uc = uc;
            // Taking the height from the control lets y values measured in the control map
            // straight onto page points. The control's Height must therefore be set, because an
            // unset WPF Height is NaN.
            lunghezzamodulo = uc.Height;
            elementi = new List<ElementoWpf>();
            // This first walk runs before any item is bound. It only finds which font families the
            // form uses, so that their font objects exist before any page is written.
            getelementi(uc);
            string p = "%PDF-1.7\n";
            filepdf = new MemoryStream();
            // Convertire il testo in un array di byte
            UTF8Encoding encoding = new UTF8Encoding();
            byte[] byteArray = encoding.GetBytes(p);
            filepdf.Write(byteArray, 0, byteArray.Length);
            filepdf.Flush();
            oggetti = new List<Object>();
            kids = new List<PageReference>();
            // Numbering here: Info is 1, 2 and 3 are reserved, the encoding is 4, the three font
            // descriptors are 5 to 7, and each font family then takes four objects from 8 on.
            scrivioggetto(intestazione());
            for (int i = 0; i < 2; i++)
                oggetti.Add(new Object());
            string t = "/Type /Encoding";
            t += "\n/BaseEncoding /WinAnsiEncoding";
            scrivioggetto(t);
            // encod is the encoding's own number, 4 at this point, because scrivioggetto numbers
            // an object by the list count after adding it.
            int encod = oggetti.Count();
            // settaggi delle font
            string q = "/Type /FontDescriptor";
            q += "\n/FontWeight 700";
            scrivioggetto(q);
            // boldstyle is the number of the bold descriptor, 5 here. The italic and bold-italic
            // descriptors follow at boldstyle + 1 and boldstyle + 2, and the font loop relies on
            // that order.
            int boldstyle = oggetti.Count();
            q = "/Type /FontDescriptor";
            q += "\n/ItalicAngle -30";
            scrivioggetto(q);
            q = "/Type /FontDescriptor";
            q += "\n/FontWeight 700";
            q += "\n/ItalicAngle -30";
            scrivioggetto(q);
            int nu_font = 0;
            string buffer = string.Empty;
            FontsFile = new Dictionary<int, string>();
            
            StringBuilder fonts = new StringBuilder("/Font << ");
            // Each distinct family gets four consecutive names: regular, bold, italic and
            // bold-italic. With the families "Courier" and "Times", Courier takes F1 to F4 and
            // Times takes F5 to F8. FontsFile then holds 1 "Courier", 2 "CourierBold", 3
            // "CourierItalic", 4 "CourierBoldItalic", 5 "Times" and so on. A null family is
            // skipped and takes no number.
            foreach(string namefont in elementi.Select(x=>x.Font).Distinct()) 
            {
                if(namefont!=null)
                {
                    nu_font++;
                    buffer = "/Type /Font";
                    buffer += "\n/Subtype /Type1";
                    buffer += "\n/Name /F" + nu_font.ToString();
                    buffer += "\n/Encoding " + encod.ToString("0") + " 0 R";
                    buffer += "\n/FirstChar 32";
                    buffer += "\n/LastChar 255";
                    buffer += "\n/BaseFont /" + namefont;
                    scrivioggetto(buffer);
                    FontsFile.Add(nu_font,namefont);
                    // After scrivioggetto, the count equals the number just given to this font, so
                    // the /Font entry points at the object written on the line before.
                    fonts.Append("\n/F" + nu_font.ToString() + " " + oggetti.Count().ToString() + " 0 R ");
                    nu_font++;
                    buffer = "/Type /Font";
                    buffer += "\n/Subtype /Type1";
                    buffer += "\n/Name /F" + nu_font.ToString();
                    buffer += "\n/Encoding " +  encod.ToString("0") + " 0 R";
                    buffer += "\n/FontDescriptor " + boldstyle.ToString("0") + " 0 R";
                    buffer += "\n/FirstChar 32";
                    buffer += "\n/LastChar 255";
                    buffer += "\n/BaseFont /" + namefont;
                    scrivioggetto(buffer);
                    FontsFile.Add(nu_font, namefont+"Bold");
                    fonts.Append("\n/F" + nu_font.ToString() + " " + oggetti.Count().ToString() + " 0 R ");
                    nu_font++;
                    buffer = "/Type /Font";
                    buffer += "\n/Subtype /Type1";
                    buffer += "\n/Name /F" + nu_font.ToString();
                    buffer += "\n/Encoding " + encod.ToString("0") + " 0 R";
                    buffer += "\n/FontDescriptor " + (boldstyle + 1).ToString("0") + " 0 R";
                    buffer += "\n/FirstChar 32";
                    buffer += "\n/LastChar 255";
                    buffer += "\n/BaseFont /" + namefont;
                    scrivioggetto(buffer);
                    FontsFile.Add(nu_font, namefont + "Italic");
                    fonts.Append("\n/F" + nu_font.ToString() + " " + oggetti.Count().ToString() + " 0 R ");
                    nu_font++;
                    buffer = "/Type /Font";
                    buffer += "\n/Subtype /Type1";
                    buffer += "\n/Name /F" + nu_font.ToString();
                    buffer += "\n/Encoding " + encod.ToString("0") + " 0 R";
                    buffer += "\n/FontDescriptor " + (boldstyle + 2).ToString("0") + " 0 R";
                    buffer += "\n/FirstChar 32";
                    buffer += "\n/LastChar 255";
                    buffer += "\n/BaseFont /" + namefont;
                    scrivioggetto(buffer);
                    FontsFile.Add(nu_font, namefont + "BoldItalic");
                    fonts.Append("\n/F" + nu_font.ToString() + " " + oggetti.Count().ToString() + " 0 R ");
                }
            }
            // Every page refers to bridator resources as "9 0 R", so this dictionary lines up with the
            // pages only when the object count before it happens to reach 9.
            buffer = fonts.ToString() + ">>";
            scrivioggetto(buffer);
            buffer = "/ProcSet [ /PDF /Text ]";
            scrivitesto(buffer);
            string r= "/ColorSpace << /Cs12 12 0 R >>\n";
            r += "/Pattern << /P1 15 0 R >>";
            scrivioggetto(r);
            string x = (oggetti.Count + 1).ToString() + " 0 obj\n";
            x += "[/Pattern /DeviceRGB]\n";
            x += "endobj";
            scrivitesto(x);
            // Each item is bound to the form and laid out again, so the read values reflect that
            // item's data before bridator page is drawn.
            foreach (object item in newObservableCollection as IEnumerable<object>)
            {
                uc.DataContext = item;
                uc.UpdateLayout();
                // The list is reset so each page draws only the controls read for the current
                // item.
                elementi = new List<ElementoWpf>();
                getelementi(uc);
                // Each item gets its own page, and nuovapagina closes the previous item's content
                // stream first.
                nuovapagina();
                double yy2 = 0;
                double xx2 = 0;
                if ((elementi != null) && (elementi.Count > 0))
                {
                    yy2 = elementi.Select(x => x.Y2).Distinct().Max();
                    xx2 = elementi.Select(x => x.X2).Distinct().Max();
                }
                foreach (ElementoWpf e in elementi)
                {
                    
                    // Element kinds are sent to the raw-content writers, so this output goes to
                    // filepdf and never to cb.
                    switch (e.Tipo)
                    {
                        case ElementoConvertibile.Linea:
                            DisegnaLinea(e.X1, e.Y1, e.X2, e.Y2);
                            break;
                        case ElementoConvertibile.Rettangolo:
                            DisegnaRettangolo(e.X1, e.Y1, e.X2, e.Y2);
                            break;
                        case ElementoConvertibile.Testo:
                            // Empty values are skipped. This also drops elements that getelemento
                            // could not classify, because they keep the default kind Testo with a
                            // null Valore.
                            if (!string.IsNullOrEmpty(e.Valore))
                            {
                                string fontname = e.Font;
                                // Suffixes are appended in the same order used when FontsFile was
                                // filled. A bold italic field in the first family, Courier,
                                // therefore looks up "CourierBoldItalic" and gets key 4. First
                                // throws when no entry matches.
                                if (e.FontWeight == FontWeights.Bold)
                                    fontname += "Bold";
                                if (e.FontStyle == FontStyles.Italic)
                                    fontname += "Italic";
                                int key = FontsFile.First(x => x.Value == fontname).Key;
                                ScriviTesto(e.Valore, e.X1, e.Y1 , e.Thickness,key);
                            }
                            break;
                    }
                }

            }
            // Closes the last page, writes the catalog, page tree, xref and trailer, then asks
            // where to save.
            FinalizzaPDF();
        }
        /// <summary>
        /// funziona solo se il documento xaml è fatto dlay componenti nativi di windows
        /// </summary>
        /// <param name="uc"></param>
        public DocumentoPDF(UserControl uc)
        {
            // This path never touches filepdf or oggetti, because iTextSharp writes straight to
            // the chosen file. Cancelling the dialog leaves the file empty and draws nothing.
            SaveFileDialog d = new SaveFileDialog();
            d.DefaultExt = ".pdf";
            d.Filter = "Documento Pdf (.pdf)|*.pdf";
            d.ShowDialog();
            if (!string.IsNullOrEmpty(d.FileName))
            {
                documentopdf = new Document();
                // The page size equals the control's size, and lunghezzamodulo takes the same
                // height, so a flipped y stays on the page.
                documentopdf.SetPageSize(new iTextSharp.text.Rectangle(0, 0, (float)uc.Width, (float)uc.Height));
                PdfWriter writer = PdfWriter.GetInstance(documentopdf, new FileStream(d.FileName, FileMode.Create));
                documentopdf.Open();
                cb = writer.DirectContent;
                elementi = new List<ElementoWpf>();
                lunghezzamodulo = uc.Height;
                // The top-level call passes the control's own size as the containing box. Position
                // 0, 0 is its corner.
                disegnaelementi(uc, 0, 0, uc.Width, uc.Height);
                documentopdf.Close();
            }

        }

        /// <summary>
        /// Walks the visual tree recursively, drawing text, lines and rectangles; x, y, w, h are
        /// the container's position and size, used to place text that has no margin of bridator own.
        /// </summary>
        private void disegnaelementi(object controllo, double x, double y, double w, double h)
        {
            // This local shadows the field of the same name, so the collection walked here is
            // separate from the list the collection constructor keeps.
            UIElementCollection elementi;
            // Type.Name holds no namespace, so dispatch uses the simple class name.
            switch (controllo.GetType().Name)
            {
                case "Canvas":
                case "Controlli.Canvas":
                    Canvas cnv = controllo as Canvas;
                    elementi = cnv.Children;
                    break;
                case "StackPanel":
                case "Controlli.StackPanel":
                    StackPanel stk = controllo as StackPanel;
                    elementi = stk.Children;
                    break;
                case "Grid":
                case "Controlli.Grid":
                    Grid gd = controllo as Grid;
                    elementi = gd.Children;
                    break;
                // Any other control is treated as a UserControl whose Content is a Grid, and that
                // Grid's children are walked. An empty Content gives nothing to draw.
                default:
                    UserControl us = controllo as UserControl;
                    if (us.Content != null)
                    {
                        elementi = (us.Content as Grid).Children;
                    }
                    else
                    {
                        elementi = null;
                    }
                    break;
            }
            if (elementi != null)
            {
                foreach (var item in elementi)
                {
                    switch (item.GetType().Name)
                    {
                        case "Canvas":
                        case "Controlli.Canvas":
                        case "StackPanel":
                        case "Controlli.StackPanel":
                        case "Grid":
                        case "Controlli.Grid":
                            // Containers recurse with their own box: left margin, top margin minus
                            // height, width and height. Each NaN or infinite value is read as 0.
                            disegnaelementi(item, getX(item), getY(item), getW(item), getH(item));
                            break;
                        default:
                            // Nested user controls, other than Controlli.TextBox, are walked as
                            // containers. The return then ends this loop, so siblings after that
                            // control in the same collection are not visited.
                            if (item.GetType() != typeof(Controlli.TextBox) && item is UserControl)
                            {
                                disegnaelementi(item, getX(item), getY(item), getW(item), getH(item));
                                return;
                            }
                            switch (item.GetType().Name)
                            {
                                case "Controlli.TextBlock":
                                case "TextBlock":
                                case "Controlli.TextBox":
                                case "TextBox":
                                case "Controlli.Label":
                                case "Label":
                                    var margin = item.GetType().GetProperty("Margin").GetValue(item);
                                    // When either margin is zero, the text is moved to the
                                    // container's corner. For example, a container with Margin
                                    // Left 20 and Top 100 and Height 40 arrives as x = 20, y = 60
                                    // and h = 40, so the text gets Margin (20, 100). This writes
                                    // into the live control.
                                    if ((Convert.ToDouble(margin.GetType().GetProperty("Top").GetValue(margin)) == 0) || (Convert.ToDouble(margin.GetType().GetProperty("Left").GetValue(margin)) == 0))
                                    {
                                        item.GetType().GetProperty("Margin").SetValue(item, new Thickness(x, y+h, 0, 0));
                                    }
                                    double item_w = Convert.ToDouble(item.GetType().GetProperty("Width").GetValue(item));
                                    // A missing width takes the container's width. This gives
                                    // scrivitesto a box to center or right-align within.
                                    if ((item_w == 0) || double.IsNaN(item_w) || double.IsInfinity(item_w))
                                        item.GetType().GetProperty("Width").SetValue(item, w);
                                    double item_h = Convert.ToDouble(item.GetType().GetProperty("Height").GetValue(item));
                                    scrivitesto(item);
                                    break;
                                case "Line":
                                case "System.Windows.Shapes.Line":
                                    disegnalinea(item);
                                    break;
                                case "Rectangle":
                                case "System.Windows.Shapes.Rectangle":
                                    disegnarettangolo(item);
                                    break;
                            }
                            break;
                    }
                }

            }
        }

        /// <summary>
        /// Reads the control's Height. An Auto (NaN) or infinite size becomes 0, so it cannot
        /// spread into the sums that callers build from it.
        /// </summary>
        private double getH(object esaminato)
        {
            double res = Convert.ToDouble(esaminato.GetType().GetProperty("Height").GetValue(esaminato).ToString());
            if (double.IsNaN(res) || double.IsInfinity(res))
                res = 0;
            return res;
        }

        /// <summary>
        /// Reads Width with the same rule: NaN or infinite becomes 0.
        /// </summary>
        private double getW(object esaminato)
        {
            double res = Convert.ToDouble(esaminato.GetType().GetProperty("Width").GetValue(esaminato).ToString());
            if (double.IsNaN(res) || double.IsInfinity(res))
                res = 0;
            return res;
        }

        /// <summary>
        /// Returns the top margin minus the height, for example Top 100 and Height 40 give 60.
        /// disegnaelementi adds the height back when it places text, so the pair gives the top
        /// margin again.
        /// </summary>
        private double getY(object esaminato)
        {
            var margin = esaminato.GetType().GetProperty("Margin").GetValue(esaminato);
            double xy = Convert.ToDouble(margin.GetType().GetProperty("Top").GetValue(margin).ToString());
            if (double.IsNaN(xy) || double.IsInfinity(xy))
                xy = 0;
            double h = Convert.ToDouble(esaminato.GetType().GetProperty("Height").GetValue(esaminato).ToString());
            if (double.IsNaN(h) || double.IsInfinity(h))
                h = 0;
            return xy - h;
        }

        /// <summary>
        /// Returns the left margin, with NaN or infinite read as 0.
        /// </summary>
        private double getX(object esaminato)
        {
            var margin = esaminato.GetType().GetProperty("Margin").GetValue(esaminato);
            double res = Convert.ToDouble(margin.GetType().GetProperty("Left").GetValue(margin).ToString());
            if (double.IsNaN(res) || double.IsInfinity(res))
                res = 0;
            return res;
        }

        /// <summary>
        /// aggiunge il rettangolo del comtrollo esaminato
        /// </summary>
        /// <param name="esaminato"></param>
        private void disegnarettangolo(object esaminato)
        {
            // The far corner is Left + Width - 1 and Top + Height - 1, so the box is drawn one
            // point smaller each way. On an 842 page, Margin (10, 100) with Width 50 and Height 30
            // gives x = 59 and y = 129, and the call becomes Rectangle(10, 713, 49, 29).
            var margin = esaminato.GetType().GetProperty("Margin").GetValue(esaminato);
            float x1 = (float)Convert.ToDouble(margin.GetType().GetProperty("Left").GetValue(margin).ToString());
            float y1 = (float)Convert.ToDouble(margin.GetType().GetProperty("Top").GetValue(margin).ToString());
            float l1 = (float)Convert.ToDouble(esaminato.GetType().GetProperty("Width").GetValue(esaminato).ToString());
            float a1 = (float)Convert.ToDouble(esaminato.GetType().GetProperty("Height").GetValue(esaminato).ToString());
            float x = x1 + l1 - 1;
            float y = y1 + a1 - 1;
            // Stroke must be a SolidColorBrush, because any other brush type makes the cast throw.
            SolidColorBrush bord = (SolidColorBrush)esaminato.GetType().GetProperty("Stroke").GetValue(esaminato);
            cb.SetRgbColorStroke(bord.Color.R, bord.Color.G, bord.Color.B);
            cb.Rectangle(x1, (float)(lunghezzamodulo - y), (float)Math.Abs(x - x1), (float)Math.Abs(y - y1));
            cb.Stroke();
        }
        /// <summary>
        /// aggiunge la linea del comtrollo esaminato
        /// </summary>
        /// <param name="esaminato"></param>
        private void disegnalinea(object esaminato)
        {
            // The ends come from the Line's X1, Y1, X2 and Y2, so its Margin is not read.
            float x1 = (float)Convert.ToDouble(esaminato.GetType().GetProperty("X1").GetValue(esaminato).ToString());
            float y1 = (float)Convert.ToDouble(esaminato.GetType().GetProperty("Y1").GetValue(esaminato).ToString());
            float x2 = (float)Convert.ToDouble(esaminato.GetType().GetProperty("X2").GetValue(esaminato).ToString());
            float y2 = (float)Convert.ToDouble(esaminato.GetType().GetProperty("Y2").GetValue(esaminato).ToString());
            // Color is taken from Fill, then from Stroke, and finally defaults to black.
            SolidColorBrush bord = (SolidColorBrush)esaminato.GetType().GetProperty("Fill").GetValue(esaminato);
            if (bord == null)
                bord = (SolidColorBrush)esaminato.GetType().GetProperty("Stroke").GetValue(esaminato);
            if (bord == null)
                bord = Brushes.Black;
            cb.SetRgbColorStroke(bord.Color.R, bord.Color.G, bord.Color.B);
            // Both ends are flipped against the page height. On an 842 page, Y1 = 100 becomes 742.
            cb.MoveTo(x1, (float)lunghezzamodulo - y1);
            cb.LineTo(x2, (float)lunghezzamodulo - y2);
            cb.Stroke();
        }
        /// <summary>
        /// aggiunge il testo del controllo esaminato
        /// </summary>
        /// <param name="esaminato"></param>
        private void scrivitesto(object esaminato)
        {
            // Text starts at the left margin plus 4. Its baseline is the top margin plus
            // ActualHeight, raised by 6 points. On an 842 page, Top 100 and ActualHeight 20 give
            // y1 = 120 and a baseline at 728.
            cb.BeginText();
            float? x1, y1, l;
            HorizontalAlignment an = HorizontalAlignment.Left;
            var margin = esaminato.GetType().GetProperty("Margin").GetValue(esaminato);
            x1 = (float)Convert.ToDouble(margin.GetType().GetProperty("Left").GetValue(margin).ToString());
            y1 = (float)Convert.ToDouble(margin.GetType().GetProperty("Top").GetValue(margin).ToString());
            y1 += (float)Convert.ToDouble(esaminato.GetType().GetProperty("ActualHeight").GetValue(esaminato).ToString());
            l = (float)Convert.ToDouble(esaminato.GetType().GetProperty("Width").GetValue(esaminato).ToString());
            int nfont = 0;
            BaseFont BF;
            var pp = esaminato.GetType().GetProperty("FontFamily").GetValue(esaminato);
            string fontname = pp.GetType().GetProperty("Source").GetValue(pp).ToString();
            // The checks run in order and a later match overwrites an earlier one. A name
            // containing both "times" and "helvetica" therefore picks Helvetica.
            if (fontname.ToUpper().IndexOf("courier".ToUpper()) >= 0)
                nfont = 1;
            if (fontname.ToUpper().IndexOf("times".ToUpper()) >= 0)
                nfont = 2;
            if (fontname.ToUpper().IndexOf("Helvetica".ToUpper()) >= 0)
                nfont = 3;
            FontWeight fw = (FontWeight)esaminato.GetType().GetProperty("FontWeight").GetValue(esaminato);
            // The three standard families map to the built-in PDF fonts, and bold is the only
            // style told apart here.
            switch (nfont)
            {
                case 1:
                    if (fw != FontWeights.Bold)
                        BF = BaseFont.CreateFont("Courier", "Cp1252", true);
                    else
                        BF = BaseFont.CreateFont("Courier-Bold", "Cp1252", true);
                    break;
                case 2:
                    if (fw != FontWeights.Bold)
                        BF = BaseFont.CreateFont("Times-Roman", "Cp1252", true);
                    else
                        BF = BaseFont.CreateFont("Times-Bold", "Cp1252", true);
                    break;
                case 3:
                    if (fw != FontWeights.Bold)
                        BF = BaseFont.CreateFont("Helvetica", "Cp1252", true);
                    else
                        BF = BaseFont.CreateFont("Helvetica-Bold", "Cp1252", true);
                    break;
                // Other families load a TrueType file from the system Fonts folder: the family
                // name plus ".TTF", or plus "bd.TTF" when bold. A name containing "Bold" is cut at
                // that point first, so "CourierBold" becomes "Courier".
                default:
                    if (fontname.ToUpper().IndexOf("BOLD") >= 0)
                        fontname = fontname.Substring(0, fontname.ToUpper().IndexOf("BOLD"));
                    if (fw != FontWeights.Bold)
                        BF = BaseFont.CreateFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) + "\\" + fontname + ".TTF", "Cp1252", true);
                    else
                        BF = BaseFont.CreateFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) + "\\" + fontname + "bd.TTF", "Cp1252", true);
                    break;
            }

            float fs = (float)Convert.ToDouble(esaminato.GetType().GetProperty("FontSize").GetValue(esaminato).ToString());
            cb.SetFontAndSize(BF, fs);
            string testointero;
            // Labels take their text from Content, unwrapping AccessText, and their alignment from
            // HorizontalContentAlignment. TextBlock and TextBox take Text and TextAlignment
            // instead, and Justify is treated as Left.
            if (esaminato is Label || esaminato is Controlli.Label)
            {
                var content = esaminato.GetType().GetProperty("Content").GetValue(esaminato);
                if (content is AccessText)
                    testointero = content.GetType().GetProperty("Text").GetValue(content).ToString();
                else
                    testointero = esaminato.GetType().GetProperty("Content").GetValue(esaminato).ToString();
                an = (HorizontalAlignment)esaminato.GetType().GetProperty("HorizontalContentAlignment").GetValue(esaminato);

            }
            else
            {
                testointero = esaminato.GetType().GetProperty("Text").GetValue(esaminato).ToString();
                TextAlignment ta = (TextAlignment)esaminato.GetType().GetProperty("TextAlignment").GetValue(esaminato);
                switch (ta)
                {
                    case TextAlignment.Center: an = HorizontalAlignment.Center; break;
                    case TextAlignment.Right: an = HorizontalAlignment.Right; break;
                    default: an = HorizontalAlignment.Left; break;
                }
            }
            // WPF measures the text width so the alignment shift can be computed. The measurement
            // uses fontname after any "Bold" cut.
            var formato = new FormattedText(testointero, System.Globalization.CultureInfo.GetCultureInfo("it-It"), System.Windows.FlowDirection.LeftToRight, new Typeface(fontname), fs, Brushes.Black);
            double lparagrafo = formato.Width;
            // With a box width of 200 and a text width of 80, Center moves x1 by 60 and Right
            // moves it by 120. Left keeps the margin.
            switch (an)
            {
                case HorizontalAlignment.Center:
                    x1 += (float)((l - lparagrafo) / 2);
                    break;
                case HorizontalAlignment.Right:
                    x1 += (float)(l - lparagrafo);
                    break;
            }
            SolidColorBrush font = (SolidColorBrush)esaminato.GetType().GetProperty("Foreground").GetValue(esaminato);
            cb.SetRgbColorStroke(font.Color.R, font.Color.G, font.Color.B);
            float y = (float)(lunghezzamodulo - (y1 - 6));
            cb.SetTextMatrix((float)x1 + 4, y);
            // The text is split on '\n' and each part is shown in turn.
            string[] paragrafi = testointero.Split('\n');
            if (paragrafi.Length > 0)
            {
                for (int p = 0; p < paragrafi.Length; p++)
                {
                    cb.ShowText(paragrafi[p]);
                    if (p != paragrafi.Length - 1)
                        cb.SetTextMatrix((float)x1 + 4, y - (float)formato.Height);
                }
            }
            else
                cb.ShowText(testointero);
            cb.EndText();

        }

        private void disegnalinea(double x, double y, double x1, double y1)
        {
            cb.MoveTo(0, 0);
            cb.LineTo(100, 100);
            cb.Stroke();
        }

        /// <summary>
        /// Makes the same walk as disegnaelementi, but collects ElementoWpf entries into the field
        /// instead of drawing. this.elementi is needed because the local collection shadows the
        /// field. Nested panels add their children to the same list, so the tree is flattened.
        /// </summary>
        private void getelementi(object controllo)
        {
            UIElementCollection elementi;
            switch (controllo.GetType().Name)
            {
                case "Canvas":
                case "Controlli.Canvas":
                    Canvas cnv = controllo as Canvas;
                    elementi = cnv.Children;
                    break;
                case "StackPanel":
                case "Controlli.StackPanel":
                    StackPanel stk = controllo as StackPanel;
                    elementi = stk.Children;
                    break;
                case "Grid":
                case "Controlli.Grid":
                    Grid gd = controllo as Grid;
                    elementi = gd.Children;
                    break;
                default:
                    UserControl us = controllo as UserControl;
                    if (us.Content != null)
                    {
                        elementi = (us.Content as Grid).Children;
                    }
                    else
                    {
                        elementi = null;
                    }
                    break;
            }
            if (elementi != null)
            {
                foreach (var item in elementi)
                {
                    switch (item.GetType().Name)
                    {
                        case "Canvas":
                        case "Controlli.Canvas":
                        case "StackPanel":
                        case "Controlli.StackPanel":
                        case "Grid":
                        case "Controlli.Grid":
                            getelementi(item);
                            break;
                        default:
                            if (item.GetType() != typeof(Controlli.TextBox) && item is UserControl)
                            {
                                getelementi(item);
                                // As in disegnaelementi, a nested user control ends the loop, so
                                // later siblings are not collected.
                                return;
                            }
                            // Every other control adds an entry, including unsupported types,
                            // which keep default values.
                            this.elementi.Add(getelemento(item));
                            break;
                    }
                }

            }
        }

        /// <summary>
        /// stabilisce il tipo di controllo e restituisce la struttura relativa
        /// </summary>
        /// <param name="controllo"></param>
        /// <returns></returns>
        private ElementoWpf getelemento(object controllo)
        {
            // Positions come from each control's own Margin, or from a Line's X1 to Y2, with no
            // offset added for enclosing panels.
            ElementoWpf el = new ElementoWpf();
            System.Console.WriteLine(controllo.GetType().Name) ;
            switch (controllo.GetType().Name)
            {
                case "Controlli.TextBlock":
                case "TextBlock":
                    var tb = controllo as TextBlock;
                    el.Tipo = ElementoConvertibile.Testo;
                    el.X1 = tb.Margin.Left+2;
                    el.Valore = tb.Text;
                    el.Font = tb.FontFamily.Source;
                    el.Thickness = tb.FontSize;
                    el.FontWeight = tb.FontWeight;
                    el.FontStyle = tb.FontStyle;
                    var typ = new Typeface(el.Font);
                    var tp = new FormattedText("A", System.Globalization.CultureInfo.CurrentCulture, FlowDirection.LeftToRight, typ, el.Thickness, Brushes.Black);
                    // A TextBlock's Y1 is its Top minus the height of one line plus 2. Top 100
                    // with a line height of 16 gives 86.
                    el.Y1 = tb.Margin.Top-tp.Height+2;
                    break;
                case "Controlli.TextBox":
                case "TextBox":
                    // A Controlli.TextBox is read first, and a plain TextBox otherwise. A
                    // Controlli.TextBox whose Text is null stays unclassified and is later
                    // skipped.
                    Controlli.TextBox tb1 = controllo as Controlli.TextBox;
                    if (tb1 == null)
                    {
                        TextBox tb2 = controllo as TextBox;
                        if (tb2 != null)
                        {
                            el.Tipo = ElementoConvertibile.Testo;
                            el.X1 = tb2.Margin.Left + 2;
                            el.Y1 = tb2.Margin.Top;
                            el.Valore = tb2.Text.ToString();
                            el.Font = tb2.FontFamily.Source;
                            el.Thickness = tb2.FontSize;
                            el.FontWeight = tb2.FontWeight;
                            el.FontStyle = tb2.FontStyle;
                        }
                    }
                    else
                    {
                        if (tb1.Text!=null)
                        {
                            el.Tipo = ElementoConvertibile.Testo;
                            el.X1 = tb1.Margin.Left + 2;
                            el.Y1 = tb1.Margin.Top;
                            el.Valore = tb1.Text.ToString();
                            el.Font = tb1.FontFamily.Source;
                            el.Thickness = tb1.FontSize;
                            el.FontWeight = tb1.FontWeight;
                            el.FontStyle = tb1.FontStyle;
                        }
                    }
                    break;
                case "Controlli.Label":
                case "Label":
                    Label la = controllo as Label;
                    // A Label with null Content stays unclassified.
                    if (la.Content != null)
                    {
                        el.Tipo = ElementoConvertibile.Testo;
                        el.X1 = la.Margin.Left+2;
                        el.Y1 = la.Margin.Top;
                        el.Valore = la.Content.ToString();
                        el.Font = la.FontFamily.Source;
                        el.Thickness = la.FontSize;
                        var ty = new Typeface(el.Font);
                        var tt = new FormattedText("A", System.Globalization.CultureInfo.CurrentCulture, FlowDirection.LeftToRight, ty, el.Thickness, Brushes.Black);
                        // A Label's Y1 is moved down by one line height plus 2. Top 100 with a
                        // line height of 16 gives 118.
                        el.Y1 += tt.Height + 2;
                        el.FontWeight = la.FontWeight;
                        el.FontStyle = la.FontStyle;
                    }
                    break;
                case "Line":
                case "System.Windows.Shapes.Line":
                    Line l = controllo as Line;
                    el.Tipo = ElementoConvertibile.Linea;
                    el.X1 = l.X1;
                    el.Y1 = l.Y1;
                    el.X2 = l.X2;
                    el.Y2 = l.Y2;
                    // Thickness holds the stroke width for shapes and the font size for text.
                    el.Thickness = l.StrokeThickness;
                    break;
                case "Rectangle":
                case "System.Windows.Shapes.Rectangle":
                    System.Windows.Shapes.Rectangle r = controllo as System.Windows.Shapes.Rectangle;
                    el.Tipo = ElementoConvertibile.Rettangolo;
                    el.X1 = r.Margin.Left;
                    el.Y1 = r.Margin.Top;
                    // X2 and Y2 are inclusive, as in disegnarettangolo, so Left 10 with Width 50
                    // gives X2 = 59. DisegnaRettangolo then draws a width of 49.
                    el.X2 = r.Margin.Left + r.Width - 1;
                    el.Y2 = r.Margin.Top + r.Height - 1;
                    el.Thickness = r.StrokeThickness;
                    break;
            }
            return el;
        }

        /// <summary>
        /// Testo is the first member and so the default value, which unclassified elements keep.
        /// </summary>
        private enum ElementoConvertibile
        {
            Testo,
            Linea,
            Rettangolo
        }

        /// <summary>
        /// One drawable control in control coordinates. Lines and rectangles use X2 and Y2, and
        /// only text uses Valore, Font, FontWeight and FontStyle.
        /// </summary>
        private class ElementoWpf {
            public ElementoConvertibile Tipo { get; set; }
            public string Font { get; set; }
            public double X1 { get; set; }
            public double Y1 { get; set; }
            public double X2 { get; set; }
            public double Y2 { get; set; }
            public double Thickness { get; set; }
            public string Valore { get; set; }
            public FontWeight FontWeight { get; set; }
            public FontStyle FontStyle { get; set; }
        }

        /// <summary>
        /// Bookkeeping for one PDF object, bridator byte offset for the xref table and bridator number.
        /// </summary>
        private class Object
        {
            public long Offset { get; set; }
            public int Stringa { get; set; }
        }
        /// <summary>
        /// Number of one page object, kept for the /Kids array.
        /// </summary>
        private class PageReference
        {
            public int ObjectNumber { get; set; }
        }
        private class FontWpf
        {
            public string NomeFont { get; set; }
        }

        /// <summary>
        /// Returns the body of the Info dictionary. It is written as object 1, which the trailer
        /// names with /Info 1 0 R.
        /// </summary>
        private string intestazione()
        {
            string testo = "/CreationDate (D:" + DateTime.Now.ToString("yyyyMMddhhmmss") + ")";
            testo += "\n/Creator (Zenrelor.Net)";
            testo += "\n/Producer (Zenrelor Informatica Srl)";
            return testo;
        }

        /// <summary>
        /// The entry is added before writing, so Count is this object's number. Offset is the
        /// stream length before any byte is written, which is where "N 0 obj" starts. The body is
        /// wrapped in &lt;&lt; &gt;&gt;, so the caller passes dictionary entries without brackets.
        /// </summary>
        private void scrivioggetto(string testo)
        {
            Object o = new Object();
            oggetti.Add(o);
            o.Offset = filepdf.Length;
            o.Stringa = oggetti.Count;
            string app = oggetti.Count.ToString() + " 0 obj";
            app += "\n<<";
            app += "\n" + testo;
            app += "\n>>";
            app += "\nendobj\n";
            // Convertire il testo in un array di byte
            UTF8Encoding encoding = new UTF8Encoding();
            byte[] byteArray = encoding.GetBytes(app);
            foreach (byte b in byteArray)
                filepdf.WriteByte(b);
            filepdf.Flush();
        }

        /// <summary>
        /// Uses the same numbering and offset bookkeeping as scrivioggetto, but writes the text as
        /// given plus a newline. It serves both hand-assembled objects and content-stream
        /// operators, so every drawing call also adds an entry and moves the count on.
        /// </summary>
        private void scrivitesto(string testo)
        {
            filepdf.Flush();
            Object o = new Object();
            oggetti.Add(o);
            o.Offset = filepdf.Length;
            o.Stringa = oggetti.Count;
            testo += "\n";
            // Convertire il testo in un array di byte
            UTF8Encoding encoding = new UTF8Encoding();
            byte[] byteArray = encoding.GetBytes(testo);
            foreach (byte b in byteArray)
                filepdf.WriteByte(b);
            filepdf.Flush();
        }

        /// <summary>
        /// Public way to start a further page. The current page is closed first.
        /// </summary>
        public void NuovaPagina()
        {
            nuovapagina();
        }
        private void nuovapagina()
        {
            // Only an existing page is closed. The first call, made from a constructor, finds the
            // list empty.
            if (kids.Count > 0)
                finepagina();
            string app = "/Type /Page";
            app += "\n/Parent 3 0 R";
            app += "\n/Resources 9 0 R";
            // The page will be numbered Count + 1 once added, and its stream Count + 2. With Count
            // at 11, the page becomes 12 and points to contents 13.
            app += "\n/Contents " + (oggetti.Count + 2).ToString() + " 0 R";
            scrivioggetto(app);
            kids.Add(new PageReference { ObjectNumber = oggetti.Count });

            // Count now equals the page's number, so the stream takes the next one. Its /Length
            // refers to the object after that.
            app = (oggetti.Count + 1).ToString() + " 0 obj";
            app += "\n<<";
            app += "\n/Length " + (oggetti.Count + 2).ToString() + " 0 R";
            app += "\n>>";
            app += "\nstream";

            scrivitesto(app);
            startstream = filepdf.Length - 5;
        }

        /// <summary>
        /// Ends the content stream and writes bridator length as the next object, which the stream's
        /// /Length pointed to as Count + 2.
        /// </summary>
        private void finepagina()
        {
            // Closes the open content stream. The length object written next ends the page.
            string app = "endstream";
            app += "\nendobj";
            scrivitesto(app);
            long length = filepdf.Length - startstream;
            app = (oggetti.Count + 1).ToString() + " 0 obj";
            app+= "\n" + length.ToString();
            app += "\nendobj";
            scrivitesto(app);
        }

        /// <summary>
        /// Must be called once, after the last drawing call. It closes the last page and then
        /// writes the document structure.
        /// </summary>
        public void FinalizzaPDF()
        {
            finepagina();
            // offxref keeps the number of entries recorded before the list is cleared. It is used
            // as the xref count and as /Size.
            int offxref = oggetti.Count;
            
            // cancella struttura oggetti
            oggetti.Clear();
            oggetti.Add(new Object());
            // Obj 2 0
            
            string app = "/Type /Catalog";
            app += "\n/Pages 3 0 R";
            app += "\n/PageLayout /OneColumn";
            scrivioggetto(app);

            // Obj 3 0
            app = "/Type /Pages";
            app += "\n/Count " + kids.Count.ToString();
            // Without a control the page box is A4, 595 by 842 points. Otherwise it is the
            // control's width and height.
            if (uc==null)
            {
                app += "\n/MediaBox [ 0 0 595 842 ]";
                app += "\n/CropBox [ 0 0 595 842 ]";
            }
            else
            {
                app += "\n/MediaBox [0 0 " + uc.Width.ToString()+" "+ uc.Height.ToString() + "]";
                app += "\n/CropBox [0 0 " + uc.Width.ToString() + " " + uc.Height.ToString() + "]";
            }
            app += "\n/Kids [ ";
            // Pages are listed in creation order, which is the order they appear in the document.
            foreach (PageReference k in kids)
                app += k.ObjectNumber.ToString() + " 0 R ";
            app += "]";
            scrivioggetto(app);

            // Table of contents
            app = "xref";
            app += "\n0 " + offxref.ToString();
            app+= "\n0000000000 65535 f ";
            foreach (Object o in oggetti)
                app += "\r" + o.Offset.ToString().PadLeft(10, '0') + " 00000 n ";
            app += "\rtrailer";
            scrivitesto(app);
            // trailer
            app = "<<";
            app += "\n/Size " + offxref.ToString();
            app += "\n/Root 2 0 R";
            app += "\n/Info 1 0 R";
            app += "\n>>";
            app += "\nstartxref";
            // No newline separates startxref from bridator value.
            app += (10 + filepdf.Length).ToString();
            app += "\n%%EOF";
            UTF8Encoding encoding = new UTF8Encoding();
            byte[] byteArray = encoding.GetBytes(app);
            foreach (byte b in byteArray)
                filepdf.WriteByte(b);
            // The bytes reach disk only if a file name is chosen, and the stream is closed either
            // way.
            SaveFileDialog d = new SaveFileDialog();
            d.DefaultExt = ".pdf";
            d.Filter = "Documento Pdf (.pdf)|*.pdf";
            d.ShowDialog();
            if (!string.IsNullOrEmpty(d.FileName))
            {
                byte[] fileb = filepdf.ToArray();
                FileStream o = new FileStream(d.FileName, FileMode.Create);
                o.Write(fileb, 0, fileb.Length);
                o.Flush();
                o.Close();
            }
            filepdf.Close();
            filepdf.Dispose();
        }

        /// <summary>
        /// Writes a text matrix rotated by gradi degrees with bridator origin at x, y; e.g. 90 gives
        /// "0.000 1.000 -1.000 0.000". Commas are replaced because ToString follows the current
        /// culture.
        /// </summary>
        public void SetOrigin(int x, int y, int gradi)
        {
            // Degrees are turned into radians for Math.Cos and Math.Sin.
            double cos = Math.Cos(Math.PI * gradi / 180);
            double sin = Math.Sin(Math.PI * gradi / 180);
            double a2 = -sin;
            double d2 = cos;
            //TM: [a b c d h v]
            string testo = cos.ToString("0.000").Replace(',', '.') + " ";
            testo += sin.ToString("0.000").Replace(',', '.') + " ";
            testo += a2.ToString("0.000").Replace(',', '.') + " ";
            testo += d2.ToString("0.000").Replace(',', '.') + "  ";
            testo += x.ToString() + "  ";
            testo += y.ToString() + " Tm";
            scrivitesto(testo);
            // 12 TL sets the text leading to 12 for any later line moves.
            scrivitesto("12 TL");
        }

        /// <summary>
        /// Defaults to size 12 and font 1.
        /// </summary>
        public void ScriviTesto(string stringa, double x, double y)
        {
            ScriviTesto(stringa, x, y, 12);
        }

        public void ScriviTesto(string stringa, double x, double y, double size)
        {
            // Font 1 is F1. That is Courier in the default constructor and the first family's
            // regular face in the collection constructor.
            ScriviTesto(stringa, x, y, size, 1);
        }

        public void ScriviTesto(string stringa, double x, double y, double size, int font)
        {
            // Each call writes a self-contained BT to ET block. Tf selects /F{font} at the given
            // size, Td moves to x and the flipped y, and Tj shows the string in literal
            // parentheses. With font 1, size 12, x 50 and y 100 on an 842 page, this gives "/F1 12
            // Tf" and "50 742 Td".
            string app = "BT\n";
            app += "/F" + font.ToString() + " " + size.ToString() + " Tf\n";
            app += x.ToString() + " " + (lunghezzamodulo - y).ToString() + " Td\n";
            app += "(";
            if (stringa.IndexOf('(') > 0 || stringa.IndexOf(')') > 0 || stringa.IndexOf((char)134) > 0)
                app += convertitesto(stringa);
            else
                app += stringa;
            app += ") Tj\n";
            app += "ET";
            scrivitesto(app);
        }
        private string convertitesto(string stringa)
        {
            string r = string.Empty;
            string a = (string)stringa;
            for (int i = 0; i < a.Length; i++)
            {
                char c = a[i];
                if ((c == '(') || (c == ')') || (c == 134))
                {
                    r += (134 + c).ToString();
                }
                else
                    r += c.ToString();
            }
            return r;
        }



        public void DisegnaLinea(double x1, double y1, double x2, double y2)
        {
            // 0 w selects the thinnest line the output device can draw. m starts the path, l draws
            // to the end point, h closes the path and S strokes it. On an 842 page, (10, 100) to
            // (200, 100) gives "10 742 m" and "200 742 l".
            string app = "0 w\n";
            app += x1.ToString() + " " + (lunghezzamodulo - y1).ToString() + " m\n";
            app += x2.ToString() + " " + (lunghezzamodulo - y2).ToString() + " l\n";
            app += "h S";
            scrivitesto(app);
        }

        public void DisegnaRettangolo(double x1, double y1, double x2, double y2)
        {
            // re takes the lower-left corner and the size. The lower corner is taken from y2, so
            // y2 must be the lower edge in control coordinates. On an 842 page, (10, 100) to (60,
            // 130) gives "10 712 50 30 re S".
            string s = x1.ToString() + " " + (lunghezzamodulo - y2).ToString() + " " + Math.Abs(x2 - x1).ToString() + " " + Math.Abs(y2 - y1).ToString() + " re S\n";
            scrivitesto(s);
        }

        /// <summary>
        /// iTextSharp counterpart of DisegnaRettangolo, drawing through cb.
        /// </summary>
        private void disegnarettangolo(double x1, double y1, double x2, double y2)
        {
            cb.Rectangle((float)x1, (float)(lunghezzamodulo - y2), (float)Math.Abs(x2 - x1), (float)Math.Abs(y2 - y1));
            cb.Stroke();
        }

        /// <summary>
        /// Uses the same font choice as scrivitesto(object) but with no bold variant. Text is
        /// placed at x and the flipped y, and it needs cb.
        /// </summary>
        private void writetext(string stringa, double x, double y, double size, string font)
        {
            cb.BeginText();
            cb.SetTextMatrix((float)x, (float)(lunghezzamodulo - y));
            int nfont = 0;
            if (font.ToUpper().IndexOf("courier".ToUpper()) >= 0)
                nfont = 1;
            if (font.ToUpper().IndexOf("times".ToUpper()) >= 0)
                nfont = 2;
            if (font.ToUpper().IndexOf("Helvetica".ToUpper()) >= 0)
                nfont = 3;
            BaseFont BF;
            switch (nfont)
            {
                case 1:
                    BF = BaseFont.CreateFont("Courier", "Cp1252", true);
                    break;
                case 2:
                    BF = BaseFont.CreateFont("Times-Roman", "Cp1252", true);
                    break;
                case 3:
                    BF = BaseFont.CreateFont("Helvetica", "Cp1252", true);
                    break;
                default:
                    if (font.ToUpper().IndexOf("BOLD") >= 0)
                        font = font.Substring(0, font.ToUpper().IndexOf("BOLD"));
                    BF = BaseFont.CreateFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) + "\\" + font + ".TTF", "Cp1252", true);
                    break;
            }
            cb.SetFontAndSize(BF, (float)size);
            cb.ShowText(stringa);
            cb.EndText();
        }
        /// <summary>
        /// For Center and Right, ShowTextAligned anchors at the left margin: centered text is
        /// centered on that point and right-aligned text ends there. Left uses the text matrix set
        /// above.
        /// </summary>
        private void writetext(Controlli.TextBox tb)
        {
            cb.BeginText();

            cb.SetTextMatrix((float)tb.Margin.Left, (float)(lunghezzamodulo - tb.Margin.Top));

            int nfont = 0;
            BaseFont BF;
            string fontname = tb.FontFamily.Source;
            if (fontname.ToUpper().IndexOf("courier".ToUpper()) >= 0)
                nfont = 1;
            if (fontname.ToUpper().IndexOf("times".ToUpper()) >= 0)
                nfont = 2;
            if (fontname.ToUpper().IndexOf("Helvetica".ToUpper()) >= 0)
                nfont = 3;
            switch (nfont)
            {
                case 1:
                    if (tb.FontWeight != FontWeights.Bold)
                        BF = BaseFont.CreateFont("Courier", "Cp1252", true);
                    else
                        BF = BaseFont.CreateFont("Courier-Bold", "Cp1252", true);
                    break;
                case 2:
                    if (tb.FontWeight != FontWeights.Bold)
                        BF = BaseFont.CreateFont("Times-Roman", "Cp1252", true);
                    else
                        BF = BaseFont.CreateFont("Times-Bold", "Cp1252", true);
                    break;
                case 3:
                    if (tb.FontWeight != FontWeights.Bold)
                        BF = BaseFont.CreateFont("Helvetica", "Cp1252", true);
                    else
                        BF = BaseFont.CreateFont("Helvetica-Bold", "Cp1252", true);
                    break;
                default:
                    if (fontname.ToUpper().IndexOf("BOLD") >= 0)
                        fontname = fontname.Substring(0, fontname.ToUpper().IndexOf("BOLD"));
                    if (tb.FontWeight != FontWeights.Bold)
                        BF = BaseFont.CreateFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) + "\\" + fontname + ".TTF", "Cp1252", true);
                    else
                        BF = BaseFont.CreateFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) + "\\" + fontname + "bd.TTF", "Cp1252", true);
                    break;
            }
            cb.SetFontAndSize(BF, (float)tb.FontSize);
            switch (tb.HorizontalAlignment)
            {
                case HorizontalAlignment.Center:
                    cb.ShowTextAligned(PdfContentByte.ALIGN_CENTER, tb.Text.ToString(), (float)tb.Margin.Left, (float)(lunghezzamodulo - tb.Margin.Top), 0);
                    break;
                case HorizontalAlignment.Right:
                    cb.ShowTextAligned(PdfContentByte.ALIGN_RIGHT, tb.Text.ToString(), (float)tb.Margin.Left, (float)(lunghezzamodulo - tb.Margin.Top), 0);
                    break;
                default:
                    cb.ShowText(tb.Text.ToString());
                    break;
            }
            cb.EndText();
        }
    }
}
