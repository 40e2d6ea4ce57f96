/*
 * Reads records from the shared library database and turns them into model objects held in
 * observable collections. Each method opens its own LibreriaDBContext, runs its query to the end
 * inside the using block, and returns copies that stay usable after the context is disposed. No
 * state is kept between calls, so the methods can be called in any order. Most methods map rows
 * through LINQ projections or GestioneDB.CopiaProprieta, while the customer and supplier list
 * reads columns from a raw SQL command. CaricaAttivita and LeggiDaFatturare filter by
 * InfoGlobali.IdAziendaCorrente, so that value must be set before they run.
 */
using GestioneSospesi.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Data;

namespace GestioneSospesi.DataAccess
{
    /// <summary>
    /// Has no fields, so an instance carries nothing between calls, and every method works only
    /// from its arguments, the database and InfoGlobali.
    /// </summary>
    public class GestioneSospesiProvider
    {
        public GestioneSospesiProvider() { }

        /// <summary>
        /// Returns every payment type row with no filter and no ordering, each copied into a new
        /// Tipipagamenti model.
        /// </summary>
        public ObservableCollection<Tipipagamenti> CaricaTipiPagamenti()
        {
            ObservableCollection<Tipipagamenti> collectionTipiPag = new ObservableCollection<Tipipagamenti>();
            Tipipagamenti tp = new Tipipagamenti();

            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The DbSet is enumerated here, inside the using block. The enumeration must
                // finish before the context is disposed, and the caller receives copies rather
                // than the entities.
                foreach (tipipagamenti item in dc.tipipagamenti)
                {
                    // A new object is needed for each row. Reusing one instance would fill the
                    // collection with the same reference, which would hold the last row's values.
                    tp = new Tipipagamenti();
                    GestioneDB.CopiaProprieta(item, tp);
                    collectionTipiPag.Add(tp);
                }
            }
            return collectionTipiPag;
        }

