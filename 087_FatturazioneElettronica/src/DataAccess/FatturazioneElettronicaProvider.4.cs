/*
 * Reads and writes electronic-invoice records in the tabellafe table through LibreriaDBContext,
 * together with the legal address of a registry row and the attachment rows kept in
 * documentiallegati under provenance "FE". The single-record reads find a row by source pair, id
 * or guid and copy it into the FatturazioneElettronica model. A second context then puts the
 * attached file's name into Versione. The two list reads run raw SQL on the context's connection,
 * map each reader row by hand, set derived fields and return the rows sorted by document date and
 * number. Every method creates and disposes its own context, so calls share no state.
 */
using FatturazioneElettronica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace FatturazioneElettronica.DataAccess
{
    public partial class FatturazioneElettronicaProvider
    {
        /// <summary>
        /// Finds the record by source type plus source id and returns null when no row matches.
        /// Otherwise it returns a model copy whose Versione holds the file name of its FE
        /// attachment, if there is one. When several rows share the pair, FirstOrDefault takes
        /// whichever the database returns first, since no order is given.
        /// </summary>
        public FatturazioneElettronica.Model.Tabellafe GetTabellaFe(string provenienza, int idprovenienza)
        {
            Model.Tabellafe TabellafeRet = null;

            // cerco se esiste su tabellafe
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.tabellafe Tabellafe = db.tabellafe.FirstOrDefault(x => x.Provenienza == provenienza && x.IdProvenienza == idprovenienza);
                if (Tabellafe != null)
                {
                    // esiste
                    TabellafeRet = new Model.Tabellafe();
                    // GestioneDB.CopiaProprieta fills a separate model instance from the entity,
                    // so the caller gets the model object and never the tracked entity.
                    GestioneDB.CopiaProprieta(Tabellafe, TabellafeRet);
                }
            }

            // cerco su documentiallegati per vedere se ha allegato
            if (TabellafeRet != null)
            {
                // The attachment lookup uses a second context; an attachment belongs to a record
                // when its Provenienza is "FE" and its IdProvenienza equals the record's Id.
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    Libreria.Model.documentiallegati allegato = db.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == TabellafeRet.Id);
                    // Versione carries the attachment file name; with no attachment it keeps
                    // whatever the property copy put there.
                    if (allegato != null) TabellafeRet.Versione = allegato.NomeFile;
                }
            }
            return TabellafeRet;
        }

        /// <summary>
        /// Returns the stored content (FileAllegato) of the record's FE attachment, or an empty
        /// string when there is none; the argument is the tabellafe Id, not a source id.
        /// </summary>
        public string LeggiJson(int idtabellafe)
        {
            string json = string.Empty;
            Libreria.Model.documentiallegati allegato = new Libreria.Model.documentiallegati();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                allegato = db.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == idtabellafe);
                if (allegato != null)
                    json = allegato.FileAllegato;
            }
            return json;
        }

        /// <summary>
        /// Same lookup as the source-pair overload but by primary key; idtabfe can be used directly
        /// for the attachment search because it equals the found record's Id.
        /// </summary>
        public FatturazioneElettronica.Model.Tabellafe GetTabellaFe(int idtabfe)
        {
            Model.Tabellafe TabellafeRet = null;

            // cerco se esiste su tabellafe
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.tabellafe Tabellafe = db.tabellafe.FirstOrDefault(x => x.Id == idtabfe);
                if (Tabellafe != null)
                {
                    // esiste
                    TabellafeRet = new Model.Tabellafe();
                    GestioneDB.CopiaProprieta(Tabellafe, TabellafeRet);
                }
            }

            // cerco su documentiallegati per vedere se ha allegato
            if (TabellafeRet != null)
            {
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    Libreria.Model.documentiallegati allegato = db.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == idtabfe);
                    if (allegato != null) TabellafeRet.Versione = allegato.NomeFile;
                }
            }
            return TabellafeRet;
        }

        /// <summary>
        /// Looks the record up by its DocumentGuid text as stored; the attachment is then matched
        /// through the record's Id, not through the guid.
        /// </summary>
        public FatturazioneElettronica.Model.Tabellafe GetTabellaFe(string documentguid)
        {
            Model.Tabellafe TabellafeRet = null;

            // cerco se esiste su tabellafe
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.tabellafe Tabellafe = db.tabellafe.FirstOrDefault(x => x.DocumentGuid == documentguid);
                if (Tabellafe != null)
                {
                    // esiste
                    TabellafeRet = new Model.Tabellafe();
                    GestioneDB.CopiaProprieta(Tabellafe, TabellafeRet);
                }
            }

            // cerco su documentiallegati per vedere se ha allegato
            if (TabellafeRet != null)
            {
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    Libreria.Model.documentiallegati allegato = db.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == TabellafeRet.Id);
                    if (allegato != null) TabellafeRet.Versione = allegato.NomeFile;
                }
            }
            return TabellafeRet;
        }

        /// <summary>
        /// True when the company already holds the document: a row with its guid, or one of the
        /// same year, date and number.
        /// </summary>
        internal bool LeggiGuid(string documentguid, int idazienda, int esercizio, DateTime data, string numero)
        {
            // Both branches are limited to idazienda; the second branch compares only the date
            // part of data, so a time carried by the argument does not prevent a match.
            using (LibreriaDBContext db = new LibreriaDBContext())
                return db.tabellafe.Any(x => x.IdAzienda == idazienda && (x.DocumentGuid == documentguid
                    || (x.Esercizio == esercizio && x.DataDocumento == data.Date && x.NumeroDocumento == numero)));
        }

        /// <summary>
        /// Saves a model record: Id 0 inserts a new row, while any other Id loads that row with
        /// First and overwrites it with the model's properties. First throws
        /// InvalidOperationException if the row no longer exists.
        /// </summary>
        public void AggiornaTabellaFE(Model.Tabellafe tabellafe)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.tabellafe tabellafedb = new Libreria.Model.tabellafe();
                if (tabellafe.Id != 0) tabellafedb = db.tabellafe.First(x => x.Id == tabellafe.Id);
                GestioneDB.CopiaProprieta(tabellafe, tabellafedb);
                // The text of an all-zero guid is stored as an empty string instead.
                if (tabellafedb.DocumentGuid == "00000000-0000-0000-0000-000000000000") tabellafedb.DocumentGuid = string.Empty;

                // Only a new entity is added; a loaded one is already tracked by the context, so
                // SaveChanges writes its changed columns.
                if (tabellafe.Id == 0) db.tabellafe.Add(tabellafedb);
                db.SaveChanges();
                // The key set during SaveChanges is written back to the caller's model, so saving
                // the same model again updates the row instead of inserting a second one.
                tabellafe.Id = tabellafedb.Id;
            }
        }

        /// <summary>
        /// Copies the legal address in destinazionefe.DatiAnagrafici onto the registry row whose Id
        /// is IdAnagrafica; First throws if that row is missing. Only these five columns change,
        /// and the model's Cap goes into CapLegale.
        /// </summary>
        internal void AggiornaDestinazione(FatturazioneElettronica.Model.Clifordestinazioni destinazionefe)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.anagrafica anagrafica = db.anagrafica.First(x => x.Id == destinazionefe.IdAnagrafica);
                anagrafica.TipologiaIndirizzoLegale = destinazionefe.DatiAnagrafici.TipologiaIndirizzoLegale;
                anagrafica.IndirizzoLegale = destinazionefe.DatiAnagrafici.IndirizzoLegale;
                anagrafica.NumeroCivicoLegale = destinazionefe.DatiAnagrafici.NumeroCivicoLegale;
                anagrafica.CapLegale = destinazionefe.DatiAnagrafici.Cap;
                anagrafica.ComuneLegale = destinazionefe.DatiAnagrafici.ComuneLegale;
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Lists records through one parameterized SQL statement in which each filter has a value
        /// that turns it off. Those values are: null dates, idazienda 0, 'T' for the status flags,
        /// null or false swimportate, empty codicesdi or tipodocumentife, and null
        /// anagraficafiltro. The dalnumero–alnumero range is applied afterwards in C#.
        /// </summary>
        internal ObservableCollection<Model.Tabellafe> LeggiTabellaFE(int idazienda, string tipofatture, string provenienza, DateTime? dalladata, DateTime? alladata, int dalnumero, int alnumero, string esitoInvio, string esitoConsegna, Anagrafica anagraficafiltro, string codicesdi, bool? swimportate, string intermediario, string tipodatadocumento, string documentostampato, string tipodocumentife)
        {
            // Received invoices (tipofatture "A") ignore the send-status filter, whatever
            // esitoInvio the caller passed.
            if (tipofatture == "A") esitoInvio = "T";

            ObservableCollection<Model.Tabellafe> risultato = new ObservableCollection<Tabellafe>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The select list aliases tabellafe.Id as idtabellafe and the attachment file name
                // as nomefileallegato; the reader loop below reads the columns by these names.
                string sqlString = "select tabellafe.Id as idtabellafe, Esercizio, tabellafe.Provenienza, tabellafe.IdProvenienza, Utente, tabellafe.NomeFile, DataOraInvio, swInvio, swConsegna, DataDocumento, NumeroDocumento, ";
                sqlString += "IdAnagrafica, DocumentGuid, IdAzienda, RiferimentoAmministrazione, Descrizione, CodiceSDI, swImportato, swIntermediario, DataOraCreazione, DataOraIntermediario, swStampato, DataOraRicezione, StatoConsegna, ";
                sqlString += "IdPrimanota, TipoDocumento, swAllegato, TipoDocumentoFE, IdMovimentoMagazzino, ";
                sqlString += "anagrafica.RagionprineVane, ";
                sqlString += "documentiallegati.NomeFile as nomefileallegato ";
                sqlString += "from tabellafe ";
                // The inner join drops records with no matching registry row, which also ensures
                // IdAnagrafica is not null when it is cast below. The left join gives one row per
                // matching FE attachment, with nomefileallegato null when there is none.
                sqlString += "inner join anagrafica on anagrafica.Id = tabellafe.IdAnagrafica ";
                sqlString += "LEFT OUTER JOIN documentiallegati on documentiallegati.Provenienza='FE' and documentiallegati.IdProvenienza = tabellafe.Id ";
                // For each bound that is not null, tipodatadocumento picks the date compared. 'T'
                // applies no date filter and 'D' compares DataDocumento. 'S' compares the send
                // date for sales (V) or the creation date for received invoices (A). 'R' compares
                // the receipt date, for received invoices only. Any other combination makes the
                // condition false, so no rows return. DATEADD(dd, DATEDIFF(dd, 0, x), 0) cuts the
                // time to midnight, so an invoice sent at 18:00 on the alladata day is still
                // included.
                sqlString += "where (@dalladata is null ";
                sqlString += "or (@tipodatadocumento = 'T' or (@tipodatadocumento = 'D' and tabellafe.DataDocumento >= @dalladata) ";
                sqlString += "or (@tipodatadocumento = 'S' and @tipofatture = 'V' and DATEADD(dd, DATEDIFF(dd, 0, tabellafe.DataOraInvio), 0) >= @dalladata) ";
                sqlString += "or (@tipofatture = 'A' and ((@tipodatadocumento = 'S' and DATEADD(dd, DATEDIFF(dd, 0, tabellafe.DataOraCreazione), 0) >= @dalladata) or (@tipodatadocumento = 'R' and DATEADD(dd, DATEDIFF(dd, 0, tabellafe.DataOraRicezione), 0) >= @dalladata))))) ";
                sqlString += "and (@alladata is null ";
                sqlString += "or (@tipodatadocumento = 'T' or (@tipodatadocumento = 'D' and tabellafe.DataDocumento <= @alladata) ";
                sqlString += "or (@tipodatadocumento = 'S' and @tipofatture = 'V' and DATEADD(dd, DATEDIFF(dd, 0, tabellafe.DataOraInvio), 0) <= @alladata) ";
                sqlString += "or (@tipofatture = 'A' and ((@tipodatadocumento = 'S' and DATEADD(dd, DATEDIFF(dd, 0, tabellafe.DataOraCreazione), 0) <= @alladata) or (@tipodatadocumento = 'R' and DATEADD(dd, DATEDIFF(dd, 0, tabellafe.DataOraRicezione), 0) <= @alladata))))) ";
                sqlString += "and (@IdAnagrafica is null or anagrafica.Id = @idanagrafica) ";
                sqlString += "and (@codicesdi is null or tabellafe.CodiceSDI = @codicesdi) ";

                // Tipofatture "A" returns only received rows. "V" returns rows of the given
                // provenienza, or every non-received row when provenienza is empty. Any other
                // tipofatture returns nothing.
                sqlString += "and ((@tipofatture = 'A' and tabellafe.Provenienza = 'A') or (@tipofatture = 'V' and ((@provenienza = '' and tabellafe.Provenienza != 'A') or tabellafe.Provenienza = @provenienza)))";
                sqlString += "and (@idazienda = 0 or tabellafe.IdAzienda = @idazienda) ";
                // EsitoInvio 'N' also keeps rows flagged as sent that have no DocumentGuid and a
                // StatoConsegna other than 'SI'. A null StatoConsegna makes that comparison
                // unknown, so such a row passes only through swInvio = 0.
                sqlString += "and (@esitoInvio = 'T' or (@esitoInvio = 'S' and tabellafe.swInvio = 1) or (@esitoInvio = 'N' and (tabellafe.swInvio = 0 or (DocumentGuid is null and Statoconsegna != 'SI')))) ";
                sqlString += "and (@esitoConsegna = 'T' or (@esitoConsegna = 'S' and tabellafe.swConsegna = 1) or (@esitoConsegna = 'N' and tabellafe.swConsegna = 0)) ";
                // Only swimportate true restricts the list to imported rows. For swIntermediario
                // and swStampato, 'N' counts a null column as false.
                sqlString += "and (@swimportate is null or @swimportate = 0 or (@swimportate = 1 and tabellafe.swImportato = 1)) ";
                sqlString += "and (@intermediario = 'T' or (@intermediario = 'N' and (tabellafe.swIntermediario = 0 or tabellafe.swIntermediario is null)) or (@intermediario = 'S' and tabellafe.swIntermediario = 1)) ";
                sqlString += "and (@documentostampato = 'T' or (@documentostampato = 'N' and (tabellafe.swStampato = 0 or tabellafe.swStampato is null)) or (@documentostampato = 'S' and tabellafe.swStampato = 1)) ";
                sqlString += "and (@tipodocumentife is null or tabellafe.TipoDocumento = @tipodocumentife) ";

                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sqlString;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@dalladata", dalladata, DbType.Date));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@tipodatadocumento", tipodatadocumento, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@tipofatture", tipofatture, DbType.String));
                    
                    cmd.Parameters.Add(Varie.ImpostaParametro("@alladata", alladata, DbType.Date));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@provenienza", provenienza, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", idazienda, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@esitoInvio", esitoInvio, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@esitoConsegna", esitoConsegna, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@swimportate", swimportate, DbType.Boolean));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@intermediario", intermediario, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@documentostampato", documentostampato, DbType.String));
                    // An empty tipodocumentife or codicesdi is sent as DBNull so the matching "is
                    // null" branch turns that filter off; a null anagraficafiltro does the same
                    // for the registry filter.
                    if (!string.IsNullOrEmpty(tipodocumentife)) cmd.Parameters.Add(Varie.ImpostaParametro("@tipodocumentife", tipodocumentife, DbType.String)); else cmd.Parameters.Add(Varie.ImpostaParametro("@tipodocumentife", DBNull.Value, DbType.String));
                    if (!string.IsNullOrEmpty(codicesdi)) cmd.Parameters.Add(Varie.ImpostaParametro("@codicesdi", codicesdi, DbType.String)); else cmd.Parameters.Add(Varie.ImpostaParametro("@codicesdi", DBNull.Value, DbType.String));
                    if (anagraficafiltro != null) cmd.Parameters.Add(Varie.ImpostaParametro("@idanagrafica", anagraficafiltro.Id, DbType.Int32)); else cmd.Parameters.Add(Varie.ImpostaParametro("@idanagrafica", DBNull.Value, DbType.Int32));

                    // The command runs on the context's own connection, opened through the
                    // context, with a 600-second timeout set before execution.
                    db.Database.OpenConnection();
                    cmd.CommandTimeout = 600;

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        // Each reader row becomes a new model; rows outside the number range are
                        // skipped rather than added.
                        while (reader.Read())
                        {
                            Tabellafe tabellafe = new Tabellafe();
                            // Columns read without a DBNull check throw InvalidCastException if
                            // null: Id, Esercizio, Provenienza, IdProvenienza, swInvio,
                            // swConsegna, DataDocumento, NumeroDocumento, IdAzienda,
                            // DataOraCreazione and RagionprineVane. IdAzienda must arrive as a
                            // smallint because it is unboxed as short.
                            tabellafe.Id = (int)reader["idtabellafe"];
                            tabellafe.Esercizio = (int)reader["Esercizio"];
                            tabellafe.Provenienza = (string)reader["Provenienza"];
                            tabellafe.IdProvenienza = (int)reader["IdProvenienza"];
                            if (reader["Utente"] != DBNull.Value) tabellafe.Utente = (string)reader["Utente"];
                            if (reader["NomeFile"] != DBNull.Value) tabellafe.NomeFile = (string)reader["NomeFile"];

                            if (reader["DataOraInvio"] != DBNull.Value) tabellafe.DataOraInvio = (DateTime?)reader["DataOraInvio"];
                            tabellafe.swInvio = (bool)reader["swInvio"];
                            tabellafe.swConsegna = (bool)reader["swConsegna"];
                            tabellafe.DataDocumento = (DateTime)reader["DataDocumento"];
                            tabellafe.NumeroDocumento = (string)reader["NumeroDocumento"];
                            tabellafe.IdAnagrafica = (int?)reader["IdAnagrafica"];
                            if (reader["DocumentGuid"] != DBNull.Value) tabellafe.DocumentGuid = (string)reader["DocumentGuid"];
                            tabellafe.IdAzienda = (short)reader["IdAzienda"];
                            if (reader["RiferimentoAmministrazione"] != DBNull.Value) tabellafe.RiferimentoAmministrazione = (string)reader["RiferimentoAmministrazione"];
                            if (reader["Descrizione"] != DBNull.Value) tabellafe.Descrizione = (string)reader["Descrizione"];
                            if (reader["CodiceSDI"] != DBNull.Value) tabellafe.CodiceSDI = (string)reader["CodiceSDI"];
                            if (reader["swImportato"] != DBNull.Value) tabellafe.swImportato = (bool?)reader["swImportato"];
                            if (reader["swIntermediario"] != DBNull.Value) tabellafe.swIntermediario = (bool?)reader["swIntermediario"];
                            tabellafe.DataOraCreazione = (DateTime)reader["DataOraCreazione"];

                            if (reader["DataOraIntermediario"] != DBNull.Value) tabellafe.DataOraIntermediario = (DateTime?)reader["DataOraIntermediario"];
                            if (reader["swStampato"] != DBNull.Value) tabellafe.swStampato = (bool?)reader["swStampato"];
                            if (reader["DataOraRicezione"] != DBNull.Value) tabellafe.DataOraRicezione = (DateTime?)reader["DataOraRicezione"];
                            if (reader["StatoConsegna"] != DBNull.Value) tabellafe.StatoConsegna = (string)reader["StatoConsegna"];
                            if (reader["IdPrimanota"] != DBNull.Value) tabellafe.IdPrimanota = (int?)reader["IdPrimanota"];
                            // A null TipoDocumento is read as "FT".
                            if (reader["TipoDocumento"] != DBNull.Value) tabellafe.TipoDocumento = (string)reader["TipoDocumento"]; else tabellafe.TipoDocumento = "FT";
                            if (reader["swAllegato"] != DBNull.Value) tabellafe.swAllegato = (bool?)reader["swAllegato"];
                            if (reader["TipoDocumentoFE"] != DBNull.Value) tabellafe.TipoDocumentoFE = (string)reader["TipoDocumentoFE"];
                            if (reader["IdMovimentoMagazzino"] != DBNull.Value) tabellafe.IdMovimentoMagazzino = (int?)reader["IdMovimentoMagazzino"];
                            tabellafe.RagionprineVane = (string)reader["RagionprineVane"];
                            // Versione carries the attachment file name, as in GetTabellaFe.
                            if (reader["nomefileallegato"] != DBNull.Value) tabellafe.Versione = (string)reader["nomefileallegato"];
                            // Tipo starts as "BB". A 10-character StatoConsegna with "(" as its
                            // third character and ")" at the end, such as "XX(123456)", changes it
                            // to "PA". TipoDocumentoFE TD16 to TD19 then sets "AU", overriding
                            // "PA".
                            tabellafe.Tipo = "BB";
                            if (!string.IsNullOrEmpty(tabellafe.StatoConsegna) &&  tabellafe.StatoConsegna.Length == 10)
                            {                                
                                if (tabellafe.StatoConsegna.Length == 10 && tabellafe.StatoConsegna.EndsWith(")") && tabellafe.StatoConsegna.Substring(2, 1) == "(") tabellafe.Tipo = "PA";
                            }

                            if (tabellafe.TipoDocumentoFE == "TD16" || tabellafe.TipoDocumentoFE == "TD17" || tabellafe.TipoDocumentoFE == "TD18" || tabellafe.TipoDocumentoFE == "TD19") tabellafe.Tipo = "AU";

                            bool valido = true;
                            // The number range applies only to warehouse rows (Provenienza "M")
                            // that have a movement id, using EstraiNumero's result for
                            // NumeroDocumento cast to int. If that value is 75 with dalnumero 1
                            // and alnumero 50, the row is dropped. Other rows ignore the range.
                            if (!string.IsNullOrEmpty(tabellafe.NumeroDocumento) && tabellafe.Provenienza == "M" && tabellafe.IdMovimentoMagazzino.HasValue)
                            {
                                int numerodoc = (int)LibreriaMagazzino.VarieMagazzino.EstraiNumero(tabellafe.NumeroDocumento);
                                if (numerodoc < dalnumero || numerodoc > alnumero) valido = false;
                            }

                            // GiorniInvio counts whole days from the document date to the date
                            // part of the send time. A send at 17:00 three days after the document
                            // date gives 3. The field is left unset for sources "A" and "C" and
                            // when IsNullOrZero holds for DataOraInvio.
                            if (tabellafe.Provenienza != "A" && tabellafe.Provenienza != "C" && !FunzioniNumeriche.IsNullOrZero(tabellafe.DataOraInvio)) tabellafe.GiorniInvio = (tabellafe.DataOraInvio.Value.Date - tabellafe.DataDocumento).Days;

                            if (valido) risultato.Add(tabellafe);
                        }
                        reader.Close();
                    }
                }
            }
            // Sorting is done in memory after filtering; NumeroDocumento is compared as text, so
            // on the same date "10" comes before "9".
            return new ObservableCollection<Tabellafe>(risultato.OrderBy(x => x.DataDocumento).ThenBy(z => z.NumeroDocumento));
        }

        /// <summary>
        /// Lists sent, non-received records of one company, or of all companies when idazienda is
        /// 0, that are not yet flagged as delivered and whose StatoConsegna is neither of the two
        /// listed codes. Rows are mapped like LeggiTabellaFE but without TipoDocumentoFE,
        /// IdMovimentoMagazzino, Tipo and GiorniInvio.
        /// </summary>
        internal ObservableCollection<Tabellafe> RicevuteDaScaricare(int idazienda)
        {
            ObservableCollection<Tabellafe> risultato = new ObservableCollection<Tabellafe>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string sqlString = "select tabellafe.Id as idtabellafe, Esercizio, tabellafe.Provenienza, tabellafe.IdProvenienza, Utente, tabellafe.NomeFile, DataOraInvio, swInvio, swConsegna, DataDocumento, NumeroDocumento, ";
                sqlString += "IdAnagrafica, DocumentGuid, IdAzienda, RiferimentoAmministrazione, Descrizione, CodiceSDI, swImportato, swIntermediario, DataOraCreazione, DataOraIntermediario, swStampato, DataOraRicezione, StatoConsegna, ";
                sqlString += "IdPrimanota, TipoDocumento, swAllegato, ";
                sqlString += "anagrafica.RagionprineVane, ";
                sqlString += "documentiallegati.NomeFile as nomefileallegato ";
                sqlString += "from tabellafe ";
                sqlString += "inner join anagrafica on anagrafica.Id = tabellafe.IdAnagrafica ";
                sqlString += "LEFT OUTER JOIN documentiallegati on documentiallegati.Provenienza='FE' and documentiallegati.IdProvenienza = tabellafe.Id ";
                sqlString += "where  tabellafe.Provenienza != 'A' ";
                sqlString += "and (@idazienda = 0 or tabellafe.IdAzienda = @idazienda) ";
                sqlString += "and tabellafe.swInvio = 1 ";
                // Because these conditions are ANDed with swConsegna = 0, a row flagged as
                // delivered is never returned, whatever bridator StatoConsegna.
                sqlString += "and tabellafe.swConsegna = 0 and StatoConsegna != 'SI(0000000)' and StatoConsegna != 'MC(0000000)' ";

                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sqlString;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", idazienda, DbType.Int32));
                    // Same connection handling and timeout as LeggiTabellaFE.
                    db.Database.OpenConnection();
                    cmd.CommandTimeout = 600;

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            Tabellafe tabellafe = new Tabellafe();
                            tabellafe.Id = (int)reader["idtabellafe"];
                            tabellafe.Esercizio = (int)reader["Esercizio"];
                            tabellafe.Provenienza = (string)reader["Provenienza"];
                            tabellafe.IdProvenienza = (int)reader["IdProvenienza"];
                            if (reader["Utente"] != DBNull.Value) tabellafe.Utente = (string)reader["Utente"];
                            if (reader["NomeFile"] != DBNull.Value) tabellafe.NomeFile = (string)reader["NomeFile"];

                            if (reader["DataOraInvio"] != DBNull.Value) tabellafe.DataOraInvio = (DateTime?)reader["DataOraInvio"];
                            tabellafe.swInvio = (bool)reader["swInvio"];
                            tabellafe.swConsegna = (bool)reader["swConsegna"];
                            tabellafe.DataDocumento = (DateTime)reader["DataDocumento"];
                            tabellafe.NumeroDocumento = (string)reader["NumeroDocumento"];
                            tabellafe.IdAnagrafica = (int?)reader["IdAnagrafica"];
                            if (reader["DocumentGuid"] != DBNull.Value) tabellafe.DocumentGuid = (string)reader["DocumentGuid"];
                            tabellafe.IdAzienda = (short)reader["IdAzienda"];
                            if (reader["RiferimentoAmministrazione"] != DBNull.Value) tabellafe.RiferimentoAmministrazione = (string)reader["RiferimentoAmministrazione"];
                            if (reader["Descrizione"] != DBNull.Value) tabellafe.Descrizione = (string)reader["Descrizione"];
                            if (reader["CodiceSDI"] != DBNull.Value) tabellafe.CodiceSDI = (string)reader["CodiceSDI"];
                            if (reader["swImportato"] != DBNull.Value) tabellafe.swImportato = (bool?)reader["swImportato"];
                            if (reader["swIntermediario"] != DBNull.Value) tabellafe.swIntermediario = (bool?)reader["swIntermediario"];
                            tabellafe.DataOraCreazione = (DateTime)reader["DataOraCreazione"];

                            if (reader["DataOraIntermediario"] != DBNull.Value) tabellafe.DataOraIntermediario = (DateTime?)reader["DataOraIntermediario"];
                            if (reader["swStampato"] != DBNull.Value) tabellafe.swStampato = (bool?)reader["swStampato"];
                            if (reader["DataOraRicezione"] != DBNull.Value) tabellafe.DataOraRicezione = (DateTime?)reader["DataOraRicezione"];
                            if (reader["StatoConsegna"] != DBNull.Value) tabellafe.StatoConsegna = (string)reader["StatoConsegna"];
                            if (reader["IdPrimanota"] != DBNull.Value) tabellafe.IdPrimanota = (int?)reader["IdPrimanota"];
                            if (reader["TipoDocumento"] != DBNull.Value) tabellafe.TipoDocumento = (string)reader["TipoDocumento"]; else tabellafe.TipoDocumento = "FT";
                            if (reader["swAllegato"] != DBNull.Value) tabellafe.swAllegato = (bool?)reader["swAllegato"];
                            tabellafe.RagionprineVane = (string)reader["RagionprineVane"];
                            if (reader["nomefileallegato"] != DBNull.Value) tabellafe.Versione = (string)reader["nomefileallegato"];

                            // There is no in-memory filtering here, so every row the query returns
                            // is kept.
                            risultato.Add(tabellafe);
                        }
                        reader.Close();
                    }
                }
            }
            // Same order as LeggiTabellaFE: by DataDocumento, then NumeroDocumento compared as
            // text.
            return new ObservableCollection<Tabellafe>(risultato.OrderBy(x => x.DataDocumento).ThenBy(z => z.NumeroDocumento));
        }
    }
}
