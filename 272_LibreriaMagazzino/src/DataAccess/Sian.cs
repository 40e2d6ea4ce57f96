/*
 * Reads, saves and deletes rows of the tabellesian table through LibreriaFilesContext, copying
 * each row to or from a Tabellesian model with GestioneDB.CopiaProprieta. It also reads two flags
 * of a lot's first movement through LibreriaDBContext. For tipo "01" rows with a non-empty
 * CampiFacoltativi, both readers parse that text into Opzioni: entries split on '/', each entry
 * split on '+' into a first side and an optional alternative, and each side split on ':' into a
 * name and its fields. Every method opens and disposes its own context, so calls share no state.
 */
#nullable disable

using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using System.Windows;

namespace LibreriaMagazzino.DataAccess
{
    public static class Sian
    {
        #region Tabellesian
        /// <summary>
        /// Resituisce tabella sian GA e DB
        /// </summary>
        public static ObservableCollection<Tabellesian> GetTabellesian(string tipo, bool vuoto)
        {
            // Items are collected here first and copied into a new collection sorted by Codice on
            // return.
            ObservableCollection<Tabellesian> recordset = new ObservableCollection<Tabellesian>();
            using (var ctx = new LibreriaFilesContext())
            {
                var nuovo = new Tabellesian();
                // The blank item goes through the final OrderBy like the rest, so its place
                // depends on its default Codice.
                if (vuoto)
                    recordset.Add(nuovo);
                var lst = from Tacc in ctx.tabellesian where Tacc.Tipo == tipo select new { sian = Tacc };
                foreach (var p in lst)
                {
                    nuovo = new Tabellesian();
                    GestioneDB.CopiaProprieta(p.sian, nuovo);
                    // Only tipo "01" gets a ListaOpzioni; other rows, and "01" rows with empty
                    // CampiFacoltativi, leave it unset.
                    if (tipo == "01" && !String.IsNullOrEmpty(nuovo.CampiFacoltativi))     // sviluppo 2023
                    {
                        nuovo.ListaOpzioni = new ObservableCollection<Opzioni>();
                        // For example "A:x+B:y/C" gives two Opzioni: A with fields x and
                        // alternative B with fields y, then C with only PrimaOpzione set.
                        var campofacoltativo = nuovo.CampiFacoltativi.Split('/');
                        if (campofacoltativo != null && campofacoltativo.Count() > 0)
                            foreach (string cm in campofacoltativo)
                            {
                                var App = cm.Split('+');             // dbo.Biologico_DSCRVA:DBIO+StateID:BIO
                                var opzioni = App[0];
                                var opz1 = opzioni.Split(':');
                                var newopz = new Opzioni();
                                newopz.PrimaOpzione = opz1[0];
                                // A side written without ':' keeps only bridator name and leaves the
                                // fields property unset. Any text after a second ':' is dropped.
                                if (opz1.Count() == 2 && opz1[1] != null)
                                    newopz.CampiOpzione = opz1[1];
                                // An entry with two or more '+' signs splits into three or more
                                // parts, so its alternative side is not read at all.
                                if (App != null && App.Count() == 2)
                                {
                                    opzioni = App[1];
                                    var op22 = opzioni.Split(':');
                                    newopz.Alternativa = op22[0];
                                    if (op22.Count() == 2 && op22[1] != null)
                                        newopz.CampiAlternativa = op22[1];
                                }
                                nuovo.ListaOpzioni.Add(newopz);
                            }
                    }
                    recordset.Add(nuovo);
                }
            }
            // Sorting the copy keeps the optional blank item and the read rows in one Codice
            // order.
            return new ObservableCollection<Tabellesian>(recordset.OrderBy(x=>x.Codice));
        }



        /// <summary>
        /// Returns the first row matching tipo and codice, parsed like GetTabellesian, or a new
        /// empty Tabellesian when none matches, so the result is never null.
        /// </summary>
        public static Tabellesian GetTabellasian(string tipo, string codice)
        {
            var recitem = new Tabellesian();
            using (var ctx = new LibreriaFilesContext())
            {
                var lst = from Tacc in ctx.tabellesian where Tacc.Tipo == tipo && Tacc.Codice == codice select new { sian = Tacc };
                foreach (var p in lst)
                {
                    recitem = new Tabellesian();
                    GestioneDB.CopiaProprieta(p.sian, recitem);
                    if (tipo == "01"  && !String.IsNullOrEmpty(recitem.CampiFacoltativi))     // sviluppo 2023
                    {
                        recitem.ListaOpzioni = new ObservableCollection<Opzioni>();
                        var campofacoltativo = recitem.CampiFacoltativi.Split('/');
                        if (campofacoltativo != null && campofacoltativo.Count() > 0)
                            foreach (string cm in campofacoltativo)
                            {
                                var App = cm.Split('+');             // dbo.Biologico_DSCRVA:DBIO+StateID:BIO
                                var opzioni = App[0];
                                var opz1 = opzioni.Split(':');
                                var newopz = new Opzioni();
                                newopz.PrimaOpzione = opz1[0];
                                if (opz1.Count() == 2 && opz1[1]!=null)
                                    newopz.CampiOpzione = opz1[1];
                                if (App!=null && App.Count() == 2)
                                {
                                    opzioni = App[1];
                                    var op22 = opzioni.Split(':');
                                    newopz.Alternativa = op22[0];
                                    if (op22.Count() == 2 && op22[1] != null)
                                        newopz.CampiAlternativa = op22[1];
                                }
                                recitem.ListaOpzioni.Add(newopz);
                            }
                    }

                    // Only the first row is kept; the query has no ordering, so with duplicate
                    // tipo and codice the row kept is not fixed.
                    break;
                }
            }
            return recitem;
        }

