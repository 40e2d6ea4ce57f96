/*
 * Reads customer and supplier (clifor) records, registry (anagrafica) entries, destinations,
 * carriers, warehouses, transport reasons and sales/purchase lines, and returns them as new
 * objects; nothing here writes to the database. Every method opens its own LibreriaDBContext and
 * disposes it before returning, so calls share no state and can run in any order. Seven methods
 * build a SQL string, run it through a DbCommand on the context's connection and map each row by
 * hand. Five of those join anagrafica with comuni and province in the ZENRELOR_Files database and
 * hand the reader to LeggiAnagrafica for the registry fields. GetCausaliTrasporto and
 * GetLineaVendita query DbSets with LINQ instead.
 */
using FatturazioneElettronica.Model;
using Libreria;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using LibreriaMagazzino.Model;
using Microsoft.Data.SqlClient;
using Deposito = FatturazioneElettronica.Model.Deposito;

namespace FatturazioneElettronica.DataAccess
{
    public partial class FatturazioneElettronicaProvider
    {
    /// <summary>
    /// Loads every clifor row with bridator registry data and legal-address lookup, then returns a new
    /// collection ordered by RagionprineVane. No filter is applied, so excluded or inactive records
    /// are included too.
    /// </summary>
    public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            // The list starts empty, so the Clear call that follows has nothing to remove; rows
            // are added as the reader advances.
            ObservableCollection<ClientiFornitori> Lista = new ObservableCollection<ClientiFornitori>();
            Lista.Clear();

