/*
 * Dialog over the model's ListaPosizioniAccorpabili, where positions are ticked through their
 * Selezionato flag. OK closes and keeps the ticks.
 */
using Aziende.Model;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Aziende
{
    public partial class WPFAccorpaPosizioni : Window
    {
        Aziende.VVModel.AziendeVVM model;

        public WPFAccorpaPosizioni(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Cancelling clears every tick first, so after Annulla no position in the list has
            // Selezionato true.
            foreach (Aziendeinailposizioni p in model.ListaPosizioniAccorpabili.Where(x => x.Selezionato))
                p.Selezionato = false;

            this.Close();
        }
    }
}
