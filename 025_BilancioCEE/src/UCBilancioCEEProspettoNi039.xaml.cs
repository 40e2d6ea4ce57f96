/*
 * Hosts a list of prospectus entries, lstProspetto, bound to a BilancioCEEVVM, and computes no
 * totals itself. Loading it hides the four reconciliation controls of model.UCBLNI. The new,
 * update and delete buttons pass straight to the matching view model methods, and a double-click
 * hands the selected entry to ModificaProspetto.
 */
using Controlli;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi039.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi039 : UserControl
    {
        VVModel.BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi039()
        {
        }

        public UCBilancioCEEProspettoNi039(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            // Set the data context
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
            // Only horizontal scrolling is mirrored, onto scrIntesta; vertical scrolling is not
            // copied to any other scroller.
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
            // SelectedItem is cast to Model.Ceebilancionivalori. A double-click with nothing
            // selected passes null, and a selected item of any other type throws
            // InvalidCastException.
            model.ModificaProspetto((Model.Ceebilancionivalori)this.lstProspetto.SelectedItem);
        }
    }
}
