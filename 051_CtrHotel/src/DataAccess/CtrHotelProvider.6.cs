/*
 * Copies one season's prices to another season of the same reference, creating any missing room
 * types in the target season along the way. It also updates and deletes room types, discounts and
 * charges by Id through shared generic helpers. It also loads cancellation policies into a
 * bindable list that starts with a blank entry.
 */
using Controlli;
using CtrHotel.ControlliGrafici;
using CtrHotel.Data;
using CtrHotel.Data.Converters;
using GestioneAnagrafica;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Windows;
using CtrHotel.Model;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        #region Duplicazione
        /// <summary>
        /// Both season names must match a season of the given reference, since their Ids are read
        /// without a null check. Work runs in two passes: the first builds the copies and deletes
        /// clashing target prices, and the second inserts the copies.
        /// </summary>
        internal void DuplicaPrezziStagione(Ctrhotelriferimenti riferimento, string stagioneorigine,
            string stagionedestinazione)
        {
            using (var Tdb = new LibreriaDBContext())
            {
                // Both sides are lowered, so the name match ignores case: "Alta" finds a season
                // stored as "ALTA".
                ctrhotelstagioni? itemstagioneorigine = Tdb.ctrhotelstagioni.FirstOrDefault(x =>
                       x.ctrhotelriferimenti.Id == riferimento.Id && x.Stagione.ToLower() == stagioneorigine.ToLower());

                ctrhotelstagioni? itemstagionedestinazione = Tdb.ctrhotelstagioni.FirstOrDefault(x =>
                       x.ctrhotelriferimenti.Id == riferimento.Id && x.Stagione.ToLower() == stagionedestinazione.ToLower());

                // The season is held on the room type, not on the price, so each price is joined
                // to its room type before filtering by season.
                var list1 = (from Tctrhotelp in Tdb.ctrhotelprezzi
                             join Tctrhoteltipol in Tdb.ctrhoteltipologie on Tctrhotelp.IdCtrHotelTipologie equals Tctrhoteltipol.Id
                             select new
                             {
                                 Tctrhotelp,
                                 Tctrhoteltipol,
                             });

                // ToList runs the query once, before the loop starts issuing its own queries and
                // SaveChanges on the same context.
                var list = list1
                        .Where(z => z.Tctrhoteltipol.IdCtrHotelStagioni == itemstagioneorigine.Id)
                        .Select(t => new { ctrhotelprezzi = t.Tctrhotelp, ctrhoteltipologie = t.Tctrhoteltipol })
                        .ToList();

                var result = new List<Ctrhotelprezzi>();

                foreach (var itemprezzi in list)
                {

                    // A room type in the target season counts as the same one when it shares
                    // IdTipologieRisorse with the origin room type.
                    var recordtipol = Tdb.ctrhoteltipologie.FirstOrDefault(z =>
                           z.IdCtrHotelStagioni == itemstagionedestinazione.Id
                        && z.IdTipologieRisorse == itemprezzi.ctrhoteltipologie.IdTipologieRisorse);

                    // A missing room type is cloned from the origin one and saved at once, so bridator
                    // generated Id is known before the copied prices point at it.
                    if (recordtipol == null)
                    {
                        recordtipol = new ctrhoteltipologie();
                        GestioneDB.CopiaProprieta(itemprezzi.ctrhoteltipologie, recordtipol, true);
                        // The new room type is tied to the destination season through the tracked
                        // season entity, not through a copied key.
                        recordtipol.ctrhotelstagioni = itemstagionedestinazione;
                        recordtipol.ctrhotelprezzi = new List<ctrhotelprezzi>();
                        recordtipol.Id = 0;
                        Tdb.Add(recordtipol);
                        Tdb.SaveChanges();
                    }

                    // The copy keeps every origin value except its key and room type, so it
                    // becomes a new row under the destination room type.
                    Ctrhotelprezzi newctrhotelprezzi = new Ctrhotelprezzi();
                    GestioneDB.CopiaProprieta(itemprezzi.ctrhotelprezzi, newctrhotelprezzi);
                    newctrhotelprezzi.IdCtrHotelTipologie = recordtipol.Id;
                    newctrhotelprezzi.Id = 0;
                    result.Add(newctrhotelprezzi);

                    // An existing target price for the same service is deleted, so the later
                    // insert replaces it. For example, if service 5 already has a price in the
                    // target room type, the old row goes and the copied one is added.
                    var recordctrhotelprezzi = Tdb.ctrhotelprezzi.FirstOrDefault(x =>
                           x.IdCtrHotelTipologie == recordtipol.Id
                        && x.IdServizi == itemprezzi.ctrhotelprezzi.IdServizi);

                    if (recordctrhotelprezzi != null)
                    {
                        Tdb.Remove(recordctrhotelprezzi);
                        Tdb.SaveChanges();
                    }
                }

                // Inserts wait until every deletion in the first loop is saved, so a new row never
                // sits beside the row it replaces. Each insert is saved on its own.
                foreach (Ctrhotelprezzi item in result)
                {
                    Libreria.Model.ctrhotelprezzi record = new Libreria.Model.ctrhotelprezzi();
                    GestioneDB.CopiaProprieta(item, record);
                    Tdb.Add(record);
                    Tdb.SaveChanges();
                }
            }
        }
        #endregion

        #region Tipologia
        /// <summary>
        /// The row to update is found by the model's Id.
        /// </summary>
        public void AggiornaCtrHotelTipologie(Ctrhoteltipologie TCtrhoteltipologie)
        {
            AggiornaRecord<Libreria.Model.ctrhoteltipologie, Ctrhoteltipologie>(TCtrhoteltipologie,
              z => z.Id == TCtrhoteltipologie.Id);
        }

        public void CancellaCtrHotelTipologie(Ctrhoteltipologie TCtrhoteltipologie)
        {
            CancellaRecord<Libreria.Model.ctrhoteltipologie>(z => z.Id == TCtrhoteltipologie.Id);
        }
        #endregion

        #region Sconti
        public void AggiornaCtrHotelScontiSupplementi(Ctrhotelsconti TCtrhotelsconti)
        {
            AggiornaRecord<Libreria.Model.ctrhotelsconti, Ctrhotelsconti>(TCtrhotelsconti, z => z.Id == TCtrhotelsconti.Id);
        }

        public void CancellaCtrHotelScontiSupplementi(Ctrhotelsconti TCtrhotelsconti)
        {
            CancellaRecord<Libreria.Model.ctrhotelsconti>(z => z.Id == TCtrhotelsconti.Id);
        }
        #endregion

        #region Addebiti
        public void AggiornaCtrHotelAddebiti(Ctrhoteladdebiti TCtrHotelAddebiti)
        {
            AggiornaRecord<Libreria.Model.ctrhoteladdebiti, Ctrhoteladdebiti>(TCtrHotelAddebiti,
              z => z.Id == TCtrHotelAddebiti.Id);
        }

        public void CancellaCtrHotelAddebiti(Ctrhoteladdebiti TCtrHotelAddebiti)
        {
            CancellaRecord<Libreria.Model.ctrhoteladdebiti>(z => z.Id == TCtrHotelAddebiti.Id);
        }
        #endregion

        #region Politiche Di Cancellazione
        /// <summary>
        /// The list starts with a blank policy, and every stored policy follows it sorted by
        /// description. Each Id is copied from its row explicitly.
        /// </summary>
        internal ObservableCollection<Cancellationpolicy> GetPolitiche()
        {
            var result = new ObservableCollection<Cancellationpolicy>();
            // The blank entry has no database row behind it, so a selector bound to this list can
            // show no policy chosen.
            result.Add(new Cancellationpolicy { Descrizione = "" });

            using (var context = new LibreriaDBContext())
            {
                var records = from o in context.cancellationpolicy.OrderBy(o => o.Descrizione) select o;
                foreach (cancellationpolicy row in records)
                {
                    Cancellationpolicy item = new Cancellationpolicy();
                    GestioneDB.CopiaProprieta(row, item);
                    item.Id = row.Id;
                    result.Add(item);
                }
            }

            return result;
        }
        #endregion
    }
}
