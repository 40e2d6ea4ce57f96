using System.Windows;
using System.Windows.Controls;
using Libreria;
using Tributi.VVModel;

namespace Tributi
{
    /// <summary>
    /// The suspended COVID contributions still to instalment: the marked rows take the instalments
    /// typed below.
    /// </summary>
    public partial class UCTributiSospesi : UserControl
    {
        TributiVVM model = null;

        public UCTributiSospesi(TributiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaRateCovid();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaTributi();
            InfoPage.EsciPage(model.ListaUC);
        }
    }
}
