/*
 * Shows the import-table list, bound to the shared view model, and forwards button and
 * double-click actions to that model, which then opens the detail control.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TabellaImportFP.VVModel;

namespace TabellaImportFP
{
    /// <summary>
    /// Interaction logic for UCTabellaImportFP.xaml
    /// </summary>
    public partial class UCTabellaImportFP : UserControl
    {
        TabellaImportFPVVM model = null;

        public UCTabellaImportFP(TabellaImportFPVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("TabellaImportFP");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void lstTerminali_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no row selected does nothing; otherwise the selected row is cast
            // to the model type and opened for editing.
            if (lstTerminali.SelectedItem == null)
                return;

            model.Modifica((LibreriaModelStampe.Model.TabellaImportFP)lstTerminali.SelectedItem);
        }
    }
}
