/*
 * Dialog that lists advances for the current entry's counterparty and is bound to the shared
 * PrimanotaVVM. On load it labels the counterparty as customer or supplier. A double-click writes
 * the chosen advance's Id into the model and closes the window, while the exit button closes
 * without touching IdPartitaAnticipo.
 */
using System.Windows;
using System.Windows.Input;
using Libreria.PartiteAperte;
using Libreria.Dialogs;

namespace Primanota
{
    /// <summary>
    /// Interaction logic for WPFPrimanotaAnticipi.xaml
    /// </summary>
    public partial class WPFPrimanotaAnticipi : Window
    {
        private Primanota.VVModel.PrimanotaVVM model = null;
        public WPFPrimanotaAnticipi()
        {
        }

        public WPFPrimanotaAnticipi(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Hides Window.ShowDialog with a void version, so callers get no DialogResult and read the
        /// outcome from the model instead.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Only the code "C" means customer; any other TipoContropartita value, null included,
            // shows "Fornitore".
            if (model.PNCorrente.TipoContropartita == "C")
                lblClifor.Content = "Cliente";
            else
                lblClifor.Content = "Fornitore";
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Double-clicking an advance stores bridator Id on the model and closes the window. The caller
        /// reads IdPartitaAnticipo afterwards.
        /// </summary>
        private void lstAnticipi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstAnticipi.SelectedItem == null)
                return;
            model.IdPartitaAnticipo = (lstAnticipi.SelectedItem as Partite).Id;
            this.Close();
        }
    }
}
