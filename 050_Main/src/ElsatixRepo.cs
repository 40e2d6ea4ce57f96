using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing.Printing;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Forms.Integration;
using Microsoft.Reporting.WinForms;

namespace Main
{
    /// <summary>
    /// The report window of the suite: an RDLC local report (the embedded resource
    /// <c>&lt;assembly&gt;.&lt;report&gt;</c> of the calling part, or a file) filled with its data and
    /// its ParametriReport, shown in the Report Viewer the way ReportViewerForm loads it, printed
    /// with StampaDiretta and exported to PDF.
    /// </summary>
    public class ElsatixRepo : Window
    {
        private readonly ReportViewer reportViewer = new ReportViewer();
        private readonly string assembly, assemblyreport, nomereport;
        private readonly object dati;
        private readonly List<ParametriReport> parametri;
        // true: dati is a list of data sources, one a data set of the report, the last ones those
        // of the sub-reports named in sottoreport.
        private readonly bool swpdf;
        private readonly List<string> sottoreport = new List<string>();
        private bool caricato;

        public short NumeroCopie { get; set; } = 1;
        public string NomeStampante { get; set; }
        public string NomeExport { get; set; } = string.Empty;
        public string PathExport { get; set; } = string.Empty;
        /// <summary>The report shows images from outside files.</summary>
        public bool swImmagineEsterna { get; set; }

        /// <summary>Raised by StampaPaginePDF with the value of each file that it writes.</summary>
        public event Action<string> OnNuovoEvento;

