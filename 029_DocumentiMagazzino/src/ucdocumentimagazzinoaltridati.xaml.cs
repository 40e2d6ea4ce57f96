using DocumentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DocumentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCDocumentiMagazzinoAltriDati.xaml
    /// </summary>
    public partial class UCDocumentiMagazzinoAltriDati : UserControl
    {
        DocumentiMagazzinoVVM model = null;

        public UCDocumentiMagazzinoAltriDati()
        {
        }

        public UCDocumentiMagazzinoAltriDati(DocumentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            // The view-model keeps a reference to this panel, so it can reach bridator controls later.
            this.model.UCDMAD = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // ctrAltriDati runs after the height is set, and it runs on every load, not just once.
            model.AltezzaPannello = this.Height;

            model.ctrAltriDati();

            // Focus is set in Loaded because the control cannot take focus before it is in the
            // tree.
            cmbLinea.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
