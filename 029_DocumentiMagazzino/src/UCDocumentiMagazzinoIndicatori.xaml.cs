/*
 * Code-behind for an indicators panel bound to the shared view-model; loading reports the panel's
 * Height and then runs ctrOrdinePrezzo on the view-model, and the exit button leaves through
 * EsciPageGestione.
 */
using DocumentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DocumentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCDocumentiMagazzinoIndicatori.xaml
    /// </summary>
    public partial class UCDocumentiMagazzinoIndicatori : UserControl
    {
        DocumentiMagazzinoVVM model = null;

        public UCDocumentiMagazzinoIndicatori()
        {
        }

        public UCDocumentiMagazzinoIndicatori(DocumentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            // Runs after the height is set, and again each time the Loaded event fires.
            model.ctrOrdinePrezzo();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
