/*
 * Runs a print and export screen as a user control with no logic of its own. The constructor that
 * takes the view model makes it both the DataContext for the XAML bindings and the target of each
 * click handler, and each handler forwards one call to it.
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace SituazioneScadenzeLottiMatricole
{
    /// <summary>
    /// Interaction logic for UCSituazioneScadenzeLottiMatricoleStampa.xaml
    /// </summary>
    public partial class UCSituazioneScadenzeLottiMatricoleStampa : UserControl
    {
        private SituazioneScadenzeLottiMatricole.VVModel.SituazioneScadenzeLottiMatricoleVVM model = null;

        public UCSituazioneScadenzeLottiMatricoleStampa()
        {
        }

        public UCSituazioneScadenzeLottiMatricoleStampa(SituazioneScadenzeLottiMatricole.VVModel.SituazioneScadenzeLottiMatricoleVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Set after InitializeComponent, so bindings declared in the XAML resolve against this
            // same model instance.
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaMovimenti();
        }

        /// <summary>
        /// Click fires only for the left button, so a right-click on the print button reaches this
        /// handler instead and runs the separate StampaMovimentiDx path.
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.StampaMovimentiDx();
        }

        private void btnExcel_Click(object sender, RoutedEventArgs e)
        {
            model.StampaExcel();
        }

        /// <summary>
        /// The generically named handler forwards to RicercaLotto.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaLotto();
        }
    }
}
