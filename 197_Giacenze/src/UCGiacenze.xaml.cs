/*
 * Main stock view: it binds to the shared view-model it is given and passes each user action on to
 * it. Choosing an article loads its depot rows, and a double-click on a depot row starts an edit
 * on a copy of that row. The stock and under-stock buttons open those screens through the
 * view-model, and exit closes the page through the global helper.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Libreria;
using Giacenze.VVModel;

namespace Giacenze
{
    /// <summary>
    /// Interaction logic for UCGiacenze.xaml
    /// </summary>
    public partial class UCGiacenze : UserControl
    {
        GiacenzeVVM model = null;
        public UCGiacenze(GiacenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // While this view is loaded, the button panel the page gave to the view-model is
            // collapsed.
            model.Pannello.Visibility = System.Windows.Visibility.Collapsed;            
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {      
            InfoGlobali.ChiudiPagina("Giacenze");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void lstArticoli_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectionChanged also fires when the selection is cleared, so a null SelectedItem is
            // skipped instead of being passed to LeggiArticoloDepositi.
            if (lstArticoli.SelectedItem == null) return;
            model.LeggiArticoloDepositi(lstArticoli.SelectedItem);
        }

        private void lstArticoliDepositi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoliDepositi.SelectedItem == null) return;
            model.ItemCorrenteArticoloDeposito = new Model.Articolideposito();
            // Modifica receives the Clone of the selected row, not the listed object itself, so
            // edits are made on the copy held in ItemCorrenteArticoloDeposito.
            model.ItemCorrenteArticoloDeposito = (lstArticoliDepositi.SelectedItem as Model.Articolideposito).Clone() as Model.Articolideposito;
            model.Modifica();
        }

        private void btnStock_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneStock();
            
        }

        private void btnSottoscorta_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneSottoscorta();
        }
    }
}