            using (var con = new Libreria.DataContext.LibreriaDBContext())
            {
	            string sql;

	            // string.Format gets no arguments, so it only returns the first fragment; the
	            // query is then built by concatenation. Each fragment ends with a space or a comma
	            // so the joined text stays valid SQL.
	            sql = string.Format("SELECT clifor.Id, clifor.Codice, clifor.IdAnagrafica, clifor.IdRappresentanteFiscale, clifor.IdClienteContabilizzazioneFatture, ");
	            sql += "clifor.swSplitPayment, clifor.IdSettoreAttivita, clifor.swAutofattura, clifor.swEscludiFE, ";
	            sql += "clifor.InizioEsenzioneIva, clifor.FineEsenzioneIva, clifor.NumeroEsenzioneIva, clifor.DataEsenzioneIva, clifor.ProtocolloEsenzioneIva, ";
	            sql += "anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.FECodiceUfficioPA, ";
	            sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, anagrafica.CapLegale, anagrafica.swDomicilioStabileOrganizzazione, ";
	            sql += "anagrafica.NumeroTelefono1, anagrafica.NumeroFax, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, anagrafica.IndirizzoEmailPEC, ";
	            sql += "anagrafica.FERiferimentoAmministrativo, anagrafica.FECausale, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";
                sql += "FROM clifor ";
	            sql += "INNER JOIN anagrafica ON anagrafica.ID = clifor.IdAnagrafica ";
                // comuni and province use three-part names in the ZENRELOR_Files database on the
                // same server. Both are LEFT OUTER JOINs, so a clifor whose ComuneLegale has no
                // matching CodiceCatastale is still returned, with NULL in the comuni and province
                // columns.
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";

                using (DbCommand cmd = con.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;

                    // The command was built from the context's DbConnection, which is not opened
                    // by CreateCommand; the connection has to be open before ExecuteReader, hence
                    // this call.
                    con.Database.OpenConnection();

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            ClientiFornitori cliforRecord = new ClientiFornitori();

                            // Id, IdAnagrafica and Codice are cast with no DBNull check, so a NULL
                            // in any of them throws InvalidCastException and stops the whole load.
                            // Every other clifor field is set only when the column is not NULL and
                            // otherwise keeps its default value.
                            cliforRecord.Id= (int) reader["Id"];
                            cliforRecord.IdAnagrafica = (int) reader["IdAnagrafica"];
                            cliforRecord.Codice = (int)reader["Codice"];
                            if (reader["swDomicilioStabileOrganizzazione"] != DBNull.Value) cliforRecord.swDomicilioStabileOrganizzazione = (bool)reader["swDomicilioStabileOrganizzazione"];

                            if (reader["IdRappresentanteFiscale"] != DBNull.Value) cliforRecord.IdRappresentanteFiscale = (int)reader["IdRappresentanteFiscale"];
                            if (reader["IdClienteContabilizzazioneFatture"] != DBNull.Value) cliforRecord.IdClienteContabilizzazioneFatture = (int)reader["IdClienteContabilizzazioneFatture"];
                            if (reader["swSplitPayment"] != DBNull.Value) cliforRecord.swSplitPayment = (bool)reader["swSplitPayment"];
                            // The boxed value is unboxed as short, so the column must come back as
                            // smallint; an int column would throw InvalidCastException here. The
                            // short is then widened to int?, so a value of 12 becomes 12.
                            if (reader["IdSettoreAttivita"] != DBNull.Value) cliforRecord.IdSettoreAttivita = (int?)(short)reader["IdSettoreAttivita"];
                            if (reader["swAutofattura"] != DBNull.Value) cliforRecord.swAutofattura = (bool)reader["swAutofattura"];
                            if (reader["swEscludiFE"] != DBNull.Value) cliforRecord.swEscludiFE = (bool)reader["swEscludiFE"];
                            if (reader["InizioEsenzioneIva"] != DBNull.Value) cliforRecord.InizioEsenzioneIva = (DateTime)reader["InizioEsenzioneIva"];
                            if (reader["FineEsenzioneIva"] != DBNull.Value) cliforRecord.FineEsenzioneIva = (DateTime)reader["FineEsenzioneIva"];
                            if (reader["NumeroEsenzioneIva"] != DBNull.Value) cliforRecord.NumeroEsenzioneIva = (string)reader["NumeroEsenzioneIva"];
                            if (reader["DataEsenzioneIva"] != DBNull.Value) cliforRecord.DataEsenzioneIva = (DateTime)reader["DataEsenzioneIva"];
                            if (reader["ProtocolloEsenzioneIva"] != DBNull.Value) cliforRecord.ProtocolloEsenzioneIva = (string)reader["ProtocolloEsenzioneIva"];
	
                            cliforRecord.DatiAnagrafici = new DatiAnagrafici();
                            // LeggiAnagrafica reads the registry, comune and province columns from
                            // the row the reader is on, so it must be called before the next Read
                            // moves the reader on.
                            cliforRecord.DatiAnagrafici = LeggiAnagrafica(reader);
                            Lista.Add(cliforRecord);
                        }

                        reader.Close();
                    }
                }
            }

            //sorto per come devo avere la lista sorgnete.
            ObservableCollection<ClientiFornitori> oRigheT = new ObservableCollection<ClientiFornitori>(Lista.OrderBy(x => x.DatiAnagrafici.RagionprineVane));
            return oRigheT;
        }


        /// <summary>
        /// Runs the same column list as GetClientiFornitori, limited to one clifor Id. When no row
        /// matches, it returns the freshly constructed ClientiFornitori unchanged, not null, so
        /// callers have to check its fields to tell a miss from a hit.
        /// </summary>
        public ClientiFornitori GetClienteFornitore(int id)
        {
            ClientiFornitori cliforRecord = new ClientiFornitori();

            using (var con = new Libreria.DataContext.LibreriaDBContext())
            {
                string sql = string.Format("SELECT clifor.Id, clifor.Codice, clifor.IdAnagrafica, clifor.IdRappresentanteFiscale, clifor.IdClienteContabilizzazioneFatture, ");
                sql += "clifor.swSplitPayment, clifor.IdSettoreAttivita, clifor.swAutofattura, clifor.swEscludiFE, ";
                sql += "clifor.InizioEsenzioneIva, clifor.FineEsenzioneIva, clifor.NumeroEsenzioneIva, clifor.DataEsenzioneIva, clifor.ProtocolloEsenzioneIva, ";
                sql += "anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.FECodiceUfficioPA, ";
                sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, anagrafica.CapLegale, anagrafica.swDomicilioStabileOrganizzazione, ";
                sql += "anagrafica.NumeroTelefono1, anagrafica.NumeroFax, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, anagrafica.IndirizzoEmailPEC, ";
                sql += "anagrafica.FERiferimentoAmministrativo, anagrafica.FECausale, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";
                sql += "FROM clifor ";
                sql += "INNER JOIN anagrafica ON anagrafica.ID = clifor.IdAnagrafica ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";
                // The Id is passed as the @id parameter rather than written into the SQL text.
                sql += "where clifor.Id = @id";

                using (DbCommand cmd = con.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    // Varie.ImpostaParametro builds the parameter from its name, value and
                    // DbType.Int32 before it is attached to the command.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@id", id, DbType.Int32));
                    con.Database.OpenConnection();

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            cliforRecord.Id = (int)reader["Id"];
                            cliforRecord.IdAnagrafica = (int)reader["IdAnagrafica"];
                            cliforRecord.Codice = (int)reader["Codice"];
                            if (reader["swDomicilioStabileOrganizzazione"] != DBNull.Value) cliforRecord.swDomicilioStabileOrganizzazione = (bool)reader["swDomicilioStabileOrganizzazione"];

                            if (reader["IdRappresentanteFiscale"] != DBNull.Value) cliforRecord.IdRappresentanteFiscale = (int)reader["IdRappresentanteFiscale"];
                            if (reader["IdClienteContabilizzazioneFatture"] != DBNull.Value) cliforRecord.IdClienteContabilizzazioneFatture = (int)reader["IdClienteContabilizzazioneFatture"];
                            if (reader["swSplitPayment"] != DBNull.Value) cliforRecord.swSplitPayment = (bool)reader["swSplitPayment"];
                            // Here the value is unboxed through short? rather than short. For a
                            // smallint value the result is the same, for example 3 becomes 3, and
                            // a non-smallint column still throws.
                            if (reader["IdSettoreAttivita"] != DBNull.Value) cliforRecord.IdSettoreAttivita = (int?)(short?)reader["IdSettoreAttivita"];
                            if (reader["swAutofattura"] != DBNull.Value) cliforRecord.swAutofattura = (bool)reader["swAutofattura"];
                            if (reader["swEscludiFE"] != DBNull.Value) cliforRecord.swEscludiFE = (bool)reader["swEscludiFE"];
                            if (reader["InizioEsenzioneIva"] != DBNull.Value) cliforRecord.InizioEsenzioneIva = (DateTime)reader["InizioEsenzioneIva"];
                            if (reader["FineEsenzioneIva"] != DBNull.Value) cliforRecord.FineEsenzioneIva = (DateTime)reader["FineEsenzioneIva"];
                            if (reader["NumeroEsenzioneIva"] != DBNull.Value) cliforRecord.NumeroEsenzioneIva = (string)reader["NumeroEsenzioneIva"];
                            if (reader["DataEsenzioneIva"] != DBNull.Value) cliforRecord.DataEsenzioneIva = (DateTime)reader["DataEsenzioneIva"];
                            if (reader["ProtocolloEsenzioneIva"] != DBNull.Value) cliforRecord.ProtocolloEsenzioneIva = (string)reader["ProtocolloEsenzioneIva"];

                            cliforRecord.DatiAnagrafici = new DatiAnagrafici();
                            cliforRecord.DatiAnagrafici = LeggiAnagrafica(reader);

                            // Only the first matching row is mapped; because of the break, any
                            // further rows with the same Id are ignored.
                            break;
                        }
                        reader.Close();
                    }
                }
            }

            
            return cliforRecord;
        }



        /// <summary>
        /// Reads one registry entry with its comune and province data, with no clifor join, so it
        /// also works for entries used only by destinations or carriers. When no row matches, it
        /// returns a new empty DatiAnagrafici rather than null.
        /// </summary>
        public DatiAnagrafici GetAnagrafica(int idanagrafica)
        {
            DatiAnagrafici anagraficaRecord = new DatiAnagrafici();

            using (var con = new Libreria.DataContext.LibreriaDBContext())
            {
                string sql = string.Format("SELECT anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.FECodiceUfficioPA, ");
                sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, anagrafica.CapLegale, anagrafica.swDomicilioStabileOrganizzazione, ";
                sql += "anagrafica.NumeroTelefono1, anagrafica.NumeroFax, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, anagrafica.IndirizzoEmailPEC, ";
                sql += "anagrafica.FERiferimentoAmministrativo, anagrafica.FECausale, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";
                sql += "FROM anagrafica ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";
                // Unlike the destination and carrier queries, this column list includes
                // swDomicilioStabileOrganizzazione, which matches the two clifor queries.
                sql += "where anagrafica.Id = @idanagrafica";

                using (DbCommand cmd = con.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idanagrafica", idanagrafica, DbType.Int32));
                    con.Database.OpenConnection();

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            // Each row replaces the previous result, so if several rows came back
                            // the last one would be returned.
                            anagraficaRecord = LeggiAnagrafica(reader);
                        }

                        reader.Close();
                    }
                }
            }

            return anagraficaRecord;
        }


        /// <summary>
        /// Returns every clifordestinazioni row with its registry data and no filter or ORDER BY,
        /// so the list order is whatever order the database returns. Callers have to match entries
        /// to a clifor through IdClifor.
        /// </summary>
        public ObservableCollection<Clifordestinazioni> GetDestinazioni()
        {
            ObservableCollection<Clifordestinazioni> destinazioniRecords = new ObservableCollection<Clifordestinazioni>();

            using (var con = new Libreria.DataContext.LibreriaDBContext())
            {
                // This column list leaves out swDomicilioStabileOrganizzazione, so LeggiAnagrafica
                // receives a reader without that column here.
                string sql = string.Format("SELECT clifordestinazioni.Id, clifordestinazioni.IdClifor, clifordestinazioni.IdAnagrafica, ");
                sql += "anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.FECodiceUfficioPA, ";
                sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, anagrafica.CapLegale, ";
                sql += "anagrafica.NumeroTelefono1, anagrafica.NumeroFax, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, anagrafica.IndirizzoEmailPEC, ";
                sql += "anagrafica.FERiferimentoAmministrativo, anagrafica.FECausale, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";
                sql += "FROM clifordestinazioni ";
                sql += "INNER JOIN anagrafica ON anagrafica.ID = clifordestinazioni.IdAnagrafica ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";

                using (DbCommand cmd = con.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;

                    con.Database.OpenConnection();

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            Clifordestinazioni destinazioniRecord = new Clifordestinazioni();

                            // Id, IdAnagrafica and IdClifor are cast with no DBNull check; a NULL
                            // in any of them throws InvalidCastException for the whole list.
                            destinazioniRecord.Id = (int) reader["Id"];
                            destinazioniRecord.IdAnagrafica = (int) reader["IdAnagrafica"];
                            destinazioniRecord.IdClifor = (int) reader["IdClifor"];
                            destinazioniRecord.DatiAnagrafici = new DatiAnagrafici();
                            destinazioniRecord.DatiAnagrafici = LeggiAnagrafica(reader);
                            destinazioniRecords.Add(destinazioniRecord);
                        }

                        reader.Close();
                    }
                }
            }

            return destinazioniRecords;
        }


        /// <summary>
        /// Returns a light list of registry entries (Id, type, name, tax code, VAT number), leaving
        /// out any entry that a destination points to.
        /// </summary>
        public ObservableCollection<Anagrafica> ListaAnagrafica()
        {
            ObservableCollection<Anagrafica> anagraficaRecords = new ObservableCollection<Anagrafica>();
            // This instance is never added to the list; each row gets bridator own new Anagrafica.
            Anagrafica anagraficaRecord = new Anagrafica();


            using (var con = new Libreria.DataContext.LibreriaDBContext())
            {
                string sql = string.Format("SELECT anagrafica.Id, anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.CodiceFiscale, anagrafica.PartitaIva ");
                sql += "FROM anagrafica ";
                // The subquery is correlated and only returns IdAnagrafica values equal to the
                // current anagrafica.Id, so it never yields NULL. That rules out the NOT IN case
                // where a NULL would empty the result. For example, entry 5 used by a destination
                // is dropped, while entry 7 used only by a clifor is kept.
                sql += "where id not in (select IdAnagrafica from clifordestinazioni where IdAnagrafica = anagrafica.Id) ";

                using (DbCommand cmd = con.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;

                    con.Database.OpenConnection();

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var anagraficaNew = new Anagrafica();

                            anagraficaNew.Id = (int)reader["Id"];
                            // TipoSoggetto and RagionprineVane are cast without a DBNull check, so
                            // a NULL in either throws InvalidCastException for the whole list.
                            anagraficaNew.TipoSoggetto = (string)reader["TipoSoggetto"];
                            anagraficaNew.RagionprineVane = (string)reader["RagionprineVane"];
                            // CodiceFiscale and PartitaIva may be NULL; in that case they keep the
                            // default value of a new Anagrafica.
                            if (reader["CodiceFiscale"] != DBNull.Value ) anagraficaNew.CodiceFiscale = (string)reader["CodiceFiscale"];
                            if (reader["PartitaIva"] != DBNull.Value ) anagraficaNew.PartitaIva = (string)reader["PartitaIva"];
 
                            anagraficaRecords.Add(anagraficaNew);
                        }

                        reader.Close();
                    }
                }
            }

            return anagraficaRecords;
        }

        /// <summary>
        /// The first element is a new Causalitrasporto holding default values, placed before any
        /// database rows. Three rows in causalitrasporto therefore give four elements, and the list
        /// always has at least one.
        /// </summary>
        internal ObservableCollection<Causalitrasporto> GetCausaliTrasporto()
        {
            ObservableCollection<Causalitrasporto> causaliRecords = new ObservableCollection<Causalitrasporto>();
            Causalitrasporto rigaCausale = new Causalitrasporto();

            causaliRecords.Add(rigaCausale);
            using (var contabilita = new Libreria.DataContext.LibreriaDBContext())
            {
                // The Select projects only Id and Descrizione, so no other column of
                // causalitrasporto is loaded. There is no OrderBy, so the database decides the
                // order.
                List<Causalitrasporto> causale = contabilita.causalitrasporto
                    .Select(c => new Causalitrasporto
                    {
                        Id = c.Id,
                        Descrizione = c.Descrizione
                    }).ToList();

                foreach (Causalitrasporto cr in causale)
                {
                    // Each reason is copied into another new instance; only Id and Descrizione are
                    // carried over, the same two fields the projection loaded.
                    rigaCausale = new Causalitrasporto();
                    rigaCausale.Id = cr.Id;
                    rigaCausale.Descrizione= cr.Descrizione;
                    causaliRecords.Add(rigaCausale);
                }
            }
            return causaliRecords;
        }

        /// <summary>
        /// Loads every lineavenditeacquisti row and returns copies of them made with new, which the
        /// context never tracks. No ordering or filter is applied.
        /// </summary>
        internal ObservableCollection<Lineavenditeacquisti> GetLineaVendita()
        {
            ObservableCollection<Lineavenditeacquisti> oRighe = new ObservableCollection<Lineavenditeacquisti>();
            Lineavenditeacquisti linea = new Lineavenditeacquisti();

            using (var magazzino = new Libreria.DataContext.LibreriaDBContext())
            {
                var lineaServ = magazzino.lineavenditeacquisti;

                //Leggo le linee di vendita e acquisto
                var oPiano = lineaServ.Select(Tlinea => new { linea = Tlinea}).ToList();

                foreach (var ele in oPiano)
                {
                    //Riempio la classe e dispongo per il riempimento della collezione.
                    linea = new Lineavenditeacquisti();
                    // The loaded entity is passed first and the new instance second; the new
                    // instance is what goes into the returned list.
                    Libreria.GestioneDB.CopiaProprieta(ele.linea, linea);
                    oRighe.Add(linea);
                }
            };
            return oRighe;
        }

        /// <summary>
        /// Each warehouse is joined to bridator aziendeattivita row to read IdSede; because of the INNER
        /// JOIN, a warehouse with a NULL or unmatched IdAziendeAttivita is left out, so the DBNull
        /// check on IdAziendeAttivita never fires for rows that are returned.
        /// </summary>
        public ObservableCollection<Deposito> GetDepositi()
        {
            ObservableCollection<Deposito> depositiRecords = new ObservableCollection<Deposito>();

            using (var con = new Libreria.DataContext.LibreriaDBContext())
            {
                string sql = string.Format("SELECT deposito.Id, deposito.IdAziende, deposito.Codice, deposito.Descrizione, deposito.IdAziendeAttivita, ");
                sql += "aziendeattivita.IdSede ";
                sql += "FROM Deposito ";
                // Deposito is written with a capital D here and lower case elsewhere in the query;
                // the statement relies on the database resolving both to the same table.
                sql += "INNER JOIN aziendeattivita ON aziendeattivita.ID = deposito.IdAziendeAttivita ";

                using (DbCommand cmd = con.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;

                    con.Database.OpenConnection();

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            Deposito depositoRecord = new Deposito();

                            depositoRecord.Id = (int) reader["Id"];
                            // IdAziende is unboxed as short, so the column must be smallint.
                            // Codice and Descrizione below are cast with no DBNull check, so a
                            // NULL in either throws InvalidCastException and stops the load.
                            depositoRecord.IdAziende = (short) reader["IdAziende"];
                            depositoRecord.Codice= (string) reader["Codice"];
                            depositoRecord.Descrizione = (string) reader["Descrizione"];
                            if (reader["IdAziendeAttivita"] != DBNull.Value) depositoRecord.IdAziendeAttivita = (int) reader["IdAziendeAttivita"];
                            // IdSede is checked for DBNull and left at bridator default when the column
                            // is NULL.
                            if (reader["IdSede"] != DBNull.Value) depositoRecord.IdSede = (int) reader["IdSede"];
                            depositiRecords.Add(depositoRecord);
                        }

                        reader.Close();
                    }
                }
            }

            return depositiRecords;
        }
        /// <summary>
        /// Loads all carriers with their registry data, then returns a new collection ordered by
        /// RagionprineVane, the same way the clifor list is ordered.
        /// </summary>
        public ObservableCollection<Vettori> GetVettori()
        {
            // Despite its name, this collection holds carriers (Vettori), not destinations.
            ObservableCollection<Vettori> destinazioniRecords = new ObservableCollection<Vettori>();

            using (var con = new Libreria.DataContext.LibreriaDBContext())
            {
	            string sql;

	            // The column list matches GetDestinazioni apart from the key columns, including
	            // the missing swDomicilioStabileOrganizzazione, so LeggiAnagrafica sees the same
	            // registry columns for carriers and destinations.
	            sql = string.Format("SELECT vettori.Id, vettori.IdAnagrafica, ");
	            sql += "anagrafica.TipoSoggetto, anagrafica.RagionprineVane, anagrafica.Cognome, anagrafica.Nome, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.FECodiceUfficioPA, ";
	            sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, anagrafica.CapLegale, ";
	            sql += "anagrafica.NumeroTelefono1, anagrafica.NumeroFax, anagrafica.ComuneLegale, anagrafica.LocalitaLegale, anagrafica.IndirizzoEmail, anagrafica.IndirizzoEmailPEC, ";
	            sql += "anagrafica.FERiferimentoAmministrativo, anagrafica.FECausale, ";
                sql += "comuni.Descrizione, comuni.IdProvince, comuni.CodiceIso2, province.CodiceAuto, province.IdRegioni ";
                sql += "FROM vettori ";
	            sql += "INNER JOIN anagrafica ON anagrafica.ID = vettori.IdAnagrafica ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.comuni ON comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "LEFT OUTER JOIN ZENRELOR_Files.dbo.province ON province.Id = comuni.IdProvince ";

                using (DbCommand cmd = con.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;

                    con.Database.OpenConnection();

                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            Vettori VettoriRecord = new Vettori();

                            // Id and IdAnagrafica are cast with no DBNull check; a NULL in either
                            // throws InvalidCastException for the whole list.
                            VettoriRecord.Id= (int) reader["Id"];
                            VettoriRecord.IdAnagrafica = (int) reader["IdAnagrafica"];
                            
                            VettoriRecord.DatiAnagrafici = new DatiAnagrafici();
                            VettoriRecord.DatiAnagrafici = LeggiAnagrafica(reader);
                            destinazioniRecords.Add(VettoriRecord);
                        }

                        reader.Close();
                    }
                }
            }
            // Sorting happens in memory after the reader is closed; carriers with the same
            // RagionprineVane keep their reader order.
            ObservableCollection<Vettori> oRigheT = new ObservableCollection<Vettori>(destinazioniRecords.OrderBy(x => x.DatiAnagrafici.RagionprineVane));
            return oRigheT;
        }
    }
    
}
