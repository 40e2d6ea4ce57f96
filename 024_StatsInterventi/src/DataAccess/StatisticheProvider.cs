/*
 * Loads client and product lookup lists from the database once, then builds statistics rows for
 * assistance requests on demand. CaricaDati must run before Gestatistiche, because it creates the
 * three collections that Gestatistiche clears and reads. Gestatistiche filters requests by request
 * date, client and product, and takes names from the cached lookup lists. It also derives each
 * request's response time in minutes and a time band from the earliest intervention. The same
 * statistics collection instance is cleared, refilled and returned on every call.
 */
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using StatsInterventi.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace StatsInterventi.DataAccess
{
    public class StatisticheProvider
    {
        /// <summary>
        /// Created in CaricaDati and null until then.
        /// </summary>
        ObservableCollection<Model.StatsInterventi> ListaStatistiche = null;
        ObservableCollection<Model.Cliente> ListaClienti = null;
        ObservableCollection<Model.Prodotto> ListaProdotti = null;

        public StatisticheProvider()
        {
        }

        /// <summary>
        /// Recreates all three collections, so a second call discards earlier results and reloads
        /// the lookups from the database.
        /// </summary>
        public void CaricaDati()
        {
            ListaStatistiche = new ObservableCollection<Model.StatsInterventi>();
            ListaClienti = new ObservableCollection<Model.Cliente>();
            ListaProdotti = new ObservableCollection<Model.Prodotto>();

            // Index 0 of each lookup list is a blank entry with Id 0. Gestatistiche treats Id 0 as
            // no filter, so choosing it shows all clients or all products.
            ListaClienti.Add(new Model.Cliente());
            ListaProdotti.Add(new Model.Prodotto());

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Include loads the related anagrafica row in the same query, so each client's
                // name can be read inside the loop.
                var lista = db.clientiinterno.Include(x => x.anagrafica);
                foreach (var item in lista)
                {
                    var cliente = new Model.Cliente()
                    {
                        Id = item.Id,
                        RagionprineVane = item.anagrafica.RagionprineVane,
                    };
                    ListaClienti.Add(cliente);
                }

                var listap = db.prodottiinterno.Include(x => x.articoli);
                foreach (var item in listap)
                {
                    var prodotto = new Model.Prodotto()
                    {
                        Id = item.Id,
                        Descrizione = item.articoli.Descrizione
                    };
                    ListaProdotti.Add(prodotto);
                }
            }
        }

        public ObservableCollection<Model.Cliente> GetClienti()
        {
            return ListaClienti;
        }

        public ObservableCollection<Model.Prodotto> GetProdotti()
        {
            return ListaProdotti;
        }

        /// <summary>
        /// Returns the shared ListaStatistiche after refilling it. AllaDataFiltro is expected at
        /// midnight so that the end day can be widened below.
        /// </summary>
        internal ObservableCollection<Model.StatsInterventi> Gestatistiche(DateTime DallaDataFiltro, DateTime AllaDataFiltro, Model.Cliente ClienteFiltro, Model.Prodotto ProdottoFiltro)
        {
            // Makes the end date inclusive: 31 Jan 00:00 becomes 31 Jan 23:59:59, so requests made
            // during that day still match.
            AllaDataFiltro = AllaDataFiltro.Add(new TimeSpan(23, 59, 59));

                IQueryable<assistenza> result;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The query is only built here and runs in the foreach below, which must stay
                // inside the using block while the context is open.
                result = db.assistenza.Include(x => x.interventi)
                    .Include(x => x.clientiinterno).Include(x => x.prodottiinterno)
                    .Where(x => x.DataRichiesta >= DallaDataFiltro && x.DataRichiesta <= AllaDataFiltro);

                // A null filter, or one with Id 0, leaves the query unfiltered on that field.
                if (ClienteFiltro != null && ClienteFiltro.Id != 0)
                {
                    result = result.Where(x => x.clientiinterno.Id == ClienteFiltro.Id);
                }
                if (ProdottoFiltro != null && ProdottoFiltro.Id != 0)
                {
                    result = result.Where(x => x.prodottiinterno.Id == ProdottoFiltro.Id);
                }

                StatsInterventi.Model.StatsInterventi statistiche;

                ListaStatistiche.Clear();
                foreach (var item in result)
                {
                    statistiche = new StatsInterventi.Model.StatsInterventi();
                    statistiche.IDAssistenza = item.Id;
                    statistiche.DataRichiesta = item.DataRichiesta;
                    // The client name comes from the lookup list loaded by CaricaDati, not from
                    // the included entity.
                    statistiche.RagionprineVane = ListaClienti.FirstOrDefault(x => x.Id == item.clientiinterno.Id).RagionprineVane;
                    // Product is optional on a request. Without one, DescrizioneProdotto stays
                    // null.
                    if (item.prodottiinterno != null)
                        statistiche.DescrizioneProdotto = ListaProdotti.FirstOrDefault(x => x.Id == item.prodottiinterno.Id).Descrizione;

                    // The closing date is the earliest intervention date. With no interventions,
                    // DataChiusura stays null and neither a time nor a band is set.
                    if (item.interventi.Count > 0)
                        statistiche.DataChiusura = item.interventi.OrderBy(z => z.DataIntervento).First().DataIntervento;

                    if (statistiche.DataChiusura != null)
                    {
                        TimeSpan tempointervento = statistiche.DataChiusura.Value.Subtract(statistiche.DataRichiesta);
                        // Counts whole minutes and drops seconds: 1 day 2 h 5 min 30 s gives 1440
                        // + 120 + 5 = 1565.
                        statistiche.TempoIntervento = (tempointervento.Days * 24 * 60) + (tempointervento.Hours * 60) + (tempointervento.Minutes);

                        // Bands are checked in ascending minutes. 14 * 40 is 560, so 241 to 560
                        // minutes gets "4-7" and 1565 gets "7-...". A negative value, meaning a
                        // closing date before the request, matches no band and leaves Intestazione
                        // null.
                        if (statistiche.TempoIntervento >= 0 && statistiche.TempoIntervento <= 60)
                            statistiche.Intestazione = "0-1";
                        if (statistiche.TempoIntervento > 60 && statistiche.TempoIntervento <= 120)
                            statistiche.Intestazione = "1-2";
                        if (statistiche.TempoIntervento > 120 && statistiche.TempoIntervento <= 180)
                            statistiche.Intestazione = "2-3";
                        if (statistiche.TempoIntervento > 180 && statistiche.TempoIntervento <= 240)
                            statistiche.Intestazione = "3-4";
                        if (statistiche.TempoIntervento > 240 && statistiche.TempoIntervento <= 14 * 40)
                            statistiche.Intestazione = "4-7";
                        if (statistiche.TempoIntervento > 14 * 40)
                            statistiche.Intestazione = "7-...";
                    }
                    ListaStatistiche.Add(statistiche);
                }
            }
            return ListaStatistiche;
        }
    }
}
