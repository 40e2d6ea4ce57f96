/*
 * Code-behind for a prospectus list bound to the shared BilancioCEEVVM; its buttons and
 * double-click call the model's new, update, delete and edit operations. On Loaded it hides the
 * quadrature controls on model.UCBLNI, since no totals are checked here, and it syncs the header's
 * horizontal scroll with the list.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi020.xaml
    /// </summary>

    public partial class UCBilancioCEEProspettoNi020 : UserControl
    {
        BilancioCEEVVM model = null;

        /// <summary>
        /// Builds no XAML content and leaves model null; the handlers below all read model.
        /// </summary>
        public UCBilancioCEEProspettoNi020()
        {

        }

        public UCBilancioCEEProspettoNi020(BilancioCEEVVM model)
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
            // Header and list share horizontal position only; vertical changes are not forwarded.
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
            // Cast of SelectedItem: when no row is selected, ModificaProspetto receives null.
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
