/*
 * Code-behind for a booking's charges panel: it forwards button and list actions to the shared
 * PrenotazioniVVM, which is also the DataContext, and uses focus events to run the view model's
 * checks in order. When focus leaves the service combo, a type "A" service with a charge already
 * starting on the arrival date goes to CompletaArrangiamento, and any other service goes to
 * ControlloReparti. Leaving the department combo copies its id and reruns the price check.
 * txtServizio acts as a focus relay that forwards focus on to the department or start date. On
 * load the panel can warn about a missing sales type and open a new charge row at once.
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
    /// Logica di interazione per UCPrenotazioniDettaglioAddebiti.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioAddebiti : UserControl
    {
        /// <summary>
        /// Shared view model holding the current booking (ItemCorrente), detail (DettaglioCorrente)
        /// and charge (AddebitoCorrente); every handler reads or changes this state.
        /// </summary>
        PrenotazioniVVM model;

        public UCPrenotazioniDettaglioAddebiti(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The same instance serves the XAML bindings and the handlers, so both act on one
            // state.
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                // The `as` cast yields null if the selected item is not a Prenotazioniaddebiti.
                model.ModificaAddebito(listView1.SelectedItem as Prenotazioniaddebiti);
            }
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiAddebito();
            // Focus starts the new row at the service choice, whose focus-loss handlers run the
            // follow-up checks.
            cmbServizio.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaAddebito();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaAddebito();
        }

        private void cmbServizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // PreviewLostKeyboardFocus fires before focus leaves, so the combo's selection is read
            // here; with no selection nothing happens.
            Servizi _servizio = (sender as ComboRicerca).SelectedItem as Servizi;
            if (_servizio == null) return;

            // Example: arrival on the 10th, an existing charge with DataInizio the 10th, and
            // service type "A" gives CompletaArrangiamento; without such a charge even type "A"
            // goes to ControlloReparti.
            if (_servizio.htlTipoServizio == "A" && model.DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.DataInizio == model.DettaglioCorrente.DataArrivo) != null)
            {
                model.CompletaArrangiamento(_servizio);
            }
            else
                model.ControlloReparti(_servizio);
        }

        private void cmbServizio_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.AddebitoCorrente != null && model.AddebitoCorrente.Servizio != null)
                model.AddebitoCorrente.IdServizio = model.AddebitoCorrente.Servizio.Id;
        }

        private void cmbReparti_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.AddebitoCorrente == null)
                return;

            // The department id is copied first so the price check that follows sees the chosen
            // department.
            model.AddebitoCorrente.IdReparto = model.AddebitoCorrente.Reparto.Id;

            model.ControlloPrezzo(model.AddebitoCorrente.Servizio);
        }

        private void cmbServizio_GotFocus(object sender, RoutedEventArgs e)
        {
            // Enabling txtServizio makes it the next focus target after the combo; see its
            // GotFocus.
            txtServizio.IsEnabled = true;
        }

        private void txtServizio_GotFocus(object sender, RoutedEventArgs e)
        {
            // It disables itself so it can't take focus again until the combo regains it, then
            // forwards focus to the start date if departments are disabled, otherwise to the
            // department combo.
            txtServizio.IsEnabled = false;

            if (!cmbReparti.IsEnabled)
                txtDatainizio.Focus();
            else
                cmbReparti.Focus();
        }

        private void txtDatainizio_LostFocus(object sender, RoutedEventArgs e)
        {
            // Only a type "A" service whose value is still 0 is repriced, so a price already set
            // is kept.
            if (model.AddebitoCorrente != null && model.AddebitoCorrente.Servizio != null && model.AddebitoCorrente.Servizio.htlTipoServizio == "A" && model.AddebitoCorrente.Valore == 0)
                model.ControlloPrezzo(model.AddebitoCorrente.Servizio);
        }

        private void btnCondizioni_Click(object sender, RoutedEventArgs e)
        {
            model.PrendiAddebitoContratto();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The warning needs a contract on the booking, no sales type on the detail, and a
            // contract different from the hotel's own; loading continues after it.
            if (!FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.IdCtrHotel) &&
                FunzioniNumeriche.IsNullOrZero(model.DettaglioCorrente.IdCtrHotelTipologie) &&
                model.ItemCorrente.IdCtrHotel != model.DatiGeneraliHotel.IdCtrHotel)
                MessageBox.Show("ATTENZIONE! Manca tipologia di vendita!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);

            // apro subito la nuova riga
            if (model.swFocusAddebiti && model.ItemCorrente.Stato != "EA")
            {
                // Opens a new row in update mode unless the state is "EA"; clearing
                // swFocusAddebiti makes this happen once per request.
                model.swAggiornamento = true;
                model.AggiungiAddebito();
                cmbServizio.Focus();
                model.swFocusAddebiti = false;
            }

            if (!model.swAbilitatoModificaPrezzi)
            {
                // This runs after the block above, so without price-edit rights it overrides the
                // swAggiornamento set there and blocks new rows.
                model.swAggiornamento = false;
                this.btnNuovo.IsEnabled = false;
            }
        }

        private void btnPacchetti_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiPacchetto();
        }

        private void cmbReparti_GotFocus(object sender, RoutedEventArgs e)
        {
            // Writes the charge's IdReparto and its Reparto's Id to the console when the
            // department combo gains focus.
            System.Console.WriteLine(model.AddebitoCorrente.IdReparto.ToString() + " " + model.AddebitoCorrente.Reparto.Id.ToString());
        }

    }
}
