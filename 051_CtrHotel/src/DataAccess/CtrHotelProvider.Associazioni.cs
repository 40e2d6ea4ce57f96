/*
 * Reads and writes the hotel agreement tables through Entity Framework. Each method opens its own
 * LibreriaDBContext and closes it before returning, so there is no shared state and no order in
 * which the methods must be called. Reads copy each database row into a new model object with
 * GestioneDB.CopiaProprieta and return the objects in an ObservableCollection. Writes look up a
 * row by key, create it if it is missing, copy the values onto it and save.
 * AggiornaVariazionePrezzo builds a season's price row for a room type from a source price row,
 * adjusted by that type's PercentualeVariazionePrezzo.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using CtrHotel.Main.GestioneAnagrafica;
using Libreria;
using Libreria.DataContext;
using _Model = Libreria.Model;
using CtrHotel.Model;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        #region Metodi ctrhotelmodifiche

        /// <summary>
        /// Returns the changes recorded on one agreement reference, each with the code and
        /// description of bridator room type.
        /// </summary>
        internal ObservableCollection<Ctrhotelmodifiche> GetCaricaCtrHotelModifiche(int idctrhotelriferimento)
        {
            // The collection is returned empty when the reference has no changes.
            var tmp = new ObservableCollection<Ctrhotelmodifiche>();
            using (var db = new LibreriaDBContext())
            {
                // This is an inner join, so a change whose IdTipologieRisorse has no matching
                // tipologierisorse row is left out of the result.
                var items1 = from Tctrhotelmodifiche in db.ctrhotelmodifiche
                             join TTipolris in db.tipologierisorse on Tctrhotelmodifiche.IdTipologieRisorse equals TTipolris.Id
                             where Tctrhotelmodifiche.IdCtrhotelRiferimenti == idctrhotelriferimento
                             select new { Tctrhotelmodifiche, TTipolris };
                // ToList runs the query while the context is still open, so the loop works on
                // loaded rows and not on a live query.
                foreach (var itemset in items1.ToList())
                {
                    var item = new Ctrhotelmodifiche();
                    // Properties are copied first, then the two display fields are set from the
                    // joined type row.
                    GestioneDB.CopiaProprieta(itemset.Tctrhotelmodifiche, item);
                    item.Tipologia = itemset.TTipolris.Codice;
                    item.DescrizioneTipologia = itemset.TTipolris.Descrizione;
                    tmp.Add(item);
                }
            }
            return tmp;
        }


        /// <summary>
        /// Inserts or updates a change by Id. When no row has the object's Id (for example a new
        /// object not yet saved), a new row is added.
        /// </summary>
        internal void AggiornaCtrHotelModifiche(Ctrhotelmodifiche TCtrhotelmodifiche)
        {
            using (var db = new LibreriaDBContext())
            {
                var item = db.ctrhotelmodifiche.FirstOrDefault(z => z.Id == TCtrhotelmodifiche.Id);

                if (item == null)
                {
                    item = new Libreria.Model.ctrhotelmodifiche();
                    db.ctrhotelmodifiche.Add(item);
                }
                GestioneDB.CopiaProprieta(TCtrhotelmodifiche, item);
                db.SaveChanges();
                // The Id is written back after SaveChanges. Without it, a second call with the
                // same object would insert a duplicate row instead of updating the one just saved.
                TCtrhotelmodifiche.Id = item.Id;
            };
        }

        /// <summary>
        /// Deletes the row with the object's Id. If no such row exists, nothing happens and
        /// SaveChanges is not called.
        /// </summary>
        internal void CancellaCtrHotelModifiche(Ctrhotelmodifiche TCtrhotelmodifiche)
        {
            using (var db = new LibreriaDBContext())
            {
                var item = db.ctrhotelmodifiche.FirstOrDefault(z => z.Id == TCtrhotelmodifiche.Id);

                if (item != null)
                {
                    db.ctrhotelmodifiche.Remove(item);
                    db.SaveChanges();
                }
            };
        }
        #endregion


        #region Funzioni di supporto
        /// <summary>
        /// Finds or creates the ctrhoteltipologie row for the season and room type, then the
        /// ctrhotelprezzi row for that row and the source's IdServizi. It sets Prezzo1 to Prezzo5
        /// from the source prices, each changed by tipologia.PercentualeVariazionePrezzo. Once any
        /// source price is non-zero, PercentualeVariazionePrezzo must have a value, because .Value
        /// on a null nullable throws InvalidOperationException.
        /// </summary>
        internal void AggiornaVariazionePrezzo(
                            Ctrhoteltipologieprezzi ctrHotelTipologiePrezziCorrente,
                            Tipologierisorse tipologia,
                            int idstagione)
        {
            // Read before the context opens; bridator swVariazionePrezzoBaseImporto flag selects
            // whether PercentualeVariazionePrezzo is added as a flat amount or applied as a
            // percentage.
            var obvitix = LibreriaHotel.VarieHotel.GetObviTix();
            using (var db = new LibreriaDBContext())
            {
                var itemtipologie = db.ctrhoteltipologie.FirstOrDefault(x => x.IdCtrHotelStagioni == idstagione && x.IdTipologieRisorse == tipologia.Id);
                if (itemtipologie == null)
                {
                    itemtipologie = new Libreria.Model.ctrhoteltipologie();
                    itemtipologie.IdCtrHotelStagioni = idstagione;
                    itemtipologie.IdTipologieRisorse = tipologia.Id;
                    db.ctrhoteltipologie.Add(itemtipologie);
                    // Saved at once so the new row has bridator generated Id before it is used as
                    // IdCtrHotelTipologie in the price lookup below.
                    db.SaveChanges();
                }

                // A price row is identified by the pair of IdCtrHotelTipologie and IdServizi.
                var item = db.ctrhotelprezzi.FirstOrDefault(x => x.IdCtrHotelTipologie == itemtipologie.Id && x.IdServizi == ctrHotelTipologiePrezziCorrente.IdServizi);

                if (item == null)
                {
                    item = new Libreria.Model.ctrhotelprezzi();
                    item.IdCtrHotelTipologie = itemtipologie.Id;
                    item.IdServizi = ctrHotelTipologiePrezziCorrente.IdServizi;
                    db.ctrhotelprezzi.Add(item);
                }
                // A null flag counts as false here, so the percentage branch below is taken.
                if (obvitix.swVariazionePrezzoBaseImporto != null && obvitix.swVariazionePrezzoBaseImporto == true)
                {
                    // Null or zero source prices are skipped, so the stored price keeps bridator
                    // previous value, or stays unset on a newly created row.
                    if (!ctrHotelTipologiePrezziCorrente.Prezzo1.IsNullOrZero())
                    {
                        item.Prezzo1 = ctrHotelTipologiePrezziCorrente.Prezzo1.AggiungiValore(tipologia.PercentualeVariazionePrezzo.Value);
                    }

                    if (!ctrHotelTipologiePrezziCorrente.Prezzo2.IsNullOrZero())
                    {
                        item.Prezzo2 = ctrHotelTipologiePrezziCorrente.Prezzo2.AggiungiValore(tipologia.PercentualeVariazionePrezzo.Value);
                    }
                    if (!ctrHotelTipologiePrezziCorrente.Prezzo3.IsNullOrZero())
                    {
                        item.Prezzo3 = ctrHotelTipologiePrezziCorrente.Prezzo3.AggiungiValore(tipologia.PercentualeVariazionePrezzo.Value);
                    }
                    if (!ctrHotelTipologiePrezziCorrente.Prezzo4.IsNullOrZero())
                    {
                        item.Prezzo4 = ctrHotelTipologiePrezziCorrente.Prezzo4.AggiungiValore(tipologia.PercentualeVariazionePrezzo.Value);
                    }
                    if (!ctrHotelTipologiePrezziCorrente.Prezzo5.IsNullOrZero())
                    {
                        item.Prezzo5 = ctrHotelTipologiePrezziCorrente.Prezzo5.AggiungiValore(tipologia.PercentualeVariazionePrezzo.Value);
                    }

                }
                else
                {
                    if (!ctrHotelTipologiePrezziCorrente.Prezzo1.IsNullOrZero())
                    {
                        // For example, Prezzo1 = 80 with a percentage of 12.5 gives 80 * 12.5 /
                        // 100 = 10, which Arrotonda(2) passes to two decimals, so the stored price
                        // is 90. A percentage of -10 gives -8, so the stored price is 72.
                        var perc = (ctrHotelTipologiePrezziCorrente.Prezzo1.Value * tipologia.PercentualeVariazionePrezzo!.Value / 100).Arrotonda(2);
                        // The rounded increase is added to the unrounded source price, so only the
                        // increase itself is rounded.
                        item.Prezzo1 = ctrHotelTipologiePrezziCorrente.Prezzo1 + perc;
                    }

                    if (!ctrHotelTipologiePrezziCorrente.Prezzo2.IsNullOrZero())
                    {
                        var perc = (ctrHotelTipologiePrezziCorrente.Prezzo2.Value * tipologia.PercentualeVariazionePrezzo!.Value / 100).Arrotonda(2);
                        item.Prezzo2 = ctrHotelTipologiePrezziCorrente.Prezzo2 + perc;
                    }

                    if (!ctrHotelTipologiePrezziCorrente.Prezzo3.IsNullOrZero())
                    {
                        var perc = (ctrHotelTipologiePrezziCorrente.Prezzo3.Value * tipologia.PercentualeVariazionePrezzo!.Value / 100).Arrotonda(2);
                        item.Prezzo3 = ctrHotelTipologiePrezziCorrente.Prezzo3 + perc;
                    }

                    if (!ctrHotelTipologiePrezziCorrente.Prezzo4.IsNullOrZero())
                    {
                        var perc = (ctrHotelTipologiePrezziCorrente.Prezzo4.Value * tipologia.PercentualeVariazionePrezzo!.Value / 100).Arrotonda(2);
                        item.Prezzo4 = ctrHotelTipologiePrezziCorrente.Prezzo4 + perc;
                    }


                    if (!ctrHotelTipologiePrezziCorrente.Prezzo5.IsNullOrZero())
                    {
                        var perc = (ctrHotelTipologiePrezziCorrente.Prezzo5.Value * tipologia.PercentualeVariazionePrezzo!.Value / 100).Arrotonda(2);
                        item.Prezzo5 = ctrHotelTipologiePrezziCorrente.Prezzo5 + perc;
                    }

                }

                // One save commits both the new or changed price row and its prices. A
                // ctrhoteltipologie row created above has already been saved, so if this call
                // fails, that row stays without a price row.
                db.SaveChanges();

            }
        }




        #endregion

        #region Metodi tipipuntiaddebito

        /// <summary>
        /// Returns every tipipuntiaddebito row as a model object, ordered by Descrizione.
        /// </summary>
        internal ObservableCollection<Tipipuntiaddebito> CaricaListaTipiPuntiAddebito()
        {
            var tmp = new ObservableCollection<Tipipuntiaddebito>();
            Tipipuntiaddebito item;
            using (var db = new LibreriaDBContext())
            {
                // The ordering is part of the query sent to the database, and the rows are read
                // while the context is open.
                foreach (var itemset in db.tipipuntiaddebito.OrderBy(z => z.Descrizione))
                {
                    item = new Tipipuntiaddebito();
                    GestioneDB.CopiaProprieta(itemset, item);
                    tmp.Add(item);
                }
            }
            return tmp;
        }
        #endregion

    }
}
