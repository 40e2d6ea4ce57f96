/*
 * Code-behind for a panel bound to the ClientiFornitoriVVM given to its constructor; when loaded
 * it reports its height to the model through AltezzaPannello and focuses txtCodiceSian, and its
 * exit button calls the model's EsciPageGestione.
 */
using ClientiFornitori.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriDatiSian.xaml
    /// </summary>
    public partial class UCClientiFornitoriDatiSian : UserControl
    {
        private ClientiFornitoriVVM? model = null;
        public UCClientiFornitoriDatiSian()
        {
        }

        public UCClientiFornitoriDatiSian(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            txtCodiceSian.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
