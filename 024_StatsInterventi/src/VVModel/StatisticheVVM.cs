/*
 * Holds the filter values and the lists that the statistics screen binds to, and fetches
 * statistics rows from the provider on request.
 */
using StatsInterventi.DataAccess;
using StatsInterventi.Model;
using System;
using System.Collections.ObjectModel;

namespace StatsInterventi.VVModel
{
    public class StatisticheVVM
    {
        private StatisticheProvider provider;
        public ObservableCollection<Cliente> ListaClienti { get; set; }
        public ObservableCollection<Prodotto> ListaProdotti { get; set; }
        public ObservableCollection<StatsInterventi.Model.StatsInterventi> ListaStatistiche { get; set; }
        public DateTime DallaDataFiltro { get; set; }
        public DateTime AllaDataFiltro { get; set; }
        public Model.Cliente ClienteFiltro { get; set; }
        public Model.Prodotto ProdottoFiltro { get; set; }

        public StatisticheVVM(StatisticheProvider provider)
        {
            this.provider = provider;
            // The default range runs from 1 January of the current year to today at midnight. The
            // provider extends the end to 23:59:59.
            DallaDataFiltro = new DateTime(DateTime.Now.Year, 1, 1);
            AllaDataFiltro = DateTime.Now.Date;
            // Lookups load once here. ListaClienti and ListaProdotti are the provider's own
            // collection instances.
            provider.CaricaDati();
            ListaClienti = provider.GetClienti();
            ListaProdotti = provider.GetProdotti();
        }

        internal void PreparaStatistiche()
        {
            // Replaces ListaStatistiche with the provider's result. A null client or product
            // filter means no filtering on that field.
            ListaStatistiche = provider.Gestatistiche(DallaDataFiltro, AllaDataFiltro, ClienteFiltro, ProdottoFiltro);
        }
    }
}
