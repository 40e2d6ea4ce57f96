/*
 * Code-behind for a customer's FE panel, which passes each button click and double-click to the
 * matching FE method of the shared ClientiInternoVVM. Two lists are handled side by side. listFE
 * has new, update and delete actions. listFEAnno has the same actions and can also duplicate
 * entries or copy them from previous years. The constructor only binds the view, and the rest of
 * the setup runs on each load.
 */
using ClientiInterno.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInternoFE.xaml
    /// </summary>
    public partial class UCClientiInternoFE : UserControl
    {
        private ClientiInternoVVM model = null;

        public UCClientiInternoFE()
        {
        }

        public UCClientiInternoFE(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "FE";
            model.CreaPannelloAnagrafica(stackPanel1);
            // The customer is saved first when bridator Id is still 0, so invoicing settings are not
            // added to an unsaved customer.
            if (model.ItemCorrente.Id == 0) model.SalvaCliente();
            // The model gets bridator reference to this control only on load, after the save above.
            model.UCFE = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoFE();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaFE();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaFE();
        }

        /// <summary>
        /// Double-clicking empty space leaves SelectedItem null, so nothing is opened. Otherwise
        /// the selected row is handed to the model untyped.
        /// </summary>
        private void listFE_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (listFE.SelectedItem == null) return;
            model.ModificaFE(listFE.SelectedItem);
        }

        private void btnNuovoAnno_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoFEAnno();
        }

        private void btnAggiornaAnno_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaFEAnno();
        }

        private void btnCancellaAnno_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaFEAnno();
        }

        private void listFEAnno_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (listFEAnno.SelectedItem == null) return;
            model.ModificaFEAnno(listFEAnno.SelectedItem);
        }

        /// <summary>
        /// No selection from listFEAnno is passed to the model here or in DuplicaAnniPrecedenti.
        /// </summary>
        private void btnDuplica_Click(object sender, RoutedEventArgs e)
        {
            model.DuplicaFEAnno();
        }

        private void DuplicaAnniPrecedenti(object sender, RoutedEventArgs e)
        {
            model.DuplicaAnniPrecedenti();
        }
    }
}
