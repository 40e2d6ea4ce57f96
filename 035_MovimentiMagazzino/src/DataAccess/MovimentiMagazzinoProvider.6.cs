/*
 * Reads warehouse movement data for the current company (InfoGlobali.IdAziendaCorrente) and
 * returns it as observable collections of model objects. Each method opens its own
 * LibreriaDBContext, materializes the query with ToList or a data reader, and then copies each row
 * into a new model object, either with GestioneDB.CopiaProprieta or by assigning fields. The
 * methods share no state beyond the global company id and can be called in any order.
 * ElencoMovimentiControllo runs parameterized raw SQL on the context's connection instead of a
 * LINQ query.
 */
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using Libreria;
using System.Data.SqlClient;
using Libreria.GestioneTabelle;
using MovimentiMagazzino.Model;
using Microsoft.EntityFrameworkCore;

namespace MovimentiMagazzino.DataAccess
{
    public partial class MovimentiMagazzinoProvider
    {
        /// <summary>
        /// Metodo per la lettura dei movimenti di magazzino memorizzati
        /// </summary>
        internal ObservableCollection<Movimentimagazzinoarticoli> Leggimovimenti(int esercizio)
        {
            // Starts empty and is returned empty when no article row matches the filters.
            ObservableCollection<Movimentimagazzinoarticoli> listamovimenti = new ObservableCollection<Movimentimagazzinoarticoli>();

            // Leggo i dati
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Keeps article rows of the given year and company whose imputed unit price and
                // taxable total are both zero or null, that have an article and whose
                // IdDocumentoMagazzino is 14. The join to the header table supplies DataDocumento
                // and Sezionale for each row.
                var lista = (from movmag in dbcontext.movimentimagazzinoarticoli
                             join tmovmag in dbcontext.movimentimagazzino on movmag.IdMovimentoMagazzino equals tmovmag.Id
                             where tmovmag.IdAzienda == InfoGlobali.IdAziendaCorrente
                                     && tmovmag.DataDocumento.Year == esercizio
                                     && (movmag.PrezzoUnitarioImputato == 0 || movmag.PrezzoUnitarioImputato == null)
                                     && (movmag.TotaleImponibile == 0 || movmag.TotaleImponibile == null)
                                     && movmag.IdArticolo != null
                                     && movmag.IdDocumentoMagazzino == 14
                             select new { movmag, tmovmag.DataDocumento, tmovmag.Sezionale }).ToList();

                foreach (var item in lista)
                {
                    Movimentimagazzinoarticoli movi = new Movimentimagazzinoarticoli();
                    // Copies the entity's properties into a new model object. The header date and
                    // sezionale are assigned after the copy so they come from the joined header.
                    GestioneDB.CopiaProprieta(item.movmag, movi);
                    movi.DataDocumento = item.DataDocumento;
                    movi.Sezionale = item.Sezionale;
                    listamovimenti.Add(movi);
                }
            }

            return listamovimenti;
        }

        /// <summary>
        /// Metodo per caricare la testata di un movimento di magazzino
        /// </summary>
        /// <param name="idmovimento">Idmovimento di magazzino</param>
        /// <returns>Movimento magazzino</returns>
        internal Movimentimagazzino LeggiMovimento(int idmovimento)
        {
            Movimentimagazzino movimento = new Movimentimagazzino();

            // Leggo i dati
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when no movement has this id, so the
                // caller must pass an existing id.
                movimentimagazzino mov = dbcontext.movimentimagazzino.First(x => x.Id == idmovimento);
                GestioneDB.CopiaProprieta(mov, movimento);
            }

