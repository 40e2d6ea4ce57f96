using Libreria;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using System.Linq;

namespace IvaPerCassa.DataAccess
{
    /// <summary>
    /// Reads the current company's activities and the customers and suppliers for the cash-basis
    /// VAT screen. Each method opens its own context and returns detached copies.
    /// </summary>
    public class IvaPerCassaProvider
    {
        /// <summary>
        /// The current company's activities; those flagged as non-accounting are left out, a null
        /// flag counts as accounting.
        /// </summary>
        public ObservableCollection<Model.Aziendeattivita> CaricaAttivita()
        {
            var s = new ObservableCollection<Model.Aziendeattivita>();
            using (var ctx = new LibreriaDBContext())
            {
                var query = ctx.aziendeattivita.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false));
                foreach (var item in query)
                {
                    s.Add(new Model.Aziendeattivita
                    {
                        Id = item.Id,
                        Codice = item.Codice,
                        Descrizione = item.Descrizione,
                        DataInizioAttivita = item.DataInizioAttivita,
                        DataFineAttivita = item.DataFineAttivita
                    });
                }
            }
            return s;
        }

        /// <summary>
        /// All customers and suppliers with their registry data, sorted by company name.
        /// </summary>
        public ObservableCollection<Model.ClientiFornitori> GetClientiFornitori()
        {
            using (var ctx = new LibreriaDBContext())
            {
                var q = from Tclifor in ctx.clifor
                        orderby Tclifor.anagrafica.RagionprineVane
                        select new Model.ClientiFornitori
                        {
                            Id = Tclifor.Id,
                            IdAnagrafica = Tclifor.anagrafica.Id,
                            RagionprineVane = Tclifor.anagrafica.RagionprineVane,
                            Codice = Tclifor.Codice,
                            RicercaBreve = Tclifor.anagrafica.RicercaBreve,
                            CodiceFiscale = Tclifor.anagrafica.CodiceFiscale,
                            PartitaIva = Tclifor.anagrafica.PartitaIva,
                            DescrizioneInterna = Tclifor.anagrafica.DescrizioneInterna
                        };
                return new ObservableCollection<Model.ClientiFornitori>(q.ToList());
            }
        }
    }
}
