using System.Windows;
using System.Windows.Controls;
using Tributi.VVModel;

namespace Tributi
{
    /// <summary>
    /// The late-payment settlement of the chosen payment: dates, the interest by rate period and
    /// the penalty, computed by the view model and then recorded as new payments.
    /// </summary>
    public partial class UCTributoRavvedimento : UserControl
    {
        TributiVVM model = null;

        public UCTributoRavvedimento(TributiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaRavvedimento();
        }

        private void btnRegistra_Click(object sender, RoutedEventArgs e)
        {
            model.RegistraRavvedimento();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageRavvedimento();
        }
    }
}
