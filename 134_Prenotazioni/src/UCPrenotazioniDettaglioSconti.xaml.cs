/*
 * Code-behind for a WPF user control that edits a booking's discount rows through a shared
 * PrenotazioniVVM. That view model is also the control's DataContext, so the XAML bindings and
 * these handlers act on the same object. Buttons and the list's double-click pass straight to
 * view-model methods. The handlers here only move focus, copy the chosen discount's id and default
 * value into the current row, and turn off buttons on load when price editing is not allowed.
 */
using Controlli;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniDettaglioSconti.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioSconti : UserControl
    {
        private PrenotazioniVVM model;
        public UCPrenotazioniDettaglioSconti(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // se ho premuto su un riga
            if (listView1.SelectedItem != null)
                model.ModificaSconto(listView1.SelectedItem as Prenotazionisconti);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiSconto();
            cmbSconto.Focus(); 
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaSconto();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaSconto();
        }

        private void cmbSconto_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.ScontoCorrente != null && model.ScontoCorrente.Sconto != null)
            {
                // Keeps the stored id in step with the discount object picked in the combo box.
                model.ScontoCorrente.IdScontiSupplementi = model.ScontoCorrente.Sconto.Id;
                // Copies the catalogue value only when the row has none yet (null or zero) and the
                // catalogue value is not zero, so a value already typed is kept; e.g. row 0 and
                // catalogue 10 gives 10, while row 5 stays 5.
                if (FunzioniNumeriche.IsNullOrZero(model.ScontoCorrente.Valore) && !FunzioniNumeriche.IsNullOrZero(model.ScontoCorrente.Sconto.Valore))
                    model.ScontoCorrente.Valore = (decimal)model.ScontoCorrente.Sconto.Valore;
            }
        }

        private void btnCondizioni_Click(object sender, RoutedEventArgs e)
        {
            // Clears the current row and the update flag before PrendiScontoContratto runs, so no
            // row is left in edit when the contract discounts are loaded.
            model.ScontoCorrente = null;
            model.swAggiornamento = false;
            model.PrendiScontoContratto();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Runs the discount check each time the control is loaded, with false as bridator argument.
            model.ControlloSconti(false);
            // Without price-editing rights the update flag is reset and both ways of adding
            // discounts are turned off; Aggiorna and Cancella stay enabled here.
            if (!model.swAbilitatoModificaPrezzi)
            {
                model.swAggiornamento = false;
                btnNuovo.IsEnabled = false;
                btnCondizioni.IsEnabled = false;
            }
        }
    }
}
