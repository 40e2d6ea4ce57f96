/*
 * Code-behind for the guest-print control. The view-model constructor binds the control to the
 * model, the print button calls StampaOspiti with preview, and the exit button calls
 * InfoGlobali.ChiudiPagina with the name OspitiStampa.
 */
using Libreria;
using OspitiStampa.VVModel;
using System.Windows;
using System.Windows.Controls;


namespace OspitiStampa
{
    /// <summary>
    /// Logica di interazione per ucospitistampa.xaml
    /// </summary>
    public partial class UCOspitiStampa : UserControl
    {

        OspitiStampaVVM model = null;

        /// <summary>
        /// Leaves model null and sets no DataContext, so only the other constructor supports the
        /// print button.
        /// </summary>
        public UCOspitiStampa()
        {
            InitializeComponent();
        }

        public UCOspitiStampa(OspitiStampaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("OspitiStampa");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaOspiti();
        }
    }
}
