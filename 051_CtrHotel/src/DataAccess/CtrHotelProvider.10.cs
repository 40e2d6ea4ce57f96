/*
 * Loads a hotel contract's per-charge-point prices for every season of one reference, and saves or
 * deletes single price rows by Id. The read path queries each season with its prices joined to
 * their charge-point type, then flattens the result into model objects tagged with the season
 * name. It sorts the flat list by type description. Each method opens and disposes its own
 * LibreriaDBContext, so no state is shared between calls.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using CtrHotel.Model;
using Libreria.DataContext;
using Libreria.Model;


namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        public ObservableCollection<Ctrhotelprezzipda> GetCaricaPrezziPda( int idctrhotelriferimento)
        {

            ObservableCollection<Ctrhotelprezzipda> tabctrhotelprezzipda = new ObservableCollection<Ctrhotelprezzipda>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The join is an inner join, so a price whose IdTipiPuntiAddebito matches no
                // tipipuntiaddebito row is left out of the result.
                var stautctrhotelstagioni = from Tctrhotelstag in DNROC.ctrhotelstagioni
                                            where Tctrhotelstag.IdCtrHotelRiferimenti == idctrhotelriferimento
                                            select new
                                            {
                                                // Each season is projected with bridator own price list,
                                                // so a season with no prices contributes nothing to
                                                // the result.
                                                ctrhotelstagioni = Tctrhotelstag,
                                                ctrhotelprezzipda = (from Tctrhotelprez in DNROC.ctrhotelprezzipda
                                                                         join TTpa in DNROC.tipipuntiaddebito on Tctrhotelprez.IdTipiPuntiAddebito equals TTpa.Id
                                                                         where Tctrhotelprez.IdCtrhotelStagioni == Tctrhotelstag.Id
                                                                         select new
                                                                         {
                                                                             ctrhotelprezzipda = Tctrhotelprez,
                                                                             tipipuntiaddebito = TTpa,
                                                                         }).ToList()
                                            };


                // ToList runs the query here, inside the using block, because the context is
                // disposed when that block ends.
                foreach (var ctrhotelstagioni in stautctrhotelstagioni.ToList())
                {
                    foreach (var prezzopda in ctrhotelstagioni.ctrhotelprezzipda)
                    {
                        // A fresh model object per price row is filled through CopiaProprieta,
                        // then given its type and the season's Stagione value.
                        Ctrhotelprezzipda tperiodi = new Ctrhotelprezzipda();
                        Libreria.GestioneDB.CopiaProprieta(prezzopda.ctrhotelprezzipda, tperiodi);
                        // Tipologia must be set for every item, because the final sort reads
                        // Tipologia.Descrizione.
                        tperiodi.Tipologia = new Tipipuntiaddebito();
                        Libreria.GestioneDB.CopiaProprieta(prezzopda.tipipuntiaddebito, tperiodi.Tipologia);
                        tperiodi.Stagione = ctrhotelstagioni.ctrhotelstagioni.Stagione;


                        tabctrhotelprezzipda.Add(tperiodi);
                    }
                }
            }



            // Sorting spans all seasons, so prices are grouped by type rather than by season.
            // OrderBy is stable, so items with the same description keep their season order.
            ObservableCollection<Ctrhotelprezzipda> tpda = new ObservableCollection<Ctrhotelprezzipda>(tabctrhotelprezzipda.OrderBy(z => z.Tipologia.Descrizione));
            return tpda;
        }

        internal void AggiornaCtrHotelPrezziPda(Ctrhotelprezzipda ctrHotelPrezziPdaCorrente)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                // This works as an upsert keyed on Id. If no stored row has the given Id, for
                // example an unsaved item, a new entity is added and then filled.
                var tTipiPuntoAddeboito = DNROC.ctrhotelprezzipda.FirstOrDefault(x => x.Id == ctrHotelPrezziPdaCorrente.Id);
                if (tTipiPuntoAddeboito == null)
                { 
                    tTipiPuntoAddeboito = new Libreria.Model.ctrhotelprezzipda();
                    DNROC.ctrhotelprezzipda.Add(tTipiPuntoAddeboito);
                }
                // The values are copied after Add, so SaveChanges writes them both for a new row
                // and for an existing tracked row.
                Libreria.GestioneDB.CopiaProprieta<Ctrhotelprezzipda, Libreria.Model.ctrhotelprezzipda>(ctrHotelPrezziPdaCorrente, tTipiPuntoAddeboito);

                DNROC.SaveChanges();
            }
        }

        public void CancellaCtrHotelPrezziPda(Ctrhotelprezzipda TCtrhotelprezzipda)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var tcerca = DNROC.ctrhotelprezzipda.FirstOrDefault(z => z.Id == TCtrhotelprezzipda.Id);
                // An Id with no stored row is ignored silently, with no error and no save.
                if (tcerca != null)
                {

                    DNROC.ctrhotelprezzipda.Remove(tcerca);
                    DNROC.SaveChanges();
                }
            }
        }
    }
}
