/*
 * Code-behind for a panel of previous employment relationships. It passes list, year-field and
 * button events to the shared RapportiLavoroVVM in model. The parameterless constructor never sets
 * model, so a host must assign it before any handler runs.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiPrecedenti.xaml
    /// </summary>
    public partial class UCRapportiPrecedenti : UserControl
    {
        public RapportiLavoroVVM model { get; set; }

        public UCRapportiPrecedenti()
        {
            InitializeComponent();
        }

        private void SelezionaRapportoPrecedente(object sender, MouseButtonEventArgs e)
        { 
            if (lstrapportiprecedenti.SelectedItem == null) return;
            // The selection is handed over as a Clone cast back to Rapportilavoroprecedenti, not
            // as the list's own instance, and a null selection leaves the current entry unchanged.
            model.RapportoPrecedenteCorrente = ((Rapportilavoroprecedenti)lstrapportiprecedenti.SelectedItem).Clone() as Rapportilavoroprecedenti;
        }

        private void button4_Click(object sender, RoutedEventArgs e)
        {
            txtdatalicenz.Focus();
        }

        private void txtAnno_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the year field reloads the previous relationships through the view model;
            // entering it first cleared swRapportiPrecedenti.
            model.GetRapportiPrecedenti();
        }

        private void txtAnno_GotFocus(object sender, RoutedEventArgs e)
        {
            model.swRapportiPrecedenti = false;
        }
    }
}
