/*
 * Code-behind for the resources of the current booking detail; list and button actions go to the
 * shared model. Choosing a resource copies its code, sets a default quantity and end date, then
 * reloads the PDA list. F4 in the PDA combo asks the model for an available PDA and turns lblPDA
 * green; editing or adding a row turns it back to black.
 */
using System.Linq;

using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

using Controlli;
using Prenotazioni.Model;
using Prenotazioni.VVModel;

using Libreria;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniDettaglioRisorse.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioRisorse : UserControl
    {
        private PrenotazioniVVM model;

        public UCPrenotazioniDettaglioRisorse( PrenotazioniVVM model )
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick( object sender , System.Windows.Input.MouseButtonEventArgs e )
        {
            if ( listView1.SelectedItem != null )
            {
                model.ModificaRisorsa( listView1.SelectedItem as Prenotazionirisorse );

                // Black marks a PDA that was not picked with F4.
                lblPDA.Foreground = System.Windows.Media.Brushes.Black;
            }
        }

        private void btnNuovo_Click( object sender , RoutedEventArgs e )
        {
            // If the model refuses to add a row, the label and focus are left as they are.
            if ( !model.AggiungiRisorsa() )
                return;

            lblPDA.Foreground = Brushes.Black;

            cmbRisorsa.Focus();
        }

        private void btnAggiorna_Click( object sender , RoutedEventArgs e )
        {
            model.AggiornaRisorsa();
        }

        private void btnCancella_Click( object sender , RoutedEventArgs e )
        {
            model.CancellaRisorsa();
        }

        private void cmbRisorsa_LostFocus( object sender , RoutedEventArgs e )
        {
            int valoreconsiderato = 1;

            // This assumes the chosen id is in ListaRisorse. For resources with a maximum
            // quantity, an empty quantity becomes 1. A new row (Id 0) whose end equals the
            // detail's departure is moved one day earlier, e.g. departure the 13th gives end the
            // 12th.
            if ( model.RisorsaCorrente.IdRisorsa != 0 )
            {
                var res = model.ListaRisorse.FirstOrDefault( x => x.Id == model.RisorsaCorrente.IdRisorsa );

                model.RisorsaCorrente.CodiceRisorsa = res.Codice;

                if ( !res.QuantitaMassima.IsNullOrZero() )
                {
                    if ( model.RisorsaCorrente.QuantitaRisorsa.IsNullOrZero() )
                        model.RisorsaCorrente.QuantitaRisorsa = valoreconsiderato;

                    if ( ( ( model.RisorsaCorrente.Id == 0 && model.RisorsaCorrente.DataFine == model.DettaglioCorrente.DataPartenza ) ) )
                        model.RisorsaCorrente.DataFine = model.DettaglioCorrente.DataPartenza.AddDays( -1 );
                }
            }

            // The PDA list is reloaded even when no resource is selected.
            model.CaricaListaPDA( model.RisorsaCorrente );
        }

        private void cmbPDA_KeyDown( object sender , KeyEventArgs e )
        {
            // F4 lets the model pick an available PDA; green shows the choice was automatic.
            if ( e.Key == Key.F4 )
            {
                model.SelezionePDADisponibile();

                lblPDA.Foreground = Brushes.Green;
            }
        }
    }
}
