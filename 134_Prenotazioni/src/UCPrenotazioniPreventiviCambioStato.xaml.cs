/*
 * Records a state change for the model's current quote. On load, the history button is shown only
 * for a quote that already has an Id, and focus goes to the description box. Update passes the
 * change to RegistraCambioStato. Exit goes back to the quote list with the same model, so the
 * current quote stays set.
 */
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.VVModel;


namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniPreventiviCambioStato.xaml
    /// </summary>
    public partial class UCPrenotazioniPreventiviCambioStato : UserControl
    {
        PrenotazioniVVM model = null;

        public UCPrenotazioniPreventiviCambioStato()
        {
        }

        public UCPrenotazioniPreventiviCambioStato(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.CambiaPage<UCPrenotazioniPreventivi>(model.ListaUC, model);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // An Id of 0 hides the history button, while any other Id, such as 12, shows it.
            if (model.PreventivoCorrente.Id == 0)
                btnStorico.Visibility = System.Windows.Visibility.Collapsed;
            else
                btnStorico.Visibility = System.Windows.Visibility.Visible;
            
            // Focus starts in the description box so typing can begin at once.
            txtDescrizione.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.RegistraCambioStato();
        }

        private void btnStorico_Click(object sender, RoutedEventArgs e)
        {
            model.StoricoPreventivo();
        }

    }
}
