/*
 * Edits cleaning jobs and the storage cells linked to them through the shared HACCPVVM, and
 * registers itself on the model as UCHLP. Double-clicking lstPulizie sends the chosen
 * LavoriPulizia to ModificaPulizia. Double-clicking lstDepPul sends the chosen Depositopulizie to
 * ModificaDepositoPulizia. Buttons add, update or delete jobs and links. Five buttons start
 * disabled on load, while btnNuovo stays enabled.
 */
using Controlli;
using HACCP.Model;
using HACCP.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace HACCP {
    /// <summary>
    /// Logica di interazione per UCHACCPLavoriPulizia.xaml
    /// </summary>
    public partial class UCHACCPLavoriPulizia : UserControl {
        HACCPVVM model = null;

        public UCHACCPLavoriPulizia() {
           
        }
        public UCHACCPLavoriPulizia(HACCPVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            model.UCHLP = this;
        }
        /// <summary>
        /// btnNuovo is not in this list, so creating a job is the one job or cell action available
        /// right after load.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            this.btnAggiorna.IsEnabled = false;
            this.btnCancella.IsEnabled = false;
            this.btnNuovoDeposito.IsEnabled = false;
            this.btnAggiornaDeposito.IsEnabled = false;
            this.btnCancellaDeposito.IsEnabled= false;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            InfoGlobali.ChiudiPagina("HACCP");
        }

        private void ModificaPulizia(object sender, MouseButtonEventArgs e) {
            // Direct casts here and in ModificaDepositoPulizia: an empty selection passes null to
            // the model, and an item of another type throws InvalidCastException.
            model.ModificaPulizia((LavoriPulizia)lstPulizie.SelectedItem);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e) {
            model.NuovoLavoroPulizia();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e) {
            model.AggiornaPulizia();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e) {
            model.CancellaPulizia();
        }

        private void btnNuovoDeposito_Click(object sender, RoutedEventArgs e) {
            model.NuovoDepositoPulizia();
        }

        private void btnAggiornaDeposito_Click(object sender, RoutedEventArgs e) {
            model.AggiornaDepositoPulizia();
        }

        private void ModificaDepositoPulizia(object sender, MouseButtonEventArgs e) {
            model.ModificaDepositoPulizia((Depositopulizie)lstDepPul.SelectedItem);
        }

        private void btnCancellaDeposito_Click(object sender, RoutedEventArgs e) {
            model.CancellaDepositoPulizia();
        }
    }
}
