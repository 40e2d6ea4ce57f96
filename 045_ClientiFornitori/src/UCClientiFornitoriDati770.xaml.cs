/*
 * Page for the 770 data of a customer or supplier. It binds to the shared view model, reports its
 * height to it on load and focuses txtRitenuta. Exit is left to the model's EsciPageGestione.
 */
using System.Windows;
using System.Windows.Controls;
using ClientiFornitori.VVModel;
using Controlli;

namespace ClientiFornitori
{
    /// <summary>
    /// Interaction logic for UCClientiFornitoriDati770.xaml
    /// </summary>
    public partial class UCClientiFornitoriDati770 : UserControl
    {
        ClientiFornitoriVVM model = null;
        /// <summary>
        /// Without InitializeComponent, this constructor leaves the control with no XAML content
        /// and a null model.
        /// </summary>
        public UCClientiFornitoriDati770()
        {
        }
        public UCClientiFornitoriDati770(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            txtRitenuta.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
