/*
 * Code-behind for a stock panel bound to the shared view-model; on load it reports its Height and
 * focuses cmbIniziale, and its exit button returns through EsciPageGestione.
 */
using DocumentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DocumentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCDocumentiMagazzinoEsistenze.xaml
    /// </summary>
    public partial class UCDocumentiMagazzinoEsistenze : UserControl
    {
        DocumentiMagazzinoVVM model = null;

        public UCDocumentiMagazzinoEsistenze()
        {
        }

        public UCDocumentiMagazzinoEsistenze(DocumentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            // The DataContext is the same instance the other panels use, so edits made here are
            // seen by them.
            this.DataContext = this.model;
            
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            cmbIniziale.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
