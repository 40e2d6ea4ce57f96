/*
 * Two jobs share this class: cancelling a booking-engine reservation in the local database, and a
 * two-way exchange with an external SQL database. In the exchange, inviariceviCS first loads the
 * stored cash-account marker into the lastidcassa field. It then imports unprocessed students,
 * customers and bookings from the exchange tables, writing people into the ZENRELOR anagrafica
 * database. Last, it exports invoice totals per cash account back into the exchange database.
 * setnuoviconti raises lastidcassa while it exports and saves it in tabellaparametri at the end,
 * so getlastidcassa must run before it. Three stores are involved: LibreriaDBContext, the exchange
 * database opened by NuovaConnessioneCS, and the ZENRELOR database opened by
 * NuovaConnessioneZENRELOR.
 */
using ChannelManager.Model.Hotel;
using ChannelManager.Model.WS;
using ChannelManager.View;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaWS.Model;
using LibreriaWS.Model.FromManual;
using LibreriaWS.Model.FromManual.HotelResModDetails;
using LibreriaWS.Model.FromManual.OTA_HotelRatePlanRS;
using LibreriaWS.Model.FromManual.OTA_HotelResRS;
using LibreriaWS.Model.FromManual.OTA_HotelResRS.Base;
using System.Collections.Generic;
using System;
using System.Linq;
using System.Text;
using Microsoft.EntityFrameworkCore;

