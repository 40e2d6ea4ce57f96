/*
 * Dialog for settling a counterparty's open Scadenze on the shared PrimanotaVVM. A double-click
 * loads an installment into IncPagCorrente and fills in a default amount. Leaving the amount box
 * derives the Abbuono and then either recomputes totals or moves focus to the Abbuono box, which
 * caps the value. When the causale's GestionePartite is "I", the Abbuono steps are skipped and the
 * full installment amount is used.
 */
using System.Windows;
using System.Windows.Input;
using Libreria.PartiteAperte;
using Libreria.Dialogs;

namespace Primanota
{
    /// <summary>
    /// Interaction logic for WPFPrimanotaIncassiPagamenti.xaml
    /// </summary>
    public partial class WPFPrimanotaIncassiPagamenti : Window
    {
        private Primanota.VVModel.PrimanotaVVM model = null;
        public WPFPrimanotaIncassiPagamenti()
        {
        }

        public WPFPrimanotaIncassiPagamenti(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            if (model.PNCorrente.TipoContropartita == "C")
                lblClifor.Content = "Cliente";
            else
                lblClifor.Content = "Fornitore";
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void lstScadenze_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstScadenze.SelectedItem == null)
                return;
            model.IncPagCorrente = lstScadenze.SelectedItem as Scadenze;
            model.swScadenza = true;
            // An empty amount defaults to the residual; for "I" it is then replaced by
            // ImportoScadenza regardless.
            if (model.IncPagCorrente.Importo == 0)
                model.IncPagCorrente.Importo = model.IncPagCorrente.Residuo;
            if (model.CausaleCorrente.GestionePartite == "I")
                model.IncPagCorrente.Importo = model.IncPagCorrente.ImportoScadenza;
            txtImporto.Focus();
        }

        private void txtImporto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The Abbuono is derived only while still zero: a residual of 100 and an amount of 80
            // give an Abbuono of 20. Both focus handlers need IncPagCorrente to have been set by a
            // double-click first.
            if (model.IncPagCorrente.Abbuono == 0 &&  model.CausaleCorrente.GestionePartite != "I")
                model.IncPagCorrente.Abbuono = model.IncPagCorrente.Residuo - model.IncPagCorrente.Importo;
            if (model.IncPagCorrente.Importo == model.IncPagCorrente.Residuo || model.CausaleCorrente.GestionePartite == "I")
                model.CalcoloTotaliScadenze();
            else
                txtAbbuono.Focus();
        }

        private void txtAbbuono_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Amount plus Abbuono may not exceed the residual. With a residual of 100, an amount
            // of 80 and an Abbuono of 30, the Abbuono is cut to 20, and Handled = true cancels the
            // focus change so the user stays in the box.
            if (model.IncPagCorrente.Importo + model.IncPagCorrente.Abbuono > model.IncPagCorrente.Residuo &&
                model.CausaleCorrente.GestionePartite != "I")
            {
                model.IncPagCorrente.Abbuono = model.IncPagCorrente.Residuo - model.IncPagCorrente.Importo;
                e.Handled = true;
            }
            else
                model.CalcoloTotaliScadenze();
        }

        private void btnSaldoTotale_Click(object sender, RoutedEventArgs e)
        {
            model.SaldoTotaleIncPag();
        }
    }
}
