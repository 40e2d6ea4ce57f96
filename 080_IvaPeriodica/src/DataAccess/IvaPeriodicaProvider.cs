using Libreria;
using Libreria.DataContext;
using IvaPeriodica.Model;
using GestioneAnagrafica.DataAccess;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;
using System.Linq;

namespace IvaPeriodica.DataAccess
{
    /// <summary>
    /// Reads the current company's activities, the firms and the legal representative for the
    /// periodic VAT screens. Every method opens its own context, so the objects returned are
    /// detached copies.
    /// </summary>
    public class IvaPeriodicaProvider
    {
        /// <summary>
        /// The current company's accounting activities with their yearly data (a null
        /// non-accounting flag counts as accounting).
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            var s = new ObservableCollection<Aziendeattivita>();
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.aziendeattivita.Include(x => x.aziendeattivitadatiannuali).Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente).Where(x => x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false))
                {
                    var att = new Aziendeattivita { ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>() };
                    GestioneDB.CopiaProprieta(item, att);
                    foreach (var itema in item.aziendeattivitadatiannuali)
                    {
                        var attdatiannuali = new Aziendeattivitadatiannuali();
                        GestioneDB.CopiaProprieta(itema, attdatiannuali);
                        att.ListaEsercizi.Add(attdatiannuali);
                    }
                    s.Add(att);
                }
            }
            return s;
        }

        /// <summary>
        /// The firms ordered by name, after an empty one (Id 0) that stands for no firm.
        /// </summary>
        public ObservableCollection<Studio> LeggiStudi()
        {
            var s = new ObservableCollection<Studio> { new Studio() };
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.studio.Include(z => z.anagrafica).OrderBy(z => z.anagrafica.RagionprineVane))
                    s.Add(new Studio { Id = item.Id, IdAnagrafica = item.IdAnagrafica, RagionprineVane = item.anagrafica.RagionprineVane, CodiceFiscale = item.anagrafica.CodiceFiscale });
            }
            return s;
        }

        /// <summary>
        /// The current company's legal representative: the office with the lowest role code
        /// between 1 and 12, or null when there is none.
        /// </summary>
        public Aziendecarichprinevani LeggiRappresentante()
        {
            using (var ctx = new LibreriaDBContext())
            {
                var carica = ctx.aziendecarichprinevani.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && x.Carica >= 1 && x.Carica <= 12).OrderBy(x => x.Carica).FirstOrDefault();
                if (carica == null)
                    return null;
                var o = new Aziendecarichprinevani();
                GestioneDB.CopiaProprieta(carica, o);
                o.AnagraficaRappresentante = GestioneAnagraficaProvider.GetAnagrafica(carica.IdAnagrafica);
                return o;
            }
        }
    }
}
