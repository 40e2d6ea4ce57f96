/*
 * Manages the list of quotes through the shared view model. The list reloads through GetPreventivi
 * both when the control loads and when the filter button is pressed. The new button, a
 * double-click and a number search each hand off to the model, using nothing but the selected
 * quote's Id or the typed number.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Prenotazioni.VVModel;
using Prenotazioni.Model;
using Libreria;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniPreventivi.xaml
    /// </summary>
    public partial class UCPrenotazioniPreventivi : UserControl
    {
        PrenotazioniVVM model = null;

        /// <summary>
        /// Without InitializeComponent or a model, this instance has no working controls or
        /// handlers.
        /// </summary>
        public UCPrenotazioniPreventivi()
        {
        }

        public UCPrenotazioniPreventivi(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Sizes the control to the screen when it is built, before it is loaded.
            InfoPage.ImpostaDimensioniSchermo(this);
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiPreventivo();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The cast expects every list item to be a PreventivoPrenotazione.
            PreventivoPrenotazione preventivo = (PreventivoPrenotazione)listView1.SelectedItem;
            if (preventivo == null)
                return;

            model.ModificaPreventivo(preventivo.Id);
        }

        private void btnRicercaNumero_Click(object sender, RoutedEventArgs e)
        {
            // Asks for a whole number, so the typed value should convert to int below.
            Controlli.InputBox ip = new Controlli.InputBox("Numero preventivo", Controlli.TipoTexbox.Intero, 10);
            ip.ShowDialog();
            // A cancelled dialog stops here before any search runs.
            if (ip.DialogResult == false)
                return;

            int numero = Convert.ToInt32(ip.Valore);
            model.RicercaPreventivo(numero);
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            model.GetPreventivi();
        }

        /// <summary>
        /// Reloading on Loaded refreshes the list each time this screen is shown again, for example
        /// after the state-change or contact screens return here.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.GetPreventivi();
        }
    }
}
