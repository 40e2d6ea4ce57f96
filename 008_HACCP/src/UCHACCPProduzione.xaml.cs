/*
 * Code-behind for the production screen. It binds to the shared HACCPVVM and its Cra sub-control,
 * and registers itself as model.UCHP. Create, new, reprint, delete, Excel export and list buttons
 * each call one model method. The one piece of local logic derives the expiry date from the
 * production date.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace HACCP
{
    public partial class UCHACCPProduzione : UserControl
    {
        HACCP.VVModel.HACCPVVM model = null;
        public UCHACCPProduzione()
        {
        }
        public UCHACCPProduzione(HACCP.VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            Cra.DataContext = this.model.Cra;
            Cra.AggiornaDataContext();
            this.model.UCHP = this;
            // Puts the caret in the production date field so entry starts there.
            txtDataProduzione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("HACCP");
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.CreaProduzione();
        }

        private void txtDataProduzione_LostFocus(object sender, RoutedEventArgs e)
        {
            // Runs on every focus loss and overwrites any expiry typed earlier. The new expiry is
            // always production date plus 14 days: a production on day 1 gets expiry on day 15.
            model.DataScadenzaProduzione = model.DataProduzione.AddDays(14);
        }

        private void btnRistampa_Click(object sender, RoutedEventArgs e)
        {
            model.RistampaProduzione();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellazioneProduzione();
        }

        private void btnXls_Click(object sender, RoutedEventArgs e)
        {
            model.StampaXlsProduzione();
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoProduzione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaProduzione();
        }
    }
}
