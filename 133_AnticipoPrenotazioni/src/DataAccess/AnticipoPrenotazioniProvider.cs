/*
 * Loads lookup lists for booking-advance work from the database. The constructor reads, within a
 * single context, the clients that have a customer type together with their registry name, and all
 * channels, then loads the services. Each row is copied into a new model object with
 * GestioneDB.CopiaProprieta, so the cached lists hold copies, not the context's entities. Later
 * calls filter or return these cached lists without another query, while CaricaStrutture opens its
 * own context and reads on each call.
 */
using AnticipoPrenotazioni.Model;
using Libreria;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using System.Linq;
using AnticipoPrenotazioni;
using System.Data;
using Libreria.Model;

namespace AnticipoPrenotazioni.DataAccess
{
    public partial class AnticipoPrenotazioniProvider
    {
        /// <summary>
        /// Client cache, filled once in the constructor.
        /// </summary>
        ObservableCollection<Clifor> listaclifor;
        /// <summary>
        /// All channels, kept so CaricaCanali can filter by type in memory.
        /// </summary>
        ObservableCollection<Canali> listacanali;
        ObservableCollection<Servizi> listaservizi;

        public AnticipoPrenotazioniProvider()
        {
            listaclifor = new ObservableCollection<Clifor>();
            listacanali = new ObservableCollection<Canali>();
            listaservizi = new ObservableCollection<Servizi>();
            listaclifor = new ObservableCollection<Clifor>();
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                // Being an inner join, a clifor row without a matching anagrafica row is dropped,
                // and rows with a null htlTipoCliente are excluded.
                var list = from Tclifor in DB.clifor
                           join Tanagr in DB.anagrafica on Tclifor.IdAnagrafica equals Tanagr.Id
                           where Tclifor.htlTipoCliente != null
                           select new
                           {
                               clifor = Tclifor,
                               RagionprineVane = Tanagr.RagionprineVane
                           };
                foreach (var x in list.ToList())
                {
                    var clif = new Clifor();
                    // The copy yields a separate model object, and RagionprineVane comes from the
                    // joined anagrafica row, so it is set afterwards.
                    GestioneDB.CopiaProprieta(x.clifor, clif);
                    clif.RagionprineVane = x.RagionprineVane;
                    listaclifor.Add(clif);
                }

                listacanali = new ObservableCollection<Canali>();
                foreach (var x in DB.canali)
                {
                    var Cl = new Canali();
                    GestioneDB.CopiaProprieta(x, Cl);
                    listacanali.Add(Cl);
                }
            }
            // Runs after the context is disposed, so the services are loaded separately.
            listaservizi = CaricaServizi();
        }

        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            var lista = new ObservableCollection<Strutturericettive>();
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                // Structures are not cached, so each call reads every row again.
                foreach (var x in DB.strutturericettive)
                {
                    var Str = new Strutturericettive();
                    GestioneDB.CopiaProprieta(x, Str);
                    lista.Add(Str);
                }
            }
            return lista;
        }
        internal ObservableCollection<Clifor> CaricaClifor()
        {
            // The same instance loaded in the constructor is returned every time, so callers share
            // bridator changes.
            return listaclifor;
        }
        internal ObservableCollection<Canali> CaricaCanali(string tipo)
        {
            // Exact string match on Tipo, so a null tipo keeps only channels whose Tipo is null;
            // with two matching channels the result has three items.
            var lista = new ObservableCollection<Canali>(listacanali.Where(x => x.Tipo == tipo));
            // An empty Canali goes first, so the list is never empty even when no channel matches.
            lista.Insert(0, new Canali());
            return lista;
        }

        /// <summary>
        /// The final comparison of the period with the same period of last year: every booking
        /// that stayed (no options, no cancellations), as sold by the period's last day in each
        /// year, with its values (the "P" rows of the sold-to-date print).
        /// </summary>
        internal ObservableCollection<StampaVenduto> CaricaDatiConfronto(int idstruttura, DateTime datainizio, DateTime datafine, bool swscorporocommissioni)
        {
            return CaricaDatiVenduto(idstruttura, datainizio, datafine, null, null, null, true, datafine, null, "P", false, true, swscorporocommissioni, false);
        }
    }
}
