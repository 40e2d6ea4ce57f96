/*
 * User control showing warehouse movements, bound to the shared PrimanotaVVM through the
 * model-taking constructor. Its exit button leaves closing to the model.
 */
using System.Windows;
using System.Windows.Controls;

namespace Primanota
{
    /// <summary>
    /// Interaction logic for UCPrimanotaMovimentiMagazzino.xaml
    /// </summary>
    public partial class UCPrimanotaMovimentiMagazzino : UserControl
    {
        private Primanota.VVModel.PrimanotaVVM model = null;
        public UCPrimanotaMovimentiMagazzino()
        {
        }

        public UCPrimanotaMovimentiMagazzino(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // A UserControl has no Close method, so leaving this page is delegated to
            // ChiudiPaginaMovimenti on the model.
            model.ChiudiPaginaMovimenti();
        }
    }
}
