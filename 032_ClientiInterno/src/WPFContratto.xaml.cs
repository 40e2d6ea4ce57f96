/*
 * A centred dialog for choosing the products of a contract from model.ListaProdottiContratto.
 * Select-all and deselect-all set swSelezione on each ContrattiZENRELOR row. OK closes with
 * DialogResult true, and Annulla closes without setting it, which a ShowDialog caller reads as
 * false.
 */
using System.Windows;
using System.Windows.Controls;
using ClientiInterno.VVModel;
using Controlli;
using ClientiInterno.Model;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per WPFContratto.xaml
    /// </summary>
    public partial class WPFContratto : Window
    {
        private ClientiInternoVVM model = null;

        public WPFContratto(ClientiInternoVVM model)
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

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Rows ticked before cancelling stay changed in the model, because the flags are
            // written directly on its items.
            Close();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // A null list leaves the handler with nothing to do.
            if (model.ListaProdottiContratto != null)
            {
                foreach (ContrattiZENRELOR r in model.ListaProdottiContratto)
                    r.swSelezione = true;
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaProdottiContratto != null)
            {
                foreach (ContrattiZENRELOR r in model.ListaProdottiContratto)
                    r.swSelezione = false;
            }

        }
    }
}
