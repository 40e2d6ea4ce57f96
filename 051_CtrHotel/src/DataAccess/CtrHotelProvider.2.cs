/*
 * Loads board arrangements (type A articles) with their dated price rates, and services (type S
 * articles), from the database into the provider's two observable lists. Each loader empties its
 * list and reads the matching articles by description inside a short-lived context. It then copies
 * each row into a model object, appends it, and returns that same list instance.
 */
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        private ObservableCollection<Model.Servizi> CaricaArrangiamenti()
        {
            // Clearing first lets a reload replace the contents instead of appending duplicates,
            // while keeping the collection instance that other code may already hold.
            ListaArrangiamenti.Clear();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Only articles of type "A" are board arrangements. Each is paired with bridator own
                // price rates.
                var query = from Tarticoli in BRIRAFEN.articoli.Where(z => z.htlTipoServizio == "A")
                            orderby Tarticoli.Descrizione
                            select new
                            {
                                articoli = Tarticoli,
                                serviziquote = (from z in BRIRAFEN.serviziquote
                                                where z.IdServizio == Tarticoli.Id
                                                select z).ToList(),
                            };

                // ToList runs the query while the context is still open, with each article's rates
                // fetched as part of the projection.
                foreach (var q in query.ToList())
                {
                    //  mappo l'oggetto Libreria.Model.articoli in CtrHotel.Model.Servizi
                    Model.Servizi art = new Model.Servizi();
                    Libreria.GestioneDB.CopiaProprieta(q.articoli, art);   // copio tutte le proprietà da articoli a art
                    // caricamento quote

                    foreach (var o in q.serviziquote.OrderBy(o => o.DataDecorrenza))
                    {
                        // Rates are appended in ascending DataDecorrenza order, so Quote lists the
                        // earliest effective date first.
                        Model.Serviziquote qSERV = new Model.Serviziquote();
                        Libreria.GestioneDB.CopiaProprieta(o, qSERV);
                        art.Quote.Add(qSERV);
                    }
                    ListaArrangiamenti.Add(art);
                }
            }

            // Returns the field itself rather than a new collection.
            return ListaArrangiamenti;
        }

        private ObservableCollection<Model.Servizi> CaricaServizi()
        {
            ListaServizi.Clear();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Same pattern as the arrangements, but services get no rates loaded.
                var query = from z in BRIRAFEN.articoli.Where(z => z.htlTipoServizio == "S")
                            orderby z.Descrizione
                            select z;
                foreach (var p in query.ToList())
                {
                    Model.Servizi s = new Model.Servizi();
                    Libreria.GestioneDB.CopiaProprieta(p, s);
                    ListaServizi.Add(s);
                }

            }

            return ListaServizi;
        }
    }
}
