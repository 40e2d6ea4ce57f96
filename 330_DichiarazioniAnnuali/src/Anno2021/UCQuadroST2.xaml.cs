/*
 * Same flow for ST2 rows: a double-click sets the view model's current ST2 row, and the button
 * passes its payment date to CambiaDate tagged ST2.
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
    /// Logica di interazione per UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl {
        /// <summary>
        /// Must be assigned before either handler runs, as both use it unchecked.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus => tofocus;

        public UCQuadroST2(DichiarazioniAnnualiVVM model) {
        }

        public UCQuadroST2() {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
            Controlli.ListView lista = sender as Controlli.ListView;
            model.RigoST2Corrente = lista.SelectedItem as Quadrost2;
            // The shared ModificaST flag, not an ST2-specific one, marks edit mode here.
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e) {
            // A missing row or payment date makes the click a no-op.
            if (model.RigoST2Corrente == null || model.RigoST2Corrente.DataVersamento == null)
                return;
            model.CambiaDate(model.RigoST2Corrente.DataVersamento.Value, "ST2");
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }
    }
}
