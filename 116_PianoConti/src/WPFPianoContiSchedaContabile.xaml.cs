/*
 * Modal dialog for editing a scheda contabile through the shared view-model. Changing the scheda
 * type calls VisualizzaListe, leaving the code box calls GetContiCosti, Aggiorna closes the dialog
 * with DialogResult true, and Esci closes it without setting one.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using PianoConti.VVModel;
using LibreriaContabilita.Model;

namespace PianoConti
{
    public partial class WPFPianoContiSchedaContabile
    {
        private PianoContiVVM model = null;
        /// <summary>
        /// This constructor builds no controls and leaves model null.
        /// </summary>
        public WPFPianoContiSchedaContabile()
        {
        }
        public WPFPianoContiSchedaContabile(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // The view-model keeps this window so GetContiCosti and VisualizzaListe can reach bridator
            // controls.
            model.UCSC = this;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
        private void cmbTipoScheda_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.VisualizzaListe();
        }

        private void txtCodice_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.GetContiCosti();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }
    }
}
