/*
 * Modal list of model.ListaDestinazioni. A double click on a row stores its Id as the current
 * receipt's IdDestinazione and closes the window. Esci closes it without changing the receipt.
 */
using System.Windows;
using GestioneAnagrafica.Model;
using Venditabanco.VVModel;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per WPFVenditabancoRicercaDestinazione.xaml
    /// </summary>
    public partial class WPFVenditabancoRicercaDestinazione : Window
    {
        VenditabancoVVM model = null;
        public WPFVenditabancoRicercaDestinazione()
        {
        }
        public WPFVenditabancoRicercaDestinazione(VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            lstDestinazioni.ItemsSource = model.ListaDestinazioni;
        }
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void lstDestinazione_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (lstDestinazioni.SelectedItem == null) return;
            Venditabanco.Model.Clifordestinazioni destinazione = lstDestinazioni.SelectedItem as Venditabanco.Model.Clifordestinazioni;
            // The as-cast yields null for a row of another type, and the receipt is then left
            // unchanged. Unlike the other pickers, this path does not set DialogResult.
            if (destinazione != null) model.ScontrinoCorrente.IdDestinazione = destinazione.Id;
            this.Close();
        }
    }
}
