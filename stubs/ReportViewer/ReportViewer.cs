// Stand-in for the Report Viewer control for Windows Forms (Microsoft.Reporting.WinForms), which
// is not served here. It holds only the members Main's ReportViewerForm and ElsatixRepo call: the
// viewer loads a local report definition (an RDLC file, read as XML), its data sources and its
// parameters, and on RefreshReport shows the report's parameters and the rows of each data source
// as plain text. It lays out no RDLC page: no served package renders that format. The same text,
// cut into pages of a fixed number of lines, is what Render("PDF") writes (through PdfPig), what
// GetTotalPages counts and what Stampa sends to a printer.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Xml.Linq;

namespace Microsoft.Reporting.WinForms
{
    public sealed class ReportParameter
    {
        public ReportParameter() { }

        public ReportParameter(string name, string value)
        {
            Name = name;
            Values.Add(value);
        }

        public string Name { get; set; }
        public List<string> Values { get; } = new List<string>();
    }

    public sealed class ReportDataSource
    {
        public ReportDataSource(string name, object value)
        {
            Name = name;
            Value = value;
        }

        public string Name { get; set; }
        public object Value { get; set; }
    }

    public sealed class ReportDataSourceCollection : Collection<ReportDataSource> { }

    public sealed class LocalReport
    {
        public XDocument Definizione { get; private set; }
        public ReportDataSourceCollection DataSources { get; } = new ReportDataSourceCollection();
        public List<ReportParameter> Parametri { get; } = new List<ReportParameter>();

        /// <summary>Kept for the callers; the text shows no image.</summary>
        public bool EnableExternalImages { get; set; }

        /// <summary>Lines of text on one page of the stand-in's output.</summary>
        public const int RighePerPagina = 60;

        public void LoadReportDefinition(Stream report)
        {
            Definizione = XDocument.Load(report);
        }

        public void SetParameters(IEnumerable<ReportParameter> parameters)
        {
            if (parameters == null) return;
            foreach (var p in parameters)
            {
                Parametri.RemoveAll(x => x.Name == p.Name);
                Parametri.Add(p);
            }
        }

        /// <summary>The names of the data sets that the loaded definition declares, in order.</summary>
        public IList<string> GetDataSourceNames()
        {
            if (Definizione == null) return new List<string>();
            return Definizione.Descendants().Where(x => x.Name.LocalName == "DataSet")
                .Select(x => (string)x.Attribute("Name")).Where(x => x != null).ToList();
        }

        /// <summary>The text cut into pages of RighePerPagina lines.</summary>
        public List<List<string>> Pagine()
        {
            var righe = Testo().Replace("\r", "").Split('\n').ToList();
            var pagine = new List<List<string>>();
            for (int i = 0; i < righe.Count; i += RighePerPagina)
                pagine.Add(righe.Skip(i).Take(RighePerPagina).ToList());
            if (pagine.Count == 0) pagine.Add(new List<string>());
            return pagine;
        }

        public int GetTotalPages()
        {
            return Pagine().Count;
        }

        /// <summary>The report in the given format; only "PDF" is held: one PDF page a text page.</summary>
        public byte[] Render(string format)
        {
            if (!string.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase))
                throw new NotSupportedException("Formato non gestito: " + format);
            var documento = new UglyToad.PdfPig.Writer.PdfDocumentBuilder();
            var carattere = documento.AddStandard14Font(UglyToad.PdfPig.Fonts.Standard14Fonts.Standard14Font.Courier);
            foreach (var pagina in Pagine())
            {
                var foglio = documento.AddPage(UglyToad.PdfPig.Content.PageSize.A4);
                double y = foglio.PageSize.Height - 36;
                foreach (var riga in pagina)
                {
                    foglio.AddText(Stampabile(riga), 8, new UglyToad.PdfPig.Core.PdfPoint(28, y), carattere);
                    y -= 12.5;
                }
            }
            return documento.Build();
        }

        // The standard PDF font is written with its own (standard) encoding, which is plain ASCII
        // for letters: accented letters lose their accent, other characters become '?'.
        private static string Stampabile(string riga)
        {
            return new string(riga.Replace('\t', ' ').Normalize(NormalizationForm.FormD)
                .Where(c => System.Globalization.CharUnicodeInfo.GetUnicodeCategory(c) != System.Globalization.UnicodeCategory.NonSpacingMark)
                .Select(c => c < 32 || c > 126 ? '?' : c).ToArray());
        }

        /// <summary>Prints the text pages on the printer and with the copies of the settings.</summary>
        public void Stampa(PrinterSettings impostazioni)
        {
            var pagine = Pagine();
            int corrente = 0;
            using (var documento = new PrintDocument { PrinterSettings = impostazioni })
            using (var carattere = new Font("Courier New", 8))
            {
                documento.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top;
                    foreach (var riga in pagine[corrente])
                    {
                        e.Graphics.DrawString(riga, carattere, Brushes.Black, e.MarginBounds.Left, y);
                        y += carattere.GetHeight(e.Graphics);
                    }
                    corrente++;
                    e.HasMorePages = corrente < pagine.Count;
                };
                documento.Print();
            }
        }

        /// <summary>The report as plain text: its parameters, then the rows of each data source.</summary>
        public string Testo()
        {
            var sb = new StringBuilder();
            foreach (var p in Parametri)
                sb.AppendLine(p.Name + ": " + string.Join(", ", p.Values));
            foreach (var ds in DataSources)
            {
                sb.AppendLine();
                sb.AppendLine(ds.Name);
                if (ds.Value is IEnumerable righe && !(ds.Value is string))
                {
                    foreach (var riga in righe)
                    {
                        if (riga == null) continue;
                        var valori = riga.GetType().GetProperties().Where(pr => pr.GetIndexParameters().Length == 0)
                            .Select(pr => pr.Name + "=" + pr.GetValue(riga));
                        sb.AppendLine(string.Join("  ", valori));
                    }
                }
                else if (ds.Value != null)
                    sb.AppendLine(ds.Value.ToString());
            }
            return sb.ToString();
        }
    }

    public class ReportViewer : UserControl
    {
        private readonly TextBox testo = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill, WordWrap = false };

        public ReportViewer()
        {
            Controls.Add(testo);
        }

        public LocalReport LocalReport { get; } = new LocalReport();

        public void RefreshReport()
        {
            testo.Text = LocalReport.Testo();
        }
    }
}
