/*
 * Part of the contract provider that reads hotel-contract data from LibreriaDBContext into
 * ObservableCollection lists for binding. Each loader opens its own short-lived context, runs a
 * query, and fills newly created model objects through GestioneDB.CopiaProprieta. Room types and
 * discounts are found by walking the seasons of one contract reference. Discount descriptions are
 * looked up in the ListaSS field, which CaricaScontiSupplementi fills, so that loader has to run
 * first. The public Get methods forward to the private loaders, except the colour getter, which
 * returns the stored ListaColori field.
 */
using CtrHotel.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection.Metadata.Ecma335;
using System.Windows.Media.Animation;
using System.Linq.Expressions;
using Libreria.Model;
using Libreria.DataAccess;
using Libreria.GestioneDB;
using System.Reflection.PortableExecutable;
using System.Windows;
using CtrHotel.UserControls;
using GestioneAnagrafica.DataContext;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.GestioneDB;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Support;
using Libreria.GestioneFile;
using Libreria.Validazioni;
using LibreriaHotel.GestioneDB;
using LibreriaHotel.DataContext;
using LibreriaHotel.Model;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {

        /// <summary>
        /// Returns the room types of every season of the given contract reference whose resource
        /// kind has Tipo "C" or "A", each labelled with that kind's description and sorted by it;
        /// an id with no seasons yields an empty collection.
        /// </summary>
        private ObservableCollection<Ctrhoteltipologie>
        CaricaCtrHotelTipologie(int idctrhotelriferimento)
        {
            ObservableCollection<Ctrhoteltipologie> ListaTemp = new ObservableCollection<Ctrhoteltipologie>();

            using (var DNROC = new LibreriaDBContext())
            {

                // One row per season of the contract, each with bridator own list of room types joined
                // to their resource kind; a season without room types gives an empty list and adds
                // nothing.
                var query = DNROC.ctrhotelstagioni
                    .Where(Tctrhotelstag => Tctrhotelstag.IdCtrHotelRiferimenti == idctrhotelriferimento)
                    .Select(Tctrhotelstag => new
                    {
                        ctrhotelstagioni = Tctrhotelstag,
                        ctrhoteltipologie = DNROC.ctrhoteltipologie
                            .Join(DNROC.tipologierisorse,
                                  Tctrhoteltip => Tctrhoteltip.IdTipologieRisorse,
                                  Ttipolris => Ttipolris.Id,
                                  (Tctrhoteltip, Ttipolris) => new
                                  {
                                      ctrhoteltipologie = Tctrhoteltip,
                                      tipologierisorse = Ttipolris
                                  }
                            )
                            .Where(
                                z => z.ctrhoteltipologie.IdCtrHotelStagioni == Tctrhotelstag.Id
                            )
                            .Select(z => new
                            {
                                ctrhoteltipologie = z.ctrhoteltipologie,
                                tipologierisorse = z.tipologierisorse
                            })
                    })
                    .Select(x => new
                    {
                        ctrhotelstagioni = x.ctrhotelstagioni,
                        ctrhoteltipologie = x.ctrhoteltipologie.ToList()
                    });

                // ToList runs the whole query, including the nested per-season lists, while the
                // context is still open, so the loops below work on loaded data.
                var query1 = query.ToList();

                foreach (var el in query1)
                {
                    foreach (var ee in el.ctrhoteltipologie)
                    {
                        // Only these two Tipo codes pass; room types of any other kind are dropped
                        // here in memory rather than in the query, so they are still fetched from
                        // the database.
                        if (ee.tipologierisorse != null && (ee.tipologierisorse.Tipo == "C" || ee.tipologierisorse.Tipo == "A"))
                        {
                            Ctrhoteltipologie NuovoRecord = new Ctrhoteltipologie();     // Crea nuovo elemento di riga per DataGrid
                            GestioneDB.CopiaProprieta(ee.ctrhoteltipologie, NuovoRecord);
                            // Tipologia is filled from the joined resource kind's Descrizione and
                            // becomes the sort key used when the final list is built.
                            NuovoRecord.Tipologia = ee.tipologierisorse.Descrizione;
                            ListaTemp.Add(NuovoRecord);
                        }
                    }
                }
            }

            // OrderBy is stable, so rows with equal Tipologia keep the season order they were read
            // in: labels B, A, B come out as A, B, B with the two B rows in their original order;
            // duplicates across seasons are kept.
            ObservableCollection<Ctrhoteltipologie> ListaFinale = new ObservableCollection<Ctrhoteltipologie>(ListaTemp.OrderBy(o => o.Tipologia));

            return ListaFinale;
        }




        private ObservableCollection<Scontisupplementi>
        CaricaScontiSupplementi()
        {
            // ListaSS is replaced with a new collection rather than cleared, so a caller still
            // holding the previous instance keeps the old rows; CaricaCtrHotelSconti reads the
            // field, not this return value.
            ListaSS = new ObservableCollection<Scontisupplementi>();
            using (var DNROC = new LibreriaDBContext())
            {
                // The whole table is loaded with no filter, in the order the database returns it.
                foreach (var record in DNROC.scontisupplementi)
                {
                    Scontisupplementi v = new Scontisupplementi();
                    GestioneDB.CopiaProprieta(record, v);
                    ListaSS.Add(v);
                }
            }

            return ListaSS;

        }

        /// <summary>
        /// Loads the discounts of every season of one contract, each with bridator description taken
        /// from ListaSS.
        /// </summary>
        private ObservableCollection<Ctrhotelsconti>
        CaricaCtrHotelSconti(int idctrhotelriferimento)
        {
            ObservableCollection<Ctrhotelsconti> ListaTemp = new ObservableCollection<Ctrhotelsconti>();

            using (var DNROC = new LibreriaDBContext())
            {

                // Each season of the contract is paired with its discount rows; seasons without
                // discounts contribute nothing to the result.
                var query = DNROC.ctrhotelstagioni
                    .Where(Tctrhotelstag => Tctrhotelstag.IdCtrHotelRiferimenti == idctrhotelriferimento)
                    .Select(Tctrhotelstag => new
                    {
                        ctrhotelstagioni = Tctrhotelstag,
                        ctrhotelsconti = DNROC.ctrhotelsconti
                            .Where(
                                z => z.IdCtrHotelStagioni == Tctrhotelstag.Id      // ON ctrhotelsconti.IdCtrHotelStagioni = ctrhotelstagioni.Id 
                            ).ToList()
                    });

                var query1 = query.ToList();

                foreach (var tr in query1)
                {
                    foreach(var recordsconti in tr.ctrhotelsconti)
                    {
                        Ctrhotelsconti NuovoRecord = new Ctrhotelsconti();     // Crea nuovo elemento di riga per DataGrid
                        GestioneDB.CopiaProprieta(recordsconti, NuovoRecord);
                        // The lookup uses ListaSS as it stands when this runs, so
                        // CaricaScontiSupplementi must have been called beforehand and must have
                        // loaded a row for every IdScontiSupplementi referenced here, or there is
                        // no description to read.
                        NuovoRecord.DescrizioneSconto =
                        ListaSS.FirstOrDefault(z => z.Id == recordsconti.IdScontiSupplementi).Descrizione;
                        ListaTemp.Add(NuovoRecord);
                    }

                }


                // Returning from inside the using block still disposes the context, but only after
                // all rows have been copied into ListaTemp.
                return ListaTemp;


            }
        }



        private ObservableCollection<Reparti> CaricaReparti()
        {
            // ListaReparti is cleared and refilled in place, unlike ListaSS, so anything bound to
            // the returned collection is notified of the new department rows without rebinding.
            ListaReparti.Clear();

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var tabreparti in DNROC.reparti)
                {
                    var listaTemp = new Reparti();
                    GestioneDB.CopiaProprieta(tabreparti, listaTemp);
                    ListaReparti.Add(listaTemp);
                }
            }

            return ListaReparti;
        }



        public ObservableCollection<Tabelle> GetCaricaColoriZENRELOR()
        {
            // Returns the stored field as it is; nothing here loads or refreshes it.
            return this.ListaColori;
        }

        /// <summary>
        /// From here on each Get method only forwards to the private loader of the matching name,
        /// passing its argument through unchanged.
        /// </summary>
        public ObservableCollection<Ctrhotel> GetCaricaCtrHotel()
        {
            return CaricaCtrHotel();
        }

        public ObservableCollection<Ctrhotelriferimenti> GetCaricaCtrHotelRiferimenti(int idctrhotel)
        {
            return CaricaCtrHotelRiferimenti(idctrhotel);
        }

        public ObservableCollection<Ctrhotelstagioni> GetCaricaCtrHotelStagioni(int idctrhotelriferimento)
        {
            return CaricaCtrHotelStagioni(idctrhotelriferimento);
        }

        public ObservableCollection<Ctrhoteldate> GetCaricaCtrHotelDate(int idctrhotelstagioni)
        {
            return CaricaCtrHotelDate(idctrhotelstagioni);
        }

        public ObservableCollection<Tipologierisorse> GetCaricaTR()
        {
            return CaricaTR();
        }

        public ObservableCollection<Servizi> GetCaricaServizi()
        {
            return CaricaServizi();
        }

        public ObservableCollection<Servizi> GetCaricaArrangiamenti()
        {
            return CaricaArrangiamenti();
        }

        public ObservableCollection<Ctrhoteltipologieprezzi> GetCaricaTipologiePrezzi(int idctrhotelriferimento)
        {
            return CaricaTipologiePrezzi(idctrhotelriferimento);
        }


        /// <summary>
        /// Public entry to the filtered, sorted room-type list; every call builds a fresh
        /// collection from the database.
        /// </summary>
        public ObservableCollection<Ctrhoteltipologie> GetCaricaCtrHotelTipologie(int idctrhotelriferimento)
        {
            return CaricaCtrHotelTipologie(idctrhotelriferimento);
        }


    }
}
