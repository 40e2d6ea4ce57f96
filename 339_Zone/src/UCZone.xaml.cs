/*
 * List screen for zones, bound to the shared view model; its buttons close the page, print the
 * list, or open the editing form through the view model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Zone.VVModel;

namespace Zone
{
    public partial class UCZone : UserControl
    {
        private ZoneVVM model = null;

        public UCZone(ZoneVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Zone");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Prints model.ListaZone, the whole loaded collection, not only the rows that pass the
            // text filter.
            Main.ElsatixRepo report = new Main.ElsatixRepo(model.ListaZone, "Zone.rdlc");
            report.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Model.Zone item = listView1.SelectedItem as Model.Zone;
            // A double-click with no selected row opens nothing.
            if (item == null) return;
            model.Modifica(item);
        }
    }
}
