/*
 * Code-behind for the edit panel on the shared view-model; on load it reports its Height, rebuilds
 * the button panel with CreaPannello, marks "Anagrafica" as the active button and puts focus in
 * txtCodice, while exit goes through EsciPageGestione.
 */
using DocumentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DocumentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCDocumentiMagazzinoGestione.xaml
    /// </summary>
    public partial class UCDocumentiMagazzinoGestione : UserControl
    {
        DocumentiMagazzinoVVM model = null;

        public UCDocumentiMagazzinoGestione()
        {
        }

        public UCDocumentiMagazzinoGestione(DocumentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.CreaPannello();
            // Matches the value the page sets after its own CreaPannello call.
            model.Pannello.BottoneAttivo = "Anagrafica";
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
