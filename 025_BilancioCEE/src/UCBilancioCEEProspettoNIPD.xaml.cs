/*
 * Grid of prospetto rows whose create, update and delete actions are all handled by the shared
 * BilancioCEEVVM. Each button and the double-click hand the action to the model. The header
 * scroller follows the list's horizontal scrolling, and the shared reconciliation widgets are
 * hidden on load.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi053 : UserControl
    {
        VVModel.BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi053()
        {
        }

        public UCBilancioCEEProspettoNi053(VVModel.BilancioCEEVVM model)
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

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // Only horizontal movement is copied to the header scroller, so the column titles stay
            // aligned with the cells while vertical scrolling leaves the header alone.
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
            // The selected row goes to the model for editing. When nothing is selected,
            // SelectedItem is null and null is passed.
            model.ModificaProspetto((Model.Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
