/*
 * Asks the user to pick one contract from a list bound to ContrattiVVM, with a prompt built from
 * the given description. A double-click stores the chosen item's Id and closes the window, and
 * ShowDialog returns that Id when the modal window ends. Zero means nothing was chosen.
 */
using Contratti.VVModel;
using Controlli;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Input;

namespace Contratti
{
    public partial class WPFSelezioneContratto : Window
    {
        readonly ContrattiVVM model;
        /// <summary>
        /// Zero is the no-choice value; it changes only when a double-click lands on a Contratti
        /// item.
        /// </summary>
        int idcontratto = 0;
        
        public WPFSelezioneContratto(ContrattiVVM model, string descrizione )
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            lbl.Text = "Selezionare il contratto " + descrizione;
            // Imposto finestra al centro dello schermo.
            WindowStartupLocation = WindowStartupLocation.CenterScreen;

        }
               
        private void Button_Click(object sender, RoutedEventArgs e)
        {          
            // Closes without touching idcontratto, so the result stays as it is, normally 0.
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            idcontratto = 0;
            Close();
        }

        public int ShowDialog()
        {
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
            base.ShowDialog();
            return idcontratto;
        }

        private void lstsincro_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ListView l = (ListView)sender;
            // The `as` cast gives null when there is no selection or the item is of another type,
            // and that maps to 0.
            Model.Contratti selezionato = l.SelectedItem as Model.Contratti;
            idcontratto = selezionato == null ? 0 : selezionato.Id;
            Close();
        }
    }
}
