/*
 * Loads hotel structures, rooms and charge point types from the database and stores the grid
 * positions of items placed on a room layout. Each method opens its own short-lived
 * LibreriaDBContext and copies every database entity into a matching Model object with
 * CopiaProprieta, so callers only get the copies. Writes split on whether an item has a charge
 * point type: typed charge points are changed in place in the charge point table. Untyped items
 * are free labels kept in the "OBJTBL" parameter table through TabellaParametri.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace TableauRisorse.DataAccess
{
    public partial class TableauRisorseProvider
    {
        public TableauRisorseProvider()
        {
        }

        /// <summary>
        /// Returns every structure as a Model copy, sorted by ascending Id.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive> rit = new System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive>();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.strutturericettive st in ctx.strutturericettive.OrderBy(o => o.Id))
                {
                    Model.Strutturericettive stl = new Model.Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(st, stl);
                    rit.Add(stl);
                }
            }
            return rit;
        }

        internal System.Collections.ObjectModel.ObservableCollection<Model.Risorse> CaricaSale(int idstruttura)
        {
            System.Collections.ObjectModel.ObservableCollection<Model.Risorse> lst = new System.Collections.ObjectModel.ObservableCollection<Model.Risorse>();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // Keeps only rooms of the given structure whose horizontal grid size is set and
                // nonzero, since rooms without a grid cannot hold positioned items. The Include
                // calls load each room's charge points and their types in the same query, so the
                // navigation properties used in the loop below are filled.
                IEnumerable<Libreria.Model.risorse> listrs = ctx.risorse.Include("puntiaddebito").Include("puntiaddebito.tipipuntiaddebito").Where(z => z.IdStrutturaRicettiva == idstruttura && z.DimensioneOrizzontaleGriglia != null && z.DimensioneOrizzontaleGriglia != 0);
                foreach (Libreria.Model.risorse rs in listrs)
                {
                    Model.Risorse rsl = new Model.Risorse();
                    Libreria.GestioneDB.CopiaProprieta(rs, rsl);
                    rsl.ListaPuntiAddebito = new System.Collections.ObjectModel.ObservableCollection<Model.Puntiaddebito>();
                    // Charge points with no type are skipped here; only typed ones go into the
                    // room's list.
                    foreach (Libreria.Model.puntiaddebito pda in rs.puntiaddebito.Where(x => x.IdTipiPuntiAddebito != null))
                    {
                        Model.Puntiaddebito pdal = new Model.Puntiaddebito();
                        Libreria.GestioneDB.CopiaProprieta(pda, pdal);
                        pdal.TipiPuntiAddebiti = new Model.Tipipuntiaddebito();
                        // The type is copied into a new object, so each charge point carries bridator
                        // own copy.
                        GestioneDB.CopiaProprieta(pda.tipipuntiaddebito, pdal.TipiPuntiAddebiti);
                        rsl.ListaPuntiAddebito.Add(pdal);
                    }
                    // A room is returned only if at least one typed charge point survived the
                    // filter. For example, a room whose two charge points both have a null type is
                    // left out entirely.
                    if (rsl.ListaPuntiAddebito.Count() != 0) lst.Add(rsl);
                }
            }
            return lst;
        }

        /// <summary>
        /// Returns all charge point types with no sorting, so they come back in whatever order the
        /// database yields.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<Model.Tipipuntiaddebito> CaricaTipipuntiaddebito()
        {
            System.Collections.ObjectModel.ObservableCollection<Model.Tipipuntiaddebito> rit = new System.Collections.ObjectModel.ObservableCollection<Model.Tipipuntiaddebito>();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.tipipuntiaddebito tip in ctx.tipipuntiaddebito)
                {
                    Model.Tipipuntiaddebito tipl = new Model.Tipipuntiaddebito();
                    Libreria.GestioneDB.CopiaProprieta(tip, tipl);
                    rit.Add(tipl);
                }
            }
            return rit;
        }

        /// <summary>
        /// Clears a typed charge point's position by setting both coordinates to null, which keeps
        /// the record; a free label is instead removed from the parameter table by bridator Id.
        /// </summary>
        internal void CancellaPosizione(Model.Puntiaddebito pda)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // A non-null type marks a real charge point row, and the null case is handled as a
                // free label.
                if (pda.TipiPuntiAddebiti != null) {
                    Libreria.Model.puntiaddebito pdal = ctx.puntiaddebito.FirstOrDefault(x => x.Id == pda.Id);
                    // If no row has this Id, nothing is changed and SaveChanges is not called.
                    if (pdal != null)
                    {
                        pdal.PosizioneOrizzontale = null;
                        pdal.PosizioneVerticale = null;
                        ctx.SaveChanges();
                    }
                }
                else
                {
                    Libreria.TabellaParametri.CancellaTabella(pda.Id);
                }
            }
        }

        /// <summary>
        /// Saves an item's new position. For a typed charge point, the existing row gets the passed
        /// position and orientation. For a free label, only the position is written, and a label
        /// with Id 0 is first created from the passed object.
        /// </summary>
        internal void AggiornaPosizione(Model.Puntiaddebito pda)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                if (pda.TipiPuntiAddebiti != null)
                {
                    // Only an existing row is updated, and a missing Id leaves the database
                    // unchanged.
                    Libreria.Model.puntiaddebito pdal = ctx.puntiaddebito.FirstOrDefault(x => x.Id == pda.Id);
                    if (pdal != null)
                    {
                        pdal.PosizioneOrizzontale = pda.PosizioneOrizzontale;
                        pdal.PosizioneVerticale = pda.PosizioneVerticale;
                        pdal.Orientamento = pda.Orientamento;
                        ctx.SaveChanges();
                    }
                }
                else
                {
                    // An element with no type is a free label kept in the "OBJTBL" parameter table
                    // rather than in the charge point table, so bridator rows are reached only through
                    // TabellaParametri.
                    Model.OggettiTableau ot = null;
                    // A nonzero Id names a label that is already stored; only bridator position is
                    // changed, and bridator text and style come from the stored entry, not from the
                    // passed object.
                    if (pda.Id != 0) ot = Libreria.TabellaParametri.LetturaTabella("OBJTBL", new Model.OggettiTableau()).FirstOrDefault(x => x.Id == pda.Id);
                    else
                    {
                        // An Id of 0 means the label is not stored yet, so its text, font, style
                        // flags, rotation, colour and room all come from the passed object.
                        ot = new Model.OggettiTableau();
                        ot.Descrizione = pda.Descrizione;
                        ot.Font = pda.Font;
                        ot.DimensioneFont = pda.DimensioneFont;
                        ot.swGrassetto = pda.swGrassetto;
                        ot.swCorsivo = pda.swCorsivo;
                        ot.swSottolineato = pda.swSottolineato;
                        ot.Rotazione = pda.Rotazione;
                        ot.Colore = pda.Colore;
                        ot.IdRisorse = pda.IdRisorse;
                    }
                    ot.PosizioneOrizzontale = pda.PosizioneOrizzontale;
                    ot.PosizioneVerticale = pda.PosizioneVerticale;
                    // The same call writes both a new label and a changed one; the only difference
                    // is whether ot came from the stored table or was built just above.
                    Libreria.TabellaParametri.AggiornaTabella(ot, "OBJTBL");
                    // The label's Id is copied back to the caller's object. If the save gave ot a
                    // nonzero Id, a later call for the same object reads the stored entry instead
                    // of creating another one.
                    pda.Id = ot.Id;
                }
            }
        }

    }
}
