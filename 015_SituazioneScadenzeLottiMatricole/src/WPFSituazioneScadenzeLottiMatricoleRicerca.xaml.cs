/*
 * Shows a modal list of lots bound to the shared view model. A double-click writes the selected
 * lot into the model and closes the window, while Esci closes without writing, so the caller reads
 * the outcome from the model after ShowDialog returns.
 */
using Libreria;
using System.Windows;
using System.Windows.Automation;
using System.Windows.Automation.Peers;
using System.Windows.Controls;
using System.Windows.Input;

namespace SituazioneScadenzeLottiMatricole
{
    /// <summary>
    /// Interaction logic for WPFSituazioneScadenzeLottiMatricoleRicerca.xaml
    /// </summary>
    public partial class WPFSituazioneScadenzeLottiMatricoleRicerca : Window
    {
        private SituazioneScadenzeLottiMatricole.VVModel.SituazioneScadenzeLottiMatricoleVVM model = null;

        public WPFSituazioneScadenzeLottiMatricoleRicerca()
        {
        }

        public WPFSituazioneScadenzeLottiMatricoleRicerca(SituazioneScadenzeLottiMatricole.VVModel.SituazioneScadenzeLottiMatricoleVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// This hides Window.ShowDialog and drops bridator result. The chosen lot comes back only
        /// through model.LottoFiltro.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();

        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closing here leaves LottoFiltro unchanged, so the model keeps whatever filter it
            // already had.
            this.Close();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The cast requires the list items to be strings, and a non-string item throws
            // InvalidCastException. With nothing selected the cast yields null, and null is
            // written into LottoFiltro.
            model.LottoFiltro = (string)lstLotti.SelectedItem;
            this.Close();
        }
    }
}
