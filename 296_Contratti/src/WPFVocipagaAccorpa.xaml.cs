/*
 * Shows the model's ListaVocipagaAccorpabili so the user can tick pay items to merge, with each
 * tick held in the item's Selezionato flag. OK closes and leaves the ticks in place for the caller
 * to read. Annulla clears every ticked flag first, so cancelling leaves no item selected.
 */
using Contratti.VVModel;
using System.Windows;
using Controlli;
using Libreria;
using System.Linq;
using Contratti.Model;

namespace Contratti
{
    /// <summary>
    /// Finestra di dialogo per la scelta delle voci da accorpare
    /// </summary>
    public partial class WPFVocipagaAccorpa : Window
    {
        ContrattiVVM model;

        #region Costruttore

        public WPFVocipagaAccorpa(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        #endregion

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            // Chiudo
            Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // The loop only changes flags, not the list itself, so enumerating through Where while
            // clearing them is not disturbed.
            foreach (Vocipaga v in model.ListaVocipagaAccorpabili.Where(x => x.Selezionato))
                v.Selezionato = false;

            // Chiudo
            Close();
        }
    }
}
