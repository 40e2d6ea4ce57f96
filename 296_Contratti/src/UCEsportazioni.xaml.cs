/*
 * Code-behind for the export page, bound to ContrattiVVM. On creation it sets the publication
 * filter to the first day of the current month and loads the update history. Buttons send the
 * tables online, reload the history, open the new-publication page or leave this one. A
 * double-click deletes a history entry.
 */
using LibreriaWS.WSGruppi;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Contratti.VVModel;
using Libreria;
using LibreriaWS.WSUpdateContratti;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCEsportazioni.xaml
    /// </summary>
    public partial class UCEsportazioni : UserControl
    {
        private ContrattiVVM model = null;
        public UCEsportazioni()
        {
        }

        public UCEsportazioni(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The day is set to 1 and month and year are kept, so day 17 of a month becomes day 1
            // of that same month.
            model.DataFiltroPubblicazioni = new DateTime(DateTime.Now.Year, DateTime.Now.Month, 1);
            model.CaricaInfoAggiornamenti();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.EsportaTabelleOnline();
            // The success message appears whenever EsportaTabelleOnline returns without throwing.
            MessageBox.Show("Invio tabelle effettuato con successo");
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.CaricaInfoAggiornamenti();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            InfoAggiornamento infop = listView1.SelectedItem as InfoAggiornamento;
            // A double-click with no selected entry does nothing.
            if(infop == null) return;

            // The history is reloaded after deleting so the list no longer shows the removed
            // entry.
            model.CancellaEsportazione(infop.Id);
            model.CaricaInfoAggiornamenti();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            // The new page gets the same model and page list, so its changes show up here.
            InfoPage.VediPage<UCNuovaPubblicazione>(model.ListaUC, model);
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }
    }
}
