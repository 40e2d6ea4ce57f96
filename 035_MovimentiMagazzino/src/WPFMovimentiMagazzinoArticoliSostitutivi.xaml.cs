/*
 * Dialog for picking an article or a substitute for it. btnVisualizza fills the substitute list
 * through model.LeggiSostitutivi. Double-clicking a row in either list stores the choice and
 * closes the window. ShowDialog then returns the choice, or null if the window was closed through
 * Esci.
 */
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for WPFMovimentiMagazzinoArticoliSostitutivi.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliSostitutivi : Window
    {
        /// <summary>
        /// Result of the dialog; stays null unless a row in one of the two lists is double-clicked.
        /// </summary>
        ArticoliSostitutivi articoloselezionato = null;
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoArticoliSostitutivi()
        {
        }

        public WPFMovimentiMagazzinoArticoliSostitutivi(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        public new ArticoliSostitutivi ShowDialog()
        {
            base.ShowDialog();
            return articoloselezionato;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
           
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiSostitutivi();
        }

        private void lstGiacenzeArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstGiacenzeArticoli.SelectedItem == null) return;
            // The as cast yields null if the item is not an ArticoliSostitutivi, and the window
            // still closes.
            articoloselezionato = lstGiacenzeArticoli.SelectedItem as ArticoliSostitutivi;
            Close();
        }
        private void lstGiacenzeSostitutivi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstGiacenzeSostitutivi.SelectedItem == null) return;
            // Substitute rows are GiacenzeSostitutivi, so each is wrapped in a new
            // ArticoliSostitutivi holding it in Articolo, giving both lists one return type.
            articoloselezionato = new ArticoliSostitutivi();
            articoloselezionato.Articolo = lstGiacenzeSostitutivi.SelectedItem as GiacenzeSostitutivi;
            Close();
        }
    }
}
