/*
 * Edits the rooms and guests of the reservation open in this view model. It can delete, re-code or
 * unassign the rooms of the selected detail line, and edit, validate or remove the guests
 * (components) booked in them. The methods share state that callers must set first: ItemCorrente
 * (the reservation), DettaglioCorrente (its selected detail line), RisorsaCorrente (the selected
 * room) and ComponenteCorrente (the selected guest). Deleting or unassigning a room clears its
 * guests through CancellaCameraComponenti and then flags ItemCorrente.swModificato. Guest editing
 * starts with ModificaComponente, and leaving the guest page checks room occupancy and each
 * guest's chain of room changes before returning to the detail page.
 */
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM: INotifyPropertyChanged
    {
        #region Risorse
        /// <summary>
        /// Removes the selected room from the current detail. The occupancy check only runs when
        /// the room's assignment has no start date or starts on the detail's arrival day, so a room
        /// entered later in the stay skips it.
        /// </summary>
        internal void CancellaCamera()
        {
            if (RisorsaCorrente.DataInizio.IsNullOrZero() || RisorsaCorrente.DataInizio == DettaglioCorrente.DataArrivo)
            {
                // A guest blocks the deletion only when swPresente is true and its arrival room
                // has the same CodiceHash as the selected room. In that case an error is shown and
                // nothing is changed.
                if (DettaglioCorrente.ListaComponenti.Where(x => (x.swPresente == true) && (x.IstanzaCameraArrivo != null) && (x.IstanzaCameraArrivo.Risorsa.CodiceHash == RisorsaCorrente.CodiceHash)).Count() != 0)
                {
                    MessageBox.Show("Clienti presenti in camera!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }

            // The room is matched by CodiceHash and wrapped in a one-item collection, because
            // CancellaCameraComponenti takes a list. If no entry matches, nothing is removed but
            // the steps below still run.
            Prenotazionirisorse itemdacanc = DettaglioCorrente.ListaCamere.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);
            if(itemdacanc != null)
            {
                ObservableCollection<Prenotazionirisorse> listadacanc = new ObservableCollection<Prenotazionirisorse>();
                listadacanc.Add(itemdacanc);
                CancellaCameraComponenti(listadacanc);
            }                          

            // Clearing the selection, resetting swAggiornamento and flagging the reservation as
            // modified happen in every case that gets past the occupancy check. The room-type
            // totals are then recalculated from the detail.
            RisorsaCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
            CalcolaTotaliTipologie(DettaglioCorrente);
        }

        internal void CambiaCamera()
        {
            // The typed code may be up to 20 characters. Cancel, an empty value or a code not
            // found in ListaCamere ends the method silently, leaving everything unchanged.
            InputBox inputBox = new InputBox("Imposta la camera", TipoTexbox.Normale, 20);
            inputBox.ShowDialog();
            if (inputBox.DialogResult == false) return;
            string camera = inputBox.Valore.ToString();
            if (string.IsNullOrEmpty(camera)) return;
            // Codes are compared case-insensitively through ToUpper on both sides, so "a12" finds
            // a room stored as "A12".
            if (ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper()) == null) return;
            int idrisorsa = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper()).Id;
            // ControlloRisorsa is checked against the new room id using the current assignment's
            // start and end dates; a false result aborts the move.
            if (!ControlloRisorsa(idrisorsa, RisorsaCorrente.DataInizio, RisorsaCorrente.DataFine, true, null, RisorsaCorrente.swNuovoArrivo)) return;
            // With more than one accommodation structure loaded, the target room must belong to
            // the reservation's own structure (ItemCorrente.IdStrutturaRicettiva), otherwise the
            // move is refused.
            if(ListaStruttureRicettive.Count() > 1)
            {
                Risorse rdaspostare = ListaCamere.FirstOrDefault(x => x.Id == RisorsaCorrente.IdRisorsa);
                Risorse rdaspostarein = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper() );
                if(ItemCorrente.IdStrutturaRicettiva != rdaspostarein.IdStrutturaRicettiva)
                {
                    MessageBox.Show("Impossibile spostare la camera! Strutture ricettive diverse!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }
            // The old entry is taken out of the detail's room list before the id and code change.
            // AggiornaCamera is then called with RisorsaCorrente carrying the new id.
            Prenotazionirisorse itemdacanc = DettaglioCorrente.ListaCamere.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);
            if(itemdacanc != null)
            {
                DettaglioCorrente.ListaCamere.Remove(itemdacanc);
            }

            RisorsaCorrente.IdRisorsa = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper()).Id;
            // The code is stored exactly as typed, so its casing can differ from the room's stored
            // Codice.
            RisorsaCorrente.CodiceRisorsa = camera;
            AggiornaCamera();
        }

        internal void CancellaAssegnazione()
        {
            // Yes unassigns only the selected room, No unassigns every room of the detail and
            // Cancel does nothing; Yes is the default button.
            MessageBoxResult risposta = MessageBox.Show("Singola camera?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (risposta == MessageBoxResult.Cancel) return;
            if (risposta == MessageBoxResult.Yes)
            {
                Prenotazionirisorse itemdacanc = DettaglioCorrente.ListaCamere.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);
                if (itemdacanc != null) CancellaAssegnazione(itemdacanc);
            }
            else
            {
                // The loop runs over a copy of the list, so it is not disturbed if unassigning a
                // room alters DettaglioCorrente.ListaCamere.
                ObservableCollection<Prenotazionirisorse> listaitemdacanc = new ObservableCollection<Prenotazionirisorse>(DettaglioCorrente.ListaCamere);
                foreach (Prenotazionirisorse x in listaitemdacanc)
                {
                    CancellaAssegnazione(x);
                }
            }
            // Clearing the selection, resetting swAggiornamento and flagging the reservation as
            // modified happen after both the single-room and the all-rooms path.
            RisorsaCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
        }

        /// <summary>
        /// Unassigning hands the room back as an unassigned room type. The type's Quantita goes up
        /// by one and bridator guest count by the room's guests, and the type entry is created if it is
        /// missing.
        /// </summary>
        private void CancellaAssegnazione(Prenotazionirisorse itemdacanc)
        {
            // Guest cleanup runs first, through the same one-item list path that CancellaCamera
            // uses.
            ObservableCollection<Prenotazionirisorse> listadacanc = new ObservableCollection<Prenotazionirisorse>();
            listadacanc.Add(itemdacanc);
            CancellaCameraComponenti(listadacanc);

            int idtipologia = 0;
            // The room type is read from the room master list by IdRisorsa. If the room is not
            // found, idtipologia stays 0 and no type entry is touched.
            Risorse itemdelete = ListaCamere.FirstOrDefault(x => x.Id == itemdacanc.IdRisorsa);
            if (itemdelete != null) idtipologia = itemdelete.IdTipologieRisorse;

            if (idtipologia != 0)
            {
                Prenotazionitipologie tip = DettaglioCorrente.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == idtipologia);
                if(tip == null)
                {
                    tip = new Prenotazionitipologie { IdTipologieRisorse = idtipologia };
                    DettaglioCorrente.ListaTipologie.Add(tip);
                }
                tip.Quantita++;
                tip.NumeroOspiti = tip.NumeroOspiti.AggiungiValore(itemdacanc.NumeroOspiti);
            } 
        }
        #endregion


        #region Componenti
        internal void ModificaComponente(Prenotazioni.Model.Prenotazionicomponenti prenotazionicomponenti,UserControl ucpassato)
        {
            // uccomponenti keeps the hosting control; ControlloComponenteCancellabile,
            // EsciPageComponenti and CancellaComponente all branch on its type later.
            uccomponenti = ucpassato;
            ComponenteCorrente = prenotazionicomponenti;
            // A missing Anagrafica is created so the form can bind. An empty birthplace or legal
            // municipality is prefilled from the fields ultimanascita and ultimaresidenza.
            if (ComponenteCorrente.Anagrafica == null) ComponenteCorrente.Anagrafica = new Anagrafica();
            if (string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.LuogoNascita))
                ComponenteCorrente.Anagrafica.LuogoNascita = ultimanascita;
            if (string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.ComuneLegale))
                ComponenteCorrente.Anagrafica.ComuneLegale = ultimaresidenza;
            if (uccomponenti != null)
            {
                // Any control that is not UCPrenotazioniDettaglioComponenti is cast to
                // UCPrenotazioniRooming. When no control is passed, the wpfrooming window is used
                // instead.
                if (uccomponenti is UCPrenotazioniDettaglioComponenti)
                {
                    UCPrenotazioniDettaglioComponenti uc = uccomponenti as UCPrenotazioniDettaglioComponenti;
                    uc.txtCognome.Focus();
                    uc.listView1.SelectedItem = ComponenteCorrente;
                }
                else
                {
                    UCPrenotazioniRooming uc = uccomponenti as UCPrenotazioniRooming;
                    uc.txtCognome.Focus();
                    uc.listView1.SelectedItem = ComponenteCorrente;
                }
            }
            else
            {
                wpfrooming.listView1.SelectedItem = ComponenteCorrente;
                wpfrooming.txtCognome.Focus();
            }                 
            // swCambioTutti set to true makes the next room change added or removed for this guest
            // apply to its roommates as well.
            swCambioTutti = true;
            ControlloComponenteCancellabile();
        }

        /// <summary>
        /// Same setup as the overload above, but it always targets the wpfrooming window and leaves
        /// uccomponenti as it was.
        /// </summary>
        internal void ModificaComponente(Prenotazioni.Model.Prenotazionicomponenti prenotazionicomponenti)
        {
            ComponenteCorrente = prenotazionicomponenti;
            if (ComponenteCorrente.Anagrafica == null) ComponenteCorrente.Anagrafica = new Anagrafica();
            if (string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.LuogoNascita))
                ComponenteCorrente.Anagrafica.LuogoNascita = ultimanascita;
            if (string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.ComuneLegale))
                ComponenteCorrente.Anagrafica.ComuneLegale = ultimaresidenza;
            wpfrooming.txtCognome.Focus();
            wpfrooming.listView1.SelectedItem = ComponenteCorrente;
            swCambioTutti = true;
            ControlloComponenteCancellabile();
        }

        /// <summary>
        /// The delete button starts hidden and is shown only for a guest whose swPresente is null.
        /// On the detail page the guest list must also exceed TotaleOspiti: with TotaleOspiti 3,
        /// four guests show the button and three keep it hidden. Other screens need only the
        /// swPresente condition.
        /// </summary>
        private void ControlloComponenteCancellabile()
        {
            ComponenteCancellabile = Visibility.Hidden;
            if (ComponenteCorrente.swPresente == null)
            {
                if(uccomponenti is UCPrenotazioniDettaglioComponenti)
                {
                    if (DettaglioCorrente.TotaleOspiti < DettaglioCorrente.ListaComponenti.Count())
                        ComponenteCancellabile = Visibility.Visible;
                }
                else
                {
                    ComponenteCancellabile = Visibility.Visible;
                }                
            }
                
        }

        internal void EsciPageComponenti()
        {
            // Only the detail page runs the checks. CalcolaOspitiAssegnati refreshes each room's
            // assigned count first, then arrival rooms and change rooms with a nonzero
            // OspitiDaAssegnare are examined.
            if(uccomponenti is UCPrenotazioniDettaglioComponenti)
            {
                CalcolaOspitiAssegnati();
                // xx counts rooms that still have guests to place but none assigned yet. Such
                // rooms get one combined confirmation at the end instead of one per room.
                int xx = 0;
                string messaggio = string.Empty;
                // controllo se sono stati assegnati i pax previsti in ogni camera
                foreach (Prenotazionirisorse item in ListaCamereArrivo.Where(x => x != null && x.OspitiDaAssegnare != 0))
                {
                    // A negative OspitiDaAssegnare means more guests are assigned than planned.
                    // Confirming sets the room's NumeroOspiti to the assigned count; answering No
                    // (the default) leaves the page open, keeping any room updates already
                    // confirmed.
                    if (item.OspitiDaAssegnare < 0)
                    {
                        messaggio = "Camera " + item.CodiceRisorsa.TrimEnd() + " ospiti assegnati superiori a quelli previsti! Confermi?";
                        if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                        // se confermo il salvataggio!
                        item.NumeroOspiti = item.OspitiAssegnati;
                    }

                    // A positive value means fewer guests are assigned than planned; it is
                    // confirmed the same way unless no guest is assigned at all.
                    if (item.OspitiDaAssegnare > 0)
                    {
                        if (item.OspitiAssegnati != 0)
                        {
                            messaggio = "Camera " + item.CodiceRisorsa.TrimEnd() + " ospiti assegnati inferiori a quelli previsti! Confermi?";
                            if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                            // se confermo il salvataggio!
                            item.NumeroOspiti = item.OspitiAssegnati;
                        }
                        else
                        {
                            xx++;
                        }
                    }
                }
                // la facciamo per le camere cambio
                foreach (Prenotazionirisorse item in ListaCamereCambio.Where(x => x != null && x.OspitiDaAssegnare != 0))
                {
                    if (item.OspitiDaAssegnare < 0)
                    {
                        messaggio = "Camera cambio " + item.CodiceRisorsa.TrimEnd() + " ospiti assegnati superiori a quelli previsti! Confermi?";
                        if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                        // se confermo il salvataggio!
                        item.NumeroOspiti = item.OspitiAssegnati;
                    }

                    if (item.OspitiDaAssegnare > 0)
                    {
                        if (item.OspitiAssegnati != 0)
                        {
                            messaggio = "Camera cambio " + item.CodiceRisorsa.TrimEnd() + " ospiti assegnati inferiori a quelli previsti! Confermi?";
                            if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                            // se confermo il salvataggio!
                            item.NumeroOspiti = item.OspitiAssegnati;
                        }
                        else
                        {
                            xx++;
                        }
                    }
                }
                if(xx > 0)
                {
                    messaggio = "Risultano camere non assegnate! Confermi?";
                    if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                }
                // After the count checks, every guest's chain of rooms must pass
                // ControlloAssegnazioneComponente; the first failure keeps the page open.
                foreach(Prenotazionicomponenti x in DettaglioCorrente.ListaComponenti)
                {
                    if (!ControlloAssegnazioneComponente(x)) return;
                }
                VediPageGestioneDettaglio();
            }
            else
            {
                // Other screens return through RichiamoDettaglio without any of these checks.
                RichiamoDettaglio();
            }
                      
        }

        /// <summary>
        /// Adds a room change to the current guest. The guest needs an arrival room, and at least
        /// one change room must exist.
        /// </summary>
        internal void AggiungiCambioCamera()
        {
            if(ComponenteCorrente.IstanzaCameraArrivo == null)
            {
                MessageBox.Show("Inserire prima camera di arrivo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            if (ListaCamereCambio.Count() == 0)
            {
                MessageBox.Show("Impostare prima l'occupazione della camera di destinazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            Prenotazionidettaglio item = ItemCorrente.ListaDettaglio.FirstOrDefault(x => x.CodiceHash == ComponenteCorrente.CameraArrivo.CodiceHashDettaglio);
            // The arrival assignment must end before the detail's departure. An open end (null
            // DataFine) or an end equal to DataPartenza already covers the whole stay.
            if (ComponenteCorrente.IstanzaCameraArrivo.Risorsa.DataFine == null || ComponenteCorrente.IstanzaCameraArrivo.Risorsa.DataFine == item.DataPartenza)
            {
                MessageBox.Show("Cambio non consentito! Assegnazione periodo completa!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // The dialog offers only change rooms of the same detail line (matching
            // CodiceHashDettaglio); a null result means the user cancelled.
            WPFPrenotazioniCambiCamera ws = new WPFPrenotazioniCambiCamera(new ObservableCollection<Prenotazionirisorse>(ListaCamereCambio.Where(x => x.CodiceHashDettaglio == ComponenteCorrente.CameraArrivo.CodiceHashDettaglio)));
            Prenotazionirisorse nuovarif = ws.ShowDialog();
            if (nuovarif == null) return;
            if(ComponenteCorrente.ListaCambi != null)
            {
                // A change pointing to a room with the same CodiceHash is rejected as a duplicate.
                if (ComponenteCorrente.ListaCambi.FirstOrDefault(x => x.Risorsa.CodiceHash == nuovarif.CodiceHash) != null)
                {
                    MessageBox.Show("Cambio già presente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            Prenotazionicomponentirisorse dacamb = new Prenotazionicomponentirisorse();
            dacamb.Risorsa = nuovarif;
            ComponenteCorrente.ListaCambi.Add(dacamb);
            // With swCambioTutti set, the same change is added to every other guest of the detail
            // line that shares the arrival room (by CodiceHash), skipping guests that already have
            // it. The current guest is recognised by GetHashCode.
            if (swCambioTutti)
            {
                foreach (Prenotazionicomponenti componente in item.ListaComponenti.Where(x => x.IstanzaCameraArrivo != null && x.IstanzaCameraArrivo.Risorsa.CodiceHash == ComponenteCorrente.IstanzaCameraArrivo.Risorsa.CodiceHash))
                {
                    if (componente.GetHashCode() != ComponenteCorrente.GetHashCode() )
                    {
                        if (componente.ListaCambi.FirstOrDefault(x => x.Risorsa.CodiceHash == nuovarif.CodiceHash) == null)
                        {
                            dacamb = new Prenotazionicomponentirisorse();
                            dacamb.Risorsa = nuovarif;
                            componente.ListaCambi.Add(dacamb);
                        }
                    }
                }
            }
            ItemCorrente.swModificato = true;
        }

        internal void CancellaCambioCamera(Prenotazionicomponentirisorse pcr)
        {
            // Removes a room change after confirmation, with Yes as the default button.
            string messaggio = "Confermi l'eliminazione del cambio nella camera " + pcr.Risorsa.CodiceRisorsa + "?";
            if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            ComponenteCorrente.ListaCambi.Remove(pcr);
            // With swCambioTutti set, the matching change (same CodiceHash) is also removed from
            // roommates. Roommates here are guests whose arrival Risorsa is the same object,
            // searched in DettaglioCorrente.ListaComponenti when no rooming window exists and in
            // ListaRooming otherwise.
            if (swCambioTutti)
            {
                if(wpfrooming == null)
                {
                    foreach (Prenotazionicomponenti componente in DettaglioCorrente.ListaComponenti.Where(x => x.IstanzaCameraArrivo != null && x.IstanzaCameraArrivo.Risorsa == ComponenteCorrente.IstanzaCameraArrivo.Risorsa))
                    {
                        if (componente.GetHashCode() != ComponenteCorrente.GetHashCode())
                        {
                            Prenotazionicomponentirisorse pr = componente.ListaCambi.FirstOrDefault(x => x.Risorsa.CodiceHash == pcr.Risorsa.CodiceHash);
                            if (pr != null)
                            {
                                componente.ListaCambi.Remove(pr);
                            }
                        }
                    }
                }
                else
                {
                    foreach (Prenotazionicomponenti componente in ListaRooming.Where(x => x.IstanzaCameraArrivo != null && x.IstanzaCameraArrivo.Risorsa == ComponenteCorrente.IstanzaCameraArrivo.Risorsa))
                    {
                        if (componente.GetHashCode() != ComponenteCorrente.GetHashCode())
                        {
                            Prenotazionicomponentirisorse pr = componente.ListaCambi.FirstOrDefault(x => x.Risorsa.CodiceHash == pcr.Risorsa.CodiceHash);
                            if (pr != null)
                            {
                                componente.ListaCambi.Remove(pr);
                            }
                        }
                    }
                }                
            }           
            ItemCorrente.swModificato = true;
        }

        /// <summary>
        /// Verifies that a guest's rooms cover the stay without gaps: each change must start the
        /// day after the previous room ends, and the chain must reach the detail's DataPartenza.
        /// For example, an arrival room ending on the 10th and a change running from the 11th to
        /// the 13th, with departure on the 14th, passes.
        /// </summary>
        internal bool ControlloAssegnazioneComponente(Prenotazionicomponenti componente)
        {
            // A null guest, a guest without an arrival room, and an arrival room with no end date
            // all pass, because adcesindatt stays null.
            if (componente == null) return true;

            // The current detail is used, falling back to the guest's own detail by
            // CodiceHashDettaglio when none is selected.
            Prenotazionidettaglio dett = DettaglioCorrente;
            if(dett == null && componente.CodiceHashDettaglio != 0)
                dett = ItemCorrente.ListaDettaglio.FirstOrDefault(x => x.CodiceHash == componente.CodiceHashDettaglio);
            DateTime? adcesindatt = null;
            bool swok = true;
            if (componente.IstanzaCameraArrivo != null)
            {
                if (componente.IstanzaCameraArrivo.Risorsa.DataFine != null)
                {
                    adcesindatt = ((DateTime)componente.IstanzaCameraArrivo.Risorsa.DataFine).AddDays(1);
                    // Changes are checked in start-date order. A change with no end date sets the
                    // next expected start to the departure, so a later change would fail.
                    foreach (Prenotazionicomponentirisorse cr in componente.ListaCambi.OrderBy(o => o.Risorsa.DataInizio))
                    {
                        if (cr.Risorsa.DataInizio != adcesindatt)
                            swok = false;
                        adcesindatt = cr.Risorsa.DataFine != null ? ((DateTime)cr.Risorsa.DataFine).AddDays(1) : dett.DataPartenza;
                    }
                }                
                if(adcesindatt != null && adcesindatt != dett.DataPartenza)
                    swok = false;
            } 
            // The error names the guest's arrival room, whichever link in the chain is wrong.
            if (!swok) MessageBox.Show(componente.IstanzaCameraArrivo.Risorsa.CodiceRisorsa.Trim() + " assegnazione incompleta/errata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return swok;

        }

        /// <summary>
        /// Removes the current guest and selects the one that moves into its position, or the last
        /// one if the removed guest was last. Removing the very last guest leaves the page through
        /// EsciPageComponenti.
        /// </summary>
        internal void CancellaComponente()
        {
            int idx = DettaglioCorrente.ListaComponenti.IndexOf(ComponenteCorrente);
            DettaglioCorrente.ListaComponenti.Remove(ComponenteCorrente);
            if (DettaglioCorrente.ListaComponenti.Count() == 0)
            {
                EsciPageComponenti();
                return;
            }

            if(DettaglioCorrente.ListaComponenti.Count() > idx)
            {
                ModificaComponente(DettaglioCorrente.ListaComponenti[idx], uccomponenti);
                // Progressivo is renumbered from the removed position onward: removing the 2nd of
                // four guests renumbers the former 3rd and 4th as 2 and 3. When the removed guest
                // was last, no renumbering is needed.
                for (int x = idx; x < DettaglioCorrente.ListaComponenti.Count(); x++) DettaglioCorrente.ListaComponenti[x].Progressivo = x + 1;
            }
            else
            {
                ModificaComponente(DettaglioCorrente.ListaComponenti.Last(), uccomponenti);
            }
        }

        #endregion

    }
}
