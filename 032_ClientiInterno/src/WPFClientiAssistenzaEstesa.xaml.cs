/*
 * A centred dialog that lists model.ListaAssistenzaEstesa rows and lets the user tick the Stampa
 * items to include. Select-all and deselect-all set swSelezione on every row. OK closes with
 * DialogResult true, and Lettera first prints the letter through the model and then closes the
 * same way.
 */
using System.Windows;
using System.Windows.Controls;
using ClientiInterno.VVModel;
using Controlli;
using ClientiInterno.Model;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per WPFClientiAssistenzaEstesa.xaml
    /// </summary>
    public partial class WPFClientiAssistenzaEstesa : Window
    {
        private ClientiInternoVVM model = null;

        public WPFClientiAssistenzaEstesa(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;

        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // If the list is null there is nothing to change, so the handler does nothing.
            if (model.ListaAssistenzaEstesa != null)
            {
                // The selection flags are written on the shared model's items, so the caller sees
                // them after the dialog closes.
                foreach (Stampa r in model.ListaAssistenzaEstesa)
                    r.swSelezione = true;
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaAssistenzaEstesa != null)
            {
                foreach (Stampa r in model.ListaAssistenzaEstesa)
                    r.swSelezione = false;
            }

        }
        private void Lettera_Click(object sender, RoutedEventArgs e)
        {
            model.StampaLetteraAssistenzaEstesa();
            // DialogResult is set only after the letter is printed, so the caller sees true even
            // though the print already ran.
            DialogResult = true;
            Close();
        }

    }
}
