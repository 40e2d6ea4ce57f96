/*
 * Computes stock by expiry date, lot and serial number for items in warehouses. It does this by
 * running SQL Server batches, built as strings, over movimentazionearticoli and its joined
 * article-row, movement and document tables, then mapping the result rows into
 * EsistenzaMovimentazionearticoli models. The GestioneLotti sign of each document type decides the
 * direction of a quantity: '+' and 'C' add to stock and '-' removes it. The four list overloads
 * only build SQL text and pass it to one private method, which binds parameters, runs the batch
 * and filters rows by deposit. The swSaldoZero flag, set by BloccaScadenzaLottiMatricola and
 * cleared by SbloccaScadenzaLottiMatricola, removes lines of balanced groups from those lists.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace LibreriaMagazzino
{
    /// <summary>
    /// Holds no state of its own: every method creates and disposes its own LibreriaDBContext and
    /// connection. Calls therefore share only the database contents, such as the swSaldoZero flags
    /// written by the lock and unlock methods.
    /// </summary>
    public static class Lotti
    {
        /// <summary>
        /// Torna il valore dell'esistenza di scadenza-lotto-matricola
        /// Se i valori sono nulli non vengono presi in considerazione.
        /// </summary>
        /// <returns></returns>
        public static decimal GetEsistenzaScadenzaLottiMatricola(int idarticolo, int iddeposito, string lotto, DateTime datascadenza)
        {
            // Running balance built up row by row; an item with no matching rows in that deposit
            // yields 0.
            decimal nreturn = 0;
            //
            // Immagaziniamo la query.
            //
            string query = string.Empty;
            // Only the quantity and the document sign are read, and the sign comes from
            // documentimagazzino through the article row's IdDocumentoMagazzino. Unlike the list
            // queries, this sum does not look at swSaldoZero, so flagged lines still count.
            query += "select movimentazionearticoli.Quantita, documentimagazzino.GestioneLotti ";
            query += "from movimentazionearticoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            query += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            query += "where movimentimagazzinoarticoli.IdDeposito = @iddeposito and movimentimagazzinoarticoli.IdArticolo = @idarticolo ";
            // The "@lotto is null or" form makes the lot an optional filter: when the parameter
            // reaches SQL as null the clause is true for every row, otherwise only that exact lot
            // matches.
            query += "and (@lotto is null or movimentazionearticoli.Lotto = @lotto) ";
            // Same optional pattern for the expiry date; when a value is present the comparison is
            // an equality on the full datetime, so a stored time part must match too.
            query += "and (@datascadenza is null or movimentazionearticoli.DataScadenza = @datascadenza) ";
            //
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                using (var command = ldb.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = query;
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@lotto", lotto, System.Data.DbType.String));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@datascadenza", datascadenza, System.Data.DbType.DateTime));
                    // The connection is opened through the context so that ExecuteReader finds it
                    // open; disposing the context at the end of the using block releases it.
                    ldb.Database.OpenConnection();
                    // CommandTimeout is in seconds, so the batch may run for up to twenty minutes
                    // before the provider gives up.
                    command.CommandTimeout = 1200;
                    //
                    using (var dataReader = command.ExecuteReader())
                    {
                        while (dataReader.Read())
                        {
                            decimal quantita = 0;
                            string tipo = string.Empty;
                            //
                            if (dataReader["Quantita"] != DBNull.Value) quantita = (decimal)dataReader["Quantita"];
                            if (dataReader["GestioneLotti"] != DBNull.Value) tipo = (string)dataReader["GestioneLotti"];
                            // Worked case: rows of 10 with '+', 5 with 'C', 3 with '-' and 2 with
                            // any other sign give 10 + 5 - 3 = 12; the fourth row is ignored.
                            if (tipo == "+" || tipo == "C") nreturn += quantita;
                            if (tipo == "-") nreturn -= quantita;
                        }
                        dataReader.Close();
                    }
                }
            }
            return nreturn;
        }
        /// <summary>
        /// Torna una lista come GetEsistenzaScadenzaLottiMatricola(int idarticolo, int? iddeposito, int idmovmag, DateTime datafine),
        /// filtrata solo per articolo e per deposito se è diverso da null. NON si può filtrare per movmag.
        /// </summary>
        /// <returns></returns>
        public static ObservableCollection<EsistenzaMovimentazionearticoli> GetEsistenzaScadenzaLottiMatricola(int idarticolo, int? iddeposito)
        {
            // One-entry item list and an optional deposit list, built to match the private
            // worker's signature, which filters result rows against the deposit list.
            ObservableCollection<ArticoliGiacenze> listaarticoli = new ObservableCollection<ArticoliGiacenze>();
            ObservableCollection<DepositiGiacenze> listadepositi = new ObservableCollection<DepositiGiacenze>();
            //
            listaarticoli.Add(new ArticoliGiacenze() { Id = idarticolo });
            // The deposit list gets an entry only when iddeposito has a nonzero value; the same
            // IsNullOrZero test decides later whether @iddeposito is bound.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(iddeposito)) listadepositi.Add(new DepositiGiacenze() { Id = iddeposito.Value });
            //
            // Immagaziniamo la query.
            //
            string query = string.Format(string.Empty);
            // First stage (#appoggio4): one row per lot line of the item, carrying the lot
            // attributes, the article-row ids and totals, the grouping key and a unit price.
            query += "select DataScadenza, Lotto, Matricola, movimentazionearticoli.Quantita, movimentazionearticoli.Id as IdMovart, CodiceOriginePesca, CodiceModalitaPesca, ";
            query += "movimentimagazzinoarticoli.Id, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.IdDocumentoMagazzino, ";
            query += "movimentimagazzinoarticoli.TotaleImponibile, movimentimagazzinoarticoli.Quantita as Qta, movimentimagazzinoarticoli.IdMovimentoMagazzino as idtmovmag, ";
            // Gruppo is the key that later sums are grouped by: the expiry as dd-mm-yyyy (style
            // 105), lot, serial and origin code, each replaced by ';' when null, then the catch
            // method with '' for null, then the item id and the deposit id. Example: no expiry,
            // lot L1, no serial, no codes, item 7, deposit 3 gives ";L1;;73".
            query += "CAST(ISNULL(convert(varchar(10), DataScadenza, 105), ';') + ISNULL(Lotto, ';') + ISNULL(Matricola, ';') + ISNULL(CodiceOriginePesca, ';') +  ISNULL(CodiceModalitaPesca, '') as varchar(90)) + convert(varchar(10), movimentimagazzinoarticoli.IdArticolo) + convert(varchar(10), movimentimagazzinoarticoli.IdDeposito) as Gruppo, ";
            query += "(CASE ";
            // Unit price is TotaleImponibile divided by the row quantity, rounded to two decimals,
            // only when both are positive; otherwise 0. Example: 100.00 over 3 gives 33.33, and a
            // zero quantity gives 0 instead of a division error.
            query += "      WHEN movimentimagazzinoarticoli.Quantita is not null and movimentimagazzinoarticoli.Quantita > 0 and movimentimagazzinoarticoli.TotaleImponibile is not null and movimentimagazzinoarticoli.TotaleImponibile > 0 THEN cast(round((movimentimagazzinoarticoli.TotaleImponibile / movimentimagazzinoarticoli.Quantita),2) as decimal(10, 2)) ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as PrezzoAcquisto ";
            query += "into #appoggio4 ";
            query += "from movimentazionearticoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            // Rows whose article row has no deposit are always dropped, whatever @iddeposito
            // holds.
            query += "where (@iddeposito is null or movimentimagazzinoarticoli.IdDeposito = @iddeposito) and movimentimagazzinoarticoli.IdDeposito is not null ";
            query += "and movimentimagazzinoarticoli.IdArticolo = @idarticolo ";
            // Lines flagged by BloccaScadenzaLottiMatricola (swSaldoZero = 1) are skipped; null or
            // 0 means the line still counts.
            query += "and (movimentazionearticoli.swSaldoZero is null or movimentazionearticoli.swSaldoZero = 0) ";
            // Second stage (#appoggio3): joins the document type and splits each quantity into
            // Positivo for '+' or 'C' documents and Negativo for '-' documents; rows with any
            // other sign get 0 in both.
            query += "select #appoggio4.*, documentimagazzino.GestioneLotti, ";
            query += "(CASE ";
            query += "      WHEN(documentimagazzino.GestioneLotti = '+' OR documentimagazzino.GestioneLotti = 'C') THEN #appoggio4.Quantita  ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Positivo, ";
            query += "(CASE ";
            query += "      WHEN documentimagazzino.GestioneLotti = '-' THEN #appoggio4.Quantita ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Negativo ";
            query += "into #appoggio3 ";
            query += "from #appoggio4 ";
            query += "inner join documentimagazzino on documentimagazzino.id = #appoggio4.IdDocumentoMagazzino; ";
            // Third stage (#appoggio): adds the movement header data; DataCarico is the document
            // date only on load rows and DataScarico only on unload rows, so each row fills at
            // most one of them.
            query += "select #appoggio3.*, ";
            query += "movimentimagazzino.DataConsegnaMerce, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdClifor as IdClifor, ";
            query += "(CASE ";
            query += "      WHEN(GestioneLotti = '+' OR GestioneLotti = 'C') THEN DataDocumento ";
            query += "      ELSE CAST(null as datetime) ";
            query += "END)  as DataCarico, ";
            query += "(CASE ";
            query += "      WHEN GestioneLotti = '-' THEN DataDocumento ";
            query += "      ELSE CAST(null as datetime) ";
            query += "END)  as DataScarico ";
            query += "into #appoggio ";
            query += "from #appoggio3 ";
            query += "inner join movimentimagazzino on movimentimagazzino.Id = #appoggio3.idtmovmag; ";
            // The first update keeps the document number only on load rows, because just those
            // have DataCarico. The second update makes a load row's date the goods delivery date
            // whenever one is recorded.
            query += "update #appoggio set NumeroDocumento = null where DataCarico is null; ";
            query += "update #appoggio set DataCarico = DataConsegnaMerce where DataConsegnaMerce is not null and DataCarico is not null; ";
            // Per-group totals, with Saldo = Positivo - Negativo. Example: loads of 10 and 5 and
            // an unload of 3 in one group give Positivo 15, Negativo 3, Saldo 12.
            query += "select distinct sum(Positivo) as Positivo, sum(Negativo) as Negativo, sum(Positivo - Negativo) as Saldo, Gruppo into #appoggio1 from #appoggio group by Gruppo; ";
            // Final projection: one row per group, each extra column fetched by a correlated top 1
            // subquery. For columns that make up the Gruppo key every row of the group carries the
            // same text, so which row top 1 picks without an order does not change them.
            query += "select #appoggio1.Positivo, #appoggio1.Negativo, #appoggio1.Saldo , ";
            query += "(select top 1 IdArticolo from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as IdArticolo, ";
            query += "(select top 1 IdDeposito from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as IdDeposito, ";
            query += "(select top 1 deposito.Codice from #appoggio LEFT OUTER JOIN deposito on deposito.Id = #appoggio.IdDeposito where #appoggio.Gruppo = #appoggio1.Gruppo) as Deposito, ";
            // Most recent load date of the group; the unload date on the next line is chosen the
            // same way among '-' rows.
            query += "(select top 1 DataCarico from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as DataCarico, ";
            query += "(select top 1 DataScarico from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and GestioneLotti = '-' order by DataScarico desc) as DataScarico, ";
            query += "(select top 1 DataScadenza from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as DataScadenza, ";
            query += "(select top 1 Lotto from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as Lotto, ";
            query += "(select top 1 Matricola from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as Matricola, ";
            query += "(select top 1 CodiceOriginePesca from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as CodiceOriginePesca, ";
            query += "(select top 1 CodiceModalitaPesca from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as CodiceModalitaPesca, ";
            // Price, document number and supplier are each taken from the load row with the latest
            // DataCarico; when several load rows share that date, top 1 may take any of them.
            query += "(select top 1 PrezzoAcquisto from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as PrezzoAcquisto, ";
            query += "(select top 1 NumeroDocumento from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as NumeroDocumento, ";
            // Supplier name comes from anagrafica through clifor, both joined as outer joins, so a
            // movement without IdClifor gives a null Fornitore rather than dropping the group.
            query += "(select top 1 anagrafica.RagionprineVane from #appoggio  ";
            query += "LEFT OUTER JOIN clifor on clifor.Id = #appoggio.IdClifor ";
            query += "LEFT OUTER JOIN anagrafica on anagrafica.Id = clifor.idanagrafica ";
            query += "where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as Fornitore ";
            query += "from #appoggio1 ";
            //
            ObservableCollection<EsistenzaMovimentazionearticoli> listaescadenzelotti = GetEsistenzaScadenzaLottiMatricola(listaarticoli, listadepositi, query,idarticolo, iddeposito, 0, null);
            return listaescadenzelotti;
        }
        /// <summary>
        /// Torna una lista come GetEsistenzaScadenzaLottiMatricola(int idarticolo, int? iddeposito, int idmovmag, DateTime datafine),
        /// filtrata solo per articolo e per deposito se è diverso da null. ma escludendo il movmag (serve per i documenti di magazzino).
        /// </summary>
        /// <returns></returns>
        public static ObservableCollection<EsistenzaMovimentazionearticoli> GetEsistenzaScadenzaLottiMatricola(int idarticolo, int? iddeposito, int idmovmag)
        {
            // Same lists as the two-argument overload: a one-item article list and a deposit entry
            // only for a nonzero deposit id.
            ObservableCollection<ArticoliGiacenze> listaarticoli = new ObservableCollection<ArticoliGiacenze>();
            ObservableCollection<DepositiGiacenze> listadepositi = new ObservableCollection<DepositiGiacenze>();
            //
            listaarticoli.Add(new ArticoliGiacenze() { Id = idarticolo });
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(iddeposito)) listadepositi.Add(new DepositiGiacenze() { Id = iddeposito.Value });
            //
            // Immagaziniamo la query.
            //
            string query = string.Format(string.Empty);
            // Same staged batch as the two-argument overload, with two differences: one article
            // row is excluded in the first stage, and groups with a zero balance are dropped at
            // the end.
            query += "select DataScadenza, Lotto, Matricola, movimentazionearticoli.Quantita, movimentazionearticoli.Id as IdMovart, CodiceOriginePesca, CodiceModalitaPesca, ";
            query += "movimentimagazzinoarticoli.Id, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.IdDocumentoMagazzino, ";
            query += "movimentimagazzinoarticoli.TotaleImponibile, movimentimagazzinoarticoli.Quantita as Qta, movimentimagazzinoarticoli.IdMovimentoMagazzino as idtmovmag, ";
            query += "CAST(ISNULL(convert(varchar(10), DataScadenza, 105), ';') + ISNULL(Lotto, ';') + ISNULL(Matricola, ';') + ISNULL(CodiceOriginePesca, ';') +  ISNULL(CodiceModalitaPesca, '') as varchar(90)) + convert(varchar(10), movimentimagazzinoarticoli.IdArticolo) + convert(varchar(10), movimentimagazzinoarticoli.IdDeposito) as Gruppo, ";
            query += "(CASE ";
            query += "      WHEN movimentimagazzinoarticoli.Quantita is not null and movimentimagazzinoarticoli.Quantita > 0 and movimentimagazzinoarticoli.TotaleImponibile is not null and movimentimagazzinoarticoli.TotaleImponibile > 0 THEN cast(round((movimentimagazzinoarticoli.TotaleImponibile / movimentimagazzinoarticoli.Quantita),2) as decimal(10, 2)) ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as PrezzoAcquisto ";
            query += "into #appoggio4 ";
            query += "from movimentazionearticoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            query += "where (@iddeposito is null or movimentimagazzinoarticoli.IdDeposito = @iddeposito) and movimentimagazzinoarticoli.IdDeposito is not null ";
            query += "and movimentimagazzinoarticoli.IdArticolo = @idarticolo ";
            query += "and (movimentazionearticoli.swSaldoZero is null or movimentazionearticoli.swSaldoZero = 0) ";
            // The article row given in idmovmag is left out, so a document being edited is not
            // counted against bridator own stock.
            query += "and movimentazionearticoli.IdMovimentiMagazzinoArticoli <> @idmovmag; ";
            query += "select #appoggio4.*, documentimagazzino.GestioneLotti, ";
            query += "(CASE ";
            query += "      WHEN(documentimagazzino.GestioneLotti = '+' OR documentimagazzino.GestioneLotti = 'C') THEN #appoggio4.Quantita  ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Positivo, ";
            query += "(CASE ";
            query += "      WHEN documentimagazzino.GestioneLotti = '-' THEN #appoggio4.Quantita ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Negativo ";
            query += "into #appoggio3 ";
            query += "from #appoggio4 ";
            query += "inner join documentimagazzino on documentimagazzino.id = #appoggio4.IdDocumentoMagazzino; ";
            query += "select #appoggio3.*, ";
            query += "movimentimagazzino.DataConsegnaMerce, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdClifor as IdClifor, ";
            query += "(CASE ";
            query += "      WHEN(GestioneLotti = '+' OR GestioneLotti = 'C') THEN DataDocumento ";
            query += "      ELSE CAST(null as datetime) ";
            query += "END)  as DataCarico, ";
            query += "(CASE ";
            query += "      WHEN GestioneLotti = '-' THEN DataDocumento ";
            query += "      ELSE CAST(null as datetime) ";
            query += "END)  as DataScarico ";
            query += "into #appoggio ";
            query += "from #appoggio3 ";
            query += "inner join movimentimagazzino on movimentimagazzino.Id = #appoggio3.idtmovmag; ";
            query += "update #appoggio set NumeroDocumento = null where DataCarico is null; ";
            query += "update #appoggio set DataCarico = DataConsegnaMerce where DataConsegnaMerce is not null and DataCarico is not null; ";
            query += "select distinct sum(Positivo) as Positivo, sum(Negativo) as Negativo, sum(Positivo - Negativo) as Saldo, Gruppo into #appoggio1 from #appoggio group by Gruppo; ";
            query += "select #appoggio1.Positivo, #appoggio1.Negativo, #appoggio1.Saldo , ";
            query += "(select top 1 IdArticolo from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as IdArticolo, ";
            query += "(select top 1 IdDeposito from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as IdDeposito, ";
            query += "(select top 1 deposito.Codice from #appoggio LEFT OUTER JOIN deposito on deposito.Id = #appoggio.IdDeposito where #appoggio.Gruppo = #appoggio1.Gruppo) as Deposito, ";
            query += "(select top 1 DataCarico from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as DataCarico, ";
            query += "(select top 1 DataScarico from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and GestioneLotti = '-' order by DataScarico desc) as DataScarico, ";
            query += "(select top 1 DataScadenza from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as DataScadenza, ";
            query += "(select top 1 Lotto from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as Lotto, ";
            query += "(select top 1 Matricola from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as Matricola, ";
            query += "(select top 1 CodiceOriginePesca from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as CodiceOriginePesca, ";
            query += "(select top 1 CodiceModalitaPesca from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as CodiceModalitaPesca, ";
            query += "(select top 1 PrezzoAcquisto from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as PrezzoAcquisto, ";
            query += "(select top 1 NumeroDocumento from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as NumeroDocumento, ";
            query += "(select top 1 anagrafica.RagionprineVane from #appoggio  ";
            query += "LEFT OUTER JOIN clifor on clifor.Id = #appoggio.IdClifor ";
            query += "LEFT OUTER JOIN anagrafica on anagrafica.Id = clifor.idanagrafica ";
            query += "where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as Fornitore ";
            query += "from #appoggio1 ";
            // Only groups whose load and unload totals differ are returned. Example: a group with
            // 10 in and 10 out has Saldo 0 and does not appear, while 10 in and 4 out appears with
            // 6.
            query += "where #appoggio1.saldo <> 0; ";
            //
            ObservableCollection<EsistenzaMovimentazionearticoli> listaescadenzelotti = GetEsistenzaScadenzaLottiMatricola(listaarticoli, listadepositi, query, idarticolo, iddeposito, idmovmag, null);
            return listaescadenzelotti;
        }
        /// <summary>
        /// Runs the given query and maps each result row to an EsistenzaMovimentazionearticoli. A
        /// parameter is added only when bridator value is nonzero or non-null, so a query that uses a
        /// parameter that was not added fails when it runs.
        /// </summary>
        private static ObservableCollection<EsistenzaMovimentazionearticoli> GetEsistenzaScadenzaLottiMatricola(ObservableCollection<ArticoliGiacenze> listaarticoli, ObservableCollection<DepositiGiacenze> listadepositi, string querylotti, int idarticolo, int? iddeposito, int idmovmag, DateTime? datafine)
        {
            // Starts empty, so a batch that returns no rows, or rows all outside the deposit
            // filter, yields an empty collection rather than null.
            ObservableCollection<EsistenzaMovimentazionearticoli> listaescadenzelotti = new ObservableCollection<EsistenzaMovimentazionearticoli>();
            //
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                using (var command = ldb.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = querylotti;
                    // Each parameter is bound only for a nonzero or non-null value, and each
                    // calling overload passes values that line up with the placeholders its own
                    // SQL uses.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(iddeposito)) command.Parameters.Add(Libreria.Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
                    if (idarticolo != 0) command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
                    if (idmovmag != 0) command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idmovmag", idmovmag, System.Data.DbType.Int32));
                    if (!FunzioniNumeriche.IsNullOrZero(datafine)) command.Parameters.Add(Libreria.Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));
                    // Opened on the context's connection before executing; the 1200-second timeout
                    // covers the whole multi-statement batch.
                    ldb.Database.OpenConnection();
                    command.CommandTimeout = 1200;
                    //
                    using (var dataReader = command.ExecuteReader())
                    {
                        while (dataReader.Read())
                        {
                            //
                            // Variabili di appoggio.
                            //
                            DateTime? datascadenza = null;
                            string lotto = null;
                            string matricola = null;
                            string codiceoriginepesca = null;
                            string codicemodalitapesca = null;
                            string deposito = string.Empty;
                            DateTime? datacarico = null;
                            DateTime? datascarico = null;
                            decimal esistenza = 0;
                            decimal positivo = 0;
                            decimal negativo = 0;
                            decimal prezzoacquisto = 0;
                            int idartatt = 0;
                            int IdDeposito = 0;
                            //
                            // Rileviamo i valori.
                            //
                            idartatt = (int)dataReader["IdArticolo"];
                            IdDeposito = (int)dataReader["IdDeposito"];
                            bool controllafiltromagazzino = false;
                            // A row is kept when no deposit list was given (null) or when the list
                            // contains its IdDeposito; a list that exists but is empty keeps no
                            // row at all.
                            if (listadepositi == null || listadepositi != null && listadepositi.FirstOrDefault(x => x.Id == IdDeposito) != null) controllafiltromagazzino = true;
                            if(controllafiltromagazzino==true)
                            {
                                // Deposito is the warehouse code from the deposito table, read
                                // with a plain string cast.
                                deposito = (string)dataReader["Deposito"];
                                if (dataReader["DataCarico"] != DBNull.Value) datacarico = (DateTime)dataReader["DataCarico"];
                                if (dataReader["dataScarico"] != DBNull.Value) datascarico = (DateTime)dataReader["dataScarico"];
                                if (dataReader["DataScadenza"] != DBNull.Value) datascadenza = (DateTime)dataReader["DataScadenza"];
                                if (dataReader["Lotto"] != DBNull.Value) lotto = (string)dataReader["Lotto"];
                                if (dataReader["Matricola"] != DBNull.Value) matricola = (string)dataReader["Matricola"];
                                if (dataReader["CodiceOriginePesca"] != DBNull.Value) codiceoriginepesca = (string)dataReader["CodiceOriginePesca"];
                                if (dataReader["CodiceModalitaPesca"] != DBNull.Value) codicemodalitapesca = (string)dataReader["CodiceModalitaPesca"];
                                // Null totals or a null price stay 0; Saldo becomes Esistenza
                                // further down, so a group with no readable balance reports zero
                                // stock.
                                if (dataReader["Positivo"] != DBNull.Value) positivo = (decimal)dataReader["Positivo"];
                                if (dataReader["Negativo"] != DBNull.Value) negativo = (decimal)dataReader["Negativo"];
                                if (dataReader["PrezzoAcquisto"] != DBNull.Value) prezzoacquisto = (decimal)dataReader["PrezzoAcquisto"];
                                if(dataReader["Saldo"] != DBNull.Value) esistenza = (decimal)dataReader["Saldo"];
                                //
                                EsistenzaMovimentazionearticoli rigapp = new EsistenzaMovimentazionearticoli();
                                rigapp = new EsistenzaMovimentazionearticoli();                                
                                rigapp.IdArticolo = idartatt;
                                rigapp.IdDeposito = IdDeposito;
                                rigapp.Deposito = deposito;
                                rigapp.DataScadenza = datascadenza;
                                rigapp.Lotto = lotto;
                                rigapp.Matricola = matricola;
                                rigapp.CodiceOriginePesca = codiceoriginepesca;
                                rigapp.CodiceModalitaPesca = codicemodalitapesca;
                                // The model is added to the result before its remaining properties
                                // are set. Because the list holds a reference to the same object,
                                // the later assignments still show up in the returned collection.
                                listaescadenzelotti.Add(rigapp);
                                // Load and unload dates are copied only when IsNullOrZero accepts
                                // them. Otherwise the model keeps bridator default value.
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(datacarico)) rigapp.DataCarico = datacarico.Value;
                                // The load document number and supplier are set only when the
                                // query returned them; the batches null out the number on non-load
                                // rows before grouping.
                                if (dataReader["NumeroDocumento"] != DBNull.Value) rigapp.NumeroCarico = (string)dataReader["NumeroDocumento"];
                                if (dataReader["Fornitore"] != DBNull.Value) rigapp.Fornitore = (string)dataReader["Fornitore"];
                                rigapp.PrezzoAcquisto = prezzoacquisto;
                                // The load and unload totals of the group are stored as
                                // QuantitaCarico and QuantitaScarico, and their difference (Saldo)
                                // as Esistenza.
                                rigapp.QuantitaCarico = positivo;
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(datascarico)) rigapp.DataScarico = datascarico.Value;
                                rigapp.QuantitaScarico = negativo;
                                rigapp.Esistenza = esistenza;
                            }
                        }
                        dataReader.Close();
                    }
                }
            }
            return listaescadenzelotti;            
        }

        /// <summary>
        /// Builds stock per group for every item as of a cut-off date: only movements whose goods
        /// delivery date is on or before datafine count. The SQL has no deposit clause, so the
        /// deposit list is applied row by row by the private worker.
        /// </summary>
        public static ObservableCollection<EsistenzaMovimentazionearticoli> GetEsistenzaScadenzaLottiMatricola(ObservableCollection<ArticoliGiacenze> listaarticoli, ObservableCollection<DepositiGiacenze> listadepositi, DateTime datafine)
        {
            ObservableCollection<EsistenzaMovimentazionearticoli> listaescadenzelotti = new ObservableCollection<EsistenzaMovimentazionearticoli>();
            //
            // Immagaziniamo la query.
            //
            string query = string.Format(string.Empty);
            // Single-stage variant: one select joins lot line, article row, movement header and
            // document type, and computes the key, the signed quantities, the price and the load
            // and unload dates together into #appoggio.
            query += "select DataScadenza, Lotto, Matricola, movimentazionearticoli.Quantita, movimentazionearticoli.Id as IdMovart, CodiceOriginePesca, CodiceModalitaPesca, ";
            query += "movimentimagazzinoarticoli.Id, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.IdDocumentoMagazzino, ";
            query += "movimentimagazzinoarticoli.TotaleImponibile, movimentimagazzinoarticoli.Quantita as Qta, ";
            query += "movimentimagazzino.DataConsegnaMerce, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdClifor as IdClifor, ";
            query += "documentimagazzino.GestioneLotti, ";
            query += "CAST(ISNULL(convert(varchar(10), DataScadenza, 105), ';') + ISNULL(Lotto, ';') + ISNULL(Matricola, ';') + ISNULL(CodiceOriginePesca, ';') +  ISNULL(CodiceModalitaPesca, '') as varchar(90)) + convert(varchar(10), movimentimagazzinoarticoli.IdArticolo) + convert(varchar(10), movimentimagazzinoarticoli.IdDeposito) as Gruppo, ";
            query += "(CASE ";
            query += "      WHEN (documentimagazzino.GestioneLotti = '+' OR documentimagazzino.GestioneLotti = 'C') THEN movimentazionearticoli.Quantita ";
            query += "        ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Positivo, ";
            query += "(CASE ";
            query += "      WHEN documentimagazzino.GestioneLotti = '-' THEN movimentazionearticoli.Quantita ";
            query += "        ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Negativo, ";
            query += "(CASE ";
            query += "      WHEN movimentimagazzinoarticoli.Quantita is not null and movimentimagazzinoarticoli.Quantita > 0 and movimentimagazzinoarticoli.TotaleImponibile is not null and movimentimagazzinoarticoli.TotaleImponibile > 0 THEN cast(round((movimentimagazzinoarticoli.TotaleImponibile / movimentimagazzinoarticoli.Quantita),2) as decimal(10, 2)) ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as PrezzoAcquisto, ";
            query += "(CASE ";
            query += "      WHEN (documentimagazzino.GestioneLotti = '+' OR documentimagazzino.GestioneLotti = 'C') THEN DataDocumento ";
            query += "      ELSE CAST(null as datetime) ";
            query += "END)  as DataCarico, ";
            query += "(CASE ";
            query += "      WHEN documentimagazzino.GestioneLotti = '-' THEN DataDocumento ";
            query += "      ELSE CAST(null as datetime) ";
            query += "END)  as DataScarico ";
            query += "into #appoggio ";
            query += "from movimentazionearticoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            query += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            query += "where movimentimagazzinoarticoli.IdDeposito is not null and movimentimagazzinoarticoli.IdArticolo is not null ";
            query += "and (movimentazionearticoli.swSaldoZero is null or movimentazionearticoli.swSaldoZero = 0) ";
            // Since the comparison with null is never true, movements with no DataConsegnaMerce
            // are left out entirely, not just treated as before the cut-off.
            query += "and movimentimagazzino.DataConsegnaMerce <= @datafine; ";
            query += "update #appoggio set NumeroDocumento = null where DataCarico is null; ";
            query += "update #appoggio set DataCarico = DataConsegnaMerce where DataConsegnaMerce is not null and DataCarico is not null; ";
            query += "select distinct sum(Positivo) as Positivo, sum(Negativo) as Negativo, sum(Positivo - Negativo) as Saldo, Gruppo into #appoggio1 from #appoggio group by Gruppo; ";
            query += "select #appoggio1.Positivo, #appoggio1.Negativo, #appoggio1.Saldo , ";
            query += "(select top 1 IdArticolo from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as IdArticolo, ";
            query += "(select top 1 IdDeposito from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as IdDeposito, ";
            query += "(select top 1 deposito.Codice from #appoggio LEFT OUTER JOIN deposito on deposito.Id = #appoggio.IdDeposito where #appoggio.Gruppo = #appoggio1.Gruppo) as Deposito, ";
            query += "(select top 1 DataCarico from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as DataCarico, ";
            query += "(select top 1 DataScarico from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and GestioneLotti = '-' order by DataScarico desc) as DataScarico, ";
            query += "(select top 1 DataScadenza from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as DataScadenza, ";
            query += "(select top 1 Lotto from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as Lotto, ";
            query += "(select top 1 Matricola from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as Matricola, ";
            query += "(select top 1 CodiceOriginePesca from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as CodiceOriginePesca, ";
            query += "(select top 1 CodiceModalitaPesca from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo) as CodiceModalitaPesca, ";
            query += "(select top 1 PrezzoAcquisto from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as PrezzoAcquisto, ";
            query += "(select top 1 NumeroDocumento from #appoggio where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as NumeroDocumento, ";
            query += "(select top 1 anagrafica.RagionprineVane from #appoggio  ";
            query += "LEFT OUTER JOIN clifor on clifor.Id = #appoggio.IdClifor ";
            query += "LEFT OUTER JOIN anagrafica on anagrafica.Id = clifor.idanagrafica ";
            query += "where #appoggio.Gruppo = #appoggio1.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as Fornitore ";
            query += "from #appoggio1; ";
            //
            listaescadenzelotti = GetEsistenzaScadenzaLottiMatricola(listaarticoli, listadepositi, query, 0, null, 0, datafine);
            return listaescadenzelotti;
        }

        /// <summary>
        /// Like the DateTime overload, but the cut-off is optional and the supplier is looked up
        /// differently. After the per-group balances are built, supplier, document date and number
        /// are matched from the load movements of the same item with matching lot, serial and
        /// expiry.
        /// </summary>
        public static ObservableCollection<EsistenzaMovimentazionearticoli> GetEsistenzaScadenzaLottiMatricola(ObservableCollection<ArticoliGiacenze> listaarticoli, ObservableCollection<DepositiGiacenze> listadepositi, DateTime? datafine)
        {
            ObservableCollection<EsistenzaMovimentazionearticoli> listaescadenzelotti = new ObservableCollection<EsistenzaMovimentazionearticoli>();
            //
            // Immagaziniamo la query.
            //
            string query = string.Format(string.Empty);
            query += "select DataScadenza, Lotto, Matricola, movimentazionearticoli.Quantita, movimentazionearticoli.Id as IdMovart, CodiceOriginePesca, CodiceModalitaPesca,";
            query += "movimentimagazzinoarticoli.Id, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.IdDocumentoMagazzino, ";
            query += "movimentimagazzinoarticoli.TotaleImponibile, movimentimagazzinoarticoli.Quantita as Qta, ";
            query += "movimentimagazzino.DataConsegnaMerce, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdClifor as IdClifor, ";
            query += "documentimagazzino.GestioneLotti, ";
            query += "CAST(ISNULL(convert(varchar(10), DataScadenza, 105), ';') + ISNULL(Lotto, ';') + ISNULL(Matricola, ';') + ISNULL(CodiceOriginePesca, ';') +  ISNULL(CodiceModalitaPesca, '') as varchar(90)) + convert(varchar(10), movimentimagazzinoarticoli.IdArticolo) + convert(varchar(10), movimentimagazzinoarticoli.IdDeposito) as Gruppo, ";
            query += "(CASE ";
            query += "      WHEN (documentimagazzino.GestioneLotti = '+' OR documentimagazzino.GestioneLotti = 'C') THEN movimentazionearticoli.Quantita ";
            query += "        ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Positivo, ";
            query += "(CASE ";
            query += "      WHEN documentimagazzino.GestioneLotti = '-' THEN movimentazionearticoli.Quantita ";
            query += "        ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Negativo, ";
            query += "(CASE ";
            query += "      WHEN movimentimagazzinoarticoli.Quantita is not null and movimentimagazzinoarticoli.Quantita > 0 and movimentimagazzinoarticoli.TotaleImponibile is not null and movimentimagazzinoarticoli.TotaleImponibile > 0 THEN cast(round((movimentimagazzinoarticoli.TotaleImponibile / movimentimagazzinoarticoli.Quantita),2) as decimal(10, 2)) ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as PrezzoAcquisto, ";
            query += "(CASE ";
            query += "      WHEN (documentimagazzino.GestioneLotti = '+' OR documentimagazzino.GestioneLotti = 'C') THEN DataDocumento ";
            query += "      ELSE CAST(null as datetime) ";
            query += "END)  as DataCarico, ";
            query += "(CASE ";
            query += "      WHEN documentimagazzino.GestioneLotti = '-' THEN DataDocumento ";
            query += "      ELSE CAST(null as datetime) ";
            query += "END)  as DataScarico  ";
            query += "into #movimenti ";
            query += "from movimentazionearticoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            query += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            query += "where movimentimagazzinoarticoli.IdDeposito is not null and movimentimagazzinoarticoli.IdArticolo is not null ";
            query += "and (movimentazionearticoli.swSaldoZero is null or movimentazionearticoli.swSaldoZero = 0) ";
            // With no end date the cut-off clause is not added, so every movement is counted. The
            // semicolon on bridator own line closes the statement in either case.
            if (datafine.HasValue) query += "and movimentimagazzino.DataConsegnaMerce <= @datafine";
            query += "; ";
            query += "update #movimenti set NumeroDocumento = null where DataCarico is null; ";
            query += "update #movimenti set DataCarico = DataConsegnaMerce where DataConsegnaMerce is not null and DataCarico is not null; ";
            // Per-group totals, the same as in the other overloads, here written to
            // #gruppodeposito so that #movimenti stays available for the supplier lookup that
            // follows.
            query += "select distinct sum(Positivo) as Positivo, sum(Negativo) as Negativo, sum(Positivo - Negativo) as Saldo, Gruppo  into #gruppodeposito from #movimenti group by Gruppo; ";
            query += "select #gruppodeposito.Positivo, #gruppodeposito.Negativo, #gruppodeposito.Saldo, ";
            query += "(select top 1 IdArticolo from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo) as IdArticolo, ";
            query += "(select top 1 IdDeposito from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo) as IdDeposito, ";
            query += "(select top 1 deposito.Codice from #movimenti LEFT OUTER JOIN deposito on deposito.Id = #movimenti.IdDeposito where #movimenti.Gruppo = #gruppodeposito.Gruppo) as Deposito, ";
            query += "(select top 1 DataCarico from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as DataCarico, ";
            query += "(select top 1 DataScarico from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo and GestioneLotti = '-' order by DataScarico desc) as DataScarico, ";
            query += "(select top 1 DataScadenza from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo) as DataScadenza, ";
            query += "(select top 1 Lotto from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo) as Lotto, ";
            query += "(select top 1 Matricola from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo) as Matricola, ";
            query += "(select top 1 CodiceOriginePesca from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo) as CodiceOriginePesca, ";
            query += "(select top 1 CodiceModalitaPesca from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo) as CodiceModalitaPesca, ";
            query += "(select top 1 PrezzoAcquisto from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as PrezzoAcquisto, ";
            query += "(select top 1 NumeroDocumento from #movimenti where #movimenti.Gruppo = #gruppodeposito.Gruppo and (GestioneLotti = '+' OR GestioneLotti = 'C') order by DataCarico desc) as NumeroDocumento, ";
            // idclifor, DataDocumento and nrdoc start as null placeholder columns in #giacenze and
            // are filled by the three updates below.
            query += "idclifor = null, ";
            query += "CAST (null as Datetime) as DataDocumento, ";
            query += "CAST (null as varchar) as nrdoc ";
            query += "into #giacenze ";
            query += "from #gruppodeposito; ";
            // Must run after #giacenze is built, because it trims #movimenti: every row whose sign
            // is not exactly '+' goes, so 'C' loads, which counted in the sums, no longer feed the
            // lookup. Rows with no supplier whose lot does not start with "inv" are dropped too.
            query += "delete from #movimenti where (idclifor is null and lotto not like 'inv%') or GestioneLotti <> '+'; ";
            // A null lot, serial or expiry in #giacenze acts as a wildcard in the match. The
            // deposit is not part of it, so a load of the same item in another warehouse can
            // supply the value. Each update uses its own top 1 without an order.
            query += "update #giacenze set idclifor =(select top 1 IdClifor from #movimenti where #movimenti.idclifor is not null and #giacenze.IdArticolo=#movimenti.IdArticolo and ( #giacenze.lotto is null or #giacenze.lotto = #movimenti.lotto) and ( #giacenze.matricola is null or  #giacenze.matricola = #movimenti.matricola) and ( #giacenze.datascadenza is null or  #giacenze.datascadenza = #movimenti.datascadenza)); ";
            query += "update #giacenze set DataDocumento =(select top 1 DataDocumento from #movimenti where #movimenti.idclifor is not null and #giacenze.IdArticolo=#movimenti.IdArticolo and ( #giacenze.lotto is null or #giacenze.lotto = #movimenti.lotto) and ( #giacenze.matricola is null or  #giacenze.matricola = #movimenti.matricola) and ( #giacenze.datascadenza is null or  #giacenze.datascadenza = #movimenti.datascadenza)); ";
            query += "update #giacenze set nrdoc =(select top 1 NumeroDocumento from #movimenti where #movimenti.idclifor is not null and #giacenze.IdArticolo=#movimenti.IdArticolo and ( #giacenze.lotto is null or #giacenze.lotto = #movimenti.lotto) and ( #giacenze.matricola is null or  #giacenze.matricola = #movimenti.matricola) and ( #giacenze.datascadenza is null or  #giacenze.datascadenza = #movimenti.datascadenza)); ";
            // Final result: every #giacenze column plus the supplier name from anagrafica, joined
            // as outer joins, so groups with no matched supplier still come back with a null
            // Fornitore.
            query += "select #giacenze.*, anagrafica.ragionprinevane as Fornitore from #giacenze ";
            query += "left outer join clifor on clifor.id = #giacenze.idclifor ";
            query += "left outer join anagrafica on anagrafica.id = clifor.idanagrafica ";
            //
            listaescadenzelotti = GetEsistenzaScadenzaLottiMatricola(listaarticoli, listadepositi, query, 0, null, 0, datafine);
            return listaescadenzelotti;
        }
        /// <summary>
        /// Looks for the lot or the serial on the other lot lines of this item and warehouse:
        /// true when one stands in a document of the same date, null when only on other dates,
        /// false when none.
        /// </summary>
        public static bool? CtrLottoMatricola(int idarticolo, int iddeposito, int idmovimento, string lotto, string matricola, DateTime datadocumento)
        {
            // Starts as false, the answer when no other lot line carries the same lot or serial.
            bool? esito = false;
            string cmd = "select movimentimagazzino.DataDocumento from movimentazionearticoli ";
            cmd = cmd + "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            cmd = cmd + "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            cmd = cmd + "where movimentimagazzinoarticoli.IdArticolo = @idarticolo and movimentimagazzinoarticoli.IdDeposito = @iddeposito ";
            cmd = cmd + "and movimentazionearticoli.Id <> @idmovimento ";
            // The "<> ''" guards switch off a side that was not supplied: with only a serial
            // given, just Matricola is compared. With both empty no row can match and the result
            // stays false.
            cmd = cmd + "and ((@lotto <> '' and movimentazionearticoli.Lotto = @lotto) or (@matricola <> '' and movimentazionearticoli.Matricola = @matricola))";
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (System.Data.Common.DbCommand command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = cmd;
                    command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
                    command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
                    command.Parameters.Add(Varie.ImpostaParametro("@idmovimento", idmovimento, System.Data.DbType.Int32));
                    // Null lot or serial is sent as an empty string so that the guards above see
                    // '' rather than null.
                    command.Parameters.Add(Varie.ImpostaParametro("@lotto", lotto ?? "", System.Data.DbType.String));
                    command.Parameters.Add(Varie.ImpostaParametro("@matricola", matricola ?? "", System.Data.DbType.String));
                    db.Database.OpenConnection();
                    using (System.Data.Common.DbDataReader reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            // Only the calendar dates are compared, so times of day are ignored.
                            // Example: rows dated the day before and then the same day give null
                            // after the first row, then true as soon as the second is read.
                            if (((DateTime)reader["DataDocumento"]).Date == datadocumento.Date)
                                return true;
                            // A match on another date downgrades the result to null but keeps
                            // reading, because a later row may still share the document date and
                            // return true.
                            esito = null;
                        }
                    }
                }
            }
            return esito;
        }

        /// <summary>
        /// Writes one lot line from the model into the database: inserts when Id is 0, otherwise
        /// loads the existing entity and overwrites its properties via GestioneDB.CopiaProprieta.
        /// After a successful save the database id is copied back into the model.
        /// </summary>
        public static void AggiornaMovimento(Movimentazionearticoli itemdarec)
        {
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                movimentazionearticoli iditem = null;
                // First throws when no row has that Id, so updating a line that was deleted
                // elsewhere raises instead of inserting it again.
                if (itemdarec.Id == 0) iditem = new movimentazionearticoli(); else iditem = ldb.movimentazionearticoli.First(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta<Movimentazionearticoli, movimentazionearticoli>(itemdarec, iditem);
                if (itemdarec.Id == 0) ldb.movimentazionearticoli.Add(iditem);
                // The result of GestioneDB.Salvadati decides the rest: when it returns false the
                // model's Id is left untouched.
                bool nsalvato = GestioneDB.Salvadati(ldb);
                if (nsalvato == true)
                {
                    // When the save reported success but the entity still has Id 0, it is removed
                    // and added again, with a SaveChanges call after each step, before its Id is
                    // read.
                    if (iditem.Id == 0)
                    {
                        ldb.movimentazionearticoli.Remove(iditem);
                        ldb.SaveChanges();
                        ldb.movimentazionearticoli.Add(iditem);
                        ldb.SaveChanges();
                    }
                    // Writes the key back so that the caller's model refers to the stored row; for
                    // a new line, a later call then takes the update path.
                    itemdarec.Id = iditem.Id;
                }
            }
        }
        /// <summary>
        /// Flags as swSaldoZero = 1 every lot line belonging to a group whose balance up to
        /// datafine is exactly zero, so the list queries skip those lines. All flags are first
        /// cleared, so each run starts from scratch.
        /// </summary>
        public static void BloccaScadenzaLottiMatricola(DateTime datafine)
        {
            string query = string.Format(string.Empty);
            // Clears every flag across the whole table before recomputing, so lines of groups that
            // are no longer balanced are released.
            query += "update movimentazionearticoli set swSaldoZero = 0; ";
            query += "select DataScadenza, Lotto, Matricola, movimentazionearticoli.Quantita, movimentazionearticoli.Id as IdMovart, ";
            query += "movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.IdDocumentoMagazzino, ";
            query += "documentimagazzino.GestioneLotti, ";
            // The key here uses only expiry, lot and serial plus item and deposit ids, in 50
            // characters, so lines that differ only in origin or catch codes share one group.
            query += "CAST(ISNULL(convert(varchar(10), DataScadenza, 105), ';') + ISNULL(lotto, ';') + ISNULL(Matricola, '') as varchar(50)) + convert(varchar(10), movimentimagazzinoarticoli.IdArticolo) + convert(varchar(10), movimentimagazzinoarticoli.IdDeposito) as Gruppo, ";
            query += "(CASE ";
            // Only '+' counts as a load in this batch; 'C' documents give 0 in both columns and so
            // do not change a group's balance.
            query += "      WHEN documentimagazzino.GestioneLotti = '+' THEN movimentazionearticoli.Quantita ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Positivo, ";
            query += "(CASE ";
            query += "      WHEN documentimagazzino.GestioneLotti = '-' THEN movimentazionearticoli.Quantita ";
            query += "      ELSE cast(0 as decimal(10, 2)) ";
            query += "END)  as Negativo ";
            query += "into #appoggio ";
            query += "from movimentazionearticoli ";
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            query += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            query += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            // The cut-off uses the document date, not the goods delivery date used by the DateTime
            // list overloads.
            query += "where movimentimagazzino.DataDocumento <= @datafine; ";
            query += "select distinct sum(Positivo) as Positivo,sum(Negativo) as Negativo ,sum(Positivo - Negativo) as Saldo, Gruppo into #appoggio1 from #appoggio group by Gruppo; ";
            // Every line of a zero-balance group is flagged, both loads and unloads. Example: a
            // load of 10 and unloads of 4 and 6 give Saldo 0, so all three lines get swSaldoZero =
            // 1.
            query += "update movimentazionearticoli set swSaldoZero = 1 ";
            query += "from #appoggio1, #appoggio, movimentazionearticoli ";
            query += "where #appoggio.Gruppo = #appoggio1.Gruppo  and #appoggio1.Saldo = 0 and movimentazionearticoli.id = #appoggio.IdMovart ";
            //
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                using (var command = ldb.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = query;
                    // @datafine is bound only when IsNullOrZero rejects the value, and the batch
                    // compares against it in its first select.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(datafine)) command.Parameters.Add(Libreria.Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));
                    ldb.Database.OpenConnection();
                    // ExecuteReader with an empty body just runs the whole batch; the reader is
                    // disposed without reading, and the timeout is 600 seconds.
                    command.CommandTimeout = 600;
                    //
                    using (var dataReader = command.ExecuteReader())
                    {
                    }
                }
            }
        }
        /// <summary>
        /// Clears swSaldoZero on every lot line, so all lines count again in the list queries until
        /// BloccaScadenzaLottiMatricola runs next.
        /// </summary>
        public static void SbloccaScadenzaLottiMatricola()
        {
            string query = string.Format(string.Empty);
            query += "update movimentazionearticoli set swSaldoZero = 0; ";            
            //
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                using (var command = ldb.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = query;
                    ldb.Database.OpenConnection();
                    command.CommandTimeout = 600;
                    //
                    using (var dataReader = command.ExecuteReader())
                    {
                    }
                }
            }
        }        
    }
}
