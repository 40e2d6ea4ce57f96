/*
 * Reads and writes the data behind a counter-sale screen: customers with their destinations and
 * agents, article groups and article lists with customer-specific codes, payment types, daily
 * takings, cash-register closures, cash movements and daily receipt totals (corrispettivi). Each
 * method that touches the database opens its own LibreriaDBContext and disposes it before
 * returning, so no database state is shared between calls. Rows are copied into Venditabanco.Model
 * objects with GestioneDB.CopiaProprieta. Takings are grouped by the till payment code
 * (PagamentoRegistratoreCassa) of each payment type: LeggiIncassi and LeggiChiusureRiepilogo route
 * amounts through CalcoloIncasso, while SaldoApertura uses CalcoloRiporto to carry earlier days'
 * balances forward.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita;
using LibreriaMagazzino;
using LibreriaStampe;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Windows;
using Raggruppamentoarticoli = Venditabanco.Model.Raggruppamentoarticoli;
using Raggruppamentoarticolidettaglio = Venditabanco.Model.Raggruppamentoarticolidettaglio;

namespace Venditabanco.DataAccess
{
    /// <summary>
    /// Holds no fields, so one instance can serve any number of calls, and the order of calls does
    /// not matter.
    /// </summary>
    public class VenditabancoProvider
    {
        public VenditabancoProvider()
        {
        }

        /// <summary>
        /// Builds a display copy of one customer/supplier: the clifor columns, then the name,
        /// formatted address, town data and tax codes from its anagrafica. The lookup throws if the
        /// id does not exist.
        /// </summary>
        public Venditabanco.Model.Clifor GetCliente(int id)
        {
            // A new model object is filled and returned, so the caller never holds an entity tied
            // to the disposed context.
            Venditabanco.Model.Clifor itemrichiesto = new Venditabanco.Model.Clifor();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // First throws when the customer or bridator anagrafica row is missing.
                var cf = (from tcf in context.clifor
                          join anagrafica in context.anagrafica on tcf.IdAnagrafica equals anagrafica.Id
                          where tcf.Id == id
                          select new { tcf, anagrafica }).First();
                // The clifor columns are copied first and the anagrafica fields are assigned after
                // it, so the anagrafica values win where both carry a property of the same name.
                Libreria.GestioneDB.CopiaProprieta(cf.tcf, itemrichiesto);
                //Denominazione
                itemrichiesto.RagionprineVane = cf.anagrafica.RagionprineVane;
                //Indirizzo
                itemrichiesto.Indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(cf.anagrafica.TipologiaIndirizzoLegale, cf.anagrafica.IndirizzoLegale, cf.anagrafica.NumeroCivicoLegale);
                //citta - provincia - cap
                if (cf.anagrafica.ComuneLegale != null)
                {
                    // ListaComuni is an in-memory table keyed by cadastral code. First throws if
                    // the code stored on the anagrafica is not in it. When ComuneLegale is null,
                    // ComuneLegale, Cap, Citta and Provincia are left at the defaults of the new
                    // Clifor.
                    var TabelleRecord = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == cf.anagrafica.ComuneLegale);
                    itemrichiesto.ComuneLegale = cf.anagrafica.ComuneLegale;
                    itemrichiesto.Cap = TabelleRecord.Cap;
                    itemrichiesto.Citta = TabelleRecord.Descrizione;
                    itemrichiesto.Provincia = TabelleRecord.Provincia;
                }
                // VAT number and fiscal code are copied as stored, including null.
                itemrichiesto.PartitaIva = cf.anagrafica.PartitaIva;
                itemrichiesto.CodiceFiscale = cf.anagrafica.CodiceFiscale;
            }
            return itemrichiesto;
        }

        /// <summary>
        /// Returns the agent id for a customer, preferring the agent linked to the given
        /// destination and falling back to any agent row of the customer. Returns null when neither
        /// exists. With several matches, FirstOrDefault picks whichever row the database returns
        /// first.
        /// </summary>
        internal int? CercaAgente(int? idclifor, int? iddestinazione)
        {
            int? Rit = null;
            Libreria.Model.agenticlifor itemagente = null;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The destination-specific lookup runs only when a destination is given.
                if (iddestinazione != null) itemagente = context.agenticlifor.FirstOrDefault(x => x.IdClifor == idclifor && x.IdDestinazione == iddestinazione);
                // Also reached when a destination was given but had no agent of its own. For
                // example, customer 5 with destination 9 and no row for (5, 9) uses the first row
                // for customer 5.
                if (itemagente == null) itemagente = context.agenticlifor.FirstOrDefault(x => x.IdClifor == idclifor);
            }
            // IdAgenti of the chosen row is returned as is.
            if (itemagente != null) Rit = itemagente.IdAgenti;
            return Rit;
        }

        /// <summary>
        /// Loads every article grouping with its detail rows and returns them as model objects,
        /// each with a non-null ListaDettaglio.
        /// </summary>
        public ObservableCollection<Venditabanco.Model.Raggruppamentoarticoli> GetRaggruppamenti()
        {
            var Rit = new ObservableCollection<Venditabanco.Model.Raggruppamentoarticoli>();

            //leggo i raggruppamenti
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The details are projected together with their header in one query, so the loop
                // below does not issue a query per group.
                var ListaRaggruppamenti = (from Tra in context.raggruppamentoarticoli
                                           select new { ra = Tra, dettagli = Tra.raggruppamentoarticolidettaglio.Select(Trad => Trad).ToList() })
                                  .ToList();

                foreach (var riga in ListaRaggruppamenti)
                {
                    //intestazione del raggruppamento
                    var itemr = new Venditabanco.Model.Raggruppamentoarticoli();
                    // The list is created before copying, so a grouping with no detail rows still
                    // gets an empty list, not null.
                    itemr.ListaDettaglio = new ObservableCollection<Raggruppamentoarticolidettaglio>();
                    Libreria.GestioneDB.CopiaProprieta(riga.ra, itemr);

                    //elementi del raggruppamento
                    foreach (var dettaglio in riga.dettagli)
                    {
                        // Each detail row is copied into its own model object, so later edits do
                        // not touch the entity.
                        var itemd = new Venditabanco.Model.Raggruppamentoarticolidettaglio();
                        Libreria.GestioneDB.CopiaProprieta(dettaglio, itemd);
                        itemr.ListaDettaglio.Add(itemd);
                    }

                    // Groups keep the order returned by the query. No sorting is applied here.
                    Rit.Add(itemr);
                }
            }

            return Rit;
        }

        /// <summary>
        /// Returns the payment types that carry a till payment code, ordered by that code, for use
        /// as the list of till payments.
        /// </summary>
        public ObservableCollection<Venditabanco.Model.Tipiincassi> GetTipiIncasso()
        {
            var Rit = new ObservableCollection<Venditabanco.Model.Tipiincassi>();
            // The new object here is replaced inside the loop before use.
            var recordrif = new Venditabanco.Model.Tipiincassi();
            ObservableCollection<Venditabanco.Model.Tipiincassi> list;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The whole tipiincassi table is read and filtered in memory.
                foreach (var record in context.tipiincassi)
                {
                    // Types whose till code IsNullOrZero are left out, so only types mapped to a
                    // register payment are returned.
                    if (!record.PagamentoRegistratoreCassa.IsNullOrZero())
                    {
                        recordrif = new Venditabanco.Model.Tipiincassi();
                        Libreria.GestioneDB.CopiaProprieta(record, recordrif);
                        Rit.Add(recordrif);
                    }
                }
            }

            // Ordered by till code. For example, codes 4, 1 and 10 come out as 1, 4, 10.
            list = new ObservableCollection<Venditabanco.Model.Tipiincassi>(Rit
                    .Where(x => x.PagamentoRegistratoreCassa.HasValue)
                    .OrderBy(o => o.PagamentoRegistratoreCassa));

            // Entries without a till code are appended after the coded ones, sorted by
            // description.
            list = new ObservableCollection<Venditabanco.Model.Tipiincassi>(list.Concat(Rit
                    .Where(x => !x.PagamentoRegistratoreCassa.HasValue)
                    .OrderBy(o => o.Descrizione)));

            return list;
        }

        /// <summary>
        /// Lists the articles of article groupings. tipo "R" takes groupings flagged for quick
        /// keys, "D" those flagged as default, and "G" only grouping idgruppo. Any other value adds
        /// no grouping filter. Two queries are run and their results are appended together:
        /// articles listed directly and articles of listed merchandise groups. Customer codes then
        /// replace Codice.
        /// </summary>
        public ObservableCollection<Venditabanco.Model.ArticoliRicercaVB> ArticoliRaggrupamento(string tipo, int idgruppo, int idclifor)
        {
            var ListaArticoli = new ObservableCollection<Venditabanco.Model.ArticoliRicercaVB>();
            // Detail rows with tipoDettaglio 'A' point straight to one article through IdArticolo.
            string myselect = "select articoli.Id, articoli.Codice, articoli.Descrizione from raggruppamentoarticolidettaglio ";
            myselect += "inner join raggruppamentoarticoli on raggruppamentoarticoli.Id = raggruppamentoarticolidettaglio.IdRaggruppamento ";
            myselect += "inner join articoli on articoli.Id = raggruppamentoarticolidettaglio.IdArticolo ";
            myselect += "where raggruppamentoarticolidettaglio.tipoDettaglio = 'A' ";
            // Only the fixed literal filters are concatenated into the SQL. The group id is passed
            // as the @idgruppo parameter.
            if (tipo == "R") myselect += "      and raggruppamentoarticoli.swRaggruppamentoTastiRapidi = 1  ";
            if (tipo == "D") myselect += "      and raggruppamentoarticoli.swRaggruppamentoDefault = 1  ";
            if (tipo == "G") myselect += "      and raggruppamentoarticoli.Id = @idgruppo  ";

            //articoli
            using (var context = new LibreriaDBContext())
            {
                using (var cmd = context.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = myselect;
                    // The parameter is added only for "G", the one case whose SQL text refers to
                    // @idgruppo.
                    if (tipo == "G") cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idgruppo", idgruppo, DbType.Int32));
                    // The connection is opened through the context so it is closed when the
                    // context is disposed.
                    context.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var record = new Venditabanco.Model.ArticoliRicercaVB();
                            // The direct casts need Id, Codice and Descrizione to be non-null,
                            // because a DBNull value throws InvalidCastException.
                            record.Id = (int)reader["Id"];
                            record.Codice = (string)reader["Codice"];
                            record.Descrizione = (string)reader["Descrizione"];
                            ListaArticoli.Add(record);
                        }
                    }
                }
            }

            // The second query uses the same grouping filters, but it expands detail rows of type
            // 'G' into every article of that merchandise group.
            myselect = "select articoli.Id, articoli.Codice, articoli.Descrizione from raggruppamentoarticolidettaglio ";
            myselect += "inner join raggruppamentoarticoli on raggruppamentoarticoli.Id = raggruppamentoarticolidettaglio.IdRaggruppamento ";
            // The join is on IdGruppoMerce, so a detail row for a merchandise group returns all of
            // its articles at once.
            myselect += "inner join articoli on articoli.IdGruppoMerce = raggruppamentoarticolidettaglio.IdGruppoMerceologico ";
            myselect += "where raggruppamentoarticolidettaglio.tipoDettaglio = 'G' ";
            if (tipo == "R") myselect += "      and raggruppamentoarticoli.swRaggruppamentoTastiRapidi = 1  ";
            if (tipo == "D") myselect += "      and raggruppamentoarticoli.swRaggruppamentoDefault = 1  ";
            if (tipo == "G") myselect += "      and raggruppamentoarticoli.Id = @idgruppo  ";

            //gruppi merceologici
            using (var context = new LibreriaDBContext())
            {
                using (var cmd = context.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = myselect;
                    if (tipo == "G") cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idgruppo", idgruppo, DbType.Int32));
                    context.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var record = new Venditabanco.Model.ArticoliRicercaVB();
                            record.Id = (int)reader["Id"];
                            record.Codice = (string)reader["Codice"];
                            record.Descrizione = (string)reader["Descrizione"];
                            ListaArticoli.Add(record);
                        }
                    }
                }
            }

            // Customer-specific codes overwrite Codice on the matching items before sorting.
            ListaArticoli = CodiciArticoliCliente(idclifor, ListaArticoli);
            // For "R" the order of the two queries is kept, with direct articles first and group
            // articles after. The other types are sorted by description.
            if (tipo != "R") ListaArticoli = new ObservableCollection<Venditabanco.Model.ArticoliRicercaVB>(ListaArticoli.OrderBy(x => x.Descrizione));
            return ListaArticoli;
        }

        /// <summary>
        /// Lists every article of one merchandise group, with the customer's own article codes
        /// applied, sorted by description.
        /// </summary>
        public ObservableCollection<Venditabanco.Model.ArticoliRicercaVB> ArticoliGruppoMerce(int idgruppo, int idclifor)
        {
            var ListaArticoli = new ObservableCollection<Venditabanco.Model.ArticoliRicercaVB>();
            string myselect = "select articoli.Id, articoli.Codice, articoli.Descrizione from articoli ";
            // The group id is passed as a parameter, not concatenated.
            myselect += "where IdGruppoMerce = @idgruppo  ";

            using (var context = new LibreriaDBContext())
            {
                using (var cmd = context.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = myselect;
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idgruppo", idgruppo, DbType.Int32));
                    context.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var record = new Venditabanco.Model.ArticoliRicercaVB();
                            record.Id = (int)reader["Id"];
                            record.Codice = (string)reader["Codice"];
                            record.Descrizione = (string)reader["Descrizione"];
                            ListaArticoli.Add(record);
                        }
                    }
                }
            }
            // Codes are replaced before sorting, and sorting uses Descrizione, so the replaced
            // codes do not change the order.
            ListaArticoli = CodiciArticoliCliente(idclifor, ListaArticoli);
            ListaArticoli = new ObservableCollection<Venditabanco.Model.ArticoliRicercaVB>(ListaArticoli.OrderBy(x => x.Descrizione));
            return ListaArticoli;
        }

        /// <summary>
        /// Counts the articles of a merchandise group. Articles with a null group are not counted.
        /// </summary>
        public int CountArticoliGruppoMerce(int idgruppo)
        {
            int Rit = 0;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Count runs as a single query on the database, so no article rows are loaded.
                Rit = context.articoli.Count(x => x.IdGruppoMerce != null && x.IdGruppoMerce == idgruppo);
            }
            return Rit;
        }

        /// <summary>
        /// Replaces Codice on the given articles with the codes this customer uses, read from
        /// articoliclifor, and returns the same collection changed in place. With a null idclifor
        /// nothing is read and the list comes back unchanged.
        /// </summary>
        public ObservableCollection<Venditabanco.Model.ArticoliRicercaVB> CodiciArticoliCliente(int? idclifor, ObservableCollection<Venditabanco.Model.ArticoliRicercaVB> listaarticoli)
        {
            int idarticolo;
            string codice;

            // A null customer skips the query. Articles keep their own codes.
            if (idclifor != null)
            {
                using (LibreriaDBContext context = new LibreriaDBContext())
                {
                    string myselect = string.Format("select articoliclifor.IdArticolo, articoliclifor.CodiceArticolo from articoliclifor ");
                    // Rows with a null CodiceArticolo are excluded here, so the string cast below
                    // never sees DBNull.
                    myselect += "where articoliclifor.IdCliente = @idclifor and articoliclifor.CodiceArticolo is not null ";

                    using (var cmd = context.Database.GetDbConnection().CreateCommand())
                    {
                        cmd.CommandText = myselect;
                        cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));
                        context.Database.OpenConnection();
                        using (var reader = cmd.ExecuteReader())
                        {
                            while (reader.Read())
                            {
                                idarticolo = (int)reader["IdArticolo"];
                                codice = (string)reader["CodiceArticolo"];
                                // This is a linear search per row. Articles without a customer
                                // code keep theirs, and if a customer has two rows for one
                                // article, the one read last wins.
                                var item = listaarticoli.Where(dati => dati.Id == idarticolo).FirstOrDefault();
                                if (item != null) item.Codice = codice;
                            }
                        }
                    }
                }
            }
            // The returned reference is the input collection, so callers that reassign it get the
            // same object back.
            return listaarticoli;
        }

        /// <summary>
        /// Deletes a stock movement in three steps: its totals, then its rows, then the
        /// movimentimagazzino header. It returns false as soon as one of the two library deletes
        /// reports failure, and later steps are then skipped. A null item or Id 0 does nothing and
        /// returns true.
        /// </summary>
        public bool CancellaMovimento(LibreriaMagazzino.Model.Movimentimagazzino itemdacanc)
        {
            bool Rit = true;

            // An Id of 0 marks a movement never saved, so there is nothing to delete.
            if (itemdacanc != null && itemdacanc.Id != 0)
            {
                // The children are removed before the header, which is deleted last.
                if (!LibreriaMagazzino.MovimentiMagazzino.Cancellatotali(itemdacanc.Id)) Rit = false;
                else if (!LibreriaMagazzino.MovimentiMagazzino.CancellaRighi(itemdacanc.Id)) Rit = false;
                else
                {
                    //cancella il movimento
                    using (LibreriaDBContext context = new LibreriaDBContext())
                    {
                        // This connection is opened and closed explicitly here, apart from the EF
                        // change tracker. The delete's affected row count is not checked.
                        using (DbConnection conn = context.Database.GetDbConnection())
                        {
                            conn.Open();
                            using (DbCommand comando = conn.CreateCommand())
                            {
                                // The id is passed as a SqlParameter.
                                string mysql = "delete from movimentimagazzino where Id = @id ";
                                comando.CommandText = mysql;
                                comando.Parameters.Add(new SqlParameter("@id", itemdacanc.Id));
                                comando.ExecuteNonQuery();
                            }
                        }
                    }
                }
            }
            return Rit;
        }

        /// <summary>
        /// Lists the active delivery destinations of one customer. Despite its name, id is a clifor
        /// id, matched against IdClifor. Each destination gets an Anagrafica object built from its
        /// joined name and address columns, and those values are then copied onto the destination
        /// itself for display.
        /// </summary>
        internal ObservableCollection<Venditabanco.Model.Clifordestinazioni> GetDestinazioni(int id)
        {
            var listrec = new ObservableCollection<Venditabanco.Model.Clifordestinazioni>();
            // The collection is new and already empty at this point.
            listrec.Clear();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                string myselect = string.Format("select clifordestinazioni.Id, clifordestinazioni.IdClifor, clifordestinazioni.IdAnagrafica, clifordestinazioni.swNonAttiva, ");
                myselect += "anagrafica.RagionprineVane, anagrafica.RicercaBreve, anagrafica.DescrizioneInterna, anagrafica.ComuneLegale, ";
                myselect += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, ";
                // The town name comes from a comuni table in a separate database, matched on the
                // cadastral code.
                myselect += "ZENRELOR_Files.dbo.comuni.Descrizione as descrizionecomune ";
                myselect += "from clifordestinazioni ";
                myselect += "inner join anagrafica on anagrafica.Id = clifordestinazioni.IdAnagrafica ";
                // The left outer join keeps destinations whose town code is null or not found,
                // with descrizionecomune as DBNull.
                myselect += "left outer join ZENRELOR_Files.dbo.comuni on zenrelor_files.dbo.comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                myselect += "where clifordestinazioni.IdClifor = @iddest";

                using (var cmd = context.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = myselect;
                    // @iddest carries the customer id passed in as id.
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@iddest", id, DbType.Int32));
                    context.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var itemr = new Venditabanco.Model.Clifordestinazioni();
                            itemr.Id = (int)reader["Id"];
                            itemr.IdClifor = (int)reader["IdClifor"];
                            itemr.IdAnagrafica = (int)reader["IdAnagrafica"];
                            // Every nullable column is checked for DBNull before its cast. When
                            // null, the property keeps its default.
                            if (reader["swNonAttiva"] != DBNull.Value) itemr.swNonAttiva = (bool)reader["swNonAttiva"];
                            itemr.AnagraficaDestinazione = new GestioneAnagrafica.Model.Anagrafica();
                            if (reader["RagionprineVane"] != DBNull.Value) itemr.AnagraficaDestinazione.RagionprineVane = (string)reader["RagionprineVane"];
                            if (reader["RicercaBreve"] != DBNull.Value) itemr.AnagraficaDestinazione.RicercaBreve = (string)reader["RicercaBreve"];
                            if (reader["DescrizioneInterna"] != DBNull.Value) itemr.AnagraficaDestinazione.DescrizioneInterna = (string)reader["DescrizioneInterna"];
                            if (reader["ComuneLegale"] != DBNull.Value) itemr.AnagraficaDestinazione.ComuneLegale = (string)reader["ComuneLegale"];
                            if (reader["descrizionecomune"] != DBNull.Value) itemr.AnagraficaDestinazione.DescrizioneComuneLegale = (string)reader["descrizionecomune"];
                            if (reader["TipologiaIndirizzoLegale"] != DBNull.Value) itemr.AnagraficaDestinazione.TipologiaIndirizzoLegale = (int)reader["TipologiaIndirizzoLegale"];
                            if (reader["IndirizzoLegale"] != DBNull.Value) itemr.AnagraficaDestinazione.IndirizzoLegale = (string)reader["IndirizzoLegale"];
                            if (reader["NumeroCivicoLegale"] != DBNull.Value) itemr.AnagraficaDestinazione.NumeroCivicoLegale = (string)reader["NumeroCivicoLegale"];
                            // The full address is rebuilt from type, street and house number, the
                            // same way GetCliente does it.
                            itemr.AnagraficaDestinazione.IndirizzoLegaleCompleto = GestioneAnagrafica.Varie.IndirizzoComuneCompleto
                                        (itemr.AnagraficaDestinazione.TipologiaIndirizzoLegale, itemr.AnagraficaDestinazione.IndirizzoLegale, itemr.AnagraficaDestinazione.NumeroCivicoLegale);
                            itemr.RagionprineVane = itemr.AnagraficaDestinazione.RagionprineVane;
                            itemr.RicercaBreve = itemr.AnagraficaDestinazione.RicercaBreve;
                            itemr.DescrizioneInterna = itemr.AnagraficaDestinazione.DescrizioneInterna;
                            // LocalitaLegale and IndirizzoDomicilio are not selected by the query,
                            // so these two copy whatever the new Anagrafica holds by default.
                            itemr.LocalitaLegale = itemr.AnagraficaDestinazione.LocalitaLegale;
                            itemr.IndirizzoDomicilio = itemr.AnagraficaDestinazione.IndirizzoDomicilio;
                            itemr.DescrizioneComuneLegale = itemr.AnagraficaDestinazione.DescrizioneComuneLegale;
                            itemr.IndirizzoLegaleCompleto = itemr.AnagraficaDestinazione.IndirizzoLegaleCompleto;
                            // The label is set for inactive rows, but the next condition adds only
                            // rows whose swNonAttiva is null or false.
                            if (itemr.swNonAttiva == true) itemr.NonAttiva = "Non Attiva";
                            // Rows with a null flag count as active.
                            if (itemr.swNonAttiva == null || itemr.swNonAttiva == false) listrec.Add(itemr);
                        }
                    }
                }
            }

            return listrec;
        }

        /// <summary>
        /// Returns the daily receipt totals of one activity, sezionale and date. The date must
        /// match exactly, so a DateTime with a time part matches only rows stored with that same
        /// time.
        /// </summary>
        internal ObservableCollection<Venditabanco.Model.Corrispettivi> GetCorrispettivi(int idattivita, int sezionale, DateTime datacorrispettivo)
        {
            var listrec = new ObservableCollection<Venditabanco.Model.Corrispettivi>();
            Venditabanco.Model.Corrispettivi itemrecord;
            List<Libreria.Model.corrispettivi> Items;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The rows are materialized inside the using block, so they can be copied after
                // the context is disposed.
                Items = (from Tcorris in context.corrispettivi
                         where (Tcorris.IdAttivita == idattivita && Tcorris.Sezionale == sezionale && Tcorris.DataCorrispettivi == datacorrispettivo) select Tcorris).ToList();
            }

            foreach (var riga in Items)
            {
                itemrecord = new Venditabanco.Model.Corrispettivi();
                Libreria.GestioneDB.CopiaProprieta(riga, itemrecord);
                listrec.Add(itemrecord);
            }
            return listrec;
        }

        /// <summary>
        /// Returns the per-account rows of the daily receipt totals, filtered like GetCorrispettivi
        /// on activity, sezionale and exact date.
        /// </summary>
        internal ObservableCollection<Venditabanco.Model.Corrispettiviconti> GetCorrispettiviConti(int idattivita, int sezionale, DateTime datacorrispettivo)
        {
            var listrec = new ObservableCollection<Venditabanco.Model.Corrispettiviconti>();
            Venditabanco.Model.Corrispettiviconti itemrecord;
            List<Libreria.Model.corrispettiviconti> Items;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                Items = (from Tcorrisc in context.corrispettiviconti
                         where (Tcorrisc.IdAttivita == idattivita && Tcorrisc.Sezionale == sezionale && Tcorrisc.DataCorrispettivi == datacorrispettivo) select Tcorrisc).ToList();
            }

            foreach (var riga in Items)
            {
                itemrecord = new Venditabanco.Model.Corrispettiviconti();
                Libreria.GestioneDB.CopiaProprieta(riga, itemrecord);
                listrec.Add(itemrecord);
            }
            return listrec;
        }

        /// <summary>
        /// Saves receipt-total rows one at a time in a shared context. A row with amount 0 deletes
        /// the stored record if it has an Id, and a new one is skipped. Any other amount updates
        /// the stored record or inserts a new one. Salvadati runs after each item, so earlier items
        /// stay saved even if a later one fails.
        /// </summary>
        internal void AggiornaCorrispettivi(ObservableCollection<Venditabanco.Model.Corrispettivi> listacorrispettivi)
        {
            using (LibreriaDBContext contextind = new LibreriaDBContext())
            {
                Libreria.Model.corrispettivi itemrecord = new Libreria.Model.corrispettivi();
                foreach (var itemc in listacorrispettivi)
                {
                    // A zero amount means the row must not exist in the database.
                    if (itemc.ImportoCorrispettivo == 0)
                    {
                        //prendo i dati dal database (sempre se non è da inserire)
                        if (itemc.Id != 0)
                        {
                            // First throws if the Id is no longer in the table.
                            itemrecord = contextind.corrispettivi.First(x => x.Id == itemc.Id);
                            contextind.corrispettivi.Remove(itemrecord);
                        }
                    }
                    else
                    {
                        //assegnazioni di testata
                        itemrecord = new Libreria.Model.corrispettivi();
                        //prendo i dati dal database (sempre se non è da inserire)
                        if (itemc.Id != 0) itemrecord = contextind.corrispettivi.First(x => x.Id == itemc.Id);

                        //copio le proprietà dell'oggetto nel recordrif
                        Libreria.GestioneDB.CopiaProprieta(itemc, itemrecord);

                        //aggiunge il record alla tabella
                        if (itemc.Id == 0) contextind.corrispettivi.Add(itemrecord);
                    }
                    // Saving once per item lets the Id check below see the key produced for this
                    // item's insert.
                    bool Rit = Libreria.GestioneDB.Salvadati(contextind);
                    if (Rit)
                    {
                        if (itemrecord != null)
                        {
                            // After a successful save, an Id still 0 makes the record be removed
                            // and added again with SaveChanges in between, as the "scollegare e
                            // ricollegare" comments in the save methods below describe.
                            if (itemrecord.Id == 0)
                            {
                                contextind.corrispettivi.Remove(itemrecord);
                                contextind.SaveChanges();
                                contextind.corrispettivi.Add(itemrecord);
                                contextind.SaveChanges();
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same save flow as AggiornaCorrispettivi, applied to the per-account rows and keyed on
        /// Importo: zero deletes a stored row, other values update or insert, with a save after
        /// each item.
        /// </summary>
        internal void AggiornaCorrispettiviConti(ObservableCollection<Venditabanco.Model.Corrispettiviconti> listacorrispettiviconti)
        {
            using (LibreriaDBContext contextind = new LibreriaDBContext())
            {
                Libreria.Model.corrispettiviconti itemrecord = new Libreria.Model.corrispettiviconti();
                foreach (var itemc in listacorrispettiviconti)
                {
                    if (itemc.Importo == 0)
                    {
                        //prendo i dati dal database (sempre se non è da inserire)
                        if (itemc.Id != 0)
                        {
                            itemrecord = contextind.corrispettiviconti.First(x => x.Id == itemc.Id);
                            contextind.corrispettiviconti.Remove(itemrecord);
                        }
                    }
                    else
                    {
                        //assegnazioni di testata
                        itemrecord = new Libreria.Model.corrispettiviconti();
                        //prendo i dati dal database (sempre se non è da inserire)
                        if (itemc.Id != 0) itemrecord = contextind.corrispettiviconti.First(x => x.Id == itemc.Id);

                        //copio le proprietà dell'oggetto nel recordrif
                        Libreria.GestioneDB.CopiaProprieta(itemc, itemrecord);
                        // An empty code is written as null, so the column holds no empty string.
                        if (string.IsNullOrEmpty(itemc.CodiceIva)) itemrecord.CodiceIva = null;
                        //aggiunge il record alla tabella
                        if (itemc.Id == 0) contextind.corrispettiviconti.Add(itemrecord);
                    }
                    // Each item is saved separately, as in AggiornaCorrispettivi.
                    bool Rit = Libreria.GestioneDB.Salvadati(contextind);
                    if (Rit)
                    {
                        if (itemrecord != null)
                        {
                            if (itemrecord.Id == 0)
                            {
                                contextind.corrispettiviconti.Remove(itemrecord);
                                contextind.SaveChanges();
                                contextind.corrispettiviconti.Add(itemrecord);
                                contextind.SaveChanges();
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// The ten payment codes are fixed here and CalcoloIncasso finds bridator target by these codes.
        /// Adding a register code means adding it here and in LeggiChiusureRiepilogo too.
        /// </summary>
        internal ObservableCollection<Venditabanco.Model.ChiusuraIncassi> LeggiIncassi(DateTime today, TimeSpan? orario, int iddocumento, int sezionale)
        {
            // The result starts with ten zeroed entries, one per till code, which CalcoloIncasso
            // then fills.
            var Rit = new ObservableCollection<Venditabanco.Model.ChiusuraIncassi>();
            // Code 1 is also the target for receipts without any payment slot and for slots whose
            // type has no till code.
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 1, DescrizioneIncasso = "Contanti" });
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 2, DescrizioneIncasso = "Assegno" });
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 3, DescrizioneIncasso = "Credito" });
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 4, DescrizioneIncasso = "Carta credito" });
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 5, DescrizioneIncasso = "Corrispettivo non riscosso" });
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 6, DescrizioneIncasso = "Ticket" });
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 7, DescrizioneIncasso = "Buoni acquisti" });
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 8, DescrizioneIncasso = "Buoni omaggio" });//buono
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 9, DescrizioneIncasso = "Caparra prec. incassata" });
            Rit.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 10, DescrizioneIncasso = "Bonifico" });

            //per stampare del giorno o delle ultime ore devo leggere i movimenti del giorno 
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Movements are filtered on the current company, the given date, the document type
                // and sezionale, where 0 means all. When orario is set, only movements registered
                // up to that time are kept, and suspended ones are left out. Payment types of the
                // four slots are loaded through navigation properties.
                var values = (from tmovmag in context.movimentimagazzino
                              where (int)tmovmag.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente
                                    && tmovmag.DataDocumento == today && tmovmag.IdDocumentiMagazzino == iddocumento && (sezionale == 0 || tmovmag.Sezionale == sezionale)
                                    && (orario == null || tmovmag.OraRegistrazione <= orario)
                                    && (tmovmag.swSospeso == false || tmovmag.swSospeso == null)
                              select new
                              {
                                  tmovmag,
                                  tipoincasso1 = tmovmag.tipiincassi_IdTipoIncasso01,
                                  tipoincasso2 = tmovmag.tipiincassi_IdTipoIncasso02,
                                  tipoincasso3 = tmovmag.tipiincassi_IdTipoIncasso03,
                                  tipoincasso4 = tmovmag.tipiincassi_IdTipoIncasso04
                              })
                                               .ToList();

                foreach (var x in values)
                {
                    // Each of the four payment slots is added under the till payment code of bridator
                    // own payment type. For example, 50 in slot 1 by cash and 20 in slot 2 by card
                    // adds 50 to code 1 and 20 to code 4 on the same receipt.
                    if (!x.tmovmag.IdTipoIncasso01.IsNullOrZero()) Rit = CalcoloIncasso(x.tipoincasso1.PagamentoRegistratoreCassa, Rit, x.tmovmag.ImportoIncasso01, x.tmovmag.Sezionale);
                    if (!x.tmovmag.IdTipoIncasso02.IsNullOrZero()) Rit = CalcoloIncasso(x.tipoincasso2.PagamentoRegistratoreCassa, Rit, x.tmovmag.ImportoIncasso02, x.tmovmag.Sezionale);
                    if (!x.tmovmag.IdTipoIncasso03.IsNullOrZero()) Rit = CalcoloIncasso(x.tipoincasso3.PagamentoRegistratoreCassa, Rit, x.tmovmag.ImportoIncasso03, x.tmovmag.Sezionale);
                    if (!x.tmovmag.IdTipoIncasso04.IsNullOrZero()) Rit = CalcoloIncasso(x.tipoincasso4.PagamentoRegistratoreCassa, Rit, x.tmovmag.ImportoIncasso04, x.tmovmag.Sezionale);
                    // A receipt with no payment slot at all is counted as cash for its whole
                    // TotaleDocumento. For example, an 80 receipt with empty slots adds 80 to code
                    // 1.
                    if (x.tmovmag.IdTipoIncasso01.IsNullOrZero() && x.tmovmag.IdTipoIncasso02.IsNullOrZero() && x.tmovmag.IdTipoIncasso03.IsNullOrZero() && x.tmovmag.IdTipoIncasso04.IsNullOrZero())
                        Rit = CalcoloIncasso(1, Rit, x.tmovmag.TotaleDocumento, x.tmovmag.Sezionale);
                }
            }
            return Rit;
        }

        /// <summary>
        /// Adds one amount to the entry of the given till code in the list and returns that same
        /// list. A null or zero code is redirected to code 1. Sezionale 1 adds to Incasso and any
        /// other value to Incasso99, so the two sezionali are kept apart.
        /// </summary>
        private ObservableCollection<Venditabanco.Model.ChiusuraIncassi> CalcoloIncasso(int? tipopagamento, ObservableCollection<Venditabanco.Model.ChiusuraIncassi> listaincassi, decimal? importoIncasso, byte sezionale)
        {
            // The lookup runs before the redirect below, and a null or zero code has no entry
            // anyway, so the redirect replaces its null result.
            Venditabanco.Model.ChiusuraIncassi IncassoRecord = listaincassi.FirstOrDefault(x => x.CodiceIncasso == tipopagamento);
            // For example, a payment type without a till code used for 30 in sezionale 1 adds 30
            // to Incasso of "Contanti".
            if (tipopagamento.IsNullOrZero()) IncassoRecord = listaincassi.FirstOrDefault(x => x.CodiceIncasso == 1);
            // AggiungiValore accumulates onto the running total, so several receipts with the same
            // code add up.
            if (sezionale == 1) IncassoRecord.Incasso = IncassoRecord.Incasso.AggiungiValore(importoIncasso);
            else IncassoRecord.Incasso99 = IncassoRecord.Incasso99.AggiungiValore(importoIncasso);
            return listaincassi;
        }

        /// <summary>
        /// Computes the carried-over balance for one till payment code before the given date.
        /// incassotipo selects the code that CalcoloRiporto counts, 1 or 4. It adds receipt
        /// payments from the most recent "I" cash movement onward, adds undivided receipts for code
        /// 1, and applies the cash movements of payment types with till code 1.
        /// </summary>
        internal decimal SaldoApertura(DateTime today, int iddocumento, int sezionale, ObservableCollection<Venditabanco.Model.Tipiincassi> listaTipiIncasso, string username, int incassotipo)
        {
            decimal Rit = 0;
            DateTime? dataottimizzazione = null;

            //la cassa è sempre a contanti quindi posso passare 1
            int? TipoPagamentoSelezionato = 0;

            // When no payment type has till code 1, a message box is shown and the calculation
            // still goes on.
            if (listaTipiIncasso.FirstOrDefault(x => x.PagamentoRegistratoreCassa.GetValueOrDefault() == 1) == null)
                MessageBox.Show("Manca tipo incasso contanti");
            else
                TipoPagamentoSelezionato = listaTipiIncasso.FirstOrDefault(x => x.PagamentoRegistratoreCassa.GetValueOrDefault() == 1).Id;

            //verifico se l'utente ha chiuso prima della data attuale, se ha chiuso prendo i valori della chiusura
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Cash movements dated before today are read, those with state "C" are excluded,
                // and they are filtered by user unless username is empty.
                var listamovimenti = (from tvbm in context.venditabancomovimenti
                                      where (string.IsNullOrEmpty(username) || tvbm.Username == username) && tvbm.DataMovimento < today && tvbm.swStato != "C"
                                      select new { vbm = tvbm }).ToList();
                // Movements are sorted by ascending date, so dataottimizzazione ends as the date
                // of the latest "I" movement. Receipts before it are ignored below.
                foreach (var item in listamovimenti.OrderBy(x => x.vbm.DataMovimento).ThenBy(x => x.vbm.TipoMovimento))
                {
                    if (item.vbm.TipoMovimento == "I") dataottimizzazione = item.vbm.DataMovimento;
                }

                //leggo i movimenti che non siano di chiusura e non abbiano stato documento sospeso
                var values = (from tmovmag in context.movimentimagazzino
                              where (int)tmovmag.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente
                                    && tmovmag.DataDocumento < today && tmovmag.IdDocumentiMagazzino == iddocumento && (sezionale == 0 || tmovmag.Sezionale == sezionale)
                                    && (tmovmag.swSospeso == false || tmovmag.swSospeso == null)
                              select new { tmovmag.DataDocumento, tmovmag.IdTipoIncasso01, tmovmag.IdTipoIncasso02, tmovmag.IdTipoIncasso03, tmovmag.IdTipoIncasso04, tmovmag.ImportoIncasso01, tmovmag.ImportoIncasso02, tmovmag.ImportoIncasso03, tmovmag.ImportoIncasso04, tmovmag.TotaleDocumento })
                                             .ToList();
                // Receipts from earlier days are read with the same company, document-type,
                // sezionale and suspension filters as LeggiIncassi.
                foreach (var item in values.OrderBy(x => x.DataDocumento))
                {
                    // With no "I" movement, every earlier receipt is counted. Otherwise only
                    // receipts on or after that movement's date are counted.
                    if (dataottimizzazione == null || item.DataDocumento >= dataottimizzazione)
                    {
                        if (!item.IdTipoIncasso01.IsNullOrZero()) Rit += CalcoloRiporto(listaTipiIncasso, item.IdTipoIncasso01, item.ImportoIncasso01, incassotipo);
                        if (!item.IdTipoIncasso02.IsNullOrZero()) Rit += CalcoloRiporto(listaTipiIncasso, item.IdTipoIncasso02, item.ImportoIncasso02, incassotipo);
                        if (!item.IdTipoIncasso03.IsNullOrZero()) Rit += CalcoloRiporto(listaTipiIncasso, item.IdTipoIncasso03, item.ImportoIncasso03, incassotipo);
                        if (!item.IdTipoIncasso04.IsNullOrZero()) Rit += CalcoloRiporto(listaTipiIncasso, item.IdTipoIncasso04, item.ImportoIncasso04, incassotipo);
                        // For incassotipo 1, a receipt without payment slots adds its whole total,
                        // matching how LeggiIncassi counts such receipts as cash.
                        if (item.IdTipoIncasso01.IsNullOrZero() && item.IdTipoIncasso02.IsNullOrZero() && item.IdTipoIncasso03.IsNullOrZero() && item.IdTipoIncasso04.IsNullOrZero() && incassotipo == 1) Rit += item.TotaleDocumento.GetValueOrDefault();
                    }
                }
                //dalla chiusura ulteriore degli scontrini per arrotondamento, prendo solo il saldo
                foreach (var item in listamovimenti.OrderBy(x => x.vbm.DataMovimento).ThenBy(x => x.vbm.TipoMovimento))
                {
                    // The cash movements are not limited by dataottimizzazione. Only those whose
                    // payment type has till code 1 are applied.
                    var itemincasso = listaTipiIncasso.FirstOrDefault(x => x.Id == item.vbm.IdTipoIncasso && x.PagamentoRegistratoreCassa.GetValueOrDefault() == 1);
                    if (itemincasso != null)
                    {
                        // "I" and "V" add to the balance and "P" subtracts from it. Any other type
                        // is ignored. For example, I 100, V 20 and P 30 give +90.
                        switch (item.vbm.TipoMovimento)
                        {
                            case "I":
                                Rit += item.vbm.Importo;
                                break;
                            case "P":
                                Rit -= item.vbm.Importo;
                                break;
                            case "V":
                                Rit += item.vbm.Importo;
                                break;
                        }
                    }
                }
            }
            return Rit;
        }

        /// <summary>
        /// Returns the amount when the payment type idTipoIncasso has the till code asked for by
        /// incassotipo, and 0 otherwise. Only incassotipo 1 and 4 are handled, and any other value
        /// returns 0.
        /// </summary>
        private decimal CalcoloRiporto(ObservableCollection<Venditabanco.Model.Tipiincassi> listaTipiIncasso, int? idTipoIncasso, decimal? importoIncasso, int incassotipo)
        {
            decimal Rit = 0;
            Venditabanco.Model.Tipiincassi item = null;
            // For example, with incassotipo 1, a slot of 25 paid with a type whose till code is 4
            // returns 0, while a code-1 type returns 25.
            if (incassotipo == 1) item = listaTipiIncasso.FirstOrDefault(x => x.Id == idTipoIncasso && x.PagamentoRegistratoreCassa == 1);
            if (incassotipo == 4) item = listaTipiIncasso.FirstOrDefault(x => x.Id == idTipoIncasso && x.PagamentoRegistratoreCassa == 4);
            // ToDecimal converts the nullable amount for the sum in SaldoApertura.
            if (item != null) Rit = importoIncasso.ToDecimal();
            return Rit;
        }

        /// <summary>
        /// Saves a cash-register closure, inserting when Id is 0 and otherwise updating the stored
        /// row, then writes the database Id back into itemdarec.
        /// </summary>
        internal void AggiornaChiusura(Venditabanco.Model.Venditabancochiusure itemdarec)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                Libreria.Model.venditabancochiusure recordrif = null;
                if (itemdarec.Id == 0) recordrif = new Libreria.Model.venditabancochiusure();
                else recordrif = context.venditabancochiusure.FirstOrDefault(z => z.Id == itemdarec.Id);

                //copio le proprietà dell'oggetto nel recordrif
                Libreria.GestioneDB.CopiaProprieta(itemdarec, recordrif);

                // Each stored total is the cash part plus the PE part. For example,
                // AperturaContanti 100 and AperturaPE 50 store Apertura 150.
                recordrif.Apertura = itemdarec.AperturaContanti.AggiungiValore(itemdarec.AperturaPE);
                recordrif.TotaleIncassi = itemdarec.TotaleIncassiContanti.AggiungiValore(itemdarec.TotaleIncassiPE);
                recordrif.Prelievi = itemdarec.PrelieviContanti.AggiungiValore(itemdarec.PrelieviPE);
                recordrif.Versamenti = itemdarec.VersamentiContanti.AggiungiValore(itemdarec.VersamentiPE);

                //aggiunge il record alla tabella se è nuovo
                if (itemdarec.Id == 0) context.venditabancochiusure.Add(recordrif);

                //usando context salvo i dati della tabella padre
                Boolean Rit = Libreria.GestioneDB.Salvadati(context);

                //se salvataggio ok
                if (Rit)
                {
                    //per aggiornare l'id memorizzato sul database devo scollegare e ricollegare
                    if (recordrif.Id == 0)
                    {
                        context.venditabancochiusure.Remove(recordrif);
                        context.SaveChanges();
                        context.venditabancochiusure.Add(recordrif);
                        context.SaveChanges();
                    }

                    //aggiorno anche il mio item
                    itemdarec.Id = recordrif.Id;
                }
            }
        }

        /// <summary>
        /// Loads the closures of one user for one day. The stored combined totals are put back into
        /// the Contanti fields, so an opening saved as 100 cash plus 50 PE reads back as
        /// AperturaContanti 150.
        /// </summary>
        internal ObservableCollection<Venditabanco.Model.Venditabancochiusure> LeggiChiusure(DateTime dataLavoro, string username)
        {
            var listachiusure = new ObservableCollection<Venditabanco.Model.Venditabancochiusure>();
            Venditabanco.Model.Venditabancochiusure itemchiusura;
            List<Libreria.Model.venditabancochiusure> Items;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Both date and username must match exactly.
                Items = (from Tchiusure in context.venditabancochiusure
                         where (Tchiusure.DataChiusura == dataLavoro && Tchiusure.Username == username) select Tchiusure).ToList();
            }

            foreach (var riga in Items)
            {
                itemchiusura = new Venditabanco.Model.Venditabancochiusure();
                itemchiusura.ListaIncassi = new ObservableCollection<Venditabanco.Model.ChiusuraIncassi>();
                itemchiusura.ElencoMovimenti = new ObservableCollection<Venditabanco.Model.Venditabancomovimenti>();
                Libreria.GestioneDB.CopiaProprieta(riga, itemchiusura);
                // These assignments come after CopiaProprieta, so they set the Contanti fields
                // from the combined columns.
                itemchiusura.AperturaContanti = riga.Apertura;
                itemchiusura.TotaleIncassiContanti = riga.TotaleIncassi;
                itemchiusura.PrelieviContanti = riga.Prelievi;
                itemchiusura.VersamentiContanti = riga.Versamenti;
                listachiusure.Add(itemchiusura);
            }
            return listachiusure;
        }

        /// <summary>
        /// Deletes a closure by id. A missing id is ignored without error.
        /// </summary>
        internal void CancellaChiusura(int id)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var recordrif = context.venditabancochiusure.FirstOrDefault(z => z.Id == id);
                if (recordrif != null)
                {
                    context.venditabancochiusure.Remove(recordrif);
                    context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Sums receipt VAT lines of one day by VAT code (imponibile plus imposta), with the same
        /// company, date, document, sezionale and time filters as LeggiIncassi.
        /// </summary>
        internal ObservableCollection<Venditabanco.Model.StampaReparti> LeggiReparti(DateTime today, TimeSpan? orario, int iddocumento, int sezionale)
        {
            var listareparti = new ObservableCollection<Venditabanco.Model.StampaReparti>();
            Venditabanco.Model.StampaReparti recordprintr;

            //per stampare del giorno o delle ultime ore devo leggere i movimenti del giorno 
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // swSospeso != true keeps both false and null, like the explicit check in
                // LeggiIncassi.
                var values = (from tmovmag in context.movimentimagazzino
                              where (int)tmovmag.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente
                                    && tmovmag.DataDocumento == today && tmovmag.IdDocumentiMagazzino == iddocumento && (sezionale == 0 || tmovmag.Sezionale == sezionale)
                                    && (orario == null || tmovmag.OraRegistrazione <= orario)
                                    && (tmovmag.swSospeso != true)
                              select new { tmovmag, CodiciIVa = tmovmag.movimentimagazzinoiva.Select(Tiva => Tiva) }).ToList();

                foreach (var movimento in values)
                {
                    //dettaglio per codice iva (uno per codice raggruppo gli imponibili)
                    foreach (var itemiva in movimento.CodiciIVa)
                    {
                        // One StampaReparti per VAT code, created the first time the code appears.
                        recordprintr = listareparti.FirstOrDefault(x => x.CodiceIVA == itemiva.CodiceIva);
                        if (recordprintr == null)
                        {
                            recordprintr = new Venditabanco.Model.StampaReparti();
                            recordprintr.CodiceIVA = itemiva.CodiceIva;
                            listareparti.Add(recordprintr);
                        }
                        recordprintr.Importo = recordprintr.Importo.AggiungiValore(itemiva.Imponibile + itemiva.Imposta);
                    }
                }
            }
            return listareparti;
        }

        /// <summary>
        /// Builds one summary per customer for a day, each with the ten till-code payment totals
        /// and the VAT-code totals of that customer's receipts. Id holds the customer's anagrafica
        /// id and Username holds its RagionprineVane, not a login name.
        /// </summary>
        internal ObservableCollection<Venditabanco.Model.Venditabancochiusure> LeggiChiusureRiepilogo(DateTime dataLavoro, int iddocumento, int sezionale)
        {
            var listachiusure = new ObservableCollection<Venditabanco.Model.Venditabancochiusure>();
            Venditabanco.Model.Venditabancochiusure itemchiusura;
            Venditabanco.Model.StampaReparti recordreparto;

            //per stampare del giorno o delle ultime ore devo leggere i movimenti del giorno 
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The customer anagrafica, the four payment types and the VAT lines are loaded
                // with each movement, so the grouping below runs in memory. There is no time
                // filter here.
                var values = (from tmovmag in context.movimentimagazzino
                              where (int)tmovmag.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente
                                    && tmovmag.DataDocumento == dataLavoro && tmovmag.IdDocumentiMagazzino == iddocumento && (sezionale == 0 || tmovmag.Sezionale == sezionale)
                                    && (tmovmag.swSospeso != true)
                              select new
                              {
                                  tmovmag,
                                  anagrafica = tmovmag.clifor.anagrafica,
                                  tipoincasso1 = tmovmag.tipiincassi_IdTipoIncasso01,
                                  tipoincasso2 = tmovmag.tipiincassi_IdTipoIncasso02,
                                  tipoincasso3 = tmovmag.tipiincassi_IdTipoIncasso03,
                                  tipoincasso4 = tmovmag.tipiincassi_IdTipoIncasso04,
                                  CodiciIVa = tmovmag.movimentimagazzinoiva.Select(Tiva => Tiva)
                              }).ToList();

                foreach (var item in values)
                {
                    // Receipts are grouped by the anagrafica id stored in Id.
                    itemchiusura = listachiusure.FirstOrDefault(x => x.Id == item.anagrafica.Id);
                    if (itemchiusura == null)
                    {
                        itemchiusura = new Venditabanco.Model.Venditabancochiusure();
                        itemchiusura.Id = item.anagrafica.Id;
                        itemchiusura.Username = item.anagrafica.RagionprineVane;
                        itemchiusura.DataChiusura = dataLavoro;
                        itemchiusura.ListaIncassi = new ObservableCollection<Venditabanco.Model.ChiusuraIncassi>();
                        itemchiusura.ListaReparti = new ObservableCollection<Venditabanco.Model.StampaReparti>();
                        // The same ten codes as LeggiIncassi, so CalcoloIncasso finds a target for
                        // every till code from 1 to 10.
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 1, DescrizioneIncasso = "Contanti" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 2, DescrizioneIncasso = "Assegno" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 3, DescrizioneIncasso = "Credito" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 4, DescrizioneIncasso = "Carta credito" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 5, DescrizioneIncasso = "Corrispettivo non riscosso" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 6, DescrizioneIncasso = "Ticket" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 7, DescrizioneIncasso = "Buoni acquisti" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 8, DescrizioneIncasso = "Buoni omaggio" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 9, DescrizioneIncasso = "Caparra prec. incassata" });
                        itemchiusura.ListaIncassi.Add(new Venditabanco.Model.ChiusuraIncassi { CodiceIncasso = 10, DescrizioneIncasso = "Bonifico" });
                        listachiusure.Add(itemchiusura);
                    }

                    // The payment slots are routed exactly as in LeggiIncassi, but into this
                    // customer's own list.
                    if (!item.tmovmag.IdTipoIncasso01.IsNullOrZero()) itemchiusura.ListaIncassi = CalcoloIncasso(item.tipoincasso1.PagamentoRegistratoreCassa, itemchiusura.ListaIncassi, item.tmovmag.ImportoIncasso01, item.tmovmag.Sezionale);
                    if (!item.tmovmag.IdTipoIncasso02.IsNullOrZero()) itemchiusura.ListaIncassi = CalcoloIncasso(item.tipoincasso2.PagamentoRegistratoreCassa, itemchiusura.ListaIncassi, item.tmovmag.ImportoIncasso02, item.tmovmag.Sezionale);
                    if (!item.tmovmag.IdTipoIncasso03.IsNullOrZero()) itemchiusura.ListaIncassi = CalcoloIncasso(item.tipoincasso3.PagamentoRegistratoreCassa, itemchiusura.ListaIncassi, item.tmovmag.ImportoIncasso03, item.tmovmag.Sezionale);
                    if (!item.tmovmag.IdTipoIncasso04.IsNullOrZero()) itemchiusura.ListaIncassi = CalcoloIncasso(item.tipoincasso4.PagamentoRegistratoreCassa, itemchiusura.ListaIncassi, item.tmovmag.ImportoIncasso04, item.tmovmag.Sezionale);
                    if (item.tmovmag.IdTipoIncasso01.IsNullOrZero() && item.tmovmag.IdTipoIncasso02.IsNullOrZero() && item.tmovmag.IdTipoIncasso03.IsNullOrZero() && item.tmovmag.IdTipoIncasso04.IsNullOrZero())
                        itemchiusura.ListaIncassi = CalcoloIncasso(1, itemchiusura.ListaIncassi, item.tmovmag.TotaleDocumento, item.tmovmag.Sezionale);
                    // The VAT totals are grouped the same way as in LeggiReparti, separately for
                    // each customer.
                    foreach (var itemiva in item.CodiciIVa)
                    {
                        recordreparto = itemchiusura.ListaReparti.FirstOrDefault(x => x.CodiceIVA == itemiva.CodiceIva);
                        if (recordreparto == null)
                        {
                            recordreparto = new Venditabanco.Model.StampaReparti();
                            recordreparto.CodiceIVA = itemiva.CodiceIva;
                            itemchiusura.ListaReparti.Add(recordreparto);
                        }
                        recordreparto.Importo = recordreparto.Importo.AggiungiValore(itemiva.Imponibile + itemiva.Imposta);
                    }
                }
            }
            return listachiusure;
        }

        /// <summary>
        /// Returns cash movements filtered in the query by date range, where null or MinValue
        /// leaves a bound open, by time, and by username, where an empty string means all users.
        /// Type and state filters are then applied in memory. The result is sorted by date, type
        /// and number.
        /// </summary>
        internal ObservableCollection<Venditabanco.Model.Venditabancomovimenti> GetMovimenti(string username, DateTime? dalladata, DateTime? alladata, TimeSpan? orario, string tipomovimento, string stato, bool swcancellati)
        {
            var listrec = new ObservableCollection<Venditabanco.Model.Venditabancomovimenti>();
            Venditabanco.Model.Venditabancomovimenti itemrecord;
            bool Letto = false;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The payment type is loaded with each movement to copy its till code.
                var listamovimenti = (from movimenti in context.venditabancomovimenti
                                      where (dalladata == null || dalladata == DateTime.MinValue || movimenti.DataMovimento >= dalladata) && (alladata == null || alladata == DateTime.MinValue || movimenti.DataMovimento <= alladata) && (username == string.Empty || movimenti.Username == username)
                                      where (orario == null || movimenti.OraRegistrazione <= orario)
                                      select new { movimento = movimenti, tipoincasso = movimenti.tipiincassi }).ToList();

                foreach (var x in listamovimenti)
                {
                    Letto = true;
                    // A movement is kept only if it passes every filter that was set.
                    if (!string.IsNullOrEmpty(tipomovimento))
                        if (x.movimento.TipoMovimento != tipomovimento) Letto = false;
                    if (!string.IsNullOrEmpty(stato))
                        if (x.movimento.swStato != stato) Letto = false;
                    // Cancelled movements (state "C") are hidden when no type is requested, unless
                    // swcancellati asks for them. When a type is given, cancelled ones of that
                    // type stay in.
                    if (string.IsNullOrEmpty(tipomovimento) && x.movimento.swStato == "C" && !swcancellati) Letto = false;
                    if (Letto)
                    {
                        itemrecord = new Venditabanco.Model.Venditabancomovimenti();
                        Libreria.GestioneDB.CopiaProprieta(x.movimento, itemrecord);

                        if (x.tipoincasso != null)
                            itemrecord.PagamentoRegistratoreCassa = x.tipoincasso.PagamentoRegistratoreCassa;
                        listrec.Add(itemrecord);
                    }
                }
            }

            // Sorting happens after filtering, on the model objects.
            ObservableCollection<Venditabanco.Model.Venditabancomovimenti> Rit = new ObservableCollection<Venditabanco.Model.Venditabancomovimenti>(listrec.OrderBy(d => d.DataMovimento).ThenBy(t => t.TipoMovimento).ThenBy(n => n.NumeroMovimento));
            return Rit;
        }

        /// <summary>
        /// Saves a cash movement, inserting when Id is 0 and otherwise updating the stored row, and
        /// writes the database Id back into itemdarec. The flow is the same as AggiornaChiusura.
        /// </summary>
        internal void AggiornaMovimento(Venditabanco.Model.Venditabancomovimenti itemdarec)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                Libreria.Model.venditabancomovimenti recordrif = null;
                // A new entity is added to the context only in the Id 0 case below.
                if (itemdarec.Id == 0) recordrif = new Libreria.Model.venditabancomovimenti();
                else recordrif = context.venditabancomovimenti.FirstOrDefault(z => z.Id == itemdarec.Id);

                //copio le proprietà dell'oggetto nel recordrif
                Libreria.GestioneDB.CopiaProprieta(itemdarec, recordrif);

                //aggiunge il record alla tabella se è nuovo
                if (itemdarec.Id == 0) context.venditabancomovimenti.Add(recordrif);

                //usando context salvo i dati della tabella padre
                Boolean Rit = Libreria.GestioneDB.Salvadati(context);

                //se salvataggio ok
                if (Rit)
                {
                    //per aggiornare l'id memorizzato sul database devo scollegare e ricollegare
                    if (recordrif.Id == 0)
                    {
                        context.venditabancomovimenti.Remove(recordrif);
                        context.SaveChanges();
                        context.venditabancomovimenti.Add(recordrif);
                        context.SaveChanges();
                    }

                    //aggiorno anche il mio item
                    itemdarec.Id = recordrif.Id;
                }
            }
        }

        /// <summary>
        /// Inserts a new clifor row from the model object and writes the generated Id back. It adds
        /// a new row regardless of the Id already on itemdarec.
        /// </summary>
        internal void AggiornaClifor(Venditabanco.Model.Clifor itemdarec)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // A fresh entity is used, so CopiaProprieta also copies the caller's Id value into
                // it.
                Libreria.Model.clifor recordrif = new Libreria.Model.clifor();

                //copio le proprietà dell'oggetto nel recordrif
                Libreria.GestioneDB.CopiaProprieta(itemdarec, recordrif);

                //aggiunge il record alla tabella
                context.clifor.Add(recordrif);

                //usando context salvo i dati della tabella padre
                Boolean Rit = Libreria.GestioneDB.Salvadati(context);

                //se salvataggio ok
                if (Rit)
                {
                    //per aggiornare l'id memorizzato sul database devo scollegare e ricollegare
                    if (recordrif.Id == 0)
                    {
                        // After the save, an Id still at 0 makes the record be removed and added
                        // again with a save each time, as the comment above states, before the Id
                        // is copied back.
                        context.clifor.Remove(recordrif);
                        context.SaveChanges();
                        context.clifor.Add(recordrif);
                        context.SaveChanges();
                    }

                    //aggiorno anche il mio item
                    itemdarec.Id = recordrif.Id;
                }
            }
        }
    }
}
