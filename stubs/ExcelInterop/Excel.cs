// Stand-in for the Office Excel interop (Microsoft.Office.Interop.Excel and the MsoTriState of
// Microsoft.Office.Core), which is not served here. It holds only the members that the suite
// calls, and does the work on .xlsx files through ClosedXML instead of driving Excel (a template
// named .xls is read and written as the same Open XML workbook): no Excel
// process, no window (Visible is kept but shows nothing). Saving as PDF needs Excel itself and
// is refused with NotSupportedException.
using System.Globalization;
using System.IO;
using System.Text;
using ClosedXML.Excel;

namespace Microsoft.Office.Core
{
    public enum MsoTriState { msoTrue = -1, msoFalse = 0, msoCTrue = 1, msoTriStateMixed = -2, msoTriStateToggle = -3 }
}

namespace Microsoft.Office.Interop.Excel
{
    public enum XlPlatform { xlMacintosh = 1, xlWindows = 2, xlMSDOS = 3 }
    public enum XlHAlign { xlHAlignGeneral = 1, xlHAlignFill = 5, xlHAlignCenterAcrossSelection = 7, xlHAlignDistributed = -4117, xlHAlignJustify = -4130, xlHAlignLeft = -4131, xlHAlignCenter = -4108, xlHAlignRight = -4152 }
    public enum XlVAlign { xlVAlignTop = -4160, xlVAlignCenter = -4108, xlVAlignBottom = -4107, xlVAlignJustify = -4130, xlVAlignDistributed = -4117 }
    public enum XlBordersIndex { xlDiagonalDown = 5, xlDiagonalUp = 6, xlEdgeLeft = 7, xlEdgeTop = 8, xlEdgeBottom = 9, xlEdgeRight = 10, xlInsideVertical = 11, xlInsideHorizontal = 12 }
    public enum XlSaveAsAccessMode { xlNoChange = 1, xlShared = 2, xlExclusive = 3 }
    public enum XlFileFormat { xlCSV = 6, xlCSVMSDOS = 24, xlOpenXMLWorkbook = 51, xlWorkbookDefault = 51 }
    public enum XlDeleteShiftDirection { xlShiftToLeft = -4159, xlShiftUp = -4162 }
    public enum XlFixedFormatType { xlTypePDF = 0, xlTypeXPS = 1 }

    public class Application
    {
        public bool Visible { get; set; }
        public Workbooks Workbooks { get; } = new Workbooks();
    }

    public class Workbooks
    {
        public Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null, object Format = null, object Password = null,
            object WriteResPassword = null, object IgnoreReadOnlyRecommended = null, object Origin = null, object Delimiter = null,
            object Editable = null, object Notify = null, object Converter = null, object AddToMru = null)
        {
            return new Workbook(new XLWorkbook(new MemoryStream(File.ReadAllBytes(Filename))), Filename, ReadOnly is bool sololettura && sololettura);
        }

