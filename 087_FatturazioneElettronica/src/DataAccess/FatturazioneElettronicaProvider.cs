/*
 * Reads company, branch, representative, activity and annual-data records from the database behind
 * LibreriaDBContext, maps them into the FatturazioneElettronica model, and writes back a company's
 * electronic-invoicing settings. Most readers build raw SQL that joins a table with anagrafica and
 * with the comuni and province tables, which are named with a three-part database prefix. Each
 * reader then walks a DbDataReader and passes the same row to LeggiAnagrafica, which fills the
 * registry part. GetAttivita and GetDatiAnnuali use LINQ on the context sets instead. Each method
 * creates and disposes its own context, so calls share no state and need no order.
 */
using FatturazioneElettronica.Model;
using GestioneAnagrafica;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace FatturazioneElettronica.DataAccess
{
    public partial class FatturazioneElettronicaProvider
    {
        /// <summary>
        /// The provider holds no fields, so one instance can serve any number of calls in any
        /// order.
        /// </summary>
        public FatturazioneElettronicaProvider()
        {

        }

        private void CaricaDati()
        {
        }

        /// <summary>
        /// Maps the reader's current row into a new DatiAnagrafici. The reader must already be on a
        /// row and must expose every column named below, which is why GetAziende, GetRappresentante
        /// and GetSedi repeat the same anagrafica, comuni and province column list; a column
        /// missing from a query makes the indexer throw. The method never sets IdAnagrafica, so
        /// callers that need it assign it afterwards.
        /// </summary>
        private DatiAnagrafici LeggiAnagrafica(DbDataReader reader)
        {
            DatiAnagrafici anagrafica = new DatiAnagrafici();

            // TipoSoggetto and RagionprineVane are cast without a DBNull check, so a NULL in either
            // column throws here. Every other column is optional and leaves the property at bridator
            // default.
            anagrafica.TipoSoggetto = (string)reader["TipoSoggetto"];
            anagrafica.RagionprineVane = (string)reader["RagionprineVane"];
            if ((reader["Cognome"] != DBNull.Value))
                anagrafica.Cognome = (string)reader["Cognome"];
            if ((reader["Nome"] != DBNull.Value))
                anagrafica.Nome = (string)reader["Nome"];
            if ((reader["CodiceFiscale"] != DBNull.Value))
                anagrafica.CodiceFiscale = (string)reader["CodiceFiscale"];
            if ((reader["PartitaIva"] != DBNull.Value))
                anagrafica.PartitaIva = (string)reader["PartitaIva"];
            if ((reader["NumeroTelefono1"] != DBNull.Value))
                anagrafica.Telefono = (string)reader["NumeroTelefono1"];
            if ((reader["NumeroFax"] != DBNull.Value))
                anagrafica.NumeroFax = (string)reader["NumeroFax"];
            // Cap, CodiceIso2, region and province are read only inside this block, so when
            // ComuneLegale is NULL they stay unset even if the row has values for them.
            if ((reader["ComuneLegale"] != DBNull.Value))
            {
                String c = (String)reader["Comunelegale"];
                anagrafica.ComuneLegale = c;
                if ((reader["CapLegale"] != DBNull.Value))
                    anagrafica.Cap = (string)reader["CapLegale"];
                if ((reader["CodiceIso2"] != DBNull.Value))
                    anagrafica.CodiceIso2 = (string)reader["CodiceIso2"];
                // A municipality code starting with "Z" is stored as Nazione, and the region and
                // province columns are skipped. Any other code leaves Nazione unset and fills
                // IdRegione and IdProvincia from the joined tables.
                if (c.StartsWith("Z"))
                    anagrafica.Nazione = c;
                else
                {
                    if ((reader["IdRegioni"] != DBNull.Value))
                        anagrafica.IdRegione = (short)((byte)reader["IdRegioni"]);
                    if ((reader["IdProvince"] != DBNull.Value))
                        anagrafica.IdProvincia = (short)reader["IdProvince"];
                }
            }

            if ((reader["TipologiaIndirizzoLegale"] != DBNull.Value))
                anagrafica.TipologiaIndirizzoLegale = (int)reader["TipologiaIndirizzoLegale"];
            if ((reader["IndirizzoLegale"] != DBNull.Value))
                anagrafica.IndirizzoLegale = (string)reader["IndirizzoLegale"];
            if ((reader["NumeroCivicoLegale"] != DBNull.Value))
                anagrafica.NumeroCivicoLegale = (string)reader["NumeroCivicoLegale"];

            // The full street line is composed from address type, street and house number. The
            // call runs even when all three were NULL and left unset, so what Indirizzo holds in
            // that case depends on how Varie.IndirizzoComuneCompleto treats unset values.
            anagrafica.Indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(anagrafica.TipologiaIndirizzoLegale,
                    anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale);

            // Descrizione and CodiceAuto come from the left-joined comuni and province tables.
            // They are DBNull when the legal municipality code matches no comune row.
            if ((reader["Descrizione"] != DBNull.Value))
                anagrafica.Localita = (string)reader["Descrizione"];
            // Here CodiceAuto is stored on its own. GetStabileOrganizzazione also appends it to
            // Localita.
            if ((reader["CodiceAuto"] != DBNull.Value))
            {
                anagrafica.CodiceAuto = (string)reader["CodiceAuto"];
            }

            if ((reader["IndirizzoEmail"] != DBNull.Value))
                anagrafica.Email = (string)reader["IndirizzoEmail"];
            if ((reader["FECodiceUfficioPA"] != DBNull.Value))
                anagrafica.FECodiceUfficioPA = (string)reader["FECodiceUfficioPA"];
            if ((reader["IndirizzoEmailPEC"] != DBNull.Value))
                anagrafica.EmailPec = (string)reader["IndirizzoEmailPEC"];
            if ((reader["FERiferimentoAmministrativo"] != DBNull.Value))
                anagrafica.FERiferimentoAmministrativo = (string)reader["FERiferimentoAmministrativo"];
            if ((reader["FECausale"] != DBNull.Value))
                anagrafica.FECausale = (string)reader["FECausale"];

            return anagrafica;
        }

        /// <summary>
        /// Loads companies joined to their registry record and legal municipality, sorted by
        /// RagionprineVane. When swparcella is false, only companies with FEIdFE set are returned.
        /// </summary>
        public ObservableCollection<Aziende> GetAziende(bool swparcella)
        {
            ObservableCollection<Aziende> res = new ObservableCollection<Aziende>();
            res.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string sql;
                Aziende tab;
                // String.Format with no arguments returns the text unchanged. Every column
                // LeggiAnagrafica reads must stay in this SELECT list, or mapping fails at run
                // time.
                sql = String.Format("SELECT aziende.Id, aziende.Codice, aziende.IdAnagrafica, ");
                sql += "aziende.CameraCommercio, aziende.NumeroIscrizioneRegistro, aziende.CapitalprineVane, aziende.swSocioUnico, aziende.StatoSocieta, aziende.FormaGiuridica, ";
                sql += "aziende.FEIdFE, aziende.FEIndirizzoEmailInvioXML, aziende.FETipoInvioXML, aziende.FECartellaImportFile, aziende.FEswInvioDifferito, aziende.FEswInvioDifferitoEmail, ";

                sql += " ";
                sql += "anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.FECodiceUfficioPA, ";
                sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, anagrafica.CapLegale, anagrafica.swDomicilioStabileOrganizzazione, ";
                sql += "anagrafica.NumeroTelefono1, anagrafica.NumeroFax, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, anagrafica.IndirizzoEmailPEC, ";
                sql += "anagrafica.FERiferimentoAmministrativo, anagrafica.FECausale, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";

                sql += "FROM aziende ";
                sql += "INNER JOIN anagrafica ON anagrafica.ID = aziende.IdAnagrafica ";
                // The outer joins keep companies whose legal municipality is missing or unknown.
                // For those rows the comuni and province columns are DBNull, and LeggiAnagrafica
                // skips them.
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";
                // With swparcella true no WHERE clause is added, so every company is returned
                // whether or not FEIdFE is set.
                if (!swparcella) 
                    sql += "where FEIdFE is not null ";
                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    // Opens the context's own connection so the command created from it can run.
                    // Disposing the context at the end of the using closes it again.
                    db.Database.OpenConnection();
                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            tab = new Aziende();
                            // Id and Codice are unboxed as short and IdAnagrafica as int with no
                            // DBNull check. These columns must be non-null and of exactly these
                            // types, or the cast throws.
                            tab.Id = (short)reader["Id"];
                            tab.IdAnagrafica = (int)reader["IdAnagrafica"];
                            tab.Codice = (short)reader["Codice"];
                            // swDomicilioStabileOrganizzazione belongs to anagrafica but is stored
                            // on the Aziende object, not on its DatiAnagrafici.
                            if ((reader["swDomicilioStabileOrganizzazione"] != DBNull.Value))
                                tab.swDomicilioStabileOrganizzazione = (bool?)reader["swDomicilioStabileOrganizzazione"];
                            if ((reader["CameraCommercio"] != DBNull.Value))
                                tab.CameraCommercio = (string)reader["CameraCommercio"];
                            if ((reader["NumeroIscrizioneRegistro"] != DBNull.Value))
                                tab.NumeroIscrizioneRegistro = (string)reader["NumeroIscrizioneRegistro"];
                            if ((reader["CapitalprineVane"] != DBNull.Value))
                                tab.CapitalprineVane = (decimal?)reader["CapitalprineVane"];
                            if ((reader["swSocioUnico"] != DBNull.Value))
                                tab.swSocioUnico = (bool?)reader["swSocioUnico"];
                            if ((reader["StatoSocieta"] != DBNull.Value))
                                tab.StatoSocieta = (int?)reader["StatoSocieta"];
                            if ((reader["FormaGiuridica"] != DBNull.Value))
                                tab.FormaGiuridica = (string)reader["FormaGiuridica"];
                            if ((reader["FEIdFE"] != DBNull.Value))
                                tab.FEIdFE = (int?)reader["FEIdFE"];
                            if ((reader["FEIndirizzoEmailInvioXML"] != DBNull.Value))
                                tab.FEIndirizzoEmailInvioXML = (string)reader["FEIndirizzoEmailInvioXML"];
                            if ((reader["FETipoInvioXML"] != DBNull.Value))
                                tab.FETipoInvioXML = (string)reader["FETipoInvioXML"];
                            if ((reader["FECartellaImportFile"] != DBNull.Value))
                                tab.FECartellaImportFile = (string)reader["FECartellaImportFile"];
                            if ((reader["FEswInvioDifferito"] != DBNull.Value))
                                tab.FEswInvioDifferito = (bool?)reader["FEswInvioDifferito"];
                            if ((reader["FEswInvioDifferitoEmail"] != DBNull.Value))
                                tab.FEswInvioDifferitoEmail = (bool?)reader["FEswInvioDifferitoEmail"];

                            tab.DatiAnagrafici = new DatiAnagrafici();

                            // LeggiAnagrafica reads the same current row, so it must be called
                            // before the next reader.Read().
                            tab.DatiAnagrafici = LeggiAnagrafica(reader);

                            // LeggiAnagrafica does not set IdAnagrafica, so the value read from
                            // aziende is copied in here.
                            tab.DatiAnagrafici.IdAnagrafica = tab.IdAnagrafica;

                            res.Add(tab);
                        }
                        reader.Close();
                    }
                }
            }
            // Sorting is done in memory after the reader closes, because the query has no ORDER
            // BY. A company whose RagionprineVane is null sorts first.
            ObservableCollection<Aziende> risultato = new ObservableCollection<Aziende>(res.OrderBy(x => x.DatiAnagrafici.RagionprineVane));
            return risultato;
        }

        /// <summary>
        /// Loads the tracked aziende entity with the same Id and copies only the six FE settings
        /// onto it. All other company columns are left as stored. First throws
        /// InvalidOperationException when no row has that Id, and SaveChanges then writes the
        /// changed properties through EF change tracking.
        /// </summary>
        public void AggiornaAzienda(Aziende azienda)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.aziende tab = db.aziende.First(x => x.Id == azienda.Id);
                tab.FEIdFE = azienda.FEIdFE;
                tab.FECartellaImportFile = azienda.FECartellaImportFile;
                tab.FETipoInvioXML = azienda.FETipoInvioXML;
                tab.FEIndirizzoEmailInvioXML = azienda.FEIndirizzoEmailInvioXML;
                tab.FEswInvioDifferito = azienda.FEswInvioDifferito;
                tab.FEswInvioDifferitoEmail = azienda.FEswInvioDifferitoEmail;
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Returns every row of aziendeattivita with no filter, each copied into a new
        /// Aziendeattivita by GestioneDB.CopiaProprieta.
        /// </summary>
        internal ObservableCollection<Aziendeattivita> GetAttivita()
        {
            ObservableCollection<Aziendeattivita> risultato = new ObservableCollection<Aziendeattivita>();

            Aziendeattivita tab = new Aziendeattivita();

            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                // The first ToList runs the query. The anonymous wrapper is unwrapped right away,
                // so the list holds the aziendeattivita entities themselves.
                List<Libreria.Model.aziendeattivita> elenco = conn.aziendeattivita.Select(TAttivita => new { attivita = TAttivita }).ToList().Select(x => x.attivita).ToList();

                foreach (Libreria.Model.aziendeattivita item in elenco)
                {
                    tab = new Aziendeattivita();
                    GestioneDB.CopiaProprieta(item, tab);
                    
                    risultato.Add(tab);
                }
            }
            return risultato;
        }

        /// <summary>
        /// Returns the first registry-backed office holder of the given company whose Carica is 1,
        /// 2, 3, 7 or 13, or null when none matches. The query has no ORDER BY, so when several
        /// rows match, the database decides which one comes first.
        /// </summary>
        public CarichprineVani GetRappresentante(int idazienda)
        {
            CarichprineVani res = null;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string sql = "SELECT aziendecarichprinevani.Id, aziendecarichprinevani.IdAziende, aziendecarichprinevani.IdAnagrafica , aziendecarichprinevani.Carica, ";
                sql += "anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.FECodiceUfficioPA, ";
                sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, anagrafica.CapLegale, anagrafica.swDomicilioStabileOrganizzazione, ";
                sql += "anagrafica.NumeroTelefono1, anagrafica.NumeroFax, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, anagrafica.IndirizzoEmailPEC, ";
                sql += "anagrafica.FERiferimentoAmministrativo, anagrafica.FECausale, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";
                sql += "FROM aziendecarichprinevani ";
                sql += "INNER JOIN anagrafica ON anagrafica.ID = aziendecarichprinevani.IdAnagrafica ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";
                // The company id travels as the @idazienda parameter rather than being
                // concatenated into the SQL text.
                sql += "where (Carica = 1 or Carica = 2 or Carica = 3 or Carica = 7 or Carica = 13) and  aziendecarichprinevani.IdAziende = @idazienda ";
                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", idazienda, DbType.Int32));
                    db.Database.OpenConnection();
                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            res = new CarichprineVani();
                            res.Id = (int)reader["Id"];
                            // IdAziende is unboxed as short even though the parameter is sent as
                            // Int32, so the column type must be a 16-bit integer.
                            res.IdAziende = (short)reader["IdAziende"];
                            res.IdAnagrafica = (int)reader["IdAnagrafica"];
                            // Carica must arrive as a byte for this unbox; values outside 0 to 255
                            // cannot occur in that type.
                            res.Carica = (byte)reader["Carica"];

                            res.DatiAnagrafici = new DatiAnagrafici();

                            res.DatiAnagrafici = LeggiAnagrafica(reader);

                            // Leaving the loop after the first row makes the result a single
                            // holder even when several rows qualify.
                            break;
                        }
                        reader.Close();
                    }
                }
            }
            return res;
        }

        /// <summary>
        /// Reads the domicile address of one registry record into a fresh DatiAnagrafici. If no row
        /// has that id, the empty object is returned rather than null. The municipality rules match
        /// LeggiAnagrafica, but the values come from the Domicilio columns.
        /// </summary>
        public DatiAnagrafici GetStabileOrganizzazione(int idanagrafica)
        {
            DatiAnagrafici res = new DatiAnagrafici();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string sql;
                sql = String.Format("SELECT  ");
                sql += "anagrafica.IndirizzoDomicilio, anagrafica.ComuneDomicilio, anagrafica.CapDomicilio, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";
                sql += "FROM anagrafica ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneDomicilio ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";
                sql += "where anagrafica.id = @idanagrafica";
                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idanagrafica", idanagrafica, DbType.Int32));
                    db.Database.OpenConnection();
                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        // If the id matched more than one row, each pass would overwrite the same
                        // object, so the last row's values would be kept.
                        while (reader.Read())
                        {
                            if ((reader["ComuneDomicilio"] != DBNull.Value))
                            {
                                String c = (String)reader["ComuneDomicilio"];
                                res.ComuneLegale = c;
                                if ((reader["CapDomicilio"] != DBNull.Value))
                                    res.Cap = (string)reader["CapDomicilio"];
                                if ((reader["CodiceIso2"] != DBNull.Value))
                                    res.CodiceIso2 = (string)reader["CodiceIso2"];
                                if (c.StartsWith("Z"))
                                    res.Nazione = c;
                                else
                                {
                                    if ((reader["IdRegioni"] != DBNull.Value))
                                        res.IdRegione = (short)((byte)reader["IdRegioni"]);
                                    if ((reader["IdProvince"] != DBNull.Value))
                                        res.IdProvincia = (short)reader["IdProvince"];
                                }
                            }

                            if ((reader["IndirizzoDomicilio"] != DBNull.Value))
                                res.Indirizzo = (string)reader["IndirizzoDomicilio"];

                            if ((reader["Descrizione"] != DBNull.Value))
                                res.Localita = (string)reader["Descrizione"];
                            if ((reader["CodiceAuto"] != DBNull.Value))
                            {
                                // The province code is appended in brackets: Descrizione "Roma"
                                // with CodiceAuto "RM" gives "Roma (RM)". If Descrizione was NULL
                                // but CodiceAuto is not, null concatenates as empty and Localita
                                // becomes " (RM)".
                                res.Localita = res.Localita + " (" + (string)reader["CodiceAuto"] + ")";
                                res.CodiceAuto = (string)reader["CodiceAuto"];
                            }
                        }
                        reader.Close();
                    }
                }
            }
            return res;
        }

        /// <summary>
        /// Loads all branches of all companies, without filtering by company. They are sorted in
        /// memory by RagionprineVane, like GetAziende.
        /// </summary>
        public ObservableCollection<AziendeSedi> GetSedi()
        {
            ObservableCollection<AziendeSedi> res = new ObservableCollection<AziendeSedi>();
            res.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string sql;
                AziendeSedi tab;
                sql = String.Format("SELECT aziendesedi.Id, aziendesedi.Codice, aziendesedi.IdAnagrafica, aziendesedi.IdAziende, ");
                sql += "anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.FECodiceUfficioPA, ";
                sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, anagrafica.CapLegale, ";
                sql += "anagrafica.NumeroTelefono1, anagrafica.NumeroFax, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, anagrafica.IndirizzoEmailPEC, ";
                sql += "anagrafica.FERiferimentoAmministrativo, anagrafica.FECausale, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";

                sql += "FROM aziendesedi ";
                sql += "INNER JOIN anagrafica ON anagrafica.ID = aziendesedi.IdAnagrafica ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";
                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    db.Database.OpenConnection();
                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            tab = new AziendeSedi();
                            tab.Id = (int)reader["Id"];
                            tab.IdAnagrafica = (int)reader["IdAnagrafica"];
                            // Branch Codice is unboxed as byte, while company Codice in GetAziende
                            // is unboxed as short; each cast must match its column's type.
                            tab.Codice = (byte)reader["Codice"];
                            tab.IdAziende = (short)reader["IdAziende"];

                            tab.DatiAnagrafici = new DatiAnagrafici();

                            tab.DatiAnagrafici = LeggiAnagrafica(reader);

                            res.Add(tab);
                        }
                        reader.Close();
                    }
                }
            }
            // Same in-memory sort as GetAziende; branches whose RagionprineVane is null come
            // first.
            ObservableCollection<AziendeSedi> risultato = new ObservableCollection<AziendeSedi>(res.OrderBy(x => x.DatiAnagrafici.RagionprineVane));

            return risultato;
        }

        /// <summary>
        /// Returns every annual-data row of every activity, each tagged with the owning company's
        /// IdAziende taken from its activity.
        /// </summary>
        internal ObservableCollection<DatiAnnuali> GetDatiAnnuali()
        {
            ObservableCollection<DatiAnnuali> risultato = new ObservableCollection<DatiAnnuali>();

            DatiAnnuali tab = new DatiAnnuali();

            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                // The Join is an inner join, so annual rows whose IdAttivita matches no
                // aziendeattivita row are dropped. ToList runs the query once and ends the
                // database work.
                List<DatiAnnuali> elenco = conn.aziendeattivitadatiannuali
                .Join(
                    conn.aziendeattivita,
                    c => c.IdAttivita,
                    attivita => attivita.Id,
                    (c, attivita) => new DatiAnnuali
                    {
                        Id = c.Id,
                        IdAzienda = attivita.IdAziende,
                        IdAttivita = c.IdAttivita,
                        Anno = c.Anno,
                        FERegimeFiscale = c.FERegimeFiscale
                    }
                ).ToList();

                // Each projected item is copied field by field into a new DatiAnnuali before being
                // added, so the collection holds objects created in this loop.
                foreach (DatiAnnuali item in elenco)
                {
                    tab = new DatiAnnuali();
                    tab.Id = item.Id;
                    tab.IdAzienda = item.IdAzienda;
                    tab.IdAttivita = item.IdAttivita;
                    tab.Anno = item.Anno;
                    tab.FERegimeFiscale = item.FERegimeFiscale;
                    tab.RegimeIVA = item.RegimeIVA;
                    risultato.Add(tab);
                }

            }
            return risultato;
        }
    }
}
