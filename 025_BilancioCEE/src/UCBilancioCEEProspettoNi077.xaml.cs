/*
 * Code-behind for a prospetto that makes the four UCBLNI controls visible on load, where the other
 * views here hide them. It keeps both its column header and its row header scrolled in step with
 * the list.
 */
using BilancioCEE.VVModel;
using System.Windows;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi077
    {

        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi077()
        {
        }

        public UCBilancioCEEProspettoNi077(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = System.Windows.Visibility.Visible;
        }
        private void scrLista_ScrollChanged(object sender, System.Windows.Controls.ScrollChangedEventArgs e)
        {
            // A horizontal change moves only the column header. Any other ScrollChanged event,
            // including a purely vertical scroll, copies the list's vertical offset to scrRighi.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }
    }
}
