/*
 * Reads and writes zone rows through LibreriaDBContext, copying between the database entity and
 * the UI model Zone. GetZone clears and refills one observable collection and returns it, so every
 * caller holds the same instance. Aggiorna inserts or updates a row found by Codice, Cancella
 * removes one found by Codice, and both return what GestioneDB.Salvadati reports.
 */
using System.Linq;
using Zone.Model;
using Libreria.DataContext;
using Libreria;

namespace Zone.DataAccess
{
    public class ZoneProvider
    {
        /// <summary>
        /// Created once per provider and never replaced; CaricaDati clears and refills it, so
        /// references handed out earlier see the reloaded rows.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Zone.Model.Zone> listaZone =
            new System.Collections.ObjectModel.ObservableCollection<Zone.Model.Zone>();
        public ZoneProvider()
        {
        }

        private void CaricaDati()
        {
            this.listaZone.Clear();
            // Each operation opens bridator own short-lived context, so no entity stays tracked between
            // calls.
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (Libreria.Model.zone z in ctx.zone)
                {
                    Zone.Model.Zone z1 = new Zone.Model.Zone();
                    z1.Codice = z.Codice;
                    z1.Descrizione = z.Descrizione;
                    this.listaZone.Add(z1);
                }
            }
        }
        /// <summary>
        /// Reloads from the database on every call, so values edited in the collection but not
        /// saved are replaced by the stored ones.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Zone.Model.Zone> GetZone()
        {
            CaricaDati();
            return this.listaZone;
        }

        #region metodi
        public bool Aggiorna(Zone.Model.Zone itemdarec, bool nuovo)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.zone w = null;
                // A new entity takes its code from the item and is added to the set; otherwise the
                // stored row is looked up by Codice and only Descrizione is copied, so an update
                // never changes the code.
                if (nuovo)
                {
                    w = new Libreria.Model.zone();
                    w.Codice = itemdarec.Codice;
                }
                else w = ctx.zone.FirstOrDefault(z => z.Codice == itemdarec.Codice);
                w.Descrizione = itemdarec.Descrizione;
                if (nuovo) ctx.zone.Add(w);
                return GestioneDB.Salvadati(ctx);
            }
        }
        public bool Cancella(Zone.Model.Zone itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.zone z = ctx.zone.FirstOrDefault(z => z.Codice == itemdacanc.Codice);
                // A code with no stored row still reaches Salvadati, with nothing marked for
                // removal.
                if (z != null)
                {
                    ctx.Remove(z);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        #endregion
    }
}
