/*
 * Code-behind for the tax-stamp screen, which forwards clicks and double-clicks to the shared
 * AcciseVVM view model and does no work itself. The same model is the DataContext, so the XAML
 * bindings and these handlers share its state. The handlers fall into two groups. One works on the
 * stamp list, the other on the stamp movements list. Within each group there are create, update,
 * edit and delete actions.
 */
using Accise.Model;
using Accise.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Accise
{
    /// <summary>
    /// Interaction logic for UCAcciseContrassegni.xaml
    /// </summary>
    public partial class UCAcciseContrassegni : UserControl
    {
        /// <summary>
        /// Set only by the parameterized constructor; every handler below calls through it.
        /// </summary>
        AcciseVVM model = null;
        public UCAcciseContrassegni(){}

        /// <summary>
        /// InitializeComponent runs first so the named lists exist before the handlers can use
        /// them.
        /// </summary>
        public UCAcciseContrassegni(AcciseVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            // The XAML bindings resolve against the model from here on.
            this.DataContext = this.model;
            // Registers this screen with the shared view model so the model can reach bridator
            // controls; a later instance of this screen replaces the earlier one.
            model.UCAC = this;
        }

        /// <summary>
        /// Attached to the Loaded event but does nothing; all loading is left to the model.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// Closes the whole page by bridator "Accise" key rather than stepping back through the model's
        /// screen list.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Accise");
        }

        private void btnGiacenze_Click(object sender, RoutedEventArgs e)
        {
            // Asks the model to print the stamp stock report.
            this.model.StampaGiecenzeContrassegni();
        }

        private void btnAcquisizione_Click(object sender, RoutedEventArgs e)
        {
            // Hands control to the model's acquisition flow, which has its own screen.
            this.model.ContrassegniAcquisizione();
        }
        #region CONTRASSEGNI
        #endregion
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            this.model.VisualizzaContrassegni();
        }

        private void btnNuovoContrassegno_Click(object sender, RoutedEventArgs e)
        {
            this.model.NuovoContrassegno();
        }

        private void btnAggiornaContrassegno_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaContrassegno();
        }

        private void lstContrassegni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The "as" cast gives null when no row is selected or the item is not a Contrassegni,
            // and that null goes to the model unchanged.
            this.model.ModificaContrassegno(lstContrassegni.SelectedItem as Contrassegni);
        }

        private void btnCancellaContrassegno_Click(object sender, RoutedEventArgs e)
        {
            // Deletion works on whatever the model holds as the current stamp, not on this list's
            // selection.
            this.model.CancellaContrassegni();
        }
        #region CONTRASSEGNI CARICO
        #endregion
        private void btnNuovoContrassegnoMovimento_Click(object sender, RoutedEventArgs e)
        {
            this.model.NuovoContrassegnoMovimento();
        }

        private void btnAggiornaContrassegnoMovimento_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaContrassegnoMovimento();
        }

        private void lstContrassegniMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // As with the stamp list, a double-click with no valid selection passes null to the
            // model.
            this.model.ModificaContrassegnoMovimento(lstContrassegniMovimenti.SelectedItem as Contrassegnimovimenti);
        }

        private void btnCancellaContrassegnoMovimento_Click(object sender, RoutedEventArgs e)
        {
            // Deletes the model's current movement, as the stamp delete does for stamps.
            this.model.CancellaContrassegniMovimento();
        }
    }
}
