using ClientiFornitori.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriDatiVendita.xaml
    /// </summary>
    public partial class UCClientiFornitoriDatiVendita : UserControl
    {
        private ClientiFornitoriVVM? model = null;
        public UCClientiFornitoriDatiVendita()
        {
        }

        /// <summary>
        /// Builds the controls and binds them to the shared view-model.
        /// </summary>
        public UCClientiFornitoriDatiVendita(ClientiFornitoriVVM model)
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

        private void cmbFido_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // With no credit management chosen, the limit field is disabled and bridator amount is set
            // to null so no old limit is kept.
            if (model.ItemCorrente.GestioneFido == null)
            {
                model.swFido = false;
                model.ItemCorrente.ImportoFido = null;
            }
            else
                model.swFido = true;
        }
    }
}
