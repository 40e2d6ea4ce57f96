/*
 * Dialog that asks the portal which documents were downloaded for a month and an optional company,
 * then shows the result in the VerificaDownload.rdlc report. It works on the VerificaDati passed
 * in by EsportaWebVVM, whose AziendaRicerca, AnnoRicerca and MeseRicerca come from the bindings.
 * The reply is stored in dati.DatiDownload before the report opens.
 */
using Controlli;
using Libreria;
using EsportaWeb.Model;
using EsportaWeb.VVModel;
using LibreriaWS;
using Main;
using Newtonsoft.Json;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace EsportaWeb
{
    /// <summary>
    /// Logica di interazione per WPFReportDownload.xaml
    /// </summary>
    public partial class WPFReportDownload : Window
    {
        VerificaDati dati = new VerificaDati();
        private bool esito = false;

        public WPFReportDownload(VerificaDati verificaDati)
        {
            InitializeComponent();
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
            dati = verificaDati;
            DataContext = dati;
        }

        public bool ShowDialog()
        {
            base.ShowDialog();
            return esito;
        }

        private async void Button_Click(object sender, RoutedEventArgs e)
        {
            // The month key is year times 100 plus month: March 2024 gives 202403.
            int mesecompetenza = (dati.AnnoRicerca * 100) + dati.MeseRicerca;
            // IdAzienda stays null when no company is chosen or when the TUTTE entry, whose Codice
            // is null, is selected, so no company filter is sent. DocumentoRichiesta is fixed to
            // "CED".
            richiestacheckdownload richiesta = new richiestacheckdownload()
            {
                MeseCompetenza = mesecompetenza,
                DocumentoRichiesta = "CED",
                LicenzaUso = InfoGlobali.LicenzaUso,
                IdAzienda =
                    dati.AziendaRicerca != null && dati.AziendaRicerca.Codice != null
                        ? dati.AziendaRicerca.Id.ToString()
                        : null
            };
            var json = JsonConvert.SerializeObject(richiesta);
            var endpoint = EsportaWebVVM.IndirizzoElveTra + "api/getdatidownloads";
            // With a debugger attached, the request goes to a local endpoint rather than to
            // IndirizzoElveTra.
            if (System.Diagnostics.Debugger.IsAttached)
                endpoint = "https://localhost:7131//api/getdatidownloads";
            // Result blocks the UI thread until the reply arrives, even though the handler is
            // declared async.
            var reqesito = Sender.ElveTraSendRequest(json, endpoint).Result;
            dati.DatiDownload = JsonConvert.DeserializeObject<List<DatiDownload>>(reqesito);
            List<ParametriReport> parametri = new List<ParametriReport>();
            // Header example: month 3 and year 2024 give "DEL MESE DI 032024".
            parametri.Add(new ParametriReport()
            {
                Nome = "Intestazione",
                Valore = "DEL MESE DI " + dati.MeseRicerca.ToString("00") + dati.AnnoRicerca.ToString("0000")
            });
            var repo = new ElsatixRepo("EsportaWeb",dati.DatiDownload, "VerificaDownload.rdlc", parametri);
            repo.ShowDialog();
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = false;
            this.Close();
        }
    }
}
