/*
 * Reads warehouse movements of the current company (InfoGlobali.IdAziendaCorrente) through
 * LibreriaDBContext and returns them as ObservableCollections. Most methods build raw SQL text,
 * open the context's connection, run a DbCommand with parameters made by Varie.ImpostaParametro
 * and map each reader row by hand. The last method uses a LINQ join instead and then calls
 * PreventiviOrdini and ArchiviProvider for each movement it finds. Each method creates and
 * disposes its own context, so calls share no state and need no order. Lists are sorted in memory
 * after reading, ascending by document date first.
 */
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using Libreria;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using Microsoft.EntityFrameworkCore;

namespace MovimentiMagazzino.DataAccess
{
    public partial class MovimentiMagazzinoProvider
    {
        /// <summary>
        /// Returns the DDTs not yet invoiced for one sezionale and date range. The SQL keeps rows
        /// with TipoRichiesta 'C', no IdFatturaDifferita and swDDTNonFatturare unset or 0. The loop
        /// then keeps only rows whose TipoDocumento maps in listaTipoDocumenti to the code "DDT".
        /// </summary>
        public ObservableCollection<ListaMovimentimagazzino> ElencoDDTNonFatturati(DateTime? DallaDataFiltro, DateTime? AllaDataFiltro, int sezionale, ObservableCollection<Tabelle> listaTipoDocumenti)
        {
            ObservableCollection<ListaMovimentimagazzino> docmaglista = new();
            string sql = "select movimentimagazzino.Id, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdDocumentiMagazzino, ";
            sql += "documentimagazzino.Id as IdDocumentoMagazzino, documentimagazzino.Codice as DocumentoMagazzino, documentimagazzino.TipoDocumento ";
            sql += "from movimentimagazzino ";
            sql += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzino.IdDocumentiMagazzino ";
            sql += "where movimentimagazzino.IdAzienda = @idazienda and movimentimagazzino.Sezionale = @sezionale ";
            // Both bounds are inclusive. A null filter date is sent as DBNull, and a SQL
            // comparison with NULL is never true, so with either bound null no row comes back.
            sql += "      and movimentimagazzino.DataDocumento >= @dalladata and movimentimagazzino.DataDocumento <= @alladata ";
            sql += "      and documentimagazzino.TipoRichiesta = 'C' ";
            sql += "      and movimentimagazzino.IdFatturaDifferita is null and (swDDTNonFatturare = 0 or swDDTNonFatturare is null) ";
            using (LibreriaDBContext mcontesto = new())
            {
                // This sets the timeout for commands EF issues itself; the DbCommand built below
                // from the raw connection gets its own CommandTimeout further down.
                mcontesto.Database.SetCommandTimeout(600);

                using DbCommand command = mcontesto.Database.GetDbConnection().CreateCommand();
                command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@dalladata", (object)DallaDataFiltro ?? DBNull.Value, DbType.DateTime));
                command.Parameters.Add(Varie.ImpostaParametro("@alladata", (object)AllaDataFiltro ?? DBNull.Value, DbType.DateTime));
                command.CommandText = sql;
                // Creating a command does not open the connection, but ExecuteReader needs it
                // open; disposing the context at the end of the using closes it again.
                mcontesto.Database.OpenConnection();
                command.CommandTimeout = 600;
                using DbDataReader reader = command.ExecuteReader();
                {
                    while (reader.Read())
                    {
                        bool DocumentoDovutoFare = true;
                        ListaMovimentimagazzino dati = new();
                        string tipodocumento = string.Empty;
                        // These columns are cast directly, so a NULL in any of them throws
                        // InvalidCastException; only NumeroDocumento is checked for DBNull.
                        dati.Id = (int)reader["Id"];
                        dati.DataDocumento = (DateTime)reader["DataDocumento"];
                        dati.IdDocumentoMagazzino = (int)reader["IdDocumentoMagazzino"];
                        dati.DocumentoMagazzino = (string)reader["DocumentoMagazzino"];
                        tipodocumento = (string)reader["TipoDocumento"];
                        if (reader["NumeroDocumento"] != DBNull.Value)
                        {
                            dati.NumeroDocumento = (string)reader["NumeroDocumento"];
                        }

                        // First throws InvalidOperationException when no entry of
                        // listaTipoDocumenti has this Codice, so the list must cover every
                        // TipoDocumento the query can return. Because the match is on Codice, the
                        // test below comes down to TipoDocumento being "DDT".
                        Tabelle tipodoc = listaTipoDocumenti.Where(dati => dati.Codice == tipodocumento).First();
                        if (tipodoc.Codice != "DDT")
                        {
                            DocumentoDovutoFare = false;
                        }
                        if (DocumentoDovutoFare)
                        {
                            // FunzioniStringhe.PadLeft pads the number on the left to 20
                            // characters. This becomes the last sort key, so with a pad character
                            // that sorts below digits, such as a space, a padded "9" comes before
                            // a padded "10".
                            dati.NumeroDocumentoDx = FunzioniStringhe.PadLeft(dati.NumeroDocumento, 20);
                            docmaglista.Add(dati);
                        }
                    }
                }
            }
            // Ordering is by date, then document code, then padded number; the unsorted
            // docmaglista is not returned.
            ObservableCollection<ListaMovimentimagazzino> ddtordinati = new ObservableCollection<ListaMovimentimagazzino>(docmaglista.OrderBy(o => o.DataDocumento).ThenBy(o => o.DocumentoMagazzino).ThenBy(o => o.NumeroDocumentoDx));
            return ddtordinati;

        }