        /// <summary>The pages of the report.</summary>
        public int totalepagine
        {
            get
            {
                Carica();
                return reportViewer.LocalReport.GetTotalPages();
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public ElsatixRepo(object dati, string nomereport)
            : this(Assembly.GetCallingAssembly().GetName().Name, dati, nomereport, null, null, false, null) { }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public ElsatixRepo(object dati, string nomereport, List<ParametriReport> parametri)
            : this(Assembly.GetCallingAssembly().GetName().Name, dati, nomereport, null, parametri, false, null) { }

        public ElsatixRepo(string assembly, object dati, string nomereport)
            : this(assembly, dati, nomereport, null, null, false, null) { }

        public ElsatixRepo(string assembly, object dati, string nomereport, List<ParametriReport> parametri)
            : this(assembly, dati, nomereport, null, parametri, false, null) { }

        /// <summary>The report is the embedded resource of the part assemblyreport.</summary>
        public ElsatixRepo(string assembly, object dati, string nomereport, string assemblyreport, List<ParametriReport> parametri)
            : this(assembly, dati, nomereport, assemblyreport, parametri, false, null) { }

        public ElsatixRepo(string assembly, object dati, string nomereport, List<ParametriReport> parametri, bool swpdf)
            : this(assembly, dati, nomereport, null, parametri, swpdf, null) { }

        public ElsatixRepo(string assembly, object dati, string nomereport, List<ParametriReport> parametri, bool swpdf, string sottoreport)
            : this(assembly, dati, nomereport, null, parametri, swpdf, new[] { sottoreport }) { }

        public ElsatixRepo(string assembly, object dati, string nomereport, List<ParametriReport> parametri, bool swpdf, IEnumerable<object> sottoreport)
            : this(assembly, dati, nomereport, null, parametri, swpdf, sottoreport) { }

        private ElsatixRepo(string assembly, object dati, string nomereport, string assemblyreport, List<ParametriReport> parametri, bool swpdf, IEnumerable<object> sottoreport)
        {
            this.assembly = assembly;
            this.assemblyreport = assemblyreport;
            this.dati = dati;
            this.nomereport = nomereport;
            this.parametri = parametri ?? new List<ParametriReport>();
            this.swpdf = swpdf;
            if (sottoreport != null)
                this.sottoreport.AddRange(sottoreport.Select(x => x?.ToString()));

            Title = Libreria.InfoGlobali.TitoloMessaggio;
            WindowState = WindowState.Maximized;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
            Content = new WindowsFormsHost { Child = reportViewer };
            Loaded += (s, e) =>
            {
                Carica();
                reportViewer.RefreshReport();
            };
        }

        /// <summary>Loads definition, data and parameters once, as ReportViewerForm.Load does.</summary>
        private void Carica()
        {
            if (caricato) return;
            caricato = true;
            Riempi(reportViewer.LocalReport, dati);
        }

        private void Riempi(LocalReport report, object dati)
        {
            report.EnableExternalImages = swImmagineEsterna;
            using (Stream definizione = ApriReport())
            {
                if (definizione != null)
                    report.LoadReportDefinition(definizione);
            }
            IList<string> nomidataset = report.GetDataSourceNames();
            List<object> sorgenti = swpdf && dati is IEnumerable elenco && !(dati is string)
                ? elenco.Cast<object>().ToList()
                : new List<object> { dati };
            int principali = Math.Max(0, sorgenti.Count - (swpdf ? sottoreport.Count : 0));
            for (int i = 0; i < principali; i++)
                report.DataSources.Add(new ReportDataSource(NomeDataSet(nomidataset, i), sorgenti[i]));
            for (int i = principali; i < sorgenti.Count; i++)
                report.DataSources.Add(new ReportDataSource(sottoreport[i - principali], sorgenti[i]));
            report.SetParameters(MappaParametri(parametri));
        }

        /// <summary>The i-th data set of the definition, else the designer's default name.</summary>
        public static string NomeDataSet(IList<string> nomidataset, int i)
        {
            return nomidataset != null && i < nomidataset.Count ? nomidataset[i] : "DataSet" + (i + 1);
        }

        public static List<ReportParameter> MappaParametri(IEnumerable<ParametriReport> parametri)
        {
            return parametri.Select(x => new ReportParameter(x.Nome, x.Valore)).ToList();
        }

        /// <summary>A file of that name, else the resource &lt;assembly&gt;.&lt;report&gt; of the part.</summary>
        private Stream ApriReport()
        {
            if (File.Exists(nomereport))
                return File.OpenRead(nomereport);
            foreach (string nome in new[] { assemblyreport, assembly }.Where(x => !string.IsNullOrEmpty(x)))
            {
                Assembly parte = AppDomain.CurrentDomain.GetAssemblies().FirstOrDefault(x => x.GetName().Name == nome);
                if (parte == null)
                {
                    try { parte = Assembly.Load(nome); }
                    catch (IOException) { continue; }
                }
                string risorsa = parte.GetManifestResourceNames().FirstOrDefault(x => x == nome + "." + nomereport)
                    ?? parte.GetManifestResourceNames().FirstOrDefault(x => x.EndsWith("." + nomereport, StringComparison.OrdinalIgnoreCase));
                if (risorsa != null)
                    return parte.GetManifestResourceStream(risorsa);
            }
            return null;
        }

        /// <summary>
        /// A list above the preview: choosing an entry sets the report parameter FiltroReport to
        /// its value (whole numbers as two digits, as "01") and refreshes the report.
        /// </summary>
        public void MostraFiltri(List<string> elencofiltroreport, List<object> elencofiltro)
        {
            var scelta = new System.Windows.Controls.ComboBox { ItemsSource = elencofiltroreport, SelectedIndex = 0 };
            scelta.SelectionChanged += (s, e) =>
            {
                object valore = elencofiltro[scelta.SelectedIndex];
                string testo = valore is int intero ? intero.ToString("00") : Convert.ToString(valore);
                parametri.RemoveAll(x => x.Nome == "FiltroReport");
                parametri.Add(new ParametriReport { Nome = "FiltroReport", Valore = testo });
                if (!caricato) return;
                reportViewer.LocalReport.SetParameters(MappaParametri(parametri));
                reportViewer.RefreshReport();
            };
            var pannello = new System.Windows.Controls.DockPanel();
            System.Windows.Controls.DockPanel.SetDock(scelta, System.Windows.Controls.Dock.Top);
            var host = Content as UIElement;
            Content = null;
            pannello.Children.Add(scelta);
            pannello.Children.Add(host);
            Content = pannello;
        }

        /// <summary>Modal preview; pagine gets the pages of the report.</summary>
        public bool? ShowDialog(ref int pagine)
        {
            bool? esito = ShowDialog();
            pagine = totalepagine;
            return esito;
        }

        public void StampaDiretta()
        {
            stampadiretta(NomeStampante, NumeroCopie, false);
        }

        public void StampaDiretta(bool showdialog)
        {
            stampadiretta(NomeStampante, NumeroCopie, showdialog);
        }

        public void StampaDiretta(string nomestampante, bool showdialog)
        {
            stampadiretta(nomestampante, NumeroCopie, showdialog);
        }

        void stampadiretta(string nomestampante, short numerocopie, bool showdialog)
        {
            Carica();
            var impostazioni = new PrinterSettings { Copies = numerocopie };
            if (!string.IsNullOrEmpty(nomestampante))
                impostazioni.PrinterName = nomestampante;
            // A printer that cannot be found is chosen by the user, as with the dialog.
            if (showdialog || !impostazioni.IsValid)
            {
                using (var dialogo = new System.Windows.Forms.PrintDialog { PrinterSettings = impostazioni, UseEXDialog = true })
                {
                    if (dialogo.ShowDialog() != System.Windows.Forms.DialogResult.OK) return;
                }
            }
            reportViewer.LocalReport.Stampa(impostazioni);
        }

        /// <summary>The export folder: a relative PathExport lies under the shared StampeExport.</summary>
        public static string CartellaExport(string pathexport)
        {
            string radice = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            if (string.IsNullOrEmpty(pathexport)) return radice;
            if (pathexport.StartsWith(@"\\") || Path.IsPathRooted(pathexport)) return pathexport;
            return radice + @"\" + pathexport;
        }

        /// <summary>The file name with ".PDF" added unless it already ends in ".pdf".</summary>
        public static string NomeFilePdf(string nomefile)
        {
            return nomefile.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase) ? nomefile : nomefile + ".PDF";
        }

        private void ScriviPdf(string nomefile)
        {
            Carica();
            ScriviPdf(reportViewer.LocalReport, nomefile);
        }

        private static void ScriviPdf(LocalReport report, string nomefile)
        {
            string cartella = Path.GetDirectoryName(nomefile);
            if (!string.IsNullOrEmpty(cartella) && !Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);
            File.WriteAllBytes(nomefile, report.Render("PDF"));
        }

        /// <summary>Writes the report as PathExport\NomeExport.pdf, with no dialog.</summary>
        public void ShowPDF()
        {
            PathExport = CartellaExport(PathExport);
            ScriviPdf(Path.Combine(PathExport, NomeFilePdf(NomeExport)));
        }

        public void SaveAs(string nomefile)
        {
            ScriviPdf(nomefile);
        }

        /// <summary>Writes the report to that file (".PDF" is added to a name without it).</summary>
        public void StampaDirettaPDF(string nomefile)
        {
            ScriviPdf(NomeFilePdf(nomefile));
        }

        /// <summary>
        /// Writes one PDF for each value of the field in the rows of the data, named after the
        /// value, in the export folder.
        /// </summary>
        public void StampaPaginePDF(string campo)
        {
            PathExport = CartellaExport(PathExport);
            if (!Directory.Exists(PathExport))
                Directory.CreateDirectory(PathExport);
            foreach (var gruppo in RaggruppaPerCampo(dati, campo))
            {
                OnNuovoEvento?.Invoke(gruppo.Key);
                var parte = new LocalReport();
                Riempi(parte, gruppo.Value);
                ScriviPdf(parte, Path.Combine(PathExport, gruppo.Key + ".pdf"));
            }
        }

        /// <summary>The rows grouped by the value of the named field, in their order.</summary>
        public static List<KeyValuePair<string, List<object>>> RaggruppaPerCampo(object dati, string campo)
        {
            var gruppi = new List<KeyValuePair<string, List<object>>>();
            if (!(dati is IEnumerable righe)) return gruppi;
            foreach (object riga in righe)
            {
                if (riga == null) continue;
                string valore = riga.GetType().GetProperty(campo)?.GetValue(riga)?.ToString() ?? string.Empty;
                int i = gruppi.FindIndex(x => x.Key == valore);
                if (i < 0)
                    gruppi.Add(new KeyValuePair<string, List<object>>(valore, new List<object> { riga }));
                else
                    gruppi[i].Value.Add(riga);
            }
            return gruppi;
        }

        /// <summary>Puts the PDF files of the folder into the zip file.</summary>
        public void ZippaPdf(string path, string zip)
        {
            if (File.Exists(zip)) File.Delete(zip);
            using (ZipArchive archivio = ZipFile.Open(zip, ZipArchiveMode.Create))
            {
                foreach (string file in Directory.GetFiles(path, "*.pdf"))
                    archivio.CreateEntryFromFile(file, Path.GetFileName(file));
            }
        }
    }

    public static class ElsatixRepoExtensions
    {
        /// <summary>Modal preview; pagine gets the pages of the report (for callers that pass it out).</summary>
        public static bool? ShowDialog(this ElsatixRepo finestra, out int pagine)
        {
            pagine = 0;
            return finestra.ShowDialog(ref pagine);
        }
    }
}
