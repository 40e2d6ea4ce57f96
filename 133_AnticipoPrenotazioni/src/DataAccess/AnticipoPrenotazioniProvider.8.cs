/*
 * Builds a day-by-day comparison of booked room-nights, guests and revenue for one property, set
 * against the same days one year earlier. The method makes two passes over the bookings that
 * overlap the requested period: the first uses the given dates, the second uses the dates moved
 * back one year. Each pass reloads every matching booking through PrenotazioniProvider and runs it
 * through one shared PrenotazioniVVM. Both passes add into one collection of StampaAnalisi rows
 * keyed by channel, customer and date. Previous-year figures land on the matching current-year
 * date, and the differences and percentages are worked out once both passes are done.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace AnticipoPrenotazioni.DataAccess
{
    using AnticipoPrenotazioni.Model;

    public partial class AnticipoPrenotazioniProvider
    {
        /// <summary>
        /// Returns one StampaAnalisi per (IdCanale, IdSoggetto, Data) with CamereAC, PresenzeAC and
        /// ProdottoAC taken from bookings overlapping datainizio..datafine. The AP counterparts
        /// come from the same filters applied one year earlier. The Differenza and
        /// PercentualeDifferenza fields are derived from each AC/AP pair. Rows are created only for
        /// dates that receive at least one room, guest or revenue posting. A date with no activity
        /// in either year gets no row. The lookup labels come from the listaclifor and listacanali
        /// members, which must hold every customer and channel id that a counted booking refers to.
        /// </summary>
        internal ObservableCollection<StampaAnalisi> CaricaDatiAnalisiGiornaliera(int idstruttura,
            DateTime datainizio,
            DateTime datafine,
            Clifor cliforfiltro,
            Canali canalefiltro,
            Canali mercatofiltro,
            bool swescludiopzioni,
            DateTime datariferimento,
            int? giornianticipo,
            string tipostampa,
            bool swsolosoggiorno,
            bool swescludicancellate,
            bool swscorporocommissioni,
            bool swscorporoquote)
        {
            // afk reloads each booking in full through GetPrenotazioneById and is also passed to
            // the PrenotazioniVVM. One instance serves both passes.
            PrenotazioniProvider afk = new PrenotazioniProvider();
            // r is reused for every booking in both passes. ItemCorrente and
            // ListaComponentiCalcolo are overwritten for each booking, so its calls must finish
            // for one booking before the next booking is assigned.
            PrenotazioniVVM r = new PrenotazioniVVM(afk);

            // s is the working set shared by both passes. The first pass writes only the AC
            // fields, the second only the AP fields, and a row created by either pass is found and
            // reused by the other when the key matches.
            ObservableCollection<StampaAnalisi> s = new ObservableCollection<StampaAnalisi>();

            // Each year's pass uses bridator own context, disposed once bridator query has been enumerated.
            using (LibreriaDBContext todel = new LibreriaDBContext())
            {
                // Keeps bookings whose stay overlaps the period: started on or before datafine and
                // ended on or after datainizio. For a period of 1–31 March, a stay of 28 Feb–2 Mar
                // matches and a stay of 1–27 Feb does not. States "CC" and "LA" are always left
                // out. storico is the history row with the highest Id for the booking, or null
                // when it has none.
                var iquery = from Tpren in todel.prenotazioni
                             where Tpren.IdStrutturaRicettiva == idstruttura
                             && Tpren.DataInizio <= datafine
                             && Tpren.DataFine >= datainizio
                             && Tpren.Stato != "CC"
                             && Tpren.Stato != "LA"
                             select new
                             {
                                 prenotazione = Tpren,
                                 storico = todel.storicoprenotazioni.OrderByDescending(o => o.Id).Where(z => z.IdPrentotazione == Tpren.Id).FirstOrDefault()
                             };
                // With swescludiopzioni, only bookings with no DataScadenza, or one already before
                // today, are kept. A booking expiring today or later is dropped.
                if (swescludiopzioni)
                    iquery = iquery.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);
                // The customer filter applies whenever an object is given, even one with Id 0. The
                // channel and market filters below treat Id 0 as no filter.
                if (cliforfiltro != null)
                    iquery = iquery.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                if (canalefiltro != null && canalefiltro.Id != 0)
                    iquery = iquery.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                if (mercatofiltro != null && mercatofiltro.Id != 0)
                    iquery = iquery.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                // A "CA" booking is kept only when exclusion is off, its TipoMotivoCancellazione
                // is not "ER", it has history, and its newest history row was changed on a date
                // after datariferimento. So a booking cancelled after the reference date still
                // counts as it stood on that date.
                if (swescludicancellate)
                    iquery = iquery.Where(x => x.prenotazione.Stato != "CA");
                else
                    iquery = iquery.Where(x => x.prenotazione.Stato != "CA"
                    || (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER") && x.storico != null && x.storico.DataModifica.Date > datariferimento));
                // Enumerating here runs the query against this context. The booking-date test
                // below is applied in memory to each returned row.
                foreach (var ditem in iquery)
                {
                    // Only bookings entered on or before datariferimento are counted, which
                    // together with the cancellation rule gives the position as of that date.
                    if (ditem.prenotazione.DataPrenotazione <= datariferimento)
                    {
                        // The full booking, with its details, room rows, types and charges, is
                        // loaded again through the provider. When nothing comes back the row is
                        // skipped.
                        Prenotazioni.Model.Prenotazioni itemcalcolo = afk.GetPrenotazioneById(ditem.prenotazione.Id);
                        if (itemcalcolo != null)
                        {
                            // ItemCorrente must be set before any other call on r for this
                            // booking, because the entry and forfait calls below run against it.
                            r.ItemCorrente = itemcalcolo;

                            // per is the commission percentage removed from posted revenue, and it
                            // stays 0 unless swscorporocommissioni is set and the booking has a
                            // Clifor. The customer's htlCommissione is the default, and a non-zero
                            // Commissione on the booking replaces it.
                            decimal per = 0;
                            if (swscorporocommissioni && itemcalcolo.Clifor != null && (itemcalcolo.Commissione != null || itemcalcolo.Clifor.htlCommissione != null))
                            {
                                per = itemcalcolo.Clifor.htlCommissione.ToDecimal();
                                if (!itemcalcolo.Commissione.IsNullOrZero())
                                    per = itemcalcolo.Commissione.ToDecimal();
                            }

                            // A booking counts only if at least one detail has a room, type or
                            // resource row. Bookings without any of these add nothing.
                            bool swpren = false;
                            foreach (Prenotazionidettaglio idet in itemcalcolo.ListaDettaglio)
                            {
                                if (idet.ListaCamere.Count() != 0)
                                    swpren = true;
                                if (idet.ListaTipologie.Count() != 0)
                                    swpren = true;
                                if (idet.ListaRisorse.Count() != 0)
                                    swpren = true;
                            }

                            if (swpren)
                            {
                                // A missing channel or customer id becomes 0, so all such bookings
                                // share rows under key 0 and get no channel or customer labels.
                                int idcanale = 0;
                                if (itemcalcolo.IdCanale != null)
                                    idcanale = itemcalcolo.IdCanale.Value;
                                int idsoggetto = 0;
                                if (itemcalcolo.IdClifor != null)
                                    idsoggetto = itemcalcolo.IdClifor.Value;

                                // A new empty list is started for each booking, so the charge loop
                                // below sees only what this booking's entry and forfait calls add.
                                r.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();

                                foreach (Prenotazionidettaglio itemd in itemcalcolo.ListaDettaglio)
                                {
                                    // Despite their names, datapartenza is the first night (the
                                    // detail's arrival) and dataarrivo is the last night (the day
                                    // before departure), each clamped to the period. For example,
                                    // arrival 3 Mar and departure 6 Mar against a period starting
                                    // 4 Mar give nights 4 and 5 Mar. A detail that starts or ends
                                    // outside the period can leave the range empty, so the day
                                    // loops do not run.
                                    DateTime dataarrivo = itemd.DataPartenza.AddDays(-1);
                                    DateTime datapartenza = itemd.DataArrivo;

                                    if (datapartenza < datainizio)
                                        datapartenza = datainizio;
                                    if (dataarrivo > datafine)
                                        dataarrivo = datafine;

                                    // Only room rows with no DataInizio, or one equal to the
                                    // detail's arrival, are counted. Rows starting on a later date
                                    // are skipped, and each counted room adds to every night of
                                    // the detail's range.
                                    foreach (Prenotazionirisorse risad in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                                    {
                                        // Called once per counted room with that room's guests and
                                        // the period bounds. What it leaves in
                                        // r.ListaComponentiCalcolo is read only after every detail
                                        // of the booking has been handled.
                                        r.EffettuaEntrataOspiti(itemd, risad.NumeroOspiti, datainizio, datafine);

                                        for (DateTime giorno = datapartenza; giorno <= dataarrivo; giorno = giorno.AddDays(1))
                                        {
                                            // A linear search of s by the full key. The first
                                            // booking to reach a key creates the row and fixes its
                                            // labels, and later bookings only add to it.
                                            StampaAnalisi analisi = s.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.Data == giorno);
                                            if (analisi == null)
                                            {
                                                analisi = new StampaAnalisi()
                                                {
                                                    IdCanale = idcanale,
                                                    IdSoggetto = idsoggetto,
                                                    Data = giorno,
                                                };
                                                // Enumerable.First throws if listaclifor has no
                                                // entry with this id, so every customer id used by a
                                                // counted booking must be present there. The same
                                                // holds for listacanali below.
                                                if (!itemcalcolo.IdClifor.IsNullOrZero())
                                                {
                                                    analisi.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                                    analisi.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                                }

                                                if (!itemcalcolo.IdCanale.IsNullOrZero())
                                                    analisi.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;

                                                s.Add(analisi);
                                            }

                                            // Each room adds one room-night per night, plus bridator
                                            // guests.
                                            analisi.CamereAC += 1;
                                            analisi.PresenzeAC += risad.NumeroOspiti;
                                            // With swscorporoquote set, this night is also passed
                                            // to ScorporoQuoteAnalisiGiornaliera. The call
                                            // receives the detail's stay dates, charges and guest
                                            // count, the collection s, the row key, false for the
                                            // current year, and the row date.
                                            if (swscorporoquote)
                                                this.ScorporoQuoteAnalisiGiornaliera(giorno, giorno, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, s, risad.NumeroOspiti, false, idcanale, idsoggetto, giorno);
                                        }
                                    }

                                    foreach (Prenotazionitipologie itemt in itemd.ListaTipologie)
                                    {
                                        // Types without a guest count are skipped entirely. A
                                        // Quantita of 0 or less runs the loop zero times, so the
                                        // division below is never by zero.
                                        if (!itemt.NumeroOspiti.IsNullOrZero())
                                        {
                                            for (int i = 0; i < itemt.Quantita; i++)
                                            {
                                                // Integer division spreads guests evenly over the
                                                // units and drops any remainder. For example, 5
                                                // guests over 2 units gives 2 per unit, so 4
                                                // presences per night are counted, while room-nights
                                                // rise by 2.
                                                int numeroospitiper = itemt.NumeroOspiti.Value / itemt.Quantita;
                                                r.EffettuaEntrataOspiti(itemd, numeroospitiper, datainizio, datafine);

                                                for (DateTime giorno = datapartenza; giorno <= dataarrivo; giorno = giorno.AddDays(1))
                                                {
                                                    StampaAnalisi analisi = s.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.Data == giorno);
                                                    if (analisi == null)
                                                    {
                                                        analisi = new StampaAnalisi()
                                                        {
                                                            IdCanale = idcanale,
                                                            IdSoggetto = idsoggetto,
                                                            Data = giorno,
                                                        };
                                                        if (!itemcalcolo.IdClifor.IsNullOrZero())
                                                        {
                                                            analisi.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                                            analisi.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                                        }

                                                        if (!itemcalcolo.IdCanale.IsNullOrZero())
                                                            analisi.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;

                                                        s.Add(analisi);
                                                    }

                                                    analisi.CamereAC += 1;
                                                    analisi.PresenzeAC += numeroospitiper;
                                                    if (swscorporoquote)
                                                        this.ScorporoQuoteAnalisiGiornaliera(giorno, giorno, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, s, numeroospitiper, false, idcanale, idsoggetto, giorno);
                                                }
                                            }
                                        }

                                    }

                                    // Every charge of type "F" on the detail goes through
                                    // EffettuaForfait with the period bounds. This runs after the
                                    // entry calls for the same detail.
                                    foreach (Prenotazioniaddebiti ixa in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                    {
                                        r.EffettuaForfait(itemd, ixa, datainizio, datafine);
                                    }
                                }

                                // Walks every component r gathered for this booking and posts the
                                // qualifying charges as revenue. Room and guest counts were
                                // already posted above.
                                foreach (Prenotazionicomponenti iaddebito in r.ListaComponentiCalcolo)
                                {
                                    foreach (Addebiti ia in iaddebito.ListaAddebiti)
                                    {
                                        // Charges dated outside the period are ignored even when
                                        // the stay overlaps it. The bounds are compared directly,
                                        // so any time part on DataErogazione matters on the last
                                        // day.
                                        if (ia.DataErogazione >= datainizio && ia.DataErogazione <= datafine)
                                        {
                                            // With swsolosoggiorno off, every charge in the period
                                            // gets an amount worked out. With it on, only charges
                                            // whose service type is "A" or whose department has
                                            // swRicavoMedioSoggiorno set go on.
                                            if (!swsolosoggiorno || ia.Servizio.htlTipoServizio == "A" || ia.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
                                            {
                                                // The line amount is the value minus the discount,
                                                // multiplied by Quantita unless Quantita is 0, in
                                                // which case the single amount is kept. For example,
                                                // Valore 80, Sconto 10 and Quantita 2 give 140.
                                                decimal importo = ia.Valore - ia.Sconto;
                                                if (ia.Quantita != 0)
                                                    importo = importo * ia.Quantita;

                                                // Only service type "A", or a department flagged
                                                // swRicavoMedioSoggiorno, is posted to ProdottoAC.
                                                // This holds whatever swsolosoggiorno is.
                                                if (ia.Servizio.htlTipoServizio == "A" || ia.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
                                                {
                                                    // Revenue is keyed by the charge's own date rather
                                                    // than by a night of the stay. A charge can
                                                    // therefore create a row on a date that has no room
                                                    // or guest counts.
                                                    DateTime giorno = ia.DataErogazione;
                                                    StampaAnalisi analisi = s.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.Data == giorno);
                                                    if (analisi == null)
                                                    {
                                                        analisi = new StampaAnalisi()
                                                        {
                                                            IdCanale = idcanale,
                                                            IdSoggetto = idsoggetto,
                                                            Data = giorno,
                                                        };
                                                        if (!itemcalcolo.IdClifor.IsNullOrZero())
                                                        {
                                                            analisi.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                                            analisi.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                                        }

                                                        if (!itemcalcolo.IdCanale.IsNullOrZero())
                                                            analisi.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;

                                                        s.Add(analisi);
                                                    }

                                                    // The commission is taken off each charge and
                                                    // rounded to two decimals. For example, 170.00 at
                                                    // 15% gives 25.50, so 144.50 is posted.
                                                    if (per != 0)
                                                    {
                                                        decimal te = (importo * per) / 100;
                                                        te = te.Arrotonda(2);
                                                        importo = importo - te;
                                                    }

                                                    analisi.ProdottoAC += importo;
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }

            // The previous-year pass reuses these same variables moved back one year. The first
            // query has already been fully enumerated and its context disposed, which matters
            // because the query lambdas capture the variables rather than their values.
            // DateTime.AddYears turns 29 February into 28 February.
            datainizio = datainizio.AddYears(-1);
            datafine = datafine.AddYears(-1);
            datariferimento = datariferimento.AddYears(-1);

            // Repeats the first pass with the shifted bounds and filters, but writes CamereAP,
            // PresenzeAP and ProdottoAP. Each previous-year date is moved forward one year before
            // the lookup, so it meets the current-year row for the matching day.
            using (LibreriaDBContext todel = new LibreriaDBContext())
            {
                var iquery = from Tpren in todel.prenotazioni
                             where Tpren.IdStrutturaRicettiva == idstruttura
                             && Tpren.DataInizio <= datafine
                             && Tpren.DataFine >= datainizio
                             && Tpren.Stato != "CC"
                             && Tpren.Stato != "LA"
                             select new
                             {
                                 prenotazione = Tpren,
                                 storico = todel.storicoprenotazioni.OrderByDescending(o => o.Id).Where(z => z.IdPrentotazione == Tpren.Id).FirstOrDefault()
                             };
                if (swescludiopzioni)
                    iquery = iquery.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);
                if (cliforfiltro != null)
                    iquery = iquery.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                if (canalefiltro != null && canalefiltro.Id != 0)
                    iquery = iquery.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                if (mercatofiltro != null && mercatofiltro.Id != 0)
                    iquery = iquery.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                if (swescludicancellate)
                    iquery = iquery.Where(x => x.prenotazione.Stato != "CA");
                else
                    iquery = iquery.Where(x => x.prenotazione.Stato != "CA"
                    || (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER") && x.storico != null && x.storico.DataModifica.Date > datariferimento));
                foreach (var ditem in iquery)
                {
                    // datariferimento is now one year earlier, so this keeps bookings entered by
                    // the same point of the previous year. The cancellation test in the query uses
                    // the shifted value too.
                    if (ditem.prenotazione.DataPrenotazione <= datariferimento)
                    {
                        Prenotazioni.Model.Prenotazioni itemcalcolo = afk.GetPrenotazioneById(ditem.prenotazione.Id);
                        if (itemcalcolo != null)
                        {
                            r.ItemCorrente = itemcalcolo;

                            decimal per = 0;
                            if (swscorporocommissioni && itemcalcolo.Clifor != null && (itemcalcolo.Commissione != null || itemcalcolo.Clifor.htlCommissione != null))
                            {
                                per = itemcalcolo.Clifor.htlCommissione.ToDecimal();
                                if (!itemcalcolo.Commissione.IsNullOrZero())
                                    per = itemcalcolo.Commissione.ToDecimal();
                            }

                            bool swpren = false;
                            foreach (Prenotazionidettaglio idet in itemcalcolo.ListaDettaglio)
                            {
                                if (idet.ListaCamere.Count() != 0)
                                    swpren = true;
                                if (idet.ListaTipologie.Count() != 0)
                                    swpren = true;
                                if (idet.ListaRisorse.Count() != 0)
                                    swpren = true;
                            }

                            if (swpren)
                            {
                                int idcanale = 0;
                                if (itemcalcolo.IdCanale != null)
                                    idcanale = itemcalcolo.IdCanale.Value;
                                int idsoggetto = 0;
                                if (itemcalcolo.IdClifor != null)
                                    idsoggetto = itemcalcolo.IdClifor.Value;

                                r.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();

                                foreach (Prenotazionidettaglio itemd in itemcalcolo.ListaDettaglio)
                                {
                                    DateTime dataarrivo = itemd.DataPartenza.AddDays(-1);
                                    DateTime datapartenza = itemd.DataArrivo;

                                    if (datapartenza < datainizio)
                                        datapartenza = datainizio;
                                    if (dataarrivo > datafine)
                                        dataarrivo = datafine;

                                    foreach (Prenotazionirisorse risad in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                                    {
                                        r.EffettuaEntrataOspiti(itemd, risad.NumeroOspiti, datainizio, datafine);
                                        for (DateTime giorno = datapartenza; giorno <= dataarrivo; giorno = giorno.AddDays(1))
                                        {
                                            // giornoac is the current-year date the previous-year
                                            // night is reported under. A night on 29 February maps
                                            // to 28 February and merges with that row.
                                            DateTime giornoac = giorno.AddYears(1);
                                            StampaAnalisi analisi = s.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.Data == giornoac);
                                            if (analisi == null)
                                            {
                                                analisi = new StampaAnalisi()
                                                {
                                                    IdCanale = idcanale,
                                                    IdSoggetto = idsoggetto,
                                                    Data = giornoac,
                                                };
                                                if (!itemcalcolo.IdClifor.IsNullOrZero())
                                                {
                                                    analisi.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                                    analisi.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                                }

                                                if (!itemcalcolo.IdCanale.IsNullOrZero())
                                                    analisi.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;

                                                s.Add(analisi);
                                            }

                                            analisi.CamereAP += 1;
                                            analisi.PresenzeAP += risad.NumeroOspiti;
                                            // The same split as in the first pass, but flagged
                                            // true for the previous year. The dates passed are the
                                            // real previous-year night, while giornoac names the
                                            // row to use.
                                            if (swscorporoquote)
                                                this.ScorporoQuoteAnalisiGiornaliera(giorno, giorno, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, s, risad.NumeroOspiti, true, idcanale, idsoggetto, giornoac);
                                        }
                                    }

                                    foreach (Prenotazionitipologie itemt in itemd.ListaTipologie)
                                    {
                                        if (!itemt.NumeroOspiti.IsNullOrZero())
                                        {
                                            for (int i = 0; i < itemt.Quantita; i++)
                                            {
                                                // Same integer split as in the first pass. For
                                                // example, 7 guests over 3 units gives 2 each, and
                                                // the remaining guest is not counted.
                                                int numeroospitiper = itemt.NumeroOspiti.Value / itemt.Quantita;
                                                r.EffettuaEntrataOspiti(itemd, numeroospitiper, datainizio, datafine);
                                                for (DateTime giorno = datapartenza; giorno <= dataarrivo; giorno = giorno.AddDays(1))
                                                {
                                                    DateTime giornoac = giorno.AddYears(1);
                                                    StampaAnalisi analisi = s.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.Data == giornoac);
                                                    if (analisi == null)
                                                    {
                                                        analisi = new StampaAnalisi()
                                                        {
                                                            IdCanale = idcanale,
                                                            IdSoggetto = idsoggetto,
                                                            Data = giornoac,
                                                        };
                                                        if (!itemcalcolo.IdClifor.IsNullOrZero())
                                                        {
                                                            analisi.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                                            analisi.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                                        }

                                                        if (!itemcalcolo.IdCanale.IsNullOrZero())
                                                            analisi.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;

                                                        s.Add(analisi);
                                                    }

                                                    analisi.CamereAP += 1;
                                                    analisi.PresenzeAP += numeroospitiper;
                                                    if (swscorporoquote)
                                                        this.ScorporoQuoteAnalisiGiornaliera(giorno, giorno, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, s, numeroospitiper, true, idcanale, idsoggetto, giornoac);
                                                }
                                            }
                                        }

                                    }

                                    foreach (Prenotazioniaddebiti ixa in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                    {
                                        r.EffettuaForfait(itemd, ixa, datainizio, datafine);
                                    }
                                }

                                foreach (Prenotazionicomponenti iaddebito in r.ListaComponentiCalcolo)
                                {
                                    foreach (Addebiti ia in iaddebito.ListaAddebiti)
                                    {
                                        // These bounds are the previous-year ones, so only charges
                                        // delivered in the shifted period are posted.
                                        if (ia.DataErogazione >= datainizio && ia.DataErogazione <= datafine)
                                        {
                                            if (!swsolosoggiorno || ia.Servizio.htlTipoServizio == "A" || ia.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
                                            {
                                                decimal importo = ia.Valore - ia.Sconto;
                                                if (ia.Quantita != 0)
                                                    importo = importo * ia.Quantita;

                                                if (ia.Servizio.htlTipoServizio == "A" || ia.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
                                                {
                                                    // The charge date is moved forward one year so its
                                                    // revenue lands on the current-year row of the same
                                                    // day.
                                                    DateTime giornoac = ia.DataErogazione.AddYears(1);
                                                    StampaAnalisi analisi = s.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto && x.Data == giornoac);
                                                    if (analisi == null)
                                                    {
                                                        analisi = new StampaAnalisi()
                                                        {
                                                            IdCanale = idcanale,
                                                            IdSoggetto = idsoggetto,
                                                            Data = giornoac,
                                                        };
                                                        if (!itemcalcolo.IdClifor.IsNullOrZero())
                                                        {
                                                            analisi.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                                            analisi.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                                        }

                                                        if (!itemcalcolo.IdCanale.IsNullOrZero())
                                                            analisi.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;

                                                        s.Add(analisi);
                                                    }

                                                    if (per != 0)
                                                    {
                                                        decimal te = (importo * per) / 100;
                                                        te = te.Arrotonda(2);
                                                        importo = importo - te;
                                                    }

                                                    analisi.ProdottoAP += importo;
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }

            // Runs once both passes are done, so every AC and AP total is final before the
            // differences are taken. A row created only by the previous year has zero AC values
            // and so shows negative differences.
            foreach (StampaAnalisi ainalisi in s)
            {
                ainalisi.DifferenzaProdotto = ainalisi.ProdottoAC - ainalisi.ProdottoAP;
                ainalisi.DifferenzaCamere = ainalisi.CamereAC - ainalisi.CamereAP;
                ainalisi.DifferenzaPresenze = ainalisi.PresenzeAC - ainalisi.PresenzeAP;
                // The percentage is the current value as a rounded percentage of the previous one,
                // less 100. For example, ProdottoAC 150 and ProdottoAP 120 give 125.00 − 100 = 25.
                // A row with AP figures but no AC figures gives −100.
                if (ainalisi.ProdottoAP != 0)
                    ainalisi.PercentualeDifferenzaProdotto = ((ainalisi.ProdottoAC * 100) / ainalisi.ProdottoAP).Arrotonda(2) - 100;
                else if (ainalisi.ProdottoAC != 0)
                    ainalisi.PercentualeDifferenzaProdotto = 100;

                // Room-nights use the same rule as revenue. For example, 6 against 4 gives 150 −
                // 100 = 50, and 100 when the previous year has none.
                if (ainalisi.CamereAP != 0)
                    ainalisi.PercentualeDifferenzaCamere = ((ainalisi.CamereAC * 100) / ainalisi.CamereAP).Arrotonda(2) - 100;
                else if (ainalisi.CamereAC != 0)
                    ainalisi.PercentualeDifferenzaCamere = 100;

                // Presences follow the same pattern, with 100 reported when only the current year
                // has guests.
                if (ainalisi.PresenzeAP != 0)
                    ainalisi.PercentualeDifferenzaPresenze = ((ainalisi.PresenzeAC * 100) / ainalisi.PresenzeAP).Arrotonda(2) - 100;
                else if (ainalisi.PresenzeAC != 0)
                    ainalisi.PercentualeDifferenzaPresenze = 100;
            }

            // The result is a new collection ordered by date, then channel id, then customer id,
            // so rows for one day are grouped together.
            ObservableCollection<StampaAnalisi> result = new ObservableCollection<StampaAnalisi>(s.OrderBy(o => o.Data).ThenBy(o => o.IdCanale).ThenBy(o => o.IdSoggetto));

            return result;
        }
    }
}
