/*
 * Dialog that appends the note picked in cmbNota to the description of the model's current
 * activity. The text changes only on OK with an Annotazioni selected; Annulla just closes, and
 * neither button sets DialogResult.
 */
using Controlli;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFPrenotazioniNoteAttivita.xaml
    /// </summary>
    public partial class WPFPrenotazioniNoteAttivita : Window
    {
        private PrenotazioniVVM model;

        /// <summary>
        /// Costruttore
        /// </summary>
        /// <param name="model"></param>
        public WPFPrenotazioniNoteAttivita(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        /// <summary>
        /// Pulsante OK
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (cmbNota.SelectedItem != null)
            {
                Annotazioni nota = cmbNota.SelectedItem as Annotazioni;
                if (nota != null)
                {
                    Prenotazioniattivita attivita = model.AttivitaCorrente;
                    // A space is added only when the current description is not empty: "Pulizia"
                    // plus "urgente" gives "Pulizia urgente", while a null description gives just
                    // "urgente".
                    attivita.Descrizione = attivita.Descrizione + (!string.IsNullOrEmpty(model.AttivitaCorrente.Descrizione) ? " " : "") + nota.Descrizione;
                }
            }
            Close();
        }

        /// <summary>
        /// Pulsante Annulla
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
