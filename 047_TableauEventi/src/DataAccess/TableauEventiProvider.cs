/*
 * Supplies the tableau screens with lookup data. Each query opens its own LibreriaDBContext, which
 * is disposed when the method ends, and copies rows into small model objects. The current year and
 * month come from the working date held in obvitix, not from the system clock.
 */
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel;
using Microsoft.EntityFrameworkCore;
using TableauEventi.Model;

namespace TableauEventi.DataAccess
{
    public partial class TableauEventiProvider
    {
        string stringaconnessionedb;
        /// <summary>
        /// Fetched once when the provider is created; SetMeseCorrente reads DataLavoro from this
        /// same instance each time it runs.
        /// </summary>
        public LibreriaHotel.Model.Obvitix obvitix = LibreriaHotel.VarieHotel.GetObviTix();

        public TableauEventiProvider()
        {
        }

        public List<StrutturaRicettiva> GetListaStrutture()
        {
            List<StrutturaRicettiva> lista = new List<StrutturaRicettiva>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                foreach (var i in db.strutturericettive)
                {
                    lista.Add(new StrutturaRicettiva { Id = i.Id, Descrizione = i.Descrizione });
                }
            }
            return lista;
        }

        public void SetMeseCorrente(ref int anno, ref int mese)
        {
            anno = obvitix.DataLavoro.Year;
            mese = obvitix.DataLavoro.Month;

        }

        internal List<Risorsa> GetSale(int idstruttura)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The List constructor enumerates the query here, so rows are read before the
                // using block disposes the context. Only resources whose type has Tipo "R" and
                // that belong to the given structure are returned.
                return new List<Risorsa>(from sala in db.risorse
                       join tipologia in db.tipologierisorse on sala.IdTipologieRisorse equals tipologia.Id
                       where tipologia.Tipo == "R" && sala.IdStrutturaRicettiva == idstruttura
                       select new Risorsa
                       {
                           Id = sala.Id,
                           Codice = sala.Codice,
                           Descrizione = sala.Descrizione
                       });

            }
        }
    }
}
