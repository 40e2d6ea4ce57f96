/*
 * Loads lookup lists for selection: the current company's accounting activities, the current
 * accounts of one registry entry, and the customer/supplier list. The first two open their own
 * LibreriaDBContext, copy each row into a new model object while the context is open, and return
 * an ObservableCollection; the third delegates to another provider.
 */
using EffettiInsoluti.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using System.Collections.ObjectModel;

namespace EffettiInsoluti.DataAccess
{
    public class EffettiInsolutiProvider
    {
        /// <summary>
        /// The current company's accounting activities (a null non-accounting flag counts as
        /// accounting).
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> ListaAttivita = new ObservableCollection<Aziendeattivita>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // InfoGlobali.IdAziendaCorrente must already hold the current company, since it is
                // the only company filter.
                var lista = from x in db.aziendeattivita
                            where x.IdAziende == InfoGlobali.IdAziendaCorrente
                                   && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false)
                            select x;
                // Only these five fields are copied, so every other property of the returned
                // objects keeps its default value.
                foreach (var itemdb in lista)
                    ListaAttivita.Add(new Aziendeattivita { Id = itemdb.Id, Codice = itemdb.Codice, Descrizione = itemdb.Descrizione, DataInizioAttivita = itemdb.DataInizioAttivita, DataFineAttivita = itemdb.DataFineAttivita });
            }
            return ListaAttivita;
        }

        public ObservableCollection<Conticorrenti> GetContiCorrente(int idanagrafica)
        {
            ObservableCollection<Conticorrenti> Lista = new ObservableCollection<Conticorrenti>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // An id with no accounts yields an empty collection rather than null.
                foreach (var itemdb in db.conticorrenti.Where(x => x.IdAnagrafica == idanagrafica))
                    Lista.Add(itemdb.CopiaProprieta(new Conticorrenti()));
            }
            return Lista;
        }

        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            return GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
        }
    }
}
