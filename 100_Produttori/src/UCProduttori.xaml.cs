/*
 * Code-behind for the producer list: it binds to the shared view model, closes the page, prints
 * the list, and opens the edit view for new or double-clicked items.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Produttori
{
    /// <summary>
    /// Logica di interazione per UCProduttori.xaml
    /// </summary>
    public partial class UCProduttori : UserControl
    {
        VVModel.ProduttoriVVM model = null;

        public UCProduttori(VVModel.ProduttoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Produttori");
        } 

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Passes the whole ListaProduttori collection to the report, so the printout does not
            // apply the on-screen description filter.
            Main.ElsatixRepo diastarepo = new Main.ElsatixRepo(model.ListaProduttori, "Produttori.rdlc");
            diastarepo.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Hands the selected instance itself to the view model, so edits change the object
            // that is shown in the list.
            model.Modifica((Model.Produttori)listView1.SelectedItem);
        }
    }
}
