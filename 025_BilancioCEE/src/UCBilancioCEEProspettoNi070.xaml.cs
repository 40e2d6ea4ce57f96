/*
 * Shows a note schedule that shares the view model and has no totals check. When loaded, it hides
 * the comparison labels and boxes on the host control that the Ni069 schedule makes visible.
 */
using System.Windows;
using System.Windows.Controls;
using BilancioCEE.VVModel;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi070.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi070 : UserControl
    {
        BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi070()
        {
        }

        public UCBilancioCEEProspettoNi070(BilancioCEEVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Hidden keeps the layout space these controls occupy.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

    }
}
