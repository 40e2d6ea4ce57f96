/*
 * A WPF billing control that takes the shared view model as its data-binding source and forwards
 * each button click to a view-model method, so it holds no billing logic of its own.
 */
using Fatturazione.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Fatturazione
{
    /// <summary>Interaction logic for UCFatturazione.xaml</summary>
    public partial class UCFatturazione : UserControl
    {
        private FatturazioneVVM model = null;

        /// <summary>
        /// Registers itself as the model's BillingControl, which lets the view model reach this
        /// control directly.
        /// </summary>
        public UCFatturazione(FatturazioneVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.BillingControl = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page through the global helper, identified by the name "Fatturazione".
            Libreria.InfoGlobali.ChiudiPagina("Fatturazione");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Puts keyboard focus on the month combo box once the control is loaded.
            this.cmbMese.Focus();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiClientiInterno();
        }

        private void SelezionaTutti(object sender, RoutedEventArgs e)
        {
            // The same model call handles both buttons: true selects every client, false clears
            // them all.
            model.SelezionaClienti(true);
        }

        private void DeselezionaTutti(object sender, RoutedEventArgs e)
        {
            model.SelezionaClienti(false);
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.CreaFatture();
        }

        private void btnCreaFe_Click(object sender, RoutedEventArgs e)
        {
            // Runs the "Fe" variant of invoice creation, separate from the plain path above.
            model.CreaFattureFe();
        }

        private void btnVisualizzaFe_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiClientiInternoFe();
        }
    }
}
