/*
 * Code-behind for a booking's rooms panel, forwarding add, update, delete, change and unassign
 * actions to the shared PrenotazioniVVM. After a room is added, the room and its type are looked
 * up to prefill the guest count from the bed count. When focus leaves the guest count, the count
 * is checked against the type's minimum and maximum, and focus is held there until the count fits.
 * Bulk notes gather the selected rooms, F8 opens multiple-notes selection, and the housekeeping
 * date is set through an input dialog.
 */
using Controlli;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniDettaglioCamere.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioCamere : UserControl
    {
        /// <summary>
        /// Shared view model; RisorsaCorrente is the room row being edited and
        /// ListaCamere/ListaTipologieCamere supply room and type data.
        /// </summary>
        PrenotazioniVVM model;

        public UCPrenotazioniDettaglioCamere(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings and handlers share one view model instance.
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                // The `as` cast yields null if the selected item is not a Prenotazionirisorse.
                model.ModificaCamera(listView1.SelectedItem as Prenotazionirisorse);
            }
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // When AggiungiCamera returns false there is no new row, so there is nothing to
            // prefill.
            if (!model.AggiungiCamera())
                return;

            // The room is found by RisorsaCorrente.IdRisorsa, then its type by the room's
            // IdTipologieRisorse.
            Risorse _camera = model.ListaCamere.FirstOrDefault(x => x.Id == model.RisorsaCorrente.IdRisorsa);
            Tipologierisorse _cameratipologia = model.ListaTipologieCamere.FirstOrDefault(x => x.Id == _camera.IdTipologieRisorse);

            // Example: NumeroLetti 2 with NumeroOspiti 0 sets 2 guests; a count of 3 already
            // entered is kept, and a bed count of 0 or null changes nothing.
            if (_cameratipologia != null && model.RisorsaCorrente.NumeroOspiti == 0 && FunzioniNumeriche.ToInt(_cameratipologia.NumeroLetti) != 0)
                model.RisorsaCorrente.NumeroOspiti = _cameratipologia.NumeroLetti.Value;

            // Focusing the guest count means leaving it triggers the range check in
            // PreviewLostKeyboardFocus.
            txtNumeroOspiti.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaCamera();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCamera();
        }

        private void btnCambia_Click(object sender, RoutedEventArgs e)
        {
            model.CambiaCamera();
        }

        private void btnCancass_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaAssegnazione();
        }

        private void btnNote_Click(object sender, RoutedEventArgs e)
        {
            // Bulk notes need two or more selected rooms; a single room is edited through bridator own
            // row.
            if (listView1.SelectedItems.Count < 2)
            {
                MessageBox.Show("Selezionare almeno due camere!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // The selected rooms are copied into a new collection, which is what the view model
            // receives instead of the ListView's selection.
            System.Collections.ObjectModel.ObservableCollection<Prenotazionirisorse> _risorse = new System.Collections.ObjectModel.ObservableCollection<Prenotazionirisorse>();

            foreach (var item in listView1.SelectedItems)
            {
                Prenotazionirisorse _risorsa = item as Prenotazionirisorse;
                _risorse.Add(_risorsa);
            }

            model.ModificaNoteCamera(_risorse);
        }

        private void btnDataGovernante_Click(object sender, RoutedEventArgs e)
        {
            Controlli.InputBox imp = new InputBox("Imposta la data", TipoTexbox.Data);
            // The dialog opens showing the current date; after ShowDialog returns, ValoreData is
            // written back to the room.
            imp.Valore = model.RisorsaCorrente.DataNoteGovernante;
            imp.ShowDialog();
            model.RisorsaCorrente.DataNoteGovernante = imp.ValoreData;
        }

        private void txtNumeroOspiti_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            Risorse _camera = model.ListaCamere.FirstOrDefault(x => x.Id == model.RisorsaCorrente.IdRisorsa);
            Tipologierisorse _cameratipologia = model.ListaTipologieCamere.FirstOrDefault(x => x.Id == _camera.IdTipologieRisorse);

            bool swNumeroOspitiOk = true;

            if (_cameratipologia != null)
            {
                // A limit of 0 or null means no bound. Example: min 1 and max 3 reject 0 and 4
                // guests and accept 2.
                if (FunzioniNumeriche.ToInt(_cameratipologia.NumeroLettiMin) != 0 && model.RisorsaCorrente.NumeroOspiti < FunzioniNumeriche.ToInt(_cameratipologia.NumeroLettiMin))
                    swNumeroOspitiOk = false;
                
                if (FunzioniNumeriche.ToInt(_cameratipologia.NumeroLettiMax) != 0 && model.RisorsaCorrente.NumeroOspiti > FunzioniNumeriche.ToInt(_cameratipologia.NumeroLettiMax))
                    swNumeroOspitiOk = false;

                if (!swNumeroOspitiOk)
                {
                    MessageBox.Show("Numero ospiti errato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,MessageBoxImage.Error);
                    // Handled on the preview event cancels the focus change, keeping the user in
                    // the field until the count is within range.
                    e.Handled = true;
                }
            }
        }

        private void TextBoxRicerca_KeyDown(object sender, KeyEventArgs e)
        {
            // F8 in the search box opens multiple-notes selection with argument "R".
            if (e.Key == Key.F8)
                model.SelezioneNoteMultipleCamera("R");
        }
    }
}
