/*
 * Reads and updates warehouse data for the movements module. Each method opens its own
 * LibreriaDBContext (one also opens a LibreriaSystemContext) and disposes it before returning, so
 * calls share no state and can run in any order. Reads use either LINQ or raw SQL commands on the
 * context's own connection, and rows are mapped by hand into model objects, often in
 * ObservableCollections. For supplier imports, TrovaArticolo finds an article from supplier code
 * or barcode, AggiornaArticoloFornitore writes the rows that lookup searches, CercaDocumento
 * detects a document already entered, GetTabellaFe lists incoming e-invoices with no linked
 * movement, and AggiornaTabfeImport sets that link.
 */
using Libreria;
using Libreria.DataContext;
using System;
using System.Buffers;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using FatturazioneElettronica.Scripts;
using FatturazioneElettronica.Model;
using System.IO.Compression;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using MovimentiMagazzino.Model;
using System.Web;
using System.Data.Common;

namespace MovimentiMagazzino.DataAccess
{
    public partial class MovimentiMagazzinoProvider
    {

        #region Leggi Chiusure

        /// <summary>
        /// Returns the closings whose DataChiusura equals dataLavoro exactly, time part included,
        /// so a dataLavoro carrying a time only matches rows stored with that same time.
        /// </summary>
        internal ObservableCollection<Venditabancochiusure> LeggiChiusure(DateTime dataLavoro)
        {
            ObservableCollection<Venditabancochiusure> VenditabancochiusureObservable = new ObservableCollection<Venditabancochiusure>();

            try
            {
                // Any exception from here on goes to GestoreErrori and is not rethrown. The caller
                // then gets whatever the collection holds at that moment: empty if the query
                // failed, partial if a copy failed.
                using (LibreriaDBContext DBContext = new LibreriaDBContext())
                {
                    // Legge le chiusure della data di lavoro
                    var datachiusuranew = (from Tchiusure in DBContext.venditabancochiusure where Tchiusure.DataChiusura == dataLavoro
                                    select new { chiusura = Tchiusure }).ToList();
                    foreach (var item in datachiusuranew)
                    {
                        Venditabancochiusure ppianoconti = new MovimentiMagazzino.Model.Venditabancochiusure();
                        // Copies each database entity into a separate MovimentiMagazzino model
                        // object, so the returned items are not tracked by the context that is
                        // disposed below.
                        Libreria.GestioneDB.CopiaProprieta<Libreria.Model.venditabancochiusure, Venditabancochiusure>(item.chiusura, ppianoconti);

                        VenditabancochiusureObservable.Add(ppianoconti);
                    }
                }
            }
            catch (Exception ex)
            {
                Libreria.ManageErrori.GestoreErrori(ex);
            }
            return VenditabancochiusureObservable;
        }

