/*
 * Window where the user picks a Scadenze entry in lstScadenze and fills in its Importo and
 * Abbuono. A double-click makes the entry model.IncPagCorrente. Focus-loss handlers on the two
 * text boxes fill defaults from Residuo, keep Importo plus Abbuono within Residuo and call
 * CalcoloTotaliScadenze. All state lives on the shared model.
 */
using System.Windows;
using System.Windows.Input;
using GestioneSospesi.VVModel;
using Libreria;
using Libreria.PartiteAperte;

namespace GestioneSospesi
{
    public partial class WPFGestioneSospesiIncassiPagamenti : Window
    {
        private GestioneSospesiVVM model = null;

        public WPFGestioneSospesiIncassiPagamenti()
        {
        }

        public WPFGestioneSospesiIncassiPagamenti(GestioneSospesiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Hides Window.ShowDialog and drops bridator result, so callers cannot read DialogResult from
        /// this call.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            base.Close();
        }

        private void lstScadenze_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if(lstScadenze.SelectedItem == null) return;
            model.IncPagCorrente = lstScadenze.SelectedItem as Scadenze;
            model.swScadenza = true;
            // An amount left at zero defaults to the full residual: Residuo 150 and Importo 0 give
            // Importo 150.
            if (model.IncPagCorrente.Importo == decimal.Zero) model.IncPagCorrente.Importo = model.IncPagCorrente.Residuo;
            txtImporto.Focus();
        }

        private void txtImporto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Abbuono defaults to what Importo leaves uncovered: Residuo 150 and Importo 100 give
            // Abbuono 50. When Importo equals Residuo, totals are recomputed at once; otherwise
            // focus moves to the Abbuono box.
            if (model.IncPagCorrente.Abbuono == decimal.Zero) model.IncPagCorrente.Abbuono = model.IncPagCorrente.Residuo - model.IncPagCorrente.Importo;
            if (model.IncPagCorrente.Importo == model.IncPagCorrente.Residuo) model.CalcoloTotaliScadenze();
            else txtAbbuono.Focus();
        }

        private void txtAbbuono_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // If the sum exceeds Residuo, Abbuono is cut back; for example Importo 100 and Abbuono
            // 70 against 150 become Abbuono 50, and e.Handled keeps focus in the box. Otherwise
            // totals are recomputed.
            if(model.IncPagCorrente.Importo + model.IncPagCorrente.Abbuono > model.IncPagCorrente.Residuo)
            {
                model.IncPagCorrente.Abbuono = model.IncPagCorrente.Residuo - model.IncPagCorrente.Importo;
                e.Handled = true;
            }
            else model.CalcoloTotaliScadenze();
        }

        private void btnSaldoTotale_Click(object sender, RoutedEventArgs e)
        {
            model.SaldoTotaleIncPag();
        }
    }
}
