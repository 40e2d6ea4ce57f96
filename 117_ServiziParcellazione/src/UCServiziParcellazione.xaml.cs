/*
 * Is the code-behind of the services editor. The constructor that takes a view model stores it and
 * makes it the DataContext. Picking an item in the list makes it ServizioCorrente and turns on
 * edit mode, and the exit button closes the page by its name.
 */
using System.Windows;
using System.Windows.Controls;
using ServiziParcellazione.VVModel;
using ServiziParcellazione.Model;

using Libreria;

namespace ServiziParcellazione
{
    public partial class UCServiziParcellazione : UserControl
    {
        private ServiziParcellazioneVVM model = null;
        
        public UCServiziParcellazione()
        {
            InitializeComponent();
        }

        public UCServiziParcellazione(ServiziParcellazioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("ServiziParcellazione");
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();
        }

        private void lstratei_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A selection cleared to nothing raises this event too. Returning here leaves
            // ServizioCorrente and edit mode as they were.
            if (lstservizi.SelectedItem == null) return;

            model.ServizioCorrente = lstservizi.SelectedItem as Articoli;
            // Edit mode enables save and delete and disables New, through the view model's
            // can-execute checks.
            model.swModifica = true;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
        }
    }
}
