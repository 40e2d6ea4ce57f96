/*
 * Read-only prospetto page: on load it only hides the shared reconciliation widgets on
 * model.UCBLNI, because this page has no total to check.
 */
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi052 : UserControl
    {
        VVModel.BilancioCEEVVM model = null;

        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi052()
        {
        }

        public UCBilancioCEEProspettoNi052(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }
    }
}
