/*
 * Lets the user mark collected invoices. It binds to the shared view model and toggles the
 * Selezionata flag on every loaded invoice. Collection, printing, emailing and the return to fee
 * management are all handed to the model.
 */
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.VVModel;
using CodiceNumerazione = Libreria.Varie;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel.DataAnnotations;
using Microsoft.EntityFrameworkCore;

namespace CalcoloParcellazione
{
    public partial class UCCalcoloParcellazioneFattureIncassate : UserControl
    {
        CalcoloParcellazioneVVM model = null;

        public UCCalcoloParcellazioneFattureIncassate()
        {
            this.InitializeComponent();
        }
        public UCCalcoloParcellazioneFattureIncassate(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneParcelle();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.IncassaFatture();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // With no invoices loaded, select-all does nothing instead of failing.
            if (model.InfoFatture != null)
            {
                foreach (var parcella in model.InfoFatture)
                    parcella.Selezionata = true;
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            // Clears the mark on every loaded invoice; a null list is skipped, as in select-all.
            if (model.InfoFatture != null)
            {
                foreach (var parcella in model.InfoFatture)
                    parcella.Selezionata = false;
            }
        }

        private void Button_Click_4(object sender, RoutedEventArgs e)
        {
            model.StampaFattura();
        }

        private void InviaEmail(object sender, RoutedEventArgs e)
        {
            model.Accounts = Libreria.Email.LeggiAccounts();
            WPFEmail inviaEmail = new WPFEmail(model);
            inviaEmail.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // The invoice email is sent only when the user confirms in the dialog; the accounts
            // were put on the model first because the dialog binds to it.
            if (inviaEmail.ShowDialog())
                model.InviaEmailFattura();
        }
    }
}
