using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using Objects = System.Collections.ObjectModel;

using System.Windows;
using System.Windows.Controls;

using Prenotazioni.Model;
using Prenotazioni;
using Main.Model;
using Main.ViewModel;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
#region STAMPE GESTIONALI
using LibreriaStampe;
#endregion
using Libreria;
using Newtonsoft.Json;
using Libreria.Model;
using static Libreria.Sicurezza;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region ROOMING
        /// <summary>
        /// Ricarica tutto il rooming secondo il nuovo filtro
        /// </summary>
        /// <param name="dettagliofiltro">Filtro  del gruppo camere</param>
        private void RichiamoRooming(Prenotazionidettaglio dettagliofiltro)
        {
            // Prima di tutto mi devo assicuarare che l'eventuale dettaglio precedentemente aperto venga salvato nel db
            // Questo perchè in precedenza la finestra veniva aperta a prescindere e si potevano avere i 2 pulsanti di salvataggio
            // Del tipo, salva il rommoing e poi salva il dettaglio. Di norma si cliccava sul record dopo aver premuto il salvataggio
            // totale e tra il salvataggio del rooming e quello del dettaglio veniva aperta la finestra rooming anche se poteva
            // risultare non voluta
            if (swDettaglioAperto) if (!AggiornaDettaglio()) return; // Se ho selezionato la tab rooming e faccio doppio click su un dettaglio
            // Non devo aprire la finestra rooming ma aggiornare il dettaglio
            uccomponenti = null; // questo serve per resettare e non avere una url della selezione sul dettaglio
            // precedente.
            // Ricalcola i componenti da assegnare alle risorse
            ListaRooming = new ObservableCollection<Prenotazionicomponenti>();
            ListaCamereArrivo = new ObservableCollection<Prenotazionirisorse>();
            ListaCamereCambio = new ObservableCollection<Prenotazionirisorse>();
            // Controllo se sono gestiti vincoli di data che non mi devono permettere di uscire da dati di data errati
            AttivaFiltroDettaglio = false;
            int CompNum = 0;
            if (dettagliofiltro == null) // Quindi tutti i dettagli
            {
                #region Tutti i dettagli. Imposto i valori iniziali e poi apro la finestra del rooming

                foreach (var itemd in ItemCorrente.ListaDettaglio)
                {
                    // Rooms not yet linked to a detail (hash 0) get the hash of the detail that
                    // contains them. The rooming filter and the components rely on this link.
                    foreach (Prenotazionirisorse item in itemd.ListaCamere.Where(x => x.CodiceHashDettaglio == 0)) item.CodiceHashDettaglio = itemd.CodiceHash;
                    // The guest total (CompNum) counts the guests of each room that starts on the
                    // arrival date, has no start, or has DateTime.MinValue as bridator start. It then
                    // adds the guests of every room type. For example, rooms of 2 and 3 guests
                    // plus a room type of 1 give 6.
                    foreach (Prenotazionirisorse item in itemd.ListaCamere.Where(x => (x.DataInizio == null || x.DataInizio == DateTime.MinValue || x.DataInizio == itemd.DataArrivo))) CompNum += item.NumeroOspiti;
                    foreach (Prenotazionitipologie t in itemd.ListaTipologie) CompNum += Libreria.FunzioniNumeriche.ToInt(t.NumeroOspiti);
                    // In the all-details view, a component counts if it is flagged present or has
                    // a surname or first name. The single-detail branch only counts components
                    // that have a name.
                    foreach (Prenotazionicomponenti p in itemd.ListaComponenti.Where(x => x.swPresente == true || (x.Anagrafica != null && (!string.IsNullOrWhiteSpace(x.Anagrafica.Cognome) || !string.IsNullOrWhiteSpace(x.Anagrafica.Nome)))).OrderBy(x => x.Id))
                    {
                        // Progressivo numbers the guests across all details in one sequence. If
                        // detail A has 3 guests they get 1 to 3, and the first guest of detail B
                        // gets 4.
                        p.Progressivo = ListaRooming.Count() + 1;
                        p.CodiceHashDettaglio = itemd.CodiceHash;
                        ListaRooming.Add(p);
                    }
                    // Arrival rooms are those with no start or a start equal to the detail's
                    // arrival date. The list is rebuilt on each pass so that every detail's rooms
                    // stay sorted by room code.
                    ListaCamereArrivo = new ObservableCollection<Prenotazionirisorse>(ListaCamereArrivo.Concat(itemd.ListaCamere.Where(x => (x.DataInizio == null || x.DataInizio == itemd.DataArrivo))).OrderBy(x => x.CodiceRisorsa));
                    // Rooms that start on a later date are room changes. They are sorted by start
                    // date, then by room code.
                    ListaCamereCambio = new ObservableCollection<Prenotazionirisorse>(ListaCamereCambio.Concat(itemd.ListaCamere.Where(x => (x.DataInizio != null && x.DataInizio != itemd.DataArrivo))).OrderBy(x => x.DataInizio).ThenBy(x => x.CodiceRisorsa));
                }
                ListaDettaglioAcconti = new ObservableCollection<Prenotazionidettaglio>(ItemCorrente.ListaDettaglio);
                // The "(TUTTI)" entry at index 0 is the all-details choice in the filter. It has
                // no CodiceHash of bridator own.
                ListaDettaglioAcconti.Insert(0, new Prenotazionidettaglio() { Descrizione = "(TUTTI)" });
                ListaCamereAssegnazione = new ObservableCollection<Prenotazionirisorse>();
                foreach (Prenotazionirisorse item in ListaCamereArrivo)
                {
                    // The assignment list works on clones, so edits in the dialog do not touch the
                    // booking's own rooms. CodiceHashDettaglio is copied explicitly so each clone
                    // stays linked to bridator detail.
                    Prenotazionirisorse risorsa = item.Clone() as Prenotazionirisorse;
                    risorsa.CodiceHashDettaglio = item.CodiceHashDettaglio;
                    ListaCamereAssegnazione.Add(risorsa);
                }
                ListaCamereAssegnazione = new ObservableCollection<Prenotazionirisorse>(ListaCamereAssegnazione.OrderBy(o => o.CodiceRisorsa));
                // With no guests to place, the method returns before the dialog opens. The full
                // lists are not rebuilt and swDettaglioAperto is left unchanged.
                if (CompNum == 0) return; // Non ci sono componenti per cui non serve aprire il dialog
                int CompCount = ListaRooming.Count();
                if (CompCount < CompNum)
                {
                    // The list is padded with blank components until it matches the guest total.
                    // For example, a total of 6 with 4 named guests adds 2 blanks, numbered 5 and
                    // 6. The blanks are also added to the detail's own component list, so they
                    // belong to the booking.
                    while (CompCount < CompNum)
                    {
                        Prenotazionicomponenti prenocomp = new Prenotazionicomponenti();
                        prenocomp.Progressivo = ListaRooming.Count() + 1;
                        prenocomp.Anagrafica = new Anagrafica();
                        prenocomp.ListaCambi = new ObservableCollection<Prenotazionicomponentirisorse>();
                        // Padding always goes to the first detail. CompNum above zero means at
                        // least one detail exists, so index 0 is present.
                        prenocomp.CodiceHashDettaglio = ItemCorrente.ListaDettaglio[0].CodiceHash;
                        ListaRooming.Add(prenocomp);
                        ItemCorrente.ListaDettaglio[0].ListaComponenti.Add(prenocomp);
                        CompCount++;
                    }
                }
                // This unfiltered copy of the rooms to assign is taken after sorting, so the
                // filter can start again from the full set.
                ListaCamereAssegnazioneCompleta = new ObservableCollection<Prenotazionirisorse>(ListaCamereAssegnazione);
                // Surplus components are only reported. None of them are removed.
                if (CompCount > CompNum) MessageBox.Show("ATTENZIONE! Componenti in esubero!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                Prenotazionirisorse mod = new Prenotazionirisorse();
                VisilibilitaForzaturaTassaCliente = Visibility.Hidden;
                // Forcing the tourist tax onto the client is shown only when the booking or bridator
                // client is flagged for it.
                if (ItemCorrente.swTassaSoggiornoPerConto == true || (ItemCorrente.Clifor != null && ItemCorrente.Clifor.htlswTassaSoggiorno == true)) VisilibilitaForzaturaTassaCliente = Visibility.Visible;
                // The cast throws if IdStrutturaRicettiva has no value.
                ListaEsenzioni = provider.CaricaEsenzioniTax((int)ItemCorrente.IdStrutturaRicettiva);
                // This holds every component before FiltraRooming runs, so changing the filter can
                // bring back guests that a previous filter hid.
                ListaRoomingCompleta = new ObservableCollection<Prenotazionicomponenti>(ListaRooming);
                FiltroDettaglio = null;
                AttivaFiltroDettaglio = true;
                FiltraRooming();
                WPFPrenotazioniRooming frm = new WPFPrenotazioniRooming(this);
                // The selection control is cleared again before the dialog opens. Otherwise it
                // could still point at the selection made on the previous detail.
                uccomponenti = null; // questo serve per resettare e non avere una url della selezione sul dettaglio
                wpfrooming = frm;
                frm.ShowDialog();
                // The detail filter stays active only while the dialog is open in this branch. The
                // single-detail branch leaves it on.
                AttivaFiltroDettaglio = false;
                #endregion
                swDettaglioAperto = false;
            }
            else
            {
                #region Uno specifico dettaglio
                foreach (Prenotazionirisorse item in dettagliofiltro.ListaCamere.Where(x => x.CodiceHashDettaglio == 0)) item.CodiceHashDettaglio = dettagliofiltro.CodiceHash;
                foreach (Prenotazionirisorse item in dettagliofiltro.ListaCamere.Where(x => (x.DataInizio == null || x.DataInizio == DateTime.MinValue || x.DataInizio == dettagliofiltro.DataArrivo))) CompNum += item.NumeroOspiti;
                foreach (Prenotazionitipologie t in dettagliofiltro.ListaTipologie) CompNum += Libreria.FunzioniNumeriche.ToInt(t.NumeroOspiti);
                foreach (Prenotazionicomponenti p in dettagliofiltro.ListaComponenti.Where(x => x.Anagrafica != null && (!string.IsNullOrWhiteSpace(x.Anagrafica.Cognome) || !string.IsNullOrWhiteSpace(x.Anagrafica.Nome))).OrderBy(x => x.Id))
                {
                    p.Progressivo = ListaRooming.Count() + 1;
                    p.CodiceHashDettaglio = dettagliofiltro.CodiceHash;
                    ListaRooming.Add(p);
                }
                ListaCamereArrivo = new ObservableCollection<Prenotazionirisorse>(dettagliofiltro.ListaCamere.Where(x => (x.DataInizio == null || x.DataInizio == dettagliofiltro.DataArrivo)).OrderBy(x => x.CodiceRisorsa));
                ListaCamereCambio = new ObservableCollection<Prenotazionirisorse>(dettagliofiltro.ListaCamere.Where(x => (x.DataInizio != null && x.DataInizio != dettagliofiltro.DataArrivo)).OrderBy(x => x.DataInizio).ThenBy(x => x.CodiceRisorsa));
                ListaDettaglioAcconti = new ObservableCollection<Prenotazionidettaglio>(ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash == dettagliofiltro.CodiceHash));
                ListaCamereAssegnazione = new ObservableCollection<Prenotazionirisorse>();
                foreach (Prenotazionirisorse item in ListaCamereArrivo)
                {
                    Prenotazionirisorse risorsa = item.Clone() as Prenotazionirisorse;
                    risorsa.CodiceHashDettaglio = item.CodiceHashDettaglio;
                    ListaCamereAssegnazione.Add(risorsa);
                }
                ListaCamereAssegnazione = new ObservableCollection<Prenotazionirisorse>(ListaCamereAssegnazione.OrderBy(o => o.CodiceRisorsa));
                if (CompNum == 0) return; // Non ci sono componenti per cui non serve aprire il dialog
                int CompCount = ListaRooming.Count();
                if (CompCount < CompNum)
                {
                    while (CompCount < CompNum)
                    {
                        Prenotazionicomponenti prenocomp = new Prenotazionicomponenti();
                        prenocomp.Progressivo = ListaRooming.Count() + 1;
                        prenocomp.Anagrafica = new Anagrafica();
                        prenocomp.ListaCambi = new ObservableCollection<Prenotazionicomponentirisorse>();
                        prenocomp.CodiceHashDettaglio = dettagliofiltro.CodiceHash;
                        ListaRooming.Add(prenocomp);
                        dettagliofiltro.ListaComponenti.Add(prenocomp);
                        CompCount++;
                    }
                }
                ListaCamereAssegnazioneCompleta = new ObservableCollection<Prenotazionirisorse>(ListaCamereAssegnazione);
                if (CompCount > CompNum) MessageBox.Show("ATTENZIONE! Componenti in esubero!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                Prenotazionirisorse mod = new Prenotazionirisorse();
                VisilibilitaForzaturaTassaCliente = Visibility.Hidden;
                if (ItemCorrente.swTassaSoggiornoPerConto == true || (ItemCorrente.Clifor != null && ItemCorrente.Clifor.htlswTassaSoggiorno == true)) VisilibilitaForzaturaTassaCliente = Visibility.Visible;
                ListaEsenzioni = provider.CaricaEsenzioniTax((int)ItemCorrente.IdStrutturaRicettiva);
                ListaRoomingCompleta = new ObservableCollection<Prenotazionicomponenti>(ListaRooming);
                // Automatic assignment is offered only when some component of this detail has no
                // arrival room and DettaglioCorrente has at least one room.
                if (dettagliofiltro.ListaComponenti.FirstOrDefault(x => x.IstanzaCameraArrivo == null) != null && DettaglioCorrente.ListaCamere.Count() != 0)
                {
                    if (MessageBox.Show("Vuoi l'attribuzione automatica delle camere?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        CalcolaOspitiAssegnati();
                        foreach (Prenotazionirisorse riscorrente in ListaCamereArrivo.Where(x => x != null && x.OspitiDaAssegnare != 0))
                        {
                            for (int cont = 0; cont < riscorrente.OspitiDaAssegnare; cont++)
                            {
                                // This needs at least as many components without an arrival room
                                // as there are places still to fill across the rooms. First throws
                                // InvalidOperationException when none is left.
                                Prenotazionicomponenti comp = dettagliofiltro.ListaComponenti.First(x => x.IstanzaCameraArrivo == null);
                                comp.IstanzaCameraArrivo = new Prenotazionicomponentirisorse();
                                comp.IstanzaCameraArrivo.Risorsa = riscorrente;
                                comp.CameraArrivo = riscorrente;
                            }
                            // After the automatic fill, the room is marked as full, with assigned
                            // guests equal to bridator capacity.
                            riscorrente.OspitiAssegnati = riscorrente.NumeroOspiti;
                        }
                    }
                }
                // The filter must point at the entry in ListaDettaglioAcconti, because that is the
                // instance the filter list holds.
                FiltroDettaglio = ListaDettaglioAcconti.FirstOrDefault(x => x.CodiceHash == dettagliofiltro.CodiceHash);
                AttivaFiltroDettaglio = true;
                FiltraRooming();
                WPFPrenotazioniRooming frm = new WPFPrenotazioniRooming(this);
                uccomponenti = null; // questo serve per resettare e non avere una url della selezione sul dettaglio
                wpfrooming = frm;
                frm.ShowDialog();
                // After the dialog closes, the filter goes back to the detail object that was
                // passed in.
                FiltroDettaglio = dettagliofiltro;
                #endregion
            }
        }

        #endregion ROOMING

        #region ANNOTAZIONI
        /// <summary>
        /// Apre la Finestra delle annotazioni varie
        /// </summary>
        private void RichiamoAnnotazioni()
        {
            // Any detail still open is saved before the panel changes. If saving fails, the
            // current panel stays.
            if (swDettaglioAperto) if (!AggiornaDettaglio()) return;
            UCPrenotazioniAnnotazioni frm = new UCPrenotazioniAnnotazioni(this);
            FrameGestione.Children.Clear();
            FrameGestione.Children.Add(frm);
            swDettaglioAperto = false;
        }

        #endregion ANNOTAZIONI

        #region CANCELLAZIONE
        /// <summary>
        /// Apre la finestra delle cancellazioni
        /// </summary>
        private void RichiamoCancellazione()
        {
            // Penalties are reloaded from the store every time the panel opens, and any previous
            // penalty selection is cleared.
            ItemCorrente.ListaPenali = provider.CaricaPenali(ItemCorrente.Id);
            PenaleCorrente = null;
            swPenaleAbilitata = false;

            VisibilitaCaparraPenale = Visibility.Hidden;
            // The penalty-deposit option appears only when a document of type "CP" still has a
            // residual amount.
            if (ItemCorrente.ListaAcconti.Count(x => x.TipoDocumento == "CP" && x.Residuo > 0) != 0) VisibilitaCaparraPenale = Visibility.Visible;

            UCPrenotazioniCancellazione frm = new UCPrenotazioniCancellazione(this);
            FrameGestione.Children.Clear();
            FrameGestione.Children.Add(frm);
            swDettaglioAperto = false;
        }
        #endregion CANCELLAZIONE

        #region ATTIVITà
        /// <summary>
        /// Apre la Finestra delle attivitò 
        /// </summary>
        private void RichiamoAttivita()
        {
            // In comparison mode the detail is read-only, so nothing is saved before the switch.
            if (swDettaglioAperto && !swConfronto) if (!AggiornaDettaglio()) return;
            UCPrenotazioniAttivita frm = new UCPrenotazioniAttivita(this);
            FrameGestione.Children.Clear();
            FrameGestione.Children.Add(frm);
            swDettaglioAperto = false;
        }
        #endregion

        #region NOTE PREPARAZIONE CAMERE
        internal void AggiungiNotaPreparazioneCamere()
        {
            Controlli.InputBox frm = new Controlli.InputBox("Nuova nota preparazione camere", Controlli.TipoTexbox.Testo, 30);
            frm.ShowDialog();
            // Only an explicit cancel stops here. A null DialogResult carries on.
            if (frm.DialogResult == false) return;
            int? id = provider.AggiungiNotaPreparazioneCamere(frm.Valore.ToString());
            if (id != null)
            {
                Annotazioni nota = new Annotazioni();
                nota.Id = (int)id;
                nota.Descrizione = frm.Valore.ToString();
                ListaPreparazioneCamere.Add(nota);
                // The list is replaced by a new sorted collection, so the bound view receives the
                // change and stays in alphabetical order.
                ListaPreparazioneCamere = new ObservableCollection<Annotazioni>(ListaPreparazioneCamere.OrderBy(o => o.Descrizione));
            }
            // The id is assigned even when insertion returned null, which clears the
            // room-preparation note on the booking.
            ItemCorrente.IdPreparazioneCamera = id;
        }

        #endregion

        #region Predicati dei pulsanti in alto

        /// <summary>
        ///  Metodo utilizzato per valutare se può esserci o no il salvataggio dei dati
        /// </summary>
        /// <returns></returns>
        private bool AbilitaAggiornaCommand()
        {
            // Nel caso di confronto lo devo disabilitare
            if (swConfronto) return false;
            if (ItemCorrente == null) return false;
            // IsDuplicate is reset before IsValid is read, so a duplicate result from an earlier
            // check does not block saving.
            ItemCorrente.IsDuplicate = false; // controllo doppioni
            bool abilita = ItemCorrente.IsValid;
            // A booking that is still restorable cannot be saved.
            if (ItemCorrente.Ripristinabile == Visibility.Visible) abilita = false;
            return abilita;
        }

        private bool AbilitaCancellaCommand()
        {
            if (swConfronto) return false; // Nel caso di confronto sarei di sola visualizzazione
            if (ControlloCommand()) return true;
            return false;
        }

        #endregion Predicati dei pulsanti in alto

        #region Controllo Command

        /// <summary>
        /// Metodo utilizzato per valutare se può esserci o meno la richiesta di un nuovo inserimento
        /// </summary>
        /// <returns></returns>
        private bool ControlloCommand()
        {
            // Delete and new requests need a booking that is already stored (Id not 0) and has no
            // checked-in guests.
            if (!(ItemCorrente != null && ItemCorrente.Id != 0 && !ItemCorrente.swPresentiCheckin)) return false;
            // A restorable booking is blocked here too.
            if (ItemCorrente.Ripristinabile == Visibility.Visible) return false;
            return true;
        }

        #endregion Controllo Command

        #region Implementazione Command per Amministrazione
        /// <summary>
        ///  Carica una nuova prenotazione per la gestione dei dati
        /// </summary>
        public void Aggiungi()
        {
            IsEnabledStrutturaRicettiva = true;
            swDettaglioAperto = false;
            // Carica una nuova prenotazione
            ItemCorrente = new Prenotazioni.Model.Prenotazioni();
            // The new item is subscribed to VerificaStato at once, so status checks work from the
            // first edit.
            ItemCorrente.VerificaStato += EventoCorrente_VerificaStato;
            ItemAttuale = null;
            ItemStorico = null;
            NuovoItem = true;
            // The booking number is taken from the provider as soon as the booking is created, not
            // when it is saved.
            ItemCorrente.Progressivo = provider.AssegnaProgressivo();
            ItemCorrente.DataPrenotazione = DateTime.Today;
            ItemCorrente.Stato = "CO";
            ItemCorrente.ListaDettaglio = new ObservableCollection<Prenotazionidettaglio>();
            ItemCorrente.ListaAcconti = new ObservableCollection<Prenotazioniacconti>();
            ItemCorrente.ListaAttivita = new ObservableCollection<Prenotazioniattivita>();
            ItemCorrente.IdStrutturaRicettiva = Libreria.InfoGlobali.IdStrutturaRicettivaCorrente;
            // A new booking cannot be given the states CC, CK or CA.
            ListaStato = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>(ListaStatoCompleta.Where(x => x.Codice != "CC" && x.Codice != "CK" && x.Codice != "CA"));
            VediPageGestione();
            // This is reset again after VediPageGestione, so reopening the page is not treated as
            // an open detail that needs saving.
            swDettaglioAperto = false; // Serve per assicurarsi che quando riapro la foglia se sono nel dettaglio non venga richiesto il salvataggio
        }

        #endregion Implementazione Command per Amministrazione
    }
}
