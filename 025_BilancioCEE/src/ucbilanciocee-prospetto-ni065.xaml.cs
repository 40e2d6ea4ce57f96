/*
 * Code-behind for a prospectus view that binds to the shared BilancioCEEVVM and shows four
 * controls reached through model.UCBLNI on load. It also keeps a header scroller and a row-header
 * scroller in step with the list.
 */
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi065.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi065 : UserControl
    {
        BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi065()
        {
        }

        public UCBilancioCEEProspettoNi065(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        /// <summary>
        /// These are Visible here, whereas other prospectus controls hide the same four, so their
        /// state follows whichever control loaded last.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // Horizontal moves drive scrIntesta, and every other scroll event drives scrRighi
            // vertically.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }
    }
}
