/*
 * Reads the data of the price comparison: saved registry selections regrouped as headers with the
 * ids of their records, the current company's purchase lines in a period, and the distinct
 * articles of one document. The two query methods each open their own LibreriaDBContext and run
 * ToList inside it, so the collections they return stay usable after the context is disposed. Both
 * filter on InfoGlobali.IdAziendaCorrente, which has to hold the company before they are called.
 */
using Confrontoprezzi.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Confrontoprezzi.DataAccess
{
    public class ConfrontoprezziProvider
    {
        /// <summary>
        /// Holds no state: each method builds its own provider or context, so one instance can
        /// serve any number of calls.
        /// </summary>
        public ConfrontoprezziProvider()
        {
        }

        /// <summary>
        /// The saved selections of registry records: each selection row (IdSelezioniAnagrafiche 0)
        /// with the ids of its records as details.
        /// </summary>
        public ObservableCollection<SelezioniAnagrafiche> CaricaSelezioniFornitori()
        {
            // ListaSelezionaAnagrafiche returns headers and details in one flat list;
            // IdSelezioniAnagrafiche 0 marks a header, and any other value is the Id of the header
            // a detail belongs to.
            ObservableCollection<SelezioniAnagrafiche> righe = new SelezioniAnagraficheProvider().ListaSelezionaAnagrafiche();
            ObservableCollection<SelezioniAnagrafiche> elenco = new ObservableCollection<SelezioniAnagrafiche>();

            // Headers are gathered in a first pass so the second pass finds every parent whatever
            // the row order; each header gets a new detail list, replacing any it already carried.
            foreach (var record in righe.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                record.SelezioniAnagraficheDettaglio = new ObservableCollection<SelezioniAnagraficheDettaglio>();
                elenco.Add(record);
            }
            // Detail rows without an IdAnagrafica have no record to add and are skipped, which
            // also keeps the Value call below from throwing.
            foreach (var record in righe.Where(z => z.IdSelezioniAnagrafiche != 0 && z.IdAnagrafica != null))
            {
                // A detail that points at a header not in the list, say IdSelezioniAnagrafiche 7
                // with no header of Id 7, finds null and is dropped by the null-conditional call;
                // the same record listed twice is added twice.
                var selezione = elenco.FirstOrDefault(z => z.Id == record.IdSelezioniAnagrafiche);
                selezione?.SelezioniAnagraficheDettaglio.Add(new SelezioniAnagraficheDettaglio { Id = record.IdAnagrafica.Value });
            }
            return elenco;
        }

        /// <summary>
        /// The purchase lines of the current company in the period (both ends included): article
        /// rows of supplier documents that load the stock, with a quantity (the average cost is
        /// divided by it), by document date and number.
        /// </summary>
        internal ObservableCollection<ListaMovimenti> GetMovimenti(DateTime StampaDataInizio, DateTime StampaDataFine, int? StampaIdArticolo)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Everything up to ToList is translated into one database query. A null
                // StampaIdArticolo keeps every article, and a value keeps that article only.
                var movimenti = dbcontext.movimentimagazzinoarticoli
                    .Where(movmag => movmag.movimentimagazzino.IdAzienda == InfoGlobali.IdAziendaCorrente)
                    .Where(movmag => movmag.movimentimagazzino.DataDocumento >= StampaDataInizio && movmag.movimentimagazzino.DataDocumento <= StampaDataFine)
                    .Where(movmag => movmag.movimentimagazzino.documentimagazzino.TipoRichiesta == "F" && movmag.movimentimagazzino.documentimagazzino.EsistenzaQuantita == "+")
                    .Where(movmag => movmag.IdArticolo != null && (StampaIdArticolo == null || movmag.IdArticolo == StampaIdArticolo))
                    .Where(movmag => movmag.Quantita != null && movmag.Quantita != 0)
                    .OrderBy(movmag => movmag.movimentimagazzino.DataDocumento).ThenBy(movmag => movmag.movimentimagazzino.NumeroDocumento).ThenBy(movmag => movmag.Rigo)
                    .Select(movmag => new ListaMovimenti
                    {
                        Id = movmag.Id,
                        IdMovimentoMagazzino = movmag.IdMovimentoMagazzino,
                        Sezionale = movmag.movimentimagazzino.Sezionale,
                        DataDocumento = movmag.movimentimagazzino.DataDocumento,
                        NumeroDocumento = movmag.movimentimagazzino.NumeroDocumento,
                        IdClifor = movmag.movimentimagazzino.IdClifor,
                        IdDeposito = movmag.IdDeposito,
                        IdDepositoCollegato = movmag.movimentimagazzino.IdDepositoCollegato,
                        RagionprineVane = movmag.movimentimagazzino.clifor.anagrafica.RagionprineVane,
                        IdDocumentoMagazzino = movmag.movimentimagazzino.IdDocumentiMagazzino ?? 0,
                        DocumentoMagazzino = movmag.movimentimagazzino.documentimagazzino.Descrizione,
                        TipoDocumento = movmag.movimentimagazzino.documentimagazzino.TipoDocumento,
                        Rigo = movmag.Rigo,
                        TipoRigo = movmag.TipoRigo,
                        IdArticolo = movmag.IdArticolo,
                        CodiceArticolo = movmag.articoli.Codice,
                        Descrizione = movmag.articoli.Descrizione,
                        IdUnitaMisura = movmag.IdUnitaMisura,
                        PrezzoUnitario = movmag.PrezzoUnitario,
                        Sconto01 = movmag.Sconto01,
                        Sconto02 = movmag.Sconto02,
                        Sconto03 = movmag.Sconto03,
                        ScontoImporto = movmag.ScontoImporto,
                        Quantita = movmag.Quantita,
                        TotaleImponibile = movmag.TotaleImponibile
                    }).ToList();
                // ToList above has already run the query while the context is open; the collection
                // wraps that list in the same order.
                return new ObservableCollection<ListaMovimenti>(movimenti);
            }
        }

        /// <summary>
        /// The articles on the lines of one document of the current company, found by its type,
        /// date and number.
        /// </summary>
        internal ObservableCollection<ArticoliRicerca> GetArticoloDocumento(int IdDocumentoMagazzino, DateTime? DataDocumento, string NumeroDocumento)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // DataDocumento must have a value, because Value on a null date throws. The stored
                // document date is compared for equality with the date part of the argument.
                var articoli = dbcontext.movimentimagazzinoarticoli
                    .Where(movmag => movmag.movimentimagazzino.IdAzienda == InfoGlobali.IdAziendaCorrente)
                    .Where(movmag => movmag.movimentimagazzino.IdDocumentiMagazzino == IdDocumentoMagazzino)
                    .Where(movmag => movmag.movimentimagazzino.DataDocumento == DataDocumento.Value.Date && movmag.movimentimagazzino.NumeroDocumento == NumeroDocumento)
                    .Where(movmag => movmag.IdArticolo != null)
                    .Select(movmag => movmag.IdArticolo.Value).Distinct().ToList();
                // Distinct lists each article once even when it appears on several lines; only Id
                // is filled in each ArticoliRicerca.
                return new ObservableCollection<ArticoliRicerca>(articoli.Select(id => new ArticoliRicerca { Id = id }));
            }
        }
    }
}
