/*
 * Reads accounting reasons together with the lists they point to (models, sezionali IVA, payment
 * types and journal usage) and writes reasons back. Read methods turn each database row into a new
 * model object, mostly through GestioneDB.CopiaProprieta, and return an ObservableCollection or a
 * single object. Aggiorna and Cancella find the stored row by Id, apply the change and return the
 * bool from GestioneDB.Salvadati. The class holds no fields, so calls share no state and may come
 * in any order.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica.Model;

namespace Causalicontabili.DataAccess
{
    /// <summary>
    /// Every method opens and disposes bridator own database context, so returned objects are detached
    /// copies and edits reach the database only through Aggiorna.
    /// </summary>
    public class CausalicontabiliProvider
    {      
        public CausalicontabiliProvider() 
        {
        }

        private void CaricaDati()
        {
            
        }
        /// <summary>
        /// Join is an inner join on IdModellicontabili, so a reason whose model id matches no row
        /// in modellicontabili is left out. The list is sorted by Descrizione in memory after the
        /// context closes, using the default string comparer, which puts null descriptions first.
        /// </summary>
        public ObservableCollection<Model.Causalicontabili> GetCausali()
        {
            var causali = new ObservableCollection<Model.Causalicontabili>();
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                var join = contesto.causalicontabili.Join(contesto.modellicontabili, causali => causali.IdModellicontabili, modello => modello.Id, (causali, modello) => new { causale = causali, tipomodello = modello.TipoModello }).ToList();
                foreach (var itemraw in join)
                {
                    var item = new Model.Causalicontabili();
                    GestioneDB.CopiaProprieta(itemraw.causale, item);
                    // TipoModello comes from the joined model, not from the reason row, and no
                    // other method here fills it.
                    item.TipoModello = itemraw.tipomodello;
                    causali.Add(item);
                }
            }
            var causaliordinate = new ObservableCollection<Model.Causalicontabili>(causali.OrderBy(x => x.Descrizione));
            return causaliordinate;
        }

        /// <summary>
        /// Models come back in the order the query yields them, with no sort, unlike GetCausali.
        /// </summary>
        internal ObservableCollection<Model.Modellicontabili> GetModelliContabili()
        {
            var modelli = new ObservableCollection<Model.Modellicontabili>();
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var itemraw in contesto.modellicontabili)
                {
                    var item = new Model.Modellicontabili();
                    GestioneDB.CopiaProprieta(itemraw, item);
                    modelli.Add(item);
                }
            }
            return modelli;
        }

        /// <summary>
        /// Unsorted and unfiltered, like GetModelliContabili.
        /// </summary>
        public ObservableCollection<Model.Sezionaliiva> GetSezionaliiva()
        {
            var sezionali = new ObservableCollection<Model.Sezionaliiva>();
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var itemraw in contesto.sezionaliiva)
                {
                    var item = new Model.Sezionaliiva();
                    GestioneDB.CopiaProprieta(itemraw, item);
                    sezionali.Add(item);
                }
            }
            return sezionali;
        }

        /// <summary>
        /// Only Codice and Descrizione are copied, by hand rather than through CopiaProprieta, so
        /// other members of Tabelle keep their defaults.
        /// </summary>
        internal ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetPagamenti()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> elencopagamenti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle> ();
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var itemraw in contesto.tipipagamenti)
                {
                    var item = new Libreria.GestioneTabelle.Tabelle() ;
                    item.Codice = itemraw.Codice;
                    item.Descrizione = itemraw.Descrizione;
                    elencopagamenti.Add(item);
                }
            }
            return elencopagamenti;
        }

        /// <summary>
        /// First throws InvalidOperationException when no reason has this id. TipoModello is not
        /// filled here from a model row, as GetCausali does.
        /// </summary>
        internal Model.Causalicontabili LeggiCausale(int id)
        {
            Model.Causalicontabili causale = new Model.Causalicontabili();
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                var itemraw = contesto.causalicontabili.First(x => x.Id == id);
                GestioneDB.CopiaProprieta(itemraw, causale);
            }

            return causale;
        }

        /// <summary>
        /// Where the reason is used: one row for each company, year and counterpart of the journal
        /// entries that name it, ordered by company and year; Contropartita is left for the caller.
        /// </summary>
        internal ObservableCollection<Model.Utilizzo> LeggiUtilizzo(int idcausale)
        {
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                // Both joins are inner joins, so journal rows whose company or company registry
                // record is missing drop out. Distinct works on the five projected values. For
                // example, three entries with the same company, year and counterpart type and id
                // become a single row.
                var righe = contesto.primanota.Where(Tpn => Tpn.IdCausaleContabile == idcausale)
                    .Join(contesto.aziende, Tpn => Tpn.IdAzienda, azienda => azienda.Id, (Tpn, azienda) => new { Tpn, azienda })
                    .Join(contesto.anagrafica, h => h.azienda.IdAnagrafica, anagrafica => anagrafica.Id, (h, anagrafica) => new
                    {
                        Codice = (int)h.azienda.Codice,
                        anagrafica.RagionprineVane,
                        h.Tpn.Esercizio,
                        h.Tpn.TipoContropartita,
                        IdContropartita = h.Tpn.Contropartita
                    })
                    .Distinct().ToList();
                // Sorting by Codice and then Esercizio runs in memory on the distinct list, before
                // the Utilizzo objects are built.
                return new ObservableCollection<Model.Utilizzo>(righe.OrderBy(x => x.Codice).ThenBy(x => x.Esercizio)
                    .Select(x => new Model.Utilizzo { Codice = x.Codice, RagionprineVane = x.RagionprineVane, Esercizio = x.Esercizio, TipoContropartita = x.TipoContropartita, IdContropartita = x.IdContropartita }));
            }
        }

        /// <summary>
        /// Id 0 marks a new reason, so a new row is created and added. Any other Id updates the
        /// stored row with that Id, which is loaded in this same context so the save writes the
        /// copied values to it.
        /// </summary>
        public bool Aggiorna(Model.Causalicontabili itemdarec)
        {
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.causalicontabili itemPerDatabase = null;
                if (itemdarec.Id == 0)
                    itemPerDatabase = new Libreria.Model.causalicontabili();
                else
                {
                    itemPerDatabase = contesto.causalicontabili.FirstOrDefault(z => z.Id == itemdarec.Id);
                }
                GestioneDB.CopiaProprieta(itemdarec, itemPerDatabase);
                if (itemdarec.Id == 0)
                    contesto.causalicontabili.Add(itemPerDatabase);

                // Save runs before reading the id back, because a new row gets bridator
                // database-generated id only once it is saved.
                bool fatto = GestioneDB.Salvadati(contesto);

                // From here itemdarec carries the database Id, so a later call with the same
                // object updates the row instead of inserting again.
                itemdarec.Id = itemPerDatabase.Id;

                return fatto;
            }
        }

        /// <summary>
        /// An id with no stored row removes nothing, but the save still runs and bridator result is
        /// returned.
        /// </summary>
        public bool Cancella(Model.Causalicontabili itemdacanc)
        {
            using (var contesto = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only Id is used to find the row; the other values in itemdacanc play no part.
                var itemPerDatabase = contesto.causalicontabili.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if(itemPerDatabase != null)
                    contesto.causalicontabili.Remove(itemPerDatabase);

                return GestioneDB.Salvadati(contesto);
            }
        }

    }
}
