/*
 * Shows the list of units of measure with the shared view model as DataContext. Its buttons close
 * the page, print or add a record, and a double-click opens the selected row for editing through
 * the view model.
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using UnitaMisure.DataAccess;
using UnitaMisure.VVModel;

namespace UnitaMisure
{
    public partial class UCUnitaMisure : UserControl
    {
        private UnitaMisureVVM model = null;
        public UCUnitaMisure(UnitaMisureVVM model) :base(){
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("UnitaMisure");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Passes ListaUnitaMisure itself, not the filtered ListaUnitaMisureView, to the report
            // window.
            Main.ElsatixRepo x = new Main.ElsatixRepo(model.ListaUnitaMisure, "UnitaMisure.rdlc");
            x.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.Modifica((Model.UnitaMisure)listView1.SelectedItem);
        }
    }
}
