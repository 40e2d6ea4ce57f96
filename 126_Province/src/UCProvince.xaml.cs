/*
 * Hosts the province list: the constructor binds the control to the shared ProvinceVVM, and each
 * region selection replaces the list's items with the view model's filtered result.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Province.Model;

namespace Province
{
    /// <summary>
    /// Logica di interazione per UCProvince.xaml
    /// </summary>
    public partial class UCProvince : UserControl
    {
        private VVModel.ProvinceVVM model = null;

        public UCProvince(VVModel.ProvinceVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Province");
        }

        private void FiltraPerRegione(object sender, SelectionChangedEventArgs e)
        {
            // A null selection casts to null, which the view model treats like the Id 0
            // placeholder, returning every province.
            model.RegioneFiltro = (Regioni)cmbRegioni.SelectedItem;
            listView1.ItemsSource = model.FiltraPerRegione();
            listView1.SelectFirst();
        }
    }
}
