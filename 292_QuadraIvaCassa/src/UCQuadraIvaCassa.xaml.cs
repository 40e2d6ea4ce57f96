/*
 * Main user control for the reconciliation. The constructor makes the shared view-model the
 * binding source and gives it a reference back to this control. After that, each button, tab
 * change and field focus loss calls one view-model method that does the work. Changing company
 * updates the global current-company id before the model reloads, so the reload sees the new id.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace QuadraIvaCassa
{
    /// <summary>
    /// Logica di interazione per UCQuadraIvaCassa.xaml
    /// </summary>
    public partial class UCQuadraIvaCassa : UserControl
    {
        QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model = null;
        /// <summary>
        /// The parameterless constructor neither loads the markup nor sets the model or
        /// DataContext.
        /// </summary>
        public UCQuadraIvaCassa() { }
        public UCQuadraIvaCassa(QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCQI = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("QuadraIvaCassa");
        }

        private void cmbAzienda_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            // Only a selected Aziende updates the global id, narrowed to short; any other element
            // leaves the previous id in place, yet ImpostaAzienda still runs.
            if (e.Elemento is GestioneAnagrafica.Model.Aziende azienda)
                Libreria.InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
            model.ImpostaAzienda();
        }

        /// <summary>
        /// Entering the purchase tab works out the suppliers' items still unpaid at year end, which
        /// the purchase reconciliation subtracts.
        /// </summary>
        private void tbcQuadra_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectionChanged bubbles up from selectors nested in the tabs, so checking the
            // source keeps their changes from starting the calculation.
            if (e.Source == tbcQuadra && tbcQuadra.SelectedItem == tabAcquisti)
                model.CalcoloSospesiAcquisti();
        }

        private void btnPartiteSospese_Click(object sender, RoutedEventArgs e)
        {
            model.PartiteSospese();
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaVendite();
        }

        private void btnNc_Click(object sender, RoutedEventArgs e)
        {
            model.DettaglioNCE();
        }

        private void btnInsoluti_Click(object sender, RoutedEventArgs e)
        {
            model.DettaglioInsolutiVendite();
        }

        private void btnSospesi_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaSospesi();
        }

        private void btnFtSospese_Click(object sender, RoutedEventArgs e)
        {
            model.ListaFTSospese();
        }

        private void txtSezionalePagamenti_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Runs each time focus leaves the field, even when its text has not changed.
            model.CalcoloPagamenti();
        }

        private void txtSezionaleAcquisti_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.CalcoloAcquisti();
        }

        private void txtSezionaleNCA_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.CalcoloNCA();
        }
    }
}
