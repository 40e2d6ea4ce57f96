/*
 * Hosts the price-change view. It registers itself with ArticoliVVM on load, lets the user request
 * the list of articles, and on double-click sends the chosen ArticoliStampa row to the model for
 * price editing.
 */
using Articoli.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliModificaPrezzi.xaml
    /// </summary>
    public partial class UCArticoliModificaPrezzi : UserControl
    {
        ArticoliVVM model = null;

        public UCArticoliModificaPrezzi()
        {
        }

        public UCArticoliModificaPrezzi(ArticoliVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The registration happens on load rather than at construction, so UCAMP points to
            // this control only once it has loaded.
            model.UCAMP = this;
        }
#pragma warning disable IDE0060 // Rimuovere il parametro inutilizzato
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestionePrezzi();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaModificaPrezzi();
        }

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaPrezzi((Model.ArticoliStampa)lstArticoli.SelectedItem);
        }
#pragma warning restore IDE0060 // Rimuovere il parametro inutilizzato
    }
}
