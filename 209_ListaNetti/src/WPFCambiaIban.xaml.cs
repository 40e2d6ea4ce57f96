/*
 * Dialog over the shared view model for choosing a new IBAN. Cancel clears IbanCambio and returns
 * false. Confirm returns true and keeps whatever IbanCambio the binding set. The caller sets the
 * amount label's text.
 */
using ListaNetti.Model;
using ListaNetti.VVModel;
using System.Windows;

namespace ListaNetti
{
    /// <summary>
    /// Interaction logic for WPFCambiaIban.xaml
    /// </summary>
    public partial class WPFCambiaIban : Window
    {
        private ListaNettiVVM model;
        public WPFCambiaIban(ListaNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Cleared so the caller does not see a half-made choice after a cancel.
            model.IbanCambio = null;
            DialogResult = false;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
        public void CambiaTestoImporto(string testo)
        {
            lblImporto.Content = testo;
        }
    }
}
