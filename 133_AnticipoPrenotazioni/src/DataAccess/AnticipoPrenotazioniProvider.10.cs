/*
 * Builds a day-by-day occupancy and revenue table for one structure from its active bookings that
 * end on or after a start date. Each booking is reloaded through PrenotazioniProvider and loaded
 * into a shared PrenotazioniVVM, which receives its guests and flat-rate charges. The code then
 * counts occupied rooms per night, by room type and by the booking's channel, and adds qualifying
 * charge values to the day and channel of each charge. ControlloDataMax grows the day list on
 * demand up to the latest night seen, tracked in the ref variable datmax, so it must run before
 * any day is looked up.
 */
using AnticipoPrenotazioni.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Prenotazioni.DataAccess;
using Prenotazioni.VVModel;
using System;
using System.Linq;
using PrenotazioniModel = Prenotazioni.Model;
using M = Libreria.Model;

namespace AnticipoPrenotazioni.DataAccess
{
    public partial class AnticipoPrenotazioniProvider
    {
        #region Carica Dati Gestionali
        /// <summary>
        /// The result holds consecutive days from datainizio up to the last counted night; if no
        /// booking adds a room night, the list is empty. Each First lookup throws
        /// InvalidOperationException when a day, room type or channel id is missing, so every type
        /// and channel used by a booking must be in listaTipologie and listaCanali.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<Model.DatiGiornoGT> CaricaDatiGT(int idstruttura,
                DateTime datainizio, System.Collections.ObjectModel.ObservableCollection<Model.Tipologierisorse> listaTipologie,
                System.Collections.ObjectModel.ObservableCollection<Model.Canali> listaCanali)
        {
            // Days are only appended after datmax, so the list stays in ascending date order.
            System.Collections.ObjectModel.ObservableCollection<Model.DatiGiornoGT> listaGT = new System.Collections.ObjectModel.ObservableCollection<Model.DatiGiornoGT>();
            // Starts one day before datainizio so the first ControlloDataMax call begins bridator
            // entries exactly at datainizio. Example: from 1 March, datmax is 28 February and the
            // first day added is 1 March.
            DateTime datmax = datainizio.AddDays(-1);
            DateTime datcam;
            // The provider both loads bookings and backs the view model; vmpren is reused for
            // every booking, with ItemCorrente and ListaComponentiCalcolo reset each time.
            PrenotazioniProvider provider = new PrenotazioniProvider();
            PrenotazioniVVM vmpren = new PrenotazioniVVM(provider);
            System.Collections.ObjectModel.ObservableCollection<StampaDettaglio> listastampa = new System.Collections.ObjectModel.ObservableCollection<Model.StampaDettaglio>();
            #region Preleva Prenotazioni
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Bookings in states CC, LA and CA are excluded; storico is the history row with
                // the highest Id, or null if there is none. The query is enumerated inside the
                // using block while the context is still open.
                var lista =
                        from Tpren in DNROC.prenotazioni
                        where Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataFine >= datainizio && Tpren.Stato != "CC" && Tpren.Stato != "LA" &&
                              Tpren.Stato != "CA"
                        select new { prenotazione = Tpren, storico = DNROC.storicoprenotazioni.Where(z => z.IdPrentotazione == Tpren.Id).OrderByDescending(o => o.Id).FirstOrDefault() };
                foreach (var itemprenotazione in lista)
                {
                    // Reloads the full booking with details, rooms and charges; a null result
                    // skips the booking.
                    Prenotazioni.Model.Prenotazioni itemcalcolo = provider.GetPrenotazioneById(itemprenotazione.prenotazione.Id);
                    //ricalcola
                    if (itemcalcolo != null)
                    {
                        vmpren.ItemCorrente = itemcalcolo;
                        decimal percservizio = 0;
                        // GiorniAnticipo is the lead time in whole days, for example booked on 10
                        // January for arrival on 25 January gives 15; a partial day is truncated
                        // by Days.
                        StampaDettaglio itemstampa = new Model.StampaDettaglio()
                        {
                            Descrizione = itemcalcolo.Descrizione,
                            DataArrivo = itemcalcolo.DataInizio,
                            DataPartenza = itemcalcolo.DataFine,
                            DataPrenotazione = itemcalcolo.DataPrenotazione,
                            GiorniAnticipo = (itemcalcolo.DataInizio - itemcalcolo.DataPrenotazione).Days
                        };
                        if (itemprenotazione.prenotazione.Stato == "CA")
                            itemstampa.DataCancellazione = itemprenotazione.storico.DataModifica;
                        // Each of these lookups uses First, which throws if no entry has the
                        // booking's id.
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdClifor))
                            itemstampa.CodiceClifor = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdCanale))
                            itemstampa.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdMercato))
                            itemstampa.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;
                        // Camera is filled only when the first detail has at least one room, and
                        // it takes that first room's code.
                        if (itemcalcolo.ListaDettaglio.Count() != 0 && itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0)
                            itemstampa.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;
                        itemstampa.Progressivo = itemcalcolo.Progressivo;
                        itemstampa.DataScadenza = itemcalcolo.DataScadenza;
                        // Pax and Presenze start at zero and are accumulated over all details and
                        // rooms below.
                        itemstampa.Pax = 0;
                        itemstampa.Presenze = 0;
                        // The component list is rebuilt for each booking so charges from the
                        // previous booking are not totalled again; in state EA it starts with one
                        // empty component.
                        vmpren.ListaComponentiCalcolo = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();
                        if (itemcalcolo.Stato == "EA")
                            vmpren.ListaComponentiCalcolo.Add(new Prenotazioni.Model.Prenotazionicomponenti() { ListaAddebiti = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Addebiti>() });
                        System.Collections.ObjectModel.ObservableCollection<PrenotazioniModel.Prenotazionirisorse> listarisorse = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();
                        //carico le presenze delle camere
                        foreach (var itemd in itemcalcolo.ListaDettaglio)
                        {
                            // Counts nights: arrival 1 March and departure 4 March gives (3 March
                            // - 1 March).Days + 1 = 3.
                            int numerogiorni = (itemd.DataPartenza.AddDays(-1) - itemd.DataArrivo).Days + 1;
                            //camere singole
                            foreach (var itemprC in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                            {
                                vmpren.EffettuaEntrataOspiti(itemd, itemprC.NumeroOspiti, itemd.DataArrivo, itemd.DataPartenza.AddDays(-1));
                                itemstampa.Pax += itemprC.NumeroOspiti;
                                itemstampa.Presenze += itemprC.NumeroOspiti * numerogiorni; //presenze
                            }
                            //camere incluse
                            foreach (var itemprC in itemd.ListaCamere.Where(x => x.swNuovoArrivo == null || x.swNuovoArrivo == false))
                            {
                                DateTime dainizioriga = itemd.DataArrivo;
                                DateTime dafineriga = itemd.DataPartenza.AddDays(-1);
                                if (!FunzioniNumeriche.IsNullOrZero(itemprC.DataInizio))
                                    dainizioriga = itemprC.DataInizio.Value;
                                if (!FunzioniNumeriche.IsNullOrZero(itemprC.DataFine))
                                    dafineriga = itemprC.DataFine.Value;
                                // The day list has to reach dafineriga before the loop, because
                                // the First below needs every night to exist.
                                ControlloDataMax(listaGT, ref datmax, dafineriga, listaTipologie, listaCanali);
                                for (datcam = dainizioriga; datcam <= dafineriga; datcam = datcam.AddDays(1))
                                {
                                    // Nights before datainizio are skipped because those days are
                                    // never created.
                                    if (datcam >= datainizio)
                                    {
                                        // Each night adds one to the day total, to the room's type
                                        // and to the booking's channel.
                                        DatiGiornoGT itemgt = listaGT.First(x => x.Data == datcam);
                                        itemgt.TotaleOccupazione++;
                                        DatiTipologieGT tipgt = itemgt.ListaTipologie.First(x => x.Id == itemprC.IdTipologieRisorse);
                                        tipgt.Occupazione++;
                                        DatiCanaliGT canalegt = itemgt.ListaCanali.First(x => x.Id == itemcalcolo.IdCanale);
                                        canalegt.Occupazione++;
                                    }
                                }
                            }
                            // Room-type lines add their whole Quantita for every night of the
                            // detail's stay.
                            foreach (var itemtipcam in itemd.ListaTipologie)
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(itemtipcam.NumeroOspiti))
                                {
                                    int qt = 0;
                                    while (qt < itemtipcam.Quantita)
                                    {
                                        int? numospiti = itemtipcam.NumeroOspiti;
                                        // Integer division: 5 guests over 2 rooms gives 2 per
                                        // room, so Pax grows by 4 and the remainder is dropped.
                                        int ospsingola = numospiti.Value / itemtipcam.Quantita;
                                        vmpren.EffettuaEntrataOspiti(itemd, ospsingola, datainizio, datmax);
                                        itemstampa.Pax += ospsingola;
                                        itemstampa.Presenze += ospsingola * numerogiorni; //presenze
                                        qt++;
                                    }
                                }
                                DateTime dainizioriga = itemd.DataArrivo;
                                DateTime dafineriga = itemd.DataPartenza.AddDays(-1);
                                ControlloDataMax(listaGT, ref datmax, dafineriga, listaTipologie, listaCanali);
                                for (datcam = dainizioriga; datcam <= dafineriga; datcam = datcam.AddDays(1))
                                {
                                    if (datcam >= datainizio)
                                    {
                                        DatiGiornoGT itemgt = listaGT.First(x => x.Data == datcam);
                                        itemgt.TotaleOccupazione += itemtipcam.Quantita;
                                        DatiTipologieGT tipgt = itemgt.ListaTipologie.First(x => x.Id == itemtipcam.IdTipologieRisorse);
                                        tipgt.Occupazione += itemtipcam.Quantita;
                                        DatiCanaliGT canalegt = itemgt.ListaCanali.First(x => x.Id == itemcalcolo.IdCanale);
                                        canalegt.Occupazione += itemtipcam.Quantita;
                                    }
                                }
                            }
                            //carico i forfait
                            foreach (var itemforfait in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                            {
                                vmpren.EffettuaForfait(itemd, itemforfait, datainizio, datmax);
                            }
                        }
                        //totalizzo camere
                        foreach (var item in vmpren.ListaComponentiCalcolo)
                        {
                            foreach (var addebito in item.ListaAddebiti)
                            {
                                // Only charges whose service type is A or whose department has
                                // swRicavoMedioSoggiorno set are counted.
                                if (addebito.Servizio.htlTipoServizio == "A" || addebito.Reparto.swRicavoMedioSoggiorno == true)
                                {
                                    // Net value is (Valore - Sconto) times Quantita, with a zero
                                    // quantity treated as one; Valore 100, Sconto 10 and Quantita
                                    // 3 give 270.
                                    decimal valore = addebito.Valore - addebito.Sconto;
                                    if (addebito.Quantita != 0)
                                        valore *= addebito.Quantita;
                                    if (addebito.Servizio.htlTipoServizio == "A" || addebito.Reparto.swRicavoMedioSoggiorno == true)
                                    {
                                        if (percservizio != 0)
                                        {
                                            //separo il servizio dal costo
                                            decimal servizio = FunzioniNumeriche.Arrotonda(valore * percservizio / 100, 2);
                                            valore -= servizio;
                                        }
                                        itemstampa.ImportoSoggiorno = FunzioniNumeriche.AggiungiValore(itemstampa.ImportoSoggiorno, valore);
                                        // Arrangiamento keeps the service code of the first
                                        // qualifying charge.
                                        if (string.IsNullOrEmpty(itemstampa.Arrangiamento))
                                            itemstampa.Arrangiamento = addebito.Servizio.Codice;
                                    }
                                    // Totale collects the same net values as ImportoSoggiorno.
                                    itemstampa.Totale = FunzioniNumeriche.AggiungiValore(itemstampa.Totale, valore);
                                    // Revenue goes to the charge's own date, so a charge dated on
                                    // or after datainizio must fall on a day already created by
                                    // ControlloDataMax, or First throws.
                                    if (addebito.DataAddebito >= datainizio)
                                    {
                                        DatiGiornoGT itemgt = listaGT.First(x => x.Data == addebito.DataAddebito);
                                        itemgt.Revenue += valore;
                                        DatiCanaliGT canalegt = itemgt.ListaCanali.First(x => x.Id == itemcalcolo.IdCanale);
                                        canalegt.Revenue += valore;
                                    }
                                }
                            }
                        }
                        // Bookings in any state other than EA are always listed; EA bookings only
                        // when their total is non-zero.
                        if (itemprenotazione.prenotazione.Stato != "EA" || !FunzioniNumeriche.IsNullOrZero(itemstampa.Totale))
                            listastampa.Add(itemstampa);
                    }
                }
            }
            #endregion
            // Only the daily table is returned.
            return listaGT;
        }
        /// <summary>
        /// Appends one zeroed day for each date after datmax through datfincam, then moves datmax
        /// forward. With datmax 2 March and datfincam 5 March it adds 3, 4 and 5 March and sets
        /// datmax to 5 March. It does nothing when datfincam is not later than datmax.
        /// </summary>
        private void ControlloDataMax(System.Collections.ObjectModel.ObservableCollection<Model.DatiGiornoGT> listaGT,
                ref DateTime datmax, DateTime datfincam, System.Collections.ObjectModel.ObservableCollection<Model.Tipologierisorse> listaTipologie,
                System.Collections.ObjectModel.ObservableCollection<Model.Canali> listaCanali)
        {
            if (datfincam <= datmax)
                return;
            for (DateTime datgt = datmax.AddDays(1); datgt <= datfincam; datgt = datgt.AddDays(1))
            {
                // Each new day gets its own type and channel lists, so counters are never shared
                // between days.
                DatiGiornoGT newdato = new DatiGiornoGT()
                {
                    Data = datgt,
                    ListaTipologie = new System.Collections.ObjectModel.ObservableCollection<Model.DatiTipologieGT>(),
                    ListaCanali = new System.Collections.ObjectModel.ObservableCollection<Model.DatiCanaliGT>()
                };
                //tipologie
                foreach (var item in listaTipologie)
                    newdato.ListaTipologie.Add(new Model.DatiTipologieGT() { Id = item.Id, Codice = item.Codice });
                //canali
                foreach (var item in listaCanali)
                    newdato.ListaCanali.Add(new Model.DatiCanaliGT() { Id = item.Id });
                listaGT.Add(newdato);
            }
            datmax = datfincam;
        }
        #endregion
    }
}
