/*
 * Code-behind for a second editable prospectus list: New, Update and Delete buttons and a
 * double-click on a row forward to the shared view model, and loading hides the parent's
 * quadrature fields, which the totals prospectus shows.
 */
using System.Windows;
using System.Windows.Controls;
using BilancioCEE.Model;
using BilancioCEE.VVModel;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNI086.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi086 : UserControl
    {
        BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi086()
        {
        }

        /// <summary>
        /// The XAML is loaded and model set only here; the parameterless constructor leaves model
        /// null, which the Loaded and button handlers would dereference.
        /// </summary>
        public UCBilancioCEEProspettoNi086(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Hides the parent's quadrature label and value fields, since nothing in this control
        /// computes a quadrature.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Vertical scrolling is not mirrored; only the column header follows horizontal scrolling.
        /// </summary>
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
        /// Il campo ci si richiama con il doppioclick
        /// </summary>
        private void lstProspetto_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A double-click with no selection passes null, since casting a null SelectedItem
            // yields null.
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
