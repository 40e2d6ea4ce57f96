/*
 * Reads depots and customer/supplier records through LibreriaDBContext and copies them into
 * observable collections of model objects. Each method opens its own context and disposes it
 * before returning, so callers get newly built objects rather than the context's entities. Depots
 * are limited to the company in InfoGlobali.IdAziendaCorrente and sorted by description.
 * Customer/supplier rows are neither filtered nor sorted.
 */
using Libreria;
using Libreria.DataContext;
using SituazioneVuoti.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace SituazioneVuoti.DataAccess
{
    public class SituazioneVuotiProvider
    {
        public SituazioneVuotiProvider()
        {

        }
        public ObservableCollection<Deposito> GetDepositi()
        {
            ObservableCollection<Deposito> obsDepositi = new ObservableCollection<Deposito>();
            obsDepositi.Clear();
            Deposito newDeposito = new Deposito();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // InfoGlobali.IdAziendaCorrente is read inside the query, so its value at call
                // time decides which depots come back.
                foreach (Libreria.Model.deposito dep in db.deposito.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente))
                {
                    newDeposito = new Deposito();
                    newDeposito.Id = dep.Id;
                    newDeposito.Codice = dep.Codice;
                    newDeposito.Descrizione= dep.Descrizione;
                    obsDepositi.Add(newDeposito);
                }
            }
            // Sorting happens in memory after the context is disposed. OrderBy is stable, so
            // depots with equal Descrizione keep query order, and null descriptions sort first.
            ObservableCollection<Deposito> obsOrdinati = new ObservableCollection<Deposito>(obsDepositi.OrderBy(o => o.Descrizione));
            return obsOrdinati;

        }

        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            ObservableCollection<ClientiFornitori> obsClientiFornitori = new ObservableCollection<ClientiFornitori>();

            obsClientiFornitori.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only the needed columns are projected, with the registry fields read through
                // each row's anagrafica reference.
                var query = from Tclifor in db.clifor
                            select new
                            {
                                Tclifor.Id,
                                Tclifor.IdAnagrafica,
                                Tclifor.anagrafica.RagionprineVane,
                                Tclifor.Codice,
                                Tclifor.anagrafica.CodiceFiscale,
                                Tclifor.anagrafica.PartitaIva,
                                Tclifor.anagrafica.DescrizioneInterna,
                                Tclifor.anagrafica.RicercaBreve,
                            };



                foreach (var cf in query)
                {

                    ClientiFornitori newClientiFornitori = new ClientiFornitori() { Id = cf.Id, IdAnagrafica = cf.IdAnagrafica, Codice= cf.Codice, RagionprineVane=cf.RagionprineVane, CodiceFiscale=cf.CodiceFiscale, PartitaIva=cf.PartitaIva,
                     RicercaBreve=cf.RicercaBreve
                    };

                    // Falls back to RagionprineVane when DescrizioneInterna is null or empty. For
                    // example, "" with RagionprineVane "ABC" gives "ABC". Whitespace-only text is
                    // kept as it is.
                    if (string.IsNullOrEmpty(cf.DescrizioneInterna))
                        newClientiFornitori.DescrizioneInterna = cf.RagionprineVane;
                    else
                        newClientiFornitori.DescrizioneInterna = cf.DescrizioneInterna;                    




                    obsClientiFornitori.Add(newClientiFornitori);
                }
            }

            // Rows come back in query order because no sort is applied here.
            return obsClientiFornitori;

        }

    }
}
