/*
 * Asks the user to pick one level, held as a Tabelle row, from a list bound to ContrattiVVM. A
 * double-click records the row's Id and closes the window, and ShowDialog returns it. Zero means
 * nothing was chosen.
 */
using Contratti.VVModel;
using Controlli;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Input;

namespace Contratti
{
    public partial class WPFSelezioneLivello : Window
    {
        readonly ContrattiVVM model;
        int idelemento = 0;

        public WPFSelezioneLivello(ContrattiVVM model, string codice, string descrizione)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // With codice "A1" and descrizione "Impiegati", the prompt reads "Selezionare il
            // livello A1 - Impiegati".
            lbl.Text = "Selezionare il livello " + codice + " - " + descrizione;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Resets the result to 0 so the caller sees no choice.
            idelemento = 0;
            Close();
        }

        public int ShowDialog()
        {
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
            base.ShowDialog();
            return idelemento;
        }

        private void lstsincro_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ListView l = (ListView)sender;
            // Any selection that is not a Tabelle row, or no selection, gives null and so Id 0.
            Tabelle selezionato = l.SelectedItem as Tabelle;
            idelemento = selezionato == null ? 0 : selezionato.Id;
            Close();
        }
    }
}