            return movimento;
        }



        /// <summary>
        /// Metodo per caricare la lista delle numerazioni
        /// </summary>
        /// <returns>ObservableCollection delle numerazioni</returns>
        public ObservableCollection<Numerazioni> GetNumerazioni(int esercizio, int codiceazienda)
        {
            ObservableCollection<Numerazioni> listanumerazioni = new ObservableCollection<Numerazioni>();

            // Carico tutti i dati
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Loads every numerator of type DOCMAG and filters them in memory, because the
                // filter below works on substrings of Chiave.
                var lista = dbcontext.numerazioni.Where(tnum => tnum.Tipo == "DOCMAG").Select(numeratore => new { numeratore }).ToList();

                // Chiave is read as characters 0-3 holding the company code padded to four digits
                // (company 7 gives "0007"), characters 4-7 which must not be "0000", and
                // characters 8-11 holding the year as esercizio.ToString(). A Chiave shorter than
                // 12 characters makes Substring throw ArgumentOutOfRangeException.
                foreach (var item in lista)
                {
                    // Filtro il codice azienda e l'esercizio
                    if (item.numeratore.Chiave.Substring(0, 4) == codiceazienda.ToString("0000") && item.numeratore.Chiave.Substring(8, 4) == esercizio.ToString() && item.numeratore.Chiave.Substring(4, 4) != "0000")
                    {
                        Numerazioni nums = new Numerazioni();
                        GestioneDB.CopiaProprieta(item.numeratore, nums);
                        listanumerazioni.Add(nums);
                    }
                }
            }

            return listanumerazioni;
        }

        /// <summary>
        /// Metodo per la lettura dei movimenti in base alla numerazione
        /// </summary>
        internal ObservableCollection<DocumentiNumerazioni> MovimentiNumerazione(int esercizio)
        {
            ObservableCollection<DocumentiNumerazioni> lista = new ObservableCollection<DocumentiNumerazioni>();

            // Leggo i dati
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Suspended movements are excluded, and a null swSospeso counts as not suspended.
                // Only the six columns copied below are read from the database.
                var query = dbcontext.movimentimagazzino.Where(tmov => tmov.IdAzienda == InfoGlobali.IdAziendaCorrente
                                                                    && tmov.DataDocumento.Year == esercizio
                                                                    && (tmov.swSospeso == null || tmov.swSospeso == false))
                                                                    .Select(x => new { x.Id, x.IdDocumentiMagazzino, x.DataDocumento, x.NumeroDocumento, x.IdNumeratoreDocumenti, x.IdPrimaNota }).ToList();

                foreach (var item in query)
                {
                    DocumentiNumerazioni tmp = new DocumentiNumerazioni();

                    tmp.Id = item.Id;
                    tmp.IdDocumentoMagazzino = item.IdDocumentiMagazzino;
                    tmp.DataDocumento = item.DataDocumento;
                    tmp.NumeroDocumento = item.NumeroDocumento;
                    tmp.IdNumeratoreDocumenti = item.IdNumeratoreDocumenti;
                    tmp.IdPrimaNota = item.IdPrimaNota;

                    lista.Add(tmp);
                }
            }

            // The result is a new collection sorted by document date and then by document number.
            ObservableCollection<DocumentiNumerazioni> newlist = new ObservableCollection<DocumentiNumerazioni>(lista.OrderBy(x => x.DataDocumento).ThenBy(n => n.NumeroDocumento));

            return newlist;
        }


        /// <summary>
        /// Metodo per caricare la lista dei movimenti degli ordini controllo
        /// </summary>
        /// <returns>ObservableCollection dei movimenti, null in caso di errore</returns>
        public ObservableCollection<ListaMovimentimagazzino> ElencoMovimentiControllo(DateTime? DallaDataFiltro, DateTime? AllaDataFiltro, int sezionale, ObservableCollection<Tabelle> listaTipoDocumenti)
        {
            #region RawSQL
            // Values are bound by name to @idazienda, @sezionale, @dalladata and @alladata. A null
            // date becomes DBNull below, and because a comparison with NULL is never true in SQL,
            // the query then returns no rows.
            SqlParameter[] sqlParameters = new SqlParameter[4];
            sqlParameters[0] = new SqlParameter { ParameterName = "idazienda", Value = InfoGlobali.IdAziendaCorrente };
            sqlParameters[1] = new SqlParameter { ParameterName = "sezionale", Value = sezionale };
            sqlParameters[2] = new SqlParameter { ParameterName = "dalladata", Value = DallaDataFiltro };
            sqlParameters[3] = new SqlParameter { ParameterName = "alladata", Value = AllaDataFiltro };

            // Creo la listaMovimentimagazzino
            ObservableCollection<ListaMovimentimagazzino> listamovimenti = new ObservableCollection<ListaMovimentimagazzino>();

            // Query
            string query = @"select movimentimagazzino.Id, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdDocumentiMagazzino, ";
            query += "documentimagazzino.Id as IdDocumentoMagazzino, documentimagazzino.Codice as DocumentoMagazzino, documentimagazzino.TipoRichiesta, documentimagazzino.TipoDocumento ";
            query += "from movimentimagazzino ";
            query += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzino.IdDocumentiMagazzino ";
            // The inner join with the article lines returns one row per matching article line, so
            // a movement with several unpriced lines appears several times in the result.
            query += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.IdMovimentoMagazzino = movimentimagazzino.id ";
            query += "where movimentimagazzino.IdAzienda = @idazienda and movimentimagazzino.Sezionale = @sezionale ";
            query += "      and movimentimagazzino.DataDocumento >= @dalladata and movimentimagazzino.DataDocumento <= @alladata ";
            // Restricts the result to document types with TipoRichiesta 'C' and to movements that
            // are not linked to a deferred invoice.
            query += "      and documentimagazzino.TipoRichiesta = 'C' ";
            query += "      and movimentimagazzinoarticoli.IdArticolo is not null ";
            query += "      and (movimentimagazzinoarticoli.PrezzoUnitarioImputato is null or movimentimagazzinoarticoli.PrezzoUnitarioImputato = 0) ";
            query += "      and movimentimagazzino.IdFatturaDifferita is null ";

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Imposto il timeout a 600 secondi
                dbcontext.Database.SetCommandTimeout(600);

                // The command is built directly on the context's connection, so EF Core does not
                // open the connection for it. OpenConnection below opens it before the command
                // runs.
                using (var command = dbcontext.Database.GetDbConnection().CreateCommand())
                {
                    // Per evitare l'injection passo i valori come parametri
                    command.CommandText = query;
                    foreach (SqlParameter parametro in sqlParameters)
                    {
                        var dbparametro = command.CreateParameter();
                        dbparametro.ParameterName = parametro.ParameterName;
                        // Each SqlParameter is copied into a parameter created by this command. A
                        // null value is replaced with DBNull.Value because ADO.NET does not accept
                        // a null parameter value.
                        dbparametro.Value = parametro.Value ?? DBNull.Value;
                        command.Parameters.Add(dbparametro);
                    }

                    dbcontext.Database.OpenConnection();

                    // This timeout is set on the command itself because SetCommandTimeout applies
                    // only to commands that EF Core creates, not to one built from
                    // GetDbConnection.
                    command.CommandTimeout = 600;
                    using (var reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            // Copio i dati
                            bool righecontrolleggibili = true;
                            ListaMovimentimagazzino lmov = new ListaMovimentimagazzino();
                            string tipodocumento = string.Empty;

                            // These direct casts throw if the column is NULL. Only NumeroDocumento
                            // is checked for NULL before it is read.
                            lmov.Id = (int)reader["Id"];
                            lmov.DataDocumento = (DateTime)reader["DataDocumento"];
                            lmov.IdDocumentoMagazzino = (int)reader["IdDocumentoMagazzino"];
                            lmov.DocumentoMagazzino = (string)reader["DocumentoMagazzino"];
                            tipodocumento = (string)reader["TipoDocumento"];
                            // NumeroDocumento can be NULL; in that case the property keeps bridator
                            // default value and is padded from that value.
                            if (reader["NumeroDocumento"] != DBNull.Value) lmov.NumeroDocumento = (string)reader["NumeroDocumento"];

                            // Controllo che il DDT sia un documento
                            Tabelle tiporecord = listaTipoDocumenti.Where(dati => dati.Codice == tipodocumento).First();
                            // The row is kept only when its TipoDocumento maps to the "DDT" code
                            // in listaTipoDocumenti. The First call above throws if the type is
                            // missing from that list.
                            if (tiporecord.Codice != "DDT") righecontrolleggibili = false;

                            if (righecontrolleggibili == true)
                            {
                                // FunzioniStringhe.PadLeft pads the document number to 20
                                // characters, and the padded value is used as the third sort key
                                // below.
                                lmov.NumeroDocumentoDx = FunzioniStringhe.PadLeft(lmov.NumeroDocumento, 20);
                                listamovimenti.Add(lmov);
                            }
                        }
                    }
                }
            }

            // Sorts the result by date, then by document code, then by padded number.
            ObservableCollection<ListaMovimentimagazzino> newlist = new ObservableCollection<ListaMovimentimagazzino>(listamovimenti.OrderBy(o => o.DataDocumento).ThenBy(o => o.DocumentoMagazzino).ThenBy(o => o.NumeroDocumentoDx));
            return newlist;
            #endregion
        }
    }
}
