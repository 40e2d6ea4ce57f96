/*
 * Code-behind for a table view with no logic beyond setup. The second constructor binds the
 * control to the shared BilancioCEEVVM. On load it hides the four check controls reached through
 * model.UCBLNI, so nothing from another table's check stays on screen.
 */
using Controlli;
using BilancioCEE.Model;
using System.Windows;
using System.Windows.Controls;
using BilancioCEE.VVModel;

namespace BilancioCEE
{
    /// <summary>
    /// Interaction logic for UCBilancioCEEProspettoNi010.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi010 : UserControl
    {
        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi010()
        {
        }

        public UCBilancioCEEProspettoNi010(BilancioCEEVVM model)
        {
            InitializeComponent();
            // Kept so the Loaded handler can reach the parent's controls through model.UCBLNI.
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI. lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }
    }
}
