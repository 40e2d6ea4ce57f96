/*
 * Wires a reservation screen's manual-assignment form to the shared PrenotazioniVVM. The view
 * model is also the DataContext, and button, double-click and focus events call its assignment
 * methods. The view model decides whether the camera field may lose focus and whether the page is
 * closed on unload.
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
    /// Interaction logic for UCPrenotazioniAssegnazioneManuale.xaml
    /// </summary>
    public partial class UCPrenotazioniAssegnazioneManuale : UserControl
    {
        /// <summary>
        /// The shared view model; it holds the assignment state and does all the work, while this
        /// control only forwards events to it.
        /// </summary>
        private PrenotazioniVVM model;

        public UCPrenotazioniAssegnazioneManuale(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }


        /// <summary>
        /// A double-click on a row opens that resource assignment for editing. An empty click, with
        /// nothing selected, does nothing.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                model.ModificaAssegnazioneManuale(listView1.SelectedItem as Prenotazionirisorse);
            }
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiAssegnazioneManuale();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaAssegnazioneManuale();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaAssegnazioneManuale();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageAssegnazioneManuale();
        }

        /// <summary>
        /// Setting Handled on the preview event cancels the focus change. If
        /// ControlloCameraAssegnata returns false, the cursor stays in the camera box until the
        /// value passes the check.
        /// </summary>
        private void txtCamera_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!model.ControlloCameraAssegnata())
                e.Handled = true;

        }

        /// <summary>
        /// Leaving the combo box runs the same update as the Aggiorna button, so a changed choice
        /// is saved without a click.
        /// </summary>
        private void comboBox1_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.AggiornaAssegnazioneManuale();
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
            // ChiudiPageAssegnazioneManuale runs only while swUCPrenotazioniAssegnazioneManuale is
            // true. If the flag is false, unloading leaves the view model's state unchanged.
            if (model.swUCPrenotazioniAssegnazioneManuale)
                model.ChiudiPageAssegnazioneManuale();

        }
    }
}
