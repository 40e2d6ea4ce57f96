/*
 * Code-behind for a prospetto view bound to the shared BilancioCEEVVM, with no logic of its own.
 * Its buttons and double-click delegate new, update, delete and edit to the model. On load it
 * hides the four UCBLNI controls, and it mirrors horizontal list scrolling onto the column header.
 */
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls.Primitives;
using Controlli;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi075
    {

        private BilancioCEEVVM model = null;

        /// <summary>
        /// Leaves model null and does not call InitializeComponent. Every handler below
        /// dereferences model, so a working control needs the other constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi075()
        {
        }

        public UCBilancioCEEProspettoNi075(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = System.Windows.Visibility.Hidden;
        }

        private void scrLista_ScrollChanged(object sender, System.Windows.Controls.ScrollChangedEventArgs e)
        {
            // Only horizontal moves are copied, at the same offset, so the header columns stay
            // over the list columns. Vertical scrolling of the list leaves the header where it is.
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

        private void lstProspetto_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ModificaProspetto((Model.Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
