/*
 * Reads and maintains app movements: one user's expenses ('SP') and receipts ('IC') in the window
 * after their previous closure, deletion of a movement with its item rows and their lots, a copy
 * of the lots of one item row, counts of the remaining movement types, and the setting of the
 * registered flag. Each method opens its own LibreriaDBContext and disposes it before returning,
 * so no state is shared between calls. The read methods run raw SQL on the context's connection,
 * with parameters built by ImpostaParametro. The delete and update methods work through the
 * context's sets and persist through Libreria.GestioneDB.Salvadati. Deleting a movement runs the
 * lots deletion for each item row first, and that deletion saves in its own context before the
 * item rows and the header are saved.
 */
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using MovimentiMagazzino.Model;
using static Libreria.Varie;

namespace MovimentiMagazzino.DataAccess
{
    /// <summary>
    /// classe per l'interfaccia con le tabelle dei movimenti
    /// </summary>
    public partial class MovimentiMagazzinoProvider
    {


        /// <summary>
        /// Gestione della block note per l'applicazione Pos
        /// </summary>
        /// <param name="utente"></param>
        /// <returns></returns>
        internal ObservableCollection<Movimentiapp> LeggiMovimentiDistinta(string utente,DateTime dataChiusura)
        {
            // Working list shared by both sections: expenses are added first, then receipts, and
            // the receipt section searches it by Id to group item rows under their header.
            ObservableCollection<Movimentiapp> lista = new ObservableCollection<Movimentiapp>();
            // This is the lower bound used when the user has no earlier closure: one day before
            // the closure date. For example, a closure on 10 March gives a window after 9 March up
            // to 10 March.
            DateTime dataUltimaChiusura = dataChiusura.AddDays(-1);
            #region lettura ultima dataChiusura
            // This first context only looks up the previous closure date; the two later sections
            // each open their own context.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Takes the closure with the highest Id, not the latest date, among this user's
                // closures whose date differs from the current one. A closure already recorded for
                // the same date is therefore skipped.
                string query = "select top(1) DataChiusura from VenditaBancoChiusure where Username = @utente and " +
                    "DataChiusura <> @dataodierna order by Id desc ";
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(ImpostaParametro("@utente", utente, DbType.String));
                    cmd.Parameters.Add(ImpostaParametro("@dataodierna", dataChiusura, DbType.DateTime));
                    // The raw command runs on the context's connection, so that connection is
                    // opened here; disposing the context at the end of the using block releases
                    // it.
                    db.Database.OpenConnection();
                    {

                        using (var dr = cmd.ExecuteReader())
                        {
                            // With no rows, dataUltimaChiusura keeps the one-day default set
                            // above.
                            if (dr.HasRows)
                            {
                                dr.Read();
                                dataUltimaChiusura = (DateTime)dr["DataChiusura"];
                            }
                            dr.Close();
                        }
                    }
                }
            }
            #endregion
            #region lettura blocco note
            #region spesa
            // Expenses section: each row is a complete movement with no item rows, so its
            // ListaArticoli stays empty.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string query = "select Id, Tipo, DataMovimento, NumeroMovimento, Utente, IdTipoIncasso1, IdTipoIncasso2, IdTipoIncasso3, ";
                query += "ImportoIncasso1, ImportoIncasso2, ImportoIncasso3, DescrizioneIncasso1, DescrizioneIncasso2, DescrizioneIncasso3, ImmagineSpesa, DescrizioneSpesa ";
                query += "from movimentiapp ";
                // Movements with a NULL or empty Utente are returned for every user. The lower
                // bound is exclusive and the upper bound inclusive, so a movement dated exactly at
                // the previous closure belongs to the earlier period.
                query += "where Tipo = 'SP' and (Utente is null or Utente='' or Utente = @utente) and (DataMovimento > @dataultima and DataMovimento <= @dataodierna) ";
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(ImpostaParametro("@utente", utente, DbType.String));
                    cmd.Parameters.Add(ImpostaParametro("@dataultima", dataUltimaChiusura, DbType.DateTime));
                    cmd.Parameters.Add(ImpostaParametro("@dataodierna", dataChiusura, DbType.DateTime));
                    db.Database.OpenConnection();
                    {
                        using (var dr = cmd.ExecuteReader())
                        {                            
                            while (dr.Read())
                            {
                                // Id, Tipo and DataMovimento are cast without a DBNull check, so
                                // these columns must never be NULL; every other column is checked
                                // first.
                                int idblocco = (int)dr["Id"];
                                Movimentiapp o = new Movimentiapp();
                                o = new Movimentiapp();
                                o.ListaArticoli = new ObservableCollection<Movimentiapparticoli>();
                                o.Id = idblocco;
                                o.Tipo = (string)dr["Tipo"];
                                o.DataMovimento = (DateTime)dr["DataMovimento"];
                                if (dr["NumeroMovimento"] != DBNull.Value)
                                    o.NumeroMovimento = (string)dr["NumeroMovimento"];
                                if (dr["Utente"] !=DBNull.Value)
                                    o.Utente = (string)dr["Utente"];
                                if (dr["IdTipoIncasso1"] != DBNull.Value)
                                    o.IdTipoIncasso1 = (int?)dr["IdTipoIncasso1"];
                                if (dr["IdTipoIncasso2"] != DBNull.Value)
                                    o.IdTipoIncasso2 = (int?)dr["IdTipoIncasso2"];
                                if (dr["IdTipoIncasso3"] != DBNull.Value)
                                    o.IdTipoIncasso3 = (int?)dr["IdTipoIncasso3"];
                                if (dr["ImportoIncasso1"] != DBNull.Value)
                                    o.ImportoIncasso1 = (decimal?)dr["ImportoIncasso1"];
                                if (dr["ImportoIncasso2"] != DBNull.Value)
                                    o.ImportoIncasso2 = (decimal?)dr["ImportoIncasso2"];
                                if (dr["ImportoIncasso3"] != DBNull.Value)
                                    o.ImportoIncasso3 = (decimal?)dr["ImportoIncasso3"];
                                if (dr["DescrizioneIncasso1"] != DBNull.Value)
                                    o.DescrizioneIncasso1 = (string)dr["DescrizioneIncasso1"];
                                if (dr["DescrizioneIncasso2"] != DBNull.Value)
                                    o.DescrizioneIncasso2 = (string)dr["DescrizioneIncasso2"];
                                if (dr["DescrizioneIncasso3"] != DBNull.Value)
                                    o.DescrizioneIncasso3 = (string)dr["DescrizioneIncasso3"];
                                if (dr["ImmagineSpesa"] != DBNull.Value)
                                    o.ImmagineSpesa = (string)dr["ImmagineSpesa"];
                                if (dr["DescrizioneSpesa"] != DBNull.Value)
                                    o.DescrizioneSpesa = (string)dr["DescrizioneSpesa"];
                                // Totale is the sum of the three amounts, with NULL amounts
                                // skipped. For example, 10.00, NULL and 2.50 give 12.50, and three
                                // NULLs give 0.
                                o.Totale = 0;
                                if (o.ImportoIncasso1 != null) o.Totale += (decimal)o.ImportoIncasso1;
                                if (o.ImportoIncasso2 != null) o.Totale += (decimal)o.ImportoIncasso2;
                                if (o.ImportoIncasso3 != null) o.Totale += (decimal)o.ImportoIncasso3;
                                lista.Add(o);
                            }
                            dr.Close();
                        }
                    }
                }
            }
            #endregion

            #region incasso
            // Receipts section: the query returns one row per item row joined to its header, so a
            // receipt with three item rows comes back three times. Because the join to
            // movimentiapp is an inner join, a receipt with no item rows is not returned at all.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string query = string.Format("select movimentiapparticoli.Id as idart, movimentiapparticoli.IdMovimentiApp, movimentiapparticoli.IdArticolo, movimentiapparticoli.Quantita, movimentiapparticoli.PrezzoUnitario, ");
                query += "movimentiapparticoli.Sconto01, movimentiapparticoli.Sconto02, movimentiapparticoli.Sconto03, movimentiapparticoli.ScontoImporto, TipoRigo, DescrizioneRIga, IdPartitaScadenza, movimentiapparticoli.IdMovimentiMagazzino, movimentiapp.Utente, ";
                query += "movimentiapp.Id as idapp, movimentiapp.Tipo, movimentiapp.DataMovimento, movimentiapp.NumeroMovimento, movimentiapp.IdClifor, movimentiapp.IdDeposito, movimentiapp.IdDestinazione, ";
                query += "movimentiapp.IdTipoIncasso1, movimentiapp.IdTipoIncasso2, movimentiapp.IdTipoIncasso3, ";
                query += "movimentiapp.ImportoIncasso1, movimentiapp.ImportoIncasso2, movimentiapp.ImportoIncasso3, ";
                query += "movimentiapp.DescrizioneIncasso1, movimentiapp.DescrizioneIncasso2, movimentiapp.DescrizioneIncasso3, movimentiapp.ImmagineSpesa, movimentiapp.DescrizioneSpesa, ";
                query += "anagrafica.RagionprineVane, deposito.Descrizione as deposito, articoli.Descrizione as articolo, partite.IdAziendaAttivita ";
                query += "from movimentiapparticoli ";
                query += "inner join movimentiapp on movimentiapp.Id = movimentiapparticoli.IdMovimentiApp  ";
                query += "left outer join clifor on clifor.Id = movimentiapp.IdClifor ";
                query += "left outer join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                query += "left outer join deposito on deposito.Id = movimentiapp.IdDeposito ";
                query += "left outer join articoli on articoli.Id = movimentiapparticoli.IdArticolo ";
                query += "left outer join partitescadenze on partitescadenze.Id = movimentiapparticoli.IdPartitaScadenza ";
                query += "left outer join  partite on partite.Id = partitescadenze.IdPartite ";
                // Same user rule and the same half-open date window as the expenses query, applied
                // to the header columns.
                query += "where movimentiapp.Tipo = 'IC' and (movimentiapp.Utente is null or movimentiapp.Utente = '' or movimentiapp.Utente = @utente) and (movimentiapp.DataMovimento > @dataultima and movimentiapp.DataMovimento <= @dataodierna) ";
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    cmd.Parameters.Add(ImpostaParametro("@utente", utente, DbType.String));
                    cmd.Parameters.Add(ImpostaParametro("@dataultima", dataUltimaChiusura, DbType.DateTime));
                    cmd.Parameters.Add(ImpostaParametro("@dataodierna", dataChiusura, DbType.DateTime));
                    db.Database.OpenConnection();
                    {
                        using (var dr = cmd.ExecuteReader())
                        {
                            while (dr.Read())
                            {
                                // The header Id is read through the alias idapp and the item Id
                                // through idart, because both tables have an Id column.
                                int idapp = (int)dr["idapp"];
                                Movimentiapp o = new Movimentiapp();
                                // A receipt is built only from bridator first row. Later rows for the
                                // same Id only add their item to the entry already in the list.
                                // The lookup also scans the expenses already added, but those can
                                // never match because Id is the key of the same table.
                                if (lista.FirstOrDefault(x => x.Id ==idapp) == null)
                                {
                                    o = new Movimentiapp();
                                    o.ListaArticoli = new ObservableCollection<Movimentiapparticoli>();
                                    o.Id = idapp;
                                    o.Tipo = (string)dr["Tipo"];
                                    o.DataMovimento = (DateTime)dr["DataMovimento"];
                                    // When NumeroMovimento is NULL, the Id is used as text, so
                                    // every receipt has a number for the final sort.
                                    if (dr["NumeroMovimento"]!=DBNull.Value)
                                        o.NumeroMovimento = (string)dr["NumeroMovimento"];
                                    else o.NumeroMovimento = o.Id.ToString();
                                    if (dr["IdClifor"] != DBNull.Value)
                                    {
                                        // RagionprineVane and the depot description come from left
                                        // joins. They are read only when the matching foreign key
                                        // is present.
                                        o.IdClifor = (int?)dr["IdClifor"];
                                        o.RagionprineVane = (string)dr["RagionprineVane"];
                                    }
                                    // The depot description is read only when IdDeposito is set,
                                    // like the name above.
                                    if (dr["IdDeposito"] != DBNull.Value)
                                    {
                                        o.IdDeposito = (int?)dr["IdDeposito"];
                                        o.Deposito = (string)dr["deposito"];
                                    }
                                    if (dr["IdDestinazione"] != DBNull.Value)
                                        o.IdDestinazione = (int?)dr["IdDestinazione"];
                                    if (dr["Utente"] !=DBNull.Value)
                                        o.Utente = (string)dr["Utente"];
                                    if (dr["IdTipoIncasso1"] != DBNull.Value)
                                        o.IdTipoIncasso1 = (int?)dr["IdTipoIncasso1"];
                                    if (dr["IdTipoIncasso2"] != DBNull.Value)
                                        o.IdTipoIncasso2 = (int?)dr["IdTipoIncasso2"];
                                    if (dr["IdTipoIncasso3"] != DBNull.Value)
                                        o.IdTipoIncasso3 = (int?)dr["IdTipoIncasso3"];
                                    if (dr["ImportoIncasso1"] != DBNull.Value)
                                        o.ImportoIncasso1 = (decimal?)dr["ImportoIncasso1"];
                                    if (dr["ImportoIncasso2"] != DBNull.Value)
                                        o.ImportoIncasso2 = (decimal?)dr["ImportoIncasso2"];
                                    if (dr["ImportoIncasso3"] != DBNull.Value)
                                        o.ImportoIncasso3 = (decimal?)dr["ImportoIncasso3"];
                                    if (dr["DescrizioneIncasso1"] != DBNull.Value)
                                        o.DescrizioneIncasso1 = (string)dr["DescrizioneIncasso1"];
                                    if (dr["DescrizioneIncasso2"] != DBNull.Value)
                                        o.DescrizioneIncasso2 = (string)dr["DescrizioneIncasso2"];
                                    if (dr["DescrizioneIncasso3"] != DBNull.Value)
                                        o.DescrizioneIncasso3 = (string)dr["DescrizioneIncasso3"];
                                    if (dr["ImmagineSpesa"] != DBNull.Value)
                                        o.ImmagineSpesa = (string)dr["ImmagineSpesa"];
                                    if (dr["DescrizioneSpesa"] != DBNull.Value)
                                        o.DescrizioneSpesa = (string)dr["DescrizioneSpesa"];
                                    // Only receipts set swSelezionato here; the expense rows above
                                    // do not touch it.
                                    o.swSelezionato = false;
                                    // Totale is not computed for receipts in this method; only the
                                    // expense branch sums the amounts.
                                    lista.Add(o);
                                }
                                else
                                {
                                    // A later row of a receipt already in the list reuses that
                                    // entry, so its item row is appended to the same
                                    // ListaArticoli.
                                    o = lista.FirstOrDefault(x => x.Id == idapp);
                                }
                                // Each result row becomes exactly one item row, added to its
                                // receipt in the order the reader returns them.
                                Movimentiapparticoli riga = new Movimentiapparticoli();
                                riga.Id = (int)dr["idart"];
                                riga.IdMovimentiApp = (int)dr["IdMovimentiApp"];
                                if (dr["IdArticolo"] != DBNull.Value)
                                    riga.IdArticolo = (int?)dr["IdArticolo"];
                                // The article description comes from a left join, so it is NULL
                                // when IdArticolo is NULL or matches no article.
                                if (dr["articolo"] != DBNull.Value)
                                    riga.Descrizione = (string)dr["articolo"];
                                if (dr["Quantita"] != DBNull.Value)
                                    riga.Quantita = (decimal?)dr["Quantita"];
                                if (dr["PrezzoUnitario"] != DBNull.Value)
                                    riga.PrezzoUnitario = (decimal?)dr["PrezzoUnitario"];
                                if (dr["Sconto01"] != DBNull.Value)
                                    riga.Sconto01 = (decimal?)dr["Sconto01"];
                                if (dr["Sconto02"] != DBNull.Value)
                                    riga.Sconto02 = (decimal?)dr["Sconto02"];
                                if (dr["Sconto03"] != DBNull.Value)
                                    riga.Sconto03 = (decimal?)dr["Sconto03"];
                                if (dr["ScontoImporto"] != DBNull.Value)
                                    riga.ScontoImporto = (decimal?)dr["ScontoImporto"];
                                if (dr["TipoRigo"] != DBNull.Value)
                                    riga.TipoRigo = (string)dr["TipoRigo"];
                                if (dr["DescrizioneRIga"] != DBNull.Value)
                                    riga.DescrizioneRIga = (string)dr["DescrizioneRIga"];
                                if (dr["IdPartitaScadenza"] != DBNull.Value)
                                    riga.IdPartitaScadenza = (int?)dr["IdPartitaScadenza"];
                                if (dr["IdMovimentiMagazzino"] != DBNull.Value)
                                    riga.IdMovimentiMagazzino = (int?)dr["IdMovimentiMagazzino"];
                                // The activity comes through the payment deadline to bridator partita.
                                // It stays null when the row has no IdPartitaScadenza.
                                if (dr["IdAziendaAttivita"] != DBNull.Value)
                                    riga.IdAttivita = (int?)dr["IdAziendaAttivita"];
                                // The item row is added whether the header was created on this row
                                // or found in the list.
                                o.ListaArticoli.Add(riga);
                            }
                            dr.Close();
                        }
                    }
                }
            }
            #endregion
            #endregion
            // The result is sorted newest first, then by NumeroMovimento descending as text, so
            // "9" comes before "10" on the same date. Expenses and receipts are mixed in one
            // sequence, and a new collection is returned in place of the working list.
            var collectionOrdered = new ObservableCollection<Movimentiapp>(lista.OrderByDescending(x => x.DataMovimento).ThenByDescending(z=>z.NumeroMovimento));
            return collectionOrdered;
        }

        /// <summary>
        /// Cancellazione movimento block note
        /// </summary>
        /// <param name="id"></param>
        internal void CancellaMovimentoApp(int id)
        {
            // This context tracks the item rows and the header removed below, and they are saved
            // together at the end.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The item row Ids are read into a list with ToList before the loop, so the query
                // has finished before any entity is removed.
                var query = (from appart in db.movimentiapparticoli where appart.IdMovimentiApp == id select appart.Id).ToList();
                foreach (var item in query)
                {
                    // The lots of each item row are deleted and saved in a separate context before
                    // that item row is marked for removal here.
                    CancellaMovimentoAppLotti(item);
                    // The item row is loaded again by Id in this context so that the context
                    // tracks it and can remove it.
                    var rigo = db.movimentiapparticoli.FirstOrDefault(z => z.Id == item);
                    db.movimentiapparticoli.Remove(rigo);
                }
                // The header is removed last, after all bridator item rows, and everything in this
                // context is saved together. An id with no item rows still deletes bridator header.
                var testata = db.movimentiapp.FirstOrDefault(z => z.Id == id);
                db.movimentiapp.Remove(testata);
                // One call persists the removal of every item row and of the header; the lots were
                // already saved by the calls above.
                Libreria.GestioneDB.Salvadati(db);
            }
        }
        /// <summary>
        /// Carica la lista di articoli con lotti inseriti
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public ObservableCollection<Movimentiapplotti> CaricaMovimentoAppLotti(int id)
        {
            // An empty collection is returned when the item row has no lots.
            ObservableCollection<Movimentiapplotti> lista = new ObservableCollection<Movimentiapplotti>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // id is the Id of an item row (IdMovimentiappArticolo), not of a movement header.
                var query = from movapp in db.movimentiapplotti where movapp.IdMovimentiappArticolo == id select movapp;
                foreach(var item in query)
                {
                    Movimentiapplotti oNew = new Movimentiapplotti();
                    
                    // Each lot is passed to CopiaProprieta with a new Movimentiapplotti, and the
                    // new object, not the queried entity, is added to the list that outlives the
                    // context.
                    Libreria.GestioneDB.CopiaProprieta(item,oNew);
                    lista.Add(oNew);
                }
            }
            return lista;
        }

        /// <summary>
        /// cancellazione dei movimetnid e lotti
        /// </summary>
        /// <param name="id"></param>
        private void CancellaMovimentoAppLotti(int id)
        {
            // It is called by CancellaMovimentoApp once for each item row, before that row is
            // removed in the caller's own context.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The filter is on IdMovimentiappArticolo, so id must be an item row Id.
                var quelle = from z in db.movimentiapplotti where z.IdMovimentiappArticolo == id select z;
                foreach (var item in quelle)
                {
                    db.movimentiapplotti.Remove(item);
                }
                // Salvadati is called even when the item row has no lots and nothing was removed.
                Libreria.GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Lista movimenti e blocchi note inviati fatture
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<ContaApp> Listamovimentiapp()
        {
            // Gets one entry per movement type other than the notebook types, with the number of
            // movements of that type.
            ObservableCollection<ContaApp> lista = new ObservableCollection<ContaApp>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string query;
                // Types 'V', 'SP' and 'IC' are excluded and the rest are grouped by Tipo. If only
                // those three types exist, the list is empty.
                query = string.Format("select Tipo, count(*) as numeri from movimentiapp where tipo !='V' and tipo !='SP' and tipo !='IC' GROUP BY Tipo");
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    db.Database.OpenConnection();
                    using (var dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            ContaApp oContaApp = new ContaApp();
                            oContaApp.Tipo = (string)dr["Tipo"];
                            // The count is cast directly to int, so the count(*) column must come
                            // back as a 32-bit integer.
                            oContaApp.Numeri = (int)dr["numeri"];
                            lista.Add(oContaApp);
                        }
                        dr.Close();
                    }
                }
            }
            return lista;
        }
        /// <summary>
        /// Aggiorna movimento block note
        /// </summary>
        /// <param name="id"></param>
        internal void AggiornaMovimentoApp(int id, bool swblocco)
        {
            // Sets the registered flag of a single movement and saves it at once.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when no movement has this id, whereas the
                // delete method above uses FirstOrDefault.
                var opercheck = db.movimentiapp.First(x => x.Id == id);
                // swblocco is stored as it is, so the same call both sets and clears the flag.
                opercheck.swRegistrato = swblocco;
                Libreria.GestioneDB.Salvadati(db);
            }
        }

    }
}
