/*
 * Code-behind for the meal list of the current booking detail. Each handler passes its action
 * (double-click to edit, new, update, delete) to the shared model. Constructing the control clears
 * the model's swCambioTutti.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Controlli;
using Prenotazioni.Model;
using Prenotazioni.VVModel;

using Libreria;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniDettaglioPasti.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioPasti : UserControl
    {
        private PrenotazioniVVM model;

        public UCPrenotazioniDettaglioPasti( PrenotazioniVVM model )
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

            // Cleared on every construction, so each new instance of this screen starts with
            // swCambioTutti false.
            model.swCambioTutti = false;
        }

        private void listView1_MouseDoubleClick( object sender , System.Windows.Input.MouseButtonEventArgs e )
        {
            if ( listView1.SelectedItem != null )
            {
                // The as-cast gives null when the selected row is not a Prenotazionipasti.
                model.ModificaPasto( listView1.SelectedItem as Prenotazionipasti );
            }
        }

        private void btnNuovo_Click( object sender , RoutedEventArgs e )
        {
            model.AggiungiPasto();

            // Focus moves to the date field so the new meal can be typed in straight away.
            txtData.Focus();
        }

        private void btnAggiorna_Click( object sender , RoutedEventArgs e )
        {
            model.AggiornaPasto();
        }

        private void btnCancella_Click( object sender , RoutedEventArgs e )
        {
            model.CancellaPasto();
        }
    }
}
