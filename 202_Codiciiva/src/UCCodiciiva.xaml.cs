/*
 * Code-behind of the list control. It takes the shared view model as its DataContext and passes
 * its actions on to it. Exit closes the page by name, print opens a report over the model's list,
 * and New or a double-click has the model start adding or editing an item.
 */
using Codiciiva.Model;
using Codiciiva.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Codiciiva
{
    public partial class UCCodiciiva : UserControl
    {
        private CodiciivaVVM model = null;

        public UCCodiciiva(CodiciivaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Codiciiva");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            Main.ElsatixRepo stampa = new Main.ElsatixRepo(this.model.ListaCodiciiva, "Codiciiva.rdlc");
            stampa.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With no row selected, the cast yields null, and that null goes to Modifica.
            model.Modifica((Codiciiva.Model.Codiciiva)listView1.SelectedItem);
        }
    }
}
