/*
 * Two-list screen on the shared view model: btnVisualizza calls VisualizzaFattureAgente, opening a
 * lstFatture row passes it to LeggiProvvigioniFtAgente, and opening a lstProvvigioni row passes it
 * to SceltaProvvigioneFtAgente. Both lists react to double-click and Enter alike, returning early
 * when nothing is selected. btnTotale and btnSblocco call CollegaTotale and SbloccoCollegamento
 * with no argument.
 */
using Libreria;
using Provvigioni.Model;
using Provvigioni.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Provvigioni
{
    /// <summary>
    /// Interaction logic for UCProvvigioniFattureAgente.xaml
    /// </summary>
    public partial class UCProvvigioniFattureAgente : UserControl
    {
        private ProvvigioniVVM model = null;

        /// <summary>
        /// No InitializeComponent and a null model here; the ProvvigioniVVM constructor is the one
        /// that gives a working screen.
        /// </summary>
        public UCProvvigioniFattureAgente()
        {
            
        }

        public UCProvvigioniFattureAgente(ProvvigioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbAgente.Focus();
        }
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaFattureAgente();
        }
        private void lstFatture_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstFatture.SelectedItem == null)
                return;
            // Opening an invoice loads bridator commissions; the item is cast with "as", so a
            // non-Partite row arrives as null.
            model.LeggiProvvigioniFtAgente(lstFatture.SelectedItem as Partite);
        }
        private void lstFatture_KeyDown(object sender, KeyEventArgs e)
        {
            // Enter mirrors the double-click; other keys are ignored.
            if (e.Key == Key.Enter)
            {
                if (lstFatture.SelectedItem == null)
                    return;
                model.LeggiProvvigioniFtAgente(lstFatture.SelectedItem as Partite);
            }
        }
        private void btnTotale_Click(object sender, RoutedEventArgs e)
        {
            model.CollegaTotale();
        }
        private void lstProvvigioni_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                if (lstProvvigioni.SelectedItem == null)
                    return;
                // A selected row that is not ElencoProvvigioni reaches SceltaProvvigioneFtAgente
                // as null.
                model.SceltaProvvigioneFtAgente(lstProvvigioni.SelectedItem as ElencoProvvigioni);
            }
        }
        private void lstProvvigioni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstProvvigioni.SelectedItem == null)
                return;
            model.SceltaProvvigioneFtAgente(lstProvvigioni.SelectedItem as ElencoProvvigioni);
        }
        private void btnSblocco_Click(object sender, RoutedEventArgs e)
        {
            model.SbloccoCollegamento();
        }
    }
}