        /// <summary>
        /// Lists movements of sezionale 1 whose document type has an FETipoDocumento, dated in
        /// esercizio or a later year, more than 10 days old by the database server clock, and with
        /// no matching row in tabellafe. Each row yields document code, date, number and
        /// RagionprineVane.
        /// </summary>
        internal ObservableCollection<DocumentiNumerazioni> Leggimovimentife(int esercizio)
        {
            ObservableCollection<DocumentiNumerazioni> Listamovfe = new ObservableCollection<DocumentiNumerazioni>();
            using (LibreriaDBContext mcontesto = new LibreriaDBContext())
            {
                string sql = string.Format("SELECT documentimagazzino.Codice, DataDocumento, NumeroDocumento, anagrafica.RagionprineVane FROM movimentimagazzino ");
                sql += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzino.IdDocumentiMagazzino ";
                // Inner joins drop movements that have no clifor or anagrafica row.
                sql += "inner join clifor on clifor.Id = movimentimagazzino.IdClifor ";
                sql += "inner join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                sql += "where documentimagazzino.FETipoDocumento is not null and  ";
                sql += "movimentimagazzino.IdAzienda = @idazienda and  ";
                sql += "movimentimagazzino.Sezionale = 1 and  ";
                sql += "YEAR(movimentimagazzino.DataDocumento) >= @esercizio and ";
                // DATEDIFF with day counts date boundaries crossed, so a document dated on the 1st
                // of a month is first returned on the 12th, when the difference is 11.
                sql += "DATEDIFF ( day, movimentimagazzino.DataDocumento, GETDATE()) > 10  and ";
                // A document counts as already sent when tabellafe holds a row whose IdProvenienza
                // equals bridator Id.
                sql += "movimentimagazzino.Id not in (select IdProvenienza from tabellafe where IdProvenienza = movimentimagazzino.Id) ";

                using (DbCommand command = mcontesto.Database.GetDbConnection().CreateCommand())
                {
                    command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));
                    command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    command.CommandText = sql;
                    mcontesto.Database.OpenConnection();
                    command.CommandTimeout = 1200;
                    using DbDataReader reader = command.ExecuteReader();
                    {
                        while (reader.Read())
                        {
                            DocumentiNumerazioni each = new();
                            each.CodiceDocumento = (string)reader["Codice"];
                            each.DataDocumento = (DateTime)reader["DataDocumento"];
                            if (reader["NumeroDocumento"] != DBNull.Value) each.NumeroDocumento = (string)reader["NumeroDocumento"];
                            // The if guards only the assignment; the Add on the same line runs for
                            // every row, so rows with a null RagionprineVane are still listed.
                            if (reader["RagionprineVane"] != DBNull.Value)
                                each.RagionprineVane = (string)reader["RagionprineVane"]; Listamovfe.Add(each);
                        }

                        reader.Close();
                    }
                }
            }
            // Ascending by date, then by NumeroDocumento compared as a string, so on the same day
            // "10" comes before "9".
            ObservableCollection<DocumentiNumerazioni> ListaOrdinataDataDesc = new(Listamovfe.OrderBy(x => x.DataDocumento).ThenBy(z => z.NumeroDocumento));
            return ListaOrdinataDataDesc;
        }

        /// <summary>
        /// Lists movements of the current company dated in esercizio that carry an
        /// IdFatturaDifferita, with the name from anagrafica. Movements without a clifor are
        /// dropped by the inner joins, and the subquery filter narrows the rest.
        /// </summary>
        internal ObservableCollection<DocumentiNumerazioni> LeggimovimentiIdFatturaDifferita(int esercizio)
        {
            ObservableCollection<DocumentiNumerazioni> Listamovdiff = new ObservableCollection<DocumentiNumerazioni>();
            using (LibreriaDBContext mcontesto = new LibreriaDBContext())
            {
                string sql = ("select documentimagazzino.Codice, DataDocumento, NumeroDocumento, RagionprineVane from movimentimagazzino as tmovmag ");
                sql += "inner join documentimagazzino on documentimagazzino.Id = tmovmag.IdDocumentiMagazzino ";
                sql += "inner join clifor on clifor.Id = tmovmag.IdClifor ";
                sql += "inner join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                // year(DataDocumento) = @esercizio selects a single calendar year, unlike the >=
                // test in Leggimovimentife.
                sql += "where IdFatturaDifferita is not null and year(DataDocumento) = @esercizio ";
                sql += "and tmovmag.IdAzienda = @idazienda ";
                // The subquery reads IdFatturaDifferita of the movement whose Id is this row's
                // link; a NOT IN over a set holding NULL yields no match, so rows whose linked
                // movement has no link of bridator own are excluded as well as equal ones.
                sql += "and IdFatturaDifferita not in (select IdFatturaDifferita from movimentimagazzino where Id = tmovmag.IdFatturaDifferita) ";

                using DbCommand command = mcontesto.Database.GetDbConnection().CreateCommand();
                command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                command.CommandText = sql;
                mcontesto.Database.OpenConnection();
                command.CommandTimeout = 1200;
                using DbDataReader reader = command.ExecuteReader();
                {
                    while (reader.Read())
                    {
                        DocumentiNumerazioni each = new();
                        each.CodiceDocumento = (string)reader["Codice"];
                        each.DataDocumento = (DateTime)reader["DataDocumento"];
                        if (reader["NumeroDocumento"] != DBNull.Value) each.NumeroDocumento = (string)reader["NumeroDocumento"];
                        // As in Leggimovimentife, Add runs for every row whatever the null check
                        // finds.
                        if (reader["RagionprineVane"] != DBNull.Value)
                            each.RagionprineVane = (string)reader["RagionprineVane"]; Listamovdiff.Add(each);
                    }

                    reader.Close();
                }
            }
            ObservableCollection<DocumentiNumerazioni> ListaOrdinataDataDesc = new(Listamovdiff.OrderBy(x => x.DataDocumento).ThenBy(z => z.NumeroDocumento));
            return ListaOrdinataDataDesc;
        }
        /// <summary>
        /// Lists movements of the current company whose goods delivery date falls in esercizio
        /// while the document date is in another year. For example, a document of late December
        /// delivered in early January of the next year is returned under the later year.
        /// </summary>
        internal ObservableCollection<DocumentiNumerazioni> LeggimovimentiDataConsegna(int esercizio)
        {
            ObservableCollection<DocumentiNumerazioni> ListaDc = new ObservableCollection<DocumentiNumerazioni>();
            using (LibreriaDBContext mcontesto = new LibreriaDBContext())
            {
                string sql = string.Empty;
                sql += "select documentimagazzino.Codice, RagionprineVane, DataDocumento, NumeroDocumento, DataConsegnaMerce ";
                sql += "from movimentimagazzino ";
                sql += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzino.IdDocumentiMagazzino ";
                // Outer joins keep movements without a customer or supplier; RagionprineVane is
                // then null and left unset.
                sql += "left outer join clifor on clifor.Id = movimentimagazzino.IdClifor ";
                sql += "left outer join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                // A NULL DataConsegnaMerce makes YEAR(DataConsegnaMerce) = @esercizio unknown, so
                // such rows never reach the reader and the DateTime cast on that column never
                // meets DBNull.
                sql += "where DataDocumento != DataConsegnaMerce and YEAR(DataDocumento) != YEAR(DataConsegnaMerce) and YEAR( DataConsegnaMerce) = @esercizio ";
                sql += "and movimentimagazzino.IdAzienda = @idazienda ";

                using DbCommand command = mcontesto.Database.GetDbConnection().CreateCommand();
                command.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                command.CommandText = sql;
                mcontesto.Database.OpenConnection();
                command.CommandTimeout = 1200;
                using DbDataReader reader = command.ExecuteReader();
                {
                    while (reader.Read())
                    {

                        DocumentiNumerazioni each = new();
                        each.CodiceDocumento = (string)reader["Codice"];
                        each.DataDocumento = (DateTime)reader["DataDocumento"];
                        each.DataConsegnaMerce = (DateTime)reader["DataConsegnaMerce"];
                        if (reader["NumeroDocumento"] != DBNull.Value) each.NumeroDocumento = (string)reader["NumeroDocumento"];
                        // The if guards only the assignment; ListaDc.Add runs for every row.
                        if (reader["RagionprineVane"] != DBNull.Value)
                            each.RagionprineVane = (string)reader["RagionprineVane"]; ListaDc.Add(each);
                    }
                    reader.Close();
                }
            }
            ObservableCollection<DocumentiNumerazioni> ListaOrdinataDataDesc = new(ListaDc.OrderBy(x => x.DataDocumento).ThenBy(z => z.NumeroDocumento));
            return ListaOrdinataDataDesc;
        }

        /// <summary>
        /// Counts the lines of movement idmovmag that refer to an article and have no imputed unit
        /// price, that is NULL or 0.
        /// </summary>
        internal int LeggiArticoliMovimento(int idmovmag)
        {
            int articoli = 0;
            string sqlcommand = string.Format("select COUNT(id) as numero from movimentimagazzinoarticoli ");
            sqlcommand += "where IdArticolo is not null and IdMovimentoMagazzino = @idmovmag and (PrezzoUnitarioImputato is null or PrezzoUnitarioImputato = 0)";

            using (LibreriaDBContext mcontesto = new LibreriaDBContext())
            {
                using (DbCommand command = mcontesto.Database.GetDbConnection().CreateCommand())
                {
                    command.Parameters.Add((Varie.ImpostaParametro("@idmovmag", idmovmag, DbType.Int32)));
                    command.CommandText = sqlcommand;
                    mcontesto.Database.OpenConnection();
                    command.CommandTimeout = 1200;

                    using (DbDataReader reader = command.ExecuteReader())
                    {
                        // COUNT without GROUP BY always yields one row, so the result is 0 when
                        // the movement has no matching lines. The initial 0 of articoli is
                        // returned only if no row is read.
                        if (reader.HasRows)
                        {
                            reader.Read();
                            articoli = (int)reader["numero"];
                           
                        }
                        reader.Close();
                    }
                }

            }
            return articoli;
        }

        /// <summary>
        /// Collects the lines still to invoice for idclifor. For each movement of type "AF" of the
        /// current company, its lines are read unless PreventiviOrdini.CalcoloStato returns "T".
        /// Each line becomes a preselected ArticoliEvadere carrying the movement's date and number.
        /// </summary>
        internal ObservableCollection<ArticoliEvadere> LeggiArticolidafatturare(int idclifor)
        {
            ObservableCollection<ArticoliEvadere> ariticolidafatturare = new();
            using (LibreriaDBContext mcontesto = new())
            {
                var q = from tmovmag in mcontesto.movimentimagazzino
                        join docmag in mcontesto.documentimagazzino on tmovmag.IdDocumentiMagazzino equals docmag.Id
                        where tmovmag.IdAzienda == InfoGlobali.IdAziendaCorrente && tmovmag.IdClifor == idclifor && docmag.TipoDocumento == "AF"
                        select new
                        {
                            tmovmag.Id,
                            tmovmag.DataDocumento,
                            tmovmag.NumeroDocumento,
                            tmovmag.IdDocumentiMagazzino,
                            DocumentoMagazzino = docmag.Codice,
                        };
                // ToList reads the whole query before the loop, so the per-movement calls to
                // PreventiviOrdini and ArchiviProvider run only after it is complete.
                foreach (var lista in q.ToList())
                {
                    string stato = PreventiviOrdini.CalcoloStato(lista.Id);
                    if (stato != "T")
                    {
                        var rigamov = PreventiviOrdini.GetArticoliPrevenditiOrdini(lista.Id);
                        foreach (var inserimento in rigamov)
                        {
                            ArticoliEvadere daeseguire = new();
                            // CopiaProprieta fills daeseguire from the line. The assignments after
                            // it replace anything it copied into DataDocumento, NumeroDocumento
                            // and swSelezione.
                            GestioneDB.CopiaProprieta(inserimento, daeseguire);
                            if (inserimento.IdArticolo.IsNullOrZero() == false)
                            {
                                var articolo = ArchiviProvider.GetArticolo(inserimento.IdArticolo.Value);
                                // The trimmed code, producer (only when IdProduttore is set) and
                                // description are joined with single spaces, e.g. "A12 ", "PROD",
                                // "Vite " give "A12 PROD Vite". Lines without an article keep
                                // whatever DescrizioneMovimento CopiaProprieta gave them.
                                if (articolo.IdProduttore != null) daeseguire.DescrizioneMovimento = articolo.Codice.Trim() + " " + articolo.Produttore.Trim() + " " + articolo.Descrizione.Trim();
                                else daeseguire.DescrizioneMovimento = articolo.Codice.Trim() + " " + articolo.Descrizione.Trim(); ;
                            }
                            daeseguire.DataDocumento = lista.DataDocumento;
                            daeseguire.NumeroDocumento = lista.NumeroDocumento;
                            daeseguire.swSelezione = true;
                            ariticolidafatturare.Add(daeseguire);
                        }
                    }
                }
            }
            // Sorted by document date, then by NumeroDocumento as a string.
            ObservableCollection<ArticoliEvadere> ariticolidafatturareord = new(ariticolidafatturare.OrderBy(o => o.DataDocumento).ThenBy(o => o.NumeroDocumento));
            return ariticolidafatturareord;
        }
    }
}
