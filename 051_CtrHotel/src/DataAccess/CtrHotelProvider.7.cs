/*
 * Copies season settings between seasons of one hotel reference and offers generic
 * insert-or-update and delete helpers over the shared LibreriaDBContext. DuplicaAltriDati loads a
 * reference with its whole season graph in one query, clears the destination season's discounts
 * and charges, saves, and then rebuilds them from the source season before saving again.
 * AggiornaRecord and CancellaRecord each open their own context, find the first entity that
 * matches a predicate, and act on it in a single SaveChanges.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneFile;
using Libreria.Model;
using LibreriaHotel.Classi;
using LibreriaHotel.Interfacce;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using CtrHotel.Model;
using System.Security.Policy;
using Controlli;
using Microsoft.EntityFrameworkCore.Diagnostics;
using LibreriaHotel;
using static System.Windows.Forms.VisualStyles.VisualStyleElement.ListView;
using System.Text.Json;

namespace CtrHotel.DataAccess
{
    public partial class CtrHotelProvider
    {
        /// <summary>
        /// Expects the reference to exist with both named seasons among its seasons. The
        /// destination name is matched ignoring case, but the source name is matched exactly. Room
        /// types are merged into the destination, not replaced.
        /// </summary>
        internal void DuplicaAltriDati(Ctrhotelriferimenti riferimento, string stagioneorigine, string stagionedestinazione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The includes bring each season's discounts, charges and room types into the
                // context in one query, so all later lookups walk tracked objects instead of
                // querying again.
                Libreria.Model.ctrhotelriferimenti recordriferimentoconstagioni = db.ctrhotelriferimenti
                    .Include(t => t.ctrhotelstagioni)
                    .Include("ctrhotelstagioni.ctrhotelsconti")
                    .Include("ctrhotelstagioni.ctrhoteladdebiti")
                    .Include("ctrhotelstagioni.ctrhoteltipologie")
                    .FirstOrDefault(x => x.Id == riferimento.Id);
                {
                    var stagionetemp = recordriferimentoconstagioni.ctrhotelstagioni.FirstOrDefault(x => x.ctrhotelriferimenti.Id == riferimento.Id && x.Stagione.ToLower() == stagionedestinazione.ToLower());
                    // Each removal loop walks a ToList snapshot, so it never enumerates the
                    // navigation collection that the removals and the save can change.
                    var scontirecord = stagionetemp.ctrhotelsconti.ToList();
                    foreach (var item in scontirecord)
                    {
                        db.ctrhotelsconti.Remove(item);
                    }
                    var addebitirecord = stagionetemp.ctrhoteladdebiti.ToList();
                    foreach (var item in addebitirecord)
                    {
                        db.ctrhoteladdebiti.Remove(item);
                    }
                    // This first save commits the deletions before any copies exist, so old and
                    // new rows of the destination season are never pending together.
                    db.SaveChanges();
                    // The source season is read from the same tracked graph after the save, so bridator
                    // collections still hold what was loaded.
                    var stagionemodello = recordriferimentoconstagioni.ctrhotelstagioni.FirstOrDefault(x => x.ctrhotelriferimenti.Id == riferimento.Id && x.Stagione == stagioneorigine);
                    scontirecord = stagionemodello.ctrhotelsconti.ToList();
                    foreach (var recordsconti in scontirecord)
                    {
                        // Only the listed fields are copied and the season key is pointed at the
                        // destination, so every source discount becomes a new row. For example,
                        // two discounts on the source leave exactly two discounts on the
                        // destination.
                        var recordnuovo = new Libreria.Model.ctrhotelsconti()
                        {
                            IdCtrHotelStagioni = stagionetemp.Id,
                            IdScontiSupplementi = recordsconti.IdScontiSupplementi,
                            Valore = recordsconti.Valore,
                            DataScontoInizio = recordsconti.DataScontoInizio,
                            DataScontoFine = recordsconti.DataScontoFine,
                            MinimoNotti = recordsconti.MinimoNotti
                        };
                        stagionetemp.ctrhotelsconti.Add(recordnuovo);
                    }
                    addebitirecord = stagionemodello.ctrhoteladdebiti.ToList();
                    foreach (var recordaddebiti in addebitirecord)
                    {
                        // Charges follow the same rule as discounts: service, department, day,
                        // periodicity, value, type, charge flag and quantity are carried over onto
                        // a new row owned by the destination season.
                        var recordnuovo = new Libreria.Model.ctrhoteladdebiti()
                        {
                            IdCtrHotelStagioni = stagionetemp.Id,
                            IdServizi = recordaddebiti.IdServizi,
                            IdReparti = recordaddebiti.IdReparti,
                            Giorno = recordaddebiti.Giorno,
                            Periodicita = recordaddebiti.Periodicita,
                            Valore = recordaddebiti.Valore,
                            Tipo = recordaddebiti.Tipo,
                            Addebito = recordaddebiti.Addebito,
                            Quantita = recordaddebiti.Quantita
                        };
                        stagionetemp.ctrhoteladdebiti.Add(recordnuovo);
                    }
                    var recordtipologie = stagionemodello.ctrhoteltipologie.ToList();
                    // The destination list is captured once, before the loop, so matches are
                    // looked up among the room types the destination already had.
                    var recordtipologiedestinazione = stagionetemp.ctrhoteltipologie.ToList();
                    foreach (var recordtipologiao in recordtipologie)
                    {
                        // Room types are matched by IdTipologieRisorse. A source room type that is
                        // missing on the destination gets a new row linked through bridator navigation
                        // property, and an existing row keeps bridator key.
                        var tipologiedestinazione = recordtipologiedestinazione.FirstOrDefault(x => x.IdTipologieRisorse == recordtipologiao.IdTipologieRisorse);
                        if (tipologiedestinazione == null)
                        {
                            tipologiedestinazione = new Libreria.Model.ctrhoteltipologie()
                            {
                                IdTipologieRisorse = recordtipologiao.IdTipologieRisorse,
                                ctrhotelstagioni = stagionetemp
                            };
                        }
                        // Room counts and release values are overwritten for every source room
                        // type. Destination room types absent from the source are left untouched.
                        tipologiedestinazione.NumeroCamere = recordtipologiao.NumeroCamere;
                        tipologiedestinazione.NumeroCamereGarantite = recordtipologiao.NumeroCamereGarantite;
                        tipologiedestinazione.ContingenteRelease = recordtipologiao.ContingenteRelease;
                        tipologiedestinazione.GiorniRelease = recordtipologiao.GiorniRelease;
                    }
                    stagionetemp.GiorniRelease = stagionemodello.GiorniRelease;
                    stagionetemp.DataRelease = stagionemodello.DataRelease;
                    // The second save commits the copied discounts and charges, the room type
                    // changes and the season-level release values together.
                    db.SaveChanges();
                }
            }
        }
        /// <summary>
        /// Because the predicate is a Func and not an expression, FirstOrDefault runs through LINQ
        /// to Objects, so rows are read from the set and tested in memory. When no row matches, a
        /// new T is created and added. GestioneDB.CopiaProprieta then fills the row from origine
        /// either way.
        /// </summary>
        public static bool AggiornaRecord<T,T1>(T1 origine, Func<T,bool> predicate) where T : class
            where T1: class
        {
            bool esito = false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var type = typeof(T);
                T recordcercato = db.Set<T>().FirstOrDefault(predicate);
                if (recordcercato == null)
                {
                    recordcercato = Activator.CreateInstance<T>();
                    db.Add(recordcercato);
                }
                GestioneDB.CopiaProprieta<T1,T>(origine, recordcercato);
                db.SaveChanges();
                // The result becomes true only after SaveChanges returns. If any step throws, the
                // exception leaves the method, so callers never receive false from it.
                esito = true;
            }
            return esito;
        }
        /// <summary>
        /// Deletes only the first matching entity. With duplicate matches, the others stay.
        /// </summary>
        public static bool CancellaRecord<T>(Func<T, bool> predicate) where T : class
        {
            bool esito = false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var type = typeof(T);
                T recordcercato = db.Set<T>().FirstOrDefault(predicate);
                // Returns false when nothing matches, and in that case nothing is saved.
                if (recordcercato != null)
                {
                    db.Remove(recordcercato);
                    db.SaveChanges();
                    esito = true;
                }
            }
            return esito;
        }
    }
}
