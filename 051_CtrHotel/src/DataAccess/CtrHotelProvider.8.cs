namespace CtrHotel.DataAccess;

using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using CtrHotel.Model;

/// <summary>
///     Classe d'accesso ai dati di CtrHotel
/// </summary>
public partial class CtrHotelProvider
{
    /// <summary>
    ///     Aggiorna su db i dati di release di CtrHotelStagioni, le CtrHotelTipologie, gli sconti e gli addebiti
    /// </summary>
    internal void AggiornaAltriDati(Ctrhotelstagioni ctrHotelStagioniCorrente,
        ObservableCollection<Ctrhoteltipologie> listaCtrHotelTipologie,
        ObservableCollection<Ctrhotelsconti> listaCtrHotelSconti, ObservableCollection<Ctrhoteladdebiti> listaCtrHotelAddebiti)
    {
        // A new context is used per call, so nothing tracked survives between saves.
        using (var DNROC = new LibreriaDBContext())
        {
            //Devo prendere il record corrente di ctrhotelstagioni, ctrhoteltipologie, ctrhotelsconti e ctrhoteladdebiti per poi salvarci per esempio il numero di camere 
            //prese dal db e modificate
            var ct = DNROC.ctrhotelstagioni.Where(Tctrhotelstag => Tctrhotelstag.Id == ctrHotelStagioniCorrente.Id).Select(
                Tctrhotelstag => new
                {
                    ctrhotelstagioni = Tctrhotelstag,
                    ctrhoteltipologie =
                        DNROC.ctrhoteltipologie.Where(z => z.IdCtrHotelStagioni == Tctrhotelstag.Id).ToList(),
                    ctrhotelsconti = DNROC.ctrhotelsconti.Where(z => z.IdCtrHotelStagioni == Tctrhotelstag.Id).ToList(),
                    ctrhoteladdebiti = DNROC.ctrhoteladdebiti.Where(z => z.IdCtrHotelStagioni == Tctrhotelstag.Id).ToList()
                }).FirstOrDefault();
            // If the season is not found, nothing is changed, and the SaveChanges below has
            // nothing to write.
            if (ct != null)
            {
                ct.ctrhotelstagioni.GiorniRelease = ctrHotelStagioniCorrente.GiorniRelease;
                ct.ctrhotelstagioni.DataRelease = ctrHotelStagioniCorrente.DataRelease;
                ct.ctrhotelstagioni.IdCancellationPolicy = ctrHotelStagioniCorrente.IdCancellationPolicy;
                // Room types are only updated, never added or deleted. Rows with Id 0, or with no
                // match in this season, are ignored.
                foreach (Ctrhoteltipologie itemt in listaCtrHotelTipologie.Where(Tctrhotelstag => Tctrhotelstag.Id != 0))
                {
                    Libreria.Model.ctrhoteltipologie items = ct.ctrhoteltipologie.FirstOrDefault(z => z.Id == itemt.Id);
                    if (items != null)
                    {
                        items.NumeroCamere = itemt.NumeroCamere;
                        items.NumeroCamereGarantite = itemt.NumeroCamereGarantite;
                        items.ContingenteRelease = itemt.ContingenteRelease;
                        items.GiorniRelease = itemt.GiorniRelease;
                    }
                }

                //Se un record che prendo dal db non esiste più memorizzo il suo id su iddacanc
                //per poi cancellarlo dopo dal record di ctrhotelstagioni
                var DaCanc = new List<int>();
                foreach (var records in ct.ctrhotelsconti)
                {
                    // A discount on the db that is not in the user's list by Id is deleted. An
                    // empty list deletes every discount of the season.
                    if (listaCtrHotelSconti.FirstOrDefault(x => x.Id == records.Id) == null)
                        DaCanc.Add(records.Id);
                }

                // The ids are collected first and removed afterwards, so the list being scanned is
                // never changed while it is read. Each id comes from ct.ctrhotelsconti, so First
                // always finds it.
                foreach (var iddacanc in DaCanc)
                    DNROC.ctrhotelsconti.Remove(ct.ctrhotelsconti.First(z => z.Id == iddacanc));
                // Only rows with a non-zero Id are written here. Rows with Id 0 are not inserted
                // by this loop.
                foreach (Ctrhotelsconti items in listaCtrHotelSconti.Where(Tctrhotelstag => Tctrhotelstag.Id != 0))
                {
                    Libreria.Model.ctrhotelsconti a = ct.ctrhotelsconti.FirstOrDefault(z => z.Id == items.Id);

                    if (a == null || items.Id == 0)
                        a = new Libreria.Model.ctrhotelsconti();
                    // The copy overwrites the properties of the tracked entity, so the change is
                    // picked up on SaveChanges.
                    Libreria.GestioneDB.CopiaProprieta<Ctrhotelsconti, Libreria.Model.ctrhotelsconti>(items, a);
                    // A zero key means the entity is not on the db yet, so it must be added to be
                    // inserted.
                    if (a.Id == 0)
                        DNROC.ctrhotelsconti.Add(a);
                }

                //Se un record che prendo dal db non esiste più memorizzo il suo id su iddacanc
                //per poi cancellarlo dopo dal record di ctrhotelstagioni
                DaCanc = new List<int>();
                foreach (var records in ct.ctrhoteladdebiti)
                {
                    if (listaCtrHotelAddebiti.FirstOrDefault(x => x.Id == records.Id) == null)
                        DaCanc.Add(records.Id);
                }

                // Same deferred removal as for the discounts. A charge missing from the user's
                // list is deleted.
                foreach (var iddacanc in DaCanc)
                    DNROC.ctrhoteladdebiti.Remove(ct.ctrhoteladdebiti.First(z => z.Id == iddacanc));
                foreach (Ctrhoteladdebiti itema in listaCtrHotelAddebiti.Where(Tctrhotelstag => Tctrhotelstag.Id != 0))
                {
                    Libreria.Model.ctrhoteladdebiti a = ct.ctrhoteladdebiti.FirstOrDefault(z => z.Id == itema.Id);

                    if (a == null || itema.Id == 0)
                        a = new Libreria.Model.ctrhoteladdebiti();
                    Libreria.GestioneDB.CopiaProprieta<Ctrhoteladdebiti, Libreria.Model.ctrhoteladdebiti>(itema, a);
                    if (a.Id == 0)
                        DNROC.ctrhoteladdebiti.Add(a);
                }
            }

            DNROC.SaveChanges();
        }
    }

