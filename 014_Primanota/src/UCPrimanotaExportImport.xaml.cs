/*
 * Export and import panel for prima nota, bound to the shared PrimanotaVVM. It focuses the year
 * box on load and forwards exit, save-causals, export and import clicks to the model. A double
 * click on the path box hands the choice of path to the model's ScegliPercorso. The year filter is
 * checked each time its box loses keyboard focus.
 */
using System.Windows;
using System.Windows.Controls;

namespace Primanota
{
    /// <summary>
    /// Logica di interazione per UCPrimanotaExportImport.xaml
    /// </summary>
    public partial class UCPrimanotaExportImport : UserControl
    {
        private Primanota.VVModel.PrimanotaVVM model = null;

        /// <summary>
        /// This constructor skips InitializeComponent and sets no model, so the control is empty
        /// and bridator handlers would find the model null.
        /// </summary>
        public UCPrimanotaExportImport()
        {
        }
        public UCPrimanotaExportImport(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();
        }
        //===============================================================================
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPaginaExportImportPN();
        }
        private void btnSalvaCausali_Click(object sender, RoutedEventArgs e)
        {
            model.SalvaCausali();
        }
        private void btnExport_Click(object sender, RoutedEventArgs e)
        {
            model.ExportPN();
        }
        private void btnImport_Click(object sender, RoutedEventArgs e)
        {
            model.ImportPN();
        }
        private void txtpercorso_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ScegliPercorso();
        }
        private void txtEsercizio_LostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            // As in the deletion panel, holding Shift while focus moves (Shift+Tab, say) bypasses
            // the year check.
            if (System.Windows.Input.Keyboard.Modifiers == System.Windows.Input.ModifierKeys.Shift) return;
            // The filter is checked with "I" and an empty string. On false, focus returns to the
            // year box, so export or import cannot be reached by tabbing away from an invalid
            // year.
            if (!model.CtrEsercizio(model.EsercizioFiltro, "I", ""))
                txtEsercizio.Focus();
        }
    }
}
