/*
 * Loads lookup lists (depots, activities, articles with their units of measure,
 * customers/suppliers) and warehouse movement rows for a lot, expiry and serial-number report, and
 * saves HACCP movement records. Lookups run LINQ queries on LibreriaDBContext and copy each entity
 * into a Model object. The movement queries instead send parameterised SQL over the context's own
 * connection and read columns by name from a data reader. GetMovimenti takes the customer/supplier
 * name from a ClientiFornitori list such as GetClientiFornitori returns, matching on Id, rather
 * than joining for it in SQL. Several queries are limited to InfoGlobali.IdAziendaCorrente, so
 * that value must be set before they are called.
 */
using Libreria;
using Libreria.DataContext;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using SituazioneScadenzeLottiMatricole.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace SituazioneScadenzeLottiMatricole.DataAccess
{
    /// <summary>
    /// Data access for the lot, expiry and serial-number report; every method opens bridator own
    /// LibreriaDBContext and disposes it before returning, so no tracked entity outlives a call.
    /// </summary>
    public class SituazioneScadenzeLottiMatricoleProvider
    {
        public SituazioneScadenzeLottiMatricoleProvider()
        {

        }

        /// <summary>
        /// Returns the current company's depots as detached Model.Deposito copies, sorted by
        /// Descrizione.
        /// </summary>
        public ObservableCollection<Deposito> GetDepositi()
        {
            ObservableCollection<Deposito> listarec = new();
            listarec.Clear();
            using LibreriaDBContext dc = new();
            Model.Deposito appoggio = new();
            // The Where runs in the database. Each entity is copied field by field, and the ten
            // Reparto columns are carried over one by one.
            foreach (var item in dc.deposito.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente))
            {
                appoggio = new Model.Deposito();
                appoggio.Id = item.Id;
                appoggio.Codice = item.Codice;
                appoggio.IdAziendeAttivita = item.IdAziendeAttivita;
                appoggio.Descrizione = item.Descrizione;
                appoggio.Reparto01 = item.Reparto01;
                appoggio.Reparto02 = item.Reparto02;
                appoggio.Reparto03 = item.Reparto03;
                appoggio.Reparto04 = item.Reparto04;
                appoggio.Reparto05 = item.Reparto05;
                appoggio.Reparto06 = item.Reparto06;
                appoggio.Reparto07 = item.Reparto07;
                appoggio.Reparto08 = item.Reparto08;
                appoggio.Reparto09 = item.Reparto09;
                appoggio.Reparto10 = item.Reparto10;
                listarec.Add(appoggio);
            }

            // Sorting happens in memory after loading, so the order follows .NET string comparison
            // of Descrizione, not the database collation.
            var newlistarec = new ObservableCollection<Deposito>(listarec.OrderBy(o => o.Descrizione));
            return newlistarec;
        }

        /// <summary>
        /// Returns the current company's activities, copied into Aziendeattivita objects and sorted
        /// by Descrizione in memory.
        /// </summary>
        public ObservableCollection<Aziendeattivita> GetAttivita()
        {
            ObservableCollection<Aziendeattivita> listarec = new();
            Aziendeattivita appoggio = new();
            using LibreriaDBContext dc = new();
            foreach (var item in dc.aziendeattivita.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente))
            {
                appoggio = new Aziendeattivita();
                appoggio.Id = item.Id;
                appoggio.IdAziende = item.IdAziende;
                appoggio.Codice = item.Codice;
                appoggio.Descrizione = item.Descrizione;
                listarec.Add(appoggio);
            }

            var newlistarec = new ObservableCollection<Aziendeattivita>(listarec.OrderBy(o => o.Descrizione));
            return newlistarec;
        }

        /// <summary>
        /// restituisce una lista articoli
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<ListaArticoli> GetListaArticoli()
        {
            // Builds the article list with each article's units of measure nested inside. One
            // projection query fetches the articles and, for each article, its articoliunitamisure
            // rows paired with their unitamisure record.
            ObservableCollection<ListaArticoli> ListaRit = new();
            using LibreriaDBContext BRIRAFEN = new();
            // The explicit null test keeps articles with no htlTipoServizio. In SQL a NULL column
            // compared with != 'A' is not true, so without it those articles would drop out and
            // only those with another non-null value would remain.
            var dati = BRIRAFEN.articoli.Where(Tarticoli => Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente && (Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A")).Select(Tarticoli => new
            {
                Tarticoli.Id,
                Tarticoli.Codice,
                Tarticoli.IdProduttore,
                Tarticoli.Descrizione,
                Produttore = Tarticoli.produttori.Codice,
                Tarticoli.IdCategoriaScontoAcquisti,
                Tarticoli.IdCategoriaScontoVendita,
                Tarticoli.IdGruppoMerce,
                GruppoMerceologico = Tarticoli.gruppimerce.Descrizione,
                Tarticoli.IdFornitoreAbituale,
                Tarticoli.PrezzoVendita,
                Tarticoli.PrezzoAcquisto,
                UnitaMisura = Tarticoli.unitamisure.Codice,
                Tarticoli.Capacita,
                Tarticoli.AreaGeografica,
                Tarticoli.AnnoProduzione,
                Tarticoli.DataFineUtilizzo,
                Tarticoli.TipoArticolo,
                Tarticoli.htlTipoServizio,
                Tarticoli.GestioneScadenze,
                Tarticoli.swLotti,
                Tarticoli.GestioneMatricole,
                um = BRIRAFEN.articoliunitamisure.Where(Tum => Tum.IdArticolo == Tarticoli.Id).Select(Tum => new { Tum, um = BRIRAFEN.unitamisure.First(x => x.Id == Tum.IdUnitaMisure) }).ToList()

            }).ToList();

            // The projection is fully materialised by ToList, so this loop works on in-memory
            // anonymous rows after the query has finished.
            foreach (var item in dati)
            {
                ListaArticoli l1 = new ListaArticoli();
                // CopiaProprieta fills l1 from the anonymous row. The nested um list is then
                // replaced by a fresh ListaUnitaMisure that is built below.
                Libreria.GestioneDB.CopiaProprieta(item, l1);
                l1.ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>();
                foreach (var item1 in item.um)
                {
                    Articoliunitamisure l2 = new Articoliunitamisure();
                    // Copies the articoliunitamisure entity, then sets UnitaMisura from the paired
                    // unit's Codice. The First in the projection means each IdUnitaMisure must
                    // point to an existing unit.
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.articoliunitamisure, Articoliunitamisure>(item1.Tum, l2);
                    l2.UnitaMisura = item1.um.Codice;
                    l1.ListaUnitaMisure.Add(l2);
                }

                ListaRit.Add(l1);
            }

            return ListaRit;
        }

        /// <summary>
        /// restituisce una lista clienti fornitori
        /// </summary>
        /// <returns></returns>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            // Returns every clifor row joined to its anagrafica, with a fallback display name and
            // region, province or nation taken from the legal-seat municipality code.
            ObservableCollection<ClientiFornitori> ListaRit = new();
            ListaRit.Clear();
            using LibreriaDBContext BRIRAFEN = new();
            // Navigations such as anagrafica and tipipagamenti are read inside the projection, so
            // the query translates them into joins and no lazy loading is needed.
            var dati = BRIRAFEN.clifor.Select(Tclifor => new
            {
                Tclifor.Id,
                Tclifor.IdAnagrafica,
                Tclifor.Codice,
                RagionprineVane = Tclifor.anagrafica.RagionprineVane,
                Tclifor.anagrafica.CodiceFiscale,
                Tclifor.anagrafica.PartitaIva,
                Tclifor.anagrafica.DescrizioneInterna,
                Tclifor.anagrafica.RicercaBreve,
                Tclifor.anagrafica.ComuneLegale,
                Tclifor.anagrafica.LocalitaLegale,
                CondizionePagamento = Tclifor.tipipagamenti.Codice,
                Tclifor.anagrafica.NumeroTelefono1,
                Tclifor.Iban,
                Tclifor.swRaggruppamentoEffetti,
                Tclifor.Zona,
                Tclifor.IdSettoreAttivita
            }).ToList();

            foreach (var item in dati)
            {
                ClientiFornitori l1 = new ClientiFornitori();
                l1.Id = item.Id;
                l1.IdAnagrafica = item.IdAnagrafica;
                l1.Codice = item.Codice;
                l1.RagionprineVane = item.RagionprineVane;
                l1.CodiceFiscale = item.CodiceFiscale;
                l1.PartitaIva = item.PartitaIva;
                // An empty or null DescrizioneInterna falls back to RagionprineVane. For example,
                // "" with RagionprineVane "Rossi Srl" gives "Rossi Srl".
                if (string.IsNullOrEmpty(item.DescrizioneInterna))
                    l1.DescrizioneInterna = item.RagionprineVane;
                else
                    l1.DescrizioneInterna = item.DescrizioneInterna;
                l1.RicercaBreve = item.RicercaBreve;
                l1.CondizionePagamento = item.CondizionePagamento;
                l1.Telefono = item.NumeroTelefono1;
                l1.Iban = item.Iban;
                l1.swRaggruppamentoEffetti = item.swRaggruppamentoEffetti;
                l1.Zona = item.Zona;
                l1.IdSettoreAttivita = item.IdSettoreAttivita == null ? null : item.IdSettoreAttivita;

                // com starts as a blank Comuni. With no ComuneLegale it keeps only LocalitaLegale
                // as Descrizione. Otherwise it is replaced by a lookup in the in-memory
                // ListaComuni, which must already be loaded or the lookup throws
                // NullReferenceException.
                GestioneAnagrafica.Model.Comuni? com = new GestioneAnagrafica.Model.Comuni();
                if (item.ComuneLegale == null)
                    com.Descrizione = item.LocalitaLegale;
                else
                    com = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni!.FirstOrDefault(x => x.CodiceCatastale == item.ComuneLegale);

                // Codes starting with "Z" go to Nazione and set no region or province. A code not
                // found in ListaComuni leaves com null, so IdRegione and IdProvincia stay unset. A
                // null ComuneLegale reaches the else branch with the blank com, so both take that
                // object's default values.
                if (item.ComuneLegale != null && item.ComuneLegale.StartsWith("Z"))
                    l1.Nazione = item.ComuneLegale;
                else
                {
                    if (com != null)
                    {
                        l1.IdRegione = com.IdRegione;
                        l1.IdProvincia = com.IdProvincia;
                    }
                }

                ListaRit.Add(l1);
            }
            return ListaRit;
        }

        /// <summary>
        /// Returns the RagionprineVane of the current company's office holder with the lowest
        /// Carica between 1 and 12, or an empty string when none exists.
        /// </summary>
        public string LeggiRappresentante()
        {
            string ritorno = string.Empty;
            global::Libreria.Model.aziendecarichprinevani? rap;
            using (var BRIRAFEN = new global::Libreria.DataContext.LibreriaDBContext())
            {
                // OrderBy by Carica before FirstOrDefault picks the lowest qualifying Carica. For
                // example, holders with Carica 3 and 7 yield the one with 3. Rows with Carica 0 or
                // above 12 are never chosen.
                rap = BRIRAFEN.aziendecarichprinevani.Include("anagrafica").OrderBy(c => c.Carica).Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.Carica >= 1 && x.Carica <= 12)).FirstOrDefault();
                if (rap != null)
                    ritorno = global::GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(rap.anagrafica.Id).RagionprineVane;
            }
            return ritorno;
        }

        /// <summary>
        /// Returns the distinct lot codes that start with the given text, across all movement rows.
        /// A null lottoFiltro throws on Trim.
        /// </summary>
        internal ObservableCollection<string> LeggiLotti(string lottoFiltro)
        {
            ObservableCollection<string> ritorno = new();
            // The filter becomes a prefix pattern. For example, " L12 " becomes "L12%", which
            // matches "L12", "L120" and "L12-B". An empty or blank filter becomes "%" and matches
            // every non-null lot.
            string miafiltrolotto = lottoFiltro.Trim() + "%";
            using (var BRIRAFEN = new global::Libreria.DataContext.LibreriaDBContext())
            {
                String Sql;
                // recupero i lotti
                Sql = "select distinct lotto from movimentazionearticoli where Lotto like @lotto ";
                using (var command = BRIRAFEN.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = Sql;
                    // The pattern is passed as a parameter, not concatenated into the SQL text.
                    command.Parameters.Add(Varie.ImpostaParametro("@lotto", miafiltrolotto, System.Data.DbType.String));

                    // The connection is opened explicitly because the command is built on the raw
                    // DbConnection and not executed through EF.
                    BRIRAFEN.Database.OpenConnection();
                    command.CommandTimeout = 600;

                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            // NULL lots never satisfy LIKE, so the string cast does not meet
                            // DBNull here.
                            ritorno.Add((string)result["Lotto"]);
                        }
                        result.Close();
                    }
                }
            }
            return ritorno;
        }

        private string LeggiReferente(int? idReferente)
        {
            string ritorno = string.Empty;
            global::Libreria.Model.anagrafica? anag;
            using (var BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // First throws when the contact or bridator registry record does not exist, so callers
                // must pass an existing id; a null id also matches no row and throws.
                var refer = BRIRAFEN.referenti.First(x => x.Id == idReferente);
                // The second First throws in the same way if the contact's IdAnagrafica has no
                // anagrafica row.
                anag = BRIRAFEN.anagrafica.First(x => x.Id == refer.IdAnagrafica);

                ritorno = anag.RagionprineVane;
            }
            return ritorno;
        }

        /// <summary>
        /// restituisce i righi lotto/scadenza/matricola dei movimenti, filtrati per periodo, deposito,
        /// articolo, cliente/fornitore, documento, scadenza, lotto e matricola (un filtro null o vuoto
        /// non filtra); la ragione sociale del cliente/fornitore è presa dalla lista passata
        /// </summary>
        internal ObservableCollection<ListaMovimenti> GetMovimenti(DateTime? dalladata, DateTime? alladata, int? iddeposito, int? idarticolo, int? idclifor,
                                                                   int? iddocumentomagazzino, DateTime? datascadenza, string lotto, string matricola,
                                                                   ObservableCollection<ClientiFornitori> listaclientifornitori)
        {
            // One row per movimentazionearticoli record, joined up to its movement line, movement
            // header, article, document type, optional producer and optional depot.
            ObservableCollection<ListaMovimenti> ListaRit = new();
            using LibreriaDBContext BRIRAFEN = new();
            string Sql;
            // The SQL text is fixed. All filters go through parameters, and each optional filter
            // uses the "@p is null or column = @p" form, so a null parameter disables that
            // condition.
            Sql = "select movimentazionearticoli.Id, movimentazionearticoli.IdMovimentiMagazzinoArticoli, movimentazionearticoli.DataScadenza, movimentazionearticoli.Lotto, ";
            Sql += "movimentazionearticoli.Matricola, movimentazionearticoli.Quantita, movimentazionearticoli.IdReferente, movimentazionearticoli.CodiceOriginePesca, movimentazionearticoli.CodiceModalitaPesca, ";
            Sql += "movimentimagazzinoarticoli.IdMovimentoMagazzino, movimentimagazzinoarticoli.Rigo, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDeposito, ";
            Sql += "movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdClifor, ";
            Sql += "articoli.Codice as ArticoloCodice, articoli.Descrizione as ArticoloDescrizione, produttori.Codice as Produttore, deposito.Codice as Deposito, ";
            Sql += "documentimagazzino.Codice as Causale, documentimagazzino.TipoRichiesta, documentimagazzino.GestioneLotti ";
            Sql += "from movimentazionearticoli ";
            Sql += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            Sql += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            Sql += "inner join articoli on articoli.Id = movimentimagazzinoarticoli.IdArticolo ";
            Sql += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            Sql += "left outer join produttori on produttori.Id = articoli.IdProduttore ";
            Sql += "left outer join deposito on deposito.Id = movimentimagazzinoarticoli.IdDeposito ";
            Sql += "where movimentimagazzino.IdAzienda = @idazienda ";
            // Both date bounds are inclusive and compared with DataDocumento as stored, time part
            // included.
            Sql += "and (@dalladata is null or movimentimagazzino.DataDocumento >= @dalladata) and (@alladata is null or movimentimagazzino.DataDocumento <= @alladata) ";
            Sql += "and (@iddeposito is null or movimentimagazzinoarticoli.IdDeposito = @iddeposito) and (@idarticolo is null or movimentimagazzinoarticoli.IdArticolo = @idarticolo) ";
            Sql += "and (@idclifor is null or movimentimagazzino.IdClifor = @idclifor) and (@iddocumentomagazzino is null or movimentimagazzinoarticoli.IdDocumentoMagazzino = @iddocumentomagazzino) ";
            Sql += "and (@datascadenza is null or movimentazionearticoli.DataScadenza = @datascadenza) and (@lotto is null or movimentazionearticoli.Lotto = @lotto) ";
            Sql += "and (@matricola is null or movimentazionearticoli.Matricola = @matricola) ";
            Sql += "order by movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzinoarticoli.Rigo ";

            using (var command = BRIRAFEN.Database.GetDbConnection().CreateCommand())
            {
                command.CommandText = Sql;
                // The company filter is always applied. It is the only condition without a null
                // escape.
                command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@dalladata", dalladata, System.Data.DbType.DateTime));
                command.Parameters.Add(Varie.ImpostaParametro("@alladata", alladata, System.Data.DbType.DateTime));
                // IsNullOrZero turns 0 into null, so an id of 0 means "no filter", the same as
                // null.
                command.Parameters.Add(Varie.ImpostaParametro("@iddeposito", FunzioniNumeriche.IsNullOrZero(iddeposito) ? null : iddeposito, System.Data.DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", FunzioniNumeriche.IsNullOrZero(idarticolo) ? null : idarticolo, System.Data.DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@idclifor", FunzioniNumeriche.IsNullOrZero(idclifor) ? null : idclifor, System.Data.DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@iddocumentomagazzino", FunzioniNumeriche.IsNullOrZero(iddocumentomagazzino) ? null : iddocumentomagazzino, System.Data.DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@datascadenza", datascadenza, System.Data.DbType.DateTime));
                // An empty lot or serial-number string is sent as null and disables the filter.
                // Non-empty values must match exactly; there is no prefix search here, unlike
                // LeggiLotti.
                command.Parameters.Add(Varie.ImpostaParametro("@lotto", string.IsNullOrEmpty(lotto) ? null : lotto, System.Data.DbType.String));
                command.Parameters.Add(Varie.ImpostaParametro("@matricola", string.IsNullOrEmpty(matricola) ? null : matricola, System.Data.DbType.String));

                // Opening through the context keeps the command on the connection that EF manages
                // and disposes with BRIRAFEN.
                BRIRAFEN.Database.OpenConnection();
                command.CommandTimeout = 600;

                // Columns that the inner joins guarantee are cast directly. Columns that can be
                // NULL, either by schema or through the left joins, are checked against DBNull
                // first.
                using (var result = command.ExecuteReader())
                {
                    while (result.Read())
                    {
                        ListaMovimenti item = new();
                        item.Id = (int)result["Id"];
                        item.IdMovimentoMagazzinoArticoli = (int)result["IdMovimentiMagazzinoArticoli"];
                        item.IdMovimentoMagazzino = (int)result["IdMovimentoMagazzino"];
                        item.DataMovimento = (DateTime)result["DataDocumento"];
                        if (result["NumeroDocumento"] != DBNull.Value) item.NumeroDocumento = (string)result["NumeroDocumento"];
                        item.Rigo = (int)result["Rigo"];
                        item.IdArticolo = (int)result["IdArticolo"];
                        item.ArticoloCodice = (string)result["ArticoloCodice"];
                        // The composite Articolo text joins producer, code and description with
                        // spaces. For example, producer "P01 ", code "A100 " and description
                        // "Olio" give "P01 A100 Olio". Without a producer the result is "A100
                        // Olio", and a NULL description leaves a trailing space.
                        if (result["ArticoloDescrizione"] != DBNull.Value) item.ArticoloDescrizione = (string)result["ArticoloDescrizione"];
                        // come nelle finestre dei lotti: produttore, codice e descrizione
                        item.Articolo = (result["Produttore"] != DBNull.Value ? ((string)result["Produttore"]).Trim() + " " : string.Empty) + item.ArticoloCodice.Trim() + " " + item.ArticoloDescrizione;
                        item.Causale = (string)result["Causale"];
                        if (result["TipoRichiesta"] != DBNull.Value) item.TipoRichiesta = (string)result["TipoRichiesta"];
                        if (result["GestioneLotti"] != DBNull.Value) item.GestioneLotti = (string)result["GestioneLotti"];
                        if (result["IdClifor"] != DBNull.Value) item.IdClifor = (int)result["IdClifor"];
                        if (result["IdDeposito"] != DBNull.Value) item.IdDeposito = (int)result["IdDeposito"];
                        if (result["Deposito"] != DBNull.Value) item.Deposito = (string)result["Deposito"];
                        if (result["DataScadenza"] != DBNull.Value) item.DataScadenza = (DateTime)result["DataScadenza"];
                        if (result["Lotto"] != DBNull.Value) item.Lotto = (string)result["Lotto"];
                        if (result["Matricola"] != DBNull.Value) item.Matricola = (string)result["Matricola"];
                        if (result["CodiceOriginePesca"] != DBNull.Value) item.CodiceOriginePesca = (string)result["CodiceOriginePesca"];
                        if (result["CodiceModalitaPesca"] != DBNull.Value) item.CodiceModalitaPesca = (string)result["CodiceModalitaPesca"];
                        if (result["Quantita"] != DBNull.Value) item.Quantita = (decimal)result["Quantita"];
                        if (result["IdReferente"] != DBNull.Value) item.IdReferente = (int)result["IdReferente"];
                        // The name comes from the caller's list by IdClifor. It stays null when
                        // that list has no matching Id.
                        item.RagionprineVane = listaclientifornitori.FirstOrDefault(x => x.Id == item.IdClifor)?.RagionprineVane;
                        ListaRit.Add(item);
                    }
                    result.Close();
                }
            }
            // Runs after the reader is closed. Each movement whose IdReferente is not 0 calls
            // LeggiReferente, which opens its own context and runs two queries per movement.
            foreach (ListaMovimenti item in ListaRit.Where(x => x.IdReferente != 0)) item.RagionprineVaneReferente = LeggiReferente(item.IdReferente);
            return ListaRit;
        }

        /// <summary>
        /// restituisce una lista movimenti
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<ListaMovimentiControlli> LeggiMovimenti(DateTime datainizio, DateTime datafine)
        {
            // Returns the movement lines of the current company in the date range that already
            // have lot, expiry or serial records. Each line's records are grouped under it in
            // listamovimenti.
            ObservableCollection<ListaMovimentiControlli> ListaRit = new();
            using LibreriaDBContext BRIRAFEN = new();
            // recupero i movimenti
            string Sql;
            // The first statement stores the joined rows in the #appoggio temporary table. The
            // second joins the producer and document type onto it. Both run in one command batch,
            // so the temp table lives in that same session.
            Sql = string.Format("select movimentazionearticoli.*,  ");
            // The line quantity is aliased qta so that it does not clash with the Quantita column
            // of each movimentazionearticoli row brought in by movimentazionearticoli.*.
            Sql += "movimentimagazzinoarticoli.Id as idmovmag, movimentimagazzinoarticoli.Rigo, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.Quantita as qta, movimentimagazzinoarticoli.IdDocumentoMagazzino, ";
            Sql += "articoli.Codice as Articolo, articoli.Descrizione, articoli.swLotti, articoli.GestioneScadenze, articoli.GestioneMatricole, articoli.IdProduttore, ";
              Sql += "movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento ";
            // SELECT INTO returns no result set, so the reader's first result set is the final
            // select.
            Sql += "into #appoggio ";
            Sql += "from movimentazionearticoli ";
            Sql += "inner join movimentimagazzinoarticoli on movimentimagazzinoarticoli.Id = movimentazionearticoli.IdMovimentiMagazzinoArticoli ";
            Sql += "inner join articoli on articoli.Id = movimentimagazzinoarticoli.IdArticolo ";
              Sql += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            Sql += "where movimentimagazzino.IdAzienda = @idazienda  ";
            Sql += "and movimentimagazzino.DataDocumento >= @datainizio and  movimentimagazzino.DataDocumento <= @datafine;";
            // The final select has no ORDER BY, so rows may arrive in any order. The grouping
            // below does not depend on it.
            Sql += "select #appoggio.*, produttori.Codice  as Produttore , documentimagazzino.Codice as DocumentoMagazzino, documentimagazzino.GestioneLotti as GestioneLotti from #appoggio ";
            Sql += "left outer join produttori on produttori.Id = #appoggio.IdProduttore ";
            // The inner join drops movements whose document type no longer exists, while the left
            // join to producers keeps articles without a producer, which then leave Produttore at
            // bridator default.
            Sql += "inner join documentimagazzino on documentimagazzino.Id = #appoggio.IdDocumentoMagazzino ";


            // itemtrovato always points to the group that the current row belongs to. This
            // instance is overwritten on the first row.
            ListaMovimentiControlli itemtrovato = new();
            using (var command = BRIRAFEN.Database.GetDbConnection().CreateCommand())
            {
                command.CommandText = Sql;
                command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, System.Data.DbType.DateTime));
                command.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));

                BRIRAFEN.Database.OpenConnection();
                command.CommandTimeout = 600;

                using (var result = command.ExecuteReader())
                {
                    while (result.Read())
                    {
                        // idmovmag is the movement line's Id. It is the grouping key, while
                        // result["Id"] is the id of the lot, expiry or serial record.
                        int id = (int)result["idmovmag"];
                        // vedo se ho già inserito il movimento di magazzino
                        itemtrovato = ListaRit.FirstOrDefault(x => x.Id == id);
                        // The lookup scans every group collected so far, so rows of one line are
                        // merged even when they are not next to each other.
                        if (itemtrovato == null)
                        {
                            itemtrovato = new();
                            itemtrovato.listamovimenti = new();
                            itemtrovato.Id = id;
                            // Header fields are taken only from the first row seen for each line.
                            // Later rows of the same line add only to listamovimenti.
                            itemtrovato.DocumentoMagazzino = (string)result["DocumentoMagazzino"];
                            itemtrovato.DataDocumento = (DateTime)result["DataDocumento"];
                            if (result["NumeroDocumento"] != DBNull.Value)
                                itemtrovato.NumeroDocumento = (string)result["NumeroDocumento"];
                            itemtrovato.GestioneLotti = (string)result["GestioneLotti"];
                            itemtrovato.Rigo = (int)result["Rigo"];
                            itemtrovato.IdArticolo = (int)result["IdArticolo"];
                            itemtrovato.Articolo = (string)result["Articolo"];
                            if (result["Produttore"] != DBNull.Value)
                                itemtrovato.Produttore = (string)result["Produttore"];          
                            if (result["Descrizione"] != DBNull.Value)
                                itemtrovato.Descrizione = (string)result["Descrizione"];
                            if (result["swLotti"] != DBNull.Value)
                                itemtrovato.swLotti = (bool)result["swLotti"];
                            if (result["GestioneScadenze"] != DBNull.Value)
                                itemtrovato.GestioneScadenze = (string)result["GestioneScadenze"];
                            if (result["GestioneMatricole"] != DBNull.Value)
                                itemtrovato.GestioneMatricole = (string)result["GestioneMatricole"];
                            if (result["qta"] != DBNull.Value)
                                itemtrovato.Quantita= (decimal)result["qta"];

                            // Every group starts with swErrato set to false.
                            itemtrovato.swErrato = false;
                            ListaRit.Add(itemtrovato);
                        }
                        // One Movimentazionearticoli is made per result row, so listamovimenti has
                        // as many entries as the line has lot, expiry or serial records.
                        LibreriaMagazzino.Model.Movimentazionearticoli recmov = new();

                        recmov.Id = (int)result["Id"];
                        recmov.IdMovimentiMagazzinoArticoli = (int)result["IdMovimentiMagazzinoArticoli"];
                        if (result["DataScadenza"] != DBNull.Value)
                            recmov.DataScadenza = (DateTime)result["DataScadenza"];
                        if (result["Lotto"] != DBNull.Value)
                            recmov.Lotto = (string)result["Lotto"];
                        if (result["Matricola"] != DBNull.Value)
                            recmov.Matricola = (string)result["Matricola"];
                        if (result["Quantita"] != DBNull.Value)
                            recmov.Quantita = (decimal)result["Quantita"];
                        if (result["swSaldoZero"] != DBNull.Value)
                            recmov.swSaldoZero = (bool)result["swSaldoZero"];

                        itemtrovato.listamovimenti.Add(recmov);
                    }
                    result.Close();
                }
            }
            return ListaRit;
        }

        /// <summary>
        /// restituisce i movimenti senza lotti/scadenze/matricole
        /// usato per verifica che siano stati inseriti giusti
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<ListaMovimentiControlli> LeggiMovimentiMancanti(DateTime datainizio, DateTime datafine)
        {
            // Returns the movement lines in the date range for articles that manage lots, expiry
            // or serial numbers but have no movimentazionearticoli record at all. Each line's
            // listamovimenti is left empty.
            ObservableCollection<ListaMovimentiControlli> ListaRit = new();
            using LibreriaDBContext BRIRAFEN = new();
            // recupero i movimenti
            string Sql;
            // Two statements again. The first stores the candidate lines in #appoggio. The second
            // adds producer and document type and keeps only document types with GestioneLotti
            // set.
            Sql = string.Format("select movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, ");
            Sql += "movimentimagazzinoarticoli.Id as idmovmag, movimentimagazzinoarticoli.Rigo, movimentimagazzinoarticoli.IdArticolo, movimentimagazzinoarticoli.IdDocumentoMagazzino, ";
            Sql += "articoli.Codice as Articolo, articoli.Descrizione, articoli.IdProduttore ";
            Sql += "into #appoggio ";
            Sql += "from movimentimagazzinoarticoli ";
            Sql += "inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            Sql += "inner join articoli on articoli.id = movimentimagazzinoarticoli.IdArticolo ";
            Sql += "where  movimentimagazzino.IdAzienda = @idazienda ";
            Sql += "and movimentimagazzino.DataDocumento >= @datainizio and movimentimagazzino.DataDocumento <= @datafine ";
            // Lines with no article cannot be tracked by lot, so they are excluded before the
            // article flags are tested.
            Sql += "and movimentimagazzinoarticoli.IdArticolo is not null ";
            // An article qualifies when swLotti is 1 or either management column is non-null. For
            // example, swLotti 0 with GestioneScadenze set still qualifies.
            Sql += "and (articoli.swLotti = 1 or articoli.GestioneScadenze is not null or articoli.GestioneMatricole is not null) ";
            // The correlated subquery returns only records that belong to the current line, so a
            // line is kept exactly when none exist.
            Sql += "and movimentimagazzinoarticoli.Id not IN (SELECT IdMovimentiMagazzinoArticoli FROM  movimentazionearticoli WHERE IdMovimentiMagazzinoArticoli = movimentimagazzinoarticoli.Id); ";
            Sql += "select #appoggio.*, produttori.Codice  as Produttore, documentimagazzino.Codice as DocumentoMagazzino, documentimagazzino.GestioneLotti as GestioneLotti from #appoggio ";
            Sql += "inner join documentimagazzino on documentimagazzino.id = #appoggio.IdDocumentoMagazzino ";
            Sql += "left outer join produttori on produttori.Id = #appoggio.IdProduttore ";
            // Lines whose document type has a NULL GestioneLotti are dropped here, which also
            // makes the string cast of GestioneLotti below safe.
            Sql += "where documentimagazzino.GestioneLotti is not null ";

            ListaMovimentiControlli itemtrovato = new();
            using (var command = BRIRAFEN.Database.GetDbConnection().CreateCommand())
            {
                command.CommandText = Sql;
                command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
                command.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, System.Data.DbType.DateTime));
                command.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));


                BRIRAFEN.Database.OpenConnection();

                command.CommandTimeout = 600;

                using (var result = command.ExecuteReader())
                {
                    while (result.Read())
                    {
                        int id = (int)result["idmovmag"];

                        // Each row is a distinct line, so no grouping lookup is needed and a new
                        // item is created every time.
                        itemtrovato = new();
                        itemtrovato.listamovimenti = new();
                        itemtrovato.Id = id;
                        itemtrovato.DocumentoMagazzino = (string)result["DocumentoMagazzino"];
                        itemtrovato.DataDocumento = (DateTime)result["DataDocumento"];
                        if (result["NumeroDocumento"] != DBNull.Value)
                            itemtrovato.NumeroDocumento = (string)result["NumeroDocumento"]; 
                        itemtrovato.GestioneLotti = (string)result["GestioneLotti"];
                        itemtrovato.Rigo = (int)result["Rigo"];
                        itemtrovato.IdArticolo = (int)result["IdArticolo"];
                        itemtrovato.Articolo = (string)result["Articolo"];
                        if (result["Produttore"] != DBNull.Value)
                            itemtrovato.Produttore = (string)result["Produttore"];
                        if (result["Descrizione"] != DBNull.Value)
                            itemtrovato.Descrizione = (string)result["Descrizione"];
                        ListaRit.Add(itemtrovato);
                    }

                    result.Close();
                }
            }
            return ListaRit;
        }

        /// <summary>
        /// Returns the HACCP records for one depot, copied into Model objects.
        /// </summary>
        internal ObservableCollection<Movimentihaccp> LeggiHaccp(int? idDepositoFiltro)
        {
            ObservableCollection<Movimentihaccp> listarec = new();
            Movimentihaccp? appoggio;
            using (LibreriaDBContext dc = new())
            {
                // With EF Core's default null handling, a null idDepositoFiltro selects the
                // records that have no depot, not all records.
                foreach (var item1 in dc.movimentihaccp.Where(x => x.IdDeposito == idDepositoFiltro))
                {
                    appoggio = new Movimentihaccp();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.movimentihaccp, Movimentihaccp>(item1, appoggio);
                    listarec.Add(appoggio);
                }
            }
            return listarec;
        }



        /// <summary>
        /// Inserts the record when itemdarec.Id is 0, otherwise updates the stored row with that
        /// Id. On success the database Id is written back into itemdarec.
        /// </summary>
        internal void AggiornaHaccp(Movimentihaccp itemdarec)
        {
            using LibreriaDBContext dc = new();
            Libreria.Model.movimentihaccp? appoggio = null;
            if (itemdarec.Id == 0)
                appoggio = new Libreria.Model.movimentihaccp();
            else
                appoggio = dc.movimentihaccp.FirstOrDefault(z => z.Id == itemdarec.Id);

            // CopiaProprieta carries the values, including Id, from the Model object onto the
            // tracked entity.
            global::Libreria.GestioneDB.CopiaProprieta(itemdarec, appoggio);
            // Only new records are added. An existing one is already tracked from the
            // FirstOrDefault, so changing its properties is enough to update it.
            if (itemdarec.Id == 0)
                dc.movimentihaccp.Add(appoggio!);
            // On a failed save, itemdarec.Id is left unchanged, so a new record still has Id 0.
            bool miosalvataggiook = Libreria.GestioneDB.Salvadati(dc);
            if (miosalvataggiook)
            {
                // A successful save that still leaves Id at 0 triggers a remove, a save, a fresh
                // add and another save, so that the key is assigned.
                if (appoggio!.Id == 0)
                {
                    dc.movimentihaccp.Remove(appoggio);
                    dc.SaveChanges();    // serve x riassegnare la PK da MySql
                    dc.movimentihaccp.Add(appoggio);
                    dc.SaveChanges();
                }
                // The key is copied back so that later calls with the same object go down the
                // update branch.
                itemdarec.Id = appoggio.Id;
            }
        }

        /// <summary>
        /// Returns all article lines of one warehouse movement header, copied into
        /// LibreriaMagazzino models, in the order the database returns them.
        /// </summary>
        internal ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> LeggiMovimenti(int id)
        {
            ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> ListaRit = new();
            LibreriaMagazzino.Model.Movimentimagazzinoarticoli? recmovimento;

            using LibreriaDBContext? dc = new();
            // ToList loads all lines before copying, so the context is not iterated while
            // CopiaProprieta runs.
            List<Libreria.Model.movimentimagazzinoarticoli> listadeirighiramieartfin = dc.movimentimagazzinoarticoli.Where(Tmovart => Tmovart.IdMovimentoMagazzino == id).ToList();
            foreach (Libreria.Model.movimentimagazzinoarticoli row in listadeirighiramieartfin)
            {
                recmovimento = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
                global::Libreria.GestioneDB.CopiaProprieta(row, recmovimento);
                ListaRit.Add(recmovimento);
            }
            return ListaRit;
        }

        /// <summary>
        /// Returns the date, depot and document type of one movement header. It throws when no
        /// header with that id exists.
        /// </summary>
        internal LibreriaMagazzino.Model.Movimentimagazzino LeggiMovimentoMagazzino(int idmovmag)
        {
            LibreriaMagazzino.Model.Movimentimagazzino ritorno = new();
            Libreria.Model.movimentimagazzino? rectestariga;
            using (var dc = new LibreriaDBContext())
            {
                rectestariga = dc.movimentimagazzino.First(x => x.Id == idmovmag);
            }
            // The entity is read after the context has been disposed. Only its scalar properties
            // are used, so no further database access is needed.
            ritorno.DataDocumento = rectestariga.DataDocumento;
            ritorno.IdDeposito = rectestariga.IdDeposito;
            ritorno.IdDocumentiMagazzino = (int)rectestariga.IdDocumentiMagazzino;
            return ritorno;
        }
    }
}
