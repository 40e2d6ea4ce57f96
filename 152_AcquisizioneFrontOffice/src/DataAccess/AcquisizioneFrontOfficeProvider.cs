/*
 * Reads company-level reference data from the shared database and converts it into the
 * front-office model types. Each loader opens its own LibreriaDBContext in a using block, queries
 * one or more tables, and copies each entity into a new model object through
 * Libreria.GestioneDB.CopiaProprieta before returning the collection. Because the context is
 * disposed on return, callers never receive live entities. The company, commesse and cantieri
 * queries filter on Libreria.InfoGlobali.IdAziendaCorrente, so that value must be set before they
 * are called. The commesse, cantieri and centri di costo loaders put a blank object first in their
 * collections, while the others return only database rows.
 */
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.Model;
using Libreria.DataContext;
using AcquisizioneFrontOffice.Model;
using System.Diagnostics.CodeAnalysis;

namespace AcquisizioneFrontOffice.DataAccess
{
    public partial class AcquisizioneFrontOfficeProvider
    {
        #region COSTRUTTORI
        /// <summary>
        /// Holds no state, because every loader creates and disposes its own context, so one
        /// instance can serve any number of calls.
        /// </summary>
        public AcquisizioneFrontOfficeProvider()
        {
        }
        #endregion

        #region METODI PRIVATI

        #region CARICAMENTO DATI
        private void CaricaDati()
        {
        }
        #endregion

        #endregion

        #region METODI INTERNI

        #region LEGGO ANAGRAFICA AZIENDA

        /// <summary>
        /// Legge i dati dell'Anagrafica dell'azienda leggendo SQL
        /// </summary>
        /// <returns></returns>
        [ExcludeFromCodeCoverage]
        internal Aziende LeggiAzienda()
        {
            // This object is returned even when no company matches, in which case it keeps its
            // default values.
            Aziende ListaAzienda = new Aziende();
            // The activity list is created up front so the result always has a non-null, possibly
            // empty, ListaAttivita.
            ListaAzienda.ListaAttivita = new ObservableCollection<Aziendeattivita>();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Joins the company to its registry row through IdAnagrafica and keeps only the
                // current company, gathering its activities in a nested subquery; ToList runs
                // everything while the context is still open.
                var A = (from Tazi in BRIRAFEN.aziende
                         join anagrafica in BRIRAFEN.anagrafica on Tazi.IdAnagrafica equals anagrafica.Id
                         where Tazi.Id == Libreria.InfoGlobali.IdAziendaCorrente
                         select new
                         {
                             aziende = Tazi,
                             CodiceFiscale = anagrafica.CodiceFiscale,
                             PartitaIva = anagrafica.PartitaIva,
                             RagionprineVane = anagrafica.RagionprineVane,
                             attivita = (from Tatti in BRIRAFEN.aziendeattivita
                                         where Tatti.IdAziende == Tazi.Id
                                         select Tatti).ToList()
                         }).ToList();

                // Only the first row is used because of the break below, so with duplicate matches
                // the later rows are ignored.
                foreach (var anagrafica in A)
                {
                    // The three registry fields are assigned after the generic copy, so their
                    // values are the ones left on ListaAzienda whatever the copy set.
                    Libreria.GestioneDB.CopiaProprieta(anagrafica.aziende, ListaAzienda);
                    ListaAzienda.CodiceFiscale = anagrafica.CodiceFiscale;
                    ListaAzienda.PartitaIva = anagrafica.PartitaIva;
                    ListaAzienda.RagionprineVane = anagrafica.RagionprineVane;
                    foreach (Libreria.Model.aziendeattivita ss in anagrafica.attivita)
                    {
                        // Each activity entity is copied into a fresh model object instead of
                        // being added directly, so nothing returned is tied to the disposed
                        // context.
                        Aziendeattivita a = new Aziendeattivita();
                        Libreria.GestioneDB.CopiaProprieta(ss, a);
                        ListaAzienda.ListaAttivita.Add(a);
                    }
                    break;
                }
            }

            return ListaAzienda;
        }
        #endregion

        #region LEGGO STRUTTURE

