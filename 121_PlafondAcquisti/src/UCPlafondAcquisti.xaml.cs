/*
 * Code-behind for the plafond view. It binds to the shared view model and registers itself so the
 * view model can move focus to the year box. It also turns focus changes into view model calls
 * that reload activities or recheck the chosen year.
 */
using PlafondAcquisti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneAnagrafica.Model;

namespace PlafondAcquisti
{
    public partial class UCPlafondAcquisti : UserControl
    {
        private PlafondAcquistiVVM model = null;
        public UCPlafondAcquisti(PlafondAcquistiVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            this.model.UCPA = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("PlafondAcquisti");
        }

        /// <summary>
        /// Runs every time focus leaves the company combo, even when the selection is unchanged,
        /// and reloads the activities and the year.
        /// </summary>
        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.AziendaCorrente = this.cmbAzienda.SelectedItem as Aziende;
            model.ImpostaAzienda();
        }

        private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            this.txtAttivita.IsEnabled = true;
        }

        /// <summary>
        /// txtAttivita is a focus stop that is enabled only while the activity combo has focus.
        /// Tabbing onto it disables it again and checks the year against the newly chosen activity.
        /// </summary>
        private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            this.txtAttivita.IsEnabled = false;
            model.SceltaAttivita();
        }

        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // With Shift held, as on Shift+Tab going back, the year is left unchecked.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            model.SceltaAttivita();
        }
    }
}
