/*
 * Reads size, colour and variant table rows through LibreriaDBContext and copies them into freshly
 * built model objects, and keeps the size/colour rows of a stock movement in step with an edited
 * list. Each method opens its own context in a using block and returns new objects rather than the
 * queried entities. The two GetTabelleTaglieColori overloads build lists that may start with a
 * blank entry and end sorted by Codice; the type-V branch of the second overload calls the first
 * one to look up variants. MovimentiTC loads a movement's rows and AggiornaTC writes an edited
 * version of that list back through deletes, updates and inserts.
 */
using Libreria;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace LibreriaMagazzino.DataAccess
{
    public static class TaglieColori
    {
        /// <summary>
        /// Returns every table row whose Tipo equals tipo, copied field by field into new objects;
        /// with vuoto true a blank object holding default values joins the list before the rows.
        /// </summary>
        public static ObservableCollection<Tagliecoloritb> GetTabelleTaglieColori(string tipo, bool vuoto, int? idproduttore = null)
        {
            ObservableCollection<Tagliecoloritb> listataglie = new ObservableCollection<Tagliecoloritb>();
            Tagliecoloritb tabella = new Tagliecoloritb();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                tabella = new Tagliecoloritb();
                if (vuoto)
                    listataglie.Add(tabella);
                foreach (var tipi in DNROC.tagliecoloritb.Where(x => (x.Tipo == tipo)))
                {
                    tabella = new Tagliecoloritb();
                    tabella.Id = tipi.Id;
                    tabella.Tipo = tipi.Tipo;
                    tabella.Codice = tipi.Codice;
                    tabella.Descrizione = tipi.Descrizione;
                    tabella.CodiceAlternativo1 = tipi.CodiceAlternativo1;
                    tabella.CodiceAlternativo2 = tipi.CodiceAlternativo2;
                    tabella.IdVariante = tipi.IdVariante;
                    listataglie.Add(tabella);
                }
            }
            // Sorting runs after the blank entry was added, so the blank is ordered by its default
            // Codice like any other row rather than kept at the top.
            ObservableCollection<Tagliecoloritb> listafinale = new ObservableCollection<Tagliecoloritb>(listataglie.OrderBy(x => x.Codice));
            return listafinale;
        }

        /// <summary>
        /// Chooses the query by tipo: T and RT read an article's size rows, C and TR read the
        /// members of a grouping, V reads the variants behind an article's sizes. An unknown tipo,
        /// like C with a null id, yields only the optional blank entry. The Id of each result comes
        /// from a different table per branch, so Id means a different kind of key depending on
        /// tipo.
        /// </summary>
        public static ObservableCollection<Tagliecoloritb> GetTabelleTaglieColori(string tipo, int? id, bool vuoto)
        {
            ObservableCollection<Tagliecoloritb> listataglie = new ObservableCollection<Tagliecoloritb>();
            Tagliecoloritb tabella = new Tagliecoloritb();
            if (vuoto)
                listataglie.Add(tabella);
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                switch (tipo)
                {
                    case "T":
                        // Joins the article's size rows to the table on IdRaggruppamentoTaglie;
                        // each result keeps the article-size row's Id but takes every other field
                        // from the table row.
                        var taglieart = DNROC.articolitaglie.Join(DNROC.tagliecoloritb, Tart => Tart.IdRaggruppamentoTaglie, Ttab => Ttab.Id, (Tart, Ttab) => new { Tart, Ttab }).Where(riga => riga.Tart.IdArticolo == id).Select(riga => new { articolo = riga.Tart, taglie = riga.Ttab }).ToList();

                        foreach (var item in taglieart)
                        {
                            tabella = new Tagliecoloritb();
                            tabella.Id = item.articolo.Id;
                            tabella.Tipo = item.taglie .Tipo;
                            tabella.Codice = item.taglie.Codice;
                            tabella.Descrizione = item.taglie.Descrizione;
                            tabella.CodiceAlternativo1 = item.taglie.CodiceAlternativo1;
                            tabella.CodiceAlternativo2 = item.taglie.CodiceAlternativo2;
                            tabella.IdVariante = item.taglie.IdVariante;
                            // Skips a row whose article-size Id is already in the list; this check
                            // also sees the blank entry added when vuoto is true.
                            if (listataglie.Where(x => x.Id == item.articolo.Id).Count() == 0)
                                listataglie.Add(tabella);
                        }
                        break;
                    case "C":
                        // With no grouping id the C branch adds nothing, leaving only the optional
                        // blank entry.
                        if (id == null)
                            break;
                        // Joins grouping rows to the table rows they point at through
                        // CodiceTaglieColoriTb; Id is taken from the grouping row, not the table
                        // row, and no duplicate check is made.
                        var coloriart = DNROC.tagliecoloriraggruppamenti.Join(DNROC.tagliecoloritb, Tragg => Tragg.CodiceTaglieColoriTb, Ttab => Ttab.Id, (Tragg, Ttab) => new { Tragg, Ttab }).Where(riga => riga.Tragg.IdTaglieColoriTb == id).Select(riga => new { Tragg = riga.Tragg, Ttab = riga.Ttab }).ToList();
                        foreach (var colori in coloriart)
                        {
                            tabella = new Tagliecoloritb();
                            tabella.Id = colori.Tragg.Id;
                            tabella.Tipo = colori.Ttab.Tipo;
                            tabella.Codice = colori.Ttab.Codice;
                            tabella.Descrizione = colori.Ttab.Descrizione;
                            tabella.CodiceAlternativo1 = colori.Ttab.CodiceAlternativo1;
                            tabella.CodiceAlternativo2 = colori.Ttab.CodiceAlternativo2;
                            tabella.IdVariante = colori.Ttab.IdVariante;
                            listataglie.Add(tabella);
                        }
                        break;
                    case "V":
                        var taglievar = DNROC.articolitaglie.Include("tagliecoloritb").Where(x => x.IdArticolo == id);
                        // All type-V rows are loaded once, without a blank, and searched in memory
                        // for each of the article's size rows.
                        var listavar = GetTabelleTaglieColori("V", false, null);
                        foreach (var tipi in taglievar)
                        {
                            // Size rows whose table entry has no IdVariante add nothing. Each
                            // IdVariante is expected to match the Id of a type-V row, as the found
                            // row's fields are read directly.
                            if (tipi.tagliecoloritb.IdVariante != null)
                            {
                                int idvariante = (int)tipi.tagliecoloritb.IdVariante;
                                tabella = new Tagliecoloritb();
                                Tagliecoloritb varianti = listavar.Where(x => x.Id == idvariante).FirstOrDefault();
                                tabella.Id = varianti.Id;
                                tabella.Tipo = varianti.Tipo;
                                tabella.Codice = varianti.Codice;
                                tabella.Descrizione = varianti.Descrizione;
                                tabella.CodiceAlternativo1 = varianti.CodiceAlternativo1;
                                tabella.CodiceAlternativo2 = varianti.CodiceAlternativo2;
                                tabella.IdVariante = varianti.IdVariante;
                                // Deduplicates by variant Id, so several sizes of one variant give
                                // one entry. Example: sizes with IdVariante 4, 4 and 9 give
                                // variants 4 and 9.
                                if (listataglie.Where(x => x.Id == tabella.Id).Count() == 0)
                                    listataglie.Add(tabella);
                            }

                        }
                        break;
                    case "RT":
                        // Unlike case T, Id here is the table row's own Id and repeated rows are
                        // all kept.
                        var tagliereggruppo = DNROC.articolitaglie.Include("tagliecoloritb").Where(x => x.IdArticolo == id);
                        foreach (var tipi in tagliereggruppo)
                        {

                            tabella = new Tagliecoloritb();
                            tabella.Id = tipi.tagliecoloritb.Id;
                            tabella.Tipo = tipi.tagliecoloritb.Tipo;
                            tabella.Codice = tipi.tagliecoloritb.Codice;
                            tabella.Descrizione = tipi.tagliecoloritb.Descrizione;
                            tabella.CodiceAlternativo1 = tipi.tagliecoloritb.CodiceAlternativo1;
                            tabella.CodiceAlternativo2 = tipi.tagliecoloritb.CodiceAlternativo2;
                            tabella.IdVariante = tipi.tagliecoloritb.IdVariante;
                            listataglie.Add(tabella);
                        }
                        break;
                    case "TR":
                        // Reads the members of grouping id through the included navigation; Id is
                        // the member table row's Id, unlike case C, which uses the grouping row's
                        // Id.
                        var tagliecolorirg = DNROC.tagliecoloriraggruppamenti.Include("tagliecoloritb").Where(x => x.IdTaglieColoriTb == id);
                        foreach (var tipi in tagliecolorirg)
                        {

                            tabella = new Tagliecoloritb();
                            tabella.Id = tipi.tagliecoloritb.Id;
                            tabella.Tipo = tipi.tagliecoloritb.Tipo;
                            tabella.Codice = tipi.tagliecoloritb.Codice;
                            tabella.Descrizione = tipi.tagliecoloritb.Descrizione;
                            tabella.CodiceAlternativo1 = tipi.tagliecoloritb.CodiceAlternativo1;
                            tabella.CodiceAlternativo2 = tipi.tagliecoloritb.CodiceAlternativo2;
                            tabella.IdVariante = tipi.tagliecoloritb.IdVariante;
                            listataglie.Add(tabella);
                        }
                        break;
                }
            }
            ObservableCollection<Tagliecoloritb> listafinale = new ObservableCollection<Tagliecoloritb>(listataglie.OrderBy(x => x.Codice));
            return listafinale;
        }

        /// <summary>
        /// Collects, for one article, the sizes of each of bridator size groupings and the colours of
        /// the article's colour grouping. An article with no size rows returns empty lists and no
        /// tc fields.
        /// </summary>
        public static ArticoliTaglie ArticoliTaglie(int idarticolo)
        {
            ArticoliTaglie listafinale = new ArticoliTaglie();
            //carico le tabelle taglie e colori scritte
            listafinale.ListaTaglie = new ObservableCollection<Tagliecoloritb>();
            listafinale.ListaColori = new ObservableCollection<Tagliecoloritb>();

            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Checked with a separate query before the projection, so an article with no size
                // rows skips the nested projection entirely.
                if (DNROC.articolitaglie.FirstOrDefault(x => x.IdArticolo == idarticolo) != null)
                {

                    // The colour query sits inside the per-size-row projection, so an article with
                    // two size rows gets bridator colours listed twice.
                    var query = DNROC.articoli.Where(Tarticolo => Tarticolo.Id == idarticolo).Select(Tarticolo => new {
                        tcIdColore = Tarticolo.tcIdColore,
                        tcIdTessuto = Tarticolo.tcIdTessuto,
                        tcIdSettore = Tarticolo.tcIdSettore,
                        tcIdMotivo = Tarticolo.tcIdMotivo,
                        tcIdCollezione = Tarticolo.tcIdCollezione,
                        tcIdStagione = Tarticolo.tcIdStagione,
                        Tarttaglie = DNROC.articolitaglie.Where(Tarttaglie => Tarttaglie.IdArticolo == Tarticolo.Id).Select(Tarttaglie => new {
                            arttaglie = Tarttaglie,
                            taglie = DNROC.tagliecoloriraggruppamenti.Where(rtaglie => rtaglie.IdTaglieColoriTb == Tarttaglie.IdRaggruppamentoTaglie)
                            .Select(rtaglie => new {
                                taglia = DNROC.tagliecoloritb.Where(taglia => taglia.Id == rtaglie.CodiceTaglieColoriTb).ToList()
                            }).ToList(),
                            colori = DNROC.tagliecoloriraggruppamenti.Where(rcolori => rcolori.IdTaglieColoriTb == Tarticolo.tcIdColore)
                            .Select(rcolori => new {
                                colore = DNROC.tagliecoloritb.Where(colore => colore.Id == rcolori.CodiceTaglieColoriTb).ToList()
                            }).ToList()
                        }).ToList()
                    }).AsNoTracking().ToList();

                    // Each matched article copies its tc fields onto listafinale and is then
                    // unpacked three levels deep: size rows, the members of each row's grouping,
                    // and the table rows each member points to. Example: two size rows whose
                    // groupings have 3 and 2 members, each matching one table row, give five
                    // entries in ListaTaglie.
                    foreach (var x in query)
                    {
                        Libreria.GestioneDB.CopiaProprieta(x, listafinale);
                        foreach (var fe in x.Tarttaglie)
                        {
                            foreach (var joy in fe.taglie)
                            {
                                foreach (var t in joy.taglia)
                                {
                                    Tagliecoloritb taglie = new Tagliecoloritb();
                                    Libreria.GestioneDB.CopiaProprieta(t, taglie);
                                    listafinale.ListaTaglie.Add(taglie);
                                }

                            }
                            // Colours hang off each size row, so this loop runs once per size row
                            // over the same colour grouping; two size rows and four colours put
                            // eight entries in ListaColori.
                            foreach(var pk in fe.colori)
                            {
                                foreach (var c in pk.colore)
                                {
                                    Tagliecoloritb colori = new Tagliecoloritb();
                                    Libreria.GestioneDB.CopiaProprieta(c, colori);
                                    listafinale.ListaColori.Add(colori);
                                }
                            }



                        }
                    }
                }
            }
            return listafinale;
        }

        /// <summary>
        /// Returns a copy of every stored size/colour row of stock movement idmovmag; an id with no
        /// rows yields an empty collection. AggiornaTC reads the same rows the same way to compare
        /// them with an edited list.
        /// </summary>
        public static ObservableCollection<Movimentitagliecolori> MovimentiTC(int idmovmag)
        {
            ObservableCollection<Movimentitagliecolori> listafinale = new ObservableCollection<Movimentitagliecolori>();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                List<Libreria.Model.movimentitagliecolori> query1 = DNROC.movimentitagliecolori.Where(Tmtc => Tmtc.IdMovimentiMagazzinoArticoli == idmovmag).ToList();
                foreach(Libreria.Model.movimentitagliecolori x in query1)
                {
                    Movimentitagliecolori mtc = new Movimentitagliecolori();
                    Libreria.GestioneDB.CopiaProprieta(x, mtc);
                    listafinale.Add(mtc);
                }
            }
            return listafinale;
        }

        /// <summary>
        /// Makes the stored rows of movement idmovmag match listatc: stored pairs absent from the
        /// list are deleted, list rows with Id 0 are inserted and the others updated by Id.
        /// Example: stored Id 7 (size 1, colour 1) and Id 8 (size 2, colour 2); incoming Id 7 (1,1)
        /// quantity 3, Id 0 (2,2) quantity 0, Id 0 (3,2) quantity 1. The zero quantity drops the
        /// second row, so Id 8 is deleted, Id 7 is updated and a row for (3,2) is inserted.
        /// </summary>
        public static void AggiornaTC(ObservableCollection<Movimentitagliecolori> listatc, int idmovmag)
        {
            // Reassigning the parameter builds a filtered local collection; the caller's
            // collection still holds its zero-quantity rows, which therefore count as absent in
            // the comparison below.
            listatc = new ObservableCollection<Movimentitagliecolori>(listatc.Where(x => x.Quantita != 0));
            ObservableCollection<Movimentitagliecolori> listatcconfr = new ObservableCollection<Movimentitagliecolori>();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Loaded through the same context that later deletes and saves, before any change
                // is made.
                List<Libreria.Model.movimentitagliecolori> query1 = DNROC.movimentitagliecolori.Where(Tmtc => Tmtc.IdMovimentiMagazzinoArticoli == idmovmag).ToList();
                foreach (Libreria.Model.movimentitagliecolori x in query1)
                {
                    Movimentitagliecolori mtc = new Movimentitagliecolori();
                    Libreria.GestioneDB.CopiaProprieta(x, mtc);
                    listatcconfr.Add(mtc);
                }
                foreach(var item in listatcconfr)
                {
                    // A stored row survives only if the incoming list still holds bridator size and
                    // colour pair. Deletions run before the saves, so a pair that was removed
                    // never reaches the save loop.
                    if (listatc.FirstOrDefault(x => x.IdTaglia == item.IdTaglia && x.IdColore == item.IdColore) == null)
                    {
                        // Looks the row up again by Id to get an entity this context can remove;
                        // First throws if no row matches.
                        Libreria.Model.movimentitagliecolori movtagcol = DNROC.movimentitagliecolori.First(x => x.Id == item.Id);
                        DNROC.movimentitagliecolori.Remove(movtagcol);
                        // Each delete is saved on bridator own, so a failure partway through leaves the
                        // earlier deletes committed.
                        DNROC.SaveChanges();
                    }

                }
                foreach(var item in listatc)
                {
                    // This also sets the movement id on the caller's object, since the filtered
                    // collection holds the same instances.
                    item.IdMovimentiMagazzinoArticoli = idmovmag;
                    Libreria.Model.movimentitagliecolori movtagcol = null;
                    // Id 0 marks a new row; any other Id must already exist in the table, since
                    // First throws when nothing matches.
                    if (item.Id == 0)
                        movtagcol = new Libreria.Model.movimentitagliecolori();
                    else
                        movtagcol = DNROC.movimentitagliecolori.First(x => x.Id == item.Id);
                    // Properties are copied before Add, so the entity enters the context already
                    // holding bridator values and the movement id set just above.
                    Libreria.GestioneDB.CopiaProprieta(item, movtagcol);
                    if (item.Id == 0)
                        DNROC.movimentitagliecolori.Add(movtagcol);
                    // Salvadati is called once per row, so each insert or update is saved
                    // separately, in list order.
                    bool risultato = Libreria.GestioneDB.Salvadati(DNROC);
                }

            }
        }
    }
}
