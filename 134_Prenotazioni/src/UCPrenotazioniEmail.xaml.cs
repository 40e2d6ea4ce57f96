/*
 * Code-behind for the screen that sends booking confirmations by email, bound to the shared
 * PrenotazioniVVM. Filtra loads ListaPrenotazioniEmail through GetPrenotazioniEmail, the select
 * and deselect handlers set each booking's Selezione flag, and Invia calls InvioEmailMassive. Esci
 * leaves the page through InfoPage using the view model's ListaUC.
 */
using Controlli;
using Libreria;
using Prenotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.Model;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniEmail.xaml
    /// </summary>
    public partial class UCPrenotazioniEmail : UserControl
    {
        private PrenotazioniVVM model = null;
        public UCPrenotazioniEmail()
        {
        }
        public UCPrenotazioniEmail(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Sizes the control to the screen once its components are built.
            InfoPage.ImpostaDimensioniSchermo(this);
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            model.GetPrenotazioniEmail();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }


        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // Both selection handlers do nothing while the list is null.
            if (model.ListaPrenotazioniEmail != null)
            {
                foreach (Prenotazioni.Model.Prenotazioni pre in model.ListaPrenotazioniEmail)
                {
                    // Selects only bookings whose customer exists, has a non-empty email address
                    // and has a confirmation send time that is null or zero, so bookings with no
                    // address or already confirmed keep their current flag.
                    if (pre.AnagraficaCliente != null && !string.IsNullOrEmpty(pre.AnagraficaCliente.IndirizzoEmail) && FunzioniNumeriche.IsNullOrZero(pre.DataOraInvioConferma))
                        pre.Selezione = true;
                }
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaPrenotazioniEmail != null)
            {
                // Clears every booking's flag with no conditions, unlike SelezionaTutto.
                foreach (Prenotazioni.Model.Prenotazioni pre in model.ListaPrenotazioniEmail)
                    pre.Selezione = false;
            }
        }
        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            model.InvioEmailMassive();
        }
    }
}
