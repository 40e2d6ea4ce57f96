/*
 * Records a contact for the model's current quote and works the same way as the state-change
 * screen. The history button shows only when the quote's Id is not 0, and focus starts in the
 * description box. Update calls RegistraContatto, and exit rebuilds the quote list around the same
 * shared model.
 */
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.VVModel;


namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniPreventiviContatto.xaml
    /// </summary>
    public partial class UCPrenotazioniPreventiviContatto : UserControl
    {
        PrenotazioniVVM model = null;

        public UCPrenotazioniPreventiviContatto()
        {
        }

        public UCPrenotazioniPreventiviContatto(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Going back through CambiaPage with this model causes the list's Loaded handler to
            // reload the quotes.
            Libreria.InfoPage.CambiaPage<UCPrenotazioniPreventivi>(model.ListaUC, model);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // PreventivoCorrente must be set before this control loads, because its Id is read
            // here.
            if (model.PreventivoCorrente.Id == 0)
                btnStorico.Visibility = System.Windows.Visibility.Collapsed;
            else
                btnStorico.Visibility = System.Windows.Visibility.Visible;

            txtDescrizione.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.RegistraContatto();
        }

        private void btnStorico_Click(object sender, RoutedEventArgs e)
        {
            model.StoricoPreventivo();
        }

    }
}
