/*
 * Edit dialog for the current quote price row (PrezziPreventiviCorrente) of a shared
 * PrenotazioniVVM, which is also the DataContext. Duration is shown in whole days from DataFine
 * minus DataInizio, refreshed on load and when the end date loses focus. Buttons confirm, ask the
 * model to recalculate the price, or delete the row.
 */
using System.Windows;

using Prenotazioni.VVModel;

using System.Windows.Controls;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFPreventiviModifica.xaml
    /// </summary>
    public partial class WPFPreventiviModifica : Window
    {
        private PrenotazioniVVM model;

        public WPFPreventiviModifica(PrenotazioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = this.model;

            
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void txtDataFine_LostFocus(object sender, RoutedEventArgs e)
        {
            // .Days counts whole days and ignores leftover hours. For example, start on the 1st
            // and end on the 4th give 3. An end date before the start gives a negative number.
            int giorni = this.model.PrezziPreventiviCorrente.DataFine.Subtract(this.model.PrezziPreventiviCorrente.DataInizio).Days;
            txtDurata.Text = giorni.ToString();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtDataInizio.Focus();

            int giorni = this.model.PrezziPreventiviCorrente.DataFine.Subtract(this.model.PrezziPreventiviCorrente.DataInizio).Days;
            txtDurata.Text = giorni.ToString();

        }

        /// <summary>
        /// Recalculation happens only on request, so changed dates do not reprice the row until
        /// this button is pressed.
        /// </summary>
        private void btnbtnRicalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaPrezzoPreventivo();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // The row is deleted after DialogResult is set and Close is called, so the model call
            // still runs once the window has closed.
            DialogResult = false;
            Close();
            this.model.CancellaPrezzoPreventivo();
        }
    }
}
