/*
 * Main commission screen that binds to the shared view model and turns most user actions into a
 * single view-model call. Buttons run a lookup or open a sub-screen through the VediPage methods.
 * A double-click or Enter on lstProvvigioni sends the selected row to InputProvvigione. Each row
 * button carries its idMovimPR in Tag, which is handed to the blocking or reading methods.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Controlli;
using Libreria;
using Provvigioni.Model;
using Provvigioni.VVModel;

namespace Provvigioni
{
    /// <summary>
    /// Interaction logic for UCProvvigioni.xaml
    /// </summary>
    public partial class UCProvvigioni : UserControl
    {
        private ProvvigioniVVM model = null;

        public UCProvvigioni(ProvvigioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext to the view model is what lets the XAML bindings read its lists
            // and fields.
            DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus goes to cmbAgente once the control is loaded, so typing starts there.
            cmbAgente.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page by bridator name rather than popping the control stack, since this
            // is the bottom screen.
            InfoGlobali.ChiudiPagina("Provvigioni");
        }
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaProvvigioni();
        }
        private void btnRicalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageRicalcolo();
        }
        private void btnBudget_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageBudget();
        }
        private void btnFattureAgente_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageFattureAgentet();
        }
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageStampa();
        }
        private void btnChAgente_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageCambioAgente();
        }
        private void lstProvvigioni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With nothing selected the handler returns; a selected row that is not
            // ElencoProvvigioni is passed on as null by the as-cast.
            if (lstProvvigioni.SelectedItem == null)
                return;
            model.InputProvvigione(lstProvvigioni.SelectedItem as ElencoProvvigioni);
        }
        private void lstProvvigioni_KeyDown(object sender, KeyEventArgs e)
        {
            // Only Enter acts, following the same path as the double-click; other keys are
            // ignored.
            if (e.Key == Key.Enter)
            {
                if (lstProvvigioni.SelectedItem == null)
                    return;
                model.InputProvvigione(lstProvvigioni.SelectedItem as ElencoProvvigioni);
            }
        }
        private void btnBlocco_Click(object sender, RoutedEventArgs e)
        {
            // Only a boxed int in Tag matches the pattern, so a Tag of 42 calls
            // BloccoProvvigione(42), while a null or string Tag does nothing.
            if (sender is System.Windows.Controls.Button btn && btn.Tag is int idMovimPR)
                model.BloccoProvvigione(idMovimPR);
        }
        private void btnMM_Click(object sender, RoutedEventArgs e)
        {
            // Same Tag rule as btnBlocco_Click, routed to LeggiMovimento.
            if (sender is System.Windows.Controls.Button btn && btn.Tag is int idMovimPR)
                model.LeggiMovimento(idMovimPR);
        }
        private void btnMMP_Click(object sender, RoutedEventArgs e)
        {
            if (sender is System.Windows.Controls.Button btn && btn.Tag is int idMovimPR)
                model.LeggiMovimentoProvvigioni(idMovimPR);
        }
    }
}
