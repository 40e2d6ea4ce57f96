/*
 * Window that lists the view model's cash registers for selection. SelezionaTutto and
 * DeselezionaTutto set swSelezione on every entry. Confirming only closes the window, so whatever
 * was selected stays in the shared model for the caller to read.
 */
using Controlli;
using StampaCassa.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace StampaCassa
{
    /// <summary>
    /// Logica di interazione per WPFStampaCassaRegistratoriCassa.xaml
    /// </summary>
    public partial class WPFStampaCassaRegistratoriCassa : Window
    {
        StampaCassaVVM model;
        public WPFStampaCassaRegistratoriCassa()
        {
        }

        public WPFStampaCassaRegistratoriCassa(StampaCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            // Centres the window on the screen rather than over an owner window.
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // With a null list the click does nothing instead of throwing.
            if (model.ListaRegistratoriCassa != null)
            {
                foreach (var item in model.ListaRegistratoriCassa)
                    item.swSelezione = true;
            }
        }
        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaRegistratoriCassa != null)
            {
                // Same null guard as SelezionaTutto.
                foreach (var item in model.ListaRegistratoriCassa)
                    item.swSelezione = false;
            }
        }
    }
}
