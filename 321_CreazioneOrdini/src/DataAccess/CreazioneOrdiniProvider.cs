/*
 * Reads the data behind order creation from LibreriaDBContext, with many queries limited to
 * InfoGlobali.IdAziendaCorrente: lookup lists of contracts, sites and cost centres, article
 * filtering by stock movements, stock levels, commitments with their fulfilment state, open
 * commitment and order quantities, and a preferred supplier per article. Each method that reads
 * the database opens and disposes its own context, so the methods share no state and keep no
 * required call order. Fulfilment follows one rule throughout: a movimentimagazzinoarticoli row is
 * fulfilled by the rows whose IdEvasione equals its Id, and its open quantity is its
 * QuantitaImputata less their sum.
 */
using CreazioneOrdini.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using Microsoft.EntityFrameworkCore;
using System.Linq;

namespace CreazioneOrdini.DataAccess
{
    public partial class CreazioneOrdiniProvider
    {
        public CreazioneOrdiniProvider()
        {
        }

        /// <summary>
        /// Returns the current company's contract commitments with a blank, default-constructed
        /// item at index 0, ahead of the database rows.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
        {
            ObservableCollection<Aziendeappaltocommessa> Elenco = new ObservableCollection<Aziendeappaltocommessa>();
            Aziendeappaltocommessa item = new Aziendeappaltocommessa();
            // The blank item goes in before the query runs, so it stays first even when the
            // company has no rows.
            Elenco.Add(item);

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var result = from t1 in DNROC.aziendeappaltocommessa
                             where t1.aziendeappalto.IdAzienda == InfoGlobali.IdAziendaCorrente
                             select t1;
                foreach (var row in result)
                {
                    item = new Aziendeappaltocommessa();
                    // Each row is copied into a new Aziendeappaltocommessa by
                    // GestioneDB.CopiaProprieta while the context is still open, so the list holds
                    // fresh objects rather than the queried rows.
                    GestioneDB.CopiaProprieta(row, item);
                    Elenco.Add(item);
                }
            }
            return Elenco;

        }

