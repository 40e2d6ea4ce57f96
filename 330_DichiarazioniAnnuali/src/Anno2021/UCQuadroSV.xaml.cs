/*
 * Handles SV rows like the ST panels: double-click picks the current row on the view model, and
 * the button hands its payment date to CambiaDate tagged SV.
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
    /// Logica di interazione per UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl {
        /// <summary>
        /// Needs assigning before events fire; the handlers read it without a null check.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus => tofocus;

        public UCQuadroSV(DichiarazioniAnnualiVVM model) {
        }
        public UCQuadroSV() {
            InitializeComponent();
        }
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
            Controlli.ListView lista = sender as Controlli.ListView;
            model.RigoSVCorrente = lista.SelectedItem as Quadrosv;
            // Edit mode for SV also uses the ModificaST flag.
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e) {
            // Clicking without a selected row or payment date does nothing.
            if (model.RigoSVCorrente == null || model.RigoSVCorrente.DataVersamento == null)
                return;
            model.CambiaDate(model.RigoSVCorrente.DataVersamento.Value, "SV");
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }
    }
}
