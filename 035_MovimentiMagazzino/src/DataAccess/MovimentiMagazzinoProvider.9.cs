/*
 * Loads app-side warehouse movements of one type from the database into an ObservableCollection of
 * Movimentiapp for binding. swblocca picks the registration state: false keeps movements whose
 * swRegistrato is null or 0, true keeps only those with swRegistrato = 1. Type "SP" runs a
 * header-only query joined to attached documents and computes a payment total. Every other type
 * reads one row per detail line and groups rows by movement Id into each header's ListaArticoli.
 * Both branches build plain ADO.NET commands on the EF Core context's connection, and the merged
 * result is re-sorted by user, then date and number descending.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Windows;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using System.Data.SqlClient;
using System.Collections.ObjectModel;
using MovimentiMagazzino.Model;

namespace MovimentiMagazzino.DataAccess
{
    public partial class MovimentiMagazzinoProvider
    {
        /// <summary>
        /// Returns a new collection on every call, built from one query whose shape depends on
        /// tipo. An empty result set yields an empty collection, not null.
        /// </summary>
        internal ObservableCollection<Movimentiapp> Leggimovimentiapp(string tipo, bool swblocca)
        {
            ObservableCollection<Movimentiapp> numlista = new ObservableCollection<Movimentiapp>();
            // Reused across reader rows: it points either at a freshly built header or at the one
            // already in numlista for the current Id.
            Movimentiapp Riga;
            Movimentiapparticoli RigaDett;
            string strSql = "";

            if (tipo != "SP")
            {
                using (LibreriaDBContext dbContext = new LibreriaDBContext())
                {
                    // The non-SP query returns one row per detail line with the header columns
                    // repeated. The inner join to movimentiapp drops movements with no detail
                    // rows. The left joins keep a detail even when its customer, deposit, article
                    // or due-date record is absent; those columns then come back as DBNull.
                    strSql = String.Format("select movimentiapparticoli.Id as idart, movimentiapparticoli.IdMovimentiApp, movimentiapparticoli.IdArticolo, movimentiapparticoli.Quantita, movimentiapparticoli.PrezzoUnitario, ");
                    strSql += "movimentiapparticoli.Sconto01, movimentiapparticoli.Sconto02, movimentiapparticoli.Sconto03, movimentiapparticoli.ScontoImporto, TipoRigo, DescrizioneRIga, IdPartitaScadenza, movimentiapparticoli.IdMovimentiMagazzino, movimentiapp.Utente, ";
                    strSql += "movimentiapp.Id as idapp, movimentiapp.Tipo, movimentiapp.DataMovimento, movimentiapp.NumeroMovimento, movimentiapp.IdClifor, movimentiapp.IdDeposito, movimentiapp.IdDestinazione, ";
                    strSql += "movimentiapp.IdTipoIncasso1, movimentiapp.IdTipoIncasso2, movimentiapp.IdTipoIncasso3, ";
                    strSql += "movimentiapp.ImportoIncasso1, movimentiapp.ImportoIncasso2, movimentiapp.ImportoIncasso3, ";
                    strSql += "movimentiapp.DescrizioneIncasso1, movimentiapp.DescrizioneIncasso2, movimentiapp.DescrizioneIncasso3, movimentiapp.ImmagineSpesa, movimentiapp.DescrizioneSpesa, ";
                    strSql += "movimentiapp.IdDepositoCarico, movimentiapp.DataConsegnaMerce, ";
                    strSql += "anagrafica.RagionprineVane, deposito.Descrizione as deposito, articoli.Descrizione as articolo, partite.IdAziendaAttivita ";
                    strSql += "from movimentiapparticoli ";
                    strSql += "inner join movimentiapp on movimentiapp.Id = movimentiapparticoli.IdMovimentiApp  ";
                    strSql += "left outer join clifor on clifor.Id = movimentiapp.IdClifor ";
                    strSql += "left outer join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                    strSql += "left outer join deposito on deposito.Id = movimentiapp.IdDeposito ";
                    strSql += "left outer join articoli on articoli.Id = movimentiapparticoli.IdArticolo ";
                    strSql += "left outer join partitescadenze on partitescadenze.Id = movimentiapparticoli.IdPartitaScadenza ";
                    strSql += "left outer join  partite on partite.Id = partitescadenze.IdPartite ";
                    // Both values are bound as parameters, so tipo is never spliced into the SQL
                    // text. swRegistrato is unqualified and is matched against whichever joined
                    // table carries it.
                    strSql += "where movimentiapp.Tipo = @tipo and ((@swblocca = 0 and (swRegistrato is null or swRegistrato = 0)) or (@swblocca = 1 and swRegistrato = 1)) ";

                    using (var command = dbContext.Database.GetDbConnection().CreateCommand())
                    {
                        command.CommandText = strSql;
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@tipo", tipo, System.Data.DbType.String));
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@swblocca", swblocca, System.Data.DbType.Boolean));

                        // The connection is opened through the context rather than the command, so
                        // it stays tied to dbContext and goes away when the using block disposes
                        // the context.
                        dbContext.Database.OpenConnection();
                        using (var reader = command.ExecuteReader())
                        {
                            while (reader.Read())
                            {
                                // "idapp" is the alias for movimentiapp.Id; it keys the grouping
                                // of detail rows under their header.
                                int idapp = (int)reader["idapp"];
                                Riga = new Model.Movimentiapp();

                                // The query has no ORDER BY, so rows of one movement need not be
                                // adjacent. That is why the whole list is scanned for an existing
                                // header instead of only comparing with the previous row. For ids
                                // 5, 7, 5 this builds two headers, and header 5 ends with two
                                // articles.
                                if (numlista.FirstOrDefault(x => x.Id == idapp) == null)
                                {
                                    Riga = new Model.Movimentiapp();
                                    Riga.ListaArticoli = new ObservableCollection<Movimentiapparticoli>();
                                    Riga.Id = (int)reader["idapp"];
                                    Riga.Tipo = (string)reader["Tipo"];
                                    Riga.DataMovimento = (DateTime)reader["DataMovimento"];
                                    if (reader["NumeroMovimento"] != DBNull.Value)
                                        Riga.NumeroMovimento = (string)reader["NumeroMovimento"];
                                    else
                                        Riga.NumeroMovimento = Riga.Id.ToString();
                                    if (reader["IdClifor"] != DBNull.Value)
                                    {
                                        // RagionprineVane is read only when a customer Id exists
                                        // and is cast directly, so a customer whose registry row
                                        // or company name is missing makes this cast throw.
                                        Riga.IdClifor = (int?)reader["IdClifor"];
                                        Riga.RagionprineVane = (string)reader["RagionprineVane"];
                                    }
                                    if (reader["IdDeposito"] != DBNull.Value)
                                    {
                                        Riga.IdDeposito = (int?)reader["IdDeposito"];
                                        // The deposit description is taken only together with a
                                        // non-null IdDeposito. It comes from the left-joined
                                        // deposito row through the "deposito" alias.
                                        Riga.Deposito = (string)reader["deposito"];
                                    }
                                    if (reader["IdDestinazione"] != DBNull.Value)
                                        Riga.IdDestinazione = (int?)reader["IdDestinazione"];
                                    if (reader["Utente"] != DBNull.Value)
                                        Riga.Utente = (string)reader["Utente"];
                                    if (reader["IdTipoIncasso1"] != DBNull.Value)
                                        Riga.IdTipoIncasso1 = (int?)reader["IdTipoIncasso1"];
                                    if (reader["IdTipoIncasso2"] != DBNull.Value)
                                        Riga.IdTipoIncasso2 = (int?)reader["IdTipoIncasso2"];
                                    if (reader["IdTipoIncasso3"] != DBNull.Value)
                                        Riga.IdTipoIncasso3 = (int?)reader["IdTipoIncasso3"];
                                    if (reader["ImportoIncasso1"] != DBNull.Value)
                                        Riga.ImportoIncasso1 = (decimal?)reader["ImportoIncasso1"];
                                    if (reader["ImportoIncasso2"] != DBNull.Value)
                                        Riga.ImportoIncasso2 = (decimal?)reader["ImportoIncasso2"];
                                    if (reader["ImportoIncasso3"] != DBNull.Value)
                                        Riga.ImportoIncasso3 = (decimal?)reader["ImportoIncasso3"];
                                    if (reader["DescrizioneIncasso1"] != DBNull.Value)
                                        Riga.DescrizioneIncasso1 = (string)reader["DescrizioneIncasso1"];
                                    if (reader["DescrizioneIncasso2"] != DBNull.Value)
                                        Riga.DescrizioneIncasso2 = (string)reader["DescrizioneIncasso2"];
                                    if (reader["DescrizioneIncasso3"] != DBNull.Value)
                                        Riga.DescrizioneIncasso3 = (string)reader["DescrizioneIncasso3"];
                                    if (reader["ImmagineSpesa"] != DBNull.Value)
                                        Riga.ImmagineSpesa = (string)reader["ImmagineSpesa"];
                                    if (reader["DescrizioneSpesa"] != DBNull.Value)
                                        Riga.DescrizioneSpesa = (string)reader["DescrizioneSpesa"];
                                    if (reader["IdDepositoCarico"] != DBNull.Value)
                                        Riga.IdDepositoCarico = (int?)reader["IdDepositoCarico"];
                                    if (reader["DataConsegnaMerce"] != DBNull.Value)
                                        Riga.DataConsegnaMerce = (DateTime?)reader["DataConsegnaMerce"];

                                    // The image flag starts Hidden and is never changed in this
                                    // branch, because this query reads no attachment column.
                                    Riga.swVisibileImg = System.Windows.Visibility.Hidden;
                                    Riga.swSelezionato = false;
                                    (numlista).Add(Riga);
                                }
                                else
                                {
                                    // Repeat row of a header already built: its header columns are
                                    // ignored, and only the detail below is appended to the
                                    // existing ListaArticoli.
                                    Riga = (numlista).FirstOrDefault(x => x.Id == idapp);
                                }
                                // A new detail object is built for every row, new header or not,
                                // so each reader row adds exactly one article.
                                RigaDett = new Model.Movimentiapparticoli();
                                // Lots are not read by this query, so each article leaves here
                                // with an empty lot list.
                                RigaDett.ListaLotti = new ObservableCollection<Movimentiapplotti>();
                                // "idart" is the alias for movimentiapparticoli.Id. It keeps the
                                // detail Id apart from the header Id read as "idapp".
                                RigaDett.Id = (int)reader["idart"];
                                RigaDett.IdMovimentiApp = (int)reader["IdMovimentiApp"];
                                if (reader["IdArticolo"] != DBNull.Value)
                                    RigaDett.IdArticolo = (int?)reader["IdArticolo"];
                                // "articolo" is the left-joined article description; it is DBNull
                                // when IdArticolo is null or has no matching articoli row.
                                if (reader["articolo"] != DBNull.Value)
                                    RigaDett.Descrizione = (string)reader["articolo"];
                                if (reader["Quantita"] != DBNull.Value)
                                    RigaDett.Quantita = (decimal?)reader["Quantita"];
                                if (reader["PrezzoUnitario"] != DBNull.Value)
                                    RigaDett.PrezzoUnitario = (decimal?)reader["PrezzoUnitario"];
                                if (reader["Sconto01"] != DBNull.Value)
                                    RigaDett.Sconto01 = (decimal?)reader["Sconto01"];
                                if (reader["Sconto02"] != DBNull.Value)
                                    RigaDett.Sconto02 = (decimal?)reader["Sconto02"];
                                if (reader["Sconto03"] != DBNull.Value)
                                    RigaDett.Sconto03 = (decimal?)reader["Sconto03"];
                                if (reader["ScontoImporto"] != DBNull.Value)
                                    RigaDett.ScontoImporto = (decimal?)reader["ScontoImporto"];
                                if (reader["TipoRigo"] != DBNull.Value)
                                    RigaDett.TipoRigo = (string)reader["TipoRigo"];
                                if (reader["DescrizioneRIga"] != DBNull.Value)
                                    RigaDett.DescrizioneRIga = (string)reader["DescrizioneRIga"];
                                if (reader["IdPartitaScadenza"] != DBNull.Value)
                                    RigaDett.IdPartitaScadenza = (int?)reader["IdPartitaScadenza"];
                                if (reader["IdMovimentiMagazzino"] != DBNull.Value)
                                    RigaDett.IdMovimentiMagazzino = (int?)reader["IdMovimentiMagazzino"];
                                // IdAziendaAttivita comes through the partitescadenze to partite
                                // left joins. It is DBNull whenever IdPartitaScadenza is null or
                                // either joined row is missing.
                                if (reader["IdAziendaAttivita"] != DBNull.Value)
                                    RigaDett.IdAttivita = (int?)reader["IdAziendaAttivita"];


                                Riga.ListaArticoli.Add(RigaDett);
                            }
                            reader.Close();
                        }
                    }
                }
            }
            else
            {
                using (LibreriaDBContext dbContext = new LibreriaDBContext())
                {
                    // The SP query reads headers only, with no detail columns. The inner join to
                    // documentiallegati on Provenienza 'SPAPP' drops movements without such an
                    // attachment. A movement with several attachments comes back once per
                    // attachment.
                    strSql = "select movimentiapp.Id, Tipo, DataMovimento, NumeroMovimento, Utente, IdTipoIncasso1, IdTipoIncasso2, IdTipoIncasso3, ";
                    strSql += "ImportoIncasso1, ImportoIncasso2, ImportoIncasso3, DescrizioneIncasso1, DescrizioneIncasso2, DescrizioneIncasso3, ImmagineSpesa, DescrizioneSpesa, IdDepositoCarico, documentiallegati.FileAllegato ";
                    strSql += "from movimentiapp ";
                    strSql += "inner join documentiallegati on documentiallegati.Provenienza ='SPAPP' and documentiallegati.IdProvenienza = movimentiapp.Id ";
                    strSql += "where Tipo = @tipo and ((@swblocca = 0 and (swRegistrato is null or swRegistrato = 0)) or (@swblocca = 1 and swRegistrato = 1)) ";


                    using (var command = dbContext.Database.GetDbConnection().CreateCommand())
                    {
                        command.CommandText = strSql;
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@tipo", tipo, System.Data.DbType.String));
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@swblocca", swblocca, System.Data.DbType.Boolean));

                        dbContext.Database.OpenConnection();
                        using (var reader = command.ExecuteReader())
                        {
                            while (reader.Read())
                            {
                                // In this branch the header Id is read under its own column name
                                // "Id", since the query uses no alias.
                                int idapp = (int)reader["Id"];
                                Riga = new Model.Movimentiapp();

                                // Each row becomes its own entry with an empty article list. No
                                // grouping by Id takes place, unlike the other branch.
                                Riga = new Model.Movimentiapp();
                                Riga.ListaArticoli = new ObservableCollection<Movimentiapparticoli>();
                                Riga.Id = (int)reader["Id"];
                                Riga.Tipo = (string)reader["Tipo"];
                                Riga.DataMovimento = (DateTime)reader["DataMovimento"];
                                // Unlike the other branch, a missing number gets no fallback to
                                // the Id, so the property keeps whatever default Movimentiapp
                                // gives it.
                                if (reader["NumeroMovimento"] != DBNull.Value)
                                    Riga.NumeroMovimento = (string)reader["NumeroMovimento"];
                                if (reader["Utente"] != DBNull.Value)
                                    Riga.Utente = (string)reader["Utente"];
                                if (reader["IdTipoIncasso1"] != DBNull.Value)
                                    Riga.IdTipoIncasso1 = (int?)reader["IdTipoIncasso1"];
                                if (reader["IdTipoIncasso2"] != DBNull.Value)
                                    Riga.IdTipoIncasso2 = (int?)reader["IdTipoIncasso2"];
                                if (reader["IdTipoIncasso3"] != DBNull.Value)
                                    Riga.IdTipoIncasso3 = (int?)reader["IdTipoIncasso3"];
                                if (reader["ImportoIncasso1"] != DBNull.Value)
                                    Riga.ImportoIncasso1 = (decimal?)reader["ImportoIncasso1"];
                                if (reader["ImportoIncasso2"] != DBNull.Value)
                                    Riga.ImportoIncasso2 = (decimal?)reader["ImportoIncasso2"];
                                if (reader["ImportoIncasso3"] != DBNull.Value)
                                    Riga.ImportoIncasso3 = (decimal?)reader["ImportoIncasso3"];
                                if (reader["DescrizioneIncasso1"] != DBNull.Value)
                                    Riga.DescrizioneIncasso1 = (string)reader["DescrizioneIncasso1"];
                                if (reader["DescrizioneIncasso2"] != DBNull.Value)
                                    Riga.DescrizioneIncasso2 = (string)reader["DescrizioneIncasso2"];
                                if (reader["DescrizioneIncasso3"] != DBNull.Value)
                                    Riga.DescrizioneIncasso3 = (string)reader["DescrizioneIncasso3"];
                                if (reader["ImmagineSpesa"] != DBNull.Value)
                                    Riga.ImmagineSpesa = (string)reader["ImmagineSpesa"];
                                if (reader["DescrizioneSpesa"] != DBNull.Value)
                                {
                                    // The expense description is also copied into Deposito. No
                                    // deposito table is joined here, so that property carries the
                                    // description in this branch.
                                    Riga.DescrizioneSpesa = (string)reader["DescrizioneSpesa"];
                                    Riga.Deposito = Riga.DescrizioneSpesa;
                                }
                                if (reader["IdDepositoCarico"] != DBNull.Value)
                                    Riga.IdDepositoCarico = (int?)reader["IdDepositoCarico"];

                                Riga.swVisibileImg = System.Windows.Visibility.Hidden;
                                // The attachment file name makes the image visible. With the inner
                                // join the row always has an attachment record, but its
                                // FileAllegato column can still be DBNull, and then the image
                                // stays Hidden.
                                if (reader["FileAllegato"] != DBNull.Value)
                                {
                                    Riga.Immagine = (string)reader["FileAllegato"];
                                    Riga.swVisibileImg = System.Windows.Visibility.Visible;
                                }


                                // Totale is the sum of whichever of the three payment amounts are
                                // present, with missing ones skipped. For example 10, null and 2.5
                                // give 12.5. It is set only in this branch.
                                Riga.Totale = 0;
                                if (Riga.ImportoIncasso1.HasValue) Riga.Totale += Riga.ImportoIncasso1.Value;
                                if (Riga.ImportoIncasso2.HasValue) Riga.Totale += Riga.ImportoIncasso2.Value;
                                if (Riga.ImportoIncasso3.HasValue) Riga.Totale += Riga.ImportoIncasso3.Value;

                                (numlista).Add(Riga);
                            }
                            reader.Close();
                        }
                    }
                }
            }

            // Final order: Utente ascending (null users first under the default string comparer),
            // then DataMovimento newest first, then NumeroMovimento descending as text. Because it
            // compares text, "9" is placed before "10".
            ObservableCollection<Movimentiapp> lista = new ObservableCollection<Movimentiapp>((from u in numlista orderby u.Utente, u.DataMovimento descending, u.NumeroMovimento descending select u).ToList());
            return lista;
        }
    }
}
