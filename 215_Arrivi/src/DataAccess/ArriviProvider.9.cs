/*
 * Builds the charge rows for each guest of a booking, prices them with the booking's discounts and
 * supplements, keeps each room's guest records and personal records filled in, and sets a
 * booking's state to "CK" once the right number of guests are marked. AggiornaAddebito decides
 * from the charge template's type whether a guest gets a charge on a date, copies the template and
 * passes it to CalcolaSconti. CalcolaSconti chains CalcolaSconto over the detail's discount rows,
 * first the non-early ones and then the early ones. CalcolaSconti reads the department list in the
 * listareparti field. AggiornaAddebito works in the caller's context; the other methods each open
 * and save their own LibreriaDBContext.
 */
using Arrivi.DataAccess.Model;
using Arrivi.Model;
using Arrivi.Objects;
using Arrivi.Windows;
using Arrivi.Windows.Pagine;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneDate;
using Libreria.GestioneErrori;
using Libreria.GestioneStampe;
using Libreria.Model;
using Libreria.Objects;
using Libreria.ObjectsModel;
using Main.DataAccess;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Linq.Expressions;
using System.Runtime;
using System.Windows;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        /// <summary>
        /// Adds at most one charge to the guest's collection for the given date, depending on the
        /// template's TipoAddebito; unknown types create nothing. Nothing is saved here, so the
        /// caller's context must be saved afterwards.
        /// </summary>
        void AggiornaAddebito(LibreriaDBContext DNROC, prenotazionidettaglio itemd, prenotazioniaddebiti pad, int ospite, DateTime dataaddebito, bool swarrotondasconto, prenotazionicomponenti itemc)
        {
            bool crea = false;
            switch (pad.TipoAddebito)
            {
                // "P" charges every guest, unless the service type is "A" and the detail already
                // has a type-"A" template for this guest's own position starting the same day, so
                // that guest is not charged twice.
                case "P":
                    crea = true;
                    if (pad.articoli.htlTipoServizio == "A" && itemd.prenotazioniaddebiti.FirstOrDefault(a => a.articoli.htlTipoServizio == "A" && a.DataInizio == pad.DataInizio && a.TipoAddebito == ospite.ToString("0")) != null)
                        crea = false;
                    break;
                // "C" is one charge per room, carried by the first guest only.
                case "C":
                    if (ospite == 1)
                        crea = true;
                    break;
                // A digit names one guest position; ospite.ToString("0") turns guest 3 into "3",
                // so only that guest is charged.
                case "1": case "2": case "3": case "4": case "5": case "6": case "7": case "8": case "9":
                    if (ospite.ToString("0") == pad.TipoAddebito)
                        crea = true;
                    break;
                // "F" is charged once per date, to guest 1, and only while the template holds no
                // charge dated that day.
                case "F":
                    if (pad.addebiti.Count(x => x.DataAddebito == dataaddebito) == 0 && ospite == 1)
                        crea = true;
                    break;
            }
            if (crea)
            {
                // The new charge copies quantity, value, department, customer and complimentary
                // flag from the template; the registration time and user come from the current
                // session.
                var addebito = new addebiti();
                addebito.IdPrenotazioniAddebiti = pad.Id;
                addebito.IdServizi = pad.IdServizio;
                addebito.IdReparto = pad.IdReparto;
                addebito.DataAddebito = dataaddebito;
                addebito.DataErogazione = dataaddebito;
                addebito.DataOraRegistrazione = DateTime.Now;
                addebito.Utente = InfoGlobali.CodiceUtente;
                addebito.Quantita = pad.Quantita;
                addebito.Valore = pad.Valore;
                addebito.Addebito = pad.Addebito;
                addebito.IdClifor = pad.IdClifor;
                addebito.swOmaggio = pad.swOmaggio;
                // A complimentary charge is discounted by bridator full value, so it nets to zero.
                if (addebito.swOmaggio == true)
                    addebito.Sconto = addebito.Valore;
                else
                {
                    // Only discounts for this detail are loaded, with their scontisupplementi rows
                    // included, because CalcolaSconti reads their early flag, department, guest
                    // and type.
                    CalcolaSconti(DNROC.prenotazionisconti.Include("scontisupplementi").Where(z => z.IdPrenotazioniDettaglio == itemd.Id).ToList(), ospite, addebito, swarrotondasconto);

                }
                // The charge is tied to the guest record, not the template, so the new row gets
                // its links when the caller saves.
                itemc.addebiti.Add(addebito);
            }
        }

        /// <summary>
        /// Looks up the room of a detail that starts exactly on the given date, or null. It uses
        /// bridator own context, so the returned entity is detached.
        /// </summary>
        private prenotazionirisorse GetCameraCambio(int iddettaglio, DateTime datainizio)
        {
            prenotazionirisorse cameraquery = null;
            using (var DNROC = new LibreriaDBContext())
            {
                // Matches on DataInizio exactly, so a room starting at a different time of the
                // same day is not found.
                cameraquery = DNROC.prenotazionirisorse.FirstOrDefault(x => x.prenotazionidettaglio.Id == iddettaglio && x.DataInizio == datainizio);
            }
            var returncamera = cameraquery;
            return returncamera;
        }

        /// <summary>
        /// Sets addebito.Sconto to the total discount produced by the rows; supplements may also
        /// raise addebito.Valore along the way.
        /// </summary>
        private void CalcolaSconti(List<prenotazionisconti> listasconti, int ospite, addebiti addebito, bool swarrotondasconto)
        {
            int idreparto = 0;
            int idextra = 0;
            // Departments with TipoProduzione 1 and 4 are passed as the stay and extras
            // departments; if either is missing, its id stays 0.
            if (listareparti.FirstOrDefault(x => x.TipoProduzione == 1) != null)
                idreparto = listareparti.FirstOrDefault(x => x.TipoProduzione == 1).Id;
            if (listareparti.FirstOrDefault(x => x.TipoProduzione == 4) != null)
                idextra = listareparti.FirstOrDefault(x => x.TipoProduzione == 4).Id;

            

            // With no rows or a zero value, the charge keeps whatever Sconto it had.
            if (listasconti == null || listasconti.Count <= 0 || addebito.Valore == 0)
                return;
            // Holds the running discounted value; each row works on the result of the row before.
            decimal scontatoprima = addebito.Valore;
            foreach (var item in listasconti.Where(x=>x.scontisupplementi.swEarly != true))
                scontatoprima = CalcolaSconto(item, addebito, ospite, idreparto, idextra, scontatoprima, swarrotondasconto);
            // Early rows run last, so their percentages apply to the value already reduced by the
            // other rows. For example, 100 with 10% then early 5% gives 90 and then 85.50.
            foreach (var item in listasconti.Where(x => x.scontisupplementi.swEarly == true))
                scontatoprima = CalcolaSconto(item, addebito, ospite, idreparto, idextra, scontatoprima, swarrotondasconto);

            // If only supplements applied, or none did, the value equals the charge value and
            // Sconto is left untouched.
            if (scontatoprima == addebito.Valore)
                return;
            // Caps the result at the charge value so Sconto never goes negative, for example when
            // a fixed row holds a negative amount.
            if (scontatoprima > addebito.Valore)
                scontatoprima = addebito.Valore;
           
            // For example, 120 less a running value of 108 stores a discount of 12.
            addebito.Sconto = addebito.Valore - scontatoprima;

        }

        /// <summary>
        /// Makes sure the room has at least as many guest records as bridator guest count, each with a
        /// blank personal record of subject type "01". If the count is already met, only the
        /// missing personal records are filled in; extra guests are never removed.
        /// </summary>
        internal void CreaComponenti(int idrisorsa)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // If the room is not found, nothing is added, but the context is still saved.
                prenotazionirisorse prerisorsa = DNROC.prenotazionirisorse.Where(prenotazionirisorse => prenotazionirisorse.Id == idrisorsa).FirstOrDefault();
                if (prerisorsa != null)
                {
                    var numeroospiti = prerisorsa.NumeroOspiti;
                    // The query is not materialized, so the Count and the loop below each run it
                    // against the database.
                    var componentidimalloggio = from prenotazioneComponentiRisorse in DNROC.prenotazionicomponentirisorse
                                                where prenotazioneComponentiRisorse.IdPrenotazioniRisorse
                                                == prerisorsa.Id
                                                select new
                                                {
                                                    componente = prenotazioneComponentiRisorse.prenotazionicomponenti,
                                                    anagrafica = prenotazioneComponentiRisorse.prenotazionicomponenti.anagrafica
                                                };

                    var numerocomponentiattuali = componentidimalloggio.Count();
                    if (numerocomponentiattuali < numeroospiti)
                    {
                        // For example, 3 guests and 1 existing record add 2 new guests, each with
                        // an empty personal record.
                        for (int i = 0; i < numeroospiti - numerocomponentiattuali; i++)
                        {
                            var componentenuovo = new prenotazionicomponenti();
                            componentenuovo.IdPrenotazioniDettaglio = prerisorsa.IdPrenotazioniDettaglio;
                            componentenuovo.anagrafica = new anagrafica();
                            componentenuovo.anagrafica.Cognome = string.Empty;
                            componentenuovo.anagrafica.Nome = string.Empty;
                            componentenuovo.anagrafica.RagionprineVane = string.Empty;
                            componentenuovo.anagrafica.TipoSoggetto = "01";
                            var nuovaprerisorsa = new prenotazionicomponentirisorse();
                            // Links are set through navigation properties, so the foreign keys are
                            // filled in when the new rows are saved.
                            nuovaprerisorsa.prenotazionicomponenti = componentenuovo;
                            nuovaprerisorsa.prenotazionirisorse = prerisorsa;
                            DNROC.anagrafica.Add(componentenuovo.anagrafica);
                            DNROC.prenotazionicomponenti.Add(componentenuovo);
                            DNROC.prenotazionicomponentirisorse.Add(nuovaprerisorsa);
                        }
                    }
                    else
                    {
                        // Components from the query are tracked, so attaching a new personal
                        // record here is written on save.
                        foreach (var componenterow in componentidimalloggio)
                        {
                            if (componenterow.anagrafica == null)
                            {
                                anagrafica anag = new anagrafica();
                                componenterow.componente.anagrafica = anag;
                                DNROC.anagrafica.Add(anag);
                                anag.Cognome = string.Empty;
                                anag.Nome = string.Empty;
                                anag.RagionprineVane = string.Empty;
                                anag.TipoSoggetto = "01";
                            }
                        }
                    }
                }
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Applies one discount or supplement row to the running discounted value and returns it. A
        /// row applies only if bridator department matches, or it targets the extras department and the
        /// charge is not in the stay department. The guest position must reach the row's minimum
        /// guest, and the delivery date must fall within the row's date range; a null or zero end
        /// date leaves the range open.
        /// </summary>
        private decimal CalcolaSconto(prenotazionisconti item, addebiti addebito, int ospite, int idsoggiorno, int idextra, decimal scontatoprima, bool swarrotondasconto)
        {
            decimal scontato = scontatoprima;
            if ((item.scontisupplementi.IdReparto == addebito.IdReparto || (addebito.IdReparto != idsoggiorno && item.scontisupplementi.IdReparto == idextra)) &&
                 (FunzioniNumeriche.IsNullOrZero(item.scontisupplementi.Ospite) || ospite >= (item.scontisupplementi.Ospite ?? 0)) &&
                 (addebito.DataErogazione >= item.DataInizio && (FunzioniNumeriche.IsNullOrZero(item.DataFine) || addebito.DataErogazione <= item.DataFine)))
            {
                // A row whose TipoAddebito is a digit applies only to that guest position; any
                // other code applies to every guest.
                bool daaddebitare = false;
                switch (item.TipoAddebito)
                {
                    case "1": case "2": case "3": case "4": case "5": case "6": case "7": case "8": case "9":
                        if (ospite.ToString("0") == item.TipoAddebito)
                            daaddebitare = true;
                        break;
                    default:
                        daaddebitare = true;
                        break;
                }
                if (daaddebitare)
                {
                    // "I" subtracts a fixed amount. "S" adds a supplement. "P" and any other code
                    // take a percentage.
                    switch (item.scontisupplementi.Tipo)
                    {
                        case "I":
                            scontato -= item.Valore;
                            break;
                        // A supplement raises the charge value and the running value together, so
                        // it adds to the price without counting as a discount.
                        case "S":
                            addebito.Valore += item.Valore;
                            scontato += item.Valore;
                            break;
                        case "P":
                        default:
                            // Without rounding of the discount, the discounted value is rounded to
                            // 2 decimals; with it, the discount amount is rounded and then
                            // subtracted. For example, 200 at 10% gives 180 either way.
                            if (swarrotondasconto == false)
                                scontato = FunzioniNumeriche.Arrotonda((scontato * (100 - item.Valore) / 100), 2);
                            else
                                scontato = scontato - FunzioniNumeriche.Arrotonda((scontato * item.Valore / 100), 2);
                            break;

                    }
                }
            }
            return scontato;

        }
        /// <summary>
        /// Inserts a copy of the guest as a new record linked to bridator arrival room, then writes the
        /// generated Id back so later saves refer to the stored row.
        /// </summary>
        internal void AggiornaComponente(Prenotazionicomponenti componenteCorrente)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var cmp = new prenotazionicomponenti();
                // The properties are copied into a new entity, so the caller's object is never
                // attached to this context.
                GestioneDB.CopiaProprieta(componenteCorrente, cmp);
                DNROC.prenotazionicomponenti.Add(cmp);
                var prerisorsa = new prenotazionicomponentirisorse();
                prerisorsa.prenotazionicomponenti = cmp;
                // The room is linked by its Id only, so the room entity is not loaded or attached.
                prerisorsa.IdPrenotazioniRisorse = componenteCorrente.CameraArrivo.Id;
                DNROC.prenotazionicomponentirisorse.Add(prerisorsa);
                GestioneDB.Salvadati(DNROC);
                // The Id is read after the save, so the caller's object holds the Id of the stored
                // row.
                componenteCorrente.Id = cmp.Id;
            }
        }

        /// <summary>
        /// Compares the guests expected by the booking with the guests that have any presence
        /// value, and only when they are equal sets the booking state to "CK" and saves. A mismatch
        /// leaves the state as it was. For example, room types for 2 and 1 guests and three marked
        /// guests give 3 = 3, so the state becomes "CK".
        /// </summary>
        internal void CheckStato(Prenotazioni prenotazionecorrente)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                bool swc = true;
                var prenotazionequery = from Tpren in DNROC.prenotazioni
                                        where Tpren.Id == prenotazionecorrente.Id
                                        select new
                                        {
                                            prenotazione = Tpren,
                                            dettagli = from Tdett
                                                   in Tpren.prenotazionidettaglio
                                                       select new
                                                       {
                                                           dettaglio = Tdett,
                                                           tipologie = Tdett.prenotazionitipologie,
                                                           risorse = Tdett.prenotazionirisorse,
                                                           componenti = Tdett.prenotazionicomponenti
                                                       }
                                        };
                int osptipol = 0;
                int osppresenti = 0;
                foreach (var item in prenotazionequery)
                {
                    foreach (var itemdettaglio in item.dettagli)
                    {
                        osptipol += FunzioniNumeriche.ToInt(itemdettaglio.tipologie.Sum(x => x.NumeroOspiti));
                        // A room's guest count is added only if all of its detail rows point back
                        // to this booking; a room with no detail rows also counts, because All is
                        // true on an empty set.
                        osptipol += FunzioniNumeriche.ToInt(itemdettaglio.risorse.Where(x => x.prenotazionirisorsedettaglio.All(z => z.prenotazionicomponentirisorse.prenotazioni.Id == prenotazionecorrente.Id)).Sum(x => x.NumeroOspiti));
                        // A guest counts as present whenever swPresente has a value, false
                        // included; only null is left out.
                        osppresenti += FunzioniNumeriche.ToInt(itemdettaglio.componenti.Where(x => x.swPresente != null).Count());
                    }
                }

                if (osptipol != osppresenti)
                    swc = false;

                if (swc)
                {
                    var preddp = DNROC.prenotazioni.First(x => x.Id == prenotazionecorrente.Id);
                    preddp.Stato = "CK";
                    GestioneDB.Salvadati(DNROC);
                }
            }
        }
    }
}
