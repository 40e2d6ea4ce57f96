/*
 * Code-behind for the register print screen, which forwards acquisition, print and unlock clicks
 * to the shared AcciseVVM. When the combo boxes lose focus, it reloads the register and keeps the
 * print type and movement type consistent.
 */
using Accise.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Accise
{
    /// <summary>
    /// Interaction logic for UCAcciseRegistro.xaml
    /// </summary>
    public partial class UCAcciseRegistro : UserControl
    {
        AcciseVVM model = null;
        public UCAcciseRegistro(){}

        public UCAcciseRegistro(AcciseVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Registers this screen on the model so the model can reach its controls.
            model.UCASR = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Accise");
        }


        private void btnAcquisizioneInterCharge_Click(object sender, RoutedEventArgs e)
        {
            // Starts the acquisition into the register through the model.
            this.model.AcquisizioneAquisisci();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Prints using the print options bound on this screen.
            this.model.StampaRegistro();
        }

        /// <summary>
        /// The register is read again each time the combo box loses focus, not when bridator selection
        /// changes.
        /// </summary>
        private void ComboBox_LostFocus(object sender, RoutedEventArgs e)
        {
            this.model.StampaRegistroLeggiRegistro();
        }

        private void cmbTipoStampa_LostFocus(object sender, RoutedEventArgs e)
        {
            // Only the exact, case-sensitive value "D" clears the movement type; any other print
            // type, including null, leaves it as it is. This check runs on focus loss, not on
            // every selection change.
            if (model.StampaRegistroTipoStampa == "D") model.StampaRegistroTipoMovimento = string.Empty;
        }

        private void btnSblocca_Click(object sender, RoutedEventArgs e)
        {
            // Unlocking is done entirely by the model.
            this.model.SbloccaRegistro();
        }
    }
}
