/*
 * Dialog that edits the current print layout's description and size values, bound through
 * MenuHotelVVM.MenuImpostazioniCorrente. OK checks the fields in a fixed order and stops at the
 * first missing one with a message. Only when every check passes does it close and call
 * AggiornaMenuImpostazioni. Cancel clears MenuImpostazioniCorrente and closes.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using MenuHotel.VVModel;

namespace MenuHotel
{
    /// <summary>
    /// Interaction logic for WPFMenuHotelImpostazioni.xaml
    /// </summary>
    public partial class WPFMenuHotelImpostazioni : Window
    {
        // Variabili interne
        private MenuHotelVVM model = null;       
        
        public WPFMenuHotelImpostazioni()
        {
            InitializeComponent();
        }

        public WPFMenuHotelImpostazioni(MenuHotelVVM model)
        {
            // Gestisco parametri
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Checks run in the order description, width, height, rows, row spacing. For example,
            // a layout with a description but width 0 shows only the width message, and the dialog
            // stays open.
            if (string.IsNullOrWhiteSpace(model.MenuImpostazioniCorrente.Descrizione))
            {
                MessageBox.Show("Manca la descrizione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (FunzioniNumeriche.IsNullOrZero(model.MenuImpostazioniCorrente.Larghezza))
            {
                MessageBox.Show("Manca la larghezza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (FunzioniNumeriche.IsNullOrZero(model.MenuImpostazioniCorrente.Altezza))
            {
                MessageBox.Show("Manca l'altezza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (FunzioniNumeriche.IsNullOrZero(model.MenuImpostazioniCorrente.Righe))
            {
                MessageBox.Show("Manca il numero di righe!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (FunzioniNumeriche.IsNullOrZero(model.MenuImpostazioniCorrente.Distanza))
            {
                MessageBox.Show("Manca la distanza tra le righe!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
            {
                // Close comes before the save, so the window is already gone when
                // AggiornaMenuImpostazioni runs.
                this.Close();
                model.AggiornaMenuImpostazioni();
            }
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtDescrizione.Focus();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // A null current layout marks the cancel; while it is null, CreaPopupDettaglio offers
            // no detail commands.
            model.MenuImpostazioniCorrente = null;
            this.Close();
        }
    }
}
