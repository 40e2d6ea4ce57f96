/*
 * Manages room assignments for the booking detail being edited, through two paths: a manual
 * assignment list with running totals, and the detail's own room list. Each edit goes through
 * RisorsaCorrente. A clone or a new entry is loaded into it and swAggiornamento is set, then the
 * update methods validate it and write a clone back, matched on CodiceHash. ControlloRisorsa is
 * the shared availability check. It combines an outside check with either an overlap scan of this
 * booking's own rooms or, for new-arrival entries, a containment check. Validation failures show a
 * MessageBox and end the method early, leaving the lists untouched.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using Libreria;
using Controlli;
using LibreriaHotel;
using Prenotazioni.Model;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Commits RisorsaCorrente to ListaAssegnazione. It adds a new entry or replaces the one
        /// with the same CodiceHash, then refreshes the selection, the totals and the assignment
        /// view.
        /// </summary>
        internal void AggiornaAssegnazioneManuale()
        {
            if (RisorsaCorrente.IdRisorsa == 0)
            {
                MessageBox.Show("Indicare il numero di camera", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (RisorsaCorrente.NumeroOspiti == 0)
            {
                MessageBox.Show("Indicare il numero degli ospiti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The room code is matched case-insensitively. When the booking has a structure set,
            // only rooms of that structure can match.
            Risorse camera = null;
            if (ItemCorrente.IdStrutturaRicettiva == null)
                camera = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == RisorsaCorrente.CodiceRisorsa.ToUpper());
            else
                camera = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == RisorsaCorrente.CodiceRisorsa.ToUpper() && x.IdStrutturaRicettiva == ItemCorrente.IdStrutturaRicettiva);

            // The room is dropped when bridator validity has ended before arrival, or when it only
            // starts on or after departure. In both cases the method ends without a message.
            if (camera != null && (!FunzioniNumeriche.IsNullOrZero(camera.DataFine)
                && camera.DataFine < DettaglioCorrente.DataArrivo || (!FunzioniNumeriche.IsNullOrZero(camera.DataInizio) && camera.DataInizio >= DettaglioCorrente.DataPartenza)))
                camera = null;

            // An unknown code or a room outside its validity window ends the method here, and
            // nothing in the list changes.
            if (camera == null)
                return;

            //imposta il nome della preparazione
            if (!FunzioniNumeriche.IsNullOrZero(RisorsaCorrente.IdPreparazioneCamera))
                RisorsaCorrente.Preparazione = ListaPreparazioneCamere.First(x => x.Id == RisorsaCorrente.IdPreparazioneCamera).Descrizione;
            else
                RisorsaCorrente.Preparazione = string.Empty;

            // vediamo se già esiste nella lista
            var itm = ListaAssegnazione.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);
            // Remove-then-add moves an edited entry to the end of the list rather than keeping its
            // position.
            if (itm != null)
                ListaAssegnazione.Remove(itm);

            //crea la copia da aggiungere altrimenti imposta in ogni riga quella aggiunta da un'altra?
            var newitem = RisorsaCorrente.Clone() as Prenotazionirisorse;
            // A clone is stored so that later edits to RisorsaCorrente do not change the row
            // already in the list.
            ListaAssegnazione.Add(newitem);
            ucassegnazione.listView1.SelectedItem = newitem;
            ucassegnazione.listView1.ScrollIntoView(newitem);
            ucassegnazione.listView1.UpdateLayout();

            // The totals must be recomputed after the list change so that the refresh below sees
            // the new counts.
            CalcoloResiduoAssegnazione();

            AggiungiAssegnazioneManuale();
        }

        /// <summary>
        /// Recomputes the assigned-room count and guest total from ListaAssegnazione. For example,
        /// two entries with 2 and 3 guests give a quantity of 2 and 5 guests. When the list is
        /// empty and swAssegnazioneTutte is false, AssegnazioneQuantitaAssegnata keeps its previous
        /// value, because only the guest total is always reset.
        /// </summary>
        private void CalcoloResiduoAssegnazione()
        {
            if (swAssegnazioneTutte)
                AssegnazioneQuantitaAssegnata = 0;

            AssegnazioneOspitiAssegnati = 0;
            if (ListaAssegnazione.Count() != 0)
            {
                AssegnazioneQuantitaAssegnata = ListaAssegnazione.Count;
                AssegnazioneOspitiAssegnati = ListaAssegnazione.Select(s => s.NumeroOspiti).Sum();
            }
        }

        /// <summary>
        /// Loads a clone of the chosen row for editing, so the list row stays unchanged until
        /// AggiornaAssegnazioneManuale replaces it by CodiceHash.
        /// </summary>
        internal void ModificaAssegnazioneManuale(Prenotazionirisorse prenotazionirisorse)
        {
            RisorsaCorrente = prenotazionirisorse.Clone() as Prenotazionirisorse;
            swAggiornamento = true;
        }

        /// <summary>
        /// Removes the entry whose CodiceHash matches RisorsaCorrente, if there is one, then
        /// refreshes the totals and the view just as an update does.
        /// </summary>
        internal void CancellaAssegnazioneManuale()
        {
            var itm = ListaAssegnazione.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);
            if (itm != null)
                ListaAssegnazione.Remove(itm);
            CalcoloResiduoAssegnazione();

            AggiungiAssegnazioneManuale();
        }

        /// <summary>
        /// Validates the room code typed into RisorsaCorrente and, if it is valid, resolves its id.
        /// An empty code returns true with no checks.
        /// </summary>
        internal bool ControlloCameraAssegnata()
        {
            // The code lookup here is exact and case-sensitive, and it does not filter by
            // structure, unlike the lookups in AggiornaAssegnazioneManuale and AggiungiCamera.
            if (!string.IsNullOrEmpty(RisorsaCorrente.CodiceRisorsa))
            {
                //ricava l'id della risorsa passandogli il codice
                Risorse risorsa = ListaCamere.FirstOrDefault(x => x.Codice == RisorsaCorrente.CodiceRisorsa);
                if (risorsa == null)
                {
                    MessageBox.Show("Camera inesistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }

                // A room may appear only once in the manual assignment list, whatever its dates.
                var itm = ListaAssegnazione.FirstOrDefault(x => x.IdRisorsa == risorsa.Id);
                if (itm != null)
                {
                    MessageBox.Show("Camera già assegnata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }

                // The range runs over nights: from arrival to the day before departure. No hash is
                // excluded, so every existing entry of this booking counts.
                if (!ControlloRisorsa(risorsa.Id, DettaglioCorrente.DataArrivo, DettaglioCorrente.DataPartenza.AddDays(-1), true, null, RisorsaCorrente.swNuovoArrivo))
                    return false;

                // IdRisorsa is set before the type confirmation, so it stays set even if the user
                // then answers No.
                RisorsaCorrente.IdRisorsa = risorsa.Id;

                // The mismatch warning between room type and the required type is shown only when
                // the hotel-wide filter flag is on. Otherwise any type is accepted silently.
                if (DatiGeneraliHotel.swFiltroAssegnazione == true)
                    if (risorsa.IdTipologieRisorse != TipologiaCorrente.IdTipologieRisorse)
                        if (MessageBox.Show("Tipologia camera diversa da quella da assegnare! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                            return false;
            }

            return true;
        }

        /// <summary>
        /// Asks for a room code and, if the room is usable for the detail's dates, starts a new
        /// RisorsaCorrente for it. It returns false on cancel, on an empty or unknown code, or when
        /// the room is outside its validity window.
        /// </summary>
        internal bool AggiungiCamera()
        {
            //Fare attenzione perche possono anche esserci + camere per tipologia !!!!!!!!!!!!!!

            if (DettaglioCorrente.ListaTipologie.Count() > 0)
                if (MessageBox.Show("Esiste già un impegno per tipologia! Confermi l'attribuzione di un'ulteriore camera?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                    return false;

            InputBox box = new InputBox("Imposta la camera", TipoTexbox.Normale, 20);
            // The default code pre-fills the dialog only once, because it is cleared as soon as it
            // is used.
            if (!string.IsNullOrEmpty(CodiceRisorsaDefault))
            {
                box.Valore = CodiceRisorsaDefault;
                CodiceRisorsaDefault = null;
            }
            box.ShowDialog();

            if (box.DialogResult == false)
                return false;

            string camera = box.Valore.ToString();
            if (string.IsNullOrEmpty(camera))
                return false;

            Risorse risorsaprenotazione = null;
            if (ItemCorrente.IdStrutturaRicettiva == null)
                risorsaprenotazione = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper());
            else
                risorsaprenotazione = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper() && x.IdStrutturaRicettiva == ItemCorrente.IdStrutturaRicettiva);

            if (risorsaprenotazione == null)
                return false;

            // A room whose validity ends before arrival, or starts on or after departure, is
            // rejected without a message.
            if (!FunzioniNumeriche.IsNullOrZero(risorsaprenotazione.DataFine)
                && risorsaprenotazione.DataFine < DettaglioCorrente.DataArrivo || (!FunzioniNumeriche.IsNullOrZero(risorsaprenotazione.DataInizio) && risorsaprenotazione.DataInizio >= DettaglioCorrente.DataPartenza))
                return false;

            // Only the id and code are filled in. The other fields are completed by the user
            // before AggiornaCamera validates and saves the entry.
            RisorsaCorrente = new Prenotazionirisorse();
            RisorsaCorrente.IdRisorsa = risorsaprenotazione.Id;
            RisorsaCorrente.CodiceRisorsa = risorsaprenotazione.Codice;
            swAggiornamento = true;

            return true;
        }

        /// <summary>
        /// Controlla la risorsa ed eventualmente la variazione di date durare assegnazione
        /// </summary>
        public bool ControlloRisorsa(int idrisorsa, DateTime? datainizio, DateTime? datafine, bool swcontrollointerno, int? codicehashescluso, bool? swnuovoarrivo)
        {
            // Missing dates default to the full stay expressed as nights. For example, arrival 10
            // and departure 13 give the range 10 to 12.
            if (datainizio == null || datainizio == DateTime.MinValue)
                datainizio = DettaglioCorrente.DataArrivo;

            if (datafine == null || datafine == DateTime.MinValue)
                datafine = DettaglioCorrente.DataPartenza.AddDays(-1);

            // The outside availability check comes first. Its failure message looks up the room by
            // id, so idrisorsa must exist in ListaCamere.
            if (!VarieHotel.ControlloRisorsa(ItemCorrente.Id, idrisorsa, datainizio.Value, datafine.Value))
            {
                string messaggio = "Risorsa " + ListaCamere.First(x => x.Id == idrisorsa).Codice + " non disponibile!";
                MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            if (swcontrollointerno)
            {
                // A null swnuovoarrivo counts as false, so those entries get the normal overlap
                // check.
                if (!swnuovoarrivo.GetValueOrDefault())
                {
                    if (!ControlloRisorsaInterna(idrisorsa, datainizio.Value, datafine.Value, codicehashescluso))
                    {
                        MessageBox.Show("Risorsa già impegnata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return false;
                    }
                }
                else
                {
                    if (!ControlloRisorsaNuovoArrivo(idrisorsa, datainizio.Value, datafine.Value, codicehashescluso))
                    {
                        MessageBox.Show("Risorsa non corretta!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return false;
                    }
                }
            }

            return true;
        }

        /// <summary>
        /// Controllo che non ci sia nel dettaglio di prenotazione una camera già assegnata per quella data
        /// </summary>
        private bool ControlloRisorsaInterna(int idrisorsa, DateTime datainizio, DateTime datafine, int? codicehashescluso)
        {
            //Prima controllo tutte le altre prenotazioni
            foreach (var dett in ItemCorrente.ListaDettaglio.Where(e => e.CodiceHash != DettaglioCorrente.CodiceHash))
            {
                foreach (var risorsa in dett.ListaCamere.Where(x => x.IdRisorsa == idrisorsa && x.swNuovoArrivo != true))
                {
                    // The entry being edited is excluded by bridator hash, so that it does not clash
                    // with itself.
                    if (codicehashescluso != risorsa.CodiceHash)
                    {
                        // The span of an entry is taken from its own dates when they are set, and
                        // otherwise from its detail's arrival and departure.
                        DateTime dataarrivo2 = risorsa.DataInizio == null ? dett.DataArrivo : risorsa.DataInizio.Value;
                        // DataFine is treated like a departure day: the last occupied night is the
                        // day before it.
                        DateTime datapartenza2 = risorsa.DataFine == null ? dett.DataPartenza.AddDays(-1) : risorsa.DataFine.Value.AddDays(-1);

                        // Inclusive overlap of night ranges. For example, existing nights 10 to 12
                        // against the requested range 12 to 14 gives 10 <= 14 and 12 >= 12, so the
                        // room clashes.
                        if (dataarrivo2 <= datafine && datapartenza2 >= datainizio)
                            return false;
                    }
                }
            }

            //poi le camere della prenotazione
            foreach (var risorsa in DettaglioCorrente.ListaCamere.Where(x => x.IdRisorsa == idrisorsa))
            {
                // Unlike the first loop, entries of the current detail flagged as new arrivals are
                // not skipped here.
                if (codicehashescluso != risorsa.CodiceHash)
                {
                    DateTime dataarrivo2 = risorsa.DataInizio == null ? DettaglioCorrente.DataArrivo : risorsa.DataInizio.Value;
                    DateTime datapartenza2 = risorsa.DataFine == null ? DettaglioCorrente.DataPartenza.AddDays(-1) : risorsa.DataFine.Value.AddDays(-1);

                    if (dataarrivo2 <= datafine && datapartenza2 >= datainizio)
                        return false;
                }
            }

            return true;
        }

        /// <summary>
        /// Controllo la risorsa nel Nuovo Arrivo
        /// </summary>
        private bool ControlloRisorsaNuovoArrivo(int idrisorsa, DateTime datainizio, DateTime datafine, int? codicehashescluso)
        {
            // A new arrival is valid only when the room is already held by a regular entry that
            // covers the whole requested range.
            bool sw = true;
            bool risorsatrovata = false;

            // Only details that depart after the requested start can hold the room.
            foreach (var dett in ItemCorrente.ListaDettaglio.Where(z => z.DataPartenza > datainizio))
            {
                // Only regular entries for the same room count. The entry being edited is
                // excluded, and entries that ended before the start are skipped.
                foreach (var risorsa in dett.ListaCamere.Where(x => x.IdRisorsa == idrisorsa && x.CodiceHash != codicehashescluso && x.swNuovoArrivo != true && (x.DataFine == null || x.DataFine >= datainizio)))
                {
                    DateTime dataarrivo2 = risorsa.DataInizio == null ? dett.DataArrivo : risorsa.DataInizio.Value;

                    if (dataarrivo2 <= datafine)
                    {
                        // Here DataFine is used as the last covered day, with no day subtracted,
                        // while a detail's departure still gives departure minus one.
                        DateTime datapartenza2 = risorsa.DataFine == null ? dett.DataPartenza.AddDays(-1) : risorsa.DataFine.Value;

                        // Every overlapping holder must contain the range. For example, a holder
                        // covering 10 to 14 accepts 12 to 14 but rejects 12 to 15, and one failing
                        // holder makes the result false even when another holder contains the
                        // range.
                        if (datainizio < dataarrivo2 || datafine > datapartenza2)
                            sw = false;

                        risorsatrovata = true;
                    }
                }
            }

            // When no holder was found, the result is false.
            if (!risorsatrovata)
                sw = false;

            return sw;
        }

        /// <summary>
        /// Loads a clone of a saved room entry for editing and restores its room code from the id.
        /// The id must exist in ListaCamere.
        /// </summary>
        internal void ModificaCamera(Prenotazioni.Model.Prenotazionirisorse prenotazionirisorse)
        {
            RisorsaCorrente = prenotazionirisorse.Clone() as Prenotazioni.Model.Prenotazionirisorse;
            RisorsaCorrente.CodiceRisorsa = ListaCamere.First(x => x.Id == prenotazionirisorse.IdRisorsa).Codice;
            swAggiornamento = true;
        }

        internal void AggiornaCamera()
        {
            // A start date is accepted only within arrival to departure inclusive. A null start
            // passes because the comparisons with it are false.
            if (RisorsaCorrente.DataInizio < DettaglioCorrente.DataArrivo || RisorsaCorrente.DataInizio > DettaglioCorrente.DataPartenza)
            {
                MessageBox.Show("Data iniziale non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // A DataFine left at MinValue means no end was set, so bridator range check is skipped.
            if (RisorsaCorrente.DataFine != DateTime.MinValue && (RisorsaCorrente.DataFine < DettaglioCorrente.DataArrivo || RisorsaCorrente.DataFine > DettaglioCorrente.DataPartenza))
            {
                MessageBox.Show("Data finale non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The order of the dates is checked only when both are set.
            if (RisorsaCorrente.DataFine != DateTime.MinValue && RisorsaCorrente.DataInizio != DateTime.MinValue && RisorsaCorrente.DataFine < RisorsaCorrente.DataInizio)
            {
                MessageBox.Show("Date non valide", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (RisorsaCorrente.NumeroOspiti == 0)
            {
                MessageBox.Show("Numero ospiti errato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (!string.IsNullOrEmpty(RisorsaCorrente.NoteRistorante) && RisorsaCorrente.NoteRistorante.Length > 70)
            {
                MessageBox.Show("Le note non possono superare i 70 caratteri!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The entry's own hash is excluded so that its saved copy does not clash with the
            // edit.
            if (!ControlloRisorsa(RisorsaCorrente.IdRisorsa, RisorsaCorrente.DataInizio, RisorsaCorrente.DataFine, true, RisorsaCorrente.CodiceHash, RisorsaCorrente.swNuovoArrivo))
                return;

            // The occupancy check runs only when the room is used from arrival onward.
            if (FunzioniNumeriche.IsNullOrZero(RisorsaCorrente.DataInizio) || RisorsaCorrente.DataInizio == DettaglioCorrente.DataArrivo)
            {
                // Counts components that are present or linked to a registry record and whose
                // arrival room is this entry. For example, 3 such components against NumeroOspiti
                // 2 blocks the save.
                var presenti = DettaglioCorrente.ListaComponenti.Where(x => (x.swPresente == true || x.IdAnagrafica != null) && x.IstanzaCameraArrivo != null && x.IstanzaCameraArrivo.Risorsa.CodiceHash == RisorsaCorrente.CodiceHash).Count();
                if (presenti > RisorsaCorrente.NumeroOspiti)
                {
                    MessageBox.Show("Numero ospiti inferiori a presenti nella camera! Oppure ai nominativi assegnati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }

            //imposta quello prenotatazione
            if (!FunzioniNumeriche.IsNullOrZero(RisorsaCorrente.IdPreparazioneCamera))
                RisorsaCorrente.Preparazione = listapreparazionecamere.FirstOrDefault(x => x.Id == RisorsaCorrente.IdPreparazioneCamera).Descrizione;
            else
                RisorsaCorrente.Preparazione = null;

            //sostituisce o aggiunge
            var itm = DettaglioCorrente.ListaCamere.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);
            // Replacing at the same index keeps the entry's position in the detail's list.
            if (itm != null)
            {
                var index = DettaglioCorrente.ListaCamere.IndexOf(itm);
                DettaglioCorrente.ListaCamere[index] = RisorsaCorrente.Clone() as Prenotazionirisorse;
            }
            else
            {
                itm = RisorsaCorrente.Clone() as Prenotazionirisorse;
                DettaglioCorrente.ListaCamere.Add(itm);
            }

            //Imposta preferimentabilmente descrizione tipologia (se nn gia presente)
            var camera = ListaCamere.First(x => x.Id == RisorsaCorrente.IdRisorsa);
            // The room type supplies a default description for the detail and a default colour for
            // the booking, each only when it is empty.
            var tipologia = ListaTipologieCamere.FirstOrDefault(x => x.Id == camera.IdTipologieRisorse);

            if (string.IsNullOrEmpty(DettaglioCorrente.Descrizione))
                DettaglioCorrente.Descrizione = tipologia.Descrizione;

            if (string.IsNullOrEmpty(ItemCorrente.Colore) && !string.IsNullOrEmpty(tipologia.Colore))
                ItemCorrente.Colore = tipologia.Colore;

            //Imposta quello presente negli ospiti
            bool swcalcoloaddebiti = false;
            // This is worked out before RisorsaCorrente is cleared below. Charges are considered
            // only for entries without an end date.
            if (FunzioniNumeriche.IsNullOrZero(RisorsaCorrente.DataFine))
                swcalcoloaddebiti = true;

            // Components point at their own copies of the room entry, so each one matching the
            // hash gets a fresh clone.
            foreach (var componente in DettaglioCorrente.ListaComponenti)
            {
                if (componente.IstanzaCameraArrivo != null)
                    if (componente.IstanzaCameraArrivo.Risorsa.CodiceHash == RisorsaCorrente.CodiceHash)
                        componente.IstanzaCameraArrivo.Risorsa = RisorsaCorrente.Clone() as Prenotazioni.Model.Prenotazionirisorse;
            }

            // Clearing RisorsaCorrente and swAggiornamento ends the edit. The booking is flagged
            // as modified.
            RisorsaCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;

            // The totals by type are recomputed after the room list has changed.
            CalcolaTotaliTipologie(DettaglioCorrente);

            // The charge detail is opened only when the detail has no charge with service type "A"
            // yet.
            if (swcalcoloaddebiti)
                if (DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.Servizio.htlTipoServizio == "A") == null)
                    RichiamoDettaglioAddebiti();
        }
    }
}
