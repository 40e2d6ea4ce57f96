/*
 * Reads the SQL Server location from the registry, loads every stampantiruoli row whose tipo is
 * SCONTRINO, and runs one fixed command sequence per row, chosen by the row's RTTipo. Main turns
 * rows into Stampantiruoli objects, then ChiusuraRT maps each one to a RegistratoreCassa and
 * dispatches to a per-type handler. Depending on the type, the handler talks to the register
 * through a device library (CeFCom or SF20_NETc), through an HTTP POST carrying XML, or through a
 * single HTTP GET. Handlers report failure by writing text into the shared static Risposta, which
 * ChiusuraRT clears before each register and reads afterwards. That text goes to the logrt.txt
 * writer opened in Main and, when it begins with "Errore - ", to the logoperazioni table.
 */
using Custom.CeFCom;
using Custom.CeFCom.Enums;
using Microsoft.Data.SqlClient;
using Microsoft.Win32;
using SF20_NETc;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Xml;

namespace ChiusuraRT
{
    /// <summary>
    /// All state is held in static members: the device handles CUSRT and HYDRT, the shared Risposta
    /// text, the log writer and the connection settings. Because of this, registers must be handled
    /// one at a time, and the helper methods for a type must run in the order ChiusuraRT calls
    /// them.
    /// </summary>
    class Program
    {
        /// <summary>
        /// Replaced by a new CeFCom in every CollegamentoCustom call. ComandiCustom and
        /// ChiudiCustom use whatever instance that call left here, so they only refer to the
        /// current register after it has run.
        /// </summary>
        public static CeFCom CUSRT;
        /// <summary>
        /// Opened once in append mode in Main and closed at its end. Every start line, every end
        /// line and the EPSRT request body are written through it. Writes are buffered, so lines
        /// may only reach the file when Close flushes them.
        /// </summary>
        public static StreamWriter SwLogRt { get; set; }
        /// <summary>
        /// NomeServer, NomeIstanzaSQL and DB are set once from the registry in Main.
        /// RegistraLogOperazione reuses them to rebuild the same connection string for each log
        /// insert, so they must be set before any register is handled.
        /// </summary>
        public static String NomeServer { get; set; }
        public static String NomeIstanzaSQL { get; set; }
        public static String DB { get; set; }
        /// <summary>
        /// Like CUSRT, this is replaced in each CollegamentoHydRT call. ComandiHydra, ChiudiHydRT
        /// and ImpostaErroreHyd all read it, so they depend on that call having run for the current
        /// register.
        /// </summary>
        public static SF20_NETc.SF20_NETc HYDRT { get; set; } 
        /// <summary>
        /// Runs the whole job once: configuration from the registry, the register list from the
        /// database, one ChiusuraRT call per row, and finally closing the log.
        /// </summary>
        static void Main()
        {
            // The same key path is used for all three values. NomeServer is read from the LM hive,
            // while the instance and database names come from the CU hive, so the server name is
            // per machine and the other two follow the current Windows user.
            String chiave = @"SOFTWARE\ZENRELOR\GAE\ZENRELOR.Client";
            // When the hive, key or permissions fail, LeggiChiave returns String.Empty, so the
            // name here becomes an empty string rather than an exception. A DWORD value comes back
            // as a boxed int, and ToString then gives its decimal text.
            NomeServer = LeggiChiave("LM", chiave, "NomeServer").ToString();
            NomeIstanzaSQL = LeggiChiave("CU", chiave, "NomeIstanzaSQL").ToString();
            DB = LeggiChiave("CU", chiave, "Database").ToString();
            // At this point Environment.CurrentDirectory is still the folder the process was
            // started from; RiposizionaDirectory only changes it later, inside ChiusuraRT. So
            // logrt.txt is created or appended in the start folder. The true argument appends to
            // an existing file instead of overwriting it.
            SwLogRt = new StreamWriter(Environment.CurrentDirectory + "\\logrt.txt", true);
            // All rows are collected before any register is contacted, so the query and its reader
            // are finished before the first network call.
            ObservableCollection<Stampantiruoli> Listastampanti = new ObservableCollection<Stampantiruoli>();
            SqlConnection Connsql = new SqlConnection();
            // The connection string is built from the three registry values. For example, server
            // "SRV", instance "SQL" and database "01" give "Server=SRV\SQL;Database=ZENRELOR_01".
            Connsql.ConnectionString = "Server=" + NomeServer + "\\" + NomeIstanzaSQL + ";Database=ZENRELOR_" + DB + ";User Id = zenrelor; Password = YOUR_DB_PASSWORD";
            // This connection serves the SELECT below; RegistraLogOperazione opens a separate
            // connection for each insert it performs.
            Connsql.Open();
            // Only rows whose tipo is SCONTRINO are loaded. select * returns every column, but
            // only six of them are copied into each record.
            String selectsql = "select * from stampantiruoli where tipo = 'SCONTRINO'";
            using (SqlCommand SqlCmdSTAMPANTIRUOLI = new SqlCommand
            {
                Connection = Connsql
            })
            {
                SqlCmdSTAMPANTIRUOLI.CommandText = selectsql;
                SqlDataReader Reader = SqlCmdSTAMPANTIRUOLI.ExecuteReader();
                // With no matching rows the list stays empty and the foreach below runs zero
                // times. The log file is then opened and closed without any line being written.
                if (Reader.HasRows)
                {
                    while (Reader.Read())
                    {
                        Stampantiruoli record = new Stampantiruoli();
                        // Descrizione and RTTipo are cast without a DBNull check, so both columns
                        // must hold non-NULL character data. A NULL in either one throws
                        // InvalidCastException, which nothing in Main catches.
                        record.Descrizione = (String)Reader["Descrizione"];
                        record.RTTipo = (String)Reader["RTTipo"];
                        // The four optional columns are copied only when they are not NULL;
                        // otherwise the property stays null. RTPorta is kept as text here and
                        // converted to a number only in ChiusuraRT(Stampantiruoli).
                        if (Reader["RTModello"] != DBNull.Value)
                            record.RTModello = (String)Reader["RTModello"];
                        if (Reader["RTIndirizzoIP"] != DBNull.Value)
                            record.RTIndirizzoIP = (String)Reader["RTIndirizzoIP"];
                        if (Reader["RTPorta"] != DBNull.Value)
                            record.RTPorta = (String)Reader["RTPorta"];
                        if (Reader["RTMatricola"] != DBNull.Value)
                            record.RTMatricola = (String)Reader["RTMatricola"];
                        // Records are appended in the order the reader returns them. The query has
                        // no ORDER BY, so that order is whatever SQL Server returns.
                        Listastampanti.Add(record);
                    }
                    Reader.Close();
                }
            }
            // Registers are closed one at a time, in the order the query returned them. Each call
            // writes bridator own start and end lines to the log.
            foreach (var rt in Listastampanti)
            {
                // An error stored in Risposta does not stop the loop. The next register starts
                // with Risposta cleared by ChiusuraRT, so every row is attempted.
                ChiusuraRT(rt);
            }
            // Closing the writer flushes the buffered start and end lines of all registers to
            // logrt.txt.
            SwLogRt.Close();
        }

