/*
 * Contacts page of the customer and supplier editor. It binds to the shared view model and points
 * the embedded UCAnagrafica at the current item's Anagrafica.
 */
using System.Windows;
using System.Windows.Controls;
using ClientiFornitori.VVModel;
using Controlli;

namespace ClientiFornitori
{
    /// <summary>
    /// Interaction logic for UCClientiFornitoriContatti.xaml
    /// </summary>
    public partial class UCClientiFornitoriContatti : UserControl
    {
        ClientiFornitoriVVM model = null;
        /// <summary>
        /// This constructor does not call InitializeComponent, so the control it creates has no
        /// XAML content.
        /// </summary>
        public UCClientiFornitoriContatti()
        {
        }
        public UCClientiFornitoriContatti(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            // ItemCorrente is read here, so it must be set before this control is built.
            UCAnagrafica.DataContext = this.model.ItemCorrente.Anagrafica;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Passes its own height to the model and focuses the first control when loaded.
            model.AltezzaPannello = Height;
            UCAnagrafica.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
