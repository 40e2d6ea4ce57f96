/*
 * List control for the CAAF records, bound to the shared CaafVVM; its buttons and double-click
 * forward to the view model, which opens the edit page.
 */
using Caaf.VVModel;
using Libreria;
using System.Windows.Controls;

namespace Caaf
{
    /// <summary>
    /// Logica di interazione per UCCaaf.xaml
    /// </summary>
    public partial class UCCaaf : UserControl
    {
        CaafVVM model = null;
        public UCCaaf(CaafVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Closes the page registered under the key "Caaf".
            InfoGlobali.ChiudiPagina("Caaf");
        }

        private void btnNuovo_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A double-click with no row selected opens nothing.
            if (listView1.SelectedItem == null) return;
            model.Modifica((Caaf.Model.Caaf)listView1.SelectedItem);
        }
    }
}
