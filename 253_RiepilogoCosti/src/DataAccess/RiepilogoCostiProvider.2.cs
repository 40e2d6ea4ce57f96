/*
 * Reads every cost centre, sorted by description, into a new bindable list of Tabelle items that
 * carry only Id and Descrizione.
 */
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Libreria.GestioneTabelle;

namespace RiepilogoCosti.DataAccess
{
    public partial class RiepilogoCostiProvider
    {
        // carica anagrafica centri di costo
        public ObservableCollection<Tabelle> CaricaCentriCosto()
        {
            var lista = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The sort runs in the query, so items are added already in order, and the context
                // is closed before the list is returned.
                foreach (var item in DNROC.centricosto.OrderBy(x => x.Descrizione))
                {
                    lista.Add(new Tabelle { Id = item.Id, Descrizione = item.Descrizione });
                }
            }
            return lista;
        }
    }
}