    /// <summary>
    ///     Aggiorna su db le CtrHotelStagioni e le relative date
    /// </summary>
    internal void AggiornaStagioni(int idriferimento, ObservableCollection<Ctrhotelstagioni> listaCtrHotelStagioni)
    {
        using (var DNROC = new LibreriaDBContext())
        {
            var DaCanc = new List<int>();
            // Only seasons of this riferimento are compared. Any that are not in the list by Id
            // are deleted.
            foreach (Libreria.Model.ctrhotelstagioni records in DNROC.ctrhotelstagioni.Where(x => x.IdCtrHotelRiferimenti == idriferimento))
            {
                if (listaCtrHotelStagioni.FirstOrDefault(x => x.Id == records.Id) == null)
                    DaCanc.Add(records.Id);
            }

            //cancello i record dal db
            foreach (int iddacanc in DaCanc)
            {
                var records = DNROC.ctrhotelstagioni.Where(z => z.Id == iddacanc).FirstOrDefault();
                if (records != null)
                {
                    // The season's dependent data is removed through the same context before the
                    // season itself. Each deletion is saved at once, before the remaining seasons
                    // are written.
                    CancellaStagione(DNROC, records);
                    DNROC.ctrhotelstagioni.Remove(records);
                    DNROC.SaveChanges();
                }
            }

            foreach (var items in listaCtrHotelStagioni)
            {
                // For an existing season, all bridator dates are deleted and then rewritten from
                // items.CtrHotelDate. The stored dates always end up matching the list.
                if (items.Id != 0)
                {
                    //Cancello dalla tabella ctrhoteldate tutti i records di ctrhotelstagioni correnti che verranno poi riscritti
                    ObservableCollection<Libreria.Model.ctrhoteldate> records =
                        new ObservableCollection<Libreria.Model.ctrhoteldate>(DNROC.ctrhoteldate
                            .Where(x => x.IdCtrHotelStagioni == items.Id));
                    foreach (Libreria.Model.ctrhoteldate item in records)
                        DNROC.ctrhoteldate.Remove(item);
                }

                Libreria.Model.ctrhotelstagioni a = null;
                if (items.Id == 0)
                    a = new Libreria.Model.ctrhotelstagioni();
                else
                    a = DNROC.ctrhotelstagioni.FirstOrDefault(x => x.Id == items.Id);

                Libreria.GestioneDB.CopiaProprieta<Ctrhotelstagioni,
                    Libreria.Model.ctrhotelstagioni>(items, a);
                // A season with Id 0 is new and must be added so it is inserted.
                if (a.Id == 0)
                    DNROC.ctrhotelstagioni.Add(a);
                foreach (var date in items.CtrHotelDate)
                {
                    var datea = new Libreria.Model.ctrhoteldate();
                    Libreria.GestioneDB.CopiaProprieta<Ctrhoteldate, Libreria.Model.ctrhoteldate>(date, datea);
                    // The dates are attached through the navigation, so a new season's key is
                    // assigned to them when saved.
                    a.ctrhoteldate.Add(datea);
                }
            }

            // One save writes the new seasons, the updates and the rewritten dates together.
            DNROC.SaveChanges();
        }
    }
}
