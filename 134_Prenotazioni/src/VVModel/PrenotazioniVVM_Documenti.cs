/*
 * Handles booking-level actions on the current booking in ItemCorrente: taking over deposits from
 * a cancellation voucher, showing a stored document, editing the activity list, opening picker
 * windows for rooms, guests and notes, showing breakfasts, filtering the rooming list and loading
 * an email template. Activity editing relies on shared state: ModificaAttivita puts a record in
 * AttivitaCorrente and sets swAttivitaAbilitata. AggiornaAttivita or CancellaAttivita then apply
 * that record to ItemCorrente.ListaAttivita and clear both. Each picker method rebuilds its list
 * property before opening a modal window bound to this view model.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Prenotazioni.VVModel;
using GestioneAnagrafica.VVModel;
using System.Collections.ObjectModel;
using Prenotazioni.Model;
using Libreria;
using System.Windows;
using System.Resources;
using System.ComponentModel;
using System.Xml.Serialization;
using LibreriaModelStampe.Model;
using Libreria.GestioneTabelle;
using System.Windows.Controls;
using System.Windows.Media.Media3D;
using System.Xml.Linq;
using Controlli;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        internal void RichiamoVoucherCancellazione()
        {
            // A booking already in state CA returns silently.
            if(ItemCorrente.Stato == "CA")
            {
                return;
            }
            // A voucher is accepted only while the booking has no deposits, so copied deposits
            // never mix with existing ones.
            if(ItemCorrente.ListaAcconti.Count()!=0)
            {
                MessageBox.Show("Presenti già acconti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            InputBox input = new InputBox("Nr. voucher cancellazione", TipoTexbox.Stringa, 20);
            input.ShowDialog();
            // Closing the box or leaving it empty ends the method with no check.
            if (input.DialogResult==false || string.IsNullOrEmpty(input.ValoreStringa)) return;

            // Gives the Id of the booking the voucher belongs to, or null when the voucher is not
            // recognised.
            int? idprenotazione = provider.ControlloVoucherCancellazione(input.ValoreStringa);
            if (!idprenotazione.HasValue)
            {
                MessageBox.Show("Voucher non valido!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            Prenotazioni.Model.Prenotazioni pr = provider.GetPrenotazione(idprenotazione.Value);
            foreach (Prenotazioniacconti acconto in pr.ListaAcconti)
            {
                Prenotazioniacconti acc = new Prenotazioniacconti();
                GestioneDB.CopiaProprieta<Prenotazioniacconti,Prenotazioniacconti>(acconto, acc);
                // Each deposit is copied property by property, then its Id is set to 0 so the copy
                // carries no Id of the source booking's deposit.
                acc.Id = 0;
                ItemCorrente.ListaAcconti.Add(acc);
            }
            // Records which booking's voucher was used.
            ItemCorrente.IdVoucherUtilizzato = pr.Id;

        }
        internal void MostraDocumento()
        {
            // The document is looked up by the current rooming guest's Id; if none is found,
            // nothing is shown.
            PrenotazioniDocumenti documento = provider.GetPrenotazioneDocumento(ComponenteCorrente.Id);
            if(documento != null)
            {
                WPFPrenotazioniDocumento editdoc = new WPFPrenotazioniDocumento(documento.Documento);
                editdoc.WindowStartupLocation = WindowStartupLocation.CenterOwner;
                // Show rather than ShowDialog, so the document window stays open beside the
                // booking.
                editdoc.Show();
            }
        }
        internal void AggiornaAttivita()
        {
            if (AttivitaCorrente == null) return;
            // An activity needs a description and a date; otherwise it stays selected and
            // editable.
            if (string.IsNullOrEmpty(AttivitaCorrente.Descrizione) || FunzioniNumeriche.IsNullOrZero<DateTime>(AttivitaCorrente.Data)) return;
            // The IndexOf check stops an activity that is already listed from being added twice
            // when it is edited.
            if (ItemCorrente.ListaAttivita.IndexOf(AttivitaCorrente) < 0) ItemCorrente.ListaAttivita.Add(AttivitaCorrente);
            // Clearing the selection and the switch ends the edit, matching what ModificaAttivita
            // turned on.
            AttivitaCorrente = null;
            swAttivitaAbilitata = false;
        }

        internal void CancellaAttivita()
        {
            if (AttivitaCorrente == null) return;
            if (ItemCorrente.ListaAttivita.IndexOf(AttivitaCorrente) >= 0) ItemCorrente.ListaAttivita.Remove(AttivitaCorrente);
            AttivitaCorrente = null;
            swAttivitaAbilitata = false;
        }

        internal void ModificaAttivita(Prenotazioniattivita attivita)
        {
            AttivitaCorrente = attivita;
            swAttivitaAbilitata = true;
        }

        internal void ScegliCameraAttivita()
        {
            // Rebuilt on every call from all rooms of every detail row of the booking.
            ListaCamereAttivita = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();
            foreach (Prenotazioni.Model.Prenotazionidettaglio dett in ItemCorrente.ListaDettaglio)
            {
                foreach (Prenotazioni.Model.Prenotazionirisorse camera in dett.ListaCamere)
                {
                    ListaCamereAttivita.Add(camera);
                }
            }
            WPFPrenotazioniCameraAttivita finestra = new WPFPrenotazioniCameraAttivita(this);
            finestra.ShowDialog();
            return;
        }

        internal void ScegliComponenteAttivita()
        {
            ListaComponentiAttivita = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();
            foreach (Prenotazioni.Model.Prenotazionidettaglio dett in ItemCorrente.ListaDettaglio)
            {
                // Keeps only guests with a linked registry Id whose arrival room hash matches the
                // activity's room; AttivitaCorrente and each guest's CameraArrivo must be non-null
                // here.
                foreach (Prenotazioni.Model.Prenotazionicomponenti persona in dett.ListaComponenti.Where(x=>x.CameraArrivo.CodiceHash==AttivitaCorrente.CodiceHashPrenotazioniRisorse && x.IdAnagrafica!=null) )
                {
                    ListaComponentiAttivita.Add(persona);
                }
            }
            // With no matching guest the window is not opened.
            if (ListaComponentiAttivita.Count() == 0) return;
            WPFPrenotazioniComponenteAttivita finestra = new WPFPrenotazioniComponenteAttivita(this);
            finestra.ShowDialog();
            return;
        }

        internal void ScegliNotaAttivita()
        {
            ListaNoteAttivita = provider.GetAnnotazioni(6,"AC");
            WPFPrenotazioniNoteAttivita finestra = new WPFPrenotazioniNoteAttivita(this);
            finestra.ShowDialog();
            return;
        }
        internal void VediColazioni()
        {
            // The range runs from the day after arrival to departure, e.g. arrival on day 10 and
            // departure on day 13 pass day 11 and day 13, for the current detail's structure and
            // Id.
            ListaColazioni = provider.LeggiColazioni(ItemCorrente.IdStrutturaRicettiva, DettaglioCorrente.DataArrivo.AddDays(1), DettaglioCorrente.DataPartenza, DettaglioCorrente.Id);
            WPFPrenotazioniColazioni finestra = new WPFPrenotazioniColazioni(this);
            finestra.ShowDialog();
            return;
        }

        internal void FiltraRooming()
        {
            // Does nothing until the filter is switched on and the rooming list is loaded.
            if (!AttivaFiltroDettaglio || ListaRooming == null) return;
            // A null filter or '(TUTTI)' restores both full lists.
            if (FiltroDettaglio == null || FiltroDettaglio.Descrizione == "(TUTTI)")
            {
                ListaRooming = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>(ListaRoomingCompleta);
                ListaCamereAssegnazione = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>(ListaCamereAssegnazioneCompleta);
            }
            else
            {
                // Otherwise both lists keep only rows whose CodiceHashDettaglio matches the chosen
                // detail.
                ListaRooming = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>(ListaRoomingCompleta.Where(x => x.CodiceHashDettaglio == FiltroDettaglio.CodiceHash));
                ListaCamereAssegnazione = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>(ListaCamereAssegnazioneCompleta.Where(x => x.CodiceHashDettaglio == FiltroDettaglio.CodiceHash));
            }

            //in questo modo se ci sono nuove selezioni filtrate imposta il numero di assegnati per le righe delle camere senza ricaricare tutte le info da db
            foreach (Prenotazioni.Model.Prenotazionicomponenti itempc in ListaRooming)
            {
                // Each guest already in a room lowers that room's NumeroOspiti by one, and a room
                // that reaches 0 leaves the list; a row at 2 with two assigned guests is removed.
                if (itempc.CameraArrivo != null)
                {
                    Prenotazioni.Model.Prenotazionirisorse riga = ListaCamereAssegnazione.FirstOrDefault(x => x.CodiceHash == itempc.CameraArrivo.CodiceHash);
                    if (riga != null)
                    {
                        riga.NumeroOspiti--;
                        if (riga.NumeroOspiti <= 0) ListaCamereAssegnazione.Remove(riga);
                    }
                }
            }

            // The selection and the grid are touched only while the rooming window is open.
            if (wpfrooming != null)
            {
                if (ListaRooming.Count()>0) {
                    // Selects the first guest and moves focus to the surname box for quick entry.
                    ComponenteCorrente = ListaRooming[0];
                    wpfrooming.txtCognome.Focus();
                }
                else
                {
                    ComponenteCorrente = null;
                }

                // The room-change grid is hidden when there are no room changes.
                if (ListaCamereCambio == null || ListaCamereCambio.Count() == 0)
                    wpfrooming.grigliaCambi.Visibility = Visibility.Hidden;
                else
                    wpfrooming.grigliaCambi.Visibility = Visibility.Visible;

            }
            return;
        }

        internal XDocument CaricaEmail(Tabelle tipoEmailSelezionato, out string corpohtml)
        {
            corpohtml = null;
            // The provider returns the template as an XDocument and fills the HTML body through
            // the out parameter.
            return provider.CaricaEmail(tipoEmailSelezionato.Id, out corpohtml);
        }

    }
}
