/*
 * Modal dialog listing the Sedi for a single codiceazienda. The constructor receives the code and
 * loads the list immediately instead of waiting for the window to load. Filtering, jumping to a
 * match and picking work as in the other search dialogs. ShowDialog returns the picked Sedi or
 * null.
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using System.Windows;
using System.Windows.Input;

namespace GestioneAnagrafica {
    public partial class WPFRicercaSede : Window {
        /// <summary>
        /// Records the code the list was loaded for. Nothing shown here reloads the list if this
        /// field is changed afterwards.
        /// </summary>
        public short codiceazienda;
        private GestioneAnagraficaVVM model;
        private Sedi sedeselezionata = null;
        /// <summary>
        /// Builds no components and no view model; only the overload that takes codiceazienda sets
        /// them up.
        /// </summary>
        public WPFRicercaSede() {
        }
        public WPFRicercaSede(short codiceazienda) {
            InitializeComponent();
            model = new GestioneAnagraficaVVM();
            this.DataContext = model;
            this.codiceazienda = codiceazienda;
            // Runs after DataContext is assigned, so the bound list shows the loaded Sedi as soon
            // as the dialog opens.
            model.GetSedi(codiceazienda);
        }
        public Sedi ShowDialog() {
            base.ShowDialog();
            return sedeselezionata;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            Close();
        }
        private void btnVaiA_Click(object sender, RoutedEventArgs e) {
            if (string.IsNullOrEmpty(model.StringaVaiA)) return;
            var elenco = (System.Collections.ObjectModel.ObservableCollection<Sedi>)listView1.ItemsSource;
            var sedeinelenco = model.GetSede();
            if (sedeinelenco == null) return;
            var i = elenco.IndexOf(sedeinelenco);
            listView1.ScrollIntoView(listView1.Items[i]);
            listView1.SelectedItem = sedeinelenco;
        }
        private void btnFiltra_Click(object sender, RoutedEventArgs e) {
            model.FiltraSedi();
            // Stops before Items[0] when the filter leaves no rows.
            if (listView1.Items.Count == 0) return;
            listView1.ScrollIntoView(listView1.Items[0]);
        }
        private void btnSeleziona_Click(object sender, RoutedEventArgs e) {
            SelezionaSede();
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
            SelezionaSede();
        }
        private void SelezionaSede() {
            if (listView1.SelectedItem == null) return;
            sedeselezionata = listView1.SelectedItem as Sedi;
            Close();
        }
    }
}