        /// <summary>
        /// Finds the most recent closing date for the current user's technician, skipping
        /// dataIncassi itself. It follows utenti (by InfoGlobali.CodiceUtente) to IdTecnico, then
        /// tecnici to Sigla, and uses that Sigla as the Username filter.
        /// </summary>
        internal DateTime GetDataUltimaChiusura(DateTime dataIncassi)
        {
            int? idtecnico = null;
            string utente = string.Empty;
            // Fallback result when the query finds nothing. For example, dataIncassi 10 March with
            // no matching closing returns 9 March.
            DateTime datainiziale = dataIncassi.AddDays(-1);
            // Controllo utente abbinato al tecnico
            using (LibreriaSystemContext DBContext = new LibreriaSystemContext())
            {
                // First throws if no user row matches. Nothing here catches it, so the exception
                // reaches the caller.
                idtecnico = (from x in DBContext.utenti where x.Codice == InfoGlobali.CodiceUtente select x).First().IdTecnico;
            }
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                // First throws here too when no technician row has the given id.
                utente = (from x in DBContext.tecnici where x.Id == idtecnico select x).First().Sigla;
            }
            string sql;
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                // top(1) with order by Id desc picks the last inserted closing, not the one with
                // the latest date. The <> test drops only rows whose DataChiusura equals
                // dataIncassi exactly.
                sql = "select top(1) DataChiusura from VenditaBancoChiusure where Username = @utente and DataChiusura <> @dataodierna order by Id desc ";
                using (DbCommand DbCmd = DBContext.Database.GetDbConnection().CreateCommand())
                {
                    DbCmd.CommandText = sql;

                    // aggiunge Parametri
                    DbCmd.Parameters.Add((DbParameter)Varie.ImpostaParametro("@utente", utente, DbType.String));
                    DbCmd.Parameters.Add((DbParameter)Varie.ImpostaParametro("@dataodierna", dataIncassi, DbType.DateTime));

                    // A command created from GetDbConnection does not open the connection by
                    // itself. OpenConnection opens it through the context, so disposing the
                    // context at the end of the using block releases it.
                    DBContext.Database.OpenConnection();
                    using (var reader = DbCmd.ExecuteReader())
                    {
                        // With no rows, datainiziale keeps the day-before fallback set above.
                        if (reader.HasRows == true)
                        {
                            reader.Read();
                            datainiziale = (DateTime)(reader["DataChiusura"]);
                        }
                    }
                }
            }
            return datainiziale;
        }
        #endregion

        /// <summary>
        /// Lists every movement whose document type is 'BZ', with its document code, in whatever
        /// order the server returns. There is no other filter.
        /// </summary>
        internal ObservableCollection<ListaBozze> LeggiModelliBozze()
        {
            ObservableCollection<ListaBozze> BozzeObservable = new ObservableCollection<ListaBozze>();
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                string sql = "select movimentimagazzino.Id, DataDocumento,NumeroDocumento,RiferimentiDocumento, documentimagazzino.Codice from movimentimagazzino ";
                sql += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzino.IdDocumentiMagazzino ";
                sql += "where documentimagazzino.TipoDocumento = 'BZ' ";
                using (DbCommand DbCmd = DBContext.Database.GetDbConnection().CreateCommand())
                {
                    DbCmd.CommandText = sql;
                    DBContext.Database.OpenConnection();
                    using (var reader = DbCmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            ListaBozze bozze = new ListaBozze();
                            // Id, DataDocumento and Codice are unboxed without a DBNull check, so
                            // a null in any of them throws InvalidCastException. The two optional
                            // columns below stay at the model default when null.
                            bozze.Id = (int)reader["Id"];
                            bozze.DataDocumento = (DateTime)reader["DataDocumento"];
                            if (reader["NumeroDocumento"] != System.DBNull.Value)
                                bozze.NumeroDocumento = (string)reader["NumeroDocumento"];
                            bozze.DocumentoMagazzino = (string)reader["Codice"];
                            if (reader["RiferimentiDocumento"] != System.DBNull.Value)
                                bozze.RiferimentiDocumento = (string)reader["RiferimentiDocumento"];

                            BozzeObservable.Add(bozze);
                        }
                    }
                }
            }
            return BozzeObservable;
        }


        /// <summary>
        /// Looks up the sellable article linked to a non-sellable article. The link must also have
        /// a warehouse movement, for counterparty idclifor, that contains the link's own
        /// IdArticolo. Returns null when no row matches.
        /// </summary>
        internal CtrRicambi CtrRicambi(int idarticolo, int idclifor)
        {
            CtrRicambi CtrRicambi = null;
            string sql = string.Empty;
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                sql += "select distinct(articoliricambiconsumabili.Id), articoli.Id as idarticolo, articoli.Codice, articoli.Descrizione  ";
                sql += "from articoliricambiconsumabili ";
                sql += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.IdArticolo = articoliricambiconsumabili.IdArticolo ";
                sql += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
                // Left join: if the sellable article is missing, Codice and Descrizione come back
                // null and the matching properties stay unset.
                sql += "left outer join articoli on articoli.Id = articoliricambiconsumabili.IdArticoloVendibile ";
                sql += "where IdArticoloNonVendibile = @idarticolo and IdClifor = @idclifor";

                using (DbCommand DbCmd = DBContext.Database.GetDbConnection().CreateCommand())
                {
                    DbCmd.CommandText = sql;
                    DbCmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    DbCmd.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));

                    DBContext.Database.OpenConnection();
                    using (var reader = DbCmd.ExecuteReader())
                    {
                        // Only the first row is read. The query has no ORDER BY, so when several
                        // links match, which one is used is not determined.
                        if (reader.HasRows == true)
                        {
                            reader.Read();
                            CtrRicambi = new Model.CtrRicambi();

                            if (reader["IdArticolo"] != System.DBNull.Value)
                                CtrRicambi.IdArticolo = (int)reader["idarticolo"];
                            if (reader["Codice"] != System.DBNull.Value)
                                CtrRicambi.Codice = (string)reader["Codice"];
                            if (reader["Descrizione"] != System.DBNull.Value)
                                CtrRicambi.Descrizione = (string)reader["Descrizione"];
                        }
                        reader.Close();
                    }
                }
            }

            return CtrRicambi;
        }

        /// <summary>
        /// Returns all spare/consumable links of one article. articoli is joined twice, under the
        /// aliases articolosi and articolono, to fetch code and description for both the sellable
        /// and the non-sellable side.
        /// </summary>
        internal ObservableCollection<LibreriaMagazzino.Model.Articoliricambiconsumabili> LeggiRicambi(int idarticolo)
        {
            ObservableCollection<Articoliricambiconsumabili> articoliricambi = new ObservableCollection<Articoliricambiconsumabili>();

            string sql = string.Empty;
            sql += "select articoliricambiconsumabili.Id, IdArticolo, IdArticoloVendibile, IdArticoloNonVendibile, ";
            sql += "       articolosi.Codice as codicesi, articolosi.Descrizione as descrizionesi, articolono.Codice as codiceno, articolono.Descrizione as descrizioneno ";
            sql += "from articoliricambiconsumabili ";
            sql += "left outer join articoli as articolosi on articolosi.Id = articoliricambiconsumabili.IdArticoloVendibile ";
            sql += "left outer join articoli as articolono on articolono.Id = articoliricambiconsumabili.IdArticoloNonVendibile ";
            sql += "where IdArticolo = @idarticolo";
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                using (DbCommand DbCmd = DBContext.Database.GetDbConnection().CreateCommand())
                {
                    DbCmd.CommandText = sql;
                    DbCmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));

                    DBContext.Database.OpenConnection();
                    using (var reader = DbCmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            LibreriaMagazzino.Model.Articoliricambiconsumabili art = new LibreriaMagazzino.Model.Articoliricambiconsumabili();

                            // Id and IdArticolo are read without a null check. Every other column
                            // may be null and is then left at the model default.
                            art.Id = (int)reader["Id"];
                            art.IdArticolo = (int)reader["IdArticolo"];
                            if (reader["IdArticoloVendibile"] != System.DBNull.Value)
                                art.IdArticoloVendibile = (int)reader["IdArticoloVendibile"];
                            if (reader["codicesi"] != System.DBNull.Value)
                                art.CodiceSi = (string)(reader["codicesi"]);
                            if (reader["IdArticoloNonVendibile"] != System.DBNull.Value)
                                art.IdArticoloNonVendibile = (int)reader["IdArticoloNonVendibile"];
                            if (reader["codiceno"] != System.DBNull.Value)
                                art.CodiceNo = (string)(reader["codiceno"]);
                            if (reader["descrizionesi"] != System.DBNull.Value)
                                art.DescrizioneSI = (string)(reader["descrizionesi"]);
                            if (reader["descrizioneno"] != System.DBNull.Value)
                                art.DescrizioneNO = (string)(reader["descrizioneno"]);

                            articoliricambi.Add(art);
                        }
                        reader.Close();
                    }
                }
            }

            return articoliricambi;
        }

        /// <summary>
        /// Resolves an imported line to an article id in three steps, each run only if the earlier
        /// ones found nothing: supplier article code in articoliclifor, then barcode in
        /// articoliclifor for the same supplier, then barcode in articolibarcode for any supplier.
        /// Returns 0 when nothing matches.
        /// </summary>
        internal int TrovaArticolo(int idfornitore, string codicearticoloimport, string codicebarraimport)
        {
            int IdArticolo = 0;
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                // An empty or null supplier code skips the first step. For example, code null with
                // barcode 8001234567890 found only in articolibarcode for article 42 returns 42.
                if (!string.IsNullOrEmpty(codicearticoloimport))
                {
                    // Controllo se esiste su codice articolo associato al fornitore
                    var articoloclifor = (from x in DBContext.articoliclifor where x.IdCliente == idfornitore && x.CodiceArticolo == codicearticoloimport select x).FirstOrDefault();
                    if (articoloclifor != null)
                        IdArticolo = articoloclifor.IdArticolo;
                }

                // IdArticolo == 0 doubles as "not found yet", which is how the later steps know to
                // run.
                if (IdArticolo == 0 && !string.IsNullOrEmpty(codicebarraimport))
                {
                    // Controllo se esiste su articoli clifor
                    var articoloclifor = (from x in DBContext.articoliclifor where x.IdCliente == idfornitore && x.BarCode == codicebarraimport select x).FirstOrDefault();
                    if (articoloclifor != null)
                        IdArticolo = articoloclifor.IdArticolo;
                }
                if (IdArticolo == 0 && !string.IsNullOrEmpty(codicebarraimport))
                {
                    // Controllo se esiste su articolibarcode
                    var articolibarcode = (from x in DBContext.articolibarcode where x.BarCode == codicebarraimport select x).FirstOrDefault();
                    if (articolibarcode != null)
                        IdArticolo = articolibarcode.IdArticolo;
                }

            }
            return IdArticolo;
        }

        /// <summary>
        /// Inserts a new articoliclifor row for the supplier and, when a barcode is given, a new
        /// articolibarcode row. It does not check whether an equal row already exists, so repeated
        /// calls add duplicates.
        /// </summary>
        internal void AggiornaArticoloFornitore(int idfornitore, int idarticolo, string codicearticoloimport, string codicebarraimport)
        {
            // aggiorna in anagrafica articoliclifor gli articoli
            if (string.IsNullOrEmpty(codicearticoloimport) && string.IsNullOrEmpty(codicebarraimport))
                return;

            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                Libreria.Model.articoliclifor articoliclifor = new Libreria.Model.articoliclifor();
                articoliclifor.IdArticolo = idarticolo;
                articoliclifor.IdCliente = idfornitore;
                // When only a barcode was imported, CodiceArticolo is stored as the null or empty
                // string received.
                articoliclifor.CodiceArticolo = codicearticoloimport;
                if (!string.IsNullOrEmpty(codicebarraimport))
                {
                    articoliclifor.BarCode = codicebarraimport;
                    // Barcode type comes only from bridator length: 8 characters give "8", 13 give
                    // "13", any other length gives "39".
                    if (codicebarraimport.Length == 8)
                        articoliclifor.TipoBarCode = "8";
                    else if (codicebarraimport.Length == 13)
                        articoliclifor.TipoBarCode = "13";
                    else
                        articoliclifor.TipoBarCode = "39";
                }
                DBContext.articoliclifor.Add(articoliclifor);
                // The bool returned by Salvadati is not used. Whether the insert succeeded is
                // judged only by the Id check below.
                bool risp = Libreria.GestioneDB.Salvadati(DBContext);
                // An Id still 0 after saving means no generated key came back. The entity, still
                // in Added state, is removed, the empty change set is saved, and then the entity
                // is added and saved again with plain SaveChanges. Exceptions from this second
                // attempt are not caught here.
                if (articoliclifor.Id == 0)
                {
                    DBContext.articoliclifor.Remove(articoliclifor);
                    DBContext.SaveChanges();
                    DBContext.articoliclifor.Add(articoliclifor);
                    DBContext.SaveChanges();
                }

                if (!string.IsNullOrEmpty(codicebarraimport))
                {
                    // A barcode is also stored in the general articolibarcode table, which the
                    // last lookup step of TrovaArticolo searches without a supplier filter.
                    Libreria.Model.articolibarcode articolibarcode = new Libreria.Model.articolibarcode();
                    articolibarcode.IdArticolo = idarticolo;
                    articolibarcode.BarCode = codicebarraimport;
                    // Same length rule as used for TipoBarCode in articoliclifor above.
                    if (codicebarraimport.Length == 8)
                        articolibarcode.TipoBarCode = "8";
                    else if (codicebarraimport.Length == 13)
                        articolibarcode.TipoBarCode = "13";
                    else
                        articolibarcode.TipoBarCode = "39";

                    DBContext.articolibarcode.Add(articolibarcode);
                    risp = Libreria.GestioneDB.Salvadati(DBContext);
                    // Same retry sequence as for articoliclifor, applied to the barcode row.
                    if (articolibarcode.Id == 0)
                    {
                        DBContext.articolibarcode.Remove(articolibarcode);
                        DBContext.SaveChanges();
                        DBContext.articolibarcode.Add(articolibarcode);
                        DBContext.SaveChanges();
                    }

                }
            }
        }

        /// <summary>
        /// True when a movement already exists with the same supplier, document date and number. A
        /// null date here is compared against stored values by the query provider, so the outcome
        /// with null depends on bridator translation.
        /// </summary>
        internal bool CercaDocumento(int idfornitore, DateTime? dataDocumento, string numerodocumento)
        {
            bool trovadoc = false;
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                // NumeroDocumento is compared by exact string equality, so a number that differs
                // only in formatting is not treated as the same document.
                var documento = (from x in DBContext.movimentimagazzino where x.IdClifor == idfornitore && x.DataDocumento == dataDocumento && x.NumeroDocumento == numerodocumento select x).FirstOrDefault();
                if (documento != null)
                    trovadoc = true;
            }

            return trovadoc;
        }

        /// <summary>
        /// Returns the e-invoices for one company and one counterparty whose Provenienza is 'A' and
        /// which have no warehouse movement linked yet. The join with anagrafica adds the
        /// RagionprineVane column.
        /// </summary>
        internal ObservableCollection<Tabellafe> GetTabellaFe(int idazienda, int idanagrafica)
        {
            ObservableCollection<Tabellafe> tabellafe = new ObservableCollection<Tabellafe>();

            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                // tabellafe.* supplies every column read below by name. Versione is the file name
                // of a joined attachment, or null when there is none.
                string sql = "select tabellafe.*, RagionprineVane, documentiallegati.NomeFile as Versione from tabellafe ";
                sql += "inner join anagrafica on anagrafica.Id = tabellafe.IdAnagrafica ";
                // Left join on attachments with Provenienza 'FE': an invoice with several
                // attachments appears once per attachment, each with bridator own Versione file name.
                sql += "left outer join documentiallegati on documentiallegati.Provenienza = 'FE' and documentiallegati.IdProvenienza = tabellafe.Id ";
                // IdMovimentoMagazzino is null is the "not imported yet" filter. Once
                // AggiornaTabfeImport sets that column, the invoice drops out of this list.
                sql += "where IdAzienda = @idazienda and idanagrafica = @idanagrafica and tabellafe.Provenienza = 'A' and tabellafe.IdMovimentoMagazzino is null ";

                using (DbCommand DbCmd = DBContext.Database.GetDbConnection().CreateCommand())
                {
                    DbCmd.CommandText = sql;
                    DbCmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", idazienda, DbType.Int32));
                    DbCmd.Parameters.Add(Varie.ImpostaParametro("@idanagrafica", idanagrafica, DbType.Int32));

                    DBContext.Database.OpenConnection();
                    using (var reader = DbCmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            Tabellafe fe = new Tabellafe();
                            // The columns read here without a DBNull check must be non-null in
                            // every returned row, or unboxing throws InvalidCastException.
                            fe.Id = (int)reader["Id"];
                            fe.IdStudio = (int)reader["IdStudio"];
                            fe.Esercizio = (int)reader["Esercizio"];
                            fe.Provenienza = (string)reader["Provenienza"];
                            fe.IdProvenienza = (int)reader["IdProvenienza"];
                            if (reader["Utente"] != DBNull.Value)
                                fe.Utente = (string)reader["Utente"];
                            if (reader["NomeFile"] != DBNull.Value)
                                fe.NomeFile = (string)reader["NomeFile"];
                            if (reader["DataOraInvio"] != DBNull.Value)
                                fe.DataOraInvio = (DateTime)reader["DataOraInvio"];
                            fe.swInvio = (bool)reader["swInvio"];
                            fe.swConsegna = (bool)reader["swConsegna"];
                            fe.DataDocumento = (DateTime)reader["DataDocumento"];
                            fe.NumeroDocumento = (string)reader["NumeroDocumento"];
                            if (reader["IdAnagrafica"] != DBNull.Value)
                                fe.IdAnagrafica = (int)reader["IdAnagrafica"];
                            if (reader["DocumentGuid"] != DBNull.Value)
                                fe.DocumentGuid = (string)reader["DocumentGuid"];
                            if (reader["IdAzienda"] != DBNull.Value)
                                fe.IdAzienda = (short)reader["IdAzienda"];
                            if (reader["RiferimentoAmministrazione"] != DBNull.Value)
                                fe.RiferimentoAmministrazione = (string)reader["RiferimentoAmministrazione"];
                            if (reader["Descrizione"] != DBNull.Value)
                                fe.Descrizione = (string)reader["Descrizione"];
                            if (reader["CodiceSDI"] != DBNull.Value)
                                fe.CodiceSDI = (string)reader["CodiceSDI"];
                            if (reader["swImportato"] != DBNull.Value)
                                fe.swImportato = (bool)reader["swImportato"];
                            if (reader["swIntermediario"] != DBNull.Value)
                                fe.swIntermediario = (bool)reader["swIntermediario"];
                            if (reader["DataOraCreazione"] != DBNull.Value)
                                fe.DataOraCreazione = (DateTime)reader["DataOraCreazione"];
                            if (reader["DataOraIntermediario"] != DBNull.Value)
                                fe.DataOraIntermediario = (DateTime)reader["DataOraIntermediario"];
                            if (reader["swStampato"] != DBNull.Value)
                                fe.swStampato = (bool)reader["swStampato"];
                            if (reader["DataOraRicezione"] != DBNull.Value)
                                fe.DataOraRicezione = (DateTime)reader["DataOraRicezione"];
                            if (reader["StatoConsegna"] != DBNull.Value)
                                fe.StatoConsegna = (string)reader["StatoConsegna"];
                            if (reader["IdPrimanota"] != DBNull.Value)
                                fe.IdPrimanota = (int)reader["IdPrimanota"];
                            if (reader["TipoDocumento"] != DBNull.Value)
                                fe.TipoDocumento = (string)reader["TipoDocumento"];
                            if (reader["swAllegato"] != DBNull.Value)
                                fe.swAllegato = (bool)reader["swAllegato"];
                            if (reader["TipoDocumentoFE"] != DBNull.Value)
                                fe.TipoDocumentoFE = (string)reader["TipoDocumentoFE"];
                            if (reader["RagionprineVane"] != DBNull.Value)
                                fe.RagionprineVane = (string)reader["RagionprineVane"];
                            if (reader["Versione"] != DBNull.Value)
                                fe.Versione = (string)reader["Versione"];

                            tabellafe.Add(fe);
                        }
                        reader.Close();
                    }

                }

            }
            return tabellafe;
        }

        /// <summary>
        /// Links an e-invoice to the warehouse movement created from it. An id with no matching row
        /// changes nothing and raises no error.
        /// </summary>
        internal void AggiornaTabfeImport(int idtabellafe, int idmovimentomagazzino)
        {
            using (LibreriaDBContext DBContext = new LibreriaDBContext())
            {
                Libreria.Model.tabellafe tabfe = (from x in DBContext.tabellafe where x.Id == idtabellafe select x).FirstOrDefault();
                if (tabfe != null)
                {
                    tabfe.IdMovimentoMagazzino = idmovimentomagazzino;
                    // Only IdMovimentoMagazzino has changed on the tracked entity, so SaveChanges
                    // writes just that column.
                    DBContext.SaveChanges();
                }
            }

        }
    }
}
