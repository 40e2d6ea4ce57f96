/*
 * Works out how much of each line of a warehouse movement has already been fulfilled and reports
 * it as a movement status, a list of lines still open, or a yes/no for a single line. A line
 * counts as fulfilled by every other line whose IdEvasione holds its Id, and only when that other
 * line's IdDocumentoMagazzino matches the IdDocumentiMagazzino of its own movement. Each method
 * opens its own LibreriaDBContext and needs no shared state or call order. Raw SQL commands run on
 * the context's connection, opened with OpenConnection and closed when the context is disposed.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace LibreriaMagazzino
{
    public static class PreventiviOrdini
    {
        /// <summary>
        /// Metodo calcolo stato di un documento in data odierna
        /// se tutto evaso T totalmente evaso
        /// se parziale P parzialmente evaso
        /// se vuoto niente evaso 
        /// </summary>
        public static string CalcoloStato(int iddocumento)
        {

            // Stays null unless a line is partly fulfilled or the "T" rule below applies.
            string risultato = null;
            bool tuttoEvaso = true;

            // For each article line with a quantity, the subquery sums the quantities that fulfil
            // it. With no fulfilling rows the sum is NULL, which is why the reader checks for
            // DBNull.
            string sql = $"select ordine.QuantitaImputata, ";
            sql += "(select sum(isnull(evasi.QuantitaImputata,0)) from movimentimagazzinoarticoli as evasi ";
            sql += "inner join movimentimagazzino on movimentimagazzino.id = evasi.IdMovimentoMagazzino ";
            sql += "where evasi.IdEvasione = ordine.Id and evasi.IdDocumentoMagazzino=movimentimagazzino.IdDocumentiMagazzino) as evaso  ";
            sql += "from movimentimagazzinoarticoli as ordine ";
            sql += "inner join movimentimagazzino on movimentimagazzino.id = ordine.IdMovimentoMagazzino ";
            sql += "where movimentimagazzino.id = @tmovmag and ordine.IdArticolo is not null and ordine.QuantitaImputata is not null and ordine.IdDocumentoMagazzino=movimentimagazzino.IdDocumentiMagazzino";

            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                using (DbCommand command = Contesto.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    // The parameter filters on the movement id, so iddocumento must be a
                    // movimentimagazzino Id.
                    command.Parameters.Add(Varie.ImpostaParametro("@tmovmag", iddocumento, DbType.Int32));

                    Contesto.Database.OpenConnection();

                    using (var dr = command.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            /* quantità imputata del movimento sorgente */
                            decimal quantita = (decimal)dr["QuantitaImputata"];
                            // Despite its name, this ends up holding the quantity still to fulfil
                            // once the fulfilled amount is subtracted.
                            decimal quantitaevasa = quantita;
                            decimal evaso = 0;

                            if (dr["evaso"] != DBNull.Value) evaso = (decimal)dr["evaso"];

                            /* calcolo quantita evasa */
                            quantitaevasa -= evaso;

                            // Example: ordered 10, fulfilled 4, so 6 remain and the status becomes
                            // "P". Once set, "P" is never overwritten, because tuttoEvaso is false
                            // from then on.
                            if (quantitaevasa != quantita && quantitaevasa > 0)
                            {
                                risultato = "P";
                                tuttoEvaso = false;
                            }

                            // A line with nothing fulfilled (10 ordered, 0 fulfilled) blocks "T".
                            // A fully fulfilled line (10 ordered, 10 fulfilled, 0 remaining)
                            // leaves tuttoEvaso unchanged.
                            if (quantitaevasa == quantita)
                                tuttoEvaso = false;

                        }
                    }
                }
            }

            // This is also reached when the query returns no rows.
            if (tuttoEvaso) risultato = "T";


            return risultato;
        }

        public static ObservableCollection<ArticoliEvadere> GetArticoliPrevenditiOrdini(int iddocumento)
        {
            ObservableCollection<ArticoliEvadere> item = new ObservableCollection<ArticoliEvadere>();
            LibreriaDBContext Contesto;

            using (Contesto = new LibreriaDBContext())
            {
                // First throws if no movement has this Id. Include loads the lines so the loop
                // below reads them from memory.
                var movimento = Contesto.movimentimagazzino
                .Include("movimentimagazzinoarticoli")
                .First(x => x.Id == iddocumento);

                // Only lines belonging to this movement and to bridator own document are listed.
                foreach (var itema in movimento.movimentimagazzinoarticoli.Where(x => x.IdMovimentoMagazzino == iddocumento && x.IdDocumentoMagazzino == movimento.IdDocumentiMagazzino))
                {
                    var quantita = itema.QuantitaImputata;

                    // Lines without an article keep their full quantity and are never reduced by
                    // fulfilling lines.
                    if (itema.IdArticolo.HasValue)
                    {
                        /* cerca quantità già evasa dal movimento origine */
                        foreach (var evasi in Contesto.movimentimagazzinoarticoli.Where(x => x.IdEvasione == itema.Id && x.IdDocumentoMagazzino == x.movimentimagazzino.IdDocumentiMagazzino))
                        {

                            // Example: ordered 10, fulfilled by lines of 3 and 7, leaving 0, so
                            // the line is not listed. With only the 3 fulfilled, 7 is offered for
                            // fulfilment.
                            quantita -= evasi.QuantitaImputata;
                        }
                    }

                    if (quantita != 0)
                    {
                        var art = new ArticoliEvadere();

                        // Copies the line's matching properties first, so the assignments that
                        // follow override the copied values.
                        GestioneDB.CopiaProprieta(itema, art);
                        art.QuantitaEvadere = quantita;

                        if (!itema.IdArticolo.IsNullOrZero())
                        {
                            Articoli articorsw = ArchiviProvider.GetArticolo((int)itema.IdArticolo);

                            // The producer is added to the description only when the article has
                            // one.
                            if (articorsw.IdProduttore.HasValue)
                                art.DescrizioneMovimento = articorsw.Codice.Trim() + " " + articorsw.Produttore.Trim() + " " + articorsw.Descrizione.Trim();
                            else
                                art.DescrizioneMovimento = articorsw.Codice.Trim() + " " + articorsw.Descrizione.Trim();
                        }
                        else
                        {
                            art.DescrizioneMovimento = itema.DescrizioneRigo;
                        }

                        // Starts at zero because nothing has been fulfilled yet in the new list.
                        art.QuantitaEvasa = 0;
                        item.Add(art);
                    }
                }

            }

            return item;
        }


        /// <summary>
        /// Returns true only for an article line whose fulfilling lines together cover its whole
        /// quantity. Lines without an article always give false.
        /// </summary>
        public static bool GetArticoloPrevenditiOrdini(int idmovmag)
        {
            bool y = false;
            movimentimagazzinoarticoli item;

            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                // First throws if no line has this Id.
                item = Contesto.movimentimagazzinoarticoli.First(x => x.Id == idmovmag);
                if (item.IdArticolo.HasValue)
                {
                    decimal? quantita = item.QuantitaImputata;

                    decimal? evaso = null;

                    string sql = "select sum(QuantitaImputata) as quantita from movimentimagazzinoarticoli ";
                    sql += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
                    sql += "where movimentimagazzinoarticoli.IdEvasione = @idmovmag and movimentimagazzinoarticoli.IdDocumentoMagazzino = movimentimagazzino.IdDocumentiMagazzino";

                    using (DbCommand command = Contesto.Database.GetDbConnection().CreateCommand())
                    {
                        command.CommandText = sql;
                        command.Parameters.Add(Varie.ImpostaParametro("@idmovmag", idmovmag, System.Data.DbType.Int32));

                        Contesto.Database.OpenConnection();

                        using (var dr = command.ExecuteReader())
                        {
                            // The SUM query returns a single row. It is NULL when nothing fulfils
                            // the line, and in that case evaso stays null.
                            if (dr.HasRows)
                            {
                                dr.Read();
                                if (dr["quantita"] != DBNull.Value) evaso = (decimal?)dr["quantita"];
                            }
                        }
                    }

                    /* calcolo quantita evasa */
                    quantita = quantita.SottraiValore(evaso);

                    // Example: 5 ordered, 5 fulfilled, giving 0 and therefore true. With 2
                    // fulfilled, 3 remain and the result is false.
                    if (quantita == 0)
                        y = true;
                }
            }

            return y;
        }

    }
}
