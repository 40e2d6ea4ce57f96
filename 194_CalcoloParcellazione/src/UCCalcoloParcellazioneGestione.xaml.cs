/*
 * Fee management control over the shared view model. It filters the saved fees, shows the one
 * selected and marks fees through Selezionata. It also triggers deletion, printing, invoicing and
 * emailing. Exit goes back to the calculation screen, and a separate button opens invoice
 * management, so this control sits between calculation and the invoice screens.
 */
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.VVModel;
using CodiceNumerazione = Libreria.Varie;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel.DataAnnotations;
using Microsoft.EntityFrameworkCore;
using CalcoloParcellazione.Model;
using Libreria;


namespace CalcoloParcellazione
{
    public partial class UCCalcoloParcellazioneGestione : UserControl
    {
        CalcoloParcellazioneVVM model = null;

        public UCCalcoloParcellazioneGestione()
        {
            this.InitializeComponent();
        }

        public UCCalcoloParcellazioneGestione(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.VaiCalcolo();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraParcelle();
        }

        private void lstparcelle_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Clearing the list selection raises this event with no item; that case is skipped so
            // the model isn't asked to show a missing fee.
            if (lstparcelle.SelectedItem == null)
                return;
            model.VisualizzaParcella(lstparcelle.SelectedItem as InfoParcella);
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.CancellaParcelle();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.StampaParcella();
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            model.EmissioneFattura();
        }        

        private void Button_Click_4(object sender, RoutedEventArgs e)
        {
            model.GestioneFatture();
        }

        private void InviaEmail(object sender, RoutedEventArgs e)
        {
            model.Accounts = Email.LeggiAccounts();
            WPFEmail inviaEmail = new WPFEmail(model);
            inviaEmail.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // Unlike the invoice screens, a confirmed dialog here sends the fee document through
            // InviaEmailParcella. Accounts are loaded first because the dialog binds to the model.
            if (inviaEmail.ShowDialog())
                model.InviaEmailParcella();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // Select-all and deselect-all only touch fees already loaded, and they do nothing
            // while the list is null.
            if(model.InfoParcelle != null)
            {
                foreach(var parcella in model.InfoParcelle)
                    parcella.Selezionata = true;
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.InfoParcelle != null)
            {
                foreach (var parcella in model.InfoParcelle)
                    parcella.Selezionata = false;
            }
        }
    }
}
