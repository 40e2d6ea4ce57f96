/*
 * Appointment edit window bound to an AgendaVVM, which also manages the expense notes (NotaSpese)
 * tied to the current appointment. The window edits model.NotaSpeseCorrente: it starts as an empty
 * note, is replaced by the object Clone returns when a list item is selected, or is rebuilt from
 * the appointment's data. Saving or deleting a note reloads the list through the model. Update,
 * delete and exit all close through EsciWindow, which disposes the model's update command first.
 */
using Agenda.Model;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Agenda
{
    public partial class WPFAgendaAppuntamento : Window
    {
        Agenda.VVModel.AgendaVVM model;

        public WPFAgendaAppuntamento(Agenda.VVModel.AgendaVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Start with a note linked to the current appointment, so a later save has an owner
            // even before any selection.
            model.NotaSpeseCorrente = new NotaSpese();
            model.NotaSpeseCorrente.Appuntamento = model.AgendaCorrente;

            if (Libreria.InfoGlobali.ModuloUtente != 10) // 10 è amministratore, gli altri Utenti
            {
                // Hidden still keeps the layout space. Only module 10 sees the expense list and
                // bridator buttons.
                grpNotaSpese.Visibility = Visibility.Hidden;

                button1.Visibility = Visibility.Hidden;
                button2.Visibility = Visibility.Hidden;
                button3.Visibility = Visibility.Hidden;

                lstNotaSpese.Visibility = Visibility.Hidden;
            }

            // Mi posiziono sull'oggetto dell'appuntamento.
            txtOggetto.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            EsciWindow();
        }

        private void EsciWindow()
        {
            // Aggiorna and Cancella also end here, so saving or deleting the appointment closes
            // the window after disposing this command.
            model.AggiornaCommand.Dispose();

            this.Close();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();

            EsciWindow();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
           model.Cancella();

           EsciWindow();
        }

        private void checkBox1_Click(object sender, RoutedEventArgs e)
        {
            // IsChecked is bool?. The cast throws if the checkbox is ever in bridator null
            // (indeterminate) state.
            txtOraInizio.IsEnabled = !(bool)chkGiornoIntero.IsChecked;
            txtOraFine.IsEnabled = !(bool)chkGiornoIntero.IsChecked;
        }

        private void SelezionaNotaSpese(object sender, SelectionChangedEventArgs e)
        {
            // Edits go to the object Clone returns, not to the list item, until button1 saves
            // them.
            if (lstNotaSpese.SelectedItem != null)
                model.NotaSpeseCorrente = (lstNotaSpese.SelectedItem as NotaSpese).Clone() as NotaSpese;
            else
            {
                // An empty selection resets the form to a new note prefilled from the appointment.
                NuovaNotaSpese();
            }
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            // A note whose Data still holds DateTime.MinValue is not saved.
            if (model.NotaSpeseCorrente.Data == DateTime.MinValue)
                return;

            // Save, reload the list, then start a fresh note so the next entry doesn't overwrite
            // the saved one.
            model.SalvaNotaSpese();

            model.RicaricaNotaSpese();

            NuovaNotaSpese();
        }

        private void button3_Click(object sender, RoutedEventArgs e)
        {
            NuovaNotaSpese();
        }

        private void NuovaNotaSpese()
        {
            model.NotaSpeseCorrente = new NotaSpese();
            model.NotaSpeseCorrente.Appuntamento = model.AgendaCorrente;
            // Date, description and route default from the appointment's start, subject and place.
            model.NotaSpeseCorrente.Data = model.AgendaCorrente.DataInizio;
            model.NotaSpeseCorrente.Descrizione = model.AgendaCorrente.Oggetto;
            model.NotaSpeseCorrente.Tratta = "Borgo Esempio - " + model.AgendaCorrente.Luogo + " e ritorno";

            if (model.AgendaCorrente.Anagrafica != null)
            {
                // The client is matched by anagrafica Id; with no match, or Km null or 0,
                // KmMezzoProprio stays unset.
                Clienti c = model.ListaClienti.FirstOrDefault(x => x.IdAnagrafica == model.AgendaCorrente.anagrafica.Id);

                if (c != null && c.Km != null && c.Km != 0)
                {
                    // Distance is doubled for the return trip: Km 15 gives 30.
                    model.NotaSpeseCorrente.KmMezzoProprio = (short?)(c.Km * 2);
                }
            }
        }

        private void button2_Click(object sender, RoutedEventArgs e)
        {
            // Id 0 marks a note never saved, so there is nothing to delete.
            if (model.NotaSpeseCorrente.Id != 0)
                CancellaNotaSpese();
        }

        private void CancellaNotaSpese()
        {
            model.CancellNotaSpese();

            model.RicaricaNotaSpese();
        }

        private void btnRicercaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            GestioneAnagrafica.WPFRicercaAnagrafica f = new GestioneAnagrafica.WPFRicercaAnagrafica();

            GestioneAnagrafica.Model.Anagrafica a = f.ShowDialog();

            // A cancelled search returns null and leaves the appointment unchanged.
            if (a == null) return;

             // The full record is reloaded by Id rather than using the search result.
             model.AgendaCorrente.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(a.Id);

            // The place is filled from the legal municipality only when empty, keeping any place
            // already typed.
            if (string.IsNullOrEmpty( model.AgendaCorrente.Luogo))
                model.AgendaCorrente.Luogo = model.AgendaCorrente.Anagrafica.DescrizioneComuneLegale;
        }

        private void btnCancellaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            // Only the link is removed; a place copied from it stays.
            model.AgendaCorrente.Anagrafica = null;
        }
    }
}
