/*
 * Code-behind for a prospectus shown as a list of Ceebilancionivalori rows that the user maintains
 * through dialogs of the view-model rather than by editing cells and totals in place. On load it
 * hides the four quadratura controls on the model's UCBLNI and computes nothing. The New, Update
 * and Delete buttons and a double-click on a row each hand off to the matching BilancioCEEVVM
 * method. The control keeps no state of its own beyond the model reference.
 */
using System.Collections.Generic;
using System.Data.Common;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media.Media3D;
using System.Runtime.InteropServices.ComTypes;
using DataTable = System.Data.DataTable;
using Nota = BilancioCEE.Model.Ceebilancioni;
using ValoriNiErr = System.Collections.Generic.List<string>;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi045 : System.Windows.Controls.UserControl
    {
        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi045()
        {
        }

        public UCBilancioCEEProspettoNi045(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The same view-model is the binding source and also holds the UCBLNI controls that
            // Loaded changes.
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
            // Only horizontal scrolling is mirrored, keeping the column header aligned with the
            // list body; vertical changes are ignored.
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
            // The selected row is passed as is. The cast yields null when nothing is selected, and
            // the view-model decides what happens then.
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
