/*
 * Package subform bound to the shared ServiziVVM, which keeps the selected package in
 * PacchettoCorrente. Buttons add, save, delete and exit, and open the detail view, and
 * double-clicking a list item loads that package for editing. Save, delete and detail do nothing
 * while no package is current. After adding or opening a package, focus moves to the description
 * field so it can be typed at once.
 */
using System.Windows.Controls;
using Servizi.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Input;

namespace Servizi
{
    /// <summary>
    /// Interaction logic for UCServiziPacchetti.xaml
    /// </summary>
    public partial class UCServiziPacchetti : UserControl
    {
        private ServiziVVM model = null;
        public UCServiziPacchetti()
        {
            InitializeComponent();
        }

        public UCServiziPacchetti(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiPacchetto();
            // Focus moves to the description field so the new package can be named right away.
            txtDescrizione.Focus();
        }

        /// <summary>
        /// Saves the package and then reloads bridator detail, so the view shows what was stored.
        /// </summary>
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // With no current package there is nothing to save, so the click is ignored.
            if (model.PacchettoCorrente == null) return;
            model.AggiornaPacchetto();
            model.DettaglioPacchetto();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // The same null guard keeps CancellaPacchetto from being called with no selection.
            if (model.PacchettoCorrente == null) return;
            model.CancellaPacchetto();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Esci is the same view-model call the notes subform uses to leave.
            model.Esci();
        }

        private void lstPacchetti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstPacchetti.SelectedItem == null) return;
            // The as cast yields null if the selected item is not a Pacchetti; the selection
            // becomes the current package before ModificaPacchetto runs.
            model.PacchettoCorrente = lstPacchetti.SelectedItem as Servizi.Model.Pacchetti;
            model.ModificaPacchetto();
            txtDescrizione.Focus();
        }

        /// <summary>
        /// Saves the current package before opening bridator detail, so pending edits are kept.
        /// </summary>
        private void btnDettaglio_Click(object sender, RoutedEventArgs e)
        {
            if (model.PacchettoCorrente == null) return;
            // The package is saved first, so the detail view opens on the stored data.
            model.AggiornaPacchetto();
            model.DettaglioPacchetto();
        }
    }
}
