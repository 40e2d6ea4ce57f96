/*
 * Shows the list of records bound to the shared view model and turns its buttons and double-clicks
 * into view-model calls: new opens an empty record, double-click opens the selected one for
 * editing, and exit closes the page by name.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Libreria;
using EntiBilaterali.VVModel;
using EntiBilaterali.Model;

namespace EntiBilaterali
{
    public partial class UCEntiBilaterali : System.Windows.Controls.UserControl
    {
        EntiBilateraliVVM model = null;

        public UCEntiBilaterali(EntiBilateraliVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("EntiBilaterali");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
      var item = listView1.SelectedItem as EntiBilaterali.Model.EntiBilaterali;
      // Double-clicking with nothing selected does nothing.
      if (item == null)
        return;
      model.Modifica(item);
    }
  }
}
