/*
 * Shows a list of prospectus rows and hands its button and double-click actions to the shared
 * model, each calling the matching model method to create, update, delete or edit a row. On load
 * it hides the same four elements of model.UCBLNI as the other prospectus controls, and horizontal
 * scrolling of the list keeps the header aligned.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{

    public partial class UCBilancioCEEProspettoNi090 : UserControl
	{
		/// <summary>
		/// Builds the control without its XAML content and with no model; the handlers need the
		/// model passed to the other constructor.
		/// </summary>
		public UCBilancioCEEProspettoNi090()
		{
		}

        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi090(BilancioCEEVVM model)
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
            // Only horizontal scrolling is mirrored, to the header.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e) { model.NuovoProspetto(); }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e) { model.AggiornaProspetto(); }

        private void btnCancella_Click(object sender, RoutedEventArgs e) { model.CancellaProspetto(); }

        private void lstProspetto_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected item is cast to Ceebilancionivalori; with nothing selected null is
            // passed, and an item of another type throws InvalidCastException.
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
