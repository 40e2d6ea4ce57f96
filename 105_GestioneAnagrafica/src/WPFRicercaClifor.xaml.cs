/*
 * Modal search dialog for choosing one ClientiFornitori record. It creates its own view model as
 * the data context and loads the list when the window finishes loading. The user can filter the
 * list, re-sort it, jump to a match and pick a row. ShowDialog first copies Ragsoc into the jump
 * text, then waits for the window to close. It returns whatever SelezionaCliente stored, or null
 * if the window was closed without a pick.
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using System.Windows;
using System.Windows.Input;

namespace GestioneAnagrafica {
    public partial class WPFRicercaClifor : Window {
        /// <summary>
        /// Each dialog owns bridator own view model, so lists and filters are never shared with other
        /// windows.
        /// </summary>
        private GestioneAnagraficaVVM model;
        /// <summary>
        /// Optional starting jump text. It is read only at the start of ShowDialog and only when
        /// non-empty, so it must be set before ShowDialog is called.
        /// </summary>
        public string Ragsoc { get; set; }
        /// <summary>
        /// Stays null unless a row is picked, which is how ShowDialog tells the caller that nothing
        /// was chosen.
        /// </summary>
        private ClientiFornitori cliforselezionato = null;
        public WPFRicercaClifor() {
            InitializeComponent();
            model = new GestioneAnagraficaVVM();
            this.DataContext = model;
        }
        /// <summary>
        /// Hides Window.ShowDialog with a different return type; base.ShowDialog blocks until
        /// Close, and only then is the field read.
        /// </summary>
        public ClientiFornitori ShowDialog() {
            if (!string.IsNullOrEmpty(Ragsoc))
                model.StringaVaiA = Ragsoc;
            base.ShowDialog();
            return cliforselezionato;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            Close();
        }
        private void btnVaiA_Click(object sender, RoutedEventArgs e) {
            if (string.IsNullOrEmpty(model.StringaVaiA)) return;
            // The cast expects the view model to have bound an ObservableCollection of
            // ClientiFornitori. IndexOf then finds the record returned by GetCliente in that
            // collection.
            var elenco = (System.Collections.ObjectModel.ObservableCollection<ClientiFornitori>)listView1.ItemsSource;
            var cliforinelenco = model.GetCliente();
            if (cliforinelenco == null) return;
            var i = elenco.IndexOf(cliforinelenco);
            // Scrolls the row into view before selecting it, so the selected row is visible to the
            // user.
            listView1.ScrollIntoView(listView1.Items[i]);
            listView1.SelectedItem = cliforinelenco;
        }
        private void btnFiltra_Click(object sender, RoutedEventArgs e) {
            model.FiltraClienti();
            // Returns early when the filter leaves no rows, because Items[0] would fail on an
            // empty list.
            if (listView1.Items.Count == 0) return;
            listView1.ScrollIntoView(listView1.Items[0]);
        }
        private void btnSeleziona_Click(object sender, RoutedEventArgs e) {
            SelezionaCliente();
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
            SelezionaCliente();
        }
        private void SelezionaCliente() {
            if (listView1.SelectedItem == null) return;
            // The as cast gives null for any other item type, and ShowDialog would then report
            // that nothing was chosen.
            cliforselezionato = listView1.SelectedItem as ClientiFornitori;
            Close();
        }
        private void Window_Loaded(object sender, RoutedEventArgs e) {
            model.Getclienti();
        }
        private void cmbTiporicerca_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e) {
            // Each change of the search-type combo reorders the list already loaded, through
            // OrdinaClienti.
            model.OrdinaClienti();
        }
    }
}
