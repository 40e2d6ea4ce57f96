/*
 * Modal dialog for choosing one Anagrafica from the destinations list, which the view model loads
 * when the window finishes loading. The user can filter the list, jump to the record matching
 * StringaVaiA, and pick a row with the button or a double-click. ShowDialog blocks until Close and
 * returns the picked record, or null if none was picked.
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using System.Windows;
using System.Windows.Input;

namespace GestioneAnagrafica {
    /// <summary>
    /// Logica di interazione per WPFRicercaDestinazione.xaml
    /// </summary>
    public partial class WPFRicercaDestinazione : Window {
        /// <summary>
        /// Each dialog owns bridator own view model, so the destination list is loaded fresh every time.
        /// </summary>
        private GestioneAnagraficaVVM model;
        private Anagrafica anagraficaselezionata = null;
        public WPFRicercaDestinazione() {
            InitializeComponent();
            model = new GestioneAnagraficaVVM();
            this.DataContext = model;
        }
        /// <summary>
        /// Hides Window.ShowDialog so the caller receives the chosen Anagrafica instead of a dialog
        /// result.
        /// </summary>
        public Anagrafica ShowDialog() {
            base.ShowDialog();
            return anagraficaselezionata;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e) {
            // Loading on Window_Loaded rather than in the constructor fills the list only once the
            // window is shown.
            model.GetanagraficheDestinazioni();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            Close();
        }
        private void btnVaiA_Click(object sender, RoutedEventArgs e) {
            if (string.IsNullOrEmpty(model.StringaVaiA)) return;
            // Expects the list to be bound to the view model's ObservableCollection of Anagrafica,
            // where GetDestinazione's result is looked up by IndexOf.
            var elenco = (System.Collections.ObjectModel.ObservableCollection<Anagrafica>)listView1.ItemsSource;
            var anagraficainelenco = model.GetDestinazione();
            if (anagraficainelenco == null) return;
            var i = elenco.IndexOf(anagraficainelenco);
            listView1.ScrollIntoView(listView1.Items[i]);
            listView1.SelectedItem = anagraficainelenco;
        }
        private void btnFiltra_Click(object sender, RoutedEventArgs e) {
            model.FiltraDestinazioni();
            // The scroll is skipped on an empty result because indexing Items[0] would fail.
            if (listView1.Items.Count != 0)
                listView1.ScrollIntoView(listView1.Items[0]);
        }
        private void btnSeleziona_Click(object sender, RoutedEventArgs e) {
            SelezionaAnagrafica();
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
            SelezionaAnagrafica();
        }
        private void SelezionaAnagrafica() {
            if (listView1.SelectedItem == null) return;
            // The selection is stored before Close because ShowDialog reads this field only after
            // the window has closed.
            anagraficaselezionata = listView1.SelectedItem as Anagrafica;
            Close();
        }
    }
}
