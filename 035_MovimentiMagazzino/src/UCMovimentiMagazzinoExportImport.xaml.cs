/*
 * Screen for exporting and importing stock movements. It registers itself on the view model as
 * UCMEI and, on each load, rebuilds the shared filter panel in grdFiltri. The export, import and
 * exit buttons, and double-clicking the path box, each forward to a view-model method. Unlike the
 * deletion screen, it leaves the document selector in the filter panel visible.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Input;
using MovimentiMagazzino.Model;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    /// <summary>Logica di interazione per UCMovimentiMagazzinoExportImport.xaml</summary>
    public partial class UCMovimentiMagazzinoExportImport : System.Windows.Controls.UserControl
    {
        MovimentiMagazzinoVVM model = null;

        public UCMovimentiMagazzinoExportImport()
        {
        }
        public UCMovimentiMagazzinoExportImport(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.UCMEI = this;
        }
        /// <summary>
        /// A new filter panel replaces any earlier one on every load, and its constructor points
        /// model.UCMF at it.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            grdFiltri.Children.Clear();
            model.UCMF = new UCMovimentiMagazzinoFiltri(model);
            grdFiltri.Children.Add(model.UCMF);
            // The "not sent" flag is forced false and bridator box disabled for export and import.
            model.UCMF.chkNonInviate.IsEnabled = false;
            model.swFeNoninviate = false;
            model.UCMF.txtDallaData.Focus();
        }
        private void btnExport_Click(object sender, RoutedEventArgs e) {model.ExportMovimenti(); }
        private void btnImport_Click(object sender, RoutedEventArgs e) { model.ImportMovimenti(); }
        /// <summary>
        /// Double-clicking the path box lets the model pick the folder or file that export and
        /// import use.
        /// </summary>
        private void txtpercorso_MouseDoubleClick(object sender, MouseButtonEventArgs e) { model.ScegliPercorso(); }
        private void btnEsci_Click(object sender, RoutedEventArgs e) { model.EsciPageExportImport(); }
    }
}
