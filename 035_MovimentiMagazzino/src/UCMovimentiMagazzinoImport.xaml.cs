/*
 * Code-behind for an import view that forwards every user action to a shared
 * MovimentiMagazzinoVVM, which serves both as the data context and as the holder of the import
 * logic. The view model also receives a reference to this control through UCMI, so each side holds
 * the other.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using MovimentiMagazzino.VVModel;

namespace MovimentiMagazzino
{
    public partial class UCMovimentiMagazzinoImport : UserControl
    {
        private MovimentiMagazzinoVVM model = null;
       
        public UCMovimentiMagazzinoImport()
        {
        }
        /// <summary>
        /// Each handler below calls through model, so they rely on the control having been built
        /// with this constructor rather than the parameterless one.
        /// </summary>
        public UCMovimentiMagazzinoImport(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCMI = this;
           
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnImport_Click(object sender, RoutedEventArgs e)
        {
            model.MovimentiImport();
        }

        private void txtpercorso_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ScegliPercorso();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageImport();
        }

        private void txtFileFattura_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
             model.ScegliFileFatturaImport();
        }

        private void SceltaFornitoreImport(object sender, SelectionChangedEventArgs e)
        {
           model.SceltaFornitoreImport();
        }
    }
}