        /// <summary>
        /// Template is ignored and a blank one-sheet workbook is always made, unlike Excel, which
        /// bases the new workbook on the template file it is given.
        /// </summary>
        public Workbook Add(object Template = null)
        {
            var wb = new XLWorkbook();
            wb.AddWorksheet("Foglio1");
            return new Workbook(wb, null, false);
        }
    }

    public class Workbook
    {
        internal readonly XLWorkbook Xl;
        string percorso;
        readonly bool sololettura;

        internal Workbook(XLWorkbook xl, string percorso, bool sololettura)
        {
            Xl = xl;
            this.percorso = percorso;
            this.sololettura = sololettura;
            Worksheets = new Sheets(this);
        }

        public Sheets Worksheets { get; }
        public Sheets Sheets => Worksheets;

        public void Save()
        {
            if (percorso == null) throw new InvalidOperationException("La cartella non ha ancora un nome: usare SaveAs.");
            if (sololettura) throw new InvalidOperationException("La cartella è aperta in sola lettura: " + percorso);
            Scrivi(percorso);
        }

        public void SaveAs(object Filename, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null, object AccessMode = null)
        {
            string file = Convert.ToString(Filename);
            if (FileFormat is XlFileFormat formato && (formato == XlFileFormat.xlCSVMSDOS || formato == XlFileFormat.xlCSV))
            {
                // The sheet that is in use, written as Excel writes CSV: the list separator of the
                // culture for xlCSVMSDOS, a comma for xlCSV, fields with a separator or quote in quotes.
                string separatore = formato == XlFileFormat.xlCSVMSDOS ? CultureInfo.CurrentCulture.TextInfo.ListSeparator : ",";
                var ws = Worksheets.Attivo.Xl;
                var sb = new StringBuilder();
                var usato = ws.RangeUsed();
                if (usato != null)
                {
                    foreach (var riga in usato.Rows())
                    {
                        var campi = riga.Cells().Select(c =>
                        {
                            string t = c.GetFormattedString();
                            return t.Contains(separatore) || t.Contains('"') ? "\"" + t.Replace("\"", "\"\"") + "\"" : t;
                        });
                        sb.Append(string.Join(separatore, campi)).Append("\r\n");
                    }
                }
                // The workbook keeps its old path after a CSV save, unlike Excel, where the
                // workbook then stands for the CSV file and a later Save writes there.
                File.WriteAllText(file, sb.ToString(), Encoding.Default);
                return;
            }
            // A name without extension gets the workbook's own, as Excel gives it.
            if (Path.GetExtension(file) == "") file += ".xlsx";
            Scrivi(file);
            percorso = file;
        }

        // Through a stream, as ClosedXML refuses a path whose extension is not an Open XML one.
        void Scrivi(string file)
        {
            using (var fs = File.Create(file)) Xl.SaveAs(fs);
        }

        /// <summary>
        /// SaveChanges and Filename are ignored and nothing is written on close, unlike Excel,
        /// which saves when SaveChanges is true; only an earlier Save or SaveAs keeps the changes.
        /// </summary>
        public void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null)
        {
            Xl.Dispose();
        }

        public void ExportAsFixedFormat(XlFixedFormatType Type, object Filename = null)
        {
            throw new NotSupportedException("Il salvataggio in PDF di una cartella Excel richiede Excel, che qui non c'è.");
        }
    }

    public class Sheets
    {
        readonly Workbook wb;
        internal Worksheet Attivo;

        internal Sheets(Workbook wb)
        {
            this.wb = wb;
            if (wb.Xl.Worksheets.Count > 0) Attivo = new Worksheet(wb.Xl.Worksheet(1));
        }

        public int Count => wb.Xl.Worksheets.Count;

        /// <summary>Un foglio per numero (il primo è 1) o per nome; diventa il foglio in uso.</summary>
        public Worksheet this[object indice]
        {
            // Only reading a sheet here makes it the one that a CSV SaveAs writes, while Excel's
            // indexer leaves the active sheet as it is.
            get
            {
                IXLWorksheet ws = indice is string nome ? wb.Xl.Worksheet(nome) : wb.Xl.Worksheet(Convert.ToInt32(indice));
                Attivo = new Worksheet(ws);
                return Attivo;
            }
        }

        /// <summary>
        /// Without Before or After the sheets go in at position 1 and the sheet in use stays the
        /// same, unlike Excel, which inserts before the active sheet and activates the new one.
        /// </summary>
        public Worksheet Add(object Before = null, object After = null, object Count = null, object Type = null)
        {
            int quanti = Count == null || Count == System.Type.Missing ? 1 : Convert.ToInt32(Count);
            int posizione = After is Worksheet dopo ? dopo.Xl.Position + 1 : Before is Worksheet prima ? prima.Xl.Position : 1;
            Worksheet ultimo = null;
            for (int i = 0; i < quanti; i++)
            {
                ultimo = new Worksheet(wb.Xl.AddWorksheet(NomeLibero(), posizione + i));
            }
            return ultimo;
        }

        string NomeLibero()
        {
            int n = wb.Xl.Worksheets.Count + 1;
            while (wb.Xl.Worksheets.Contains("Foglio" + n)) n++;
            return "Foglio" + n;
        }
    }

    public class Worksheet
    {
        internal readonly IXLWorksheet Xl;

        internal Worksheet(IXLWorksheet xl)
        {
            Xl = xl;
            Range = new RangeIndexer(this);
            Cells = new Range(xl.Cell(1, 1).AsRange(), this);
            Rows = new RowsIndexer(this);
            Shapes = new Shapes(this);
        }

        public string Name { get => Xl.Name; set => Xl.Name = value; }
        public RangeIndexer Range { get; }
        public Range Cells { get; }
        public RowsIndexer Rows { get; }
        public Shapes Shapes { get; }

        /// <summary>Copia il foglio prima del foglio dato.</summary>
        public void Copy(object Before = null, object After = null)
        {
            // Without Before or After the copy is added at the end of the same workbook, unlike
            // Excel, which puts it into a new workbook.
            int posizione = Before is Worksheet prima ? prima.Xl.Position : After is Worksheet dopo ? dopo.Xl.Position + 1 : Xl.Workbook.Worksheets.Count + 1;
            string nome = Xl.Name;
            int n = 2;
            while (Xl.Workbook.Worksheets.Contains(Limita(nome + " (" + n + ")"))) n++;
            Xl.CopyTo(Limita(nome + " (" + n + ")"), posizione);
        }

        static string Limita(string nome) => nome.Length > 31 ? nome.Substring(0, 31) : nome;

        public void Protect(object Password = null, object DrawingObjects = null, object Contents = null, object Scenarios = null,
            object UserInterfaceOnly = null)
        {
            if (Password is string pw && pw.Length > 0) Xl.Protect(pw); else Xl.Protect();
        }

        public void Unprotect(object Password = null)
        {
            if (Password is string pw && pw.Length > 0) Xl.Unprotect(pw); else Xl.Unprotect();
        }
    }

    public class RangeIndexer
    {
        readonly Worksheet ws;
        internal RangeIndexer(Worksheet ws) { this.ws = ws; }

        /// <summary>Una zona da un indirizzo ("A1", "A1:C3") o da due celle o indirizzi d'angolo.</summary>
        public Range this[object Cell1, object Cell2 = null]
        {
            get
            {
                string primo = Indirizzo(Cell1);
                string secondo = Cell2 == null || Cell2 == Type.Missing ? null : Indirizzo(Cell2);
                return new Range(secondo == null ? ws.Xl.Range(primo) : ws.Xl.Range(primo + ":" + secondo), ws);
            }
        }

        static string Indirizzo(object cella) => cella is Range r ? r.Xl.RangeAddress.FirstAddress.ToStringRelative() : Convert.ToString(cella);
    }

    public class RowsIndexer
    {
        readonly Worksheet ws;
        internal RowsIndexer(Worksheet ws) { this.ws = ws; }

        public Range this[object riga] => new Range(ws.Xl.Row(Convert.ToInt32(riga)).AsRange(), ws, true);
    }

    public class Shapes
    {
        readonly Worksheet ws;
        internal Shapes(Worksheet ws) { this.ws = ws; }

        /// <summary>Inserisce l'immagine nel foglio (sempre incorporata), posizione e misure in punti.</summary>
        public void AddPicture(string Filename, Microsoft.Office.Core.MsoTriState LinkToFile, Microsoft.Office.Core.MsoTriState SaveWithDocument,
            float Left, float Top, float Width, float Height)
        {
            // ClosedXML places pictures in pixels: 96 pixels to 72 points.
            const double px = 96.0 / 72.0;
            var img = ws.Xl.AddPicture(Filename);
            img.MoveTo((int)(Left * px), (int)(Top * px));
            if (Width > 0 && Height > 0) img.WithSize((int)(Width * px), (int)(Height * px));
        }
    }

    public class Range
    {
        internal readonly IXLRange Xl;
        readonly Worksheet ws;
        readonly bool riga;

        internal Range(IXLRange xl, Worksheet ws, bool riga = false)
        {
            Xl = xl;
            this.ws = ws;
            this.riga = riga;
        }

        /// <summary>La cella alla riga e colonna date (la colonna anche come lettera), contando dall'angolo della zona.</summary>
        public dynamic this[object RowIndex, object ColumnIndex]
        {
            get => new Range(Cella(RowIndex, ColumnIndex).AsRange(), ws);
            set
            {
                object v = value;
                if (v is Range r) v = r.Value;
                Imposta(Cella(RowIndex, ColumnIndex), v);
            }
        }

        IXLCell Cella(object riga, object colonna)
        {
            int r = Xl.RangeAddress.FirstAddress.RowNumber + Convert.ToInt32(riga) - 1;
            int c = colonna is string lettera
                ? XLHelper.GetColumnNumberFromLetter(lettera)
                : Xl.RangeAddress.FirstAddress.ColumnNumber + Convert.ToInt32(colonna) - 1;
            return ws.Xl.Cell(r, c);
        }

        public Range Cells => this;

        public object Value
        {
            // This returns only the first cell, and a date comes back as an OLE number as in
            // Value2, unlike Excel, whose Value gives an array for several cells and a date value
            // for dates.
            get => Valore(Xl.FirstCell());
            set { foreach (var c in Xl.Cells()) Imposta(c, value); }
        }

        /// <summary>Il valore di una cella, o una tabella [riga, colonna] che parte da 1 per una zona di più celle.</summary>
        public object Value2
        {
            get
            {
                int righe = Xl.RowCount(), colonne = Xl.ColumnCount();
                if (righe == 1 && colonne == 1) return Valore(Xl.FirstCell());
                var tabella = (object[,])Array.CreateInstance(typeof(object), new[] { righe, colonne }, new[] { 1, 1 });
                for (int r = 1; r <= righe; r++)
                    for (int c = 1; c <= colonne; c++)
                        tabella[r, c] = Valore(Xl.Cell(r, c));
                return tabella;
            }
            // A two-dimensional array is written as text into every cell through Imposta, unlike
            // Excel, which spreads the array over the range one element per cell.
            set => Value = value;
        }

        static object Valore(IXLCell c)
        {
            var v = c.Value;
            if (v.IsBlank) return null;
            if (v.IsNumber) return v.GetNumber();
            if (v.IsBoolean) return v.GetBoolean();
            if (v.IsDateTime) return v.GetDateTime().ToOADate();
            if (v.IsTimeSpan) return v.GetTimeSpan().TotalDays;
            return v.ToString();
        }

        static readonly string[] FormatiData = { "yyyy/MM/dd", "yyyy-MM-dd", "M/d/yyyy", "yyyy/MM/dd HH:mm:ss", "M/d/yyyy H:mm:ss" };

        static void Imposta(IXLCell c, object v)
        {
            switch (v)
            {
                case null: c.Clear(XLClearOptions.Contents); break;
                case string s:
                    // As Excel does with a string set through its object model, which reads it in
                    // the en-US way whatever the regional settings: a number or a date becomes one,
                    // unless the cell is formatted as text.
                    if (c.Style.NumberFormat.Format == "@") c.Value = s;
                    else if (double.TryParse(s, NumberStyles.Float | NumberStyles.AllowThousands, CultureInfo.InvariantCulture, out double n)) c.Value = n;
                    else if (DateTime.TryParseExact(s, FormatiData, CultureInfo.InvariantCulture, DateTimeStyles.None, out DateTime data)) c.Value = data;
                    else c.Value = s;
                    break;
                case DateTime d: c.Value = d; break;
                case bool b: c.Value = b; break;
                case decimal m: c.Value = (double)m; break;
                case IConvertible x when v is not char: c.Value = x.ToDouble(CultureInfo.InvariantCulture); break;
                default: c.Value = Convert.ToString(v); break;
            }
        }

        public object NumberFormat
        {
            get => Xl.Style.NumberFormat.Format;
            set => Xl.Style.NumberFormat.Format = Convert.ToString(value);
        }

        public object Formula
        {
            get => Xl.FirstCell().FormulaA1;
            set
            {
                string f = Convert.ToString(value);
                foreach (var c in Xl.Cells())
                {
                    if (f.StartsWith("=")) c.FormulaA1 = f.Substring(1); else Imposta(c, f);
                }
            }
        }

        public Font Font => new Font(Xl);
        public Interior Interior => new Interior(Xl);
        public Borders Borders => new Borders(Xl);

        public object Locked
        {
            get => Xl.Style.Protection.Locked;
            set => Xl.Style.Protection.Locked = Convert.ToBoolean(value);
        }

        public object ColumnWidth
        {
            get => Xl.FirstColumn().WorksheetColumn().Width;
            set { foreach (var c in Xl.Columns()) c.WorksheetColumn().Width = Convert.ToDouble(value); }
        }

        public object RowHeight
        {
            get => Xl.FirstRow().WorksheetRow().Height;
            set { foreach (var r in Xl.Rows()) r.WorksheetRow().Height = Convert.ToDouble(value); }
        }

        public object HorizontalAlignment
        {
            // The getter gives ClosedXML's alignment value, not the XlHAlign number Excel returns;
            // VerticalAlignment does the same.
            get => Xl.Style.Alignment.Horizontal;
            set
            {
                Xl.Style.Alignment.Horizontal = Convert.ToInt32(value) switch
                {
                    (int)XlHAlign.xlHAlignLeft => XLAlignmentHorizontalValues.Left,
                    (int)XlHAlign.xlHAlignRight => XLAlignmentHorizontalValues.Right,
                    (int)XlHAlign.xlHAlignCenter => XLAlignmentHorizontalValues.Center,
                    (int)XlHAlign.xlHAlignJustify => XLAlignmentHorizontalValues.Justify,
                    (int)XlHAlign.xlHAlignDistributed => XLAlignmentHorizontalValues.Distributed,
                    (int)XlHAlign.xlHAlignFill => XLAlignmentHorizontalValues.Fill,
                    (int)XlHAlign.xlHAlignCenterAcrossSelection => XLAlignmentHorizontalValues.CenterContinuous,
                    _ => XLAlignmentHorizontalValues.General,
                };
            }
        }

        public object VerticalAlignment
        {
            get => Xl.Style.Alignment.Vertical;
            set
            {
                Xl.Style.Alignment.Vertical = Convert.ToInt32(value) switch
                {
                    (int)XlVAlign.xlVAlignTop => XLAlignmentVerticalValues.Top,
                    (int)XlVAlign.xlVAlignCenter => XLAlignmentVerticalValues.Center,
                    (int)XlVAlign.xlVAlignJustify => XLAlignmentVerticalValues.Justify,
                    (int)XlVAlign.xlVAlignDistributed => XLAlignmentVerticalValues.Distributed,
                    _ => XLAlignmentVerticalValues.Bottom,
                };
            }
        }

        /// <summary>
        /// Across is ignored and the whole range becomes one merged block, unlike Excel, which
        /// merges each row on its own when Across is true.
        /// </summary>
        public void Merge(object Across = null) => Xl.Merge();

        /// <summary>Cancella la zona (una riga intera se viene da Rows) spostando in su o a sinistra le celle che seguono.</summary>
        public void Delete(object Shift = null)
        {
            if (riga) { Xl.FirstRow().WorksheetRow().Delete(); return; }
            // When Shift is omitted, cells always move up, unlike Excel, which picks the direction
            // from the shape of the range.
            if (Shift is XlDeleteShiftDirection d && d == XlDeleteShiftDirection.xlShiftToLeft) Xl.Delete(XLShiftDeletedCells.ShiftCellsLeft);
            else Xl.Delete(XLShiftDeletedCells.ShiftCellsUp);
        }
    }

    public class Font
    {
        readonly IXLRange xl;
        internal Font(IXLRange xl) { this.xl = xl; }

        /// <summary>Il colore come intero OLE (rosso nel byte basso, poi verde e blu).</summary>
        public object Color
        {
            get => System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromArgb(xl.Style.Font.FontColor.Color.ToArgb()));
            set => xl.Style.Font.FontColor = XLColor.FromColor(Colore(value));
        }

        public object Size
        {
            get => xl.Style.Font.FontSize;
            set => xl.Style.Font.FontSize = Convert.ToDouble(value);
        }

        public object Name
        {
            get => xl.Style.Font.FontName;
            set => xl.Style.Font.FontName = Convert.ToString(value);
        }

        internal static System.Drawing.Color Colore(object valore) =>
            valore is System.Drawing.Color c ? c : System.Drawing.ColorTranslator.FromOle(Convert.ToInt32(valore));
    }

    public class Interior
    {
        readonly IXLRange xl;
        internal Interior(IXLRange xl) { this.xl = xl; }

        public object Color
        {
            get => System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromArgb(xl.Style.Fill.BackgroundColor.Color.ToArgb()));
            set => xl.Style.Fill.BackgroundColor = XLColor.FromColor(Font.Colore(value));
        }
    }

    public class Borders
    {
        readonly IXLRange xl;
        internal Borders(IXLRange xl) { this.xl = xl; }

        public Border this[XlBordersIndex Index] => new Border(xl, Index);
    }

    public class Border
    {
        readonly IXLRange xl;
        readonly XlBordersIndex lato;
        internal Border(IXLRange xl, XlBordersIndex lato) { this.xl = xl; this.lato = lato; }

        /// <summary>Lo stile della linea con i valori di Excel: 1 continua, -4115 tratteggiata, -4118 punteggiata, -4119 doppia, -4142 nessuna.</summary>
        public object LineStyle
        {
            // The getter always gives null, unlike Excel, which returns the line style set on that
            // edge.
            get => null;
            set
            {
                var stile = Convert.ToInt32(value) switch
                {
                    1 => XLBorderStyleValues.Thin,
                    -4115 => XLBorderStyleValues.Dashed,
                    -4118 => XLBorderStyleValues.Dotted,
                    -4119 => XLBorderStyleValues.Double,
                    4 => XLBorderStyleValues.DashDot,
                    5 => XLBorderStyleValues.DashDotDot,
                    _ => XLBorderStyleValues.None,
                };
                var b = xl.Style.Border;
                switch (lato)
                {
                    case XlBordersIndex.xlEdgeLeft: b.LeftBorder = stile; break;
                    case XlBordersIndex.xlEdgeTop: b.TopBorder = stile; break;
                    case XlBordersIndex.xlEdgeBottom: b.BottomBorder = stile; break;
                    case XlBordersIndex.xlEdgeRight: b.RightBorder = stile; break;
                    // Either inside index sets both the vertical and the horizontal inside lines,
                    // unlike Excel, which sets only the one it is given.
                    case XlBordersIndex.xlInsideVertical: b.InsideBorder = stile; break;
                    case XlBordersIndex.xlInsideHorizontal: b.InsideBorder = stile; break;
                    default: b.DiagonalBorder = stile; break;
                }
            }
        }
    }
}
