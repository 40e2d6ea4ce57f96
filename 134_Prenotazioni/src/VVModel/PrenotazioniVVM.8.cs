/*
 * Validates and saves the reservation held in ItemCorrente, deletes it, or fetches one by number,
 * all through the view-model's provider data layer. Aggiorna runs a chain of checks: blocking ones
 * show an error and return before anything is written, while warnings show a message and carry on.
 * After provider.Aggiorna succeeds it runs charge checks, records history when the item is new or
 * changed, and may check minimum availability per room type. Cancella refuses or asks for
 * confirmation, collects a reason from a dialog, deletes through the provider, unlocks the record
 * and drops it from ListaPrenotazioni. Both methods report only through message boxes and return
 * void, so a caller cannot tell from them whether anything was written.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using LibreriaHotel.Model;
using LibreriaHotel;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.DataAccess;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : System.ComponentModel.INotifyPropertyChanged
    {
        #region  Funzioni pubbliche
        /// <summary>
        /// Saves ItemCorrente after validation; swuscita asks for the management page to be closed
        /// once the whole sequence completes.
        /// </summary>
        public void Aggiorna(bool swuscita)
        {
            // A voucher is generated only when an IdURW is configured and the reservation has none
            // yet, so an existing voucher is never replaced.
            if (!String.IsNullOrEmpty(VarieHotel.GetObviTix().IdURW) && (String.IsNullOrEmpty(ItemCorrente.Voucher)))
                ItemCorrente.Voucher = creatVoucher();

            // Pending edits in the open detail panel are committed first; if AggiornaDettaglio
            // reports failure the save stops with nothing written.
            if (swDettaglioAperto)
                if (!AggiornaDettaglio())
                    return;

            // Falls back to the client's RagionprineVane, so a reservation that has only a
            // referent still passes the description check below.
            if (String.IsNullOrEmpty(ItemCorrente.Descrizione) && (ItemCorrente.AnagraficaCliente != null))
                ItemCorrente.Descrizione = ItemCorrente.AnagraficaCliente.RagionprineVane;

            if (String.IsNullOrEmpty(ItemCorrente.Descrizione))
            {
                MessageBox.Show("Impostare una descrizione della prenotazione od un referente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            //Controllo se esiste un idnticoo record
            if (ItemCorrente.Id == 0)
            {
                // The duplicate search runs only for unsaved records (Id 0) and only informs; the
                // out value is the number of the matching reservation shown to the user.
                int prenotazioni = 0;
                if (provider.CtrDuplicatoPrenotazione(ItemCorrente, out prenotazioni))
                    MessageBox.Show("Attenzione esiste già una prenotazione con dati simili!" + Environment.NewLine + "Prenotazione numero " + prenotazioni.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }

            if (!String.IsNullOrEmpty(ItemCorrente.NoteRistorante))
            {
                // Over-long restaurant notes block the save rather than being truncated.
                if (ItemCorrente.NoteRistorante.Length > 140)
                {
                    MessageBox.Show("Le note ristorante non possono superare i 140 caratteri!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }

            if (!String.IsNullOrEmpty(ItemCorrente.NoteConto))
            {
                // Same rule as the restaurant notes, with a 70 character limit.
                if (ItemCorrente.NoteConto.Length > 70)
                {
                    MessageBox.Show("Le note conto non possono superare i 70 caratteri!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }

            // When set, the expiry date must fall strictly before the start date; an expiry equal
            // to DataInizio is also rejected.
            if (!ItemCorrente.DataScadenza.IsNullOrZero<DateTime?>())
                if (ItemCorrente.DataScadenza >= ItemCorrente.DataInizio)
                {
                    MessageBox.Show("Controllare la data di scadenza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }

            // The manual room assignment page is closed before the save continues.
            if (swUCPrenotazioniAssegnazioneManuale)
                ChiudiPageAssegnazioneManuale();

            // More than 9 guests marks the booking as a group only when the flag is still null, so
            // an explicit false is kept; 10 guests with a null flag becomes true.
            if (ItemCorrente.TotaleOspiti > 9 && (ItemCorrente.swGruppoEffettivo == null))
                ItemCorrente.swGruppoEffettivo = true;

            // Long stays only trigger a notice; the save continues.
            if (ItemCorrente.Durata > 31)
                MessageBox.Show("Prenotazione di durata maggiore a 31 giorni!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            //Aggiorno lo stato se necessario
            if (ItemCorrente.TotaleOspiti != 0)
            {
                // A checked-in booking (CK) whose guests have not all arrived and whose end date
                // is not before the working date goes back to CO.
                if (ItemCorrente.TotaleOspiti != ItemCorrente.TotaleOspitiArrivati && ItemCorrente.Stato == "CK" && ItemCorrente.DataFine >= DatiGeneraliHotel.DataLavoro)
                {
                    MessageBox.Show("Cambiato stato prenotazione in CONFERMATA!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    ItemCorrente.Stato = "CO";
                }

                // Runs after the step above; it needs arrived to equal total, the opposite of that
                // step's condition, so a booking just moved to CO cannot flip straight back to CK.
                if (ItemCorrente.TotaleOspiti == ItemCorrente.TotaleOspitiArrivati && ItemCorrente.Stato == "CO" && ItemCorrente.DataInizio <= DatiGeneraliHotel.DataLavoro)
                {
                    MessageBox.Show("Cambiato stato prenotazione in CHECK-IN COMPLETO!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    ItemCorrente.Stato = "CK";
                }
            }

            // Components with a null swPresente, swPresenzaCarta false and no usable name (null
            // Anagrafica, or empty or blank RagionprineVane) are removed one at a time. The while
            // loop re-queries after each removal, so the list is never changed while being
            // enumerated. Skipped entirely for state EA.
            if (ItemCorrente.Stato != "EA")
            {
                //Elimino compoenti senza dati
                foreach (Prenotazionidettaglio itemd in ItemCorrente.ListaDettaglio)
                    while (itemd.ListaComponenti.FirstOrDefault(x => (x.swPresente == null) && (x.swPresenzaCarta == false) && ((x.Anagrafica == null) || (String.IsNullOrEmpty(x.Anagrafica.RagionprineVane)) || (String.IsNullOrEmpty(x.Anagrafica.RagionprineVane.Trim())))) != null)
                        itemd.ListaComponenti.Remove(itemd.ListaComponenti.FirstOrDefault(x => ((x.swPresente == null) && (x.swPresenzaCarta == false) && ((x.Anagrafica == null) || (String.IsNullOrEmpty(x.Anagrafica.RagionprineVane)) || (String.IsNullOrEmpty(x.Anagrafica.RagionprineVane.Trim()))))));
            }

            //Controllo se esiste l'assegnazione delle camere per ogni dettaglio ed i ceckin presenti per dette camere
            var risultato = true;
            // Per-detail room checks; errors accumulate in risultato so every failing guest is
            // reported before the save stops.
            foreach (Prenotazionidettaglio itemd in ItemCorrente.ListaDettaglio)
            {
                // Detail descriptions are silently cut to 30 characters.
                if (!String.IsNullOrEmpty(itemd.Descrizione))
                    if (itemd.Descrizione.Length > 30)
                        itemd.Descrizione = itemd.Descrizione.Substring(0, 30);

                // Counts, per room resource id, how many placements of arrived guests this detail
                // has: the arrival room plus every room change.
                Dictionary<int, int> add = new Dictionary<int, int>();
                //Controllo se esiste il ceckin per la camera se presente componete arrivato
                foreach (var itemc in itemd.ListaComponenti)
                {
                    // Only guests marked present (swPresente true) need a room.
                    if (itemc.swPresente == true)
                    {
                        var rit = true;
                        var soggetto = string.Empty;
                        if (itemc.Anagrafica != null)
                            soggetto = " " + itemc.Anagrafica.RagionprineVane;

                        if (itemc.IstanzaCameraArrivo == null)
                        {
                            MessageBox.Show("Ospite" + soggetto + " in casa senza camera di ingresso!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            rit = false;
                        }
                        else
                        {
                            //Controllo validità camera arrivo
                            var cameradett = itemd.ListaCamere.First(x => x.CodiceHash == itemc.IstanzaCameraArrivo.Risorsa.CodiceHash);
                            if (!add.ContainsKey(cameradett.IdRisorsa))
                                add.Add(cameradett.IdRisorsa, 0);
                            add[cameradett.IdRisorsa]++;
                            // lastday is the last night the current room covers; a room row with
                            // no end date covers up to the night before departure.
                            DateTime? lastday = cameradett.DataFine;
                            if (lastday.IsNullOrZero())
                                lastday = itemd.DataPartenza.AddDays(-1);

                            // When the arrival room ends early, the room changes must continue the
                            // chain, each starting the day after the previous one ends. With
                            // departure on the 15th and an arrival room ending on the 12th, the
                            // next change must start on the 13th; if that room has no end, lastday
                            // becomes the 14th and the stay is covered.
                            if (lastday < itemd.DataPartenza.AddDays(-1))
                            {
                                //Controllo i cambi camera
                                foreach (var itemcr in itemc.ListaCambi)
                                {
                                    cameradett = itemd.ListaCamere.First(x => x.CodiceHash == itemcr.Risorsa.CodiceHash);
                                    if (cameradett.DataInizio != lastday.Value.AddDays(1))
                                        rit = false;
                                    lastday = cameradett.DataFine;
                                    if (lastday.IsNullOrZero())
                                        lastday = itemd.DataPartenza.AddDays(-1);
                                    if (!add.ContainsKey(itemcr.Risorsa.IdRisorsa))
                                        add.Add(itemcr.Risorsa.IdRisorsa, 0);
                                    add[itemcr.Risorsa.IdRisorsa]++;
                                }
 
                            }

                            // A chain that still stops before the night before departure leaves
                            // the guest without a room for some nights.
                            if (lastday < itemd.DataPartenza.AddDays(-1))
                                rit = false;
                            if (!rit)
                                MessageBox.Show("Ospite" + soggetto + "! Errore nell'assegnazione delle camere!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        }
                        // A failure is recorded while the loop goes on, so the remaining guests
                        // are still checked and reported.
                        if (!rit)
                            risultato = false;
                    }
                }


                // risultato is shared across details, so once any detail fails, the capacity check
                // is skipped for every later detail.
                if (risultato)
                {
                    //Verifico che il numero di persone di ogni camera sia ontenuto nel numero del dettaglio non cambio camera
                    Dictionary<int, int> ddd = new Dictionary<int, int>();
                    // ddd sums the booked NumeroOspiti per resource over all room rows of the
                    // detail.
                    foreach (var itemcam in itemd.ListaCamere)
                    {
                        if (!ddd.ContainsKey(itemcam.IdRisorsa))
                            ddd.Add(itemcam.IdRisorsa, 0);
                        ddd[itemcam.IdRisorsa] += itemcam.NumeroOspiti;
                    }


                    // Resources with no arrived-guest placements are not in add and are skipped.
                    foreach (var record in ddd)
                    {
                        if (add.ContainsKey(record.Key))
                        {
                            // Fails when more arrived guests were placed in a room than the sum of
                            // guests booked on bridator rows, e.g. 3 placements against 2 booked.
                            if (record.Value < add[record.Key])
                            {
                                // The room code is looked up by resource id in the view-model's
                                // ListaCamere.
                                MessageBox.Show("Diverso numero ospiti per la camera " + ListaCamere.FirstOrDefault(z => z.Id == record.Key).Codice, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                risultato = false;
                            }
                        }
                    }
                }
            }

            //**** Controllo inserimento mercato e policy
            if ((InfoGlobali.LicenzaUso == "713" || InfoGlobali.LicenzaUso == "1023" || InfoGlobali.LicenzaUso == "1006") && Libreria.FunzioniNumeriche.IsNullOrZero<int?>(ItemCorrente.IdMercato) && (ItemCorrente.Stato != "EA"))
            {
                // For the listed licence codes a market is required unless the state is EA.
                MessageBox.Show("Inserire il mercato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                risultato = false;
            }

            if (InfoGlobali.LicenzaUso == "713" && Libreria.FunzioniNumeriche.IsNullOrZero<int?>(ItemCorrente.IdCancellationPolicy) && ItemCorrente.Stato != "EA")
            {
                // Only one licence code requires a cancellation policy, again not for state EA.
                MessageBox.Show("Inserire la politica di cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                risultato = false;
            }

            // For this licence, any deposit issued under a different accommodation structure
            // blocks the save, with one message per such deposit.
            if (InfoGlobali.LicenzaUso == "792" && ItemCorrente.ListaAcconti.Count() > 0)
            {
                foreach (var itemAcc in ItemCorrente.ListaAcconti)
                {
                    if (ItemCorrente.IdStrutturaRicettiva != itemAcc.IdStrutturaRicettiva)
                    {
                        MessageBox.Show("ATTENZIONE PRESENTE DOCUMENTO DI ACCCONTO EMESSO CON ALTRA STRUTTURA RICETTIVA", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        risultato = false;
                    }
                }
            }

            // Every blocking check above has run by this point; nothing has been written yet.
            if (!risultato)
                return;

            // More components than TotaleOspiti (for example 3 components against 2 guests) needs
            // confirmation, with No as the default answer.
            if (ItemCorrente.Stato != "EA")
            {
                //Controllo che non ci sia esubero ospiti
                var totale = 0;
                foreach (Prenotazionidettaglio itemd in ItemCorrente.ListaDettaglio)
                    totale += itemd.ListaComponenti.Count();
                if (ItemCorrente.TotaleOspiti < totale)
                {
                    if (MessageBox.Show("ATTENZIONE! Esubero componenti! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                        return;
                }
            }

            // The actual write. On failure the method returns, so the later warnings, history,
            // modified flag and page closing are all skipped.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;

            // The allotment check runs only for reservations tied to an IdCtrHotel, and only
            // warns, because the record is already saved.
            if (!ItemCorrente.IdCtrHotel.IsNullOrZero())
                if (provider.ControlloSuperamentoAllotment(ItemCorrente))
                    MessageBox.Show("ATTENZIONE! Superamento camere allotment disponibili!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            // These flags come from checks made after the save. descrizioneerrore keeps only the
            // last detail flagged by any check, so a message may name a detail flagged by a
            // different check.
            bool swnoaddebiti = false;
            bool swnopercliente = false;
            bool swnosoggettopagante = false;
            bool noarrangiamento = false;
            string descrizioneerrore = String.Empty;
            foreach (Prenotazionidettaglio item in ItemCorrente.ListaDettaglio)
            {
                var addebiti = 0;
                List<DateTime> giorni = new List<DateTime>();
                // Only charges whose service type is "A" count here.
                foreach (Prenotazioniaddebiti here in item.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio == "A"))
                {
                    addebiti++;

                    // A charge starting before arrival or after departure sets the date error.
                    if (here.DataInizio < item.DataArrivo || here.DataInizio > item.DataPartenza)
                        swnopercliente = true;

                    //conto il numero di addebiti
                    var giornoinizio = here.DataInizio;
                    var giornofine = item.DataPartenza.AddDays(-1);
                    if (!here.DataFine.IsNullOrZero())
                        giornofine = here.DataFine.Value;
                    for (DateTime giorno = giornoinizio; giorno <= giornofine; giorno = giorno.AddDays(1))
                    {
                        if (giorni.Where(x => x == giorno).Count() == 0)
                            giorni.Add(giorno);
                    }

                    // A charge with Addebito "A" on a reservation with no Clifor has no paying
                    // party.
                    if (here.Addebito == "A" && ItemCorrente.Clifor == null)
                    {
                        swnosoggettopagante = true;
                        descrizioneerrore = "dettaglio " + item.Descrizione;
                    }
                }

                // A detail that spans at least one day but has no such charge has no arrangement;
                // state EA is exempt.
                if (addebiti == 0 && ItemCorrente.Stato != "EA" && item.DataArrivo != item.DataPartenza)
                {
                    noarrangiamento = true;
                    descrizioneerrore = item.Descrizione;
                }

                // The day count is compared with item.Durata only when there is at least one
                // charge, so a mismatch means overlaps in both directions were merged or days were
                // left uncovered.
                if (giorni.Count() != 0)
                    if (giorni.Count() != item.Durata)
                    {
                        swnoaddebiti = true;
                        descrizioneerrore = "dettaglio " + item.Descrizione;
                    }
            }


            if (swnopercliente == true)
            {
                // This return comes after the save, so history, the modified flag and page closing
                // are skipped while the record stays written.
                MessageBox.Show("Controllare le date degli addebiti! " + descrizioneerrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The missing-arrangement message is shown only when the price-sequence error is not.
            if (swnoaddebiti == true)
                MessageBox.Show("Errore nella sequenza dei prezzi! " + descrizioneerrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            else
                if (noarrangiamento == true)
                MessageBox.Show("Dettagli senza arrangiamento! " + descrizioneerrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            if (swnosoggettopagante == true)
                MessageBox.Show("ATTENZIONE! Addebito a PER CONTO ed assenza del soggetto pagante! " + descrizioneerrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);


            //Aggiornamento dello storico
            if ((NuovoItem || Libreria.GestioneDB.ControlloModifica<Prenotazioni.Model.Prenotazioni, Prenotazioni.Model.Prenotazioni>(ItemAttuale, ItemCorrente)))
                AggiornaStorico(ItemAttuale, ItemCorrente);


            // Runs only when the availability alert is enabled and at least one room type has a
            // non-zero alert threshold.
            if (DatiGeneraliHotel.swAlertDisponibilita == true)
                if (ListaTipologieCamere.FirstOrDefault(x => x.AlertDisponibilita != null && x.AlertDisponibilita != 0) != null)
                    ControlloDisponibilitaMinima();

            // Cleared only after a save that reaches this point.
            ItemCorrente.swModificato = false;

            //Se sono aperto su pagina intera chiudo
            if (swuscita)
            {
                // The page is closed only when swuscita was passed as true.
                ChiudiPageGestione();
            }
    
        }

        /// <summary>
        /// Warns when this reservation pushes any room type below its minimum-availability
        /// threshold. Skipped for states CK and CA and for zero-length reservations. Room types
        /// come both from assigned rooms (through ListaCamere) and from requested types, kept once
        /// each, and only those with a threshold set.
        /// </summary>
        private void ControlloDisponibilitaMinima()
        {
            //Creo lista tipologie delle camere presenti nel dettaglio
            if (ItemCorrente.Stato != "CK" && ItemCorrente.Stato != "CA" && ItemCorrente.DataInizio != ItemCorrente.DataFine)
            {
                var listek = new ObservableCollection<Tipologierisorse>();
                foreach (Prenotazioni.Model.Prenotazionidettaglio itemd in ItemCorrente.ListaDettaglio)
                {
                    foreach (var itemr in itemd.ListaCamere)
                    {
                        var camera = ListaCamere.FirstOrDefault(x => x.Id == itemr.IdRisorsa);
                        var tipologia = ListaTipologieCamere.FirstOrDefault(x => x.Id == camera.IdTipologieRisorse);
                        if (!tipologia.AlertDisponibilita.IsNullOrZero())
                        {
                            if (listek.FirstOrDefault(x => x.Id == tipologia.Id) == null)
                                listek.Add(tipologia);
                        }
                    }
                    foreach (var itemt in itemd.ListaTipologie)
                    {
                        var tipologia = ListaTipologieCamere.FirstOrDefault(x => x.Id == itemt.IdTipologieRisorse);
                        if (!tipologia.AlertDisponibilita.IsNullOrZero())
                        {
                            if (listek.FirstOrDefault(x => x.Id == tipologia.Id) == null)
                                listek.Add(tipologia);
                        }

                    }
                }

                // Room types allowing overbooking are excluded; each remaining one is checked by
                // the provider over the whole reservation span and its structure.
                listek.Where(x => (x.swOverbooking == null || x.swOverbooking == false)).ToList().ForEach(by =>
                {
                    if (!provider.ControlloDisponibilitaMinima(ItemCorrente.DataInizio, ItemCorrente.DataFine, ItemCorrente.IdStrutturaRicettiva, by.Id))
                        MessageBox.Show("ATTENZIONE! Superamento soglia minima per la tipologia " + by.Codice + " " + by.Descrizione, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                });

            }
        }

        /// <summary>
        /// Deletes ItemCorrente after checks and a reason dialog, then removes it from the loaded
        /// list and closes the page.
        /// </summary>
        public void Cancella()
        {
            var idprenotazione = 0;

            // Any non-null swPresente, true or false, counts as a guest who has been handled and
            // blocks deletion.
            var swOspitiArrivati = false;
            foreach (var itemd in ItemCorrente.ListaDettaglio)
            {
                foreach (var itemc in itemd.ListaComponenti)
                {
                    if (itemc.swPresente != null)
                        swOspitiArrivati = true;
                }

            }
            if (swOspitiArrivati)
            {
                MessageBox.Show("Impossibile cancellare la prenotazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Deposits do not block deletion but require confirmation, with No as the default
            // answer.
            if (ItemCorrente.ListaAcconti.Count() > 0)
            {
                if (MessageBox.Show("ATTENZIONE! Presenza di acconti! Confermi comunque la cancellazione della prenotazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }

            // For state EA, a saved reservation with existing charges according to the provider
            // cannot be deleted.
            if (ItemCorrente.Stato == "EA")
            {
                if (ItemCorrente.Id != 0)
                    if (provider.ControlloAddebiti(ItemCorrente.Id))
                    {
                        MessageBox.Show("Impossibile cancellare la prenotazione per presenza di addebiti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        return;
                    }
            }

            var cancpren = new LibreriaHotel.WPFCancellazionePrenotazione();
            cancpren.ShowDialog();
            // A dialog closed without confirming (null or false) aborts with nothing deleted.
            if ((cancpren.DialogResult == null) || (cancpren.DialogResult == false))
                return;

            // The reason is stored on the item before provider.Cancella, so it is part of what the
            // provider receives.
            ItemCorrente.TipoMotivoCancellazione = cancpren.TipoCancellazione.Codice;
            ItemCorrente.MotivoCancellazione = cancpren.MotivoCancellazione;

            if (!provider.Cancella(ItemCorrente))
                return;

            // The id is captured because ItemCorrente is reassigned just below.
            idprenotazione = ItemCorrente.Id;

            // Releases the record lock on the Prenotazioni table for this id after a successful
            // delete.
            Libreria.Lock.UnLockTable("Prenotazioni", ItemCorrente.Id);

            if (ListaPrenotazioni != null)
            {
                // The list entry is matched by Id, since it may not be the same object that was
                // edited.
                ItemCorrente = ListaPrenotazioni.FirstOrDefault(x => x.Id == idprenotazione);
                if (ItemCorrente != null)
                    ListaPrenotazioni.Remove(ItemCorrente);
            }

            // Cleared before the page closes, so the view-model holds no deleted reservation.
            ItemCorrente = null;
            ChiudiPageGestione();
        }



        /// <summary>
        /// Passes straight through to the provider; progressivo is handed over unchanged.
        /// </summary>
        public Prenotazioni.Model.Prenotazioni GetPrenotazione(int progressivo)
        {
            return provider.GetPrenotazione(progressivo);
        }

        #endregion
    }
}