        /// <summary>
        /// Returns the registry value nomevalore under chiave, in the hive named by registro, which
        /// must be "LM" or "CU". It returns String.Empty when opening throws, when the subkey is
        /// absent, when registro is any other code, or when the value's text is empty. It returns
        /// null when the value name does not exist. Otherwise it returns the stored object
        /// unchanged.
        /// </summary>
        private static object LeggiChiave(String registro, String chiave, String nomevalore)
        {
            // On a 64-bit OS the key is redirected by hand under Wow6432Node and then opened in
            // the 64-bit view. Substring(8) drops "SOFTWARE" and keeps the leading backslash, so
            // "SOFTWARE\ZENRELOR\GAE\ZENRELOR.Client" becomes
            // "SOFTWARE\Wow6432Node\ZENRELOR\GAE\ZENRELOR.Client". The check is case-insensitive
            // because of ToUpper.
            if (Environment.Is64BitOperatingSystem && chiave.ToUpper().StartsWith("SOFTWARE\\"))
                chiave = "SOFTWARE\\Wow6432Node" + chiave.Substring(8);
            // key starts as null so that an unknown registro code, which assigns nothing in the
            // switch, reaches the null check after the try.
            Microsoft.Win32.RegistryKey key = null;
            try
            {
                switch (registro)
                {
                    case "LM":
                        // Choosing the view explicitly means a 32-bit build and a 64-bit build of
                        // this program open the same key on the same machine, instead of relying
                        // on the process's own registry view.
                        if (Environment.Is64BitOperatingSystem)
                            key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry64);
                        else
                            key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry32);
                        // OpenSubKey returns null when the subkey does not exist; the check after
                        // the try turns that into String.Empty. ExecuteKey has the same value as
                        // ReadKey, so the handle is opened for reading only.
                        key = key.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, System.Security.AccessControl.RegistryRights.ExecuteKey);
                        break;
                    // The CU branch repeats the LM logic on the current-user hive, and the path
                    // rewrite above applies to it in the same way.
                    case "CU":
                        if (Environment.Is64BitOperatingSystem)
                            key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentUser, RegistryView.Registry64);
                        else
                            key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentUser, RegistryView.Registry32);
                        key = key.OpenSubKey(chiave, RegistryKeyPermissionCheck.ReadWriteSubTree, System.Security.AccessControl.RegistryRights.ExecuteKey);
                        break;
                    // The switch on strings is case-sensitive, so "lm" or "cu" in lowercase also
                    // lands here and leaves key null.
                    default:
                        break;
                }
            }
            catch (Exception)
            {
                // Any exception while opening, such as a SecurityException when access is denied,
                // is reported as String.Empty. The caller cannot tell it apart from a missing key.
                return String.Empty;
            }

            if (key == null)
            {
                return String.Empty;
            }

            // GetValue returns null for a value name that does not exist. That null is returned to
            // the caller unchanged, not turned into String.Empty.
            Object o = key.GetValue(nomevalore);
            // A stored value whose text is empty, such as a string value holding "", is normalised
            // to String.Empty. Any other value is returned as the boxed object, for example an int
            // for a DWORD.
            if (o != null && o.ToString() == string.Empty)
                return string.Empty;
            return o;
        }


        /// <summary>
        /// Inserts one row into logoperazioni on bridator own new connection, with Utente "RT" and
        /// Tabella "ChiusuraRT". If the insert fails, the error text is stored in Risposta.
        /// </summary>
        public static void RegistraLogOperazione(string descrizione)
        {
            // Builds the same connection string as Main from the static fields, so Main must have
            // read the registry first. A new connection is opened for every call.
            SqlConnection Connsql = new SqlConnection();
            Connsql.ConnectionString = "Server=" + NomeServer + "\\" + NomeIstanzaSQL + ";Database=ZENRELOR_" + DB + ";User Id = zenrelor; Password = YOUR_DB_PASSWORD";
            Connsql.Open();
            using (SqlCommand Command = new SqlCommand
            {
                Connection = Connsql
            })
            {
                // The batch inserts the row and then selects SCOPE_IDENTITY(), so ExecuteScalar
                // receives the new identity. SCOPE_IDENTITY() returns a numeric value that arrives
                // as a decimal, and Convert.ToInt32 turns it into an int.
                Command.CommandText = "insert into logoperazioni (DataOra, Utente, Tabella, Descrizione) values (@DataOra, @Utente, @Tabella, @Descrizione); SELECT SCOPE_IDENTITY()";
                // DateTime.Now is the local time of the machine running this program, not the
                // database server's time.
                Command.Parameters.AddWithValue("@DataOra", DateTime.Now);
                // Utente and Tabella are fixed, so every row written by this program has the same
                // two values. Rows differ only in DataOra and Descrizione.
                Command.Parameters.AddWithValue("@Utente", "RT");
                Command.Parameters.AddWithValue("@Tabella", "ChiusuraRT");
                Command.Parameters.AddWithValue("@Descrizione", descrizione);
                Command.Connection = Connsql;
                Command.CommandType = CommandType.Text;
                try
                {
                    int newID = Convert.ToInt32(Command.ExecuteScalar());
                }
                catch (Exception ex)
                {
                    Risposta = "Errore - " + ex.Message;
                }
                finally
                {
                }
            }
        }

        /// <summary>
        /// Sets the process working directory to the folder that holds the running assembly; for
        /// example, a Location of C:\Prog\app.exe gives C:\Prog. The change is process-wide and
        /// affects every later relative path. The log writer opened in Main keeps writing to the
        /// file it already has open.
        /// </summary>
        public static void RiposizionaDirectory()
        {
            string nomeEseguibile = Assembly.GetExecutingAssembly().Location;
            nomeEseguibile = Path.GetDirectoryName(nomeEseguibile);
            Environment.CurrentDirectory = nomeEseguibile;
        }


        /// <summary>
        /// Copies one database row into a RegistratoreCassa, converting and normalising fields on
        /// the way. It then calls the public overload, chosen by the RegistratoreCassa argument
        /// type, which does the register work.
        /// </summary>
        static void ChiusuraRT(Stampantiruoli rt)
        {
            RegistratoreCassa regch = new RegistratoreCassa();
            regch.Descrizione = rt.Descrizione;
            regch.TipoRegistratore = rt.RTTipo;
            regch.IndirizzoIP = rt.RTIndirizzoIP;
            // An empty or null RTPorta leaves PortaIndirizzoIP at 0; text such as "9100" becomes
            // 9100. Non-numeric text makes Convert.ToInt32 throw FormatException, which propagates
            // out of this call.
            if (!String.IsNullOrEmpty(rt.RTPorta))
                regch.PortaIndirizzoIP = Convert.ToInt32(rt.RTPorta);
            regch.ModelloRT = rt.RTModello;
            regch.Matricola = rt.RTMatricola;
            // A HYDRT row with no RTModello gets "UDP", which CollegamentoHydRT treats as UDP
            // transport; any other model string selects Ethernet there. Other types keep the model
            // exactly as read, possibly null.
            if (regch.TipoRegistratore == "HYDRT")
            {
                if (String.IsNullOrEmpty(regch.ModelloRT))
                    regch.ModelloRT = "UDP";
            }
            // Trimming matters for CWSRT, where Matricola becomes both the user name and the
            // password of the Basic-auth header; surrounding spaces would change those
            // credentials. A null Matricola stays null.
            if (!String.IsNullOrEmpty(regch.Matricola))
                regch.Matricola = regch.Matricola.Trim();
            ChiusuraRT(regch);
            return;
        }

        /// <summary>
        /// Handles one register: logs a start line, clears Risposta, moves the working directory,
        /// dispatches on TipoRegistratore, records any error in logoperazioni and logs an end line.
        /// Type names are compared case-sensitively, so "hydrt" or an unknown type runs nothing and
        /// logs an end line with an empty Risposta.
        /// </summary>
        public static void ChiusuraRT(RegistratoreCassa scontrino)
        {
            // The start line names the register type, so the log shows which handler ran even when
            // the end line carries no error text.
            SwLogRt.WriteLine("Inizio collegamento " + scontrino.TipoRegistratore + "- CGRT -" + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            // Clearing Risposta here stops the previous register's error from being reported
            // again, because each handler signals success by leaving it empty.
            Risposta = string.Empty;
            // This runs for every register, so the working directory is the program folder before
            // any library or handler runs. After the first call it already is.
            RiposizionaDirectory();
            switch (scontrino.TipoRegistratore)
            {
                case "CUSRT":
                    break;
                // CWSRT, OLIRT, HWSRT and EPSRT each finish in one HTTP exchange and write any
                // error into Risposta themselves. They have no separate open or close step.
                case "CWSRT":
                    EseguiWSCustom(scontrino);
                    break;
                case "OLIRT":
                    EseguiWSOlivettiWS(scontrino);
                    break;
                case "HYDRT":
                    CollegamentoHydRT(scontrino);
                    // The HYDRT register gets bridator command and bridator close only when the connection
                    // opened. The close runs even if the command failed, so an error from the
                    // close replaces the command error in Risposta.
                    if (String.IsNullOrEmpty(Risposta))
                    {
                        ComandiHydra();
                        ChiudiHydRT();
                    }
                    break;
                case "HWSRT":
                    HydraWSEsegui(scontrino);
                    break;
                case "EPSRT":
                    EseguiWSEpson(scontrino);
                    break;
                default:
                    break;
            }
            // The CUSRT case in the switch above does nothing. Bridator work happens here in three
            // steps: open, send the command only if the open succeeded, and close only if the
            // command also succeeded. If the command fails, the close is skipped and the error
            // text stays in Risposta.
            if (scontrino.TipoRegistratore == "CUSRT")
            {
                CollegamentoCustom(scontrino);
                if (String.IsNullOrEmpty(Risposta))
                {
                    ComandiCustom(scontrino);
                    if (String.IsNullOrEmpty(Risposta))
                        ChiudiCustom(scontrino);
                }

            }
            if (!String.IsNullOrEmpty(Risposta))
            {
                // RegistraLogOperazione can overwrite Risposta with bridator own insert error. In that
                // case the closing file line shows the insert error rather than the register
                // error.
                if (Risposta.Substring(0, 9) == "Errore - ")
                    RegistraLogOperazione(scontrino.Descrizione.Trim() + " - " + Risposta);
            }
            // On success Risposta is empty, so the line reads "Fine collegamento  - " followed by
            // the time. Any other text after the first word is the error of this register.
            SwLogRt.WriteLine("Fine collegamento " + Risposta + " - " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s")); ;
        }

        /// <summary>
        /// Creates a new CeFCom and stores it in CUSRT before opening, so even a failed open
        /// replaces the instance left from an earlier register. The code treats a return of 0 from
        /// CEFOpenEthUnSafe as success; any other value is formatted by ImpostaErroreCustom.
        /// </summary>
        private static void CollegamentoCustom(RegistratoreCassa scontrino)
        {
            Int32 ret = Int32.MinValue;
            CUSRT = new CeFCom();
            // The register is reached over TCP at IndirizzoIP and PortaIndirizzoIP. With an empty
            // RTPorta, the port passed to the open call is 0.
            CUSRT.CurrentProtocol = ProtocolTypeEnum.Tcp;
            CUSRT.LogLevel = LogLevelEnum.None;
            CUSRT.EncodingType = PrinterCodePages.EncodingTypeEnum.Windows;

            ret = CUSRT.CEFOpenEthUnSafe(scontrino.IndirizzoIP, scontrino.PortaIndirizzoIP);
            if (ret != 0)
                ImpostaErroreCustom("Errore - APERTURA : ", ret);

        }

        /// <summary>
        /// Formats Risposta as the message, " - ", and the PrinterError value of the given library
        /// response object.
        /// </summary>
        private static void ImpostaErrore(string messaggio, Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse errorecustom)
        {

            string descrizioneerrore = String.Empty;
            Risposta = messaggio + " - " + errorecustom.PrinterError.ToString() + " - " + descrizioneerrore;
        }

        /// <summary>
        /// Builds Risposta as the message, " - ", the numeric code, " - ", and the ErrorListEnum
        /// member name for that number. Enum.GetName returns null for a number with no member, and
        /// concatenation treats null as empty, so the text then ends in " - ". For example, "Errore
        /// - APERTURA : " with 7 gives "Errore - APERTURA :  - 7 - " followed by the member name,
        /// with two spaces after the colon.
        /// </summary>
        private static void ImpostaErroreCustom(string messaggio, Int32 errore)
        {
            string descrizioneerrore = Enum.GetName(typeof(ErrorListEnum), errore);
            Risposta = messaggio + " - " + errore.ToString() + " - " + descrizioneerrore;
        }

        /// <summary>
        /// Sends the fixed string "2002" through the CUSRT instance opened by CollegamentoCustom. A
        /// non-zero return is formatted by ImpostaErroreCustom, and an exception is caught with its
        /// message stored in Risposta. Either outcome stops ChiusuraRT from calling ChiudiCustom.
        /// </summary>
        private static void ComandiCustom(RegistratoreCassa scontrino)
        {
            // ChiusuraRT calls this only after a successful open, so Risposta is already empty
            // here. The reset makes the caller's next check depend on this command alone.
            Risposta = String.Empty;
            Int32 ret = Int32.MinValue;
            try
            {
                ret = CUSRT.CEFWrite("2002");
                if (ret != 0)
                    ImpostaErroreCustom("Errore - Comando : 2002", ret);
            }
            catch (Exception ex)
            {
                Risposta = "Errore - Comando : 2002 - " + ex.Message;
            }

        }

        /// <summary>
        /// Closes the connection held in CUSRT. A non-zero return from CEFClose is formatted in the
        /// same way as the open and command errors.
        /// </summary>
        private static void ChiudiCustom(RegistratoreCassa scontrino)
        {
            Int32 ret = CUSRT.CEFClose();
            if (ret != 0)
                ImpostaErroreCustom("Errore - CHIUSURA : ", ret);
        }

        /// <summary>
        /// Maps a numeric status to bridator text. Codes in the empty group at the end, the default, and
        /// 65539 all return an empty string, so the message ends with " - ".
        /// </summary>
        private static string ImpostaDescrizioneErroreCustom(Int32 nrerrore)
        {
            string descrizioneerrore = String.Empty;
            // The key is the number parsed from the status attribute in EseguiWSCustom, which is
            // the only caller; the CUSRT path uses ErrorListEnum names instead. For example,
            // status "16" gives "Fine carta", so Risposta becomes "Errore - CG : 16 - Fine carta".
            switch (nrerrore)
            {
                case 1:
                    descrizioneerrore = "Non presente";
                    break;
                case 2:
                    descrizioneerrore = "Errore lettura MF";
                    break;
                case 3:
                    descrizioneerrore = "Valore non valido";
                    break;
                case 4:
                    descrizioneerrore = "Di codice interno";
                    break;
                case 5:
                    descrizioneerrore = "Operazione non possibile";
                    break;
                case 6:
                    descrizioneerrore = "Errore scrittura logotipo MF";
                    break;
                case 7:
                    descrizioneerrore = "In scritta totale";
                    break;
                case 8:
                    descrizioneerrore = "Già fatto";
                    break;
                case 9:
                    descrizioneerrore = "Totale scontrino eccessivo";
                    break;
                case 10:
                    descrizioneerrore = "Totale giornaliero eccessivo";
                    break;
                case 11:
                    descrizioneerrore = "Errore in importo";
                    break;
                case 12:
                    descrizioneerrore = "Data antecedente a MF";
                    break;
                case 13:
                    descrizioneerrore = "Data/ora non valida";
                    break;
                case 14:
                    descrizioneerrore = "Data diversa";
                    break;
                case 15:
                    descrizioneerrore = "Errore fatale CB/MF";
                    break;
                case 16:
                    descrizioneerrore = "Fine carta";
                    break;
                case 17:
                    descrizioneerrore = "Split printer";
                    break;
                case 18:
                    descrizioneerrore = "Ragione sociale mancante";
                    break;
                case 19:
                    descrizioneerrore = "Chiusura MF non possibile";
                    break;
                case 21:
                    descrizioneerrore = "Documento in corso";
                    break;
                case 22:
                    descrizioneerrore = "Date diverse";
                    break;
                case 23:
                    descrizioneerrore = "Totale negativo";
                    break;
                case 24:
                    descrizioneerrore = "In lunghezza comando";
                    break;
                case 25:
                    descrizioneerrore = "Pagamento incompleto";
                    break;
                case 26:
                    descrizioneerrore = "Procedura interrotta dall'utente";
                    break;
                case 27:
                    descrizioneerrore = "DB Engine cod.";
                    break;
                case 28:
                    descrizioneerrore = "Iva non programmata";
                    break;
                case 29:
                    descrizioneerrore = "IVA negativa";
                    break;
                case 30:
                    descrizioneerrore = "DGFE esaurito";
                    break;
                case 31:
                    descrizioneerrore = "DGFE quasi esaurito";
                    break;
                case 32:
                    descrizioneerrore = "Inizializzazione DGFE non possibile";
                    break;
                case 33:
                    descrizioneerrore = "DGFE non presente";
                    break;
                case 34:
                    descrizioneerrore = "Dati DGFE errati";
                    break;
                case 35:
                    descrizioneerrore = "MF e' stata scollegata";
                    break;
                case 36:
                    descrizioneerrore = "Nessun dato trovato su DGFE";
                    break;
                case 37:
                    descrizioneerrore = "Coperchio aperto";
                    break;
                case 38:
                    descrizioneerrore = "DGFE non identificato";
                    break;
                case 39:
                    descrizioneerrore = "SD/MMC con password";
                    break;
                case 40:
                    descrizioneerrore = "Dato DGFE non presente";
                    break;
                case 41:
                    descrizioneerrore = "DGFE errato";
                    break;
                case 42:
                    descrizioneerrore = "Dati DGFE non salvati";
                    break;
                case 43:
                    descrizioneerrore = "DGFE clonato";
                    break;
                case 44:
                    descrizioneerrore = "Upgrade richiesto";
                    break;
                case 47:
                    descrizioneerrore = "Non fiscalizzato";
                    break;
                case 48:
                    descrizioneerrore = "Control box occupata";
                    break;
                case 49:
                    descrizioneerrore = "Control box serial number errato";
                    break;
                case 50:
                    descrizioneerrore = "MF non presente";
                    break;
                case 51:
                    descrizioneerrore = "MF piena";
                    break;
                case 52:
                    descrizioneerrore = "Jumper hwinit inserito";
                    break;
                case 53:
                    descrizioneerrore = "Dispositivo  già serializzato";
                    break;
                case 54:
                    descrizioneerrore = "Chiusura fiscale necessaria";
                    break;
                case 55:
                    descrizioneerrore = "Modo training attivo";
                    break;
                case 56:
                    descrizioneerrore = "Display non presente";
                    break;
                case 57:
                    descrizioneerrore = "Data/Ora non impostati";
                    break;
                case 59:
                    descrizioneerrore = "Dispositivo non fiscalizzato";
                    break;
                case 60:
                    descrizioneerrore = "Dispositivo non serializzato";
                    break;
                case 61:
                    descrizioneerrore = "24H dall'ultima chiusura";
                    break;
                case 62:
                    descrizioneerrore = "Ricezione dati in corso";
                    break;
                case 63:
                    descrizioneerrore = "Transazione fallita";
                    break;
                // Codes 37 and 64 both map to "Coperchio aperto", so only the number in the
                // message tells them apart.
                case 64:
                    descrizioneerrore = "Coperchio aperto";
                    break;
                case 65:
                    descrizioneerrore = "Errore alimentazione testina";
                    break;
                case 66:
                    descrizioneerrore = "Errore temperatura testina";
                    break;
                case 67:
                    descrizioneerrore = "Errore taglierina";
                    break;
                case 68:
                    descrizioneerrore = "Testina scollegata";
                    break;
                case 69:
                    descrizioneerrore = "Lunghezza DGFE errata";
                    break;
                case 70:
                    descrizioneerrore = "24H superate";
                    break;
                case 71:
                    descrizioneerrore = "2 Z report non permesso";
                    break;
                case 72:
                    descrizioneerrore = "HWINIT richiesto";
                    break;
                case 73:
                    descrizioneerrore = "Assistenza tecnica";
                    break;
                case 74:
                    descrizioneerrore = "RX Timeout";
                    break;
                case 75:
                    descrizioneerrore = "EJ fiscale";
                    break;
                case 76:
                    descrizioneerrore = "EJ non fiscale";
                    break;
                case 77:
                    descrizioneerrore = "Memoria fiscale chiusa";
                    break;
                case 81:
                    descrizioneerrore = "Non serializzato";
                    break;
                case 82:
                    descrizioneerrore = "Non attivato";
                    break;
                case 83:
                    descrizioneerrore = "Dispositivo non censito";
                    break;
                case 84:
                    descrizioneerrore = "Certificato scaduto";
                    break;
                case 85:
                    descrizioneerrore = "Eseguire chiusura dopo HVVINIT";
                    break;
                case 86:
                    descrizioneerrore = "Nessun file trovato";
                    break;
                case 87:
                    descrizioneerrore = "File aperto";
                    break;
                case 88:
                    descrizioneerrore = "Nessun file aperto";
                    break;
                case 89:
                    descrizioneerrore = "Errore generico";
                    break;
                case 90:
                    descrizioneerrore = "Fine del file";
                    break;
                case 91:
                    descrizioneerrore = "Disco pieno";
                    break;
                case 92:
                    descrizioneerrore = "Parametro non valido";
                    break;
                case 93:
                    descrizioneerrore = "Sola scrittura";
                    break;
                case 94:
                    descrizioneerrore = "Sola lettura";
                    break;
                case 95:
                    descrizioneerrore = "Errore lettura";
                    break;
                case 96:
                    descrizioneerrore = "Errore scrittura";
                    break;
                case 97:
                    descrizioneerrore = "Attendere prego";
                    break;
                case 98:
                    descrizioneerrore = "Occupato";
                    break;
                case 99:
                    descrizioneerrore = "ECR";
                    break;
                case 100:
                    descrizioneerrore = "Errore sconosciuto";
                    break;
                case 101:
                    descrizioneerrore = "Memoria esaurita";
                    break;
                case 102:
                    descrizioneerrore = "Superato importo massimo";
                    break;
                case 103:
                    descrizioneerrore = "Riga-colonna non associato";
                    break;
                case 104:
                    descrizioneerrore = "Tastiera non selezionata";
                    break;
                case 105:
                    descrizioneerrore = "Comunicazione errata";
                    break;
                case 106:
                    descrizioneerrore = "BAtteria scarica";
                    break;
                case 107:
                    descrizioneerrore = "Upgrade fallito";
                    break;
                case 108:
                    descrizioneerrore = "Importo minimo non raggiunto";
                    break;
                case 109:
                    descrizioneerrore = "Contatori non azzerati";
                    break;
                case 110:
                    descrizioneerrore = "Control box non configurata";
                    break;
                case 111:
                    descrizioneerrore = "Memoria dram piena";
                    break;
                case 112:
                    descrizioneerrore = "Utente non riconosciuto";
                    break;
                case 113:
                    descrizioneerrore = "Password FTP errata";
                    break;
                case 114:
                    descrizioneerrore = "File non disponibile";
                    break;
                case 115:
                    descrizioneerrore = "Errore sintassi XML";
                    break;
                case 117:
                    descrizioneerrore = "Funzione non ammessa";
                    break;
                case 118:
                    descrizioneerrore = "Impostazione errata";
                    break;
                case 121:
                    descrizioneerrore = "Modificatore errato";
                    break;
                case 122:
                    descrizioneerrore = "Valore non ammesso";
                    break;
                case 123:
                    descrizioneerrore = "Password errata";
                    break;
                case 124:
                    descrizioneerrore = "Aliquota IVA errata";
                    break;
                case 125:
                    descrizioneerrore = "Comando OBEX errato";
                    break;
                case 126:
                    descrizioneerrore = "Dimensione file non valida";
                    break;
                case 127:
                    descrizioneerrore = "Comando AT errato";
                    break;
                case 128:
                    descrizioneerrore = "Errore comunicazione modem";
                    break;
                case 129:
                    descrizioneerrore = "Checksum protocollo errato";
                    break;
                case 130:
                    descrizioneerrore = "Comando protocollo errato";
                    break;
                case 131:
                    descrizioneerrore = "Parametro protocollo errato";
                    break;
                case 132:
                    descrizioneerrore = "Fattura differita richiesta";
                    break;
                case 133:
                    descrizioneerrore = "Fattura ticket richiesta";
                    break;
                case 134:
                    descrizioneerrore = "Chiudere documento";
                    break;
                case 135:
                    descrizioneerrore = "Riscuotere credito";
                    break;
                case 136:
                    descrizioneerrore = "Contante insufficiente";
                    break;
                case 137:
                    descrizioneerrore = "Pagamento non valido";
                    break;
                case 138:
                    descrizioneerrore = "Quantità non specificata";
                    break;
                case 139:
                    descrizioneerrore = "Descrizione mancante";
                    break;
                case 140:
                    descrizioneerrore = "Operatore già inserito";
                    break;
                case 141:
                    descrizioneerrore = "Importo pagamento eccessivo";
                    break;
                case 142:
                    descrizioneerrore = "Resto eccessivo";
                    break;
                case 143:
                    descrizioneerrore = "Credito cliente eccessivo";
                    break;
                case 144:
                    descrizioneerrore = "Pagamento inesistente";
                    break;
                case 145:
                    descrizioneerrore = "Pagamento già presente";
                    break;
                case 146:
                    descrizioneerrore = "Modificatore inesistente";
                    break;
                case 147:
                    descrizioneerrore = "Modificatore già presente";
                    break;
                case 148:
                    descrizioneerrore = "Reparto inesistente";
                    break;
                case 149:
                    descrizioneerrore = "Reparto già presente";
                    break;
                case 150:
                    descrizioneerrore = "PLU inesistente";
                    break;
                case 151:
                    descrizioneerrore = "PLU già presente";
                    break;
                case 152:
                    descrizioneerrore = "Operatore inesistente";
                    break;
                case 153:
                    descrizioneerrore = "Operatore già presente";
                    break;
                case 154:
                    descrizioneerrore = "Cliente inesistente";
                    break;
                case 155:
                    descrizioneerrore = "Cliente già presente";
                    break;
                case 156:
                    descrizioneerrore = "No convenzioni";
                    break;
                case 157:
                    descrizioneerrore = "Convenzione inesistente";
                    break;
                case 158:
                    descrizioneerrore = "Convenzione già esistente";
                    break;
                case 159:
                    descrizioneerrore = "Società inesistente";
                    break;
                case 160:
                    descrizioneerrore = "Società già esistente";
                    break;
                case 161:
                    descrizioneerrore = "Preconto non disponibile";
                    break;
                case 164:
                    descrizioneerrore = "Tavolo pieno";
                    break;
                case 165:
                    descrizioneerrore = "Tavolo vuoto";
                    break;
                case 166:
                    descrizioneerrore = "Chiudere tavolo";
                    break;
                case 170:
                    descrizioneerrore = "Errore di connessione";
                    break;
                case 171:
                    descrizioneerrore = "Errore server FTP";
                    break;
                case 172:
                    descrizioneerrore = "Errore di scrittura file";
                    break;
                case 173:
                    descrizioneerrore = "Errore sim card";
                    break;
                case 174:
                    descrizioneerrore = "Errore Ftp chdir. Controllare  ID";
                    break;
                case 175:
                    descrizioneerrore = "Dimensione errata file XML";
                    break;
                case 176:
                    descrizioneerrore = "Inserire PIN";
                    break;
                case 177:
                    descrizioneerrore = "Dimensione errata JAD";
                    break;
                case 178:
                    descrizioneerrore = "Errore operatore selezionato";
                    break;
                case 179:
                    descrizioneerrore = "Connessione FTP già aperta";
                    break;
                case 180:
                    descrizioneerrore = "Evento non valido";
                    break;
                case 181:
                    descrizioneerrore = "Massima capacità raggiunta";
                    break;
                case 182:
                    descrizioneerrore = "Err. FTP trasferimento file";
                    break;
                case 183:
                    descrizioneerrore = "Err. modem occupato";
                    break;
                case 184:
                    descrizioneerrore = "Errore codice ACK";
                    break;
                case 185:
                    descrizioneerrore = "Errore invio Z Report";
                    break;
                case 186:
                    descrizioneerrore = "EFD numero serie non impostato";
                    break;
                case 187:
                    descrizioneerrore = "FTP connessione non aperta";
                    break;
                case 188:
                    descrizioneerrore = "Errore cancellazione FTP file";
                    break;
                case 189:
                    descrizioneerrore = "Ckiente obbligatorio";
                    break;
                case 190:
                    descrizioneerrore = "Importo prelievo troppo alto";
                    break;
                case 191:
                    descrizioneerrore = "Funzione non attivata";
                    break;
                case 192:
                    descrizioneerrore = "Memoria esaurita. fare azzeramento finanziario";
                    break;
                case 193:
                    descrizioneerrore = "Errore salvataggio Z report";
                    break;
                case 194:
                    descrizioneerrore = "Mancata conferma";
                    break;
                case 195:
                    descrizioneerrore = "Errore FTP I/O";
                    break;
                case 196:
                    descrizioneerrore = "Comandi esteso errato";
                    break;
                case 197:
                    descrizioneerrore = "Manca codice cliente";
                    break;
                case 198:
                    descrizioneerrore = "Inserire VRN";
                    break;
                case 199:
                    descrizioneerrore = "Inserire TAX Office";
                    break;
                case 200:
                    descrizioneerrore = "Inserire REG DATE";
                    break;
                case 201:
                    descrizioneerrore = "Codice cliente non valido";
                    break;
                case 202:
                    descrizioneerrore = "Serial number errato";
                    break;
                case 203:
                    descrizioneerrore = "Licenza già attiva";
                    break;
                case 204:
                    descrizioneerrore = "Licenza non acquistata";
                    break;
                case 205:
                    descrizioneerrore = "Errore di registrazione";
                    break;
                case 206:
                    descrizioneerrore = "Batteria esaurita";
                    break;
                case 207:
                    descrizioneerrore = "Inserire TIN";
                    break;
                case 208:
                    descrizioneerrore = "File ACK non ricevuto";
                    break;
                case 209:
                    descrizioneerrore = "Risposta server HTTP errata";
                    break;
                case 210:
                    descrizioneerrore = "Errore crittofrafia";
                    break;
                case 211:
                    descrizioneerrore = "Errore download MMC";
                    break;
                case 212:
                    descrizioneerrore = "Errore durante inizializzazione fiscale";
                    break;
                case 213:
                    descrizioneerrore = "Dispositivo occupato in operazioni telematiche";
                    break;
                case 214:
                    descrizioneerrore = "Attesa periodo di inattività";
                    break;
                case 215:
                    descrizioneerrore = "Codice IVA non corretto";
                    break;
                case 216:
                    descrizioneerrore = "Tamper open";
                    break;
                case 217:
                    descrizioneerrore = "Occupato durante esportazione XML";
                    break;
                case 218:
                    descrizioneerrore = "Esportazione file lotteria in corso";
                    break;
                case 219:
                    descrizioneerrore = "Protocollo errato";
                    break;
                case 220:
                    descrizioneerrore = "Modo FPU errato";
                    break;
                case 221:
                    descrizioneerrore = "Ricerca lotteria in corso";
                    break;
                case 222:
                    descrizioneerrore = "Stato ECR errato";
                    break;
                case 223:
                    descrizioneerrore = "Impossibilitato ad accedere a memoria";
                    break;
                case 229:
                    descrizioneerrore = "Errore di sistema";
                    break;
                case 232:
                    descrizioneerrore = "Bilancia non presente";
                    break;
                case 233:
                    descrizioneerrore = "Il peso è zero";
                    break;
                case 235:
                    descrizioneerrore = "Errore servizio ethernet";
                    break;
                case 236:
                    descrizioneerrore = "Migrazione non autorizzata";
                    break;
                case 237:
                    descrizioneerrore = "Errore migrazione";
                    break;
                case 244:
                    descrizioneerrore = "Certificato mancante";
                    break;
                case 245:
                    descrizioneerrore = "XML non valido";
                    break;
                case 248:
                    descrizioneerrore = "Migrazione già fatta";
                    break;
                case 249:
                    descrizioneerrore = "Messaggio errore ACK";
                    break;
                case 250:
                    descrizioneerrore = "Dispositivo già attivato";
                    break;
                case 251:
                    descrizioneerrore = "Errore caricamento crittografia";
                    break;
                case 252:
                    descrizioneerrore = "Comunicazione ethernet occupata";
                    break;
                case 253:
                    descrizioneerrore = "Chiave primaria mancante";
                    break;
                case 254:
                    descrizioneerrore = "Errore creazione CSR";
                    break;
                case 255:
                    descrizioneerrore = "Risposta XML non valida";
                    break;
                case 256:
                    descrizioneerrore = "Servizio ETH disabilitato";
                    break;
                // Codes 65536 to 65543 form a separate block above the 1 to 256 range. 65537 and
                // 65538 share the same text.
                case 65536:
                    descrizioneerrore = "Comando sconosciuto";
                    break;
                case 65537:
                    descrizioneerrore = "Errore nell'apertura dell'oggetto richiesto";
                    break;
                case 65538:
                    descrizioneerrore = "Errore nell'apertura dell'oggetto richiesto";
                    break;
                case 65539:
                    descrizioneerrore = "";
                    break;
                case 65540:
                    descrizioneerrore = "Dato corrotto";
                    break;
                case 65541:
                    descrizioneerrore = "Errore nel comando della funzione esportata";
                    break;
                case 65542:
                    descrizioneerrore = "Protocollo del dispositivo non corretto (non è Custom DLL)";
                    break;
                case 65543:
                    descrizioneerrore = "Errore di comunicazione ritornato dalla stampante in fase di scrittura";
                    break;
                case 20:
                case 45:
                case 46:
                case 58:
                case 78:
                case 79:
                case 80:
                case 116:
                case 119:
                case 120:
                case 162:
                case 163:
                case 167:
                case 168:
                case 169:
                case 224:
                case 225:
                case 226:
                case 227:
                case 228:
                case 230:
                case 231:
                case 234:
                case 238:
                case 239:
                case 240:
                case 241:
                case 242:
                case 243:
                case 246:
                case 247:
                    break;
                default:
                    break;
            }
            return descrizioneerrore;
        }

        public static void EseguiWSCustom(RegistratoreCassa scontrino)
        {
            // The XML declaration uses Quote for bridator double quotes.
            String Request = "<?xml version=" + Quote + "1.0" + Quote + " encoding=" + Quote + "utf-8" + Quote + "?>" + Environment.NewLine;
            Request += "<printerFiscalReport>" + Environment.NewLine;
            Request += "<printXZReport></printXZReport>" + Environment.NewLine;
            Request += "</printerFiscalReport>" + Environment.NewLine;


            // The body is a fixed ASCII string, so ASCII encoding loses nothing. The resulting
            // byte count is the value ContentLength must match.
            Byte[] bytes = Encoding.ASCII.GetBytes(Request);
            HttpWebRequest httpRequest = WebRequest.Create("http://" + scontrino.IndirizzoIP + "/xml/printer.htm") as HttpWebRequest;

            httpRequest.ProtocolVersion = HttpVersion.Version10;
            httpRequest.Method = "POST";
            httpRequest.ContentType = "text/plain";
            // ContentLength is set before the body is written, and the write below must supply
            // exactly that many bytes for the request to complete.
            httpRequest.ContentLength = bytes.Length;

            // Basic authentication encodes "user:password" as ISO-8859-1 bytes and then as Base64;
            // here Matricola is used for both parts. For Matricola "AB12" the header is "Basic "
            // followed by the Base64 of "AB12:AB12". A null Matricola gives the Base64 of ":".
            String creds = Convert.ToBase64String(Encoding.GetEncoding("ISO-8859-1").GetBytes(scontrino.Matricola + ":" + scontrino.Matricola));
            httpRequest.Headers.Add("Authorization", "Basic " + creds);

            XmlDocument doc = new XmlDocument();
            // success starts as true, so a reply without a response root element, or without a
            // success attribute, counts as success and leaves Risposta empty.
            Boolean success = true;
            String statuscode = String.Empty;
            try
            {

                // The request stream is opened inside the try, so a connection failure here is
                // caught as a WebException and stored in Risposta.
                Stream stream = httpRequest.GetRequestStream();
                stream.Write(bytes, 0, bytes.Length);
                stream.Close();

                // GetResponse throws WebException for HTTP error statuses as well as network
                // failures. Such a reply is never parsed, and its exception message becomes
                // Risposta.
                HttpWebResponse webResponse = httpRequest.GetResponse() as HttpWebResponse;
                StreamReader reader = new StreamReader(webResponse.GetResponseStream());
                String responseXML = reader.ReadToEnd();

                // LoadXml throws XmlException on a reply that is not well-formed; the last catch
                // stores this as "Errore - " plus its message.
                doc.LoadXml(responseXML);

                // Only the top-level node named "response" is examined. Bridator children are not read.
                foreach (XmlNode rootNode in doc)
                {
                    if (rootNode.Name == "response")
                    {
                        foreach (XmlAttribute attrib in rootNode.Attributes)
                        {
                            // Convert.ToBoolean accepts "true" or "false" in any letter case and
                            // throws FormatException for other text, which the last catch handles.
                            // status is kept only when it is read after success has already become
                            // false, so attribute order matters: a status listed before success
                            // stays unread.
                            if (attrib.Name == "success")
                                success = Convert.ToBoolean(attrib.Value);
                            if (attrib.Name == "status" && success == false)
                                statuscode = attrib.Value;
                        }
                    }
                }
                if (success == false)
                    Risposta = "Errore - CG : " + statuscode + " - " + ImpostaDescrizioneErroreCustom(Convert.ToInt32(statuscode));
            }
            catch (HttpRequestException exp)
            {
                // All three catch blocks produce the same "Errore - " form, so ChiusuraRT also
                // writes each of these into logoperazioni.
                Risposta = "Errore - " + exp.Message;
            }
            catch (WebException exp)
            {
                Risposta = "Errore - " + exp.Message;
            }
            catch (Exception exp)
            {
                Risposta = "Errore - " + exp.Message;
            }
        }

        public static void EseguiWSOlivettiWS(RegistratoreCassa scontrino)
        {
            String Request = @"<ExecuteReport>";
            Request += "   <PRINTREP>1</PRINTREP>" + Environment.NewLine;
            Request += "   <REPTYPE>1</REPTYPE>" + Environment.NewLine;
            Request += "   <REPNUM>10</REPNUM>" + Environment.NewLine;
            Request += "</ExecuteReport>" + Environment.NewLine;

            Byte[] bytes = Encoding.ASCII.GetBytes(Request);
            HttpWebRequest httpRequest = WebRequest.Create("http://" + scontrino.IndirizzoIP + "/oli_webservice.cgi") as HttpWebRequest;

            httpRequest.Method = "POST";
            httpRequest.ContentType = "text/xml";
            httpRequest.Headers.Add("Accept-Charset", "utf-8");
            httpRequest.ContentLength = bytes.Length;
            // Expect100Continue is a static, process-wide ServicePointManager setting, so once
            // this line runs it is off for later requests in this process as well, including those
            // of other handlers. With it off, the body is sent without waiting for a 100-Continue
            // reply.
            ServicePointManager.Expect100Continue = false;
            Stream stream = httpRequest.GetRequestStream();
            stream.Write(bytes, 0, bytes.Length);
            stream.Close();
            try
            {
                HttpWebResponse webResponse = httpRequest.GetResponse() as HttpWebResponse;
                StreamReader reader = new StreamReader(webResponse.GetResponseStream());
                String responseXML = reader.ReadToEnd();

                string actioncode = string.Empty;
                String actionstr = string.Empty;

                // XmlResolver = null stops the reader from fetching external DTDs or entities
                // referenced by the reply.
                using (StringReader sr = new StringReader(responseXML))
                using (XmlTextReader xr = new XmlTextReader(sr) { XmlResolver = null })
                    while (xr.Read())
                    {
                        // On the start tag, the extra Read moves to the text node inside it, whose
                        // Value is the element text. For an empty element it moves to the end tag
                        // instead, and Value is "". If an element occurs more than once, the last
                        // one wins.
                        if (xr.Name == "ActionResultCode" && xr.IsStartElement())
                        {
                            xr.Read();
                            actioncode = xr.Value;
                        }
                        if (xr.Name == "ActionResultStr" && xr.IsStartElement())
                        {
                            xr.Read();
                            actionstr = xr.Value;
                        }
                    }
                // Both values are trimmed. For example, code " 1042 " with text "Busy " gives
                // "Errore - CG - Busy,1042".
                if (!string.IsNullOrEmpty(actioncode) && actioncode != "1000")
                    Risposta = "Errore - CG - " + actionstr.Trim() + "," + actioncode.Trim();
            }
            catch (HttpRequestException exp)
            {
                Risposta = "Errore - " + exp.Message;
            }
            catch (WebException exp)
            {
                Risposta = "Errore - " + exp.Message;
            }
            catch (Exception exp)
            {
                Risposta = "Errore - " + exp.Message;
            }
        }


        /// <summary>
        /// Builds Risposta as messaggio, a description, a comma and nrerrore trimmed. The
        /// description comes from the table when nrerrore matches a key; otherwise it is errore
        /// trimmed. EseguiWSEpson passes the reply's code as errore and its status as nrerrore. So
        /// status "03" gives "Errore - WS - RT offline,03", and an unknown status "99" with code
        /// "X" gives "Errore - WS - X,99".
        /// </summary>
        private static void ImpostaErroreEpson(string messaggio, string errore, string nrerrore)
        {
            string descrizioneerrore = errore.Trim();
            // Keys are compared as exact strings with a leading zero, so a status of "3" or " 03"
            // matches nothing and falls back to the code text. nrerrore is trimmed only when it is
            // appended at the end.
            switch (nrerrore)
            {
                case "02":
                    descrizioneerrore = "Controllare carta RT";
                    break;
                case "03":
                    descrizioneerrore = "RT offline";
                    break;
                case "07":
                    descrizioneerrore = "Errore di comunicazione";
                    break;
                case "08":
                    descrizioneerrore = "Tasto errato";
                    break;
                case "10":
                    descrizioneerrore = "Formato data errata";
                    break;
                case "11":
                    descrizioneerrore = "Comando con sequenza errata";
                    break;
                case "12":
                    descrizioneerrore = "Dati inesistenti";
                    break;
                case "13":
                    descrizioneerrore = "Valore errato";
                    break;
                case "14":
                    descrizioneerrore = "Manca matricola";
                    break;
                case "15":
                    descrizioneerrore = "PLU gia' esistente";
                    break;
                case "16":
                    descrizioneerrore = "Errore non previsto";
                    break;
                case "17":
                    descrizioneerrore = "Operazione non eseguibile adesso";
                    break;
                case "18":
                    descrizioneerrore = "Operazione non possibile";
                    break;
                case "19":
                    descrizioneerrore = "Comando Obsoleto";
                    break;
                case "20":
                    descrizioneerrore = "Superato valore massimo comando";
                    break;
                case "21":
                    descrizioneerrore = "Superato valore massimo";
                    break;
                case "22":
                    descrizioneerrore = "Comando non programmato";
                    break;
                case "23":
                    descrizioneerrore = "Superato limite massimo righi(1000)";
                    break;
                case "24":
                    descrizioneerrore = "Superato limite massico righi(1000)";
                    break;
                case "25":
                    descrizioneerrore = "Manca operatore";
                    break;
                case "26":
                    descrizioneerrore = "Prelievo valore massimo in cassa";
                    break;
                case "27":
                    descrizioneerrore = "Valore vendita maggiore valore massimo reparto";
                    break;
                case "28":
                    descrizioneerrore = "PC non connesso";
                    break;
                case "29":
                    descrizioneerrore = "Manca modulo";
                    break;
                case "30":
                    descrizioneerrore = "CheckSum errato";
                    break;
                case "34":
                    descrizioneerrore = "Manca attivazione";
                    break;
                case "35":
                    descrizioneerrore = "Problema di connessione";
                    break;
                case "37":
                    descrizioneerrore = "Rimuovere modulo";
                    break;
                case "38":
                    descrizioneerrore = "EFT-POS in errore";
                    break;
                case "39":
                    descrizioneerrore = "Documento gia' annullato";
                    break;
                case "40":
                    descrizioneerrore = "Documenti gia' reso";
                    break;
                case "41":
                    descrizioneerrore = "Documento di annullo : tipo non valido";
                    break;
                case "42":
                    descrizioneerrore = "Documento di annullo : tipo non valido";
                    break;
                // Codes 01, 04, 05, 06, 31, 32, 33 and 36 all map to "Non usato", and 41 and 42
                // share one text, so only the number after the comma tells these apart.
                case "31":
                    descrizioneerrore = "Non usato";
                    break;
                case "32":
                    descrizioneerrore = "Non usato";
                    break;
                case "33":
                    descrizioneerrore = "Non usato";
                    break;
                case "36":
                    descrizioneerrore = "Non usato";
                    break;
                case "01":
                    descrizioneerrore = "Non usato";
                    break;
                case "04":
                    descrizioneerrore = "Non usato";
                    break;
                case "05":
                    descrizioneerrore = "Non usato";
                    break;
                case "06":
                    descrizioneerrore = "Non usato";
                    break;

                default:
                    break;
            }
            Risposta = messaggio + descrizioneerrore.Trim() + "," + nrerrore.Trim();
        }

        /// <summary>
        /// Posts a SOAP envelope containing a printerFiscalReport request to /cgi-bin/fpmate.cgi on
        /// the register, then reads success, code and status from the reply's response element. Any
        /// success value other than the exact string "true", including a missing attribute, is
        /// handled by ImpostaErroreEpson. Exceptions while reading or parsing the reply are stored
        /// in Risposta by the catch.
        /// </summary>
        public static void EseguiWSEpson(RegistratoreCassa scontrino)
        {
            String Request = string.Empty;
            Request += "<s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\">" + Environment.NewLine;
            Request += "<s:Body>" + Environment.NewLine; ;
            Request += "<printerFiscalReport>" + Environment.NewLine;
            Request += "<printXZReport Ope=\"1\"/>" + Environment.NewLine;
            Request += "</printerFiscalReport>" + Environment.NewLine;
            Request += "</s:Body>" + Environment.NewLine;
            Request += "</s:Envelope>" + Environment.NewLine;
            // The full request body is written to logrt.txt before sending, so it appears between
            // this register's start and end lines.
            SwLogRt.WriteLine(Request);
            Byte[] bytes = Encoding.ASCII.GetBytes(Request);
            HttpWebRequest httpRequest = WebRequest.Create("http://" + scontrino.IndirizzoIP + "/cgi-bin/fpmate.cgi?devid=local_printer&timeout=10000") as HttpWebRequest;
            httpRequest.Method = "POST";
            httpRequest.ContentType = "text/xml";
            httpRequest.Headers.Add("Accept-Charset", "utf-8");
            httpRequest.ContentLength = bytes.Length;

            Stream stream = httpRequest.GetRequestStream();
            stream.Write(bytes, 0, bytes.Length);
            stream.Close();
            try
            {


                // GetResponse throws WebException for HTTP error statuses and network failures.
                // The single catch stores its message, so such a reply is not parsed.
                HttpWebResponse webResponse = httpRequest.GetResponse() as HttpWebResponse;
                StreamReader reader = new StreamReader(webResponse.GetResponseStream());
                String responseXML = reader.ReadToEnd();

                XmlDocument doc = new XmlDocument();
                // LoadXml throws XmlException for a reply that is not well-formed, and the catch
                // stores that message before the reader pass below runs.
                doc.LoadXml(responseXML);
                string success = string.Empty;
                string code = string.Empty;
                string status = string.Empty;

                using (StringReader sr = new StringReader(responseXML))
                using (XmlTextReader xr = new XmlTextReader(sr) { XmlResolver = null })
                    while (xr.Read())
                    {
                        // Every start element named response is examined, wherever it sits in the
                        // envelope; if there are several, later attribute values overwrite earlier
                        // ones. MoveToAttribute leaves the reader on an attribute, and the loop's
                        // next Read continues with the following node.
                        if (xr.Name == "response" && xr.IsStartElement())
                        {
                            for (Int32 i = 0; i < xr.AttributeCount; i++)
                            {
                                xr.MoveToAttribute(i);
                                if (xr.Name == "success")
                                    success = xr.Value;
                                if (xr.Name == "code")
                                    code = xr.Value;
                                if (xr.Name == "status")
                                    status = xr.Value;
                            }
                        }
                    }
                // The comparison is exact and case-sensitive, so "True" or a missing success
                // counts as failure. With no response element at all, code and status are both
                // empty, and Risposta becomes "Errore - WS - ,".
                if (success != "true")
                    ImpostaErroreEpson("Errore - WS - ", code, status);
            }
            catch (Exception exp)
            {
                Risposta = "Errore - " + exp.Message;
            }
        }


        /// <summary>
        /// Formats Risposta as messaggio, " - ", the trimmed error number, "-", and the trimmed
        /// description, for example "Errore - Chiusura :  - n-text". HYDRT must still hold the
        /// instance whose call just failed.
        /// </summary>
        private static void ImpostaErroreHyd(string messaggio)
        {
            // After a failed call, the error number and bridator text are read from the library's last
            // reply.
            string nerrore = HYDRT._Pstatus.reply.ErrorNumber;
            string descerrore = HYDRT._Pstatus.reply.ErrorDescription;
            Risposta = messaggio + " - " + nerrore.Trim() + "-" + descerrore.Trim();
        }

        /// <summary>
        /// Creates a new SF20_NETc in HYDRT, picks UDP when ModelloRT is exactly "UDP" and Ethernet
        /// for anything else, including null, then sets the address and port and opens the link.
        /// </summary>
        private static void CollegamentoHydRT(RegistratoreCassa scontrino)
        {
            Boolean apertura = false;
            HYDRT = new SF20_NETc.SF20_NETc();
            if (scontrino.ModelloRT == "UDP")
                HYDRT.Dest = SF20_NETc.SF20_NETc.PortTypeEnum.UDP;
            else
                HYDRT.Dest = SF20_NETc.SF20_NETc.PortTypeEnum.Ethernet;
            HYDRT.TCPAddress = scontrino.IndirizzoIP;
            HYDRT.TCPPort = scontrino.PortaIndirizzoIP;

            // InitCommunication returns false on failure and gives its reason in MsgErr, which
            // goes into Risposta after "Errore - HYDRA - Apertura : ". A non-empty Risposta makes
            // ChiusuraRT skip the command and the close.
            apertura = HYDRT.InitCommunication(out String MsgErr);
            if (!apertura)
                Risposta = "Errore - HYDRA - Apertura : " + MsgErr.Trim();
            return;
        }

        /// <summary>
        /// Ends the link opened by CollegamentoHydRT on the same HYDRT instance. A false result is
        /// reported through ImpostaErroreHyd, using the library's last reply.
        /// </summary>
        private static void ChiudiHydRT()
        {
            Boolean chiusura = false;
            chiusura = HYDRT.CloseCommunication();
            if (!chiusura)
                ImpostaErroreHyd("Errore - Chiusura : ");
        }

        /// <summary>
        /// Sends the fixed string "x/7//////" as one command; HydraWSEsegui sends the same string
        /// over HTTP. On failure the text comes from the library's last reply through
        /// ImpostaErroreHyd, not from MsgErr.
        /// </summary>
        private static void ComandiHydra()
        {
            Boolean comando = false;
            String cmd = "x/7//////";
            comando = HYDRT.PrintSingleCMD(cmd, out String MsgErr);
            if (!comando)
                ImpostaErroreHyd("Errore - Comando : " + cmd);
        }


        private static void HydraWSEsegui(RegistratoreCassa scontrino)
        {
            String html = String.Empty;
            String Request = String.Empty;
            String indirizzo = String.Empty;
            Risposta = String.Empty;
            indirizzo = "http://" + scontrino.IndirizzoIP + "/_io?cmd=4&js=0&pkt=";
            html = string.Empty;
            // Each "/" becomes "%2F" and each space becomes "%20", so "x/7//////" turns into
            // "x%2F7%2F%2F%2F%2F%2F%2F". Environment.NewLine is then appended before the string is
            // added to the URL.
            Request = "x/7//////".Replace("/", "%2F").Replace(" ", "%20") + Environment.NewLine;
            try
            {
                // The outer try covers WebRequest.Create, which throws for a URL it cannot parse.
                // The inner try covers sending and reading. Both store the same "Errore - " form.
                HttpWebRequest httpRequest = WebRequest.Create(indirizzo + Request) as HttpWebRequest;
                httpRequest.Method = "GET";
                try
                {
                    HttpWebResponse webResponse = httpRequest.GetResponse() as HttpWebResponse;
                    StreamReader reader = new StreamReader(webResponse.GetResponseStream());
                    // The whole body is read as text, but only its first two characters are used
                    // below.
                    html = reader.ReadToEnd();
                }
                catch (Exception exp)
                {
                    Risposta = "Errore - " + exp.Message;
                }
            }
            catch (Exception exp)
            {
                Risposta = "Errore - " + exp.Message;
            }
            // For example, a reply starting "2C" maps to "Paper end" and gives "Errore - x/7//////
            // - Paper end". A pair missing from the table gives the same text with nothing after
            // the last " - ".
            if (!String.IsNullOrEmpty(html))
                if (html.Substring(0, 2) != "00")
                    ImpostaErroreWsHydra(html.Substring(0, 2), "x/7//////");
        }

        /// <summary>
        /// Maps a two-character hexadecimal code from the reply to English text and stores "Errore
        /// - ", comando, " - " and that text in Risposta. Letters in the keys are uppercase, so a
        /// code such as "2c" matches nothing and yields an empty description.
        /// </summary>
        private static void ImpostaErroreWsHydra(string nrerrore, string comando)
        {
            string descrizioneerrore = String.Empty;
            switch (nrerrore)
            {
                case "01":
                    descrizioneerrore = "The protocol command expects more fields";
                    break;
                case "02":
                    descrizioneerrore = "A protocol command field is longer than expected";
                    break;
                case "03":
                    descrizioneerrore = "A protocol command filed is smaller than expected";
                    break;
                case "04":
                    descrizioneerrore = "Check the protocol command fields";
                    break;
                case "05":
                    descrizioneerrore = "Check the protocol command fields";
                    break;
                case "06":
                    descrizioneerrore = "The protocol command is not supported";
                    break;
                case "07":
                    descrizioneerrore = "The PLU code doesn’t exist";
                    break;
                case "08":
                    descrizioneerrore = "The DPT Code doesn’t exist";
                    break;
                case "09":
                    descrizioneerrore = "Wrong VAT code";
                    break;
                case "0A":
                    descrizioneerrore = "The Clerk’s index number doesn’t exist";
                    break;
                case "0B":
                    descrizioneerrore = "Wrong Clerk’s password";
                    break;
                case "0C":
                    descrizioneerrore = "The payment code doesn’t exist";
                    break;
                case "0D":
                    descrizioneerrore = "The requested Fiscal record doesn’t exist";
                    break;
                case "0E":
                    descrizioneerrore = "The requested Fiscal record type doesn’t exist";
                    break;
                case "0F":
                    descrizioneerrore = "Printing type Error";
                    break;
                case "10":
                    descrizioneerrore = "The day is open, issue a Z- Report first";
                    break;
                case "11":
                    descrizioneerrore = "Disconnect Jumpers first";
                    break;
                case "12":
                    descrizioneerrore = "Wrong TIME, not allowed operation";
                    break;
                case "13":
                    descrizioneerrore = "CAN NOT PERFORM SALES";
                    break;
                case "14":
                    descrizioneerrore = "A transaction is open, close the transaction first";
                    break;
                case "15":
                    descrizioneerrore = "Receipt in Payment";
                    break;
                case "16":
                    descrizioneerrore = "CASH IN/OUT transaction in progress";
                    break;
                case "17":
                    descrizioneerrore = "Wrong VAT rate";
                    break;
                case "18":
                    descrizioneerrore = "Price Error";
                    break;
                case "19":
                    descrizioneerrore = "The online communication of the ECR is ON";
                    break;
                case "1A":
                    descrizioneerrore = "The ECR is busy, try again later";
                    break;
                case "1B":
                    descrizioneerrore = "Invalid sales operation";
                    break;
                case "1C":
                    descrizioneerrore = "Invalid Discount/Markup type";
                    break;
                case "1D":
                    descrizioneerrore = "No more headers can be programmed";
                    break;
                case "1E":
                    descrizioneerrore = "A user’s report is open";
                    break;
                case "1F":
                    descrizioneerrore = "A user’s report is open";
                    break;
                case "20":
                    descrizioneerrore = "The Fiscal Memory has no transactions";
                    break;
                case "21":
                    descrizioneerrore = "Discount/Markup index number Error";
                    break;
                case "22":
                    descrizioneerrore = "You can’t program any more PLUs";
                    break;
                case "23":
                    descrizioneerrore = "Error in BMP Data";
                    break;
                case "24":
                    descrizioneerrore = "The BMP index number doesn’t exist";
                    break;
                case "25":
                    descrizioneerrore = "The category index number doesn’t exist";
                    break;
                case "26":
                    descrizioneerrore = "Printer ID index Error";
                    break;
                case "27":
                    descrizioneerrore = "Error printing type";
                    break;
                case "28":
                    descrizioneerrore = "Unit ID index Error";
                    break;
                case "29":
                    descrizioneerrore = "No more sales can be performed";
                    break;
                case "2A":
                    descrizioneerrore = "Keyboard Error-or keyboard disconnected";
                    break;
                case "2B":
                    descrizioneerrore = "Battery Error";
                    break;
                case "2C":
                    descrizioneerrore = "Paper end";
                    break;
                case "2D":
                    descrizioneerrore = "Error with the cutter";
                    break;
                case "2E":
                    descrizioneerrore = "The printer is disconnected";
                    break;
                case "2F":
                    descrizioneerrore = "Printer overheated";
                    break;
                case "30":
                    descrizioneerrore = "The fiscal memory is offline";
                    break;
                case "31":
                    descrizioneerrore = "Fatal Error";
                    break;
                case "32":
                    descrizioneerrore = "MFJumpers are still ON";
                    break;
                case "33":
                    descrizioneerrore = "MFThe printer’s cover is open";
                    break;
                case "34":
                    descrizioneerrore = "No more VATs can be programmed";
                    break;
                case "35":
                    descrizioneerrore = "No more lines";
                    break;
                case "36":
                    descrizioneerrore = "Into Menu";
                    break;
                case "37":
                    descrizioneerrore = "No Ticket Discount";
                    break;
                case "38":
                    descrizioneerrore = "Not supported";
                    break;
                case "39":
                    descrizioneerrore = "Access not allowed for current clerk";
                    break;
                case "3A":
                    descrizioneerrore = "Wrong Baud Rate";
                    break;
                case "3B":
                    descrizioneerrore = "Inactive PLU";
                    break;
                case "3C":
                    descrizioneerrore = "Fiscal Memory is full";
                    break;
                case "3D":
                    descrizioneerrore = "Larger Quantity Value than the one allowed";
                    break;
                case "3E":
                    descrizioneerrore = "Inactive payment type";
                    break;
                case "3F":
                    descrizioneerrore = "Inactive DPT";
                    break;
                case "40":
                    descrizioneerrore = "Cannot open Drawer";
                    break;
                case "41":
                    descrizioneerrore = "There is not an open receipt";
                    break;
                case "42":
                    descrizioneerrore = "Error in SD reports";
                    break;
                case "43":
                    descrizioneerrore = "Discount/Markup limit is exceeded";
                    break;
                case "44":
                    descrizioneerrore = "Zero Discount/Markup";
                    break;
                case "45":
                    descrizioneerrore = "Description is blank";
                    break;
                case "46":
                    descrizioneerrore = "Wrong Key code";
                    break;
                case "47":
                    descrizioneerrore = "Clientindex Error";
                    break;
                case "48":
                    descrizioneerrore = "Wrong Client code";
                    break;
                case "49":
                    descrizioneerrore = "Out of limits bonus";
                    break;
                case "4A":
                    descrizioneerrore = "Wrong Promotion link index";
                    break;
                case "4B":
                    descrizioneerrore = "WORD NOT ALLOWED (TOTALE)";
                    break;
                case "4C":
                    descrizioneerrore = "Error in barcode data";
                    break;
                case "4D":
                    descrizioneerrore = "Change is not allowed for this Payment type";
                    break;
                case "4E":
                    descrizioneerrore = "Must insert the payment amount";
                    break;
                case "4F":
                    descrizioneerrore = "Same Header lines";
                    break;
                case "50":
                    descrizioneerrore = "In Error Message";
                    break;
                case "51":
                    descrizioneerrore = "Not found SD data";
                    break;
                case "52":
                    descrizioneerrore = "There is no more data to read from SD";
                    break;
                case "53":
                    descrizioneerrore = "Set the limit to read SD data";
                    break;
                case "54":
                    descrizioneerrore = "Negative Receipt total";
                    break;
                case "55":
                    descrizioneerrore = "Receipt sales amount exceeded";
                    break;
                case "56":
                    descrizioneerrore = "Daily sales amount exceeded";
                    break;
                case "57":
                    descrizioneerrore = "The SD is full";
                    break;
                case "58":
                    descrizioneerrore = "The SD is old";
                    break;
                case "59":
                    descrizioneerrore = "Out of SD limit";
                    break;
                case "5A":
                    descrizioneerrore = "Fiscal Communication problem";
                    break;
                case "5B":
                    descrizioneerrore = "Cannot send email at the moment";
                    break;
                case "5C":
                    descrizioneerrore = "Open EJ report";
                    break;
                case "5D":
                    descrizioneerrore = "Open fiscal memory report";
                    break;
                case "5E":
                    descrizioneerrore = "Open receipt from keyboard";
                    break;
                case "5F":
                    descrizioneerrore = "EJ Transfer (Not Used)";
                    break;
                case "60":
                    descrizioneerrore = "Cannot transfer payment amount";
                    break;
                case "61":
                    descrizioneerrore = "LCD disconnection";
                    break;
                case "62":
                    descrizioneerrore = "SD disconnection";
                    break;
                case "63":
                    descrizioneerrore = "Battery Error (Not Used)";
                    break;
                case "64":
                    descrizioneerrore = "Zero Receipt Total";
                    break;
                case "65":
                    descrizioneerrore = "Execute FTP command";
                    break;
                case "66":
                    descrizioneerrore = "Credit Payment Type";
                    break;
                case "67":
                    descrizioneerrore = "Bonus index number Error";
                    break;
                case "68":
                    descrizioneerrore = "No more clients";
                    break;
                case "69":
                    descrizioneerrore = "Client in Black List";
                    break;
                case "6A":
                    descrizioneerrore = "Must select Client first";
                    break;
                case "6B":
                    descrizioneerrore = "Not allowed credit for selected Client";
                    break;
                case "6C":
                    descrizioneerrore = "Exceed Client credit limit";
                    break;
                case "6D":
                    descrizioneerrore = "Invalid fattura number";
                    break;
                case "6E":
                    descrizioneerrore = "Maximum fattura number";
                    break;
                case "6F":
                    descrizioneerrore = "In batch client update procedure";
                    break;
                case "70":
                    descrizioneerrore = "Maximum daily total";
                    break;
                case "71":
                    descrizioneerrore = "Wrong FATTURA text";
                    break;
                case "72":
                    descrizioneerrore = "Inactive ETHERNET";
                    break;
                case "73":
                    descrizioneerrore = "ECR in transfer mode";
                    break;
                case "74":
                    descrizioneerrore = "Cannot open Annullamento";
                    break;
                case "75":
                    descrizioneerrore = "Cannot open reso merce";
                    break;
                case "76":
                    descrizioneerrore = "ECR deactivated";
                    break;
                case "77":
                    descrizioneerrore = "CER expired";
                    break;
                case "78":
                    descrizioneerrore = "Inactive Period";
                    break;
                case "79":
                    descrizioneerrore = "Wrong code to enable RT functionality";
                    break;
                case "7A":
                    descrizioneerrore = "Wrong Serial Number";
                    break;
                case "7B":
                    descrizioneerrore = "This receipt has already been Reso Merce/Annullamento";
                    break;
                case "7C":
                    descrizioneerrore = "Receipt not found for Reso Merce/Annullamento";
                    break;
                case "7D":
                    descrizioneerrore = "Exceed the total of the Receipt (Reso Merce not allowed)";
                    break;
                case "7E":
                    descrizioneerrore = "Wrong Total (Reso Merce/Annullamento not allowed)";
                    break;
                case "7F":
                    descrizioneerrore = "EJ Index file Error (Reso Merce/Annullamento not allowed)";
                    break;
                case "80":
                    descrizioneerrore = "Wrong Receipt date (Reso Merce/Annullamento not allowed)";
                    break;
                // Codes 96 to AF reuse, in order, the texts of codes 67 to 80, and 04/05 and 1E/1F
                // also share texts, so one message can come from two codes.
                case "96":
                    descrizioneerrore = "Bonus index number Error";
                    break;
                case "97":
                    descrizioneerrore = "No more clients";
                    break;
                case "98":
                    descrizioneerrore = "Client in Black List";
                    break;
                case "99":
                    descrizioneerrore = "Must select Client first";
                    break;
                case "9A":
                    descrizioneerrore = "Not allowed credit for selected Client";
                    break;
                case "9B":
                    descrizioneerrore = "Exceed Client credit limit";
                    break;
                case "9C":
                    descrizioneerrore = "Invalid fattura number";
                    break;
                case "9D":
                    descrizioneerrore = "Maximum fattura number";
                    break;
                case "9E":
                    descrizioneerrore = "In batch client update procedure";
                    break;
                case "9F":
                    descrizioneerrore = "Maximum daily total";
                    break;
                case "A0":
                    descrizioneerrore = "Wrong FATTURA text";
                    break;
                case "A1":
                    descrizioneerrore = "Inactive ETHERNET";
                    break;
                case "A2":
                    descrizioneerrore = "ECR in transfer mode";
                    break;
                case "A3":
                    descrizioneerrore = "Cannot open Annullamento";
                    break;
                case "A4":
                    descrizioneerrore = "Cannot open reso merce";
                    break;
                case "A5":
                    descrizioneerrore = "ECR deactivated";
                    break;
                case "A6":
                    descrizioneerrore = "CER expired";
                    break;
                case "A7":
                    descrizioneerrore = "Inactive Period";
                    break;
                case "A8":
                    descrizioneerrore = "Wrong code to enable RT functionality";
                    break;
                case "A9":
                    descrizioneerrore = "Wrong Serial Number";
                    break;
                case "AA":
                    descrizioneerrore = "This receipt has already been Reso Merce/Annullamento";
                    break;
                case "AB":
                    descrizioneerrore = "Receipt not found for Reso Merce/Annullamento";
                    break;
                case "AC":
                    descrizioneerrore = "Exceed the total of the Receipt (Reso Merce not allowed)";
                    break;
                case "AD":
                    descrizioneerrore = "Wrong Total (Reso Merce/Annullamento not allowed)";
                    break;
                case "AE":
                    descrizioneerrore = "EJ Index file Error (Reso Merce/Annullamento not allowed)";
                    break;
                case "AF":
                    descrizioneerrore = "Wrong Receipt date (Reso Merce/Annullamento not allowed)";
                    break;
                default:
                    break;
            }
            Risposta = "Errore - " + comando + " - " + descrizioneerrore;
        }

        /// <summary>
        /// Holds the result of the current register: empty means success, and non-empty holds the
        /// error text. ChiusuraRT clears it for each register, the handlers and
        /// RegistraLogOperazione may overwrite it, and the end log line prints whatever it holds
        /// last.
        /// </summary>
        public static string Risposta = String.Empty;
        /// <summary>
        /// A single double-quote character that EseguiWSCustom places around the values in its XML
        /// declaration.
        /// </summary>
        public static String Quote = "\"";
        /// <summary>
        /// One stampantiruoli row as read by Main, with every field kept as a string. The port
        /// stays text until ChiusuraRT(Stampantiruoli) converts it, and columns that were NULL
        /// leave their property null.
        /// </summary>
        public class Stampantiruoli
        {
            public String Descrizione { get; set; }
            public String RTTipo { get; set; }
            public String RTModello { get; set; }
            public String RTIndirizzoIP { get; set; }
            public String RTPorta { get; set; }
            public String RTCartellaFile { get; set; }
            public String RTMatricola { get; set; }
        }

        /// <summary>
        /// The settings the handlers work from, built by ChiusuraRT(Stampantiruoli).
        /// PortaIndirizzoIP is an int that stays 0 when no port was given. Matricola is trimmed and
        /// doubles as the Basic-auth user and password for CWSRT.
        /// </summary>
        public class RegistratoreCassa
        {
            public string TipoRegistratore { get; set; }
            public string Descrizione { get; set; }
            public string Matricola { get; set; }
            public string ModelloRT { get; set; }
            public string IndirizzoIP { get; set; }
            public Int32 PortaIndirizzoIP { get; set; }
            public String NomeStampante { get; set; }
        }
    }
}
