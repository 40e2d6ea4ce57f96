/*
 * Code-behind for a prospectus list view. The BilancioCEEVVM passed in serves both as DataContext
 * for the bindings and as the target of the handlers, which hand new, update, delete and
 * double-click edit straight to it. On load it hides four controls reached through model.UCBLNI.
 * It also keeps the header scroller aligned horizontally with the list.
 */
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi061.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi061 : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes the model, and every handler dereferences it.
        /// </summary>
        BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi061()
        {
        }

        public UCBilancioCEEProspettoNi061(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        /// <summary>
        /// Other prospectus controls set these same four controls to Visible on load, so the one
        /// loaded last decides.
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
            // Only horizontal moves are mirrored: a list offset of 40 puts the header at 40, while
            // vertical scrolling leaves the header alone.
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
            model.ModificaProspetto((Model.Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
