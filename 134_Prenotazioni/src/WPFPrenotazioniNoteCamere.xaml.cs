/*
 * Applies one set of notes to every room of a chosen list at once. The constructor swaps a blank
 * Prenotazionirisorse into model.RisorsaNote, the form fills it through the model as DataContext,
 * and OK copies only its filled fields onto each room of listacamere. F8 opens
 * WPFPrenotazioniNoteMultiple to build the housekeeping note from codes. The caller's collection
 * is edited in place, so DialogResult only signals that OK was pressed.
 */
using Controlli;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniNoteCamere.xaml
    /// </summary>
    public partial class WPFPrenotazioniNoteCamere : Window
    {
        private PrenotazioniVVM model;
        #region ObservableCollection
        ObservableCollection<Prenotazionirisorse> listacamere = new ObservableCollection<Prenotazionirisorse>();
        #endregion
        #region Construtors
        public WPFPrenotazioniNoteCamere(PrenotazioniVVM model, ObservableCollection<Prenotazioni.Model.Prenotazionirisorse> listacamere)
        {
            // Inizializza i componenti
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // The caller's collection replaces the empty one from the field initializer, so
            // changes made in btnOK_Click reach the caller's rooms.
            this.listacamere = listacamere;
            // Starts every opening from a blank note record, so fields the user leaves empty are
            // skipped in btnOK_Click and don't overwrite the rooms' existing values.
            this.model.RisorsaNote = new Prenotazioni.Model.Prenotazionirisorse();
        }
        #endregion
        #region EventHandlers

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // aggiungo le noteristorante
            foreach (var item in listacamere)
            {
                if (!string.IsNullOrEmpty(this.model.RisorsaNote.NoteRistorante))
                {
                    item.NoteRistorante = this.model.RisorsaNote.NoteRistorante;
                    // The restaurant note date is copied only together with a non-empty restaurant
                    // note, never on its own.
                    if (!FunzioniNumeriche.IsNullOrZero(this.model.RisorsaNote.DataNoteRistorante))
                        item.DataNoteRistorante = this.model.RisorsaNote.DataNoteRistorante;
                }
                if (!FunzioniNumeriche.IsNullOrZero(this.model.RisorsaNote.IdPreparazioneCamera))
                {
                    item.IdPreparazioneCamera = this.model.RisorsaNote.IdPreparazioneCamera;
                    if (!FunzioniNumeriche.IsNullOrZero(item.IdPreparazioneCamera))
                        item.Preparazione = this.model.ListaPreparazioneCamere.First(x => x.Id == item.IdPreparazioneCamera).Descrizione;
                    else
                        item.Preparazione = string.Empty;
                }
                if (!string.IsNullOrEmpty(this.model.RisorsaNote.NoteGovernante))
                    item.NoteGovernante = this.model.RisorsaNote.NoteGovernante;

            }

            this.DialogResult = true;
            this.Close();
        }

        private void TextBoxRicerca_KeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if(e.Key == Key.F8)
            {
                WPFPrenotazioniNoteMultiple wpfnotemultiple = new WPFPrenotazioniNoteMultiple(this.model);
                // Set after construction because the constructor clears every selection; setting
                // it ticks the codes already in the note.
                wpfnotemultiple.NotaOrigine = this.model.RisorsaNote.NoteGovernante;
                wpfnotemultiple.ShowDialog();
                // Only a confirmed picker replaces the note; cancelling keeps the current text.
                if (wpfnotemultiple.DialogResult.HasValue && wpfnotemultiple.DialogResult.Value)
                    this.model.RisorsaNote.NoteGovernante = wpfnotemultiple.NotaCostruita;
            }
        }

    #endregion

    }
}
