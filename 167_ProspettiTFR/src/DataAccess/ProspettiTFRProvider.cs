using Libreria.Model;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using ProspettiTFR.Model;
using Libreria;
using System.Linq;
using Microsoft.EntityFrameworkCore;

namespace ProspettiTFR.DataAccess
{
    public class ProspettiTFRProvider
    {

        /// <summary>
        /// Each projected row is copied into a new instance before being added to the list returned
        /// to the caller.
        /// </summary>
        ObservableCollection<Aziende> CaricaAziende()
        {
            var result = new ObservableCollection<Aziende>();
            // A new context per call, disposed before return, so the returned items are plain
            // objects.
            using (var ctx = new LibreriaDBContext())
            {
                var listaaziende = ctx.aziende.Include("anagrafica").Select(c=> new Aziende {  Id = c.Id, Codice = c.Codice, CodiceFiscale=c.anagrafica.CodiceFiscale, PartitaIva= c.anagrafica.PartitaIva, RagionprineVane = c.anagrafica.RagionprineVane});
                // Enumerating inside the using block runs the query while the context is still
                // open.
                foreach (var item in listaaziende)
                {
                    var nitem = new Aziende();
                    GestioneDB.CopiaProprieta(item, nitem);
                    result.Add(nitem);
                }
            }
            return result;
        }
        ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            var result = new ObservableCollection<Aziendeattivita>();
            using (var ctx = new LibreriaDBContext())
            {
                // An empty collection results when the company has no activities.
                var attivita = ctx.aziendeattivita.Where(c=>c.IdAziende==idazienda).Select(c=> new Aziendeattivita { Id = c.Id, Codice = c.Codice, Descrizione = c.Descrizione });
                foreach (var item in attivita)
                    result.Add(item);
            }
            return result;
        }
        public ObservableCollection<Aziende> GetAziende()
        {
            return CaricaAziende();
        }
        public ObservableCollection<Aziendeattivita> GetAttivita(int idazienda)
        {
            return CaricaAttivita(idazienda);
        }
    }
}
