/*
 * Lets the user type a room code to put a room on a booking, either filling a pending typology of
 * one of its details or replacing the first room already assigned, and restores a booking after
 * its rooms pass ControlloRisorsa. The three room methods share one sequence: load the booking
 * twice into ItemAttuale and ItemCorrente, prompt with InputBox, resolve the code in ListaCamere
 * within the booking's structure, check with ControlloRisorsa, save through provider.Aggiorna,
 * record history with AggiornaStorico, then patch the matching row in ListaPrenotazioni. They work
 * through the shared fields ItemCorrente, DettaglioCorrente, TipologiaCorrente and
 * RisorsaCorrente, which are cleared only on success, so any early return leaves them set.
 * RipristinoPrenotazione instead expects ItemCorrente to be loaded already and persists nothing
 * itself.
 */
namespace Prenotazioni.VVModel
{
    //Controlli
    using Controlli;
    //System
    using System;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    //Libreria
    using Libreria;
    using Libreria.GestioneTabelle;
    using Prenotazioni.Model;
    using Prenotazioni.DataAccess;
    using LibreriaHotel.Model;
    //Prenotazioni
    using Model;

    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region Funzioni
        /// <summary>
        /// progressivo must have a value, since .Value on null throws InvalidOperationException. A
        /// booking without IdStrutturaRicettiva is left unchanged.
        /// </summary>
        internal void AssegnaCamera(int? progressivo)
        {
            ItemAttuale = GetPrenotazione(progressivo.Value);
            ItemCorrente = GetPrenotazione(progressivo.Value);
            if (ItemCorrente.IdStrutturaRicettiva == null) return;

            // Picks the first detail holding at least one typology with Quantita 1; First throws
            // InvalidOperationException if no detail qualifies, and the typology taken next is
            // simply that detail's first one.
            DettaglioCorrente = ItemCorrente.ListaDettaglio.First(x => x.ListaTipologie.Where(y => y.Quantita == 1).Count() != 0);
            TipologiaCorrente = DettaglioCorrente.ListaTipologie.First();
            var camerain = new InputBox("Imposta la camera", TipoTexbox.Testo, 20);
            camerain.ShowDialog();
            // Closing the dialog with a false result returns before anything is changed.
            if (camerain.DialogResult == false) return;
            string codicecamera = camerain.Valore.ToString();
            if (string.IsNullOrEmpty(codicecamera)) return;
            // Exact, case-sensitive code match limited to the booking's structure; an unknown code
            // ends the method without a message.
            var camera = ListaCamere.FirstOrDefault(x => x.Codice == codicecamera && x.IdStrutturaRicettiva == ItemCorrente.IdStrutturaRicettiva);
            if (camera == null) return;
            // The room is resolved again ignoring case, within the same structure, so its validity
            // dates can be tested.
            Risorse risorsa = null;
            if (ItemCorrente.IdStrutturaRicettiva == null)
                risorsa = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.Codice.ToUpper());
            else
                risorsa = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.Codice.ToUpper() && x.IdStrutturaRicettiva == ItemCorrente.IdStrutturaRicettiva);
            // A room is rejected when bridator validity ends before arrival or starts on or after
            // departure. A zero or null bound counts as open-ended. For example, a room valid from
            // the 10th fails a stay leaving on the 10th but fits one leaving on the 11th.
            if (!risorsa.DataFine.IsNullOrZero() && risorsa.DataFine < DettaglioCorrente.DataArrivo || !risorsa.DataInizio.IsNullOrZero() && risorsa.DataInizio >= DettaglioCorrente.DataPartenza) risorsa = null;
            if (risorsa == null) return;
            // The new entry takes id and code from the matched room and the guest count from the
            // typology; NumeroOspiti.Value throws if that count is null.
            RisorsaCorrente = new Prenotazionirisorse();
            RisorsaCorrente.IdRisorsa = camera.Id;
            RisorsaCorrente.CodiceRisorsa = camera.Codice;
            RisorsaCorrente.NumeroOspiti = TipologiaCorrente.NumeroOspiti.Value;

            // A false result from ControlloRisorsa abandons the assignment before any list is
            // touched.
            if (!ControlloRisorsa(RisorsaCorrente.IdRisorsa, RisorsaCorrente.DataInizio, RisorsaCorrente.DataFine, true, RisorsaCorrente.CodiceHash, RisorsaCorrente.swNuovoArrivo)) return;
            // An entry with the same CodiceHash is replaced at its own index, keeping its
            // position; otherwise the Clone result is appended, so the detail holds the clone
            // rather than RisorsaCorrente itself.
            var camereesistenti = DettaglioCorrente.ListaCamere.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);

            if (camereesistenti != null)
            {
                int index = DettaglioCorrente.ListaCamere.IndexOf(camereesistenti);
                DettaglioCorrente.ListaCamere[index] = (RisorsaCorrente.Clone() as Prenotazionirisorse);
            }
            else
            {
                camereesistenti = RisorsaCorrente.Clone() as Prenotazionirisorse;
                DettaglioCorrente.ListaCamere.Add(camereesistenti);
            }

            // Dropping the typology before saving means the saved detail no longer lists it.
            DettaglioCorrente.ListaTipologie.Remove(TipologiaCorrente);

            // A failed save returns before history and the on-screen row are updated, leaving the
            // working fields set.
            if (!provider.Aggiorna(ItemCorrente, false)) return;

            // ItemAttuale, loaded separately and not edited here, is passed as the before-state
            // alongside the edited ItemCorrente.
            AggiornaStorico(ItemAttuale, ItemCorrente);

            // The visible row is patched directly instead of reloaded: one more counted room,
            // TotaleCamereT cleared and the typed code shown. First throws if the booking is not
            // in ListaPrenotazioni.
            var itemlista = ListaPrenotazioni.First(x => x.Progressivo == ItemCorrente.Progressivo);
            itemlista.TotaleCamereC = itemlista.TotaleCamereC.AggiungiValore(1);
            itemlista.TotaleCamereT = null;
            itemlista.Camera = codicecamera;

            // Resetting the working fields marks the operation as finished.
            TipologiaCorrente = null;
            DettaglioCorrente = null;
            RisorsaCorrente = null;
            ItemCorrente = null;
        }

        /// <summary>
        /// Same flow as AssegnaCamera, but the exact-code match is used as is, without the
        /// case-insensitive lookup or the validity-window check.
        /// </summary>
        internal void AssegnaCameraAutomatica(int? progressivo)
        {
            ItemAttuale = GetPrenotazione(progressivo.Value);
            ItemCorrente = GetPrenotazione(progressivo.Value);
            if (ItemCorrente.IdStrutturaRicettiva == null) return;

            DettaglioCorrente = ItemCorrente.ListaDettaglio.First(x => x.ListaTipologie.Where(y => y.Quantita == 1).Count() != 0);
            TipologiaCorrente = DettaglioCorrente.ListaTipologie.First();
            var camerain = new InputBox("Imposta la camera", TipoTexbox.Testo, 20);
            camerain.ShowDialog();
            if (camerain.DialogResult == false) return;
            string codicecamera = camerain.Valore.ToString();
            if (string.IsNullOrEmpty(codicecamera)) return;
            var risorsa = ListaCamere.FirstOrDefault(x => x.Codice == codicecamera && x.IdStrutturaRicettiva == ItemCorrente.IdStrutturaRicettiva);
            if (risorsa == null) return;

            RisorsaCorrente = new Prenotazionirisorse();
            RisorsaCorrente.IdRisorsa = risorsa.Id;
            RisorsaCorrente.CodiceRisorsa = risorsa.Codice;
            RisorsaCorrente.NumeroOspiti = TipologiaCorrente.NumeroOspiti.Value;

            if (!ControlloRisorsa(RisorsaCorrente.IdRisorsa, RisorsaCorrente.DataInizio, RisorsaCorrente.DataFine, true, RisorsaCorrente.CodiceHash, RisorsaCorrente.swNuovoArrivo)) return;
            var camereesistenti = DettaglioCorrente.ListaCamere.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);

            if (camereesistenti != null)
            {
                int index = DettaglioCorrente.ListaCamere.IndexOf(camereesistenti);
                DettaglioCorrente.ListaCamere[index] = (RisorsaCorrente.Clone() as Prenotazionirisorse);
            }
            else
            {
                camereesistenti = RisorsaCorrente.Clone() as Prenotazionirisorse;
                DettaglioCorrente.ListaCamere.Add(camereesistenti);
            }

            DettaglioCorrente.ListaTipologie.Remove(TipologiaCorrente);

            if (!provider.Aggiorna(ItemCorrente, false)) return;

            AggiornaStorico(ItemAttuale, ItemCorrente);

            var itemlista = ListaPrenotazioni.First(x => x.Progressivo == ItemCorrente.Progressivo);
            itemlista.TotaleCamereC = itemlista.TotaleCamereC.AggiungiValore(1);
            itemlista.TotaleCamereT = null;
            itemlista.Camera = codicecamera;

            TipologiaCorrente = null;
            DettaglioCorrente = null;
            RisorsaCorrente = null;
            ItemCorrente = null;
        }

        /// <summary>
        /// Replaces the room of the booking's first detail; First throws if there is no detail or
        /// that detail has no room.
        /// </summary>
        internal void CambiaCamera(int? progressivo)
        {
            ItemAttuale = GetPrenotazione(progressivo.Value);
            ItemCorrente = GetPrenotazione(progressivo.Value);
            if (ItemCorrente.IdStrutturaRicettiva == null) return;
            DettaglioCorrente = ItemCorrente.ListaDettaglio.First();
            RisorsaCorrente = DettaglioCorrente.ListaCamere.First();
            var camerain = new InputBox("Imposta la camera", TipoTexbox.Testo, 20);
            camerain.ShowDialog();
            if (camerain.DialogResult == false) return;
            string codicecamera = camerain.Valore.ToString();
            if (string.IsNullOrEmpty(codicecamera)) return;
            var camera = ListaCamere.FirstOrDefault(x => x.Codice == codicecamera && x.IdStrutturaRicettiva == ItemCorrente.IdStrutturaRicettiva);
            if (camera == null) return;
            Risorse risorsa = null;
            if (ItemCorrente.IdStrutturaRicettiva == null)
                risorsa = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.Codice.ToUpper());
            else
                risorsa = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.Codice.ToUpper() && x.IdStrutturaRicettiva == ItemCorrente.IdStrutturaRicettiva);
            // Same validity-window rejection as in AssegnaCamera.
            if (!risorsa.DataFine.IsNullOrZero() && risorsa.DataFine < DettaglioCorrente.DataArrivo || !risorsa.DataInizio.IsNullOrZero() && risorsa.DataInizio >= DettaglioCorrente.DataPartenza) risorsa = null;
            if (risorsa == null) return;
            // The availability check uses the new room's id with the existing entry's dates, hash
            // and swNuovoArrivo flag.
            if (!ControlloRisorsa(risorsa.Id, RisorsaCorrente.DataInizio, RisorsaCorrente.DataFine, true, RisorsaCorrente.CodiceHash, RisorsaCorrente.swNuovoArrivo)) return;
            // RisorsaCorrente is the entry inside DettaglioCorrente.ListaCamere, so setting its id
            // and code edits the booking object that Aggiorna saves, with no clone or list
            // replacement.
            RisorsaCorrente.IdRisorsa = camera.Id;
            RisorsaCorrente.CodiceRisorsa = camera.Codice;

            if (!provider.Aggiorna(ItemCorrente, false)) return;
            AggiornaStorico(ItemAttuale, ItemCorrente);
            var itemlista = ListaPrenotazioni.First(x => x.Progressivo == ItemCorrente.Progressivo);
            // The row update matches AssegnaCamera's, including the room-count increment.
            itemlista.TotaleCamereC = itemlista.TotaleCamereC.AggiungiValore(1);
            itemlista.TotaleCamereT = null;
            itemlista.Camera = codicecamera;
            TipologiaCorrente = null;
            DettaglioCorrente = null;
            RisorsaCorrente = null;
            ItemCorrente = null;
        }

        /// <summary>
        /// Works on the already loaded ItemCorrente and changes it only in memory; the closing
        /// message asks the user to save on exit.
        /// </summary>
        internal void RipristinoPrenotazione()
        {
            // A booking starting before the hotel's working date cannot be restored; a start equal
            // to it passes.
            if (ItemCorrente.DataInizio < DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Data inizio incompatibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return;
            }
            else
            {
                bool swok = true;
                foreach (var dettaglio in ItemCorrente.ListaDettaglio)
                {
                    // DettaglioCorrente follows the loop, so once the loop ends it refers to the
                    // last detail visited.
                    DettaglioCorrente = dettaglio;
                    foreach (var camera in dettaglio.ListaCamere)
                    {
                        if (!ControlloRisorsa(camera.IdRisorsa, camera.DataInizio, camera.DataFine, true, camera.CodiceHash, camera.swNuovoArrivo))
                        {
                            swok = false;
                            break;
                        }
                    }
                    // break leaves only the inner loop, so the swok flag stops the outer one at
                    // the first room that fails ControlloRisorsa.
                    if (!swok)
                    {
                        break;
                    }
                }
                if (!swok)
                {
                    MessageBox.Show("Camere occupate! Impossibile il ripristino!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return;
                }
                else
                {
                    // The status choices offered afterwards exclude the codes CC, CK, CA and EA.
                    ListaStato = new ObservableCollection<Tabelle>(ListaStatoCompleta.Where(x => x.Codice != "CC" && x.Codice != "CK" && x.Codice != "CA" && x.Codice != "EA"));
                    // State CO is set and both cancellation-reason fields are cleared.
                    ItemCorrente.Stato = "CO";
                    ItemCorrente.TipoMotivoCancellazione = null;
                    ItemCorrente.MotivoCancellazione = null;
                    MessageBox.Show("Ripristino effettuato! Salvare la prenotazione uscendo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }
        }
        #endregion
    }
}
