/*
 * Hosts a list of prospectus rows that has no computed totals. On load it hides the host view's
 * quadrature controls, it keeps the header scrolled horizontally with the list, and it hands the
 * new, refresh, delete and edit actions straight to the view model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Interaction logic for UCBilancioCEEProspettoNI073.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi073 : UserControl
    {
        private BilancioCEE.VVModel.BilancioCEEVVM model = null;
        /// <summary>
        /// Leaves model null and loads no XAML, so the handlers need the other constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi073()
        {
        }

        public UCBilancioCEEProspettoNi073(BilancioCEE.VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // Only horizontal movement is mirrored to the header; vertical scrolling moves no
            // other scroller.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoProspetto();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaProspetto();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaProspetto();
        }

        private void lstProspetto_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is null when nothing is selected, and in that case the cast passes null
            // to ModificaProspetto.
            model.ModificaProspetto((BilancioCEE.Model.Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
