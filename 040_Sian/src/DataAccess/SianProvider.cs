/*
 * Reads and updates warehouse data through Entity Framework Core contexts from Libreria and turns
 * the rows into model objects held in ObservableCollections. Simple lookups use LINQ on a
 * short-lived context: Deposito, Aziendesedi, nazioniintra, unit of measure and article
 * coefficient. The counterpart and movement reads instead send hand-built SQL, with date
 * parameters, through the context's own connection. LeggiClifor and AggiornaClifor work as a pair:
 * the first returns counterparts whose sianswInviato flag is not set, and the second sets that
 * flag so those counterparts drop out of later reads. The class holds no fields, and each method
 * that touches data opens its own context in a using block.
 */
using Microsoft.EntityFrameworkCore;
using Sian.Model;
using System;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace Sian.DataAccess
{
    public class SianProvider
    {
        public SianProvider()
        {
        }

        private void CaricaDati()
        {
           
        }

        /// <summary>
        /// Returns a new Deposito for each deposito row whose IdAziende equals
        /// Libreria.InfoGlobali.IdAziendaCorrente at the time the query runs. Each object is filled
        /// through CopiaProprieta and is not attached to the context, which is disposed on return,
        /// so edits to the returned objects are not saved by this method.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<Deposito> LeggiDepositi()
        {
            var mgListNew = new System.Collections.ObjectModel.ObservableCollection<Deposito>();

            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var m in DB.deposito.Where(x => x.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente))
                {
                    var d = new Deposito();
                    Libreria.GestioneDB.CopiaProprieta(m, d);
                    mgListNew.Add(d);
                }

            }
            return mgListNew;
        }

        /// <summary>
        /// Returns the nazioniintra rows of the newest Anno not later than the requested year,
        /// sorted by Descrizione. The read uses LibreriaFilesContext rather than LibreriaDBContext.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<nazioniintra> GetStatiIntra(int anno)
        {
            var nazioniintraNew = new System.Collections.ObjectModel.ObservableCollection<nazioniintra>();

            nazioniintraNew.Clear();
            var annoc = 0;

            using (var DB = new Libreria.DataContext.LibreriaFilesContext())
            {
                // Every row of every year is loaded and copied here; the year filter is applied
                // later, in memory.
                var mg = DB.nazioniintra.Select(Tcomuni => Tcomuni);
                foreach (var m in mg)
                {
                    var n = new nazioniintra();
                    Libreria.GestioneDB.CopiaProprieta(m, n);
                    nazioniintraNew.Add(n);
                }
                // Picks the newest year not after anno. With rows for 2019, 2021 and 2023 and anno
                // 2022, the candidates are 2019 and 2021, so annoc becomes 2021. First throws
                // InvalidOperationException when the table is empty or every row is later than
                // anno.
                var anni = DB.nazioniintra.Where(Tcomuni => Tcomuni.Anno <= anno).Select(Tcomuni => Tcomuni.Anno).Distinct();
                annoc = anni.OrderByDescending(x => x).First();
            }


            // Only copies whose Anno equals annoc survive, so the result never mixes years.
            var NazioniintraFiltered = new System.Collections.ObjectModel.ObservableCollection<nazioniintra>(
                nazioniintraNew.Where(a => a.Anno == annoc)
                .OrderBy(o => o.Descrizione)
                .ToList<nazioniintra>());

            return NazioniintraFiltered;
        }

   
        /// <summary>
        /// Returns the Aziendesedi rows of the current company. Each carries RagionprineVane taken
        /// from its linked anagrafica, in addition to the values passed through CopiaProprieta.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<Aziendesedi> LeggiSedi()
        {
            var mgListNew = new System.Collections.ObjectModel.ObservableCollection<Aziendesedi>();

            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                // The Include loads anagrafica so that RagionprineVane can be read below. Only the
                // sites of the current company are returned.
                foreach (var m in DB.aziendesedi.Include("anagrafica").Where(x => x.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente))
                {
                    var d = new Aziendesedi();
                    Libreria.GestioneDB.CopiaProprieta(m, d);
                    d.RagionprineVane = m.anagrafica.RagionprineVane;
                    mgListNew.Add(d);
                }

            }
            return mgListNew;
        }

        /// <summary>
        /// Writes the caller's site back to the database. It loads the tracked row with the same
        /// Id, copies the caller's values onto it through CopiaProprieta, then saves. First throws
        /// when no row has that Id, and nothing is written in that case. The copy must target the
        /// loaded entity before SaveChanges, because the context only writes changes on entities it
        /// tracks.
        /// </summary>
        internal void AggiornaSede(Aziendesedi sedeCorrente)
        {
            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                var sedeGet = DB.aziendesedi.First(x => x.Id == sedeCorrente.Id);
                Libreria.GestioneDB.CopiaProprieta(sedeCorrente, sedeGet);
                DB.SaveChanges();
            }
        }

        /// <summary>
        /// Works in two passes. A raw SQL query first collects the distinct IdClifor values of
        /// qualifying movements. A second context then loads each counterpart with its anagrafica
        /// and fills in name, address, comune data and tax codes. Rows qualify when Sezionale is 1,
        /// TipoRichiesta is C or F, DataDocumento lies within both bounds inclusive, and the
        /// counterpart has a ComuneLegale and sianswInviato null or 0.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<Clifor> LeggiClifor(DateTime dalladata, DateTime alladata)
        {
            var clifors = new System.Collections.ObjectModel.ObservableCollection<Clifor>();

            string sql = $"select movimentimagazzino.IdClifor from movimentimagazzino ";
                 sql += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzino.IdDocumentiMagazzino ";
                 sql += "inner join clifor on clifor.Id = movimentimagazzino.IdClifor ";
                 sql += "inner join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                 sql += "where (documentimagazzino.TipoRichiesta = 'C' or documentimagazzino.TipoRichiesta = 'F') and Sezionale = 1 ";
                 sql += "and DataDocumento >= @dalladata and DataDocumento<= @alladata ";
                 // Counterparts flagged by AggiornaClifor fail this test and are no longer
                 // returned.
                 sql += "and(clifor.sianswInviato is null or clifor.sianswInviato = 0) ";
                 sql += "and anagrafica.ComuneLegale is not null ";

            using (var DB = new Libreria.DataContext.LibreriaDBContext()) 
            {
                using (var command = DB.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    // The dates travel as command parameters, not as text inside the SQL.
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@dalladata", dalladata, DbType.DateTime));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@alladata", alladata, DbType.DateTime));


                    // The connection from GetDbConnection is not opened by CreateCommand, so it is
                    // opened through the context before ExecuteReader. It belongs to the context
                    // and is released when the context is disposed.
                    DB.Database.OpenConnection();
                    command.CommandTimeout = 600; // 10 minuti
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            // The direct cast needs a non-null value boxed as int; DBNull or a
                            // value boxed as another numeric type throws InvalidCastException.
                            var idclifor = (int)dr["IdClifor"];
                            // A counterpart appears once for every movement line it has. This
                            // check keeps only bridator first occurrence, so each Id is added once and
                            // the order of first appearance is kept.
                            if (clifors.FirstOrDefault(x => x.Id == idclifor) == null)
                                clifors.Add(new Clifor() { Id = idclifor });
                        }
                    }
                }
            }

            // A second context is used after the reader and its context are gone. Each collected
            // Id costs one query here, so n distinct counterparts mean n round trips.
            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var clifor in clifors)
                {
                    var cf = DB.clifor.Include("anagrafica").FirstOrDefault(x => x.Id == clifor.Id);
                    // CopiaProprieta fills the collected object in place, so Id and every later
                    // assignment land on the same instance that is returned.
                    Libreria.GestioneDB.CopiaProprieta(cf, clifor);
                    clifor.RagionprineVane = cf.anagrafica.RagionprineVane;
                    // The street line is built by IndirizzoComuneCompleto from the legal address
                    // type, street and house number.
                    clifor.Indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(cf.anagrafica.TipologiaIndirizzoLegale, cf.anagrafica.IndirizzoLegale, cf.anagrafica.NumeroCivicoLegale);
                    clifor.ComuneLegale = cf.anagrafica.ComuneLegale;
                    if (cf.anagrafica.ComuneLegale != null)
                    {
                        // The comune is looked up by CodiceCatastale in ListaComuni. When nothing
                        // matches, Cap, Citta and Provincia keep the values they had after the
                        // copy.
                        var aa = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == cf.anagrafica.ComuneLegale);
                        if (aa != null)
                        {
                            clifor.Cap = aa.Cap;
                            clifor.Citta = aa.Descrizione;
                            clifor.Provincia = aa.Provincia;
                        }
                    }
                    clifor.PartitaIva = cf.anagrafica.PartitaIva;
                    clifor.CodiceFiscale = cf.anagrafica.CodiceFiscale;
                }
               
            }
            return clifors;
        }

        /// <summary>
        /// Sets sianswInviato to true on each listed counterpart and writes all of them with a
        /// single SaveChanges. Only the Id of each passed object is read. An empty list leaves
        /// nothing to save.
        /// </summary>
        internal void AggiornaClifor(System.Collections.ObjectModel.ObservableCollection<Clifor> listaclifor)
        {
            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var clifor in listaclifor)
                {
                    // The loaded entity is tracked, so setting the flag is enough for SaveChanges
                    // to write it. Each entry costs one query.
                    var cr = DB.clifor.FirstOrDefault(x => x.Id == clifor.Id);
                    cr.sianswInviato = true;
                }
                DB.SaveChanges();
            }
        }
        /// <summary>
        /// Returns one ListaMovimenti per article row of a Sezionale 1 movement dated within both
        /// bounds inclusive, sorted by date and then by document number. tipomovimenti selects the
        /// extra document conditions in the switch below. Rows are read field by field from a raw
        /// SQL reader. The column aliases in the SELECT, such as IdMovimentoArticolo, IdMovimento,
        /// IdArticolo, UM, Causale and CodiceClifor, are the names the reader uses, so renaming one
        /// means changing both places.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<ListaMovimenti> LeggiMovimenti(DateTime dalladata, DateTime alladata, string tipomovimenti)
        {
            var movimenti = new System.Collections.ObjectModel.ObservableCollection<ListaMovimenti>();

            string sql = $"select movimentimagazzinoarticoli.Id as IdMovimentoArticolo, movimentimagazzinoarticoli.Quantita, movimentimagazzinoarticoli.IdDeposito, movimentimagazzinoarticoli.Rigo,  ";
            sql += "movimentimagazzinoarticoli.sianCommittente, movimentimagazzinoarticoli.sianStabilimentoProvenienzaDestinazione, movimentimagazzinoarticoli.IdArticoloSian, movimentimagazzinoarticoli.sianCampo20, ";
            sql += "movimentimagazzinoarticoli.sianQuantitaPerditeCali , movimentimagazzinoarticoli.DescrizioneAggiuntiva, movimentimagazzinoarticoli.sianPrimaSpremituraFreddo, movimentimagazzinoarticoli.sianPrimaSpremituraFreddoFine, ";
            sql += "movimentimagazzinoarticoli.sianEstrattoFreddo , movimentimagazzinoarticoli.sianEstrattoFreddoFine, movimentimagazzinoarticoli.sianBiologico, movimentimagazzinoarticoli.sianBiologicoFine, ";
            sql += "movimentimagazzinoarticoli.sianInConversione , movimentimagazzinoarticoli.sianInConversioneFine, movimentimagazzinoarticoli.sianNonEtichettato, movimentimagazzinoarticoli.sianNonEtichettatoFine, ";
            sql += "movimentimagazzinoarticoli.sianDataRaccoltaOlive , movimentimagazzinoarticoli.sianOraRaccoltaOlive, movimentimagazzinoarticoli.sianDataMolituraOlive, movimentimagazzinoarticoli.sianOraMolituraOlive, ";
            sql += "movimentimagazzinoarticoli.sianAnnata , movimentimagazzinoarticoli.sianCollariniDal, movimentimagazzinoarticoli.sianCollariniAl, movimentimagazzinoarticoli.sianCapacitaConfezione, ";
            sql += "movimentimagazzinoarticoli.sianDataCertificato , movimentimagazzinoarticoli.sianNumeroCertificato, movimentimagazzinoarticoli.swSianConfezionamentoDiretto, ";
            sql += "movimentimagazzino.IdClifor, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.Id as IdMovimento, movimentimagazzino.IdDepositoCollegato, ";
            sql += "documentimagazzino.CausaleSian, documentimagazzino.Codice as Causale, ";
            sql += "articoli.Id as IdArticolo, articoli.sianswBiologico, articoli.sianswSfuso, articoli.sianMacroArea, articoli.sianOrigineSpecifica, ";
            sql += "gruppimerce.sianCategoria, ";
            sql += "unitamisure.Codice as UM, ";
            sql += "clifor.sianCodice, clifor.Codice as CodiceClifor, ";
            sql += "anagrafica.ComuneLegale, anagrafica.PartitaIva, anagrafica.CodiceFiscale ";
            sql += "from movimentimagazzinoarticoli ";
            sql += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            sql += "inner join articoli on articoli.id = movimentimagazzinoarticoli.IdArticolo ";
            sql += "inner join unitamisure on unitamisure.Id = movimentimagazzinoarticoli.IdUnitaMisura ";
            sql += "LEFT OUTER join gruppimerce on gruppimerce.id = articoli.IdGruppoMerce ";
            sql += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            // clifor and anagrafica are outer-joined, so movements without a counterpart still
            // appear. For them IdClifor, CodiceClifor, sianCodice, ComuneLegale, PartitaIva and
            // CodiceFiscale come back as DBNull, which is why those columns are checked before
            // assignment.
            sql += "LEFT OUTER join clifor on clifor.id = movimentimagazzino.IdClifor ";
            sql += "LEFT OUTER join anagrafica on anagrafica.id = clifor.IdAnagrafica ";
            sql += "where movimentimagazzino.DataDocumento >= @dalladata and movimentimagazzino.DataDocumento <= @alladata and movimentimagazzino.Sezionale = 1 ";
            // The row must belong to the same document type as bridator header movement. Without this
            // check, rows whose IdDocumentoMagazzino differs from the header's would also be
            // returned.
            sql += "and movimentimagazzinoarticoli.IdDocumentoMagazzino = movimentimagazzino.IdDocumentiMagazzino and movimentimagazzinoarticoli.IdArticolo is not null ";
            // gruppimerce is outer-joined, but this condition drops every row whose article has no
            // group, because the join leaves sianCategoria null there. In effect that join acts as
            // an inner join.
            sql += "and gruppimerce.sianCategoria is not null ";
            // Matching is case-sensitive, so "c" and "C" select different clauses. Any other
            // value, null included, adds no clause and leaves only the common conditions.
            switch (tipomovimenti)
            {
                case "P": // Produzione
                    // P is the only case that requires a DocumentoCollegato; all the others
                    // require it to be null.
                    sql += "and documentimagazzino.CausaleSian is not null and documentimagazzino.DocumentoCollegato is not null ";
                    break;
                case "c": // Confezionamento
                    // c and C share every condition except IdCausaleScaricoDistintaBase, which is
                    // not null here and null for C. A '+' document without DocumentoCollegato
                    // therefore falls in exactly one of the two.
                    sql += "and documentimagazzino.CausaleSian is not null and documentimagazzino.DocumentoCollegato is null and documentimagazzino.EsistenzaQuantita = '+' and documentimagazzino.IdCausaleScaricoDistintaBase is not null";
                    break;
                case "C": // Carico
                    sql += "and documentimagazzino.CausaleSian is not null and documentimagazzino.DocumentoCollegato is null and documentimagazzino.EsistenzaQuantita = '+' and documentimagazzino.IdCausaleScaricoDistintaBase is null";
                    break;
                case "S": // Scarico
                    // S takes the documents whose EsistenzaQuantita differs from '+'. In SQL a
                    // null EsistenzaQuantita matches neither this case nor c or C.
                    sql += "and documentimagazzino.CausaleSian is not null and documentimagazzino.DocumentoCollegato is null and documentimagazzino.EsistenzaQuantita <> '+' ";
                    break;
                case "T": // Tutti
                    // T keeps only the CausaleSian condition, so it returns every row that any of
                    // the other four cases returns.
                    sql += "and documentimagazzino.CausaleSian is not null "; 
                    break;
            }

            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                using (var command = DB.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@dalladata", dalladata, DbType.DateTime));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@alladata", alladata, DbType.DateTime));


                    DB.Database.OpenConnection();
                    command.CommandTimeout = 600; // 10 minuti
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        while (dr.Read())
                        {

                            var m = new ListaMovimenti();
                            // These columns, down to IdDeposito, are cast without a DBNull check,
                            // so each must be non-null in every row. Unboxing also needs the exact
                            // stored type: (int) on a boxed long, or (decimal?) on DBNull, throws
                            // InvalidCastException.
                            m.IdMovimentoArticolo = (int)dr["IdMovimentoArticolo"];
                            m.IdMovimento = (int)dr["IdMovimento"];
                            m.IdArticolo = (int)dr["IdArticolo"];
                            m.Um = (string)dr["UM"];
                            // Checked columns are assigned only when present. Otherwise the
                            // property keeps the value a new ListaMovimenti starts with.
                            if (dr["IdClifor"] != DBNull.Value)
                                m.IdClifor = (int?)dr["IdClifor"];
                            if (dr["CodiceClifor"] != DBNull.Value)
                                m.CodiceClifor = (int?)dr["CodiceClifor"];
                            m.DataDocumento = (DateTime)dr["DataDocumento"];
                            m.NumeroDocumento = (string)dr["NumeroDocumento"];
                            m.Causale = (string)dr["Causale"];
                            m.Rigo = (int)dr["Rigo"];
                            m.CausaleSian = (string)dr["CausaleSian"];
                            m.Quantita = (decimal?)dr["Quantita"];
                            m.IdDeposito = (int?)dr["IdDeposito"];
                            if (dr["IdDepositoCollegato"] != DBNull.Value)
                                m.IdDepositoCollegato = (int?)dr["IdDepositoCollegato"];
                            if (dr["sianCodice"] != DBNull.Value)
                                m.sianCodice = (int?)dr["sianCodice"];
                            if (dr["ComuneLegale"] != DBNull.Value)
                                m.ComuneLegale = (string)dr["ComuneLegale"];
                            if (dr["PartitaIva"] != DBNull.Value)
                                m.PartitaIva = (string)dr["PartitaIva"];
                            if (dr["CodiceFiscale"] != DBNull.Value)
                                m.CodiceFiscale = (string)dr["CodiceFiscale"];


                            if (dr["sianCategoria"] != DBNull.Value)
                                m.sianCategoria = (string)dr["sianCategoria"];
                            if (dr["sianswBiologico"] != DBNull.Value)
                                m.sianswBiologico = (bool?)dr["sianswBiologico"];
                            if (dr["sianCommittente"] != DBNull.Value)
                                m.sianCommittente = (int?)dr["sianCommittente"];

                            if (dr["sianswSfuso"] != DBNull.Value)
                                m.sianswSfuso = (bool?)dr["sianswSfuso"];
                            if (dr["sianStabilimentoProvenienzaDestinazione"] != DBNull.Value)
                                m.sianStabilimentoProvenienzaDestinazione = (int?)dr["sianStabilimentoProvenienzaDestinazione"];
                            if (dr["sianMacroArea"] != DBNull.Value)
                                m.sianMacroArea = (string)dr["sianMacroArea"];
                            if (dr["sianOrigineSpecifica"] != DBNull.Value)
                                m.sianOrigineSpecifica = (string)dr["sianOrigineSpecifica"];

                            if (dr["IdArticoloSian"] != DBNull.Value)
                                m.IdArticoloSian = (int?)dr["IdArticoloSian"];
                            if (dr["sianCampo20"] != DBNull.Value)
                                m.sianCampo20 = (string)dr["sianCampo20"];
                            if (dr["sianQuantitaPerditeCali"] != DBNull.Value)
                                m.sianQuantitaPerditeCali = (decimal?)dr["sianQuantitaPerditeCali"];
                            if (dr["DescrizioneAggiuntiva"] != DBNull.Value)
                                m.DescrizioneAggiuntiva = (string)dr["DescrizioneAggiuntiva"];
                            if (dr["sianPrimaSpremituraFreddo"] != DBNull.Value)
                                m.sianPrimaSpremituraFreddo = (bool?)dr["sianPrimaSpremituraFreddo"];
                            if (dr["sianPrimaSpremituraFreddoFine"] != DBNull.Value)
                                m.sianPrimaSpremituraFreddoFine = (bool?)dr["sianPrimaSpremituraFreddoFine"];
                            if (dr["sianEstrattoFreddo"] != DBNull.Value)
                                m.sianEstrattoFreddo = (bool?)dr["sianEstrattoFreddo"];
                            if (dr["sianEstrattoFreddoFine"] != DBNull.Value)
                                m.sianEstrattoFreddoFine = (bool?)dr["sianEstrattoFreddoFine"];
                            if (dr["sianBiologico"] != DBNull.Value)
                                m.sianBiologico = (bool?)dr["sianBiologico"];
                            if (dr["sianBiologicoFine"] != DBNull.Value)
                                m.sianBiologicoFine = (bool?)dr["sianBiologicoFine"];
                            if (dr["sianInConversione"] != DBNull.Value)
                                m.sianInConversione = (bool?)dr["sianInConversione"];
                            if (dr["sianInConversioneFine"] != DBNull.Value)
                                m.sianInConversioneFine = (bool?)dr["sianInConversioneFine"];
                            if (dr["sianNonEtichettato"] != DBNull.Value)
                                m.sianNonEtichettato = (bool?)dr["sianNonEtichettato"];
                            if (dr["sianNonEtichettatoFine"] != DBNull.Value)
                                m.sianNonEtichettatoFine = (bool?)dr["sianNonEtichettatoFine"];

                            // The times are read as TimeSpan, separately from the dates, so the
                            // time columns must come back from the provider as TimeSpan values.
                            if (dr["sianDataRaccoltaOlive"] != DBNull.Value)
                                m.sianDataRaccoltaOlive = (DateTime?)dr["sianDataRaccoltaOlive"];
                            if (dr["sianOraRaccoltaOlive"] != DBNull.Value)
                                m.sianOraRaccoltaOlive = (TimeSpan?)dr["sianOraRaccoltaOlive"];
                            if (dr["sianDataMolituraOlive"] != DBNull.Value)
                                m.sianDataMolituraOlive = (DateTime?)dr["sianDataMolituraOlive"];
                            if (dr["sianOraMolituraOlive"] != DBNull.Value)
                                m.sianOraMolituraOlive = (TimeSpan?)dr["sianOraMolituraOlive"];
                            if (dr["sianAnnata"] != DBNull.Value)
                                m.sianAnnata = (int?)dr["sianAnnata"];
                            if (dr["sianCollariniDal"] != DBNull.Value)
                                m.sianCollariniDal = (string)dr["sianCollariniDal"];
                            if (dr["sianCollariniAl"] != DBNull.Value)
                                m.sianCollariniAl = (string)dr["sianCollariniAl"];
                            if (dr["sianCapacitaConfezione"] != DBNull.Value)
                                m.sianCapacitaConfezione = (decimal?)dr["sianCapacitaConfezione"];
                            if (dr["sianDataCertificato"] != DBNull.Value)
                                m.sianDataCertificato = (DateTime?)dr["sianDataCertificato"];
                            if (dr["sianNumeroCertificato"] != DBNull.Value)
                                m.sianNumeroCertificato = (string)dr["sianNumeroCertificato"];
                            if (dr["swSianConfezionamentoDiretto"] != DBNull.Value)
                                m.swSianConfezionamentoDiretto = (bool?)dr["swSianConfezionamentoDiretto"];
                            movimenti.Add(m);
                        }
                    }
                }
            }

            // The order is by date, then by NumeroDocumento compared as text, so on one date "10"
            // sorts before "9". OrderBy is stable, so rows with equal date and number keep the
            // order the reader returned them in.
            var listamovimenti = new System.Collections.ObjectModel.ObservableCollection<ListaMovimenti>(
                 movimenti.OrderBy(x => x.DataDocumento)
                 .ThenBy(y => y.NumeroDocumento)
                 .ToList<ListaMovimenti>());

            return listamovimenti;
        }


        /// <summary>
        /// Returns the sianMacroArea of the article with the given Id, which may itself be null.
        /// First throws when no article matches; a null idarticolo matches no row.
        /// </summary>
        internal string LeggiArticolo(int? idarticolo)

        {
            string result = string.Empty; 

            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                var art = DB.articoli.First(x => x.Id == idarticolo);
                result = art.sianMacroArea;
            }

            return result;
        }


        /// <summary>
        /// Returns the Id of the unit whose Codice is "KG", or 0 when there is none. The result can
        /// be passed as idKg to LeggiCoefficienteKg.
        /// </summary>
        internal int LeggiKG()
        {
            int IdKg = 0;

            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                var art = DB.unitamisure.FirstOrDefault(x => x.Codice == "KG");
                if (art!=null)
                    IdKg = art.Id;
            }

            return IdKg;
        }

        /// <summary>
        /// Returns the CoefficienteCarico converted by ToDecimal for the article and unit pair.
        /// When no articoliunitamisure row links the two, the result is 0, so a caller cannot tell
        /// a missing pair from a stored zero.
        /// </summary>
        internal decimal LeggiCoefficienteKg(int idArticolo, int idKg)
        {
            var result = 0.0M;

            using (var DB = new Libreria.DataContext.LibreriaDBContext())
            {
                var artum = DB.articoliunitamisure.FirstOrDefault(x => x.IdArticolo == idArticolo && x.IdUnitaMisure == idKg);
                if (artum != null)
                    result = Libreria.FunzioniNumeriche.ToDecimal(artum.CoefficienteCarico);
            }
            return result;
        }
    }


}
