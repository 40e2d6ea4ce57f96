/*
 * Code-behind for the main list control the page shows first. It hides the view-model's button
 * panel on load, closes the page by name on exit, and forwards print, new and double-click edit to
 * the view-model's Stampa, Aggiungi and Modifica.
 */
using DocumentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DocumentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCDocumentiMagazzino.xaml
    /// </summary>
    public partial class UCDocumentiMagazzino : UserControl
    {
        DocumentiMagazzinoVVM model = null;

        /// <summary>
        /// This takes the page's shared view-model and does not create bridator own.
        /// </summary>
        public UCDocumentiMagazzino(DocumentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
           
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("DocumentiMagazzino");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();

        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves SelectedItem null, and then nothing is edited.
            if (listView1.SelectedItem != null)
                model.Modifica(listView1.SelectedItem);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Pannello is the StackBottoni the page assigns before this control is built, so it is
            // already set here.
            model.Pannello.Visibility = Visibility.Collapsed;
        }
    }
}
