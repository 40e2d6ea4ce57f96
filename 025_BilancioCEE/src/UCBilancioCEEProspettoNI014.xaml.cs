/*
 * Code-behind for an editable table view. The buttons and a row double-click forward to
 * NuovoProspetto, AggiornaProspetto, CancellaProspetto and ModificaProspetto on the shared
 * BilancioCEEVVM, which holds the actual logic. Loading the control hides the check controls on
 * model.UCBLNI. Horizontal scrolling of the list is mirrored on the heading area.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using BilancioCEE.Model;
using Controlli;
using BilancioCEE.VVModel;

namespace BilancioCEE
{
    /// <summary>
    /// Interaction logic for UCBilancioCEEProspettoNi014.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi014 : UserControl
    {
        private BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi014()
        {
        }

        public UCBilancioCEEProspettoNi014(BilancioCEEVVM model)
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
            // Only a horizontal change is copied, keeping the scrIntesta headings above their
            // columns. Vertical scrolling does not affect them.
            if (e.HorizontalChange != 0) scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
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
            // If no row is selected, SelectedItem is null, and the cast hands null to
            // ModificaProspetto.
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }

        
    }
}
