/*
 * Edits ST rows: double-clicking the list makes its item the view model's current row, and the
 * button sends that row's payment date to CambiaDate tagged ST.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2021 {
    /// <summary>
    /// Logica di interazione per UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl {
        /// <summary>
        /// Must be assigned before any handler fires, since both handlers dereference it without a
        /// null check.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus => tofocus;

        public UCQuadroST(DichiarazioniAnnualiVVM model) {
        }

        public UCQuadroST() {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
            Controlli.ListView lista = sender as Controlli.ListView;
            // A non-Quadrost selection leaves the current row null while edit mode still turns on.
            model.RigoSTCorrente = lista.SelectedItem as Quadrost;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e) {
            // With no row or no payment date the click does nothing.
            if (model.RigoSTCorrente == null || model.RigoSTCorrente.DataVersamento == null)
                return;
            model.CambiaDate(model.RigoSTCorrente.DataVersamento.Value, "ST");
            // The current row is cleared only after CambiaDate has run, because that call reads
            // bridator date.
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
