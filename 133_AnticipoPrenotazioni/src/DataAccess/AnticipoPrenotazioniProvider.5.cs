/*
 * Builds an agency report for one client at one property, keyed by month number and service. It
 * runs two passes, first over the requested period and then over the same period one year earlier.
 * Each pass queries bookings that overlap the period, filters out options and cancellations as the
 * flags ask, and loads each booking through PrenotazioniProvider. It replays guest entries through
 * a shared PrenotazioniVVM to get charges, then adds qualifying charges, net of commission if
 * asked, into one shared result list. The current pass fills the AC fields and the previous-year
 * pass fills the AP fields of the same rows.
 */
using System;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using Libreria;
using Prenotazioni.DataAccess;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using Controlli;
using Prenotazioni.VVModel;
using Prenotazioni.Model;

namespace AnticipoPrenotazioni.DataAccess
{
    using AnticipoPrenotazioni.Model;

    public partial class AnticipoPrenotazioniProvider
    {
        #region *** metodi ***
        /// <summary>
        /// Returns one StampaAgenzia row per month number and service id, with current-period
        /// totals in RicavoArrangiamentiAC and PresenzeAC and previous-year totals in
        /// RicavoArrangiamentiAP and PresenzeAP. cliforfiltro must not be null, because its Id is
        /// read in both queries. giornianticipo is not read here.
        /// </summary>
        internal ObservableCollection<StampaAgenzia> CaricaDatiAgenzia(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro, bool swescludiopzioni, DateTime datariferimento, int? giornianticipo, bool swescludicancellate, bool swscorporocommissioni)
        {
            // One provider serves both passes: it loads each booking, and it is handed to the view
            // model that replays guest entries.
            PrenotazioniProvider DAPRE = new PrenotazioniProvider();
            #region *** carico gli impegni ***
            // The same view model is reused across every booking of both passes. Its ItemCorrente
            // and ListaComponentiCalcolo are overwritten for each booking, so the bookings never
            // run concurrently.
            PrenotazioniVVM VVM = new PrenotazioniVVM(DAPRE);
            // Shared accumulator for both passes, so a month and service seen in either year ends
            // up as a single row.
            ObservableCollection<StampaAgenzia> Retlist = new ObservableCollection<StampaAgenzia>();
            using (var context = new Libreria.DataContext.LibreriaDBContext())
            {
                // Selects bookings whose stay overlaps the period, for the given property and
                // client, excluding states "CC" and "LA". Each booking is paired with its history
                // entry that has the highest Id, or null if it has none.
                var source = from Tpren in context.prenotazioni where Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataInizio <= datafine
                             && Tpren.DataFine >= datainizio && Tpren.IdClifor == cliforfiltro.Id && Tpren.Stato != "CC" && Tpren.Stato != "LA"
                             select new IdEsterno<prenotazioni, storicoprenotazioni>
                             { prenotazione = Tpren, storico = context.storicoprenotazioni.Where(z => z.IdPrentotazione == Tpren.Id).OrderByDescending(o => o.Id).FirstOrDefault() };
                // With the option flag set, a booking is kept only if it has no expiry date or its
                // expiry is already before today.
                if (swescludiopzioni) source = source.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);
                // "CA" bookings are either dropped outright or kept only when their cancellation
                // reason is not "ER" and their latest history change falls after the reference
                // date, so they were still live on that date.
                if (swescludicancellate) source = source.Where(x => x.prenotazione.Stato != "CA");
                else source = source.Where(x => x.prenotazione.Stato != "CA" || (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER") && x.storico != null && x.storico.DataModifica.Date > datariferimento));
                foreach (IdEsterno<prenotazioni, storicoprenotazioni> item in source)
                {
                    // Only bookings made on or before the reference date count. This check runs in
                    // memory on each row as the query is enumerated.
                    if (item.prenotazione.DataPrenotazione <= datariferimento)
                    {
                        Prenotazioni.Model.Prenotazioni modp = DAPRE.GetPrenotazioneById(item.prenotazione.Id);
                        if (modp != null)
                        {
                            // ItemCorrente is set before the EffettuaEntrataOspiti calls below,
                            // which run against this view model.
                            VVM.ItemCorrente = modp;
                            decimal percommissione = 0;
                            // The booking's own commission wins over the client's when it is
                            // non-zero. Otherwise the client's htlCommissione is used.
                            // percommissione stays 0 when the scorporo flag is off or no client is
                            // loaded.
                            if (swscorporocommissioni && modp.Clifor != null && (modp.Commissione != null || modp.Clifor.htlCommissione != null))
                            {
                                percommissione = modp.Clifor.htlCommissione.ToDecimal();
                                if (modp.Commissione.IsNullOrZero() == false) percommissione = modp.Commissione.ToDecimal();
                            }
                            // The charge replay runs only if at least one detail has rooms, room
                            // types or resources.
                            bool swcalcolatutto = false;
                            foreach (var itemd in modp.ListaDettaglio)
                            {
                                if (itemd.ListaCamere.Count() != 0) swcalcolatutto = true;
                                if (itemd.ListaTipologie.Count() != 0) swcalcolatutto = true;
                                if (itemd.ListaRisorse.Count() != 0) swcalcolatutto = true;
                            }
                            if (swcalcolatutto)
                            {
                                // The list is reset so charges from the previous booking are not
                                // counted again. The aggregation below reads only what accumulates
                                // here during this booking's replay.
                                VVM.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
                                ObservableCollection<Prenotazionirisorse> RisorseIncluse = new ObservableCollection<Prenotazionirisorse>();
                                foreach (Prenotazionidettaglio itemd in modp.ListaDettaglio)
                                {
                                    // The last counted night is the day before departure, clamped
                                    // to the period. For example, arrival on the 10th, departure
                                    // on the 15th and a period of the 1st to 12th give the 10th to
                                    // 12th, so numerogiorni is 3.
                                    DateTime datafinecalcolo = itemd.DataPartenza.AddDays(-1);
                                    DateTime datainiziocalcolo;
                                    datainiziocalcolo = itemd.DataArrivo;
                                    if (datainiziocalcolo < datainizio) datainiziocalcolo = datainizio;
                                    if (datafinecalcolo > datafine) datafinecalcolo = datafine;
                                    int numerogiorni = datafinecalcolo.Subtract(datainiziocalcolo).Days + 1;
                                    // Only rooms whose start date equals the detail's arrival date
                                    // are entered. The whole report period is passed, not the
                                    // clamped dates.
                                    foreach (var tr in itemd.ListaCamere.Where(x => x.DataInizio.HasValue && x.DataInizio == itemd.DataArrivo))
                                    {
                                        VVM.EffettuaEntrataOspiti(itemd, tr.NumeroOspiti, datainizio, datafine);
                                    }
                                    foreach (var tt in itemd.ListaTipologie)
                                    {
                                        if (tt.NumeroOspiti.IsNullOrZero() == false)
                                        {
                                            // Each unit of a room type is entered separately, with
                                            // the guests split by integer division. For example, 5
                                            // guests over Quantita 2 gives two calls of 2 guests
                                            // each.
                                            for (int z = 0; z < tt.Quantita; z++)
                                            {
                                                int numeroospiti = tt.NumeroOspiti.Value / tt.Quantita;
                                                VVM.EffettuaEntrataOspiti(itemd, numeroospiti, datainizio, datafine);
                                            }
                                        }
                                    }
                                }
                                // carico i dati
                                foreach (var item1 in VVM.ListaComponentiCalcolo)
                                {
                                    // A charge counts when bridator service is of type "A" or bridator
                                    // department is flagged for average stay revenue. Servizio and
                                    // Reparto must both be loaded, or the filter throws.
                                    foreach (Addebiti itemadd in item1.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio ==
                                    "A" || x.Reparto.swRicavoMedioSoggiorno == true))
                                    {
                                        // Rows are matched on the month number only, with no year.
                                        // In a period running from December to January, both
                                        // months keep separate rows, but the same month from
                                        // different years shares one row.
                                        StampaAgenzia pers = Retlist.FirstOrDefault(x => x.Mese == itemadd.DataErogazione.Month && x.IdArrangiamento == itemadd.IdServizi);
                                        if (pers == null)
                                        {
                                            pers = new StampaAgenzia();
                                            pers.Mese = itemadd.DataErogazione.Month;
                                            pers.DescrizioneMese = InfoGlobali.DescrizioneMese(pers.Mese);
                                            pers.IdArrangiamento = itemadd.IdServizi;
                                            pers.Arrangiamento = itemadd.Servizio.Codice;
                                            pers.DescrizioneArrangiamento = itemadd.Servizio.Descrizione;
                                            Retlist.Add(pers);
                                        }
                                        // Net line amount. For example, Valore 50, Sconto 5 and
                                        // Quantita 2 give 90. With a 15% commission, Arrotonda
                                        // gives 13.50 at 2 decimals, which leaves 76.50.
                                        decimal importo = (itemadd.Valore - itemadd.Sconto) * itemadd.Quantita;
                                        if (percommissione != 0)
                                        {
                                            decimal impcomm = FunzioniNumeriche.Arrotonda(importo * percommissione / 100, 2);
                                            importo -= impcomm;
                                        }
                                        pers.RicavoArrangiamentiAC += importo;
                                        // Each matching charge counts as one guest-night, whatever
                                        // bridator quantity.
                                        pers.PresenzeAC += 1;
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // The previous-year pass shifts the period and reference date back one year. AddYears
            // maps 29 February to 28 February.
            datainizio = datainizio.AddYears(-1);
            datafine = datafine.AddYears(-1);
            datariferimento = datariferimento.AddYears(-1);
            // A fresh context is opened for the second pass. The query, filters and replay repeat
            // the current-year logic with the shifted dates.
            using (var context = new Libreria.DataContext.LibreriaDBContext())
            {
                var source = from Tpren in context.prenotazioni where Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataInizio <= datafine
                             && Tpren.DataFine >= datainizio && Tpren.IdClifor == cliforfiltro.Id && Tpren.Stato != "CC" && Tpren.Stato != "LA"
                             select new IdEsterno<prenotazioni, storicoprenotazioni>
                             { prenotazione = Tpren, storico = context.storicoprenotazioni.Where(z => z.IdPrentotazione == Tpren.Id).OrderByDescending(o => o.Id).FirstOrDefault() };
                if (swescludiopzioni) source = source.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);
                // The cancellation cutoff here uses the shifted reference date, so it mirrors the
                // current-year rule one year earlier.
                if (swescludicancellate) source = source.Where(x => x.prenotazione.Stato != "CA");
                else source = source.Where(x => x.prenotazione.Stato != "CA" || (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER") && x.storico != null && x.storico.DataModifica.Date > datariferimento));
                foreach (IdEsterno<prenotazioni, storicoprenotazioni> item in source)
                {
                    // A previous-year booking counts only if it was made by the shifted reference
                    // date.
                    if (item.prenotazione.DataPrenotazione <= datariferimento)
                    {
                        Prenotazioni.Model.Prenotazioni modp = DAPRE.GetPrenotazioneById(item.prenotazione.Id);
                        if (modp != null)
                        {
                            // The view model still holds state from the last booking of the first
                            // pass, and it is overwritten here.
                            VVM.ItemCorrente = modp;
                            decimal percommissione = 0;
                            if (swscorporocommissioni && modp.Clifor != null && (modp.Commissione != null || modp.Clifor.htlCommissione != null))
                            {
                                percommissione = modp.Clifor.htlCommissione.ToDecimal();
                                if (modp.Commissione.IsNullOrZero() == false) percommissione = modp.Commissione.ToDecimal();
                            }
                            bool swcalcolatutto = false;
                            foreach (var itemd in modp.ListaDettaglio)
                            {
                                if (itemd.ListaCamere.Count() != 0) swcalcolatutto = true;
                                if (itemd.ListaTipologie.Count() != 0) swcalcolatutto = true;
                                if (itemd.ListaRisorse.Count() != 0) swcalcolatutto = true;
                            }
                            if (swcalcolatutto)
                            {
                                // This reset also clears charges left over from the first pass
                                // before this booking's replay.
                                VVM.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
                                ObservableCollection<Prenotazionirisorse> RisorseIncluse = new ObservableCollection<Prenotazionirisorse>();
                                foreach (Prenotazionidettaglio itemd in modp.ListaDettaglio)
                                {
                                    DateTime datafinecalcolo = itemd.DataPartenza.AddDays(-1);
                                    DateTime datainiziocalcolo;
                                    datainiziocalcolo = itemd.DataArrivo;
                                    if (datainiziocalcolo < datainizio) datainiziocalcolo = datainizio;
                                    if (datafinecalcolo > datafine) datafinecalcolo = datafine;
                                    int numerogiorni = datafinecalcolo.Subtract(datainiziocalcolo).Days + 1;
                                    foreach (var tr in itemd.ListaCamere.Where(x => x.DataInizio.HasValue && x.DataInizio == itemd.DataArrivo))
                                    {
                                        VVM.EffettuaEntrataOspiti(itemd, tr.NumeroOspiti, datainizio, datafine);
                                    }
                                    foreach (var tt in itemd.ListaTipologie)
                                    {
                                        if (tt.NumeroOspiti.IsNullOrZero() == false)
                                        {
                                            for (int z = 0; z < tt.Quantita; z++)
                                            {
                                                int numeroospiti = tt.NumeroOspiti.Value / tt.Quantita;
                                                VVM.EffettuaEntrataOspiti(itemd, numeroospiti, datainizio, datafine);
                                            }
                                        }
                                    }
                                }
                                // carico i dati
                                foreach (var item1 in VVM.ListaComponentiCalcolo)
                                {
                                    // Uses the same charge filter as the current-year pass, so
                                    // both columns count the same kinds of charges.
                                    foreach (Addebiti itemadd in item1.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio ==
                                    "A" || x.Reparto.swRicavoMedioSoggiorno == true))
                                    {
                                        // Looking up the row by month and service lets
                                        // previous-year figures land beside the current ones. A
                                        // month or service seen only last year gets a new row
                                        // whose AC fields are left at their defaults.
                                        StampaAgenzia pers = Retlist.FirstOrDefault(x => x.Mese == itemadd.DataErogazione.Month && x.IdArrangiamento == itemadd.IdServizi);
                                        if (pers == null)
                                        {
                                            pers = new StampaAgenzia();
                                            pers.Mese = itemadd.DataErogazione.Month;
                                            pers.DescrizioneMese = InfoGlobali.DescrizioneMese(pers.Mese);
                                            pers.IdArrangiamento = itemadd.IdServizi;
                                            pers.Arrangiamento = itemadd.Servizio.Codice;
                                            pers.DescrizioneArrangiamento = itemadd.Servizio.Descrizione;
                                            Retlist.Add(pers);
                                        }
                                        decimal importo = (itemadd.Valore - itemadd.Sconto) * itemadd.Quantita;
                                        if (percommissione != 0)
                                        {
                                            // Commission is taken off with the same 2-decimal
                                            // rounding as in the current-year pass, so both years
                                            // are comparable.
                                            decimal impcomm = FunzioniNumeriche.Arrotonda(importo * percommissione / 100, 2);
                                            importo -= impcomm;
                                        }
                                        // Only the AP fields change here, which leaves the AC
                                        // totals from the first pass intact.
                                        pers.RicavoArrangiamentiAP += importo;
                                        pers.PresenzeAP += 1;
                                    }
                                }
                            }
                        }
                    }
                }
            }
            #endregion
            // Rows appear in the order they were first created, current-year rows first, and they
            // are not sorted by month.
            return Retlist;
        }
        #endregion
    }
}
