/*
 * Code-behind for the daily movements control. It binds to the view model it is given and shows
 * the market selector only under one licence value. It forwards the exit button to InfoGlobali and
 * the print and flight-print buttons to the view model.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using MovimentiDelGiorno.VVModel;

namespace MovimentiDelGiorno
{
    /// <summary>
    /// Interaction logic for UCMovimentiDelGiorno.xaml
    /// </summary>
    public partial class UCMovimentiDelGiorno : UserControl
    {
        MovimentiDelGiornoVVM model = null;

        public UCMovimentiDelGiorno()
        {
            InitializeComponent();
        }

        public UCMovimentiDelGiorno(MovimentiDelGiornoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // The market label and combo box are shown only when LicenzaUso equals "84". Any other
            // value collapses them, so they take up no layout space.
            if (InfoGlobali.LicenzaUso == "84")
            {
                lblMercati.Visibility = System.Windows.Visibility.Visible;
                cmbMercatiStampa.Visibility = System.Windows.Visibility.Visible;
            }
            else
            {
                lblMercati.Visibility = System.Windows.Visibility.Collapsed;
                cmbMercatiStampa.Visibility = System.Windows.Visibility.Collapsed;
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the hosting page by the name MovimentiDelGiorno.
            InfoGlobali.ChiudiPagina("MovimentiDelGiorno");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnVoli_Click(object sender, RoutedEventArgs e)
        {
            model.StampaVoli();
        }
    }
}