        /// <summary>
        /// Restituisce l'elenco delle strutture ricettive
        /// </summary>
        /// <returns></returns>
        [ExcludeFromCodeCoverage]
        internal ObservableCollection<Strutturericettive> LeggiStrutture()
        {
            ObservableCollection<Strutturericettive> ListaStrutture = new ObservableCollection<Strutturericettive>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Reads the whole table with no company filter, and the enumeration happens inside
                // the using so the query runs while the context is open.
                foreach (Libreria.Model.strutturericettive sa in BRIRAFEN.strutturericettive)
                {
                    Strutturericettive saa = new Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(sa, saa);
                    ListaStrutture.Add(saa);
                }
            }
            return ListaStrutture;
        }
        #endregion

        #region CARICAMENTO COMMESSE

        /// <summary>
        /// Leggo le commesse dell'archivio commesse che ritornerò come collection in base all'azienda corrente in quanto faccio
        /// una join con aziendeappalto x trovarle le commesse di determinato cantiere
        /// </summary>
        [ExcludeFromCodeCoverage]
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
        {
            ObservableCollection<Aziendeappaltocommessa> tmp = new ObservableCollection<Aziendeappaltocommessa>();
            Aziendeappaltocommessa mapp = new Aziendeappaltocommessa();
            // The blank first entry means the collection is never empty: with no matching commesse
            // it still holds one item, and with three it holds four.
            tmp.Add(mapp);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // A commessa is kept when its IdAziendaAppalto points to an aziendeappalto row
                // whose IdAzienda is the current company; commesse with no such row are dropped by
                // the inner join.
                var A = (from Tac in BRIRAFEN.aziendeappaltocommessa
                         join aa in BRIRAFEN.aziendeappalto on Tac.IdAziendaAppalto equals aa.Id
                         where aa.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente
                         select new
                         {
                             ac = (Tac)
                         }).ToList();

                foreach (var anagrafica in A)
                {
                    // A new instance is made on each pass so every added item is a distinct
                    // object; reusing one reference would fill the list with copies of the last
                    // row.
                    mapp = new Aziendeappaltocommessa();
                    Libreria.GestioneDB.CopiaProprieta(anagrafica.ac, mapp);
                    tmp.Add(mapp);
                }
            }

            return tmp;
        }
        #endregion

        #region CARICAMENTO CANTIERI

        /// <summary>
        /// Leggo i cantieri dell'archivio cantieri che ritornerò come collection
        /// </summary>
        [ExcludeFromCodeCoverage]
        public ObservableCollection<Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<Aziendecantieri> tmp = new ObservableCollection<Aziendecantieri>();
            Aziendecantieri mapp = new Aziendecantieri();
            // Same blank leading entry as the commesse list, so the count is always the number of
            // cantieri plus one.
            tmp.Add(mapp);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Filters on IdAzienda directly, with no join, and the Where is applied by the
                // database query.
                foreach (Libreria.Model.aziendecantieri ss in BRIRAFEN.aziendecantieri.Where(x => x.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente))
                {
                    mapp = new Aziendecantieri();
                    Libreria.GestioneDB.CopiaProprieta(ss, mapp);
                    tmp.Add(mapp);
                }
            }

            return tmp;
        }
        #endregion

        #region CARICAMENTO CENTRI DI COSTO

        /// <summary>
        /// Leggo i centri di costo dell'archivio Centri di costo che ritornerò come collection
        /// </summary>
        [ExcludeFromCodeCoverage]
        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Centricosto> tmp = new ObservableCollection<Centricosto>();
            Centricosto mapp = new Centricosto();
            // Blank leading entry again, but this table is read in full with no company filter.
            tmp.Add(mapp);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (Libreria.Model.centricosto ss in BRIRAFEN.centricosto)
                {
                    mapp = new Centricosto();
                    Libreria.GestioneDB.CopiaProprieta(ss, mapp);
                    tmp.Add(mapp);
                }
            }

            return tmp;
        }
        #endregion

        #region CARICAMENTO Reparti

        /// <summary>
        /// Leggo i reparti dell'archivio reparti che ritornerò come collection.
        /// I Reparti che leggo per alimentare una Combobox in cui scegliere i servizi o i noleggi per poi poter scegliere una quota.
        /// In questa fase non considero le fasi.
        /// </summary>
        [ExcludeFromCodeCoverage]
        public ObservableCollection<Reparti> CaricaReparti()
        {
            ObservableCollection<Reparti> tmp = new ObservableCollection<Reparti>();
            // Unlike the loaders above, no blank entry is added here, so with no qualifying
            // reparti the collection is empty.
            Reparti mapp = new Reparti();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (Libreria.Model.reparti ss in BRIRAFEN.reparti)
                {
                    //Considero solo i reparti Standard
                    if ((ss.TipoProduzione != 1) && (ss.TipoProduzione != 4))
                    {
                        mapp = new Reparti();
                        Libreria.GestioneDB.CopiaProprieta(ss, mapp);
                        tmp.Add(mapp);
                    }
                }
            }

            return tmp;
        }
        #endregion

        #region CARICAMENTO QUOTE

        /// <summary>
        /// Leggo le quote dell'archivio quote che ritornerò come collection. 
        /// </summary>
        [ExcludeFromCodeCoverage]
        public ObservableCollection<Serviziquote> CaricaQuote()
        {
            ObservableCollection<Serviziquote> tmp = new ObservableCollection<Serviziquote>();
            // No blank entry and no filter, so every serviziquote row becomes one item.
            Serviziquote mapp = new Serviziquote();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (Libreria.Model.serviziquote ss in BRIRAFEN.serviziquote)
                {
                    mapp = new Serviziquote();
                    Libreria.GestioneDB.CopiaProprieta(ss, mapp);
                    tmp.Add(mapp);
                }
            }

            return tmp;
        }
        #endregion

        #region CARICAMENTO RISORSE

        /// <summary>
        /// Leggo le risorse dell'archivio risorse che ritornerò come collection.
        /// </summary>
        [ExcludeFromCodeCoverage]
        public ObservableCollection<Risorse> CaricaRisorse()
        {
            ObservableCollection<Risorse> tmp = new ObservableCollection<Risorse>();
            Risorse mapp = new Risorse();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Keeps only risorse whose tipologia has Tipo equal to "R"; a risorsa with no
                // matching tipologierisorse row is dropped by the inner join.
                var A = (from Trisorse in BRIRAFEN.risorse
                         join tr in BRIRAFEN.tipologierisorse on Trisorse.IdTipologieRisorse equals tr.Id
                         where tr.Tipo == "R"
                         select new
                         {
                             risora = (Trisorse)
                         }).ToList();

                foreach (var r in A)
                {
                    mapp = new Risorse();
                    // The anonymous wrapper only carries the entity, which is copied field by
                    // field into the model object.
                    Libreria.GestioneDB.CopiaProprieta(r.risora, mapp);
                    tmp.Add(mapp);
                }
            }

            return tmp;
        }
        #endregion

        #endregion
    }
}
