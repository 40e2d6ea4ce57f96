/*
 * Asks the user to pick one pay element (ElementiRetributivi) from a list bound to ContrattiVVM.
 * The prompt reads "Selezionare l'elemento " followed by the given name. A double-click records
 * the item's Id and closes the window, and ShowDialog returns that Id afterwards. Zero means no
 * choice was made.
 */
using Contratti.Model;
using Contratti.VVModel;
using Controlli;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Input;

namespace Contratti
{
    public partial class WPFSelezioneElemento : Window
    {
        readonly ContrattiVVM model;
        /// <summary>
        /// Stays 0 unless a double-click selects an ElementiRetributivi item.
        /// </summary>
        int idelemento = 0;

        public WPFSelezioneElemento(ContrattiVVM model, string elemento)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            lbl.Text = "Selezionare l'elemento " + elemento;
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
            // A missing or wrongly typed selection becomes null through `as`, which maps to Id 0.
            ElementiRetributivi selezionato = l.SelectedItem as ElementiRetributivi;
            idelemento = selezionato == null ? 0 : selezionato.Id;
            Close();
        }
    }
}
