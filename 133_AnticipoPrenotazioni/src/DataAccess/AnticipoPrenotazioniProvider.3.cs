/*
 * Builds a day-by-day report of sold quantities and revenue for a date range, and compares it with
 * the same range one year earlier. Two passes run over the bookings that overlap the range and
 * pass the structure, customer, channel, market, option and cancellation filters. Each booking is
 * reloaded through PrenotazioniProvider and set as ItemCorrente on a PrenotazioniVVM, and its
 * charges are read back from ListaComponentiCalcolo after the guest-entry and flat-rate calls. The
 * first pass fills QuantitaOggi, QuantitaAC and ValoreAC. The second pass shifts every date back a
 * year and fills QuantitaAP and ValoreAP on the rows dated one year later. Both passes share
 * ListaStampa, which holds one row per date, and the method returns those rows with their
 * differences, sorted by date.
 */
using Libreria;
using Prenotazioni.Model;
using System;
using System.Linq;

namespace AnticipoPrenotazioni.DataAccess
{
  public partial class AnticipoPrenotazioniProvider
    {
        /// <summary>
        /// idstruttura 0 means every structure. datariferimento splits the bookings made on or
        /// before it, which feed the AC figures, from the overall QuantitaOggi total. Revenue is
        /// worked out only when tipostampa is "P" or "S". The method returns a new collection
        /// sorted by Data.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<AnticipoPrenotazioni.Model.StampaVenduto> CaricaDatiVenduto(int idstruttura, DateTime datainizio,DateTime datafine,AnticipoPrenotazioni.Model.Clifor cliforfiltro,AnticipoPrenotazioni.Model.Canali canalefiltro,AnticipoPrenotazioni.Model.Canali mercatofiltro,bool swescludiopzioni,DateTime datariferimento,int? giornianticipo,string tipostampa,bool swsolosoggiorno,bool swescludicancellate,bool swscorporocommissioni,bool swscorporoquote,AnticipoPrenotazioni.Model.Tipologierisorse tipologiafiltro)
        {
            // One provider and one view-model serve every booking in both passes. The per-booking
            // state (ItemCorrente, ListaComponentiCalcolo) is overwritten for each booking before
            // it is used.
            Prenotazioni.DataAccess.PrenotazioniProvider praprov = new Prenotazioni.DataAccess.PrenotazioniProvider();
            Prenotazioni.VVModel.PrenotazioniVVM praVVM = new Prenotazioni.VVModel.PrenotazioniVVM(praprov);
            // Holds one row per calendar date. Every writer below first looks the row up by Data
            // and adds a new one only when none exists, so both passes accumulate into the same
            // row for a date.
            System.Collections.ObjectModel.ObservableCollection<AnticipoPrenotazioni.Model.StampaVenduto> ListaStampa = new System.Collections.ObjectModel.ObservableCollection<AnticipoPrenotazioni.Model.StampaVenduto>();

            // This context serves only the current-year pass and is disposed when the pass ends.
            // The prior-year pass opens its own context.
            using (var BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // Each booking is paired with bridator latest history row, ordered by descending Id.
                // The cancellation filter uses that row's modification date.
                var query = from Tpren in BRIRAFEN.prenotazioni
                            where (idstruttura == 0 || Tpren.IdStrutturaRicettiva == idstruttura) && Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio && Tpren.Stato != "CC" && Tpren.Stato != "LA"
                                  select new { prenotazione = Tpren, storico = BRIRAFEN.storicoprenotazioni.Where(z=> z.IdPrentotazione == Tpren.Id).OrderByDescending(o => o.Id).FirstOrDefault() };
                // With options excluded, a booking stays in when its DataScadenza equals the
                // null-valued local or is already before today.
                if (swescludiopzioni)
                {
                    // A typed nullable local holding null. The filter below compares DataScadenza
                    // against it.
                    var DataScadenza = (DateTime?)null;
                    query = query.Where(x => x.prenotazione.DataScadenza == DataScadenza || x.prenotazione.DataScadenza < DateTime.Today);
                }
                // The customer filter applies whenever an object is passed. Channel and market
                // below also treat an Id of 0 as "no filter".
                if (cliforfiltro != null) query = query.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                if (canalefiltro != null && canalefiltro.Id != 0) query = query.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                if (mercatofiltro != null && mercatofiltro.Id != 0) query = query.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                // With swescludicancellate set, every "CA" booking is dropped. Otherwise a "CA"
                // booking stays only when its cancellation reason is not "ER" and its latest
                // history row exists and was modified on a day after datariferimento. For example,
                // with a reference date of 10 March, a booking cancelled on 12 March still counts.
                if (swescludicancellate) query = query.Where(x => x.prenotazione.Stato != "CA"); else query = query.Where(x => x.prenotazione.Stato != "CA" || (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER") && x.storico != null && x.storico.DataModifica.Date > datariferimento));
                // Enumerating runs the query. Each row then triggers a separate
                // GetPrenotazioneById load through praprov.
                foreach (var itemquery in query)
                {
                    // The full booking, with bridator details, is reloaded by Id. Bookings that cannot
                    // be loaded are skipped.
                    var itemcalcolo = praprov.GetPrenotazioneById(itemquery.prenotazione.Id);
                    if (itemcalcolo == null) continue;
                    // Must be set before EffettuaEntrataOspiti and EffettuaForfait run below,
                    // because both act on the view-model's current booking.
                    praVVM.ItemCorrente = itemcalcolo;
                    // When swcont is false, the booking adds nothing at all: no quantities, no
                    // revenue and no detail row.
                    bool swcont = true;
                    if (tipologiafiltro != null)
                    {
                        // With a type filter, a booking stays in when any detail has that type,
                        // either among bridator types or among bridator rooms.
                        if (itemcalcolo.ListaDettaglio.FirstOrDefault(x => x.ListaTipologie.FirstOrDefault(t => t.IdTipologieRisorse == tipologiafiltro.Id) != null) == null) { if (itemcalcolo.ListaDettaglio.FirstOrDefault(x => x.ListaCamere.FirstOrDefault(r => r.IdTipologieRisorse == tipologiafiltro.Id) != null) == null) swcont = false; }
                    }


                    if (swcont){
                    // The commission percentage starts from the customer's htlCommissione, and a
                    // non-zero booking Commissione replaces it. For example, customer 15 and
                    // booking 10 give 10. When commissions are not split off, it stays 0 and
                    // nothing is deducted.
                    decimal percommissione = 0;
                    if (swscorporocommissioni && itemcalcolo.Clifor != null && (itemcalcolo.Commissione != null || itemcalcolo.Clifor.htlCommissione != null))
                    {
                        percommissione = itemcalcolo.Clifor.htlCommissione.ToDecimal();
                        if (!itemcalcolo.Commissione.IsNullOrZero()) percommissione = itemcalcolo.Commissione.ToDecimal();
                    }

                    foreach (var itemd in itemcalcolo.ListaDettaglio)
                    {
                        // A detail overlaps when it arrives on or before the end of the range and
                        // departs strictly after the start, because the departure day is not a
                        // night. A stay departing on the first day of the range adds nothing.
                        if (itemd.DataArrivo <= datafine && itemd.DataPartenza > datainizio)
                        {
                            // The nights counted run from arrival up to the day before departure,
                            // clipped to the range. Example: arrival 10, departure 14, range 12–20
                            // gives days 12 and 13.
                            DateTime dataendsc = itemd.DataPartenza.AddDays(-1);
                            DateTime datastasc = itemd.DataArrivo;
                            if (datastasc < datainizio) datastasc = datainizio;
                            if (dataendsc > datafine) dataendsc = datafine;
                            // A type row adds its whole Quantita to every night in the clipped
                            // span. With a type filter, only rows of that type count.
                            foreach (var itemtip in itemd.ListaTipologie)
                            {
                                if (tipologiafiltro == null || itemtip.IdTipologieRisorse == tipologiafiltro.Id)
                                {

                                    for (var giorno = datastasc; giorno <= dataendsc; giorno = giorno.AddDays(1))
                                    {
                                        // Find-or-create the row for this night. The row is
                                        // created with QuantitaOggi 0 so the += below has a value
                                        // to add to.
                                        var itemstampa = ListaStampa.FirstOrDefault(x => x.Data == giorno);
                                        if (itemstampa == null)
                                        {
                                            itemstampa = new AnticipoPrenotazioni.Model.StampaVenduto() { Data = giorno, QuantitaOggi = 0 };
                                            ListaStampa.Add(itemstampa);
                                        }
                                        // Only bookings made on or before the reference date feed
                                        // QuantitaAC. Every booking feeds QuantitaOggi.
                                        if (itemquery.prenotazione.DataPrenotazione <= datariferimento)
                                        {
                                            // QuantitaAC stays null on dates that only later
                                            // bookings reach, and it is set to 0 only when first
                                            // needed.
                                            if (itemstampa.QuantitaAC == null) itemstampa.QuantitaAC = 0;
                                            itemstampa.QuantitaAC += itemtip.Quantita;
                                        }
                                        itemstampa.QuantitaOggi += itemtip.Quantita;
                                    }

                                }
                            }
                            // Rooms flagged swNuovoArrivo true are left out. Rooms with the flag
                            // null or false count.
                            foreach (var itemtip in itemd.ListaCamere.Where(x=>x.swNuovoArrivo==null || x.swNuovoArrivo == false))
                            {
                                if (tipologiafiltro == null || itemtip.IdTipologieRisorse == tipologiafiltro.Id)
                                {
                                    // The span is rebuilt for each room, because the type loop
                                    // above clipped these variables and each room may carry its
                                    // own dates.
                                    dataendsc = itemd.DataPartenza.AddDays(-1);
                                    datastasc = itemd.DataArrivo;
                                    if (itemtip.DataInizio != null) datastasc = itemtip.DataInizio.Value;
                                    // When a room has its own DataFine, that date is used as the
                                    // last counted day as it stands. The detail's departure date,
                                    // by contrast, is reduced by one day.
                                    if (itemtip.DataFine != null) dataendsc = itemtip.DataFine.Value;

                                    // The overlap is tested before clipping, so a room whose own
                                    // dates lie wholly outside the range adds nothing.
                                    if (datastasc <= datafine && dataendsc >= datainizio)
                                    {

                                        if (datastasc < datainizio) datastasc = datainizio;
                                        if (dataendsc > datafine) dataendsc = datafine;
                                        for (var giorno = datastasc; giorno <= dataendsc; giorno = giorno.AddDays(1))
                                        {
                                            var itemstampa = ListaStampa.FirstOrDefault(x => x.Data == giorno);
                                            if (itemstampa == null)
                                            {
                                                itemstampa = new AnticipoPrenotazioni.Model.StampaVenduto() { Data = giorno, QuantitaOggi = 0 };
                                                ListaStampa.Add(itemstampa);

                                            }
                                            if (itemquery.prenotazione.DataPrenotazione <= datariferimento)
                                            {
                                                if (itemstampa.QuantitaAC == null) itemstampa.QuantitaAC = 0;
                                                // Each room adds 1 per night, whereas type rows add
                                                // their Quantita.
                                                itemstampa.QuantitaAC += 1;
                                            }
                                            itemstampa.QuantitaOggi += 1;
                                        }

                                    }
                                }
                            }
                        }
                    }

                            // The per-booking detail and all revenue figures are worked out only
                            // for the "P" and "S" report types.
                            if (tipostampa == "P" || tipostampa == "S")
                            {
                                AnticipoPrenotazioni.Model.StampaDettaglio itemst = new AnticipoPrenotazioni.Model.StampaDettaglio();
                                itemst.Descrizione = itemcalcolo.Descrizione;
                                itemst.DataArrivo = itemcalcolo.DataInizio;
                                itemst.DataPartenza = itemcalcolo.DataFine;
                                // The customer code is set only when the Id is found in
                                // listaclifor. Otherwise CodiceClifor stays unset.
                                if (itemcalcolo.IdClifor.IsNullOrZero() == false) if(listaclifor.FirstOrDefault(x=>x.Id==itemcalcolo.IdClifor) != null) itemst.CodiceClifor = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                // The channel and the market descriptions are both looked up in
                                // listacanali. First needs an entry with that Id to be present.
                                if (itemcalcolo.IdCanale.IsNullOrZero() == false) itemst.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                                if (itemcalcolo.IdMercato.IsNullOrZero() == false) itemst.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;
                                // Camera takes the resource code of the first room of the first
                                // detail only.
                                if (itemcalcolo.ListaDettaglio.Count() != 0 && itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0) itemst.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;
                                itemst.Progressivo = itemcalcolo.Progressivo;
                                itemst.DataScadenza = itemcalcolo.DataScadenza;
                                // Pax and Presenze start at zero and are summed over the rooms and
                                // types below.
                                itemst.Pax = 0;
                                itemst.Presenze = 0;

                                // Reset for each booking, so the charge components read back below
                                // belong only to this booking.
                                praVVM.ListaComponentiCalcolo = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();
                                System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionirisorse> ListaRisorseEliminate = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();
                                foreach (var itemd in itemcalcolo.ListaDettaglio)
                                {
                                    DateTime dataendsc = itemd.DataPartenza.AddDays(-1);
                                    DateTime datastasc = itemd.DataArrivo;
                                    if (datastasc < datainizio) datastasc = datainizio;
                                    if (dataendsc > datafine) dataendsc = datafine;
                                    // Nights inside the range for this detail. Example: arrival
                                    // 10, departure 14, range 12–20 gives 13 − 12 + 1 = 2.
                                    int numnotti = ((dataendsc.Subtract(datastasc)).Days) + 1;
                                    // Only rooms with no start date, or starting on the detail's
                                    // arrival, count guests. A room that starts later in the stay
                                    // does not add the same guests again.
                                    foreach (var itemtel in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                                    {
                                        if (tipologiafiltro == null || itemtel.IdTipologieRisorse == tipologiafiltro.Id)
                                        {
                                            // Guest entry is run over the report range with the
                                            // final flag set to true. The components it produces
                                            // are read back from ListaComponentiCalcolo further
                                            // down.
                                            praVVM.EffettuaEntrataOspiti(itemd, itemtel.NumeroOspiti, datainizio, datafine, true);
                                            itemst.Pax += itemtel.NumeroOspiti;
                                            itemst.Presenze += itemtel.NumeroOspiti * numnotti;
                                            // With quote splitting on, the detail's charges and
                                            // guest count go to ScorporoQuoteVenduto together with
                                            // ListaStampa. The false flag marks the current-year
                                            // pass.
                                            if (swscorporoquote) ScorporoQuoteVenduto(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, ListaStampa, itemtel.NumeroOspiti, false);
                                        }
                                    }

                                    foreach (var itemtip in itemd.ListaTipologie)
                                    {
                                        if (tipologiafiltro == null || itemtip.IdTipologieRisorse == tipologiafiltro.Id)
                                        {
                                            // Types without a guest count add neither guests nor
                                            // presences.
                                            if (itemtip.NumeroOspiti.IsNullOrZero() == false)
                                            {
                                                for (int c = 0; c < itemtip.Quantita; c++)
                                                {
                                                    // Guests are split evenly with integer division. For
                                                    // example, 5 guests over Quantita 2 gives 2 per
                                                    // unit, so entries are made for 4 guests while Pax
                                                    // still adds 5.
                                                    int ospiti = itemtip.NumeroOspiti.Value / itemtip.Quantita;
                                                    praVVM.EffettuaEntrataOspiti(itemd, ospiti, datainizio, datafine, true);
                                                }
                                                itemst.Pax += itemtip.NumeroOspiti;
                                                itemst.Presenze += (itemtip.NumeroOspiti * numnotti);
                                                if (swscorporoquote)
                                                {
                                                    ScorporoQuoteVenduto(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, ListaStampa, itemtip.NumeroOspiti.Value, false);
                                                }
                                            }

                                        }
                                    }

                                    // Every charge of type "F" on the detail is passed to
                                    // EffettuaForfait.
                                    foreach (var item in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                    {
                                        praVVM.EffettuaForfait(itemd, item, datainizio, datafine);
                                    }


                                }

                                // Revenue for the detail row counts only charges delivered inside
                                // the range.
                                foreach (var itemc in praVVM.ListaComponentiCalcolo)
                                {
                                    foreach (var add in itemc.ListaAddebiti)
                                    {
                                        if (add.DataErogazione >= datainizio && add.DataErogazione <= datafine)
                                        {
                                            // With swsolosoggiorno set, only charges whose service
                                            // type is "A" or whose department has
                                            // swRicavoMedioSoggiorno count.
                                            if (!swsolosoggiorno || add.Servizio.htlTipoServizio == "A" || add.Reparto.swRicavoMedioSoggiorno == true)
                                            {
                                                decimal totale = add.Valore - add.Sconto;
                                                // A zero Quantita leaves the net unit value as the
                                                // total instead of zeroing it.
                                                if (add.Quantita != 0) totale = totale * add.Quantita;
                                                if (add.Servizio.htlTipoServizio == "A" || add.Reparto.swRicavoMedioSoggiorno == true)
                                                {
                                                    if (percommissione != 0)
                                                    {
                                                        // Commission is taken from stay revenue only and
                                                        // rounded to 2 places. Example: 200 at 10% gives
                                                        // 20.00, so 180 is recorded.
                                                        decimal commissione = (totale * percommissione / 100).Arrotonda(2);
                                                        totale -= commissione;
                                                    }
                                                    itemst.ImportoSoggiorno = itemst.ImportoSoggiorno.AggiungiValore(totale);
                                                    // The arrangement is the code of the first stay
                                                    // service met.
                                                    if (string.IsNullOrEmpty(itemst.Arrangiamento)) itemst.Arrangiamento = add.Servizio.Codice;
                                                }
                                                else itemst.ImportoServizi = itemst.ImportoServizi.AggiungiValore(totale);
                                                itemst.Totale = itemst.Totale.AggiungiValore(totale);
                                            }
                                        }
                                    }
                                }
                                // Daily revenue for the reference date has no period check here. A
                                // charge dated outside the period still creates or updates a row
                                // for bridator own date.
                                if (itemquery.prenotazione.DataPrenotazione <= datariferimento)
                                {
                                    foreach (var itemc in praVVM.ListaComponentiCalcolo)
                                    {
                                        foreach (var add in itemc.ListaAddebiti)
                                        {
                                            // This uses the same stay-only rule as above, but
                                            // every component charge counts here, whatever its
                                            // date.
                                            if (!swsolosoggiorno || add.Servizio.htlTipoServizio == "A" || add.Reparto.swRicavoMedioSoggiorno == true)
                                            {
                                                // Revenue goes on the row for the charge's delivery
                                                // date, and a row is created when none exists.
                                                var itemstampa = ListaStampa.FirstOrDefault(x => x.Data == add.DataErogazione);
                                                if (itemstampa == null)
                                                {
                                                    itemstampa = new AnticipoPrenotazioni.Model.StampaVenduto() { Data = add.DataErogazione, QuantitaOggi = 0 };
                                                    ListaStampa.Add(itemstampa);
                                                }
                                                     if (itemstampa.ValoreAC == null) { itemstampa.ValoreAC = 0; }
                                                     // Here commission is deducted only when the service
                                                     // type is "A" and the department flag is not true.
                                                     // The total is always multiplied by Quantita, so a
                                                     // zero quantity adds nothing to ValoreAC.
                                                     if (percommissione == 0 || add.Servizio.htlTipoServizio != "A" || add.Reparto.swRicavoMedioSoggiorno == true) itemstampa.ValoreAC += ((add.Valore - add.Sconto) * add.Quantita);
                                                else
                                                {
                                                    decimal totaled = (add.Valore - add.Sconto) * add.Quantita;
                                                    decimal commissione = (totaled * percommissione / 100).Arrotonda(2);
                                                    totaled -= commissione;
                                                    itemstampa.ValoreAC += totaled;
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                    }
                }
            }


            // The prior-year pass reuses the same range and reference date moved back one year.
            // AddYears maps 29 February to 28 February.
            datainizio = datainizio.AddYears(-1);
            datafine = datafine.AddYears(-1);
            datariferimento = datariferimento.AddYears(-1);

            using (var BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // The booking-date limit is part of this query, so every booking counted for the
                // prior year was made on or before the shifted reference date.
                var query = from Tpren in BRIRAFEN.prenotazioni
                            where (idstruttura == 0 || Tpren.IdStrutturaRicettiva == idstruttura) && Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio && Tpren.DataPrenotazione <= datariferimento && Tpren.Stato != "CC" && Tpren.Stato != "LA"
                            select new { prenotazione = Tpren, storico = BRIRAFEN.storicoprenotazioni.Where(z => z.IdPrentotazione == Tpren.Id).OrderByDescending(o => o.Id).FirstOrDefault() };
                if (swescludiopzioni)
                {
                    var DataScadenza = (DateTime?)null;
                    query = query.Where(x => x.prenotazione.DataScadenza == DataScadenza || x.prenotazione.DataScadenza < DateTime.Today);
                }
                if (cliforfiltro != null) query = query.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                if (canalefiltro != null && canalefiltro.Id != 0) query = query.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                if (mercatofiltro != null && mercatofiltro.Id != 0) query = query.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                // The same cancellation rule as the first pass, applied against the shifted
                // reference date.
                if (swescludicancellate) query = query.Where(x => x.prenotazione.Stato != "CA"); else query = query.Where(x => x.prenotazione.Stato != "CA" || (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER") && x.storico != null && x.storico.DataModifica.Date > datariferimento));
                foreach (var itemquery in query)
                {
                    var itemcalcolo = praprov.GetPrenotazioneById(itemquery.prenotazione.Id);
                    if (itemcalcolo == null) continue;
                    praVVM.ItemCorrente = itemcalcolo;
                    bool swcont = true;
                    if (tipologiafiltro != null)
                    {
                        // The same type filter as the first pass: a booking stays only when some
                        // detail has the type among its types or its rooms.
                        if (itemcalcolo.ListaDettaglio.FirstOrDefault(x => x.ListaTipologie.FirstOrDefault(t => t.IdTipologieRisorse == tipologiafiltro.Id) != null) == null) { if (itemcalcolo.ListaDettaglio.FirstOrDefault(x => x.ListaCamere.FirstOrDefault(r => r.IdTipologieRisorse == tipologiafiltro.Id) != null) == null) swcont = false; }
                    }


                    if (swcont)
                    {
                        // The commission percentage is chosen as in the first pass: the booking's
                        // own non-zero value wins over the customer's.
                        decimal percommissione = 0;
                        if (swscorporocommissioni && itemcalcolo.Clifor != null && (itemcalcolo.Commissione != null || itemcalcolo.Clifor.htlCommissione != null))
                        {
                            percommissione = itemcalcolo.Clifor.htlCommissione.ToDecimal();
                            if (!itemcalcolo.Commissione.IsNullOrZero()) percommissione = itemcalcolo.Commissione.ToDecimal();
                        }

                        foreach (var itemd in itemcalcolo.ListaDettaglio)
                        {
                            // The same overlap test and clipping as the first pass, but against
                            // the shifted range.
                            if (itemd.DataArrivo <= datafine && itemd.DataPartenza > datainizio)
                            {
                                DateTime dataendsc = itemd.DataPartenza.AddDays(-1);
                                DateTime datastasc = itemd.DataArrivo;
                                if (datastasc < datainizio) datastasc = datainizio;
                                if (dataendsc > datafine) dataendsc = datafine;
                                foreach (var itemtip in itemd.ListaTipologie)
                                {
                                    
                                    for (var giorno = datastasc; giorno <= dataendsc; giorno = giorno.AddDays(1))
                                    {
                                        // Each prior-year night is moved forward one year, so its
                                        // quantity lands on the current-year row for the matching
                                        // date.
                                        var datsta = giorno.AddYears(1);
                                        var itemstampa = ListaStampa.FirstOrDefault(x => x.Data == datsta);
                                        if (itemstampa == null)
                                        {
                                            // Rows first created in this pass start with
                                            // QuantitaAP 0 and leave the current-year fields
                                            // unset.
                                            itemstampa = new AnticipoPrenotazioni.Model.StampaVenduto() { Data = datsta, QuantitaAP = 0 };
                                            ListaStampa.Add(itemstampa);
                                        }
                                            if (itemstampa.QuantitaAP == null) itemstampa.QuantitaAP = 0;
                                            itemstampa.QuantitaAP += itemtip.Quantita;
                                     }
                                }
                                // Rooms flagged as new arrivals are left out. As in the first
                                // pass, each remaining room adds 1 per night over its own dates,
                                // clipped to the shifted range.
                                foreach (var itemtip in itemd.ListaCamere.Where(x => x.swNuovoArrivo == null || x.swNuovoArrivo == false))
                                {
                                      // The span is rebuilt for each room from the detail dates,
                                      // and the room's own DataInizio and DataFine replace them
                                      // when set.
                                      dataendsc = itemd.DataPartenza.AddDays(-1);
                                       datastasc = itemd.DataArrivo;
                                        if (itemtip.DataInizio != null) datastasc = itemtip.DataInizio.Value;
                                       if (itemtip.DataFine != null) dataendsc = itemtip.DataFine.Value;

                                    if (datastasc <= datafine && dataendsc >= datainizio)
                                    {

                                        if (datastasc < datainizio) datastasc = datainizio;
                                        if (dataendsc > datafine) dataendsc = datafine;

                                        for (var giorno = datastasc; giorno <= dataendsc; giorno = giorno.AddDays(1))
                                        {
                                            var datsta = giorno.AddYears(1);
                                            var itemstampa = ListaStampa.FirstOrDefault(x => x.Data == datsta);
                                            if (itemstampa == null)
                                            {
                                                itemstampa = new AnticipoPrenotazioni.Model.StampaVenduto() { Data = datsta, QuantitaAP = 0 };
                                                ListaStampa.Add(itemstampa);

                                            }
                                                if (itemstampa.QuantitaAP == null) itemstampa.QuantitaAP = 0;
                                                itemstampa.QuantitaAP += 1;
                                        }

                                    }
                                }
                            }
                        }
                        

                        // The prior-year revenue is built by the same steps as the current-year
                        // revenue, over the shifted range.
                        if (tipostampa == "P" || tipostampa == "S")
                        {
                            AnticipoPrenotazioni.Model.StampaDettaglio itemst = new AnticipoPrenotazioni.Model.StampaDettaglio();
                            itemst.Descrizione = itemcalcolo.Descrizione;
                            itemst.DataArrivo = itemcalcolo.DataInizio;
                            itemst.DataPartenza = itemcalcolo.DataFine;
                            // The customer code is taken from the listaclifor entry matching
                            // IdClifor.
                            if (itemcalcolo.IdClifor.IsNullOrZero() == false) itemst.CodiceClifor = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                            if (itemcalcolo.IdCanale.IsNullOrZero() == false) itemst.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                            if (itemcalcolo.IdMercato.IsNullOrZero() == false) itemst.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;
                            if (itemcalcolo.ListaDettaglio.Count() != 0 && itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0) itemst.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;
                            itemst.Progressivo = itemcalcolo.Progressivo;
                            itemst.DataScadenza = itemcalcolo.DataScadenza;
                            itemst.Pax = 0;
                            itemst.Presenze = 0;

                            // Reset for each booking before the guest-entry and flat-rate calls
                            // below.
                            praVVM.ListaComponentiCalcolo = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();
                            System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionirisorse> ListaRisorseEliminate = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();
                            foreach (var itemd in itemcalcolo.ListaDettaglio)
                            {
                                DateTime dataendsc = itemd.DataPartenza.AddDays(-1);
                                DateTime datastasc = itemd.DataArrivo;
                                if (datastasc < datainizio) datastasc = datainizio;
                                if (dataendsc > datafine) dataendsc = datafine;
                                // Nights inside the shifted range, counted as in the first pass.
                                int numnotti = ((dataendsc.Subtract(datastasc)).Days) + 1;
                                foreach (var itemtel in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                                {
                                    praVVM.EffettuaEntrataOspiti(itemd, itemtel.NumeroOspiti, datainizio, datafine, true);
                                    itemst.Pax += itemtel.NumeroOspiti;
                                    itemst.Presenze += (itemtel.NumeroOspiti * numnotti);
                                    if (swscorporoquote)
                                    {
                                        // The true flag marks the prior-year pass for
                                        // ScorporoQuoteVenduto.
                                        ScorporoQuoteVenduto(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, ListaStampa, itemtel.NumeroOspiti,true);
                                    }
                                }

                                foreach (var itemtip in itemd.ListaTipologie)
                                {
                                    if (itemtip.NumeroOspiti.IsNullOrZero() == false)
                                    {
                                        for (int c = 0; c < itemtip.Quantita; c++)
                                        {
                                            // Integer split of guests per unit, as in the first
                                            // pass.
                                            int ospiti = itemtip.NumeroOspiti.Value / itemtip.Quantita;
                                            praVVM.EffettuaEntrataOspiti(itemd, ospiti, datainizio, datafine, true);
                                        }
                                        itemst.Pax += itemtip.NumeroOspiti;
                                        itemst.Presenze += (itemtip.NumeroOspiti * numnotti);
                                            if (swscorporoquote)
                                            {
                                                ScorporoQuoteVenduto(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, ListaStampa, itemtip.NumeroOspiti.Value,true);
                                            }
                                    }
                                }

                                // Every charge of type "F" on the detail is passed to
                                // EffettuaForfait.
                                foreach (var item in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                {
                                    praVVM.EffettuaForfait(itemd, item, datainizio, datafine);
                                }


                            }

                            // The detail row's prior-year amounts sum only charges delivered
                            // inside the shifted range, with commission deducted from stay revenue
                            // as before.
                            foreach (var itemc in praVVM.ListaComponentiCalcolo)
                            {
                                foreach (var add in itemc.ListaAddebiti)
                                {
                                    if (add.DataErogazione >= datainizio && add.DataErogazione <= datafine)
                                    {
                                        if (!swsolosoggiorno || add.Servizio.htlTipoServizio == "A" || add.Reparto.swRicavoMedioSoggiorno == true)
                                        {
                                            decimal totale = add.Valore - add.Sconto;
                                            if (add.Quantita != 0) totale = totale * add.Quantita;
                                            if (add.Servizio.htlTipoServizio == "A" || add.Reparto.swRicavoMedioSoggiorno == true)
                                            {
                                                if (percommissione != 0)
                                                {
                                                    decimal commissione = (totale * percommissione / 100).Arrotonda(2);
                                                    totale -= commissione;
                                                }
                                                itemst.ImportoSoggiorno = itemst.ImportoSoggiorno.AggiungiValore(totale);
                                                if (string.IsNullOrEmpty(itemst.Arrangiamento)) itemst.Arrangiamento = add.Servizio.Codice;
                                            }
                                            else itemst.ImportoServizi = itemst.ImportoServizi.AggiungiValore(totale);
                                            itemst.Totale = itemst.Totale.AggiungiValore(totale);
                                        }
                                    }
                                }
                            }
                            if (itemquery.prenotazione.DataPrenotazione <= datariferimento)
                            {
                                foreach (var itemc in praVVM.ListaComponentiCalcolo)
                                {
                                    foreach (var add in itemc.ListaAddebiti)
                                    {
                                        if (!swsolosoggiorno || add.Servizio.htlTipoServizio == "A" || add.Reparto.swRicavoMedioSoggiorno == true)
                                        {
                                            // The charge's delivery date is moved forward one
                                            // year, so the prior-year value sits on the matching
                                            // current-year row.
                                            var datsta = add.DataErogazione.AddYears(1);
                                            var itemstampa = ListaStampa.FirstOrDefault(x => x.Data == datsta);
                                            if (itemstampa == null)
                                            {
                                                // A row created here starts with QuantitaOggi 0,
                                                // unlike the quantity rows of this pass, which start
                                                // with QuantitaAP 0.
                                                itemstampa = new AnticipoPrenotazioni.Model.StampaVenduto() { Data = datsta, QuantitaOggi = 0 };
                                                ListaStampa.Add(itemstampa);
                                            }
                                                if (itemstampa.ValoreAP == null) { itemstampa.ValoreAP = 0; }
                                                // ValoreAP is filled with the same commission rule
                                                // as ValoreAC.
                                                if (percommissione == 0 || add.Servizio.htlTipoServizio != "A" || add.Reparto.swRicavoMedioSoggiorno == true) itemstampa.ValoreAP += ((add.Valore - add.Sconto) * add.Quantita);
                                                else
                                                {
                                                    decimal totaled = (add.Valore - add.Sconto) * add.Quantita;
                                                    decimal commissione = (totaled * percommissione / 100).Arrotonda(2);
                                                    totaled -= commissione;
                                                    itemstampa.ValoreAP += totaled;
                                                }
                                        }
                                    }
                                }
                            }

                        }
                    }

                }
            }

            // Differences are computed after both passes, once every row holds its current and
            // prior-year figures.
            foreach (var item in ListaStampa)
            {
                // Differenza compares current bookings at the reference date with last year's. For
                // example, QuantitaAC 10 and QuantitaAP 7 give 3. DifferenzaOggi is what was sold
                // after the reference date, and DifferenzaValore compares revenue the same way.
                item.Differenza = item.QuantitaAC.SottraiValore(item.QuantitaAP);
                item.DifferenzaOggi = item.QuantitaOggi.SottraiValore(item.QuantitaAC);
                item.DifferenzaValore = item.ValoreAC.SottraiValore(item.ValoreAP);
            }
            // Rows were appended in the order dates were first met. The returned copy is ordered
            // by Data.
            System.Collections.ObjectModel.ObservableCollection<AnticipoPrenotazioni.Model.StampaVenduto> Lista = new System.Collections.ObjectModel.ObservableCollection<AnticipoPrenotazioni.Model.StampaVenduto>(ListaStampa.OrderBy(o => o.Data));
            return Lista;
        }

    }

}
