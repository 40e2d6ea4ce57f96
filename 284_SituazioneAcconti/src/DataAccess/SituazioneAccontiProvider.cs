/*
 * Reads deposit data for the deposit-situation reports and returns it as new model objects,
 * opening a fresh LibreriaDBContext in each call. GetDatiStampa and CaricaAccontiAScalare both
 * start from Acconti, which loads each deposit together with its till document, payments, booking,
 * event and the document lines that used it. Both then pass each deposit to Riga to build a
 * DatoStampa row. Part of the filtering runs in the database query and part runs in memory on the
 * loaded uses. GetDatiVoucher reports cancellation vouchers by booking, and AggiornaImportoAcconto
 * is the one method that writes, changing a deposit's amount.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using SituazioneAcconti.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace SituazioneAcconti.DataAccess
{
    /// <summary>
    /// Reads the deposits (cassaacconti), the till documents that took them and the lines of other
    /// documents that used them (cassadettaglio.IdCassaAcconti), and the cancellation vouchers of the
    /// bookings.
    /// </summary>
    public class SituazioneAccontiProvider
    {
        /// <summary>
        /// Copies every strutturericettive row into a new model object through
        /// GestioneDB.CopiaProprieta, so the returned items are not the context's tracked entities.
        /// </summary>
        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            var result = new ObservableCollection<Model.Strutturericettive>();
            using (var dc = new LibreriaDBContext())
            {
                foreach (var item in dc.strutturericettive)
                {
                    var struttura = new Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(item, struttura);
                    result.Add(struttura);
                }
            }
            return result;
        }

        /// <summary>
        /// The holders of the documents that took a deposit, by name.
        /// </summary>
        internal ObservableCollection<Intestatario> GetIntestatari()
        {
            using (var dc = new LibreriaDBContext())
            {
                // Keeps only documents that have a holder and projects to Id and name before
                // Distinct, so a holder who took many deposits comes back once.
                var lista = dc.cassaacconti.Where(x => x.cassa.IdAnagraficaIntestatario != null)
                    .Select(x => new { x.cassa.anagrafica.Id, x.cassa.anagrafica.RagionprineVane }).Distinct().ToList();
                // Sorting by name runs in memory on the distinct list that was already fetched.
                return new ObservableCollection<Intestatario>(lista.OrderBy(x => x.RagionprineVane).Select(x => new Intestatario { Id = x.Id, RagionprineVane = x.RagionprineVane }));
            }
        }

        /// <summary>
        /// Riga and the filters read every navigation listed here; a navigation that is not
        /// included is not loaded by the query, so removing an Include leaves the matching row
        /// fields empty.
        /// </summary>
        private static IQueryable<cassaacconti> Acconti(LibreriaDBContext dc)
        {
            return dc.cassaacconti.Include(x => x.cassa.anagrafica).Include(x => x.cassa.cassaincassi).ThenInclude(x => x.tipiincassi)
                .Include(x => x.prenotazioni).Include(x => x.prenotazionidettaglio).Include(x => x.matrimonieventi)
                .Include(x => x.cassadettaglio).ThenInclude(x => x.cassa.anagrafica);
        }

        /// <summary>
        /// One row for each use of a deposit, or one row with no use. Causale AS is the deductible
        /// deposits (TipoCalcolo "S"), AP those on a booking, the others the document type (DC, EP,
        /// ID, CP). Deferred documents use no deposit; printing up to a date counts the uses up to it.
        /// </summary>
        internal ObservableCollection<DatoStampa> GetDatiStampa(DateTime? dalladata, DateTime? alladata, Intestatario intestatario, Tabelle causale, bool swescludiestinti, int? anno, int? prenotazione, bool swstampaalladata, bool swstampasoloeventi)
        {
            var result = new ObservableCollection<DatoStampa>();
            using (var dc = new LibreriaDBContext())
            {
                var query = Acconti(dc);
                // The date range, anno and holder filters combine with AND on the deposit's own
                // document, not on the documents that used it, so a year outside the range returns
                // nothing.
                if (dalladata.HasValue) query = query.Where(x => x.cassa.DataDocumento >= dalladata.Value);
                if (alladata.HasValue) query = query.Where(x => x.cassa.DataDocumento <= alladata.Value);
                if (anno.HasValue) query = query.Where(x => x.cassa.DataDocumento.Year == anno.Value);
                if (intestatario != null) query = query.Where(x => x.cassa.IdAnagraficaIntestatario == intestatario.Id);
                if (prenotazione.HasValue) query = query.Where(x => x.prenotazioni.Progressivo == prenotazione.Value);
                if (swstampasoloeventi) query = query.Where(x => x.IdEvento != null);
                // A null causale applies no type filter. AS keeps deductible deposits, AP keeps
                // booking deposits that are neither deductible nor on a CP document, and any other
                // code is compared with TipoDocumento.
                if (causale != null)
                {
                    switch (causale.Codice)
                    {
                        case "AS":
                            query = query.Where(x => x.cassa.TipoCalcolo == "S");
                            break;
                        case "AP":
                            // This excludes CP documents, so a CP deposit on a booking is listed
                            // under causale CP and not under AP.
                            query = query.Where(x => x.IdPrenotazione != null && x.cassa.TipoCalcolo != "S" && x.cassa.TipoDocumento != "CP");
                            break;
                        default:
                            query = query.Where(x => x.cassa.TipoDocumento == causale.Codice);
                            break;
                    }
                }

                // ToList runs the query here, and the uses filter and voucher check below then run
                // in memory on the loaded graph.
                foreach (var acconto in query.OrderBy(x => x.cassa.DataDocumento).ThenBy(x => x.cassa.NumeroDocumento).ToList())
                {
                    // The deposit of a booking cancelled with a voucher lives on in the voucher.
                    if (swescludiestinti && acconto.prenotazioni != null && acconto.prenotazioni.Stato == "CA" && !string.IsNullOrEmpty(acconto.prenotazioni.VoucherCancellazione))
                        continue;
                    // swDifferito counts as not deferred when it is null. With swstampaalladata
                    // set, uses dated after alladata are dropped, so a deposit used once before
                    // and once after that date gives a single row.
                    var utilizzi = acconto.cassadettaglio.Where(x => x.cassa.swDifferito != true && (!swstampaalladata || x.cassa.DataDocumento <= alladata)).ToList();
                    // A deposit with no remaining use still produces one row, with no use data and
                    // Utilizzo left at its default.
                    if (utilizzi.Count == 0) result.Add(Riga(acconto, null));
                    // Each use becomes its own row that repeats the deposit's data. For example, a
                    // deposit with three uses gives three rows that share the same TotaleAcconto.
                    foreach (var utilizzo in utilizzi.OrderBy(x => x.cassa.DataDocumento))
                        result.Add(Riga(acconto, utilizzo));
                }
            }
            return result;
        }

        /// <summary>
        /// Builds one report row: the deposit's fields always, and the using document's fields only
        /// when utilizzo is not null. GetDatiStampa and CaricaAccontiAScalare both call it.
        /// </summary>
        private static DatoStampa Riga(cassaacconti acconto, cassadettaglio utilizzo)
        {
            var dato = new DatoStampa();
            dato.IdAcconto = acconto.Id;
            dato.TotaleAcconto = acconto.Importo;
            dato.IdPrenotazione = acconto.IdPrenotazione;
            // The agency flag becomes "S" only when it is true; null and false both give an empty
            // string.
            dato.AccontoAgenzia = acconto.swAccontoAgenzia == true ? "S" : string.Empty;
            dato.DataAcconto = acconto.cassa.DataDocumento;
            dato.NumeroAcconto = acconto.cassa.NumeroDocumento;
            dato.TipoAcconto = acconto.cassa.TipoDocumento;
            dato.IdIntestatarioAcconto = acconto.cassa.IdAnagraficaIntestatario;
            dato.IntestatarioAcconto = acconto.cassa.anagrafica?.RagionprineVane;
            // Joins the descriptions of all payment types on the deposit's document, so payments
            // of types A and B give "A, B".
            dato.TipoPagamento = string.Join(", ", acconto.cassa.cassaincassi.Select(x => x.tipiincassi.Descrizione));
            dato.DescrizioneDettaglio = acconto.prenotazionidettaglio?.Descrizione;
            dato.ProgressivoPrenotazione = acconto.prenotazioni?.Progressivo;
            dato.DataEvento = acconto.matrimonieventi?.DataEvento;
            // What the deposit is for: its event, its booking, or the document's deductible deposit.
            if (acconto.matrimonieventi != null) dato.PrenotazioneScalareEvento = acconto.matrimonieventi.Descrizione;
            else if (acconto.prenotazioni != null) dato.PrenotazioneScalareEvento = acconto.prenotazioni.Progressivo.ToString();
            else if (acconto.cassa.TipoCalcolo == "S") dato.PrenotazioneScalareEvento = "A scalare";
            if (utilizzo != null)
            {
                // A null Valore is reported as 0.
                dato.Utilizzo = utilizzo.Valore ?? 0;
                dato.DataDocumento = utilizzo.cassa.DataDocumento;
                dato.NumeroDocumento = utilizzo.cassa.NumeroDocumento;
                dato.TipoDocumento = utilizzo.cassa.TipoDocumento;
                dato.IntestatarioDocumento = utilizzo.cassa.anagrafica?.RagionprineVane;
            }
            return dato;
        }

        /// <summary>
        /// The cancellation vouchers of the bookings, with the deposits they carry and the booking
        /// that used them (its Progressivo in UtilizzoVoucherCancellazione); without the used ones
        /// when swescludiestinti is set.
        /// </summary>
        internal ObservableCollection<DatoVoucher> GetDatiVoucher(bool swescludiestinti)
        {
            var result = new ObservableCollection<DatoVoucher>();
            using (var dc = new LibreriaDBContext())
            {
                // A voucher that is null or empty means the booking has none, so both cases are
                // excluded.
                var query = dc.prenotazioni.Include(x => x.cassaacconti).ThenInclude(x => x.cassa).Where(x => x.VoucherCancellazione != null && x.VoucherCancellazione != "");
                // A voucher counts as used when UtilizzoVoucherCancellazione holds the Progressivo
                // of the booking that used it.
                if (swescludiestinti) query = query.Where(x => x.UtilizzoVoucherCancellazione == null);
                foreach (var origine in query.OrderBy(x => x.Progressivo).ToList())
                {
                    var voucher = new DatoVoucher();
                    voucher.Voucher = origine.VoucherCancellazione;
                    voucher.ProgressivoOrigine = origine.Progressivo;
                    voucher.DescrizioneOrigine = origine.Descrizione;
                    // Adds up every deposit on the origin booking; a booking with no deposits
                    // gives 0 and an empty Documento.
                    voucher.Importo = origine.cassaacconti.Sum(x => x.Importo);
                    // Each deposit is shown as document type, number and "del" followed by the
                    // date in dd/MM/yyyy form, with entries separated by commas.
                    voucher.Documento = string.Join(", ", origine.cassaacconti.Select(x => x.cassa.TipoDocumento + " " + x.cassa.NumeroDocumento + " del " + x.cassa.DataDocumento.ToString("dd/MM/yyyy")));
                    // 0 marks a voucher that has not been used.
                    voucher.ProgressivoUtilizzo = origine.UtilizzoVoucherCancellazione ?? 0;
                    // Runs a separate query for each used voucher on the same context; if no
                    // booking has that Progressivo, the description and dates stay unset.
                    var utilizzo = origine.UtilizzoVoucherCancellazione == null ? null : dc.prenotazioni.FirstOrDefault(x => x.Progressivo == origine.UtilizzoVoucherCancellazione);
                    if (utilizzo != null)
                    {
                        voucher.DescrizioneUtilizzo = utilizzo.Descrizione;
                        voucher.DataInizio = utilizzo.DataInizio;
                        voucher.DataFine = utilizzo.DataFine;
                    }
                    result.Add(voucher);
                }
            }
            return result;
        }

        /// <summary>
        /// The deductible deposits (TipoCalcolo "S"), one row each with all that used them: without a
        /// period those still open, with one the spent ones taken in it.
        /// </summary>
        internal ObservableCollection<DatoStampa> CaricaAccontiAScalare(DateTime? dalladata = null, DateTime? alladata = null)
        {
            var result = new ObservableCollection<DatoStampa>();
            // A period counts only when both dates are given; with just one of them, no date
            // filter applies and open deposits are returned.
            bool estinti = dalladata.HasValue && alladata.HasValue;
            using (var dc = new LibreriaDBContext())
            {
                var query = Acconti(dc).Where(x => x.cassa.TipoCalcolo == "S");
                if (estinti) query = query.Where(x => x.cassa.DataDocumento >= dalladata.Value && x.cassa.DataDocumento <= alladata.Value);
                foreach (var acconto in query.OrderBy(x => x.cassa.DataDocumento).ThenBy(x => x.cassa.NumeroDocumento).ToList())
                {
                    var dato = Riga(acconto, null);
                    // Replaces Riga's Utilizzo with the sum of all non-deferred uses; a null
                    // Valore adds 0. This must happen before Residuo is read on the next line.
                    dato.Utilizzo = acconto.cassadettaglio.Where(x => x.cassa.swDifferito != true).Sum(x => x.Valore ?? 0);
                    // Without a period, rows with a nonzero Residuo are kept; with a period, only
                    // rows with a zero Residuo are kept. For example, when estinti is false and
                    // Residuo is 0, the test is true == false, so the row is skipped.
                    if ((dato.Residuo == 0) == estinti) result.Add(dato);
                }
            }
            return result;
        }

        internal void AggiornaImportoAcconto(int idacconto, decimal importo)
        {
            using (var dc = new LibreriaDBContext())
            {
                var record = dc.cassaacconti.FirstOrDefault(x => x.Id == idacconto);
                // An unknown id changes nothing and raises no error.
                if (record == null) return;
                record.Importo = importo;
                GestioneDB.Salvadati(dc);
            }
        }
    }
}
