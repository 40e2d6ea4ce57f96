/*
 * Hosts a list of note rows bound to the shared BilancioCEEVVM and passes its new, update, delete
 * and edit actions to that model's prospetto methods. On load it hides four reconciliation
 * controls on the model's UCBLNI control, which the other prospetto views make visible. It also
 * keeps the header scroller aligned horizontally with the list.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi034 : UserControl
    {
        private BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi034()
        {
        }

        public UCBilancioCEEProspettoNi034(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// This view computes no totals, so the quadrature labels and the balance and note boxes on
        /// UCBLNI are hidden while it is shown.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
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

        /// <summary>
        /// Passes the selected row, cast to Ceebilancionivalori; with no selection the argument is
        /// null.
        /// </summary>
        private void lstProspetto_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
