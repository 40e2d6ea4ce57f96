/*
 * Search screen for printer roles, bound to the shared StampantiVVM. Buttons forward update,
 * delete, search and exit to the model, and a double-click sends the chosen role to ModificaRuolo.
 * The type combo switches between the receipt grid and the normal grid, and asks for a password
 * for the receipt type.
 */
using GestioneAnagrafica;
using Libreria;
using Stampanti.Model;
using Stampanti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Stampanti
{
    /// <summary>
    /// Interaction logic for UCStampantiRicerca.xaml
    /// </summary>
    public partial class UCStampantiRicerca : UserControl
    {
        private StampantiVVM model = null;
        public UCStampantiRicerca()
        {
        }
        public UCStampantiRicerca(StampantiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbRuolo.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaRuolo();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaRuolo();
        }

        private void ComboTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The type is read from model.RuoloFiltri.Tipo, not from the event arguments; with no
            // filter object the grid visibility is left as it was.
            if (model.RuoloFiltri == null) return;
            if (model.RuoloFiltri.Tipo == "SCONTRINO")
            {
                // Both grids share row 2; only one is visible, and Hidden keeps bridator space.
                this.GrigliaScontrino.Visibility = Visibility.Visible;
                this.GrigliaNormale.Visibility = Visibility.Hidden;
                // Outside debug mode the receipt type requires a password: a DialogResult that is
                // not true (false or null) leaves through EsciPageGestione. For example, with Tipo
                // "SCONTRINO" and the dialog cancelled, the page exits.
                if (!InfoGlobali.ModalitaDebug)
                {
                    WPFInputPassword finestraPsw = new WPFInputPassword("", "");
                    finestraPsw.ShowDialog();
                    if (finestraPsw.DialogResult == null || finestraPsw.DialogResult == false) model.EsciPageGestione();
                }
            }
            else
            {
                // Any other Tipo, null included, shows the normal grid.
                this.GrigliaScontrino.Visibility = Visibility.Hidden;
                this.GrigliaNormale.Visibility = Visibility.Visible;
            }
        }

        private void btnCerca_Click(object sender, RoutedEventArgs e)
        {
            model.CercaStampantiRuoli();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The as cast yields null for an empty selection or an item of another type, and that
            // null is passed to ModificaRuolo.
            Stampantiruoli s = listView1.SelectedItem as Stampantiruoli;
            model.ModificaRuolo(s);
        }
    }
}
