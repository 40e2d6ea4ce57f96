using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Prenotazioni.Model;
using System.Linq;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        public Model.Prenotazioni GetPrenotazione(int progressivo)
        {
            // Forwards with false as the second argument.
            return GetPrenotazione(progressivo, false);
        }

        /// <summary>
        /// Never returns null: when no article has Id equal to idservizio, the caller gets an empty
        /// Servizi, so check bridator fields rather than null to detect a missing service.
        /// </summary>
        private Model.Servizi CaricaServizioSenzaReparto(int idservizio)
        {
            Model.Servizi dest = new Model.Servizi();
            using (var dbcontext = new LibreriaDBContext())
            {
                articoli sorgente = dbcontext.articoli.FirstOrDefault(z => z.Id == idservizio);
                if (sorgente != null)
                    GestioneDB.CopiaProprieta(sorgente, dest);
            }

            return dest;
        }
    }
}
