/*
 * A panel of print and export commands that relies on a shared ClientiInternoVVM for both its data
 * bindings and every action it offers. Each handler only forwards to one method of that model.
 * Some buttons run a different model operation when clicked and when pressed with the mouse, such
 * as the extended-assistance check, which receives false or true. Only the constructor that takes
 * a model loads the XAML and sets the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Animation;
using Controlli;
using ClientiInterno.VVModel;


namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInternoStampa.xaml
    /// </summary>
    public partial class UCClientiInternoStampa : UserControl
    {
        /// <summary>
        /// Used by every handler below; it stays null if the parameterless constructor is used.
        /// </summary>
        private ClientiInternoVVM model = null;
        public UCClientiInternoStampa()
        {
        }

        public UCClientiInternoStampa(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The same instance feeds the XAML bindings and receives every command, so values the
            // user edits are already in the model when a command runs.
            this.DataContext = this.model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageStampa();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaClienti();
        }

        private void btnModuli_Click(object sender, RoutedEventArgs e)
        {
            model.StampaModuli();
        }

        private void btnFe_Click(object sender, RoutedEventArgs e)
        {
            model.StampaFE();
        }

        private void FEOccupazioni(object sender, RoutedEventArgs e)
        {
            model.OccupazioneFE();
        }

        private void btnCollegamenti_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCollegamenti();
        }

        private void btnModelliRT_Click(object sender, RoutedEventArgs e)
        {
            model.StampaModelli();
        }

        private void btnContratti(object sender, RoutedEventArgs e)
        {
            model.StampaContrattoRT();
        }

        private void btnAssistenzaEstesa(object sender, RoutedEventArgs e)
        {
            // The false argument separates the click from the mouse-button path below, which
            // passes true for the same check.
            model.CtrAssistenzaEstesa(false);
        }

        /// <summary>
        /// This mouse event on the print button runs the global year duplication instead of the
        /// client print.
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.DuplicaFEAnnoGlobale();
        }

        private void btnAssEstesa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CtrAssistenzaEstesa(true);
        }

        private void btnFE_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // This mouse event on the FE button runs the revaluation, while the click prints.
            model.RivalutazioneFE();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

        }

        private void btnStampaFatturato_Click(object sender, RoutedEventArgs e)
        {
            model.StampaClientiFatturato();
        }

        private void btnFatturato_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // This mouse event on the revenue button prints revenue by product, while the click
            // prints plain revenue.
            model.StampaClientiFatturatoProdotto();
        }

        private void btnCedolini(object sender, RoutedEventArgs e)
        {
           model.StampaCedolini();
        }

        private void btnCnel(object sender, RoutedEventArgs e)
        {
            model.StampaCnel();
        }

        private void CnelTotali(object sender, MouseButtonEventArgs e)
        {
            // This mouse event gives totals, while the click on the same command prints the
            // report.
            model.CnelTotali();
        }

        private void btnExportCP_Click(object sender, RoutedEventArgs e)
        {
            model.ExportaCP();
        }

        private void btnExportSiges_Click(object sender, RoutedEventArgs e)
        {
            model.ExportaSiges();
        }

        private void btnImportEI_Click(object sender, RoutedEventArgs e)
        {
            model.ImportEI();
        }
		private void FEOccupazioniEI(object sender, MouseButtonEventArgs e)
        {
			// The mouse-event counterpart of the FEOccupazioni click handler, calling the EI
			// variant of the occupation routine.
			model.OccupazioneFEEI();
        }		
    }
}
