/*
 * Hosts the statistics filters bound to the view model and opens reports from them. Each report
 * handler first calls PreparaStatistiche so that ListaStatistiche matches the current filters. It
 * then passes that list, with a heading built from the date range, to ElsatixRepo and waits on
 * ShowDialog.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using StatsInterventi.VVModel;
using Main;

namespace StatsInterventi
{
    /// <summary>
    /// Interaction logic for UCStatisticheVisualizza.xaml
    /// </summary>
    public partial class UCStatisticheVisualizza : UserControl
    {
        StatisticheVVM model;

        public UCStatisticheVisualizza(StatisticheVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void ElencoStatistiche(object sender, RoutedEventArgs e)
        {
            model.PreparaStatistiche();

            ParametriReport param1 = new ParametriReport();
            param1.Nome = "Intestazione";
            param1.Valore = "Elenco contatti dal " + model.DallaDataFiltro.ToShortDateString()+ " al " + model.AllaDataFiltro.ToShortDateString();
            List<ParametriReport> parametri = new List<ParametriReport>();
            parametri.Add(param1);

            // Statistiche.rdlc receives only the heading parameter.
            ElsatixRepo rpt = new ElsatixRepo(this.model.ListaStatistiche, "Statistiche.rdlc", parametri);
            rpt.ShowDialog();
        }

        private void StampaStatistiche(object sender, RoutedEventArgs e)
        {
            model.PreparaStatistiche();

            ParametriReport param1 = new ParametriReport();
            param1.Nome = "Intestazione";
            param1.Valore = "Elenco contatti dal " + model.DallaDataFiltro.ToShortDateString() + " al " + model.AllaDataFiltro.ToShortDateString();
            List<ParametriReport> parametri = new List<ParametriReport>();
            parametri.Add(param1);
            // Statistiche2.rdlc also gets Totali, the number of rows returned for the current
            // filters.
            ParametriReport param2 = new ParametriReport();
            param2.Nome = "Totali";
            param2.Valore = model.ListaStatistiche.Count.ToString();
            parametri.Add(param2);

            ElsatixRepo rpt = new ElsatixRepo(this.model.ListaStatistiche, "Statistiche2.rdlc", parametri);
            rpt.ShowDialog();
        }

        private void ChiudiStatistiche(object sender, RoutedEventArgs e)
        {
            // Passes the page key "StatsInterventi" to the shared close routine.
            Libreria.InfoGlobali.ChiudiPagina("StatsInterventi");
        }
    }
}
