/*
 * Edits a reservation's activities through the shared PrenotazioniVVM, which is also the binding
 * source. A new activity is created here in the control: editing is enabled, a blank
 * Prenotazioniattivita becomes the current one, and focus moves to the date field. Saving,
 * deleting, editing an existing row and choosing the camera, component or note are all handed to
 * the view model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Animation;
using Prenotazioni.VVModel;
using Prenotazioni.Model;
using Main;
using Controlli;
using Libreria;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniAttivita.xaml
    /// </summary>
    public partial class UCPrenotazioniAttivita : UserControl
    {
        private PrenotazioniVVM model;    


        public UCPrenotazioniAttivita(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
       

        }

        private void btnNuovaAttivita_Click(object sender, RoutedEventArgs e)
        {
            // Editing is enabled before the new object is assigned, so the bound fields are
            // editable by the time they show the blank activity.
            model.swAttivitaAbilitata = true;
            model.AttivitaCorrente = new Prenotazioniattivita();
            // Focus moves to the date box so typing can start at once.
            txtData.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
             model.AggiornaAttivita();
        }

        private void btnNuovaCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaAttivita();
        }

        /// <summary>
        /// A double-click with no selection is ignored. If the selection is set, the row is passed
        /// to ModificaAttivita.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                Prenotazioniattivita rifCorr = listView1.SelectedItem as Prenotazioniattivita;
                model.ModificaAttivita(rifCorr);
            }

        }

        private void btnImpostaCamera_Click(object sender, RoutedEventArgs e)
        {
            model.ScegliCameraAttivita();
           
        }


        private void btnImpostaComponente_Click(object sender, RoutedEventArgs e)
        {
            // A component can be picked only after the current activity has an
            // IdPrenotazioniRisorse. Until then the button does nothing.
            if(model.AttivitaCorrente.IdPrenotazioniRisorse != null)
                model.ScegliComponenteAttivita();
        }

        private void btnImpostaDescrizione_Click(object sender, RoutedEventArgs e)
        {
            model.ScegliNotaAttivita();
        }
    }
}
