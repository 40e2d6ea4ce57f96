/*
 * Reads, upserts and deletes meal-type rows through LibreriaDBContext, converting between the
 * tipologiapasti entity and the Modelli.Tipologiapasti model with GestioneDB.CopiaProprieta
 * (source first, target second). Each method opens its own short-lived context, so no entity is
 * tracked between calls and callers work with model objects rather than entities.
 */
using Libreria;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;

using Modelli = TipologiaPasti.Model;

#nullable disable

namespace TipologiaPasti.DataAccess
{
    public class TipologiaPastiProvider
    {
        public TipologiaPastiProvider()
        {

        }

        /// <summary>
        /// Builds a fresh collection on each call by enumerating the whole table and copying each
        /// entity into a new model object; an empty table yields an empty collection, not null.
        /// </summary>
        private ObservableCollection<Modelli.Tipologiapasti> CaricaTipologiaPasti()
        {
            ObservableCollection<Modelli.Tipologiapasti> resultlist = new ObservableCollection<Modelli.Tipologiapasti>();

            // Each call opens and disposes bridator own context, so returned objects are detached
            // copies.
            using (var db = new LibreriaDBContext())
            {
                foreach (var item in db.tipologiapasti)
                {
                    Modelli.Tipologiapasti tp = new Modelli.Tipologiapasti();

                    GestioneDB.CopiaProprieta(item, tp);

                    resultlist.Add(tp);
                }
            }
            return resultlist;
        }

        public ObservableCollection<Modelli.Tipologiapasti> GetCaricaTipologiaPasti()
        {
            return CaricaTipologiaPasti();
        }

        public void AggiornaTipologiaPasti(Modelli.Tipologiapasti TTipologiaPasti)
        {
            using (var db = new LibreriaDBContext())
            {
                // Looks up by Id; when no row matches, a new entity is added, so this one method
                // both inserts and updates.
                tipologiapasti TP = db.tipologiapasti.FirstOrDefault(z => z.Id == TTipologiaPasti.Id);

                if (TP == null)
                {
                    TP = new tipologiapasti();
                    db.tipologiapasti.Add(TP);
                }

                GestioneDB.CopiaProprieta(TTipologiaPasti, TP);

                db.SaveChanges();

                // Writes the entity's Id back after saving so the caller's model refers to the
                // stored row and a later update or delete can find it.
                TTipologiaPasti.Id = TP.Id;

            }
        }

        public void CancellaTipologiaPasti(Modelli.Tipologiapasti TTipologiaPasti)
        {
            using (var db = new LibreriaDBContext())
            {
                tipologiapasti TP = db.tipologiapasti.FirstOrDefault(z => z.Id == TTipologiaPasti.Id);

                // A model whose Id matches no row is ignored without error.
                if(TP != null)
                {
                    db.Remove(TP);
                    db.SaveChanges();
                }
            }
        }
    }
}
