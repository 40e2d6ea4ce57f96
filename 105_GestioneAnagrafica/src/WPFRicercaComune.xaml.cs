/*
 * Modal dialog for picking a Comuni entry by region, province or text; it returns only the entry's
 * CodiceCatastale string. Choosing a region sets the view model's region filter and refilters the
 * list. It also narrows the province combo to that region and selects the combo's first entry. The
 * filter button uses the province filter when the text is empty and the text filter otherwise.
 * ShowDialog blocks until the window closes and returns null unless a row was picked.
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace GestioneAnagrafica {
    public partial class WPFRicercaComune : Window {
        /// <summary>
        /// Each dialog owns bridator own view model, so region and province filters start fresh every
        /// time.
        /// </summary>
        private GestioneAnagraficaVVM model;
        /// <summary>
        /// Holds only the code string of the picked row; null means the dialog was closed without a
        /// choice.
        /// </summary>
        private string comuneselezionato = null;
        public WPFRicercaComune() {
            InitializeComponent();
            model = new GestioneAnagraficaVVM();
            this.DataContext = model;
        }
        public string ShowDialog() {
            base.ShowDialog();
            return comuneselezionato;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            Close();
        }
        private void FiltraPerRegione(object sender, System.Windows.Controls.SelectionChangedEventArgs e) {
            // The region must be stored in the view model before FiltraPerRegione runs, because
            // that method filters on it.
            model.RegioneFiltro = (Regioni)cmbRegioni.SelectedItem;
            model.FiltraPerRegione();
            listView1.ScrollIntoView(listView1.Items[0]);
            // A region Id of 0 offers every province. Any other Id keeps that region's provinces
            // plus the Id 0 entry, which stays in every narrowed list.
            if (model.RegioneFiltro.Id == 0) cmbProvince.ItemsSource = model.ListaProvince;
            else cmbProvince.ItemsSource = model.ListaProvince.Where(x => x.IdRegione == model.RegioneFiltro.Id || x.Id == 0);
            // Resets the province combo to its first entry so a province from the previous region
            // does not stay selected.
            cmbProvince.SelectedIndex = 0;
        }
        private void FiltraPerProvincia(object sender, System.Windows.Controls.SelectionChangedEventArgs e) {
            // Reads the combo selection into the view model before filtering, just as the region
            // handler does.
            model.ProvinciaFiltro = (Province)cmbProvince.SelectedItem;
            model.FiltraPerProvincia();
            listView1.ScrollIntoView(listView1.Items[0]);
        }
        private void btnVaiA_Click(object sender, RoutedEventArgs e) {
            if (string.IsNullOrEmpty(model.StringaVaiA)) return;
            var elenco = (System.Collections.ObjectModel.ObservableCollection<Comuni>)listView1.ItemsSource;
            Comuni comuneInElenco = model.GetComune();
            if (comuneInElenco == null) return;
            var i = elenco.IndexOf(comuneInElenco);
            listView1.ScrollIntoView(listView1.Items[i]);
            listView1.SelectedItem = comuneInElenco;
        }
        private void btnFiltra_Click(object sender, RoutedEventArgs e) {
            // Example: empty text calls FiltraPerProvincia and rebuilds the province-filtered
            // list, while text such as "ro" calls FiltraComuni.
            if (string.IsNullOrEmpty(model.StringaVaiA)) model.FiltraPerProvincia();
            else model.FiltraComuni();
            if (listView1.Items.Count != 0)
                listView1.ScrollIntoView(listView1.Items[0]);
        }
        private void btnSeleziona_Click(object sender, RoutedEventArgs e) {
            SelezionaComune();
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
            SelezionaComune();
        }
        private void SelezionaComune() {
            if (listView1.SelectedItem == null) return;
            Comuni a = listView1.SelectedItem as Comuni;
            // Only CodiceCatastale is kept; the Comuni object itself is not returned to the
            // caller.
            comuneselezionato = a.CodiceCatastale;
            Close();
        }
    }
}