        /// <summary>
        /// Loads the business units of the current company that are not marked as non-accounting. A
        /// null flag counts as accounting. Each unit comes with all bridator yearly data rows.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> tcc = new ObservableCollection<Aziendeattivita>();
            Aziendeattivita affiliati = new Aziendeattivita();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The yearly rows are fetched by the nested ToList inside the projection, so each
                // unit's yearly data is already loaded when the outer ToList returns and nothing
                // is read after the context closes.
                var listaAttivita = DNROC.aziendeattivita
                    .Where(attivita => attivita.IdAziende == InfoGlobali.IdAziendaCorrente && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false))
                    .Select(attivita => new
                    {
                        attivita.Id,
                        attivita.Codice,
                        attivita.Descrizione,
                        attivita.DataInizioAttivita,
                        attivita.DataFineAttivita,
                        atd = DNROC.aziendeattivitadatiannuali.Where(da => da.IdAttivita == attivita.Id).ToList()
                    })
                    .ToList();

                foreach (var item in listaAttivita)
                {
                    // Only these five fields are copied from the projection; every other
                    // Aziendeattivita property keeps its default value.
                    affiliati = new Aziendeattivita
                    {
                        Id = item.Id,
                        Codice = item.Codice,
                        Descrizione = item.Descrizione,
                        DataInizioAttivita = item.DataInizioAttivita,
                        DataFineAttivita = item.DataFineAttivita,
                        ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>()
                    };

                    foreach (var datiAnnuali in item.atd)
                    {
                        var dataAttivita = new Aziendeattivitadatiannuali();
                        // Each yearly row is copied into a fresh model, so ListaEsercizi holds no
                        // entity objects.
                        GestioneDB.CopiaProprieta(datiAnnuali, dataAttivita);
                        affiliati.ListaEsercizi.Add(dataAttivita);
                    }

                    tcc.Add(affiliati);
                }
            }

            return tcc;
        }

        /// <summary>
        /// Reads customers and suppliers with raw SQL, because the query reads the town and
        /// province tables from another database, ZENRELOR_Files. The result is sorted by
        /// RagionprineVane in memory.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            ObservableCollection<ClientiFornitori> CollectionClientiFornitori = new ObservableCollection<ClientiFornitori>();
            string stringaSql = "SELECT clifor.Id, clifor.IdAnagrafica, clifor.Codice, clifor.IdSettoreAttivita, ";
            stringaSql += "clifor.Zona, clifor.Iban, clifor.swRaggruppamentoEffetti, ";
            stringaSql += "anagrafica.RagionprineVane, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.DescrizioneInterna, ";
            stringaSql += "anagrafica.RicercaBreve, anagrafica.NumeroTelefono1, ";
            stringaSql += "anagrafica.ComuneLegale, ";
            stringaSql += "tipipagamenti.Codice as CondizionePagamento, tipipagamenti.Descrizione as descritippag, ";
            stringaSql += "ZENRELOR_Files.dbo.comuni.Descrizione as descrizionecomune, ZENRELOR_Files.dbo.comuni.IdProvince, ";
            stringaSql += "ZENRELOR_Files.dbo.Province.IdRegioni ";
            stringaSql += "FROM clifor ";
            stringaSql += "INNER JOIN anagrafica ON anagrafica.ID = clifor.IdAnagrafica ";
            stringaSql += "LEFT OUTER JOIN tipipagamenti ON tipipagamenti.Codice = clifor.CondizionePagamento ";
            stringaSql += "left outer join ZENRELOR_Files.dbo.comuni on zenrelor_files.dbo.comuni.CodiceCatastale = anagrafica.ComuneLegale ";
            stringaSql += "left outer join ZENRELOR_Files.dbo.Province on zenrelor_files.dbo.Province.Id = ZENRELOR_Files.dbo.comuni.IdProvince ";
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The command uses the context's own connection. OpenConnection is required before
                // ExecuteReader, because getting the connection does not open it.
                using (var command = dc.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = stringaSql;
                    dc.Database.OpenConnection();

                    using (var dataReader = command.ExecuteReader())
                    {
                        while (dataReader.Read())
                        {
                            ClientiFornitori clifor = new ClientiFornitori();
                            clifor.Id = (int)dataReader["Id"];
                            clifor.IdAnagrafica = (int)dataReader["IdAnagrafica"];
                            // These casts assume the column types. Id, IdAnagrafica, Codice and
                            // RagionprineVane are read without DBNull checks, so a NULL there
                            // throws.
                            clifor.Codice = (int)dataReader["Codice"];
                            // The value is unboxed as a short and then widened to int, so the
                            // column must come back as smallint; any other type makes the unboxing
                            // cast throw.
                            if (dataReader["IdSettoreAttivita"] != DBNull.Value) clifor.IdSettoreAttivita = (int?)(short?)dataReader["IdSettoreAttivita"];
                            if (dataReader["Zona"] != DBNull.Value) clifor.Zona = (string)dataReader["Zona"];
                            clifor.RagionprineVane = (string)dataReader["RagionprineVane"];
                            if (dataReader["CodiceFiscale"] != DBNull.Value) clifor.CodiceFiscale = (string)dataReader["CodiceFiscale"];
                            if (dataReader["PartitaIva"] != DBNull.Value) clifor.PartitaIva = (string)dataReader["PartitaIva"];
                            // When DescrizioneInterna is NULL, it falls back to RagionprineVane,
                            // so it is set for every row that reaches this point.
                            if (dataReader["DescrizioneInterna"] != DBNull.Value) clifor.DescrizioneInterna = (string)dataReader["DescrizioneInterna"];
                            else clifor.DescrizioneInterna = (string)dataReader["RagionprineVane"];
                            if (dataReader["RicercaBreve"] != DBNull.Value) clifor.RicercaBreve = (string)dataReader["RicercaBreve"];
                            // Combines the payment code and bridator description. The left join can
                            // yield a NULL description for a matching code, and the string cast of
                            // that throws.
                            if (dataReader["CondizionePagamento"] != DBNull.Value) clifor.CondizionePagamento = (string)dataReader["CondizionePagamento"] + " " + (string)dataReader["descritippag"];
                            if (dataReader["NumeroTelefono1"] != DBNull.Value) clifor.Telefono = (string)dataReader["NumeroTelefono1"];
                            if (dataReader["Iban"] != DBNull.Value) clifor.Iban = (string)dataReader["Iban"];
                            if (dataReader["swRaggruppamentoEffetti"] != DBNull.Value) clifor.swRaggruppamentoEffetti = (bool?)dataReader["swRaggruppamentoEffetti"];

                            // Starts as an empty string, so a NULL column and an empty value both
                            // take the else branch below.
                            string comuneLegale = string.Empty;
                            if (dataReader["ComuneLegale"] != DBNull.Value) comuneLegale = (string)dataReader["ComuneLegale"];
                            // A code starting with "Z" is stored whole in Nazione, and region and
                            // province stay unset. For example, "Z123" sets Nazione to "Z123". Any
                            // other code, including none, leaves Nazione null and takes IdRegione
                            // and IdProvincia from the joined tables; these stay null when the
                            // left joins find no match.
                            if (!string.IsNullOrEmpty(comuneLegale) && comuneLegale.StartsWith("Z")) clifor.Nazione = comuneLegale;
                            else
                            {
                                // IdRegioni is unboxed as byte and IdProvince as short, so these
                                // columns must be tinyint and smallint for the casts to succeed.
                                if (dataReader["IdRegioni"] != DBNull.Value) clifor.IdRegione = (byte?)dataReader["IdRegioni"];
                                if (dataReader["IdProvince"] != DBNull.Value) clifor.IdProvincia = (short?)dataReader["IdProvince"];
                            }
                            CollectionClientiFornitori.Add(clifor);

                        }
                    }
                }
            }
            // OrderBy uses the default string comparison and is stable, so rows with equal names
            // keep their reader order. The unsorted collection is dropped and a new one is
            // returned.
            ObservableCollection<ClientiFornitori> lista = new ObservableCollection<ClientiFornitori>(CollectionClientiFornitori.OrderBy(x => x.RagionprineVane));
            return lista;
        }

        /// <summary>
        /// Loads only Id and IdAgente of every stock movement, with no filter; every other
        /// MovimentiMagazzino property keeps its default.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino> GetMovimentiMagazzino()
        {
            ObservableCollection<MovimentiMagazzino> MovimentiMagazzinoVendita = new ObservableCollection<MovimentiMagazzino>();
            MovimentiMagazzinoVendita.Clear();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                var lista = dc.movimentimagazzino.Select(Tmov => new { Tmov.Id, Tmov.IdAgente });
                // The projection query runs when this loop enumerates it, which happens inside the
                // using block.
                foreach (var item in lista)
                {
                    MovimentiMagazzino mm = new MovimentiMagazzino
                    {
                        Id = item.Id,
                        IdAgente = item.IdAgente,
                    };
                    MovimentiMagazzinoVendita.Add(mm);
                }
            }
            return MovimentiMagazzinoVendita;
        }

        /// <summary>
        /// Returns only the entries whose ProtocolloIva is set, each with its Id and the protocol
        /// formatted as text.
        /// </summary>
        public ObservableCollection<PrimaNota> GePrimaNota()
        {
            ObservableCollection<PrimaNota> collectionPrimaNota = new ObservableCollection<PrimaNota>();

            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                var listaPNOTA = dc.primanota.Where(Tpn => Tpn.ProtocolloIva != null).Select(Tpn => new { Tpn.Id, Tpn.ProtocolloIva, Tpn.ProtocolloIvaBis });
                foreach (var item in listaPNOTA)
                {
                    PrimaNota pn = new PrimaNota() { Id = item.Id };
                    if (item.ProtocolloIva != null)
                    {
                        // The format "#####0" prints the number without leading zeros or grouping.
                        // For example, ProtocolloIva 125 with ProtocolloIvaBis 2 gives "125/2",
                        // and with ProtocolloIvaBis null it gives "125".
                        pn.Protocollo = ((int)item.ProtocolloIva).ToString("#####0");
                        if (item.ProtocolloIvaBis != null) pn.Protocollo += "/" + ((int)item.ProtocolloIvaBis).ToString("#0");
                    }
                    collectionPrimaNota.Add(pn);
                }
            }
            return collectionPrimaNota;
        }

        /// <summary>
        /// Checks one activity's entries whose causale has GestionePartite "C" for three gaps: no
        /// payment code, no document date, or no linked partite rows. The query keeps only entries
        /// with at least one gap. The loop then adds one ControlloContab for each gap, so a single
        /// entry can produce up to three rows.
        /// </summary>
        internal ObservableCollection<ControlloContab> ctrContab(int idattivita)
        {
            ObservableCollection<ControlloContab> collectionControlloContab = new ObservableCollection<ControlloContab>();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The inner join on IdCausaleContabile drops entries that have no matching
                // causale. The partite rows of each entry are loaded as a list in the same
                // materialization, for the check in the loop.
                var lista = dc.primanota.Join(dc.causalicontabili,
                     Tpn => Tpn.IdCausaleContabile,
                     causale => causale.Id,
                     (Tpn, causale) => new { Tpn, causale })
                     .Where(h__TransparentIdentifier0 => h__TransparentIdentifier0.Tpn.IdAttivita == idattivita &&
                                                         h__TransparentIdentifier0.causale.GestionePartite == "C" &&
                                                        (h__TransparentIdentifier0.Tpn.CodicePagamento == null ||
                                                         h__TransparentIdentifier0.Tpn.DataDocumento == null ||
                                                         h__TransparentIdentifier0.Tpn.partite.Count() == 0)).Select(h__TransparentIdentifier0 => new
                                                         {
                                                             h__TransparentIdentifier0.Tpn.IdAttivita,
                                                             h__TransparentIdentifier0.Tpn.Esercizio,
                                                             h__TransparentIdentifier0.Tpn.DataRegistrazione,
                                                             h__TransparentIdentifier0.Tpn.NumeroRegistrazione,
                                                             h__TransparentIdentifier0.Tpn.CodicePagamento,
                                                             h__TransparentIdentifier0.Tpn.DataDocumento,
                                                             partite = dc.partite.Where(Tpartita => (int?)Tpartita.IdPrimaNota == (int?)h__TransparentIdentifier0.Tpn.Id).ToList(),
                                                             h__TransparentIdentifier0.causale.GestionePartite,
                                                         }).ToList();

                foreach (var item in lista)
                {
                    // An empty code also counts as missing here. Such an entry reaches the loop
                    // only when one of the other query conditions matched, because the query
                    // itself tests only for null.
                    if (string.IsNullOrEmpty(item.CodicePagamento))
                    {
                        ControlloContab controllo = new ControlloContab();
                        controllo.CodiceAttivita = item.IdAttivita;
                        controllo.Esercizio = item.Esercizio;
                        controllo.DataRegistrazione = item.DataRegistrazione;
                        controllo.NumeroRegistrazione = item.NumeroRegistrazione;
                        controllo.DescrizioneErrore = "Manca condizione pagamento";
                        collectionControlloContab.Add(controllo);
                    }
                    // The date test goes through the shared FunzioniNumeriche.IsNullOrZero helper
                    // instead of a plain null comparison.
                    if (FunzioniNumeriche.IsNullOrZero(item.DataDocumento))
                    {
                        ControlloContab condocum1 = new ControlloContab();
                        condocum1.CodiceAttivita = item.IdAttivita;
                        condocum1.Esercizio = item.Esercizio;
                        condocum1.DataRegistrazione = item.DataRegistrazione;
                        condocum1.NumeroRegistrazione = item.NumeroRegistrazione;
                        condocum1.DescrizioneErrore = "Manca data documento";
                        collectionControlloContab.Add(condocum1);
                    }
                    // Checks the partite list that was loaded in the projection. For example, an
                    // entry with a payment code and a date but no partite produces exactly one
                    // row, "Partita inesistente".
                    if (item.partite == null || item.partite.Count == 0)
                    {
                        ControlloContab controllopartite = new ControlloContab();
                        controllopartite.CodiceAttivita = item.IdAttivita;
                        controllopartite.Esercizio = item.Esercizio;
                        controllopartite.DataRegistrazione = item.DataRegistrazione;
                        controllopartite.NumeroRegistrazione = item.NumeroRegistrazione;
                        controllopartite.DescrizioneErrore = "Partita inesistente";
                        collectionControlloContab.Add(controllopartite);
                    }
                }
            }
            return collectionControlloContab;
        }

        /// <summary>
        /// Adds up, per customer, the deferred receipts of the current company that are neither
        /// cancelled nor already billed, optionally limited to a range of document dates. Both
        /// bounds are inclusive, and a null bound leaves that side open.
        /// </summary>
        internal ObservableCollection<StampaSaldi> LeggiDaFatturare(DateTime? datainizio, DateTime? datafine)
        {
            ObservableCollection<StampaSaldi> collectionDaFatturare = new ObservableCollection<StampaSaldi>();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // A deferred receipt counts as billed when any cassadettaglio row pointing to it
                // through IdCassaDifferita belongs to a cassa that is not flagged cancelled and
                // has no NumeroFiscaleAnnullato. Details that sit on cancelled receipts do not
                // count.
                var lista = dc.cassa.Join(dc.strutturericettive,
                    Tcassa => Tcassa.IdStrutturaRicettiva,
                    struttura => struttura.Id,
                    (Tcassa, struttura) => new { Tcassa, struttura })
                    .Where(h__TransparentIdentifier0 => h__TransparentIdentifier0.struttura.IdAzienda == InfoGlobali.IdAziendaCorrente && h__TransparentIdentifier0.Tcassa.swDifferito == true &&
                                                // togliere le cassa differite già fatturate
                                                h__TransparentIdentifier0.Tcassa.cassadettaglio_IdCassaDifferita.Count(x => (x.cassa.swAnnullato == null || x.cassa.swAnnullato == false) && x.cassa.NumeroFiscaleAnnullato == null) == 0 &&
                    // togliere cassa annullate
                                                (h__TransparentIdentifier0.Tcassa.swAnnullato == null || h__TransparentIdentifier0.Tcassa.swAnnullato == false) && h__TransparentIdentifier0.Tcassa.NumeroFiscaleAnnullato == null &&
                    // Tolgo data scartate e quelle fuori intervallo
                                                (datainizio == null || h__TransparentIdentifier0.Tcassa.DataDocumento >= datainizio) && (datafine == null || h__TransparentIdentifier0.Tcassa.DataDocumento <= datafine))
                    .Select(h__TransparentIdentifier0 => new
                    {
                        h__TransparentIdentifier0.Tcassa.IdCliente,
                        h__TransparentIdentifier0.Tcassa.clifor.anagrafica.RagionprineVane,
                        h__TransparentIdentifier0.Tcassa.TotaleDocumento,
                    });

                // The query runs when this loop enumerates it, and the grouping by customer is
                // done in memory.
                foreach (var item in lista)
                {
                    // Finds the customer's running total by a linear search on IdClifor. For
                    // example, two rows for customer 7 with totals 100 and 40.50 give one
                    // StampaSaldi with DaFatturare 140.50, named from the first row.
                    var value = collectionDaFatturare.FirstOrDefault(x => x.IdClifor == item.IdCliente.ToInt());
                    if (value == null)
                    {
                        value = new StampaSaldi() { IdClifor = item.IdCliente.ToInt(), RagionprineVane = item.RagionprineVane };
                        collectionDaFatturare.Add(value);
                    }
                    value.DaFatturare += item.TotaleDocumento.ToDecimal();
                }
            }
            return collectionDaFatturare;
        }

        /// <summary>
        /// Returns the total of the charges that have no IdCassa and whose booking has Stato "EA".
        /// Each charge counts (Valore - Sconto) * Quantita; for example, Valore 80, Sconto 10 and
        /// Quantita 3 give 210.
        /// </summary>
        internal decimal LeggiAddebitiEA()
        {
            decimal retVal = 0;
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                var listaAddebiti = dc.addebiti
                    .Where(Tadd => Tadd.IdCassa == null && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato == "EA")
                    .Select(Tadd => new { Importo = (Tadd.Valore - Tadd.Sconto) * Tadd.Quantita });

                // Sum runs the whole query and returns a single value, so no charge rows are
                // loaded into memory.
                retVal = listaAddebiti.Sum(x => x.Importo);

            }
            return retVal;
        }

    }
}
