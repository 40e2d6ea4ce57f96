/*
 * Code-behind for a totals view that binds to MovimentiMagazzinoVVM and registers itself on the
 * model as UCMT, so the view model can reach this control. Its exit button calls EsciPageTotali.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    public partial class UCMovimentiMagazzinoTotali : UserControl
    {
        private MovimentiMagazzinoVVM model = null;

        public UCMovimentiMagazzinoTotali()
        {
        }

        public UCMovimentiMagazzinoTotali(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCMT = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageTotali();
        }
    }
}
