/*
 * Code-behind for a list-style prospectus whose rows are added, updated, deleted and edited
 * entirely through the view-model. On load it hides the four quadratura controls on the model's
 * UCBLNI, and no totals are computed here. Each button click and a double-click on a row call the
 * matching BilancioCEEVVM method with no further logic. Horizontal scrolling of the list keeps the
 * column header aligned.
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
    public partial class UCBilancioCEEProspettoNi048 : System.Windows.Controls.UserControl
    {
        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi048()
        {
        }

        public UCBilancioCEEProspettoNi048(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The view-model is both the binding source and the holder of the UCBLNI controls that
            // Loaded hides.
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
            // Vertical scroll changes are not mirrored; only the header follows horizontal moves.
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
            // A double-click with nothing selected passes null, because the cast of a null
            // SelectedItem gives null.
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
