/*
 * Shows a list-style schedule whose rows are added, updated, deleted and opened for editing
 * through the shared model, with each button or a double-click forwarding straight to the matching
 * model method. Unlike the totalling schedules, it hides the model's UCBLNI summary fields on load
 * and keeps only the header aligned horizontally with the list.
 */
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using BilancioCEE.Model;
using BilancioCEE.VVModel;

using static BilancioCEE.VVModel.BilancioCEEVVM;
using Libreria;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi082.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi082 : UserControl
    {
        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi082()
        {
        }

        public UCBilancioCEEProspettoNi082(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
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
            // SelectedItem is null when no row is selected, and the cast passes that null on to
            // ModificaProspetto.
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
