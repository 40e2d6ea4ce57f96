/*
 * Manages the stored charges of reservations and the discounts applied to them. A penalty taken at
 * the cash desk is booked onto a catch-all reservation component kept for each property, and that
 * component is created on first use. AggiornaAddebitiOspite regenerates the dated charges of one
 * guest component from a reservation charge. It shares its context and its list of earlier charges
 * with AggiornaAddebitoPeriodico, which takes each reused charge off that list so the caller can
 * delete whatever is left. CalcolaSconti chains CalcolaSconto over the discount list, reading
 * department ids from the shared listareparti field.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Funzioni;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        #region Prenotazioni

        /// <summary>
        /// Books the first detail line of a cash document as a charge on the component of the
        /// property's open "CASSA" reservation, with quantity 1 and type "C". The cash document
        /// must have at least one detail line, and that line's IdServizi, IdReparto and Valore must
        /// be set, or First and Value throw.
        /// </summary>
        internal void AggiornaAddebitoPenale(Cassa cassacorrente)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var idcomponente = 0;
                // Joins reservation, detail and component, and keeps the reservation plus the
                // component Id, so the match yields the id the new charge must reference.
                var cassae = DNROC.prenotazioni
                    .Join(DNROC.prenotazionidettaglio,
                    Tpren => Tpren.Id,
                    Tprendett => Tprendett.IdPrenotazione,
                    (Tpren, Tprendett) => new { Tpren, Tprendett })
                    .Join(DNROC.prenotazionicomponenti,
                    Tprendett => Tprendett.Tprendett.Id,
                    Tprencomp => Tprencomp.IdPrenotazioniDettaglio,
                    (h, Tprencomp) => new { h.Tpren, Tprencomp.Id })
                    .FirstOrDefault(z => z.Tpren.Descrizione == "CASSA" && z.Tpren.Stato == "EA" && z.Tpren.IdStrutturaRicettiva == cassacorrente.IdStrutturaRicettiva);
                // When no such reservation exists, the code builds the whole reservation, detail
                // and component chain with a fixed wide date range.
                if (cassae == null)
                {
                    var prn = new prenotazioni()
                    {
                        Stato = "EA",
                        Descrizione = "CASSA",
                        DataPrenotazione = DateTime.Today.Date,
                        DataInizio = new DateTime(2013, 1, 1),
                        DataFine = new DateTime(9999, 12, 31),
                        IdStrutturaRicettiva = cassacorrente.IdStrutturaRicettiva
                    };
                    DNROC.prenotazioni.Add(prn);
                    // Saving here fills in prn.Id, which the detail needs as its foreign key; the
                    // same holds for prnd.Id before the component is created.
                    DNROC.SaveChanges();

                    var prnd = new prenotazionidettaglio()
                    {
                        IdPrenotazione = prn.Id,
                        DataArrivo = prn.DataInizio,
                        DataPartenza = prn.DataFine,
                        Descrizione = prn.Descrizione
                    };
                    DNROC.prenotazionidettaglio.Add(prnd);
                    DNROC.SaveChanges();

                    var prc = new prenotazionicomponenti() { IdPrenotazioniDettaglio = prnd.Id };
                    DNROC.prenotazionicomponenti.Add(prc);
                    DNROC.SaveChanges();
                    // The component is saved first so that its generated Id can be stored on the
                    // charge.
                    idcomponente = prc.Id;
                }
                else idcomponente = cassae.Id;
                var item = cassacorrente.ListaDettaglio.First();
                var addebito = new addebiti();
                addebito.IdCassa = cassacorrente.Id;
                addebito.IdPrenotazioniComponenti = idcomponente;
                addebito.IdServizi = item.IdServizi.Value;
                addebito.IdReparto = item.IdReparto.Value;
                addebito.Quantita = 1;
                addebito.Valore = item.Valore.Value;
                addebito.DataOraRegistrazione = DateTime.Now;
                addebito.DataAddebito = cassacorrente.DataDocumento;
                addebito.DataErogazione = cassacorrente.DataDocumento;
                addebito.Utente = InfoGlobali.CodiceUtente;
                addebito.Addebito = "C";
                DNROC.addebiti.Add(addebito);
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Rebuilds the charges of one guest component for one reservation charge across bridator
        /// period, then deletes any earlier uncashed charges that were not regenerated.
        /// </summary>
        private void AggiornaAddebitiOspite(int iditemd, int iditemc, int ospite, int iditemad)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var itemd = DNROC.prenotazionidettaglio.Include("prenotazioniaddebiti").Include("prenotazioniaddebiti.articoli")
                    .First(x => x.Id == iditemd);
                var itemc = DNROC.prenotazionicomponenti.First(x => x.Id == iditemc);
                var itemad = DNROC.prenotazioniaddebiti.Include("articoli").First(x => x.Id == iditemad);

                // Earlier charges are those for this reservation charge and component that have no
                // cash document yet (IdCassa null or 0). Every charge that is regenerated is
                // removed from this list, so what remains at the end is stale and gets deleted.
                var listaaddebitiprecedenti = new ObservableCollection<addebiti>(DNROC.addebiti
                    .Where(x => x.IdPrenotazioniAddebiti == itemad.Id
                        && (x.IdCassa == null || x.IdCassa == 0) && x.IdPrenotazioniComponenti == itemc.Id));

                var datainizio = itemad.DataInizio;
                // With no end date, charges run up to the night before departure. For example, a
                // departure on 10 June gives a last charge on 9 June.
                var datafine = !itemad.DataFine.HasValue ? itemd.DataPartenza.AddDays(-1) : itemad.DataFine.Value;
                var tipop = 1;
                // Periodicita is the step in days. When it is null or 0, the end date collapses to
                // the start date, so the loop produces exactly one charge.
                if (itemad.Periodicita.HasValue && itemad.Periodicita != 0) tipop = itemad.Periodicita.Value;
                else datafine = itemad.DataInizio;
                // A value of 30 is handled as a calendar month through AddMonths. Starting on 31
                // January, the dates are 31 January, then the end of February, then the 28th or
                // 29th of each later month.
                if (tipop == 30)
                {
                    for (var data = datainizio; data <= datafine; data = data.AddMonths(1))
                    {
                        this.AggiornaAddebitoPeriodico(DNROC, itemd, itemad, ospite, data, itemc, listaaddebitiprecedenti);
                    }
                }
                else
                {
                    // Example: start 1 June, end 9 June and step 7 give charges on 1 June and 8
                    // June. If the start date is after the end date, no charge is produced and
                    // every earlier uncashed charge is deleted.
                    for (var data = datainizio; data <= datafine; data = data.AddDays(tipop))
                    {
                        this.AggiornaAddebitoPeriodico(DNROC, itemd, itemad, ospite, data, itemc, listaaddebitiprecedenti);
                    }
                }
                if (listaaddebitiprecedenti.Count() != 0)
                {
                    foreach (var add in listaaddebitiprecedenti) DNROC.addebiti.Remove(add);
                }
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Decides from TipoAddebito whether this guest owes the charge on this date. It then
        /// updates the matching stored charge or creates a new one, and it uses the caller's
        /// context, which the caller saves.
        /// </summary>
        internal void AggiornaAddebitoPeriodico(LibreriaDBContext DNROC, prenotazionidettaglio itemd, prenotazioniaddebiti itemad, int ospite,
            DateTime dataaddebito, prenotazionicomponenti itemc, ObservableCollection<addebiti> listaaddebitiprecedenti)
        {
            addebiti addebitogestioneprecedente = null;
            bool DaInserire = false;
            switch (itemad.TipoAddebito)
            {
                // "P" applies to every guest, with one exception for an article of service type
                // "A". The guest is skipped if the same detail has another type-"A" charge with
                // the same start date whose TipoAddebito is this guest's number. For example,
                // guest 2 does not get the "P" charge when a "2" charge exists for that date.
                case "P":
                    DaInserire = true;
                    if (itemad.articoli.htlTipoServizio == "A" && itemd.prenotazioniaddebiti
                        .FirstOrDefault(a => a.articoli.htlTipoServizio == "A" && a.DataInizio == itemad.DataInizio && a.TipoAddebito == ospite.ToString("0")) != null) DaInserire = false;
                    break;
                case "C":
                    // "C" is charged only to guest number 1.
                    if (ospite == 1) DaInserire = true;
                    break;
                case "1":
                case "2":
                case "3":
                case "4":
                case "5":
                case "6":
                case "7":
                case "8":
                case "9":
                    // A digit type is charged only to the guest whose position matches that digit.
                    if (ospite.ToString("0") == itemad.TipoAddebito) DaInserire = true;
                    break;
                case "F":
                    // "F" is a one-off charge. Any existing charge for this reservation charge,
                    // whatever its date or component, blocks the creation of a new one.
                    addebitogestioneprecedente = DNROC.addebiti.FirstOrDefault(z => z.IdPrenotazioniAddebiti == itemad.Id);
                    if (addebitogestioneprecedente == null) DaInserire = true;
                    break;
            }
            if (DaInserire || addebitogestioneprecedente != null)
            {
                var addebito = DNROC.addebiti.FirstOrDefault(x => x.IdPrenotazioniAddebiti == itemad.Id && x.DataAddebito == dataaddebito &&
                        x.IdPrenotazioniComponenti == itemc.Id);
                // An existing charge for the same reservation charge, date and component is
                // reused. A new charge is created only when neither that charge nor an "F" charge
                // exists.
                if (addebito == null && addebitogestioneprecedente == null) addebito = new addebiti();
                else
                {
                    // An existing "F" charge is taken over only when it belongs to this component.
                    // Otherwise it stays untouched.
                    if (addebitogestioneprecedente != null && addebitogestioneprecedente.IdPrenotazioniComponenti == itemc.Id) addebito = addebitogestioneprecedente;
                }
                if (addebito != null)
                {
                    addebito.IdPrenotazioniAddebiti = itemad.Id;
                    addebito.IdPrenotazioniComponenti = itemc.Id;
                    addebito.IdServizi = itemad.IdServizio;
                    addebito.IdReparto = itemad.IdReparto;
                    addebito.DataAddebito = dataaddebito;
                    addebito.DataErogazione = dataaddebito;
                    // The registration time is set only while the charge is not tied to a cash
                    // document, so cashed charges keep their original time.
                    if (!addebito.IdCassa.HasValue)
                        addebito.DataOraRegistrazione = DateTime.Now;
                    addebito.Utente = InfoGlobali.CodiceUtente;
                    addebito.Quantita = itemad.Quantita;
                    addebito.Valore = itemad.Valore;
                    addebito.Addebito = itemad.Addebito;
                    addebito.Sconto = 0;
                    addebito.ScontoEvidenziato = null;
                    addebito.IdClifor = itemad.IdClifor;
                    addebito.swOmaggio = itemad.swOmaggio;
                    // A complimentary charge is discounted by its full value, so its net amount is
                    // zero.
                    if (addebito.swOmaggio == true) addebito.Sconto = addebito.Valore;
                    // An Id of 0 marks a new charge to insert. An existing charge is kept, so it
                    // is taken off the list of charges still to delete.
                    if (addebito.Id == 0) DNROC.addebiti.Add(addebito);
                    else listaaddebitiprecedenti.Remove(addebito);
                }
            }
        }

        #endregion Prenotazioni

        /// <summary>
        /// Returns the guaranteed-cancellation days of the given policy, or null when no policy
        /// matches.
        /// </summary>
        internal int? GetGiorniCancellazioneGarantita(int? idCancellationPolicy)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                return DNROC.cancellationpolicy
                    .Where(cp => cp.Id == idCancellationPolicy)
                    .Select(cp => cp.GiorniCancellazionePrenotazioneGarantita)
                    .FirstOrDefault();
            }
        }
        internal void SaveNonce(int id, string nonce)
        {
        }

        internal string GetNonce(int id)
        {
            return null;
        }
        internal void CancellaAddebitiCasa(int idprenotazioneaddebiti)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Deletes the charges of one reservation charge that have no cash document, one at
                // a time, saving after each removal. The loop stops when the count reaches zero.
                while (DNROC.addebiti.Where(x => x.prenotazioniaddebiti.Id == idprenotazioneaddebiti && x.IdCassa == null).Count() != 0)
                {
                    DNROC.addebiti.Remove(DNROC.addebiti.First(x => x.prenotazioniaddebiti.Id == idprenotazioneaddebiti && x.IdCassa == null));
                    GestioneDB.Salvadati(DNROC);
                }
            }
        }

        /// <summary>
        /// Recomputes Sconto and ScontoEvidenziato for a charge. Non-early discounts run first and
        /// early ones after, each working on the price left by the previous one. Sconto is Valore
        /// minus the final price. Example: Valore 100, then 10% off, then 5 off gives 100, then 90,
        /// then 85, so Sconto is 15.
        /// </summary>
        private void CalcolaSconti(ObservableCollection<Prenotazionisconti> listasconti, int ospite, addebiti addebito, bool swarrotondasconto, bool swgmfood)
        {
            addebito.Sconto = 0;
            addebito.ScontoEvidenziato = null;
            var idventa = 0;
            // The ids of the room and extra departments stay 0 when listareparti has no department
            // of that production type.
            if (listareparti.FirstOrDefault(x => x.TipoProduzione == (int)EnumTipoProduzioneReparti.Camere) != null) idventa = listareparti.FirstOrDefault(x => x.TipoProduzione == (int)EnumTipoProduzioneReparti.Camere).Id;
            var idextra = 0;
            if (listareparti.FirstOrDefault(x => x.TipoProduzione == (int)EnumTipoProduzioneReparti.Extra) != null) idextra = listareparti.FirstOrDefault(x => x.TipoProduzione == (int)EnumTipoProduzioneReparti.Extra).Id;
            // With no discounts or a zero value, the charge is left with no discount and a null
            // ScontoEvidenziato.
            if (listasconti != null && listasconti.Count() != 0 && addebito.Valore != 0)
            {
                var scontatoprima = addebito.Valore;
                addebito.ScontoEvidenziato = 0;
                foreach (var item in listasconti.Where(x => x.Sconto.swEarly != true))
                {
                    var scontoevidenziato = addebito.ScontoEvidenziato.Value;
                    scontatoprima = CalcolaSconto(item, addebito, ospite, idventa, idextra, scontatoprima, ref scontoevidenziato, swarrotondasconto, swgmfood);
                    addebito.ScontoEvidenziato = scontoevidenziato;
                }
                foreach (var item in listasconti.Where(x => x.Sconto.swEarly == true))
                {
                    var scontoevidenziato = addebito.ScontoEvidenziato.Value;
                    scontatoprima = CalcolaSconto(item, addebito, ospite, idventa, idextra, scontatoprima, ref scontoevidenziato, swarrotondasconto, swgmfood);
                    addebito.ScontoEvidenziato = scontoevidenziato;
                }
                if (scontatoprima != addebito.Valore)
                {
                    // If the chained price ends above Valore, the discount is clamped to zero
                    // rather than becoming negative.
                    if (scontatoprima > addebito.Valore) scontatoprima = addebito.Valore;
                    addebito.Sconto = addebito.Valore - scontatoprima;
                    // A highlighted discount of zero is stored as null.
                    if (addebito.ScontoEvidenziato == 0) addebito.ScontoEvidenziato = null;
                }
            }
        }

        /// <summary>
        /// Applies one discount to the running price and returns the new price, adding any
        /// non-highlighted part to scontoevidenziato. The discount counts when its department
        /// equals the charge's. It also counts when it targets the extra department and the charge
        /// is outside the room department.
        /// </summary>
        private decimal CalcolaSconto(Prenotazionisconti item, addebiti addebito, int ospite, int idsoggiorno, int idextra, decimal scontatoprima, ref decimal scontoevidenziato, bool swarrotondasconto, bool swgmfood)
        {
            decimal risultato = scontatoprima;
            if (item.Sconto.IdReparto == addebito.IdReparto || addebito.IdReparto != idsoggiorno && item.Sconto.IdReparto == idextra)
            {
                // A null or zero guest threshold applies to every guest. Otherwise the guest
                // number must be at least the threshold.
                if (item.Sconto.Ospite.IsNullOrZero() || ospite >= item.Sconto.Ospite)
                {
                    // The delivery date must fall within the discount's start date and its
                    // optional end date.
                    if (addebito.DataErogazione >= item.DataInizio && (item.DataFine.IsNullOrZero() || addebito.DataErogazione <= item.DataFine))
                    {
                        bool swsconta = false;
                        switch (item.TipoAddebito)
                        {
                            case "1":
                            case "2":
                            case "3":
                            case "4":
                            case "5":
                            case "6":
                            case "7":
                            case "8":
                            case "9":
                                // A digit type limits the discount to the guest in that position,
                                // and any other type applies to all guests.
                                if (ospite.ToString("0") == item.TipoAddebito) swsconta = true;
                                break;
                            default:
                                swsconta = true;
                                break;
                        }
                        if (swsconta)
                        {
                            switch (item.Sconto.Tipo)
                            {
                                case "I": //importo sconto
                                    // A fixed amount is subtracted from the running price, and it
                                    // is added to the highlighted total only when swEvidenzaPrezzi
                                    // is false.
                                    risultato = risultato - item.Valore;
                                    if (item.Sconto.swEvidenzaPrezzi == false) scontoevidenziato += item.Valore;
                                    break;
                                case "S": //incremento
                                    risultato += item.Valore;
                                    // An increase also raises Valore itself, so CalcolaSconti does
                                    // not count it as a discount.
                                    addebito.Valore = risultato;
                                    break;
                                case "P": //percentuale sconto
                                default:
                                    // A food-only discount is skipped unless swgmfood is set.
                                    if ((item.Sconto.swSoloFood == true && swgmfood == false)) break;
                                    // Without swarrotondasconto the discounted price is rounded to
                                    // 2 decimals. With it, the discount amount is rounded and then
                                    // subtracted.
                                    if (!swarrotondasconto) risultato = FunzioniNumeriche.Arrotonda(risultato * (100 - item.Valore) / 100, 2);
                                    else risultato = risultato - FunzioniNumeriche.Arrotonda(risultato * item.Valore / 100, 2);
                                    // Because risultato started from scontatoprima, this adds only
                                    // this step's reduction.
                                    if (item.Sconto.swEvidenzaPrezzi == false) scontoevidenziato += (scontatoprima - risultato);
                                    break;
                            }
                        }
                    }
                }
            }
            return risultato;
        }
    }
}