        /// <summary>
        /// Same shape as CaricaCommesse: a blank item at index 0, then the company's sites, each
        /// copied into a new object.
        /// </summary>
        public ObservableCollection<Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<Aziendecantieri> Elenco = new ObservableCollection<Aziendecantieri>();
            Aziendecantieri item = new Aziendecantieri();
            Elenco.Add(item);

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var result = from t1 in DNROC.aziendecantieri
                             where t1.IdAzienda == InfoGlobali.IdAziendaCorrente
                             select t1;
                foreach (var row in result)
                {
                    item = new Aziendecantieri();
                    GestioneDB.CopiaProprieta(row, item);
                    Elenco.Add(item);
                }
            }
            return Elenco;
        }

        /// <summary>
        /// Same blank-first list, but cost centres are read with no company filter, so every row of
        /// centricosto is returned.
        /// </summary>
        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Centricosto> Elenco = new ObservableCollection<Centricosto>();
            Centricosto item = new Centricosto();
            Elenco.Add(item);

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var result = from t1 in DNROC.centricosto
                             select t1;
                {
                    foreach (var row in result)
                    {
                        item = new Centricosto();
                        GestioneDB.CopiaProprieta(row, item);
                        Elenco.Add(item);
                    }
                }
            }
            return Elenco;
        }

        /// <summary>
        /// Marks and returns the articles of ElencoArticoli that appear on stock movements of the
        /// current company matching the filters; a null filter puts no limit on that field.
        /// </summary>
        internal ObservableCollection<ArticoliRicerca> LeggiMovimentiCommesse(ObservableCollection<ArticoliRicerca> ElencoArticoli, int? IdAppaltoCommessaFiltro, int? IdCantiereFiltro, int? IdCentroCostoFiltro)
        {
            // Every flag is cleared first, because the caller's items are reused and an earlier
            // call may have left them selected.
            foreach (ArticoliRicerca item in ElencoArticoli)
            {
                item.Selezione = false;
            }

            using (var context = new LibreriaDBContext())
            {
                // Movement rows are joined to their headers so that the company, contract, site
                // and cost-centre filters, which live on the header, can be applied; only article
                // ids come back.
                var idlist = context.movimentimagazzinoarticoli
                    .Join(context.movimentimagazzino,
                          movmag => movmag.IdMovimentoMagazzino,
                          tmovmag => tmovmag.Id,
                          (movmag, tmovmag) => new { movmag, tmovmag })
                    .Where(h => h.tmovmag.IdAzienda == InfoGlobali.IdAziendaCorrente)
                    .Where(h => IdAppaltoCommessaFiltro == null || h.tmovmag.IdAppaltoCommessa == IdAppaltoCommessaFiltro)
                    .Where(h => IdCantiereFiltro == null || h.tmovmag.IdCantiere == IdCantiereFiltro)
                    .Where(h => IdCentroCostoFiltro == null || h.tmovmag.IdCentroCosto == IdCentroCostoFiltro)
                    .Select(h => new { h.movmag.IdArticolo })
                    .ToList();

                // An article moved several times appears several times here, which is harmless
                // because it only sets the same flag again.
                foreach (var item in idlist)
                {
                    // First throws when a moved article id is not in ElencoArticoli, so the
                    // caller's list must contain every article that can appear on a matching
                    // movement.
                    var articolo = ElencoArticoli.First(x => x.Id == item.IdArticolo);
                    articolo.Selezione = true;
                }

            }


            // The result is a new collection holding the same item instances, and the caller's
            // list is left with its Selezione flags changed.
            var elenco = new ObservableCollection<ArticoliRicerca>(ElencoArticoli.Where(x => x.Selezione));

            return elenco;
        }

        /// <summary>
        /// Returns stock rows for the first depot in elencodepositi, the given financial year and
        /// sezionale, kept only for articles listed in listaarticoli.
        /// </summary>
        internal ObservableCollection<GiacenzeCalcolo> LetturaGiacenze(ObservableCollection<ArticoliGiacenze> listaarticoli, ObservableCollection<DepositiGiacenze> elencodepositi, int StampaEsercizio, short StampaSezionale)
        {
            // First throws on an empty depot list, and any depot after the first is never queried.
            var iddeposito = elencodepositi.First().Id;

            var elenco = new ObservableCollection<GiacenzeCalcolo>();

            using (var context = new LibreriaDBContext())
            {
                // Stock rows carry only IdArticoloDeposito, so they are joined to articolideposito
                // to reach the depot for filtering and the article for matching.
                var query = context.giacenze
                    .Join(context.articolideposito,
                          giacenze => giacenze.IdArticoloDeposito,
                          ad => ad.Id,
                          (giacenze, ad) => new { giacenze, ad })
                    .Where(h => h.ad.IdDeposito == iddeposito)
                    .Where(h => h.giacenze.Esercizio == StampaEsercizio)
                    .Where(h => h.giacenze.Sezionale == StampaSezionale)
                    .Select(h => new
                    {
                        h.giacenze.Id,
                        h.giacenze.IdArticoloDeposito,
                        h.ad.IdArticolo,
                        h.ad.IdDeposito,
                        h.giacenze.Esercizio,
                        h.giacenze.Sezionale,
                        h.giacenze.StockQuantita
                    })
                    .ToList();

                foreach (var item in query)
                {
                    // A linear scan of listaarticoli for each stock row; a match means the article
                    // is wanted, and the match count plays no other part.
                    var ElencoArticoli = listaarticoli.Where(x => x.Id == item.IdArticolo).ToList();
                    if (ElencoArticoli.Count > 0)
                    {
                        var itemgiacenza = new GiacenzeCalcolo();
                        itemgiacenza.Id = item.Id;
                        itemgiacenza.IdArticolo = item.IdArticolo;
                        // IdDeposito comes from the join and is nullable there; the cast throws if
                        // a joined row has no depot.
                        itemgiacenza.IdDeposito = (int)item.IdDeposito;
                        itemgiacenza.StockQuantita = item.StockQuantita;
                        elenco.Add(itemgiacenza);
                    }
                }
            }

            return elenco;
        }

        /// <summary>
        /// Gives "T" when the fulfilled total equals the committed total for document id, "P" when
        /// part has been fulfilled, and null when nothing has been. For example committed 10 and
        /// fulfilled 10 gives "T", 10 and 4 gives "P", 10 and 0 gives null; a document with no rows
        /// sums both to zero and so gets "T".
        /// </summary>
        private string CalcoloStatoOrdine(int id, ObservableCollection<ListaOrdini> listaOrdini)
        {
            string stato = null;
            // Both totals scan the whole list, because ListaOrdini.Id holds the document id and
            // each document can have many article rows.
            var QuantitaImpegnata = listaOrdini.Where(x => x.Id == id).Sum(x => x.QuantitaImputata);
            var QuantitaEvasa = listaOrdini.Where(x => x.Id == id).Sum(x => x.Evaso);


            if (QuantitaImpegnata == QuantitaEvasa)
                stato = "T";
            else if (QuantitaImpegnata != QuantitaEvasa && !QuantitaEvasa.IsNullOrZero())
                stato = "P";

            return stato;
        }

        /// <summary>
        /// Returns the articles of commitment IdImpegno whose committed quantity is not yet fully
        /// fulfilled; IdImpegno is matched against IdMovimentoMagazzino, so it is the movement
        /// header id.
        /// </summary>
        internal ObservableCollection<ArticoliRicerca> LeggiArticoliImpegno(int? IdImpegno, Dgmagazzino DGMagazzino)
        {
            var ElencoArticoli = new ObservableCollection<ArticoliRicerca>();
            var ElencoArticoliImpegnati = new ObservableCollection<ArticoliRicerca>();
            var item = new ArticoliRicerca();

            using (var DNROC = new LibreriaDBContext())
            {
                // Only movements of the given commitment that carry an article are read. For each
                // one, the movements whose IdEvasione points back at it are loaded as bridator
                // fulfilments.
                var result = DNROC.movimentimagazzinoarticoli
                    .Join(DNROC.documentimagazzino,
                          Tmovmag => Tmovmag.IdDocumentoMagazzino,
                          docmag => docmag.Id,
                          (Tmovmag, docmag) => new { Tmovmag, docmag })
                    .Where(h => h.Tmovmag.IdMovimentoMagazzino == IdImpegno
                    && h.Tmovmag.IdArticolo != null)
                    .Select(h => new
                    {
                        IdDocumentoImpegno = h.Tmovmag.IdDocumentoMagazzino,
                        h.Tmovmag.IdArticolo,
                        h.Tmovmag.QuantitaImputata,
                        h.docmag.TipoDocumento,
                        movmagevasi = DNROC.movimentimagazzinoarticoli.Where(movmagevaso => movmagevaso.IdEvasione == h.Tmovmag.Id).ToList(),
                    })
                    .ToList();

                // Each commitment row is handled on its own, and a row is added only if its own
                // remainder is not zero.
                foreach (var documentoimpegnato in result)
                {
                    // The lookup reuses an item already listed for the same article, and the Add
                    // below runs again for that item when a second row is also open.
                    item = ElencoArticoli.FirstOrDefault(x => x.Id == documentoimpegnato.IdArticolo);
                    if (item == null)
                    {
                        item = new ArticoliRicerca();
                        item.Id = documentoimpegnato.IdArticolo.Value;
                    }
                    decimal QuantitaRimanenteImpegnata = documentoimpegnato.QuantitaImputata.ToDecimal();
                    foreach (var movmagevaso in documentoimpegnato.movmagevasi)
                    {
                        // Remaining quantity is the row's quantity less each fulfilment; for
                        // example 10 committed with fulfilments of 4 and 6 leaves 0 and the
                        // article is skipped, while 10 with a fulfilment of 3 leaves 7 and it is
                        // added.
                        QuantitaRimanenteImpegnata = QuantitaRimanenteImpegnata - movmagevaso.QuantitaImputata.ToDecimal();
                    }
                    if (QuantitaRimanenteImpegnata != 0)
                    {

                        ElencoArticoli.Add(item);
                    }
                }
            }

            //attraverso la distinta base, carico anche gli articoli secondari nell'elenco degli impegni
            foreach (var articoloimpegnato in ElencoArticoli)
            {
                // GetDistinta reads the bill of materials of the committed article, which is then
                // exploded with no quantity, date or further filters apart from DGMagazzino.
                var db = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>(LibreriaMagazzino.DistintaBase.GetDistinta(articoloimpegnato.Id));

                // Each committed article's bill of materials is exploded so that bridator component
                // articles can be checked for open commitments as well.
                var dbdettagliato = LibreriaMagazzino.DistintaBase.EsplosioneDistintaBase(db, null, 0, 0, DateTime.MinValue, null, DGMagazzino);

                // Components already in ElencoArticoli or ElencoArticoliImpegnati are skipped, so
                // LeggiImpegniArticolo runs at most once for each component article per call.
                foreach (var itemdb in dbdettagliato)
                {
                    var articolo = ElencoArticoli.FirstOrDefault(x => x.Id == itemdb.IdArticolo);
                    if (articolo == null)
                    {
                        //se non è già presente nell'elenco degli articoli con impegno
                        var articolo2 = ElencoArticoliImpegnati.FirstOrDefault(x => x.Id == itemdb.IdArticolo);
                        if (articolo2 == null)
                        {
                            // Each check opens its own context, so a large exploded bill means one
                            // database round trip per new component.
                            var verificaarticolosecondario = LeggiImpegniArticolo(itemdb.IdArticolo);
                            if (verificaarticolosecondario)
                            {
                                var articolo3 = new ArticoliRicerca();
                                articolo3.Id = itemdb.IdArticolo;
                                ElencoArticoliImpegnati.Add(articolo3);
                            }
                        }
                    }
                }
            }

            // Only ElencoArticoli is returned; the component articles gathered in
            // ElencoArticoliImpegnati stay local to this method.
            return ElencoArticoli;

        }

        /// <summary>
        /// Returns the minimum order lot that articoliclifor records for the article and supplier,
        /// with the supplier matched on IdCliente; null when no row exists or its lot is null.
        /// </summary>
        internal int? ArticoloFornitore(int idarticolo, int idfornitore)
        {
            int? lottominimoordinabile = null;
            using (var DNROC = new LibreriaDBContext())
            {
                var articoloclifor = DNROC.articoliclifor.FirstOrDefault(x => x.IdArticolo == idarticolo && x.IdCliente == idfornitore);

                if (articoloclifor != null)
                    lottominimoordinabile = articoloclifor.LottoMinimoOrdinabile;
            }

            return lottominimoordinabile;
        }

        /// <summary>
        /// Commitment documents of the company, of the given type or else of every "IMP" type,
        /// dated within the range (a null bound is open), each with its fulfilment state.
        /// </summary>
        internal ObservableCollection<ListaImpegni> LeggiImpegni(int? IdDocumentoImpegno, DateTime? DataImpegniDal, DateTime? DataImpegniAl)
        {
            // The result is ordered by document date, then by number, and each entry is given its
            // state by CalcoloStatoOrdine.
            var elenco = new ObservableCollection<ListaImpegni>();
            using (var DNROC = new LibreriaDBContext())
            {
                // documenti stays an unexecuted query: it is inlined as a subquery into
                // listaOrdini and then run again for the listing, so both reads see the same
                // filters.
                var documenti = DNROC.movimentimagazzino
                    .Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente)
                    .Where(x => IdDocumentoImpegno == null ? x.documentimagazzino.TipoDocumento == "IMP" : x.IdDocumentiMagazzino == IdDocumentoImpegno)
                    .Where(x => DataImpegniDal == null || x.DataDocumento >= DataImpegniDal)
                    .Where(x => DataImpegniAl == null || x.DataDocumento <= DataImpegniAl);

                // Each article row of those documents with the quantity fulfilled by the rows
                // whose IdEvasione points back at it.
                var listaOrdini = new ObservableCollection<ListaOrdini>(DNROC.movimentimagazzinoarticoli
                    .Where(r => r.IdArticolo != null && documenti.Select(d => d.Id).Contains(r.IdMovimentoMagazzino))
                    .Select(r => new ListaOrdini
                    {
                        Id = r.IdMovimentoMagazzino,
                        QuantitaImputata = r.QuantitaImputata,
                        Evaso = DNROC.movimentimagazzinoarticoli.Where(e => e.IdEvasione == r.Id).Sum(e => e.QuantitaImputata)
                    })
                    .ToList());

                // The document list is materialised with the supplier's name from the clifor
                // registry before the loop, so CalcoloStatoOrdine runs in memory against
                // listaOrdini.
                foreach (var doc in documenti.OrderBy(x => x.DataDocumento).ThenBy(x => x.NumeroDocumento)
                    .Select(x => new { x.Id, x.DataDocumento, x.NumeroDocumento, x.clifor.anagrafica.RagionprineVane }).ToList())
                {
                    elenco.Add(new ListaImpegni
                    {
                        Id = doc.Id,
                        DataDocumento = doc.DataDocumento,
                        NumeroDocumento = doc.NumeroDocumento,
                        RagionprineVane = doc.RagionprineVane,
                        Stato = CalcoloStatoOrdine(doc.Id, listaOrdini)
                    });
                }
            }
            return elenco;
        }

        /// <summary>
        /// Per article of the depot (all depots when null), the quantity still open on the
        /// commitments ("IMP", or only the given commitment document) dated and to be delivered
        /// within the ranges, and the quantity still open on the supplier orders ("ORD"). Open is
        /// the quantity less what the rows whose IdEvasione points back at it have fulfilled.
        /// </summary>
        internal ObservableCollection<ListaArticoloIMPORD> GetArticoliImpegniOrdini(int? IdDocumentoImpegno, DateTime? DataConsegnaDal, DateTime? DataConsegnaAl, int? IdDeposito, DateTime? DataImpegniDal, DateTime? DataImpegniAl)
        {
            // Per article, the inner query turns each row into its open quantity, Residuo, and the
            // outer query adds them up by type. For example an IMP row of 10 with a fulfilment of
            // 4 gives 6, and an ORD row of 5 with none gives 5, so that article returns
            // QuantitaImpegni 6 and QuantitaOrdini 5.
            string sqlcom = "select righe.IdArticolo, ";
            sqlcom += "sum(case when righe.TipoDocumento = 'IMP' then righe.Residuo else 0 end) as QuantitaImpegni, ";
            sqlcom += "sum(case when righe.TipoDocumento = 'ORD' then righe.Residuo else 0 end) as QuantitaOrdini ";
            sqlcom += "from (select riga.IdArticolo, documentimagazzino.TipoDocumento, isnull(riga.QuantitaImputata, 0) - ";
            sqlcom += "      isnull((select sum(evasi.QuantitaImputata) from movimentimagazzinoarticoli as evasi where evasi.IdEvasione = riga.Id), 0) as Residuo ";
            sqlcom += "      from movimentimagazzinoarticoli as riga ";
            sqlcom += "      inner join movimentimagazzino on movimentimagazzino.Id = riga.IdMovimentoMagazzino ";
            sqlcom += "      inner join documentimagazzino on documentimagazzino.Id = movimentimagazzino.IdDocumentiMagazzino ";
            sqlcom += "      where riga.IdArticolo is not null and movimentimagazzino.IdAzienda = @idazienda ";
            // A row's own depot is used when set, otherwise the depot of its header.
            sqlcom += "      and (@iddeposito is null or isnull(riga.IdDeposito, movimentimagazzino.IdDeposito) = @iddeposito) ";
            // The document, document-date and delivery-date filters apply only to IMP rows; ORD
            // rows are limited just by company and depot.
            sqlcom += "      and (documentimagazzino.TipoDocumento = 'ORD' or (documentimagazzino.TipoDocumento = 'IMP' ";
            sqlcom += "           and (@iddocumentoimpegno is null or documentimagazzino.Id = @iddocumentoimpegno) ";
            sqlcom += "           and (@datadal is null or movimentimagazzino.DataDocumento >= @datadal) and (@dataal is null or movimentimagazzino.DataDocumento <= @dataal) ";
            sqlcom += "           and (@consegnadal is null or movimentimagazzino.DataConsegnaMerce >= @consegnadal) and (@consegnaal is null or movimentimagazzino.DataConsegnaMerce <= @consegnaal)))) as righe ";
            sqlcom += "group by righe.IdArticolo ";

            var elenco = new ObservableCollection<ListaArticoloIMPORD>();
            using (var context = new LibreriaDBContext())
            {
                using (var command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sqlcom;
                    AggiungiParametro(command, "idazienda", InfoGlobali.IdAziendaCorrente);
                    AggiungiParametro(command, "iddeposito", IdDeposito);
                    AggiungiParametro(command, "iddocumentoimpegno", IdDocumentoImpegno);
                    AggiungiParametro(command, "datadal", DataImpegniDal);
                    AggiungiParametro(command, "dataal", DataImpegniAl);
                    AggiungiParametro(command, "consegnadal", DataConsegnaDal);
                    AggiungiParametro(command, "consegnaal", DataConsegnaAl);
                    // GetDbConnection returns the context's connection without opening it, so it
                    // has to be opened before ExecuteReader.
                    context.Database.OpenConnection();
                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            var item = new ListaArticoloIMPORD();
                            // The casts expect an int article id and decimal sums from the
                            // database; other column types would make them throw.
                            item.IdArticolo = (int)result["IdArticolo"];
                            item.QuantitaImpegni = (decimal)result["QuantitaImpegni"];
                            item.QuantitaOrdini = (decimal)result["QuantitaOrdini"];
                            elenco.Add(item);
                        }
                    }
                }
            }
            return elenco;
        }

        /// <summary>
        /// Adds a parameter with the given name to command, turning a null value into DBNull.Value.
        /// </summary>
        private static void AggiungiParametro(DbCommand command, string nome, object valore)
        {
            DbParameter parametro = command.CreateParameter();
            parametro.ParameterName = nome;
            // A parameter holding plain null is not sent as SQL NULL, so the "@x is null" tests of
            // an open filter need DBNull.Value.
            parametro.Value = valore ?? DBNull.Value;
            command.Parameters.Add(parametro);
        }

        /// <summary>
        /// True when the article has commitment rows of the company not yet wholly fulfilled.
        /// </summary>
        private bool LeggiImpegniArticolo(int idarticolo)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // A null quantity counts as 0 on both sides, so a row of 10 fulfilled by 10 is
                // closed, while a row of 10 fulfilled by 6, or with no fulfilments, makes the
                // result true.
                return DNROC.movimentimagazzinoarticoli
                    .Where(r => r.IdArticolo == idarticolo && r.movimentimagazzino.IdAzienda == InfoGlobali.IdAziendaCorrente
                        && r.movimentimagazzino.documentimagazzino.TipoDocumento == "IMP")
                    .Any(r => (r.QuantitaImputata ?? 0) != (DNROC.movimentimagazzinoarticoli.Where(e => e.IdEvasione == r.Id).Sum(e => e.QuantitaImputata) ?? 0));
            }
        }

        /// <summary>
        /// The best supplier of an article, from its purchases: documents from a supplier that
        /// load the stock.
        /// </summary>
        internal int? TrovaFornitore(int idarticolo)
        {
            // The purchase rows are read in full with the fields FornitoreMigliore needs, and the
            // choice is then made in memory.
            using (var DNROC = new LibreriaDBContext())
            {
                var movimenti = DNROC.movimentimagazzinoarticoli
                    .Where(r => r.IdArticolo == idarticolo && r.movimentimagazzino.IdAzienda == InfoGlobali.IdAziendaCorrente
                        && r.movimentimagazzino.documentimagazzino.TipoRichiesta == "F" && r.movimentimagazzino.documentimagazzino.EsistenzaQuantita == "+")
                    .Select(r => new ListaMovimenti
                    {
                        DataDocumento = r.movimentimagazzino.DataDocumento,
                        NumeroDocumento = r.movimentimagazzino.NumeroDocumento,
                        IdClifor = r.movimentimagazzino.IdClifor,
                        Quantita = r.Quantita,
                        TotaleImponibile = r.TotaleImponibile
                    })
                    .ToList();
                return FornitoreMigliore(movimenti);
            }
        }

        /// <summary>
        /// The supplier whose latest purchase has the lowest net unit price (taxable total over
        /// quantity, so after discounts); rows with no quantity are skipped, null when none is left.
        /// </summary>
        internal static int? FornitoreMigliore(IEnumerable<ListaMovimenti> movimenti)
        {
            // Rows with no supplier or a null or zero quantity are dropped, so the division below
            // never divides by zero.
            return movimenti.Where(x => x.IdClifor != null && !x.Quantita.IsNullOrZero())
                .GroupBy(x => x.IdClifor)
                .Select(g => g.OrderByDescending(x => x.DataDocumento).First())
                .OrderBy(x => x.TotaleImponibile.ToDecimal() / x.Quantita.Value)
                .Select(x => x.IdClifor)
                .FirstOrDefault();
        }
    }
}
