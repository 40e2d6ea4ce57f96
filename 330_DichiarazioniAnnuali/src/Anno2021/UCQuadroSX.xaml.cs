/*
 * Edits SX detail rows: changing the list selection makes the item the view model's current row,
 * and a routed event triggers recomputing SX totals on the model.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace DichiarazioniAnnuali.Anno2021 {
    /// <summary>
    /// Logica di interazione per UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl {
        /// <summary>
        /// Must be set before events arrive.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus => tofocus;

        public UCQuadroSX(DichiarazioniAnnualiVVM model) {
        }

        public UCQuadroSX() {
            InitializeComponent();
        }

        private void ricalcolatotali(object sender, RoutedEventArgs e) {
            model.RicalcolaTotaliSX();
        }

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e) {
            Controlli.ListView lista = sender as Controlli.ListView;
            // Clearing the selection sets the current row to null while ModificaST still becomes
            // true.
            model.RigoSXCorrente = lista.SelectedItem as Dettagliosx;
            model.ModificaST = true;
        }
    }
}
