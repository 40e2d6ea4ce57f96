/*
 * Invoice list control over the shared view model. Selecting an invoice shows it, and
 * double-clicking opens its electronic-invoice data; buttons filter, print, delete or email
 * invoices, or go back to fee management. Every action is delegated to the model, which holds the
 * lists and the current document, and an email is sent only after its dialog is confirmed.
 */
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.VVModel;
using CodiceNumerazione = Libreria.Varie;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.ComponentModel.DataAnnotations;
using Microsoft.EntityFrameworkCore;
using CalcoloParcellazione.Model;
using Libreria;

namespace CalcoloParcellazione
{
    public partial class UCCalcoloParcellazioneFatture : UserControl
    {
        CalcoloParcellazioneVVM model = null;

        public UCCalcoloParcellazioneFatture()
        {
            this.InitializeComponent();
        }

        public UCCalcoloParcellazioneFatture(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneParcelle();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraFatture();
        }

        private void lstparcelle_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A selection change also fires when the selection is cleared, so a null item is
            // ignored rather than passed on.
            if (lstparcelle.SelectedItem == null)
                return;
            model.VisualizzaParcella(lstparcelle.SelectedItem as InfoParcella);
        }

        private void Button_Click_4(object sender, RoutedEventArgs e)
        {
            model.StampaFattura();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.CancellaFatture();
        }

        private void InviaEmail(object sender, RoutedEventArgs e)
        {
            // Accounts are loaded into the model before the dialog opens because the dialog binds
            // to the same model.
            model.Accounts = Email.LeggiAccounts();
            WPFEmail inviaEmail = new WPFEmail(model);
            inviaEmail.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // WPFEmail.ShowDialog returns true only when the user confirmed the send; any other
            // way of closing skips InviaEmailFattura.
            if (inviaEmail.ShowDialog())
                model.InviaEmailFattura();
        }

        /// <summary>
        /// Double-clicking an invoice opens bridator electronic-invoice data, keyed by the invoice id.
        /// </summary>
        private void Lstparcelle_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstparcelle.SelectedItem == null)
                return;

            InfoParcella info = lstparcelle.SelectedItem as InfoParcella;

            model.GestioneDatiFe(info.Id);
        }

    }
}