        /// <summary>
        /// An Id of 0 means insert; any other Id loads the stored row with First, which throws if
        /// that Id is missing.
        /// </summary>
        public static void AggiornaTabellesian(Tabellesian recitem)
        {
            using (var ctx = new LibreriaFilesContext())
            {
                tabellesian dbrec = new tabellesian();
                if (recitem.Id != 0)
                    dbrec = ctx.tabellesian.First(x => x.Id == recitem.Id);
                // Copies the model's properties onto the entity, whether it is new or already
                // tracked.
                GestioneDB.CopiaProprieta(recitem, dbrec);
                if (recitem.Id == 0)
                {
                    ctx.tabellesian.Add(dbrec);
                }
                // Whether the save worked comes from GestioneDB.Salvadati; the Id is only copied
                // back when it reports success.
                bool Ritorno = GestioneDB.Salvadati(ctx);
                if (Ritorno)
                {
                    // If the entity still has Id 0 after a successful save, it is removed and
                    // added again, with SaveChanges after each step, before its Id is read.
                    if (dbrec.Id == 0)
                    {
                        ctx.tabellesian.Remove(dbrec);
                        ctx.SaveChanges();
                        ctx.tabellesian.Add(dbrec);
                        ctx.SaveChanges();
                    }
                    // Writes the database Id back to the caller's model, so a later call with the
                    // same model updates rather than inserts.
                    recitem.Id = dbrec.Id;
                }
            }
        }



        /// <summary>
        /// Deletes every tabellesian row of the given tipo; an unknown tipo deletes nothing but
        /// still calls SaveChanges.
        /// </summary>
        public static void CancellaTabellesian(string tipo)
        {

            using (var ctx = new LibreriaFilesContext())
            {
            // sviluppo 2023
            var lst = from item in ctx.tabellesian where item.Tipo == tipo select new { item.Id };
            // ToList reads all Ids before any row is loaded or removed, so the query is no longer
            // being enumerated during the loop.
            foreach (var item in lst.ToList())
            {
                if (item.Id != 0)
                {
                    // Each row is loaded by Id so the context tracks it; all removals are
                    // committed together by the single SaveChanges below.
                    var old = ctx.tabellesian.First(x => x.Id == item.Id);
                    ctx.tabellesian.Remove(old);
                }
            }
            ctx.SaveChanges();
            }
        }
        #endregion
        #region Altri


        /// <summary>
        /// Legge il movimento articolo del lotto
        /// </summary>
        public static bool? SianFreddo(string lotto)// sviluppo 2023
        {
            // Both flags start as null and stay null when no row matches or a column is DBNull.
            bool? freddo = null;
            bool? freddofine = null;
            // Selects the earliest movement of the lot, ordered by DataDocumento and then
            // movimentimagazzino.Id, counting only documents with GestioneLotti '+'.
            string sWhere = string.Format("select top 1 movimentimagazzinoarticoli.sianEstrattoFreddo, movimentimagazzinoarticoli.sianEstrattoFreddoFine from movimentazionearticoli ");
            sWhere += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            sWhere += "inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            sWhere += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            sWhere += "where Lotto=@lotto   and documentimagazzino.GestioneLotti='+' ";
            sWhere += "order by DataDocumento, movimentimagazzino.Id ";
            using (var ctxDB = new LibreriaDBContext())
            {
                using (var cmd = ctxDB.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sWhere;
                    // The lot is passed as a parameter, not spliced into the SQL text.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@lotto", lotto, System.Data.DbType.String));
                    ctxDB.Database.OpenConnection();
                    // The timeout is in seconds, so the query may run up to ten minutes.
                    cmd.CommandTimeout = 600;
                    using (var reader = cmd.ExecuteReader())
                    {

                        if (reader.HasRows)
                        {
                            // Only the first row is read; the query's top 1 already limits it to
                            // one.
                            reader.Read();

                            if (reader["sianEstrattoFreddo"] != DBNull.Value)
                                freddo = (bool)reader["sianEstrattoFreddo"];
                            if (reader["sianEstrattoFreddoFine"] != DBNull.Value)
                                freddofine = (bool)reader["sianEstrattoFreddoFine"];
                        }
                        reader.Close();
                    }
                }
            }
            // The result is true only when both flags are true; every other mix, including false
            // values, becomes null, so the method never returns false.
            if (freddo == true && freddofine == true)
                freddo = true;
            else
                freddo = null;

            return freddo;
        }
    }

    #endregion
}
