/*
 * A modal window that lists tax credits through the same view-model as the main control.
 * Double-clicking an item passes the selection back to the model, and Exit and Confirm both just
 * close the window.
 */
using LiquidazioneIva.VVModel;
using Controlli;
using LibreriaMagazzino;
using System.Security.Policy;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace LiquidazioneIva
{
    /// <summary>
    /// Interaction logic for WPFLiquidazioneIVACreditoImposta.xaml
    /// </summary>
    public partial class WPFLiquidazioneIvaCreditoImposta : Window
    {
        private LiquidazioneIvaVVM model = null;

        /// <summary>
        /// This constructor skips InitializeComponent and leaves the model unset.
        /// </summary>
        public WPFLiquidazioneIvaCreditoImposta()
        {
        }

        public WPFLiquidazioneIvaCreditoImposta(LiquidazioneIvaVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// This method hides Window.ShowDialog and discards bridator result, so callers cannot read the
        /// dialog outcome.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void lstCreditiImposta_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is passed as it is and can be null when nothing is selected.
            model.RichiamoCreditoImposta(lstCreditiImposta.SelectedItem);
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            // Confirm only closes the window; any choice has already reached the model through the
            // double-click.
            this.Close();
        }
    }
}
