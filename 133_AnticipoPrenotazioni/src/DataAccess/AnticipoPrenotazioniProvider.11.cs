/*
 * Reads every article with the quote rows whose IdServizio matches it and turns them into an
 * observable collection of Servizi, each carrying its own ListaQuote. One database context is
 * opened per call and all rows are read before it is disposed.
 */
using System.Linq;
using Libreria.Model;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using Libreria;
using Prenotazioni.Model;

namespace AnticipoPrenotazioni.DataAccess
{
    using AnticipoPrenotazioni.Model;

    public partial class AnticipoPrenotazioniProvider
    {
        internal ObservableCollection<Servizi> CaricaServizi()
        {
            ObservableCollection<Servizi> collection = new ObservableCollection<Servizi>();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Quotes belong to an article when their IdServizio equals bridator Id.
                var query2 = from Tart in dbContext.articoli
                             select new
                             {
                                 articoli = Tart,
                                 serviziquote = dbContext.serviziquote.Where(z => z.IdServizio == Tart.Id).ToList()
                             };

                // ToList runs the query inside the using block, so every article and its quote
                // list are loaded before the context closes.
                foreach (var f in query2.ToList())
                {
                    Servizi servizio = new Servizi();
                    GestioneDB.CopiaProprieta<articoli, Servizi>(f.articoli, servizio);
                    collection.Add(servizio);
                    // A new empty list is set for each service, so an article with no matching
                    // quotes gets an empty ListaQuote, not null.
                    servizio.ListaQuote = new ObservableCollection<Serviziquote>();
                    foreach (serviziquote q in f.serviziquote)
                    {
                        Serviziquote quota = new Serviziquote();
                        GestioneDB.CopiaProprieta<serviziquote, Serviziquote>(q, quota);
                        // DataValidita is filled from DataDecorrenza on its own, after the shared
                        // property copy.
                        quota.DataValidita = q.DataDecorrenza;
                        servizio.ListaQuote.Add(quota);
                    }
                }
            }
            // With no articles in the table, the collection comes back empty.
            return collection;
        }
    }
}
