/*
 * Lets the user pick, add or cancel the current item's discount categories. Each event handler
 * only hands the action to the shared ArticoliVVM, which also receives this control as UCC and is
 * its binding source.
 */
using System.Windows;
using System.Windows.Controls;
using Articoli.VVModel;

namespace Articoli
{
    /// <summary>
    /// Discount categories of the current item: the list, and the row being edited.
    /// </summary>
    public partial class UCArticoliCategorieSconti : UserControl
    {
        private ArticoliVVM model = null;

        public UCArticoliCategorieSconti(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.model.UCC = this;
            DataContext = this.model;
        }

        private void lstCategorieSconti_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A double click on empty space leaves SelectedItem null or of another type, so
            // nothing is opened.
            if (lstCategorieSconti.SelectedItem is Model.Articolicategoriasconti categoria)
                model.ModificaCategoriaSconto(categoria);
        }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiCategoriaSconto();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            model.AnnullaCategoriaSconto();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
