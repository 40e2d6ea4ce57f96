/*
 * A modal editor for the view model's MovimentoCorrente, centred on screen and bound to the shared
 * view model. Its buttons only close the window in code-behind, and choosing a service in the
 * search combo can copy that service's data into the movement.
 */
using System.Windows;
using System.Windows.Controls;
using MovimentiParcellazione.VVModel;
using Controlli;
using MovimentiParcellazione.Model;

namespace MovimentiParcellazione
{
    /// <summary>
    /// Interaction logic for WPFMovimento.xaml
    /// </summary>
    public partial class WPFMovimento : Window
    {
       MovimentiParcellazioneVVM model;
        public WPFMovimento(MovimentiParcellazioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void ComboRicerca_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // Acts only when swNuovoServizio is set and the chosen element is an Articoli. The
            // sale price then replaces Valore, which also refreshes Totale, and the description is
            // replaced only when the movement already has one.
            if (model.MovimentoCorrente.swNuovoServizio)
            {
                Model.Articoli articoli = e.Elemento as Model.Articoli;
                if (articoli != null)
                {
                    model.MovimentoCorrente.Valore = articoli.PrezzoVendita;
                    if (model.MovimentoCorrente.Descrizione != null) model.MovimentoCorrente.Descrizione = articoli.Descrizione;
                }
            }
        }
    }
}
