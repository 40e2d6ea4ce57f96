/*
 * Uses the view model as DataContext. When the type selection or description text changes, it
 * updates the matching filter, rebinds listView1 to the filtered result and selects its first
 * item.
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;
using Ufficiiva.VVModel;

namespace Ufficiiva
{
    /// <summary>
    /// Logica di interazione per ucufficiiva.xaml
    /// </summary>
    public partial class UCUfficiiva : UserControl
    {
        private UfficiivaVVM model = null;

        public UCUfficiiva(UfficiivaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Ufficiiva");
        }

        private void FiltraPerTipo(object sender, SelectionChangedEventArgs e)
        {
            // With no item selected, the type filter keeps bridator last value.
            if (cmbTipo.SelectedItem == null) return;
            // Choosing the entry with null Codice clears the type filter; any other entry filters
            // on its letter.
            model.TipoFiltro = ((cmbTipo.SelectedItem)as Libreria.GestioneTabelle.Tabelle).Codice;
            listView1.ItemsSource = model.FiltraPerSettore();
            listView1.SelectFirst();

        }

        private void FiltraPerDescrizione(object sender, TextChangedEventArgs e)
        {
            // This runs on every text change, so the list is refiltered keystroke by keystroke,
            // together with the current type filter.
            model.DescrizioneFiltro = (string)(txtDescrizione.Text);
            listView1.ItemsSource = model.FiltraPerDescrizione();
            listView1.SelectFirst();
        }
    }
}