using System.Data.SqlClient;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
       
        #region bookacc

        /// <summary>
        /// Public entry point for cancellation; it hands the work to deleteprenBE and returns the
        /// same status message. swnuoveoperazioni is set to true only when a booking was actually
        /// cancelled and saved; otherwise the caller's value is left as it was.
        /// </summary>
        public string CancellaPrenotazioneBE(Model.BookingExpert.HotelReservationResp hres, string rESId, ref bool swnuoveoperazioni)
        {
            var rit = deleteprenBE(hres, rESId, ref swnuoveoperazioni);
            return rit;
        }

        /// <summary>
        /// Finds the confirmed booking that matches the response's channel reservation id and marks
        /// it cancelled. It returns a one-line status message for each of the three outcomes:
        /// cancelled, save failed, or not found.
        /// </summary>
        private string deleteprenBE(Model.BookingExpert.HotelReservationResp hres, string rESId, ref bool swnuoveoperazioni)
        {
            string esito = string.Empty;
            prenotazioni pren;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The key is taken from hres.PullId.RESId, and only a booking still in state "CO"
                // matches. A second cancellation of the same reservation therefore ends in the
                // "not found or already cancelled" branch. When nothing matches, getBEdnrId
                // returns 0 and the next query looks for Id 0.
                int idpren = getBEdnrId(hres.PullId.RESId, "CO");
                pren = db.prenotazioni.FirstOrDefault(x => x.Id == idpren);
                if (pren != null)
                {
                    // The row is kept and only its state changes to "CA", so it stays available
                    // for history and later lookups by channel id.
                    pren.Stato = "CA";
                    // History is written only after the save succeeds, so SalvaStorico records the
                    // booking already in the cancelled state.
                    if (GestioneDB.Salvadati(db))
                    {
                        swnuoveoperazioni = true;
                        esito = "Cancellata prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione;
                        SalvaStorico(pren.Id, true);
                    }
                    else
                        esito = "Errore durante la cancellazione della prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione;
                }
                else
                    esito = "Impossibile cancellare la prenotazione nr. " + hres.PullId.RESId + " perchè non trovata o già cancellata";
            }
            // Each outcome ends with a newline, so callers can append the results for several
            // reservations into one log.
            var rit = esito + Environment.NewLine;
            return rit;
        }

        /// <summary>
        /// Returns the local Id of the first booking whose IdChannelManager equals rPHId and whose
        /// Stato equals stato. Returns 0 when no row matches, so callers must treat 0 as "not
        /// found".
        /// </summary>
        public int getBEdnrId(string rPHId, string stato)
        {
            int id = 0;
            prenotazioni pren;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var idchannelmanager = rPHId.ToString();
                // FirstOrDefault without an ordering: if several rows share the same channel id
                // and state, which one is returned depends on the database.
                pren = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == idchannelmanager && x.Stato == stato);
                if (pren != null)
                    id = pren.Id;
            }
            var rit = id;
            return rit;
        }

        /// <summary>
        /// Returns the stay dates of the booking linked to a channel reservation id, whatever state
        /// it is in. Both dates stay null when no booking matches, unless a row with Id 0 exists.
        /// </summary>
        public void getReservationDataBE(string resid, out DateTime? datainizio, out DateTime? datafine)       
        {
            int id = 0;
            // Out parameters must be assigned on every path, so both start as null and are only
            // overwritten when a row is found.
            datainizio = null;
            datafine = null;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var idchannelmanager = resid.ToString();
                var pren = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == idchannelmanager);
                if (pren != null)
                    id = pren.Id;
                // The second query reloads by the Id found above. When the first lookup found
                // nothing, id is still 0 at this point.
                var pre = db.prenotazioni.FirstOrDefault(x => x.Id == id);
                if (pre != null)
                {
                    datafine = pre.DataFine;
                    datainizio = pre.DataInizio;
                }
            }
        }

        internal void SaveLog(int idChannelManager, int numerocamere, DateTime data, DateTime dataFine)
        {

        }
        #endregion bookacc

        #region zenlevex

        /// <summary>
        /// Builds and opens a connection to the exchange database from the ServerCS, DBCS, User and
        /// PWD members. The connection is returned already open; each caller owns it and disposes
        /// it with a using block.
        /// </summary>
        SqlConnection NuovaConnessioneCS()
        {
            SqlConnection Connessione = new SqlConnection();
            Connessione.ConnectionString = "Server=" + ServerCS + ";Database=" + DBCS + ";User Id=" + User + ";Password=" + PWD + ";";
            // In debug mode the configured values are replaced by a fixed local instance with
            // Windows authentication, so the exchange can be tried without the real server.
            if (InfoGlobali.ModalitaDebug)
                Connessione.ConnectionString = "Server=devpc.example\\SQLEXPRESS19; database = scambio_dati; trusted_connection=true";
            Connessione.Open();
            return Connessione;
        }

        /// <summary>
        /// Runs one exchange cycle and returns the combined log text. The order matters: the marker
        /// is read first, then incoming records are imported, then invoices are exported.
        /// </summary>
        public string inviariceviCS()
        {
            StringBuilder sb = new StringBuilder();
            // Must run before setnuoviconti, which compares export ids against this field and
            // saves its final value at the end of the cycle.
            lastidcassa = getlastidcassa();
            //ricezione
            sb.AppendLine(getnuoveanagrafiche());
            //invio
            sb.AppendLine(setnuoviconti()); 
            return sb.ToString();
        }

        /// <summary>
        /// Imports the exchange rows with processed = 0 in three passes: students, then customers,
        /// then bookings. Each pass opens bridator own connection and reads all rows before anything is
        /// written.
        /// </summary>
        private string getnuoveanagrafiche()
        {
            StringBuilder sb = new StringBuilder();
            sb.AppendLine("Ricerca nuovi corsisti");
            //corsisti
            List<Model.ZenleVex.Corsisti> corsisti = new List<Model.ZenleVex.Corsisti>();
            using (SqlConnection Connessione = NuovaConnessioneCS())
            {
                // Only rows with processed = 0 are read. Each row is flagged later by
                // processedcorsista, so a row is imported once even if its write fails.
                SqlCommand Comando = new SqlCommand("select id, idcorsista, codice, descr1, descr2, indiri, cap, localita, comune, codfis, email, datanasc, comunenasc from ext_export_corsisti where processed = 0");
                Comando.Connection = Connessione;
                using (SqlCommand objCommand = Comando)
                {
                    using (SqlDataReader reader = objCommand.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            while (reader.Read())
                            {
                                // Only descr1 and descr2 are null-checked here, and they become
                                // empty strings. The other columns are read directly and are
                                // expected to hold values. Town names are turned into cadastral
                                // codes and may come back null, and the birth date comes in as a
                                // day serial through convertData.
                                corsisti.Add(new Model.ZenleVex.Corsisti()
                                {
                                    id = reader.GetInt32(0),
                                    idcorsista = reader.GetInt32(1),
                                    codice = reader.GetString(2),
                                    descr1 = !reader.IsDBNull(3) ? reader.GetString(3):string.Empty,
                                    descr2 = !reader.IsDBNull(4) ? reader.GetString(4):string.Empty,
                                    indiri = reader.GetString(5),
                                    cap = reader.GetString(6),
                                    localita = getcodicecatastale(reader.GetString(7)),
                                    comune = getcodicecatastale(reader.GetString(8)),
                                    codfis = reader.GetString(9),
                                    email = reader.GetString(10),
                                    datanasc = convertData(reader.GetDouble(11)),
                                    comunenasc = getcodicecatastale(reader.GetString(12))
                                });
                            }
                        }
                    }
                }
            }
            // The write step runs only when at least one student was read, so an empty pass only
            // logs the search line.
            if(corsisti.Count > 0)
                sb.AppendLine(updatecorsisti(corsisti));
            sb.AppendLine("Ricerca nuovi clienti");
            //clienti
            List<Model.ZenleVex.Clienti> clienti = new List<Model.ZenleVex.Clienti>();
            using (SqlConnection Connessione = NuovaConnessioneCS())
            {
                SqlCommand Comando = new SqlCommand("select id, idcliente, codice, descr1, descr2, indiri, cap, localita, comune, pariva, email, internet from ext_export_clienti where processed = 0");
                Comando.Connection = Connessione;
                using (SqlCommand objCommand = Comando)
                {
                    using (SqlDataReader reader = objCommand.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            while (reader.Read())
                            {
                                clienti.Add(new Model.ZenleVex.Clienti()
                                {
                                    id = reader.GetInt32(0),
                                    idcliente = reader.GetInt32(1),
                                    codice = reader.GetString(2),
                                    descr1 = !reader.IsDBNull(3) ? reader.GetString(3) : string.Empty,
                                    descr2 = !reader.IsDBNull(4) ? reader.GetString(4) : string.Empty,
                                    indiri = reader.GetString(5),
                                    cap = reader.GetString(6),
                                    localita = getcodicecatastale(reader.GetString(7)),
                                    comune = getcodicecatastale(reader.GetString(8)),
                                    pariva = reader.GetString(9),
                                    email = reader.GetString(10),
                                    internet = reader.GetString(11)
                                });
                            }
                        }
                    }
                }
            }
            // Customers are written only when some were found; otherwise the log shows just the
            // search line.
            if (clienti.Count > 0)
            {
                sb.AppendLine("Aggiunta nuove anagrafiche clienti");
                sb.AppendLine(updateclienti(clienti));
            }
            sb.AppendLine("Ricerca nuove prenotazioni");
            //prenotazioni
            List<Model.ZenleVex.Prenotazioni> prenotazioni = new List<Model.ZenleVex.Prenotazioni>();
            using (SqlConnection Connessione = NuovaConnessioneCS())
            {
                SqlCommand Comando = new SqlCommand("select id, statorec, idprenotazione, idcorsista, idcliente, chkindata, chkoutdata, note_arrivo, idprenotazione2, przAlbergo from ext_export_prenotazioni where processed = 0");
                Comando.Connection = Connessione;
                using (SqlCommand objCommand = Comando)
                {
                    using (SqlDataReader reader = objCommand.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            while (reader.Read())
                            {
                                // Unlike students and customers, every booking column is
                                // null-checked, so missing values leave the model's defaults in
                                // place.
                                Model.ZenleVex.Prenotazioni pren = new Model.ZenleVex.Prenotazioni();
                                if(!reader.IsDBNull(0)) pren.id = reader.GetInt32(0);
                                if (!reader.IsDBNull(1)) pren.statoRec = reader.GetString(1);
                                if (!reader.IsDBNull(2)) pren.idprenotazione = reader.GetInt32(2);
                                if (!reader.IsDBNull(3)) pren.idcorsista = reader.GetInt32(3);
                                if (!reader.IsDBNull(4)) pren.idcliente = reader.GetInt32(4);
                                if (!reader.IsDBNull(5)) pren.chkInData = convertData(reader.GetDouble(5));
                                if (!reader.IsDBNull(7)) pren.note_arrivo = reader.GetString(7);
                                // A missing check-out falls back to one day after check-in. This
                                // needs column 5 to have been read first, which the order of these
                                // lines ensures.
                                if (!reader.IsDBNull(6)) pren.chkOutData = convertData(reader.GetDouble(6));
                                else pren.chkOutData = pren.chkInData.AddDays(1);
                                if (!reader.IsDBNull(8)) pren.idprenotazione2 = reader.GetInt32(8);
                                prenotazioni.Add(pren);
                            }
                        }
                    }
                }
            }
            // The bookings gathered here are handed to updateprenotazioni as a whole list, after
            // both personal-data passes have finished.
            if (prenotazioni.Count > 0)
            {
                sb.AppendLine("Aggiunte nuove prenotazioni");
                sb.AppendLine(updateprenotazioni(prenotazioni));
            }
                
            return sb.ToString();
        }

        /// <summary>
        /// Turns a day serial from the exchange database into a DateTime, with day 1 being 31
        /// December 1899. For example, 2 gives 1 January 1900 at midnight, and a fractional part
        /// such as 2.5 adds hours (noon).
        /// </summary>
        public DateTime convertData(double timestamp)
        {
            // A zero serial becomes a far-future date instead of 30 December 1899, so an empty
            // date field reads as "no end".
            if(timestamp==0)
                return new DateTime(2100, 12, 31);
            else
            {
                DateTime startDate = new DateTime(1899, 12, 31);
                // The new DateTime has an unspecified kind, so ToLocalTime treats it as UTC and
                // shifts it by the local offset. In a UTC+1 zone, serial 2 becomes 1 January 1900
                // 01:00.
                startDate = startDate.AddDays(timestamp - 1).ToLocalTime();
                return startDate;
            }
        }
        
        /// <summary>
        /// Inverse of the double overload, returning whole days only. The time of day is dropped
        /// because TimeSpan.Days truncates.
        /// </summary>
        public int convertData(DateTime timestamp)
        {             
            DateTime startDate = new DateTime(1899, 12, 31);
            // Example: 1 January 1900 is 1 day after the base date, plus 1, which gives 2. This
            // matches what convertData(2.0) produces before the local-time shift.
            return timestamp.Subtract(startDate).Days + 1;
        }

        /// <summary>
        /// Maps a town name to its cadastral code by scanning the in-memory list
        /// RicercaComuneProvider.ListaComuni. It compares names without regard to letter case and
        /// returns null when no town has exactly that name.
        /// </summary>
        private string getcodicecatastale(string nomecomune)
        {
            nomecomune = nomecomune.ToUpper();
            // Both sides are upper-cased, so "roma" and "ROMA" match, but spelling or spacing
            // differences do not.
            var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToUpper() == nomecomune.ToUpper());
            if (comune != null)
                return comune.CodiceCatastale;
            else
                return null;
        }

        /// <summary>
        /// Upserts each student into the anagrafica table, using idcorsista as IdMappatura, and
        /// flags each exchange row as processed. Errors are caught per student and written into the
        /// returned log, so one bad record does not stop the rest.
        /// </summary>
        private string updatecorsisti(List<Model.ZenleVex.Corsisti> corsisti)
        {
            StringBuilder sb = new StringBuilder();
            // One ZENRELOR connection is shared by the whole loop. Each command runs only after
            // the previous reader is closed, because a connection cannot run a command while a
            // reader is open on it.
            using (SqlConnection Connessione = NuovaConnessioneZENRELOR())
            {
                foreach (var corsista in corsisti)
                {
                    sb.AppendLine("Inserimento/modifica anagrafica corsista id " + corsista.idcorsista);
                    SqlCommand Comando = new SqlCommand("select * from anagrafica where IdMappatura=@id");
                    Comando.Connection = Connessione;
                    using (SqlCommand objCommand = Comando)
                    {
                        // The existence check only needs HasRows; no column of the selected row is
                        // read.
                        objCommand.Parameters.AddWithValue("@id", corsista.idcorsista);
                        using (SqlDataReader reader = objCommand.ExecuteReader())
                        {
                            try
                            {
                                SqlCommand Comando1 = new SqlCommand();
                                Comando1.Connection = Connessione;
                                using (SqlCommand objCommand1 = Comando1)
                                {
                                    if (reader.HasRows)
                                    {
                                        // The select command is reused for the update or insert.
                                        // Bridator @id parameter stays attached, and the statement
                                        // simply does not use it.
                                        objCommand.CommandText = @"update anagrafica set nome=@nome, cognome = @cognome,ragionprinevane = @ragionprinevane,tiposoggetto = '01',
IndirizzoLegale =@indirizzo,comunelegale = @comune,localitalegale = @localita,codicefiscale = @codfis,indirizzoemail = @email,datanascita = @datanasc,luogonascita = @comunenasc 
where idmappatura = @idmappatura";
                                    }
                                    else
                                    {
                                        // A new student gets the same fixed subject type '01' as
                                        // the update path, and IdMappatura links it to the
                                        // exchange id for later runs.
                                        objCommand.CommandText = @"insert into anagrafica (nome, cognome,ragionprinevane,tiposoggetto,IndirizzoLegale,comunelegale,localitalegale,codicefiscale,indirizzoemail,datanascita, luogonascita, idmappatura) 
                                                                    values (@nome, @cognome,@ragionprinevane,'01',@indirizzo,@comune,@localita, @codfis, @email, @datanasc, @comunenasc, @idmappatura)";

                                    }
                                    // First and last names are cut to 20 characters, and the
                                    // address below to 35, before being bound. The combined name
                                    // therefore holds at most 41 characters.
                                    if (corsista.descr1 != null && corsista.descr1.Length > 20)
                                        corsista.descr1 = corsista.descr1.Substring(0, 20);
                                    if (corsista.descr2 != null && corsista.descr2.Length > 20)
                                        corsista.descr2 = corsista.descr2.Substring(0, 20);
                                    objCommand.Parameters.AddWithValue("@nome", corsista.descr1);
                                    objCommand.Parameters.AddWithValue("@cognome", corsista.descr2);
                                    // The display name joins first and last name with a space; "A"
                                    // and "B" give "A B". If one part is empty, a leading or
                                    // trailing space remains.
                                    objCommand.Parameters.AddWithValue("@ragionprinevane", corsista.descr1 + " " + corsista.descr2);
                                    if (corsista.indiri != null && corsista.indiri.Length > 35)
                                        corsista.indiri = corsista.indiri.Substring(0, 35);
                                    objCommand.Parameters.AddWithValue("@indirizzo", corsista.indiri);
                                    // A null code is sent as DBNull.Value because a parameter
                                    // whose value is a plain null is not sent to the server. This
                                    // applies here and to localita and comunenasc below.
                                    if (corsista.comune != null)
                                        objCommand.Parameters.AddWithValue("@comune", corsista.comune);
                                    else
                                        objCommand.Parameters.AddWithValue("@comune", DBNull.Value);
                                    if (corsista.localita!=null)
                                        objCommand.Parameters.AddWithValue("@localita", corsista.localita);
                                    else
                                        objCommand.Parameters.AddWithValue("@localita", DBNull.Value);
                                    objCommand.Parameters.AddWithValue("@codfis", corsista.codfis);
                                    objCommand.Parameters.AddWithValue("@email", corsista.email);
                                    objCommand.Parameters.AddWithValue("@datanasc", corsista.datanasc);
                                    if (corsista.comunenasc != null)
                                        objCommand.Parameters.AddWithValue("@comunenasc", corsista.comunenasc);
                                    else
                                        objCommand.Parameters.AddWithValue("@comunenasc", DBNull.Value);
                                    objCommand.Parameters.AddWithValue("@idmappatura", corsista.idcorsista);
                                    // The reader must be closed before the write runs on the same
                                    // connection. It is also disposed by the surrounding using
                                    // block.
                                    reader.Close();
                                    objCommand.ExecuteNonQuery();
                                }
                            }
                            catch (Exception ex)
                            {
                                // The student's name is logged, plus the inner exception's message
                                // when there is one, since that usually carries the database error
                                // text.
                                sb.AppendLine("Errore inserimento/modifica corsista "+corsista.descr1 +" "+ corsista.descr2);
                                sb.AppendLine(ex.InnerException!=null? ex.InnerException.Message : ex.Message);
                            }
                            // Sits outside the try, so the exchange row is flagged even when the
                            // write failed; that student is then not picked up again on later
                            // runs.
                            processedcorsista(corsista.id);
                        }
                    }
                }
            }
            return sb.ToString();
        }

        /// <summary>
        /// Sets processed = 1 on one ext_export_corsisti row by its exchange id, on a fresh
        /// exchange connection each call.
        /// </summary>
        private void processedcorsista(int id)
        {
            using (SqlConnection Connessione = NuovaConnessioneCS())
            {
                SqlCommand Comando = new SqlCommand("update ext_export_corsisti set processed = 1 where id=@id");
                Comando.Connection = Connessione;
                using (SqlCommand objCommand = Comando)
                {
                    objCommand.Parameters.AddWithValue("@id", id);
                    objCommand.ExecuteNonQuery();
                }
            }
        }

        /// <summary>
        /// Upserts each customer into anagrafica, keyed by idcliente as IdMappatura. Only newly
        /// inserted customers also get a clifor row. Each customer's errors are logged and do not
        /// stop the loop.
        /// </summary>
        private string updateclienti(List<Model.ZenleVex.Clienti> clienti)
        {
            StringBuilder sb = new StringBuilder();
            using (SqlConnection Connessione = NuovaConnessioneZENRELOR())
            {
                foreach (var cliente in clienti)
                {
                    sb.AppendLine("Inserimento/modifica anagrafica cliente id " + cliente.idcliente);
                    SqlCommand Comando = new SqlCommand("select * from anagrafica where IdMappatura=@id");
                    Comando.Connection = Connessione;
                    using (SqlCommand objCommand = Comando)
                    {
                        objCommand.Parameters.AddWithValue("@id", cliente.idcliente);
                        using (SqlDataReader reader = objCommand.ExecuteReader())
                        {
                            try
                            {
                                SqlCommand Comando1 = new SqlCommand();
                                Comando1.Connection = Connessione;
                                using (SqlCommand objCommand1 = Comando1)
                                {
                                    // sw records that the insert path was chosen, because that
                                    // path must read back the new key instead of just running the
                                    // statement.
                                    bool sw = false;
                                    if (reader.HasRows)
                                    {
                                        // The update does not change the subject type, and it
                                        // leaves the clifor row as it is.
                                        objCommand1.CommandText = "update anagrafica set ragionprinevane=@ragionprinevane, IndirizzoLegale =@indirizzo,comunelegale = @comune,localitalegale = @localita,codicefiscale = @codfis,indirizzoemail = @email,SitoInternet = @internet where idmappatura = @id";
                                        objCommand1.Parameters.AddWithValue("@id", cliente.idcliente);
                                    }
                                    else
                                    {
                                        // New customers get subject type '10'. The batch ends with
                                        // scope_identity, so the same round trip returns the new
                                        // anagrafica key.
                                        objCommand1.CommandText = @"insert into anagrafica (ragionprinevane,tiposoggetto,IndirizzoLegale,comunelegale,localitalegale,codicefiscale,indirizzoemail,sitointernet, idmappatura) 
                                                                    values (@ragionprinevane,'10',@indirizzo,@comune,@localita, @codfis, @email, @internet, @idmappatura); SELECT CAST(scope_identity() AS int)";
                                        sw = true;
                                    }
                                    
                                    // The display name is bound without the 20-character cut used
                                    // for students; only the address is cut to 35 characters.
                                    objCommand1.Parameters.AddWithValue("@ragionprinevane", cliente.descr1 + " " + cliente.descr2);
                                    if (cliente.indiri != null && cliente.indiri.Length > 35)
                                        cliente.indiri = cliente.indiri.Substring(0, 35);
                                    objCommand1.Parameters.AddWithValue("@indirizzo", cliente.indiri);
                                    if (cliente.comune != null)
                                        objCommand1.Parameters.AddWithValue("@comune", cliente.comune);
                                    else
                                        objCommand1.Parameters.AddWithValue("@comune", DBNull.Value);
                                    if (cliente.localita != null)
                                        objCommand1.Parameters.AddWithValue("@localita", cliente.localita);
                                    else
                                        objCommand1.Parameters.AddWithValue("@localita", DBNull.Value);
                                    // The VAT number is stored in the codicefiscale column, the
                                    // same column that holds a student's tax code.
                                    objCommand1.Parameters.AddWithValue("@codfis", cliente.pariva);
                                    objCommand1.Parameters.AddWithValue("@email", cliente.email);
                                    objCommand1.Parameters.AddWithValue("@internet", cliente.internet);
                                    // Bound on both paths, but only the insert statement refers to
                                    // @idmappatura.
                                    objCommand1.Parameters.AddWithValue("@idmappatura", cliente.idcliente);
                                    reader.Close();
                                    if (!sw)
                                        objCommand1.ExecuteNonQuery();
                                    else
                                    {
                                        // The CAST makes the scalar a boxed int, so the "as int?"
                                        // conversion gives a value. A null result skips
                                        // createclifor, leaving the customer without a clifor row.
                                        int? id = objCommand1.ExecuteScalar() as int?;
                                        if (id != null)
                                            createclifor(id.Value);
                                    }

                                }
                            }
                            catch (Exception ex)
                            {
                                sb.AppendLine("Errore inserimento/modifica cliente" + cliente.descr1 + " " + cliente.descr2);
                                sb.AppendLine(ex.InnerException != null ? ex.InnerException.Message : ex.Message);
                            }
                            // Like the student pass, the exchange row is flagged even when the
                            // write threw, so a failed customer is not retried.
                            processedcliente(cliente.id);
                        }
                    }
                }
            }
            return sb.ToString();
        }

        /// <summary>
        /// Sets processed = 1 on one ext_export_clienti row by its exchange id.
        /// </summary>
        private void processedcliente(int id)
        {
            using (SqlConnection Connessione = NuovaConnessioneCS())
            {
                SqlCommand Comando = new SqlCommand("update ext_export_clienti set processed = 1 where id=@id");
                Comando.Connection = Connessione;
                using (SqlCommand objCommand = Comando)
                {
                    objCommand.Parameters.AddWithValue("@id", id);
                    objCommand.ExecuteNonQuery();
                }
            }
        }

        /// <summary>
        /// Adds the clifor row for a newly inserted customer. It takes the next code from the
        /// CLIFOR counter in numerazioni and then stores the code it used back into that counter.
        /// </summary>
        private void createclifor(int idanagraficacliente)
        {
            using (SqlConnection Connessione = NuovaConnessioneZENRELOR())
            {
                SqlCommand Comando = new SqlCommand("insert into clifor (idanagrafica, codice) values (@idanagrafica, @codice)");
                Comando.Connection = Connessione;
                using (SqlCommand objCommand = Comando)
                {
                    objCommand.Parameters.AddWithValue("@idanagrafica", idanagraficacliente);
                    // getcodiceclifor already returns the stored value plus 1, and one more is
                    // added here. With a stored 10, the code is 12 and the counter becomes 12.
                    // With no counter row, the code is 2.
                    var lastid = getcodiceclifor() + 1;
                    objCommand.Parameters.AddWithValue("@codice", lastid);
                    objCommand.ExecuteNonQuery();
                    aggiornacodiceclifor(lastid);
                }
            }
        }

        /// <summary>
        /// Writes valore into the CLIFOR row of numerazioni. It updates the row when one exists and
        /// inserts it with a fixed key otherwise.
        /// </summary>
        private void aggiornacodiceclifor(int valore)
        {
            using (SqlConnection Connessione = NuovaConnessioneZENRELOR())
            {
                SqlCommand Comando = new SqlCommand("select valore from numerazioni where tipo ='CLIFOR'");
                Comando.Connection = Connessione;
                using (SqlCommand objCommand = Comando)
                {
                    using (SqlDataReader reader = objCommand.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            // Only HasRows is needed. The reader is closed before the update so
                            // the same connection can run the next command.
                            reader.Close();
                            SqlCommand Comando1 = new SqlCommand("update numerazioni set valore = @valore where tipo='CLIFOR'");
                            Comando1.Connection = Connessione;
                            using (SqlCommand objCommand1 = Comando1)
                            {
                                objCommand1.Parameters.AddWithValue("@valore", valore);
                                objCommand1.ExecuteNonQuery();
                            }
                        }
                        else
                        {
                            reader.Close();
                            // The first write creates the counter row, so later calls take the
                            // update branch.
                            SqlCommand Comando1 = new SqlCommand("insert into numerazioni (tipo, chiave, valore) values ('CLIFOR', '00000000000000000000', @valore)");
                            Comando1.Connection = Connessione;
                            using (SqlCommand objCommand1 = Comando1)
                            {
                                objCommand1.Parameters.AddWithValue("@valore", valore);
                                objCommand1.ExecuteNonQuery();
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Reads the CLIFOR counter and returns it plus 1. A missing row or a NULL value gives 1,
        /// so the first code is never 0.
        /// </summary>
        private int getcodiceclifor()
        {
            int lastid = 0;
            using (SqlConnection Connessione = NuovaConnessioneZENRELOR())
            {
                SqlCommand Comando = new SqlCommand("select valore from numerazioni where tipo ='CLIFOR'");
                Comando.Connection = Connessione;
                using (SqlCommand objCommand = Comando)
                {
                    using (SqlDataReader reader = objCommand.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            if (!reader.IsDBNull(0))
                                lastid = reader.GetInt32(0) + 1;
                            else
                                lastid = 1;
                        }
                        else
                        {
                            lastid = 1;
                        }
                    }
                }
            }
            return lastid;
        }

        /// <summary>
        /// Opens a connection to the ZENRELOR database for the current company. The database name
        /// is the "ZENRELOR_" prefix plus InfoGlobali.DatabaseCorrente, on the configured server
        /// and instance, with a fixed SQL login. The caller disposes it.
        /// </summary>
        SqlConnection NuovaConnessioneZENRELOR()
        {
            SqlConnection Connessione = new SqlConnection();
            Connessione.ConnectionString = "Server=" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeIstanzaSQL + ";Database=ZENRELOR_"+InfoGlobali.DatabaseCorrente+";User Id=zenrelor;Password=<password>;";
            Connessione.Open();
            return Connessione;
        }

        /// <summary>
        /// Reads the stored cash-account marker from tabellaparametri (CHANNEL/CS). On first use it
        /// creates the row with "0" and returns 0.
        /// </summary>
        private int getlastidcassa()
        {
            using (var db = new LibreriaDBContext())
            {
                var channel = db.tabellaparametri.Where(tabellaparametri => tabellaparametri.TipoTabella == "CHANNEL" && tabellaparametri.Codice == "CS").FirstOrDefault();
                if (channel == null)
                {
                    channel = new tabellaparametri { TipoTabella = "CHANNEL", Codice = "CS", Valori = "0" };
                    db.Add(channel);
                    GestioneDB.Salvadati(db);
                }
                // Valori is parsed as an integer, so the stored text must be numeric; anything
                // else makes int.Parse throw.
                return int.Parse(channel.Valori);
            }
        }

        /// <summary>
        /// Saves the marker in the same CHANNEL/CS row, creating the row if it is missing, so the
        /// next cycle's getlastidcassa reads this value.
        /// </summary>
        private void updatelastidcassa(int idcassa)
        {
            using (var db = new LibreriaDBContext())
            {
                var channel = db.tabellaparametri.Where(tabellaparametri => tabellaparametri.TipoTabella == "CHANNEL" && tabellaparametri.Codice == "CS").FirstOrDefault();
                if (channel == null)
                {
                    channel = new tabellaparametri { TipoTabella = "CHANNEL", Codice = "CS" };
                    db.Add(channel);
                }
                channel.Valori = idcassa.ToString();
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// For each cash-account id from getidcassa, it resolves the student, customer and booking.
        /// Only accounts with a known customer produce an ext_import_fatture row with lodging,
        /// restaurant and extra totals and the stay dates. It returns a log of what it did and what
        /// needs checking.
        /// </summary>
        private string setnuoviconti()
        {
            StringBuilder sb = new StringBuilder();
            sb.AppendLine("Ricerca nuove fatture da esportare");
            List<int> ids = getidcassa();
            if (ids.Count > 0)
                sb.AppendLine("Avvio esportazione fatture");
            foreach (var id in ids)
            {
                bool prenotazione2 = false;
                int? idprenotazioneanomala;
                idprenotazioneanomala = null;
                int idcorsista = 0;
                int idcliente = 0;
                int idprenotazione = 0;
                // Fills the ids by reference. prenotazione2 chooses which booking column gets the
                // id, and idprenotazioneanomala is set when the booking needs checking.
                valorizzaanagrafichecassa(id, ref idcorsista, ref idcliente, ref idprenotazione, ref prenotazione2, ref idprenotazioneanomala);
                // A flagged booking with no resolved student is only logged. Nothing is exported
                // and the marker is not advanced for this id.
                if (idprenotazioneanomala.HasValue && idcorsista == 0)
                {
                    sb.AppendLine("Controllare anagrafica corsista prenotazione n. " + idprenotazioneanomala.Value.ToString());
                }
                else if (idcliente == 0)
                {
                    try
                    {
                        // A failure here is logged with the account number and does not stop the
                        // loop.
                        valorizzaanagrafichecassanoclifor(id, ref idcorsista, ref idcliente, ref idprenotazione, ref prenotazione2);
                    }
                    catch (Exception)
                    {
                        sb.AppendLine("Controllare anagrafica corsista prenotazione conto n. " + getnumerocassa(id));
                    }
                    // idcliente is reset after the call. In this branch nothing is inserted into
                    // ext_import_fatture and the marker does not move.
                    idcliente = 0;
                }
                else
                {
                    // The marker only moves up, and only for ids that are actually exported, so it
                    // ends as the highest exported id of the cycle.
                    if (id > lastidcassa)
                        lastidcassa = id;
                    using (SqlConnection Connessione = NuovaConnessioneCS())
                    {
                        SqlCommand Comando = new SqlCommand("insert into ext_import_fatture (idcorsista, idcliente, totalbrego, totristorante,totextra,processed, idprenotazione, idprenotazione2,numnotti, prunnotte, chkindataas, chkoutdataas) values (@idcorsista, @idcliente, @totalbrego, @totristorante,@totextra,0,@idprenotazione,@idprenotazione2,@numnotti, @prunnotte, @chkindataas, @chkoutdataas)");
                        Comando.Connection = Connessione;
                        using (SqlCommand objCommand = Comando)
                        {
                            objCommand.Parameters.AddWithValue("@idcorsista", idcorsista);
                            objCommand.Parameters.AddWithValue("@idcliente", idcliente);
                            // These helpers take the account id. Restaurant and extra totals are
                            // read separately because the restaurant part is sent in its own
                            // column.
                            decimal totalextra = gettotaleextra(id);
                            decimal totalristo = gettotaleristorante(id);
                            decimal numnotti;
                            var totalsoggiorno = gettotalesoggiorno(id, out numnotti);
                            DateTime inizio = DateTime.Now;
                            DateTime fine = DateTime.Now;
                            // The dates start as now and are kept if getdatesoggiorno leaves them
                            // unchanged.
                            getdatesoggiorno(id, ref inizio, ref fine);
                            objCommand.Parameters.AddWithValue("@totalbrego", totalsoggiorno);
                            objCommand.Parameters.AddWithValue("@totristorante", totalristo);
                            // The extra total is sent without the restaurant part, because the
                            // restaurant amount has bridator own column.
                            objCommand.Parameters.AddWithValue("@totextra", totalextra - totalristo);
                            // The booking id goes into exactly one of the two columns; the other
                            // is sent as NULL.
                            if (!prenotazione2)
                            {
                                objCommand.Parameters.AddWithValue("@idprenotazione", idprenotazione);
                                objCommand.Parameters.AddWithValue("@idprenotazione2", DBNull.Value);
                            }
                            else
                            {
                                objCommand.Parameters.AddWithValue("@idprenotazione2", idprenotazione);
                                objCommand.Parameters.AddWithValue("@idprenotazione", DBNull.Value);
                            }
                            // The decimal is boxed when added, so the zero-night fix below does
                            // not change @numnotti. A zero-night stay is exported with 0 nights.
                            objCommand.Parameters.AddWithValue("@numnotti", numnotti);
                            if (numnotti == 0)
                                numnotti = 1;
                            // Example: a stay total of 300 over 3 nights gives 100 per night. With
                            // 0 nights the divisor becomes 1, so the whole 300 is sent as the
                            // per-night price and no division by zero occurs.
                            objCommand.Parameters.AddWithValue("@prunnotte", totalsoggiorno/numnotti);
                            // Stay dates are sent as day serials, for example 1 January 1900 as 2,
                            // the same format that convertData(double) reads on import.
                            objCommand.Parameters.AddWithValue("@chkindataas", convertData(inizio));
                            objCommand.Parameters.AddWithValue("@chkoutdataas", convertData(fine));
                            objCommand.ExecuteNonQuery();
                        }
                    }
                }
            }
            sb.AppendLine("Aggiornamento id cassa a " + lastidcassa);
            // The marker is saved even when no id was exported, which rewrites the value loaded at
            // the start of the cycle.
            updatelastidcassa(lastidcassa);
            return sb.ToString();
        }
        #endregion zenlevex
    }

    
}
