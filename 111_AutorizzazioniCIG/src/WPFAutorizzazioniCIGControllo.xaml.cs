/*
 * Dialog bound to the shared view model that reports OK or Annulla through DialogResult; focus
 * starts on the start-date box.
 */
using System.Windows;
using AutorizzazioniCIG.VVModel;

namespace AutorizzazioniCIG
{
    public partial class WPFAutorizzazioniCIGControllo : Window
    {
        AutorizzazioniCIGVVM model;

        public WPFAutorizzazioniCIGControllo(AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // Assigning DialogResult is valid only for a window opened with ShowDialog, and it
            // makes ShowDialog return this value.
            DialogResult = true;
            Close();
        }
        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtDataInizio.Focus();
        }
    }
}
