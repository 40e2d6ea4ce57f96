/*
 * Code-behind for a prospectus view that binds to the shared BilancioCEEVVM and has no handler of
 * its own besides Loaded.
 */
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi064.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi064 : UserControl
    {
        BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi064()
        {
        }

        public UCBilancioCEEProspettoNi064(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        /// <summary>
        /// Shows the four controls reached through model.UCBLNI, which several other prospectus
        /// controls hide on their own load, so whichever control loaded last sets their state.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
        }
    }
}
