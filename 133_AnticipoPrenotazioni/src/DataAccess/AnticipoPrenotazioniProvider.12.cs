/*
 * Builds a day-by-day occupancy and revenue forecast for one property over an inclusive date
 * range, split into a rooms list and a suites list. Each booking that overlaps the range and is
 * not in state CC, LA or CA is reloaded in full, and its detail lines are walked. Nights per room
 * or typology raise per-day occupancy counters. Qualifying charges are totalled into a per-booking
 * print row and, when dated inside the range, added to that day's revenue. One PrenotazioniVVM is
 * reused: ItemCorrente and ListaComponentiCalcolo are reset per booking before its guest-entry and
 * flat-charge methods run, and the component list is read back afterwards; finally, resources of
 * CC bookings mark days as closed.
 */
using AnticipoPrenotazioni.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Controlli;
using Prenotazioni.DataAccess;
using Prenotazioni.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace AnticipoPrenotazioni.DataAccess
{
    public partial class AnticipoPrenotazioniProvider
    {

        /// <summary>
        /// Caricamento dati per la stampa dell'Anticipo Prenotazioni
        /// </summary>
        /// <param name="listarooms">Dati giornalieri di occupazione e ricavo delle camere</param>
        /// <param name="listasuite">Dati giornalieri di occupazione e ricavo delle suite</param>

        internal void CaricaDatiForecastMeltetor(int idstruttura, DateTime datainizio, DateTime datafine, out ObservableCollection<DatiForecastMeltetor> listarooms,
            out ObservableCollection<DatiForecastMeltetor> listasuite)
        {
            // Both lists get exactly one entry per day, stepping from datainizio. Every later
            // lookup uses First on Data, so a night whose DateTime is not one of these values (for
            // example one with a different time of day) makes First throw. If datafine is before
            // datainizio, both lists stay empty.
            listarooms = new ObservableCollection<DatiForecastMeltetor>();
            listasuite = new ObservableCollection<DatiForecastMeltetor>();
            for (var giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
            {
                listarooms.Add(new DatiForecastMeltetor { Data = giorno });
                listasuite.Add(new DatiForecastMeltetor { Data = giorno });
            }

            // The same provider builds the view-model and reloads each booking, so both work
            // against one provider instance.
            PrenotazioniProvider prp = new PrenotazioniProvider();
            var PrenotazioniVVM = new PrenotazioniVVM(prp);
            var listastampa = new ObservableCollection<StampaDettaglio>();
            // Both queries are enumerated while this context is open; the context is disposed only
            // after the closed-room pass at the end.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Overlap is inclusive at both ends, so a booking that departs on datainizio is
                // still loaded even though bridator departure night is never counted.
                var QPren = DNROC.prenotazioni.Where(Tpren => Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataFine >= datainizio && Tpren.DataInizio <= datafine
                && Tpren.Stato != "CC" && Tpren.Stato != "LA" && Tpren.Stato != "CA")
                    .Select(Tpren => new
                    {
                        prenotazione = Tpren,
                        storico = DNROC.storicoprenotazioni.Where(o => o.IdPrentotazione == Tpren.Id).OrderByDescending(o => o.Id).FirstOrDefault()
                    }).OrderBy(o => o.prenotazione.DataInizio).ThenBy(o => o.prenotazione.Progressivo);

                // The query runs here. Each row also carries the history entry with the highest Id
                // for that booking, or null when there is none.
                foreach (var datipren in QPren)
                {
                    // Reloads the full booking with bridator detail, rooms, typologies and charges,
                    // because the projected row carries none of them.
                    Prenotazioni.Model.Prenotazioni itemcalcolo = prp.GetPrenotazioneById(datipren.prenotazione.Id);
                    // A booking that cannot be reloaded is skipped completely: it adds no print
                    // row, occupancy or revenue.
                    if (itemcalcolo != null)
                    {
                        // Sums this booking's revenue that falls on days inside the range.
                        decimal revenue = 0;
                        // The view-model's methods called below act on this booking through
                        // ItemCorrente.
                        PrenotazioniVVM.ItemCorrente = itemcalcolo;

                        decimal percbb = 0;
                        StampaDettaglio dettagliostampa = new StampaDettaglio
                        {
                            Descrizione = itemcalcolo.Descrizione,
                            DataArrivo = itemcalcolo.DataInizio,
                            DataPartenza = itemcalcolo.DataFine,
                            DataPrenotazione = itemcalcolo.DataPrenotazione,
                        };
                        if(datipren.prenotazione.Stato=="CA") dettagliostampa.DataCancellazione=datipren.storico.DataModifica;
                        // Whole days from booking to arrival, truncated by TimeSpan.Days. For
                        // example, booked 1 March and arriving 15 March gives 14.
                        dettagliostampa.GiorniAnticipo = (itemcalcolo.DataInizio.Subtract(itemcalcolo.DataPrenotazione)).Days;
                        // A null or zero id leaves the field empty. A non-zero id missing from the
                        // lookup list makes First throw.
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdClifor))
                            dettagliostampa.CodiceClifor = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdCanale))
                            dettagliostampa.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdMercato))
                            dettagliostampa.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;

                        // Only the first room of the first detail line is shown, and only when
                        // both collections are non-empty.
                        if ((itemcalcolo.ListaDettaglio.Count() != 0) && (itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0))
                            dettagliostampa.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;

                        dettagliostampa.Progressivo = itemcalcolo.Progressivo;
                        dettagliostampa.DataScadenza = itemcalcolo.DataScadenza;
                        // Pax and Presenze start at zero and accumulate over every detail line of
                        // this booking.
                        dettagliostampa.Pax = 0;
                        dettagliostampa.Presenze = 0;
                        // A fresh list per booking keeps components from the previous booking out
                        // of the charge loop below. For state EA, one empty component is seeded
                        // first.
                        PrenotazioniVVM.ListaComponentiCalcolo = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();
                        if (itemcalcolo.Stato == "EA")  //Per ora CAPARRE no, perchè bisogna elaborarli in maniera differente
                            PrenotazioniVVM.ListaComponentiCalcolo.Add(new Prenotazioni.Model.Prenotazionicomponenti { ListaAddebiti = new ObservableCollection<Prenotazioni.Model.Addebiti>() });
                        var ListaCamere = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();

                        foreach (var itemd in itemcalcolo.ListaDettaglio)
                        {
                            int swtipologia = 0;
                            // Counts nights. For arrival on the 10th and departure on the 13th:
                            // (12 - 10) + 1 = 3, so the departure day is never a night.
                            int numgg = ((itemd.DataPartenza.AddDays(-1)) - itemd.DataArrivo).Days + 1; //Si toglie una data perchè la data di partenza non è da calcolare
                            // Only rooms that start on the arrival day, or have no start of their
                            // own, count as arriving guests. Their entry is registered from
                            // arrival to the night before departure.
                            foreach (var itemri in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                            {
                                PrenotazioniVVM.EffettuaEntrataOspiti(itemd, itemri.NumeroOspiti, itemd.DataArrivo, itemd.DataPartenza.AddDays(-1));
                                dettagliostampa.Pax += itemri.NumeroOspiti;
                                // Guests times nights. For example, 2 guests over 3 nights add 2
                                // to Pax and 6 to Presenze.
                                dettagliostampa.Presenze += itemri.NumeroOspiti * numgg;
                            }

                            foreach (var itemri in itemd.ListaCamere.Where(x => x.swNuovoArrivo != true))
                            { //Prima di chiamare Entrataospiti, occorre caricare la lista dettagli addebiti
                                //Imputa su room forecast a seconda della tipologia di risorsa
                                DateTime datainiziosogg = itemd.DataArrivo;
                                DateTime datafinesogg = itemd.DataPartenza.AddDays(-1);
                                // A room with bridator own DataInizio or DataFine covers only that part
                                // of the stay. Without them it covers arrival through the night
                                // before departure.
                                if (!FunzioniNumeriche.IsNullOrZero(itemri.DataInizio))
                                    datainiziosogg = itemri.DataInizio.Value;
                                if (!FunzioniNumeriche.IsNullOrZero(itemri.DataFine))
                                    datafinesogg = itemri.DataFine.Value;
                                // Walks every night of the room's span, inclusive at both ends.
                                // Only nights inside the requested range are counted.
                                for (DateTime datcam = datainiziosogg; datcam <= datafinesogg; datcam = datcam.AddDays(1))
                                {
                                    if (datcam >= datainizio && datcam <= datafine)
                                    { //Considero solo le presenze nelle date necessarie
                                        // The first typology seen on a night inside the range
                                        // decides, for the whole detail line, whether bridator revenue
                                        // later goes to rooms or to suites.
                                        if (swtipologia == 0)
                                            swtipologia = itemri.IdTipologieRisorse;
                                        // The code from TipoTipologia is split into digits. The
                                        // tens digit picks the list: 1 means rooms, any other
                                        // value means suites. The units digit picks counter 1 to
                                        // 5. For example, 23 adds to suites and Occupazione3. A
                                        // units digit outside 1 to 5 raises only
                                        // TotaleOccupazione.
                                        int codtipoloq = TipoTipologia(itemri.IdTipologieRisorse);
                                        int numlett = codtipoloq % 10;
                                        codtipoloq = codtipoloq / 10;
                                        if (codtipoloq == 1)
                                        {
                                            // Fails with an exception when datcam has no entry
                                            // with exactly the same DateTime.
                                            DatiForecastMeltetor DatiRoom = listarooms.First(x => x.Data == datcam);
                                            DatiRoom.TotaleOccupazione++;
                                            if (numlett == 1) DatiRoom.Occupazione1++;
                                            else if (numlett == 2) DatiRoom.Occupazione2++;
                                            else if (numlett == 3) DatiRoom.Occupazione3++;
                                            else if (numlett == 4) DatiRoom.Occupazione4++;
                                            else if (numlett == 5) DatiRoom.Occupazione5++;
                                        }
                                        else
                                        {
                                            DatiForecastMeltetor DatiSuite = listasuite.First(x => x.Data == datcam);
                                            DatiSuite.TotaleOccupazione++;
                                            if (numlett == 1) DatiSuite.Occupazione1++;
                                            else if (numlett == 2) DatiSuite.Occupazione2++;
                                            else if (numlett == 3) DatiSuite.Occupazione3++;
                                            else if (numlett == 4) DatiSuite.Occupazione4++;
                                            else if (numlett == 5) DatiSuite.Occupazione5++;
                                        }
                                    }
                                }
                            }

                            //Se non ci sono camere, utilizza le tipologie
                            foreach (var itemti in itemd.ListaTipologie)
                            {
                                // Guests are only registered when the typology has a non-zero
                                // guest count. Its occupancy is still counted below either way.
                                if (!FunzioniNumeriche.IsNullOrZero(itemti.NumeroOspiti))
                                {
                                    // A Quantita of zero skips this loop, so the division below
                                    // never runs with a zero divisor.
                                    for (int i = 0; i < itemti.Quantita; i++)
                                    {
                                        // Integer division drops the remainder. For example, 5
                                        // guests over Quantita 2 gives 2 per unit, so Pax grows by
                                        // 4.
                                        int numospq = itemti.NumeroOspiti.Value / itemti.Quantita;
                                        // Unlike the room case, the entry is registered over the
                                        // requested range rather than the stay.
                                        PrenotazioniVVM.EffettuaEntrataOspiti(itemd, numospq, datainizio, datafine);
                                        dettagliostampa.Pax += numospq;
                                        dettagliostampa.Presenze += numospq * numgg;
                                    }
                                }
                                DateTime datainiziosogg = itemd.DataArrivo;
                                DateTime datafinesogg = itemd.DataPartenza.AddDays(-1);
                                // Typology rows have no dates of their own, so they always cover
                                // arrival through the night before departure.
                                for (DateTime datcam = datainiziosogg; datcam <= datafinesogg; datcam = datcam.AddDays(1))
                                {
                                    if (datcam >= datainizio && datcam <= datafine)
                                    { //Considero solo le presenze nelle date necessarie
                                        if (swtipologia == 0)
                                            swtipologia = itemti.IdTipologieRisorse;
                                        int codtipoloq = TipoTipologia(itemti.IdTipologieRisorse);
                                        int numlett = codtipoloq % 10;
                                        codtipoloq = codtipoloq / 10;
                                        if (codtipoloq == 1)
                                        {
                                            DatiForecastMeltetor DatiRoom = listarooms.First(x => x.Data == datcam);
                                            // Each in-range night adds the whole quantity. For
                                            // example, 3 units of code 12 over 2 in-range nights
                                            // add 3 to TotaleOccupazione and 3 to Occupazione2 on
                                            // each of those two days.
                                            DatiRoom.TotaleOccupazione += itemti.Quantita;
                                            if (numlett == 1) DatiRoom.Occupazione1 += itemti.Quantita;
                                            else if (numlett == 2) DatiRoom.Occupazione2 += itemti.Quantita;
                                            else if (numlett == 3) DatiRoom.Occupazione3 += itemti.Quantita;
                                            else if (numlett == 4) DatiRoom.Occupazione4 += itemti.Quantita;
                                            else if (numlett == 5) DatiRoom.Occupazione5 += itemti.Quantita;
                                        }
                                        else
                                        {
                                            DatiForecastMeltetor DatiSuite = listasuite.First(x => x.Data == datcam);
                                            DatiSuite.TotaleOccupazione += itemti.Quantita;
                                            if (numlett == 1) DatiSuite.Occupazione1 += itemti.Quantita;
                                            else if (numlett == 2) DatiSuite.Occupazione2 += itemti.Quantita;
                                            else if (numlett == 3) DatiSuite.Occupazione3 += itemti.Quantita;
                                            else if (numlett == 4) DatiSuite.Occupazione4 += itemti.Quantita;
                                            else if (numlett == 5) DatiSuite.Occupazione5 += itemti.Quantita;
                                        }
                                    }
                                }
                            }
                            //Aggiunge le "Quote flat" non gestite riga per riga
                            foreach (var itemad in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                            {
                                // Flat charges are passed with the requested range, not the stay
                                // dates.
                                PrenotazioniVVM.EffettuaForfait(itemd, itemad, datainizio, datafine);
                            }
                            //Aggiunge tutti i dettagli sui reparti
                            foreach (var itemcc in PrenotazioniVVM.ListaComponentiCalcolo.Where(x => x.IdPrenotazioniDettaglio == itemd.Id))
                            {
                                foreach (var addebito in itemcc.ListaAddebiti)
                                {
                                    // Charges whose service type is not A and whose department
                                    // lacks the flag are ignored entirely. They reach neither
                                    // ImportoSoggiorno, Totale nor the daily revenue.
                                    if (addebito.Servizio.htlTipoServizio == "A" || addebito.Reparto.swRicavoMedioSoggiorno == true)  //Se non è BB o non è marcato come SoggiornoSenzaVitto
                                    { //Aggiungi solo se si tratta di un ricavo di soggiorno
                                        // Net of discount, multiplied by quantity unless that is
                                        // zero. For example, Valore 100, Sconto 10 and Quantita 2
                                        // give 180.
                                        decimal importo = addebito.Valore - addebito.Sconto;
                                        if (addebito.Quantita != 0) importo *= addebito.Quantita;
                                        if (addebito.Servizio.htlTipoServizio == "A" || addebito.Reparto.swRicavoMedioSoggiorno == true)
                                        {
                                            if (percbb != 0)
                                            {
                                                decimal? seprod = FunzioniNumeriche.Arrotonda(importo * percbb / 100, 2);
                                                importo = importo - (decimal)seprod;
                                            }
                                            // The inner condition repeats the outer one, so
                                            // ImportoSoggiorno and Totale always receive the same
                                            // amount in this loop.
                                            dettagliostampa.ImportoSoggiorno = FunzioniNumeriche.AggiungiValore(dettagliostampa.ImportoSoggiorno, importo);
                                            // The arrangement is the service code of the first
                                            // qualifying charge met.
                                            if (string.IsNullOrEmpty(dettagliostampa.Arrangiamento) == true)
                                                dettagliostampa.Arrangiamento = addebito.Servizio.Codice;
                                        }
                                        dettagliostampa.Totale = FunzioniNumeriche.AggiungiValore(dettagliostampa.Totale, importo);
                                        //Per la conversione a Room Forecast, vengono analizzate solo i ricavi da Solo Camera
                                        //Poichè il servizio che non sia Solo Camera sarà sempre presente in un servizio Solo Camera

                                        //Per quanto riguarda la generazione di room forecast, li vengono considerati solamente 
                                        //Addebiti che sono da oggi in poi, non quelli passati

                                        if (addebito.DataAddebito != null && addebito.DataAddebito >= datainizio && addebito.DataAddebito <= datafine)
                                        {
                                            DatiForecastMeltetor DatiRoomSuite;
                                            // The target list comes from swtipologia. That is the
                                            // first typology with an in-range night on this detail
                                            // line, not the charge's own typology. It stays 0 when
                                            // the line had no in-range night. The day lookup also
                                            // needs DataAddebito to match an entry's Data exactly.
                                            int codtipologia = TipoTipologia(swtipologia);
                                            int numlett = codtipologia % 10;
                                            codtipologia = codtipologia / 10;
                                            if (codtipologia == 1)
                                                DatiRoomSuite = listarooms.First(x => x.Data == addebito.DataAddebito);
                                            else
                                                DatiRoomSuite = listasuite.First(x => x.Data == addebito.DataAddebito);
                                            DatiRoomSuite.RevenueBB += importo;
                                            revenue += importo;
                                        }
                                    }
                                }
                            }
                        }
                        // Every booking gets a row except one in state EA whose total is null or
                        // zero.
                        if (datipren.prenotazione.Stato != "EA" || !FunzioniNumeriche.IsNullOrZero(dettagliostampa.Totale))
                            listastampa.Add(dettagliostampa);
                    }
                }

                // Resources of CC bookings overlapping the range. Unlike stays, their DataFine day
                // is counted too.
                var QPerdite = DNROC.prenotazionirisorse.Where(Tprer => Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura && Tprer.DataFine >= datainizio && Tprer.DataInizio <= datafine
                && Tprer.prenotazionidettaglio.prenotazioni.Stato == "CC").Select(Tprer => new
                {
                    datainizio = (DateTime)Tprer.DataInizio,
                    datafine = (DateTime)Tprer.DataFine,
                    idtipologia = Tprer.risorse.IdTipologieRisorse,
                });

                foreach (var itempers in QPerdite)
                {
                    DatiForecastMeltetor DatiRoomSuite;
                    // A resource without a typology is treated as code 0. Only the tens digit is
                    // kept, so it lands in the suites list.
                    int codtipologia = TipoTipologia(itempers.idtipologia ?? 0);
                    codtipologia = codtipologia / 10;
                    // The span is clamped to the range. For example, a resource from 28 Feb to 5
                    // Mar with range 1 to 3 Mar adds one TotaleChiuse on each of 1, 2 and 3 March.
                    DateTime dagg = itempers.datainizio;
                    if (dagg < datainizio) dagg = datainizio;
                    DateTime dagg2 = itempers.datafine;
                    if (dagg2 > datafine) dagg2 = datafine;
                    for (DateTime giorno = dagg; giorno <= dagg2; giorno = giorno.AddDays(1))
                    {
                        if (codtipologia == 1)
                            DatiRoomSuite = listarooms.First(x => x.Data == giorno);
                        else
                            DatiRoomSuite = listasuite.First(x => x.Data == giorno);
                        DatiRoomSuite.TotaleChiuse++;
                    }
                }
            }
        }


    }
}
