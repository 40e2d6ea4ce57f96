/*
 * The list view of payroll elements, with its DataContext set to the shared view model. Its
 * buttons close the page or start a new element. A double-click passes the selected row to
 * Modifica, which opens the management control for that same instance.
 */
using System.Windows.Controls;
using System.Windows;
using System.Windows.Input;

using ElementiRetributivi.Model;

using ElementiRetributivi.VVModel;

namespace ElementiRetributivi
{
    /// <summary>
    /// Interaction logic for UCElementiRetributivi.xaml
    /// </summary>
    public partial class UCElementiRetributivi : UserControl
    {
        ElementiRetributiviVVM model = null;
        public UCElementiRetributivi(ElementiRetributiviVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("ElementiRetributivi");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is cast to the model type; the row instance itself, not a copy, becomes
            // ItemCorrente.
            model.Modifica((ElementiRetributivi.Model.ElementiRetributivi)listView1.SelectedItem);
        }
    }
}
