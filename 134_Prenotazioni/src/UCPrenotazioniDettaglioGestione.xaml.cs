/*
 * A WPF user control's code-behind that edits the current detail line of a booking held by the
 * shared PrenotazioniVVM, with all shared state (DettaglioCorrente, ItemCorrente, the flight and
 * sale-type lists) living on that model. Focus-loss handlers keep departure date and duration in
 * step, validate the dates, default the sale type and copy flight times into the detail. Button
 * handlers pass new, delete, assignment, navigation and date-change requests to the model. The new
 * and delete handlers first check swConfronto and show the model's message instead.
 */
using System;
using System.Linq;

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
    /// Logica di interazione per UCPrenotazioniDettaglioGestione.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioGestione : UserControl
    {
        /// <summary>
        /// Shared with the other screens of the booking; this control registers bridator frame and
        /// button panel on it at construction.
        /// </summary>
        private PrenotazioniVVM model;

        public UCPrenotazioniDettaglioGestione( PrenotazioniVVM model )
        {
            InitializeComponent();

            this.model = model;

            // The model uses this frame to swap pages in; btnAssegnaVisuale later checks its first
            // child to see which page is showing.
            this.model.FrameDettaglio = FrameDettaglio;
            this.model.PannelloDettaglio = pannelloBottonidettaglio;

            this.DataContext = model;
        }

        private void txtDataPartenza_LostFocus( object sender , RoutedEventArgs e )
        {
            // Duration is the whole days from arrival to departure, e.g. arrival the 10th and
            // departure the 13th gives 3. It is skipped while departure is still
            // DateTime.MinValue.
            if ( model.DettaglioCorrente.DataPartenza != DateTime.MinValue )
            {
                model.DettaglioCorrente.Durata = model.DettaglioCorrente.DataPartenza.Subtract( model.DettaglioCorrente.DataArrivo ).Days;
            }
        }

        private void txtDurata_LostFocus( object sender , RoutedEventArgs e )
        {
            // This is the inverse of the departure handler: arrival the 10th plus Durata 3 sets
            // departure to the 13th. With a zero duration, focus goes back to the departure field
            // so a date can be entered there instead.
            if ( model.DettaglioCorrente.Durata != 0 )
                model.DettaglioCorrente.DataPartenza = model.DettaglioCorrente.DataArrivo.AddDays( model.DettaglioCorrente.Durata );
            else
                this.txtDataPartenza.Focus();
        }

        private void btnCancella_Click( object sender , RoutedEventArgs e )
        {
            // While swConfronto is set, the model shows its message and nothing is deleted.
            if ( model.swConfronto )
                model.MessaggioConfronto();
            else
                model.CancellaDettaglio();
        }

        private void UserControl_Loaded( object sender , RoutedEventArgs e )
        {
            if ( model.DettaglioCorrente == null )
                return;

            // Delete is disabled when any component has swPresente set to either true or false.
            // This file never re-enables it.
            if ( model.DettaglioCorrente.ListaComponenti.Where( x => x.swPresente.HasValue ).Count() > 0 )
                btnCancella.IsEnabled = false;

            txtDataArrivo.Focus();
        }

        private void txtDataArrivo_LostFocus( object sender , RoutedEventArgs e )
        {
            // After the list is reloaded, a detail with no typology gets the first entry whose Id
            // is nonzero. Entries with Id 0 are skipped, and the detail stays unset if no other
            // entry exists.
            model.CaricaTipologieVendita();

            if ( model.DettaglioCorrente.IdCtrHotelTipologie.IsNullOrZero() )
            {
                if ( model.ListaTipologieVendita != null &&
                model.ListaTipologieVendita.Where( x => x.Id != 0 ).Count() > 0 )
                    model.DettaglioCorrente.IdCtrHotelTipologie =
                    model.ListaTipologieVendita.Where( x => x.Id != 0 ).First().IdCtrHotelTipologie;
            }
        }

        private void txtData_PreviewLostKeyboardFocus( object sender , System.Windows.Input.KeyboardFocusChangedEventArgs e )
        {
            // A date is rejected when both dates are set and departure comes before arrival, or
            // when the booking is new (Id 0) and starts before the hotel's working date. On
            // rejection, arrival is reset to DataLavoro and e.Handled keeps keyboard focus in the
            // field.
            if ( ( !model.DettaglioCorrente.DataArrivo.IsNullOrZero()
                        && !model.DettaglioCorrente.DataPartenza.IsNullOrZero()
            && ( model.DettaglioCorrente.DataPartenza < model.DettaglioCorrente.DataArrivo ) )
            || ( model.ItemCorrente.Id == 0 && model.ItemCorrente.DataInizio < model.DatiGeneraliHotel.DataLavoro ) )
            {
                MessageBox.Show( "Data non valida" , InfoGlobali.TitoloMessaggio , MessageBoxButton.OK , MessageBoxImage.Error );

                model.DettaglioCorrente.DataArrivo = model.DatiGeneraliHotel.DataLavoro;
                e.Handled = true;
            }
        }

        private void btnNuovo_Click( object sender , RoutedEventArgs e )
        {
            if ( model.swConfronto )
                model.MessaggioConfronto();
            else
            {
                // The current detail is saved first; if saving fails, no new detail is added.
                // After that the management page is refreshed, and only then is the new detail
                // added.
                if ( !model.AggiornaDettaglio() )
                    return;

                model.RivediPageGestione();

                model.AggiungiDettaglio();
            }
        }

        private void btnAssegnaVisuale_Click( object sender , RoutedEventArgs e )
        {
            // Assignment needs the booking's arrival date, so it stops here when that date is
            // empty.
            if ( model.ItemCorrente.DataInizio.IsNullOrZero() )
            {
                System.Windows.MessageBox.Show( "Data arrivo prenotazione non impostata" );

                return;
            }

            // An open detail is saved (with argument true) before leaving it; if the save fails,
            // the handler stops.
            if ( model.swDettaglioAperto )
                if ( !model.AggiornaDettaglio( true ) )
                    return;

            // This stops the assignment page from opening while manual assignment is the frame's
            // first child.
            if ( model.FrameDettaglio.Children[0] is UCPrenotazioniAssegnazioneManuale )
            {
                MessageBox.Show( "Uscire dall'assegnazione manuale." , InfoGlobali.TitoloMessaggio , MessageBoxButton.OK , MessageBoxImage.Error );

                return;
            }

            model.VediPageAssegnazione();
        }

        private void btnDettaglioSx_Click( object sender , RoutedEventArgs e )
        {
            // Moves one detail back; the handler below moves one forward.
            model.CambiaDettaglio( -1 );
        }

        private void btnDettaglioDx_Click( object sender , RoutedEventArgs e )
        {
            model.CambiaDettaglio( 1 );
        }

        private void btnCambioDate_Click( object sender , RoutedEventArgs e )
        {
            model.CambioDateDettaglio();
        }

        private void ComboRicercaVoloArrivo_LostFocus( object sender , RoutedEventArgs e )
        {
            // An arrival time that is empty takes the chosen flight's CoachOraInizio. A different
            // time already set is replaced only if the user answers Yes, which is the default. A
            // flight id not found in the list changes nothing.
            if ( model.DettaglioCorrente.IdVoloArrivo.IsNullOrZero() ) return;

            var volo = model.ListaVoliArrivo.FirstOrDefault( x => x.Id == model.DettaglioCorrente.IdVoloArrivo );

            if ( volo != null )
            {
                if ( model.DettaglioCorrente.OraArrivo.IsNullOrZero() )
                    model.DettaglioCorrente.OraArrivo = volo.CoachOraInizio;
                else
                    if ( model.DettaglioCorrente.OraArrivo != volo.CoachOraInizio )
                    if ( MessageBox.Show( "Cambio l'ora di arrivo?" , InfoGlobali.TitoloMessaggio , MessageBoxButton.YesNo , MessageBoxImage.Question , MessageBoxResult.Yes ) == MessageBoxResult.Yes )
                        model.DettaglioCorrente.OraArrivo = volo.CoachOraInizio;
            }
        }

        private void ComboRicercaVoloPartenza_LostFocus( object sender , RoutedEventArgs e )
        {
            // Departure version of the arrival-flight handler: it fills or, after confirmation,
            // replaces OraPartenza from the flight.
            if ( model.DettaglioCorrente.IdVoloPartenza.IsNullOrZero() ) return;

            var volo = model.ListaVoliPartenza.FirstOrDefault( x => x.Id == model.DettaglioCorrente.IdVoloPartenza );

            if ( volo != null )
            {
                if ( model.DettaglioCorrente.OraPartenza.IsNullOrZero() )
                    model.DettaglioCorrente.OraPartenza = volo.CoachOraInizio;
                else
                    if ( model.DettaglioCorrente.OraPartenza != volo.CoachOraInizio )
                    if ( MessageBox.Show( "Cambio l'ora di partenza?" , InfoGlobali.TitoloMessaggio , MessageBoxButton.YesNo , MessageBoxImage.Question , MessageBoxResult.Yes ) == MessageBoxResult.Yes )
                        model.DettaglioCorrente.OraPartenza = volo.CoachOraInizio;
            }
        }

        private void btnDettaglioAAD_Click( object sender , RoutedEventArgs e )
        {
            // Every other detail of the booking, told apart by CodiceHash, gets this detail's
            // arrival and departure times, both flights and the arrival meal.
            foreach ( var item in model.ItemCorrente.ListaDettaglio.Where( x => x.CodiceHash != model.DettaglioCorrente.CodiceHash ) )
            {
                item.OraArrivo = model.DettaglioCorrente.OraArrivo;
                item.IdVoloArrivo = model.DettaglioCorrente.IdVoloArrivo;
                item.PastoArrivo = model.DettaglioCorrente.PastoArrivo;
                item.OraPartenza = model.DettaglioCorrente.OraPartenza;
                item.IdVoloPartenza = model.DettaglioCorrente.IdVoloPartenza;
            }
        }

        private void txtOraColazione_KeyDown( object sender , KeyEventArgs e )
        {
            // F3 in the breakfast-time field asks the model to show the breakfasts.
            if ( e.Key == Key.F3 )
                model.VediColazioni();
        }
    }
}
