/*
 * Shows a maximized window with a ReportViewer that renders a local report definition file with
 * one data source and a parameter list. Imposta must be called before the form loads, because
 * OnLoad reads the stored path, source name, data and parameters to fill the LocalReport and then
 * refreshes it.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.Reporting.WinForms;
using System.IO;

namespace Main
{
    public class ReportViewerForm : Form
    {
        private readonly ReportViewer reportViewer;
        private string nomereport, datasource;
        private object lista;

        List<ReportParameter> listaparametri = new List<ReportParameter>();

        public ReportViewerForm()
        {
            this.Text = "Report viewer";
            this.WindowState = FormWindowState.Maximized;
            this.reportViewer = new ReportViewer();
            this.reportViewer.Dock = DockStyle.Fill;
            this.Controls.Add(this.reportViewer);
        }

        protected override void OnLoad(EventArgs e)
        {
            this.Load(this.reportViewer.LocalReport);
            this.reportViewer.RefreshReport();
            base.OnLoad(e);
        }

        public void Imposta(string nr, string ds, object ls, List<ReportParameter> lp)
        {
            nomereport = nr;
            datasource = ds;
            lista = ls;
            listaparametri = lp;
        }

        public void Load(LocalReport report)
        {

            // Opens nomereport as a file path; FileMode.Open throws if the file does not exist.
            using (FileStream stream = new FileStream(nomereport, FileMode.Open))
            {
                report.LoadReportDefinition(stream); //load local file.
                // The definition is loaded first because the data source name and the parameters
                // must match the ones it declares.
                report.DataSources.Add(
                    new ReportDataSource(datasource, lista)); // add data to datasource
                report.SetParameters(listaparametri);
            }
        }
    }
}
