using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using LibreriaHotel;
using Libreria.Model;
using Libreria.DataContext;
using Libreria;
using AnalisiProduzione.Model;

namespace AnalisiProduzione.DataAccess
{
    // Definisce un provider di dati : in parole semplici, riceve tutti i dati dall'origine o influisce.
    // Disaccoppia il codice tra l'origine dati e l'uso dei dati
    public partial class AnalisiProduzioneProvider
    {
        ObservableCollection<AnalisiProduzione.Model.Reparti> listareparti;
        ObservableCollection<AnalisiProduzione.Model.Servizi> listaservizi;
        ObservableCollection<AnalisiProduzione.Model.Gruppimerce> listagruppimerce;
        ObservableCollection<AnalisiProduzione.Model.Strutturericettive> listastrutture;
        /// <summary>
        /// Loads departments, services, goods groups and facilities once, in one context. The
        /// getters below return these same lists, so data reflects the database as of construction.
        /// </summary>
        public AnalisiProduzioneProvider()
        {
            listareparti = new ObservableCollection<Reparti>();
            using (LibreriaDBContext liberiadb = new LibreriaDBContext())
            {
                //Carico i reparti
                foreach (Libreria.Model.reparti itemD in liberiadb.reparti)
                {
                    var item = new AnalisiProduzione.Model.Reparti();
                    GestioneDB.CopiaProprieta(itemD, item);
                    listareparti.Add(item);
                }
                // Sorting builds a new collection, so the sorted one must replace the field rather
                // than reorder it in place.
                listareparti = new ObservableCollection<Reparti>(listareparti.OrderBy(o => o.Descrizione));
                //carico la lista dei servizi e prodotti
                listaservizi = new ObservableCollection<AnalisiProduzione.Model.Servizi>();
                // ToList materializes articles and their shares while the context is still open.
                // Every article is kept, and one without shares gets an empty ListaQuote.
                var servizija = (liberiadb.articoli.Select(r => new {
                    articoli = r,
                    serviziquote = liberiadb.serviziquote.Where(s => s.IdServizio == r.Id).ToList()
                }).ToList());
                // Mapping delle classi in classi del Provider
                foreach (var iditem in servizija)
                {
                    var item = new AnalisiProduzione.Model.Servizi();
                    GestioneDB.CopiaProprieta(iditem.articoli, item);
                    listaservizi.Add(item);
                    // The list is created before the loop, so ListaQuote is never null, even when
                    // there are no shares.
                    item.ListaQuote = new ObservableCollection<AnalisiProduzione.Model.Serviziquote>();
                    foreach (var itemQ in iditem.serviziquote)
                    {
                        var item1 = new AnalisiProduzione.Model.Serviziquote();
                        GestioneDB.CopiaProprieta(itemQ, item1);
                        item.ListaQuote.Add(item1);
                    }
                }
                //Carico i gruppi merce
                listagruppimerce = new ObservableCollection<Gruppimerce>();
                foreach (Libreria.Model.gruppimerce itemD in liberiadb.gruppimerce)
                {
                    var item = new AnalisiProduzione.Model.Gruppimerce();
                    GestioneDB.CopiaProprieta(itemD, item);
                    listagruppimerce.Add(item);
                }
                //carico le strutture e le relative chiusure
                listastrutture = new ObservableCollection<Strutturericettive>();
                // Same pattern as services. A facility with no closures still gets an empty
                // ListaChiusure.
                var liststrutture = liberiadb.strutturericettive.Select(r => new
                {
                    strutturericettive = r,
                    strutturericettivechiusure = liberiadb.strutturericettivechiusure.Where(s => s.IdStrutturaRicettiva == r.Id).ToList()
                }).ToList();
                // Mapping delle classi in classi del Provider
                foreach (var iditem in liststrutture)
                {
                    var item = new AnalisiProduzione.Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(iditem.strutturericettive, item);
                    item.ListaChiusure = new ObservableCollection<AnalisiProduzione.Model.Strutturericettivechiusure>();
                    foreach (var itemQ in iditem.strutturericettivechiusure)
                    {
                        var item1 = new AnalisiProduzione.Model.Strutturericettivechiusure();
                        GestioneDB.CopiaProprieta(itemQ, item1);
                        item.ListaChiusure.Add(item1);
                    }
                    listastrutture.Add(item);
                }
            }
        }
        /// <summary>
        /// Carica tutto l'elenco dei servizi di ogni tipo
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Servizi> CaricaServizi()
        {
            // Returns the shared instance loaded in the constructor, so changes made by one caller
            // are visible to every other caller.
            return listaservizi;
        }
        /// <summary>
        /// carica tutti i reparti presenti in anagrafica
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Reparti> CaricaReparti()
        {
            // Already sorted by Descrizione in the constructor. This is the same instance on every
            // call.
            return listareparti;
        }
        /// <summary>
        /// carica tutti i gruppi merci configurati in anagrafica
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Gruppimerce> CaricaGruppiMerce()
        {
            // Shared instance loaded once, in database order.
            return listagruppimerce;
        }
        /// <summary>
        /// Carica tutti i canali di vendita per tipologia filtrati
        /// </summary>
        /// <param name="tipofiltro"></param>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Canali> CaricaCanali(string tipofiltro)
        {
            // Unlike the lists above, channels are queried fresh on each call and returned in a
            // new collection.
            var listacanali = new ObservableCollection<AnalisiProduzione.Model.Canali>();
            using (LibreriaDBContext liberiadb = new LibreriaDBContext())
            {
                // Filtered in the query, so only channels whose Tipo equals tipofiltro are read.
                foreach (Libreria.Model.canali itemdaCanali in liberiadb.canali.Where(x => x.Tipo == tipofiltro))
                {
                    var item = new AnalisiProduzione.Model.Canali();
                    GestioneDB.CopiaProprieta(itemdaCanali, item);
                    listacanali.Add(item);
                }
            }
            return listacanali;
        }
        /// <summary>
        /// Carica tutti i clienti ufficiali
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Clifor> CaricaClifor()
        {
            ObservableCollection<AnalisiProduzione.Model.Clifor> listaclifor = new ObservableCollection<Clifor>();
            using (var liberiadb = new LibreriaDBContext())
            {
                // The inner join drops customers with no matching anagrafica row. Only customers
                // with a non-null htlTipoCliente are kept.
                var cliforlist = (from Tclifor in liberiadb.clifor
                                  join Tanagr in liberiadb.anagrafica on Tclifor.IdAnagrafica equals Tanagr.Id
                                  where Tclifor.htlTipoCliente != null
                                  select new { Tclifor, Tanagr })
                                  .Select(x => new {cliforid= x.Tclifor.Id, cliforcodice=x.Tclifor.Codice, ragionprinevane=x.Tanagr.RagionprineVane })
                                  .ToList();
                foreach (var item in cliforlist)
                {
                    var itemnew = new AnalisiProduzione.Model.Clifor();
                    itemnew.Id = item.cliforid;
                    itemnew.Codice = item.cliforcodice;
                    itemnew.RagionprineVane = item.ragionprinevane;
                    listaclifor.Add(itemnew);
                }
            }
            return listaclifor;
        }
        /// <summary>
        /// Ritorna tutta la lista delle strutture ricettive con le relative chiusure e box
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Strutturericettive> CaricaStrutture()
        {
            // Shared instance loaded once, with closures already attached.
            return listastrutture;
        }
        /// <summary>
        /// Convenience overload that forwards to the full loader with null as the sixth argument.
        /// The other arguments are passed unchanged.
        /// </summary>
        internal ObservableCollection<AnalisiProduzione.Model.Addebiti> CaricaAddebiti(int idstruttura, DateTime datainizio, DateTime datafine, bool swcanali, bool swtutti, bool swscorporocommissioni)
        {
            return CaricaAddebiti(idstruttura, datainizio, datafine, swcanali, swtutti, null, swscorporocommissioni);
        }
    }
}
