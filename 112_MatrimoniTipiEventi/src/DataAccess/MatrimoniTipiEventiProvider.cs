/*
 * Reads, inserts or updates, and deletes rows of the matrimonitipieventi set, handing them to
 * callers as Tabelle objects. Each method opens its own LibreriaDBContext in a using block, so no
 * tracked entity survives between calls. Values move between row and Tabelle through
 * GestioneDB.CopiaProprieta, and rows are matched only by Id.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;

namespace MatrimoniTipiEventi.DataAccess
{
    public class MatrimoniTipiEventiProvider
    {
        public MatrimoniTipiEventiProvider()
        {
            
        }

        internal ObservableCollection<Tabelle> GetTipiEventi()
        {
            // A new collection is built on every call, so an empty set gives an empty collection,
            // not null.
            ObservableCollection<Tabelle> tipieventi= new ObservableCollection<Tabelle>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var te in db.matrimonitipieventi)
                {
                    Tabelle t= new Tabelle();
                    GestioneDB.CopiaProprieta(te, t);
                    tipieventi.Add(t);
                }
            }
            return tipieventi;          
        }

        internal void AggiornaEvento(Tabelle evento)
        {
            using(LibreriaDBContext db = new LibreriaDBContext())
            {
                matrimonitipieventi m=db.matrimonitipieventi.FirstOrDefault(x=>x.Id == evento.Id);
                // No row with this Id, as for a Tabelle whose Id was never set, turns the update
                // into an insert.
                if (m == null)
                {
                    m = new matrimonitipieventi();
                    db.matrimonitipieventi.Add(m);
                }
                // Properties are copied onto the row after Add, so the new row gets bridator values
                // before it is saved.
                GestioneDB.CopiaProprieta(evento, m);
                GestioneDB.Salvadati(db);
            }
        }

        internal void CancellaEvento(Tabelle evento)
        {
            using(LibreriaDBContext db = new LibreriaDBContext())
            {
                matrimonitipieventi m=db.matrimonitipieventi.FirstOrDefault(x => x.Id == evento.Id);
                // An Id with no row is ignored, so deleting the same item a second time does
                // nothing.
                if (m == null) return;
                db.Remove(m);
                GestioneDB.Salvadati(db);
            }
        }
    }
}
