/*
 * Builds a year-over-year booking analysis for one accommodation structure, grouping figures by
 * channel and client. CaricaDatiAnalisi runs the same pass twice over a single result list. The
 * first pass covers the requested period and fills the current-year totals (the AC fields). The
 * second covers the same period, reference date and filters moved back one year and fills the
 * previous-year totals (the AP fields). Each pass queries overlapping bookings, reloads each
 * eligible one through PrenotazioniProvider, feeds its details to a PrenotazioniVVM, and adds
 * room-nights, guest-nights and net revenue to a StampaAnalisi row per channel/client pair, before
 * differences and percentages are computed and the rows sorted.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using Prenotazioniaddebiti = Prenotazioni.Model.Prenotazioniaddebiti;

namespace AnticipoPrenotazioni.DataAccess
{
    using AnticipoPrenotazioni.Model;

    public partial class AnticipoPrenotazioniProvider
    {
        /// <summary>
        /// Returns one StampaAnalisi per distinct pair of channel Id and client Id, with 0 standing
        /// for a missing one. Only bookings made on or before datariferimento count in each pass,
        /// so both years are compared as they stood at the same point relative to the period.
        /// Client and channel names are looked up in listaclifor and listacanali. The method shows
        /// an error box and returns null when a current-year booking names a client that
        /// listaclifor does not contain.
        /// </summary>
        internal ObservableCollection<StampaAnalisi> CaricaDatiAnalisi(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro, Canali canalefiltro, Canali mercatofiltro,bool swescludiopzioni,
            DateTime datariferimento, int? giornianticipo, string tipostampa, bool swsolosoggiorno, bool swescludicancellate, bool swscorporocommissioni, bool swscorporoquote)
        {
            //CARICO LE PRENOTAZIONI
            PrenotazioniProvider  _prenprovider = new PrenotazioniProvider();
            // The view model shares the provider and is reused for every booking in both passes;
            // its ItemCorrente and ListaComponentiCalcolo are set again for each booking before
            // use.
            PrenotazioniVVM _prenotazioniVvm = new PrenotazioniVVM(_prenprovider);
            // Shared by both passes: rows created while reading the current year are found again
            // by the previous-year pass. A channel/client pair seen only last year gets a fresh
            // row whose AC fields keep their defaults.
            ObservableCollection<StampaAnalisi> _ListanalisiV2 = new ObservableCollection<StampaAnalisi>();

            using (var dbcontext = new LibreriaDBContext())
            {

                // Keeps any booking whose DataInizio..DataFine range overlaps
                // datainizio..datafine, including ones starting before or ending after it, and
                // always drops states CC and LA. Each row is paired with the history record of
                // highest Id for that booking, or null if there is none, for the cancellation
                // filter below. The query is only composed here and runs when the foreach
                // enumerates it.
                var q = from Tpren in dbcontext.prenotazioni
                        where Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio && Tpren.Stato!= "CC" && Tpren.Stato != "LA"
                    select new {prenotazione = Tpren, storico = dbcontext.storicoprenotazioni.Where(z=>z.IdPrentotazione==Tpren.Id).OrderByDescending(o=>o.Id).FirstOrDefault()};
                if (swescludiopzioni)
                {
                    // With swescludiopzioni set, a booking is kept only if it has no expiry date
                    // or bridator expiry date is before today. The test uses today, not
                    // datariferimento.
                    q = q.Where(x=>x.prenotazione.DataScadenza==null || x.prenotazione.DataScadenza < DateTime.Today);
                }
                // The client filter applies whenever an object is passed, even one with Id 0,
                // while the channel and market filters below treat Id 0 as no filter.
                if (cliforfiltro!=null)
                {
                    q = q.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                }
                if (canalefiltro!=null && canalefiltro.Id!=0)
                {
                    q = q.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                }
                if (mercatofiltro!=null && mercatofiltro.Id!=0)
                {
                    q = q.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                }
                // Cancelled bookings (CA) are either dropped outright or, in the else branch, kept
                // only when their cancellation reason is not ER and their latest history record
                // was modified after datariferimento. A cancelled booking with no history record
                // is always dropped.
                if (swescludicancellate)
                {
                    q = q.Where(x => x.prenotazione.Stato!="CA");
                } else
                {
                    q = q.Where(x=>x.prenotazione.Stato!="CA" || (x.prenotazione.Stato=="CA" && (x.prenotazione.TipoMotivoCancellazione==null || x.prenotazione.TipoMotivoCancellazione!="ER") && x.storico!=null && x.storico.DataModifica.Date > datariferimento));
                }
                // Enumeration executes the query; rows are processed one at a time while the
                // context is open.
                foreach (var itempren in q)
                {
                    // Bookings made after datariferimento are skipped even though they overlap the
                    // period.
                    if (itempren.prenotazione.DataPrenotazione <= datariferimento)
                    {
                        {
                            // The full booking, with details, rooms, types and charges, is
                            // reloaded by Progressivo; a null result skips the booking with no
                            // message.
                            var itemcalcolo = _prenprovider.GetPrenotazione(itempren.prenotazione.Progressivo);
                            if (itemcalcolo != null)
                            {
                                _prenotazioniVvm.ItemCorrente = itemcalcolo;
                                // Commission percentage taken off stay revenue; it stays 0 when
                                // swscorporocommissioni is off, so revenue is then added gross.
                                decimal percscorporo = 0;
                                // The agency's commission is the default, and a nonzero booking
                                // commission overrides it. Without an agency nothing is deducted,
                                // even if the booking has bridator own commission.
                                if (swscorporocommissioni && itemcalcolo.Clifor != null && (itemcalcolo.Commissione.HasValue || itemcalcolo.Clifor.htlCommissione.HasValue))
                                {
                                    percscorporo = itemcalcolo.Clifor.htlCommissione.ToDecimal();
                                    // Because of IsNullOrZero a booking commission of 0 does not
                                    // override the agency rate: agency 10 with booking 0 gives 10,
                                    // agency 10 with booking 12 gives 12.
                                    if (!itemcalcolo.Commissione.IsNullOrZero())
                                    {
                                        percscorporo = itemcalcolo.Commissione.ToDecimal();
                                    }
                                }
                                // A booking counts only if at least one detail has rooms, types or
                                // resources; otherwise it adds nothing, revenue included.
                                // Resources make a booking valid although they are not counted as
                                // rooms or presences below.
                                var swvalido = false;
                                foreach (var itemdett in itemcalcolo.ListaDettaglio)
                                {
                                    if (itemdett.ListaCamere.Count() != 0) { swvalido = true; }
                                    if (itemdett.ListaTipologie.Count() != 0) { swvalido = true; }
                                    if (itemdett.ListaRisorse.Count() != 0) { swvalido = true; }
                                }

                                if (swvalido)
                                {
                                    var idcanale = 0;
                                    // A booking with no channel or no client falls under Id 0, so
                                    // all such bookings share a row.
                                    if (itemcalcolo.IdCanale.HasValue) { idcanale = itemcalcolo.IdCanale.Value; }
                                    var idsoggetto = 0;
                                    if (itemcalcolo.IdClifor.HasValue) { idsoggetto = itemcalcolo.IdClifor.Value; }
                                    // Rows are found by a linear search on the pair, so each pair
                                    // appears at most once in the list.
                                    var item = _ListanalisiV2.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto);
                                    if (item == null)
                                    {
                                        item = new StampaAnalisi() { IdCanale = idcanale, IdSoggetto = idsoggetto };
                                        // Client code and name are copied only when the row is
                                        // first created; a booking with IdClifor null or 0 leaves
                                        // them unset.
                                        if (!itemcalcolo.IdClifor.IsNullOrZero())
                                        {
                                            var itemclifor = listaclifor.FirstOrDefault(x => x.Id == itemcalcolo.IdClifor);
                                            if (itemclifor == null)
                                            {
                                                MessageBox.Show(
                                                    "Controllare l'agenzia della prenotazione " +
                                                    itemcalcolo.Progressivo, InfoGlobali.TitoloMessaggio,
                                                    MessageBoxButton.OK, MessageBoxImage.Error);
                                                // Returning null abandons the whole analysis,
                                                // including rows already accumulated, and the
                                                // previous-year pass never runs.
                                                return null;
                                            }

                                            item.CodiceSoggetto = itemclifor.Codice;
                                            item.DescrizioneSoggetto = itemclifor.RagionprineVane;
                                        }
                                        // A channel Id absent from listacanali makes First throw
                                        // InvalidOperationException.
                                        if (!itemcalcolo.IdCanale.IsNullOrZero()) { item.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione; }
                                        _ListanalisiV2.Add(item);
                                    }
                                    // Reset for each booking so the revenue loop below reads only
                                    // what is added to it while this booking's details are
                                    // processed.
                                    _prenotazioniVvm.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
                                    foreach (var itemd in itemcalcolo.ListaDettaglio)
                                    {
                                        // Nights run from arrival to the night before departure,
                                        // clipped to the period. Example: arrival 10, departure
                                        // 15, period 1 to 12 of the same month: dadata 14 becomes
                                        // 12, adata stays 10, so 12 - 10 + 1 = 3 nights.
                                        DateTime dadata = itemd.DataPartenza.AddDays(-1);
                                        var adata = itemd.DataArrivo;
                                        if (adata < datainizio) { adata = datainizio; }
                                        if (dadata > datafine) { dadata = datafine; }
                                        var nroggcamera = dadata.Subtract(adata).Days + 1;
                                        // Only rooms with no start date, or starting on the
                                        // detail's arrival, are counted; rooms with any other
                                        // start date are left out. Each room adds its nights to
                                        // the room total and guests times nights to presences: 2
                                        // guests for 3 nights add 3 and 6.
                                        foreach (var itemcam in itemd.ListaCamere.Where(x=>!x.DataInizio.HasValue || x.DataInizio==itemd.DataArrivo))
                                        {
                                            _prenotazioniVvm.EffettuaEntrataOspiti(itemd, itemcam.NumeroOspiti,datainizio,datafine);
                                            item.CamereAC += nroggcamera;
                                            item.PresenzeAC += (itemcam.NumeroOspiti * nroggcamera);
                                            // The boolean passed to ScorporoQuoteAnalisi is false
                                            // in this pass and true in the previous-year pass; the
                                            // channel and client Ids go along with the shared
                                            // list.
                                            if (swscorporoquote)
                                            {
                                                ScorporoQuoteAnalisi(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, _ListanalisiV2,itemcam.NumeroOspiti,false,idcanale,idsoggetto);
                                            }
                                        }
                                        foreach (var itemtip in itemd.ListaTipologie)
                                        {
                                            // Types with no guest count are skipped whole, so
                                            // their rooms are not counted either.
                                            if (!itemtip.NumeroOspiti.IsNullOrZero())
                                            {
                                                    for (int j = 0; j < itemtip.Quantita; j++)
                                                    {
                                                        // The guest count is spread evenly over the Quantita
                                                        // units, e.g. 4 guests on 2 units gives 2 per unit,
                                                        // and each unit is entered on its own.
                                                        var nroospiteoggtip = itemtip.NumeroOspiti.Value / itemtip.Quantita;
                                                        _prenotazioniVvm.EffettuaEntrataOspiti(itemd, nroospiteoggtip, datainizio, datafine);
                                                        if (swscorporoquote)
                                                        {
                                                            ScorporoQuoteAnalisi(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, _ListanalisiV2, nroospiteoggtip, false,idcanale,idsoggetto);
                                                        }
                                                    }
                                                    // Totals use the full Quantita and NumeroOspiti, not
                                                    // the per-unit split: 2 units with 4 guests over 3
                                                    // nights add 6 rooms and 12 presences.
                                                    item.CamereAC += (itemtip.Quantita * nroggcamera);
                                                    item.PresenzeAC += (itemtip.NumeroOspiti.Value * nroggcamera);
                                            }

                                        }
                                    
                                        // Only charges of type F go to EffettuaForfait; the
                                        // detail's other charges are not passed here.
                                        foreach (var itemserv in itemd.ListaAddebiti.Where(x=>x.TipoAddebito=="F"))
                                        {
                                            _prenotazioniVvm.EffettuaForfait(itemd, itemserv, datainizio, datafine);
                                        }
                                    }

                                    // Revenue is summed from the components collected for this
                                    // booking into the same row as its rooms and presences.
                                    foreach (var itemcomp in _prenotazioniVvm.ListaComponentiCalcolo)
                                    {

                                        foreach (var itemser in itemcomp.ListaAddebiti)
                                        {
                                            // Only charges delivered inside the period count, so
                                            // stays overlapping bridator edges contribute part of their
                                            // value.
                                            if (itemser.DataErogazione >= datainizio && itemser.DataErogazione <= datafine)
                                            {
                                                // A charge passes when swsolosoggiorno is off, or
                                                // when its service type is A or its department has
                                                // swRicavoMedioSoggiorno set.
                                                if (!swsolosoggiorno || (itemser.Servizio.htlTipoServizio == "A" || itemser.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault()))
                                                {
                                                    // Net value is value minus discount, multiplied by
                                                    // quantity unless quantity is 0, in which case it is
                                                    // taken once: value 100, discount 10, quantity 3
                                                    // gives 270.
                                                    decimal valnetto = itemser.Valore - itemser.Sconto;
                                                    if (itemser.Quantita != 0) { valnetto = valnetto * itemser.Quantita; }
                                                    // The same test is applied again, so only type A or
                                                    // flagged-department charges reach ProdottoAC
                                                    // whatever swsolosoggiorno is.
                                                    if (itemser.Servizio.htlTipoServizio == "A" || itemser.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
                                                    {
                                                        if (percscorporo != 0)
                                                        {
                                                            // Example: net 200 with a 15 percent commission
                                                            // gives valoresc 30, so 170 is added.
                                                            var valoresc = (valnetto * percscorporo / 100).Arrotonda(2);
                                                            valnetto = valnetto - valoresc;
                                                        }
                                                        item.ProdottoAC += valnetto;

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
            }


            //CARICO I DATI DELL'ANNO PRECEDENTE
            datainizio = datainizio.AddYears(-1);
            // The second pass works on dates shifted back one year, period and reference date
            // alike; AddYears turns 29 February into 28 February. The swescludiopzioni test below
            // still compares with today's date, not a shifted one.
            datafine = datafine.AddYears(-1);
            datariferimento = datariferimento.AddYears(-1);
            using (var dbcontext = new LibreriaDBContext())
            {

                // Same query and filters as the first pass, on a new context, with the shifted
                // dates.
                var q = from Tpren in dbcontext.prenotazioni
                        where Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio && Tpren.Stato != "CC" && Tpren.Stato != "LA"
                        select new { prenotazione = Tpren, storico = dbcontext.storicoprenotazioni.Where(z => z.IdPrentotazione == Tpren.Id).OrderByDescending(o => o.Id).FirstOrDefault() };
                if (swescludiopzioni)
                {
                    q = q.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);
                }
                if (cliforfiltro != null)
                {
                    q = q.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                }
                if (canalefiltro != null && canalefiltro.Id != 0)
                {
                    q = q.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                }
                if (mercatofiltro != null && mercatofiltro.Id != 0)
                {
                    q = q.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                }
                if (swescludicancellate)
                {
                    q = q.Where(x => x.prenotazione.Stato != "CA");
                }
                else
                {
                    q = q.Where(x => x.prenotazione.Stato != "CA" || (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER") && x.storico != null && x.storico.DataModifica.Date > datariferimento));
                }
                foreach (var itempren in q)
                {
                    // Writes each booking's Progressivo to debug output; Debug calls are compiled
                    // only in debug builds.
                    Debug.WriteLine(itempren.prenotazione.Progressivo);
                    if (itempren.prenotazione.DataPrenotazione <= datariferimento)
                    {
                        {
                            var itemcalcolo = _prenprovider.GetPrenotazione(itempren.prenotazione.Progressivo);
                            if (itemcalcolo != null)
                            {
                                _prenotazioniVvm.ItemCorrente = itemcalcolo;
                                decimal percscorporo = 0;
                                // The commission rule is the same as in the first pass: the
                                // booking rate, when nonzero, replaces the agency rate.
                                if (swscorporocommissioni && itemcalcolo.Clifor != null && (itemcalcolo.Commissione.HasValue || itemcalcolo.Clifor.htlCommissione.HasValue))
                                {
                                    percscorporo = itemcalcolo.Clifor.htlCommissione.ToDecimal();
                                    if (!itemcalcolo.Commissione.IsNullOrZero())
                                    {
                                        percscorporo = itemcalcolo.Commissione.ToDecimal();
                                    }
                                }
                                var swvalido = false;
                                foreach (var itemdett in itemcalcolo.ListaDettaglio)
                                {
                                    if (itemdett.ListaCamere.Count() != 0) { swvalido = true; }
                                    if (itemdett.ListaTipologie.Count() != 0) { swvalido = true; }
                                    if (itemdett.ListaRisorse.Count() != 0) { swvalido = true; }
                                }

                                if (swvalido)
                                {

                                    var idcanale = 0;
                                    if (itemcalcolo.IdCanale.HasValue) { idcanale = itemcalcolo.IdCanale.Value; }
                                    var idsoggetto = 0;
                                    if (itemcalcolo.IdClifor.HasValue) { idsoggetto = itemcalcolo.IdClifor.Value; }
                                    var item = _ListanalisiV2.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idsoggetto);
                                    if (item == null)
                                    {
                                        item = new StampaAnalisi() { IdCanale = idcanale, IdSoggetto = idsoggetto };
                                        if (!itemcalcolo.IdClifor.IsNullOrZero())
                                        {
                                            // Here First is used, so a client missing from
                                            // listaclifor raises InvalidOperationException rather
                                            // than showing a message and returning null.
                                            item.CodiceSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                                            item.DescrizioneSoggetto = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).RagionprineVane;
                                        }
                                        if (!itemcalcolo.IdCanale.IsNullOrZero()) { item.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione; }
                                        _ListanalisiV2.Add(item);
                                    }

                                    _prenotazioniVvm.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
                                    foreach (var itemd in itemcalcolo.ListaDettaglio)
                                    {
                                        DateTime dadata = itemd.DataPartenza.AddDays(-1);
                                        var adata = itemd.DataArrivo;
                                        if (adata < datainizio) { adata = datainizio; }
                                        if (dadata > datafine) { dadata = datafine; }
                                        var nroggcamera = dadata.Subtract(adata).Days + 1;
                                        foreach (var itemcam in itemd.ListaCamere.Where(x=>!x.DataInizio.HasValue || x.DataInizio==itemd.DataArrivo))
                                        {
                                            _prenotazioniVvm.EffettuaEntrataOspiti(itemd, itemcam.NumeroOspiti,datainizio,datafine);
                                            // Previous-year counts go into the AP fields with the
                                            // same night and guest rules as the AC fields.
                                            item.CamereAP += nroggcamera;
                                            item.PresenzeAP += (itemcam.NumeroOspiti * nroggcamera);
                                            if (swscorporoquote)
                                            {
                                                // true marks this call as belonging to the
                                                // previous-year pass.
                                                ScorporoQuoteAnalisi(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, _ListanalisiV2, itemcam.NumeroOspiti,true, idcanale,idsoggetto);
                                            }
                                        }
                                        foreach (var itemtip in itemd.ListaTipologie)
                                        {

                                            if (!itemtip.NumeroOspiti.IsNullOrZero())
                                            {
                                                for (int j = 0; j < itemtip.Quantita; j++)
                                                {
                                                    var nroospiteoggtip = itemtip.NumeroOspiti.Value / itemtip.Quantita;
                                                    _prenotazioniVvm.EffettuaEntrataOspiti(itemd, nroospiteoggtip,datainizio, datafine);
                                                    if (swscorporoquote)
                                                    {
                                                        ScorporoQuoteAnalisi(datainizio, datafine, itemd.DataArrivo, itemd.DataPartenza, itemd.ListaAddebiti, _ListanalisiV2, nroospiteoggtip, true,idcanale,idsoggetto);
                                                    }
                                                }

                                                item.CamereAP += (itemtip.Quantita * nroggcamera);
                                                item.PresenzeAP += (itemtip.NumeroOspiti.Value * nroggcamera);
                                            }
                                        }
                                        foreach (var itemserv in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                        {
                                            _prenotazioniVvm.EffettuaForfait(itemd, itemserv, datainizio, datafine);
                                        }
                                    }

                                    foreach (var itemcomp in _prenotazioniVvm.ListaComponentiCalcolo)
                                    {

                                        foreach (var itemser in itemcomp.ListaAddebiti)
                                        {
                                            if (itemser.DataErogazione >= datainizio && itemser.DataErogazione <= datafine)
                                            {
                                                if (!swsolosoggiorno || (itemser.Servizio.htlTipoServizio == "A" || itemser.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault()))
                                                {
                                                    decimal valnetto = itemser.Valore - itemser.Sconto;
                                                    if (itemser.Quantita != 0) { valnetto = valnetto * itemser.Quantita; }
                                                    if (itemser.Servizio.htlTipoServizio == "A" || itemser.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
                                                    {
                                                        if (percscorporo != 0)
                                                        {
                                                            var valoresc = (valnetto * percscorporo / 100).Arrotonda(2);
                                                            valnetto = valnetto - valoresc;
                                                        }
                                                        // Revenue net of commission accumulates in
                                                        // ProdottoAP, with the same filters and deduction as
                                                        // ProdottoAC.
                                                        item.ProdottoAP += valnetto;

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
            }
            // Runs after both passes have filled the rows; every difference is current year minus
            // previous year.
            foreach (var itemanalisi in _ListanalisiV2)
            {
                itemanalisi.DifferenzaProdotto = itemanalisi.ProdottoAC - itemanalisi.ProdottoAP;
                itemanalisi.DifferenzaCamere = itemanalisi.CamereAC - itemanalisi.CamereAP;
                itemanalisi.DifferenzaPresenze = itemanalisi.PresenzeAC - itemanalisi.PresenzeAP;
                // The percentage is the ratio to last year minus 100: revenue 1500 against 1200
                // gives 125 - 100 = 25. With nothing last year but something this year it is set
                // to 100; when both are zero it keeps its default.
                if (itemanalisi.ProdottoAP != 0) { itemanalisi.PercentualeDifferenzaProdotto = (itemanalisi.ProdottoAC * 100 / itemanalisi.ProdottoAP).Arrotonda(2)-100; }
                else if (itemanalisi.ProdottoAC != 0) { itemanalisi.PercentualeDifferenzaProdotto = 100; }
                if (itemanalisi.CamereAP != 0) { itemanalisi.PercentualeDifferenzaCamere = (itemanalisi.CamereAC * 100 / itemanalisi.CamereAP).Arrotonda(2) - 100; }
                else if (itemanalisi.CamereAC != 0) { itemanalisi.PercentualeDifferenzaCamere = 100; }
                if (itemanalisi.PresenzeAP != 0) { itemanalisi.PercentualeDifferenzaPresenze = (itemanalisi.PresenzeAC * 100 / itemanalisi.PresenzeAP).Arrotonda(2) - 100; }
                else if (itemanalisi.PresenzeAC != 0) { itemanalisi.PercentualeDifferenzaPresenze = 100; }
            }

            // Rows are sorted by channel Id, then client Id, so the row for channel 0 comes before
            // any positive channel Id.
            var listar = new ObservableCollection<StampaAnalisi>(
                _ListanalisiV2.OrderBy(o => o.IdCanale)
                    .ThenBy(o => o.IdSoggetto));
            return listar;
        }
    }
}
