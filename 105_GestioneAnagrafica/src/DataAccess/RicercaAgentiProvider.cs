/*
 * Reads agents into Agenti objects. The list joins each agent of the current company to its
 * supplier record and registry entry to get the code and name, then sorts by that name. The single
 * lookup loads one agent by id together with its assigned customers. Each call opens its own
 * context and returns plain objects that are not tied to the database.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using System.Linq;

namespace GestioneAnagrafica.DataAccess
{
    /// <summary>
    /// Agents of the current company, each with the supplier record that names it and the
    /// customers assigned to it.
    /// </summary>
    public static class RicercaAgentiProvider
    {
        /// <summary>
        /// The company's agents sorted by name.
        /// </summary>
        public static ObservableCollection<Agenti> GetAgentiLista()
        {
            ObservableCollection<Agenti> Table = new ObservableCollection<Agenti>();
            // With no current company the filter uses 0.
            short idazienda = InfoGlobali.IdAziendaCorrente ?? 0;
            using (var db = new LibreriaDBContext())
            {
                // These are inner joins, so an agent whose supplier or registry row is missing
                // does not appear in the list.
                var Tab = db.agenti.Where(a => a.IdAziende == idazienda)
                    .Join(db.clifor, Tagenti => Tagenti.IdClifor, Tclifor => Tclifor.Id, (Tagenti, Tclifor) => new { Tagenti, Tclifor })
                    .Join(db.anagrafica, h => h.Tclifor.IdAnagrafica, Tanagrafica => Tanagrafica.Id, (h, Tanagrafica) => new { h.Tagenti, h.Tclifor, Tanagrafica })
                    .Select(h => new { h.Tagenti.Id, h.Tagenti.IdAziende, h.Tagenti.IdClifor, h.Tagenti.TipoAgente, h.Tagenti.CalcoloProvvigioni, h.Tclifor.Codice, h.Tclifor.IdAnagrafica, h.Tanagrafica.RagionprineVane })
                    .ToList();
                foreach (var item in Tab)
                {
                    Agenti e = new Agenti();
                    e.Id = item.Id;
                    e.IdAziende = item.IdAziende;
                    e.IdClifor = item.IdClifor;
                    e.TipoAgente = item.TipoAgente;
                    e.CalcoloProvvigioni = item.CalcoloProvvigioni;
                    // Only the four fields needed for display and sorting are set on the supplier.
                    e.Fornitore = new ClientiFornitori { Id = item.IdClifor, IdAnagrafica = item.IdAnagrafica, Codice = item.Codice, RagionprineVane = item.RagionprineVane };
                    Table.Add(e);
                }
            }
            // Sorting happens in memory after loading, and the result is copied into a new
            // collection.
            return new ObservableCollection<Agenti>(Table.OrderBy(agente => agente.Fornitore.RagionprineVane));
        }

        /// <summary>
        /// One agent with its customers (Listaclienti). An unknown or null id gives an empty agent
        /// whose customer list is empty, so no customer passes the agent filter.
        /// </summary>
        public static Agenti GetAgente(int? idagente)
        {
            Agenti agente = new Agenti();
            // The customer list is created before either early return, so callers can always
            // iterate it.
            agente.Listaclienti = new ObservableCollection<Agenticlifor>();
            if (idagente == null)
                return agente;
            using (var db = new LibreriaDBContext())
            {
                // This lookup is by id only, without the company filter that the list uses.
                var record = db.agenti.FirstOrDefault(a => a.Id == idagente);
                if (record == null)
                    return agente;
                agente.Id = record.Id;
                agente.IdAziende = record.IdAziende;
                agente.IdClifor = record.IdClifor;
                agente.TipoAgente = record.TipoAgente;
                agente.CalcoloProvvigioni = record.CalcoloProvvigioni;
                foreach (var cliente in db.agenticlifor.Where(c => c.IdAgenti == record.Id).ToList())
                    agente.Listaclienti.Add(new Agenticlifor { Id = cliente.Id, IdAgenti = cliente.IdAgenti, IdClifor = cliente.IdClifor, IdDestinazione = cliente.IdDestinazione });
            }
            return agente;
        }
    }
}
