/*
 * Code-behind for the view that edits the room types of the current booking detail, bound to the
 * shared PrenotazioniVVM. While the view model's swConfronto flag is set, the add, update, delete
 * and manual-assignment buttons show MessaggioConfronto instead of doing their work.
 * Double-clicking a row is not blocked this way. Leaving the type combo box reopens a row for
 * editing when the chosen type is already in the detail's list, F8 in the search box opens the
 * room-note selection, and a dialog sets the housekeeping note date.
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
    /// Interaction logic for UCPrenotazioniDettaglioTipologie.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioTipologie : UserControl
    {
        private PrenotazioniVVM model;
        public UCPrenotazioniDettaglioTipologie(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // se ho premuto su un riga
            if (listView1.SelectedItem != null)
                model.ModificaTipologia(listView1.SelectedItem as Prenotazionitipologie);
        }
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // In comparison mode only the message is shown, so no row is added and focus does not
            // move.
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
            {
                model.AggiungiTipologia();
                // Focus goes to the type combo box so the new row can be filled in at once.
                cmbTipologie.Focus();
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
                model.AggiornaTipologia();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
                model.CancellaTipologia();
        }

        private void cmbTipologie_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbTipologie.SelectedItem !=null)
            {
                Tipologierisorse tipologia = cmbTipologie.SelectedItem as Tipologierisorse;
                // Searches the detail's list by type id; when the chosen type is already there,
                // the row selected in listView1, cast with as, is the one passed to
                // ModificaTipologia.
                if (model.DettaglioCorrente.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == tipologia.Id) != null)
                    model.ModificaTipologia(listView1.SelectedItem as Prenotazionitipologie);
            }
        }
        private void btnAssegnaManuale_Click(object sender, RoutedEventArgs e)
        {
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
                model.AssegnazioneManuale();
        }

        private void TextBoxRicerca_KeyDown(object sender, KeyEventArgs e)
        {
            // F8 opens the multiple room notes selection, with "R" as bridator kind.
            if (e.Key == Key.F8)
                model.SelezioneNoteMultipleCamera("R");
        }

        /// <summary>
        /// apre il campo data
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnDataGovernante_Click(object sender, RoutedEventArgs e)
        {
            // Opens a date-type InputBox preset with the current type's housekeeping date.
            InputBox messaggio = new InputBox("Imposta la data", TipoTexbox.Data);
            messaggio.Valore = model.TipologiaCorrente.DataNoteGovernante;
            messaggio.ShowDialog();
            // ShowDialog blocks until the box closes, and then ValoreData is copied back to
            // TipologiaCorrente.
            model.TipologiaCorrente.DataNoteGovernante = messaggio.ValoreData;
        }
    }

}
