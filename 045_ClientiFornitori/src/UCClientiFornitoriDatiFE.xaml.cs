/*
 * Code-behind with no logic of its own: it binds to the ClientiFornitoriVVM given to its
 * constructor, reports its height to the model through AltezzaPannello when loaded, and hands its
 * exit button to the model's EsciPageGestione.
 */
using ClientiFornitori.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriDatiFE.xaml
    /// </summary>
    public partial class UCClientiFornitoriDatiFE : UserControl
    {
        private ClientiFornitoriVVM? model = null;
        public UCClientiFornitoriDatiFE()
        {
        }

        public UCClientiFornitoriDatiFE(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
