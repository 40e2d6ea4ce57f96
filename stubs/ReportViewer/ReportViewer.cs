// Stand-in for the Report Viewer control for Windows Forms (Microsoft.Reporting.WinForms), which
// is not served here. It holds only the members Main's ReportViewerForm calls: the viewer loads a
// local report definition (an RDLC file, read as XML), its data sources and its parameters, and on
// RefreshReport shows the report's name, its parameters and the rows of each data source as plain
// text. It lays out no RDLC page: no served package renders that format.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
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
