/*
 * Code-behind for the order-creation control. It binds the shared view-model as DataContext and
 * forwards UI events to it: selecting or deselecting all articles, checking the site when focus
 * leaves it, reloading orders, and opening an article on double-click. AttivaOrdini switches the
 * orders section on or off. When the control loads, and whenever the checkbox is unchecked, it is
 * called with false, which also resets the commitment and delivery-date filters.
 */
using CreazioneOrdini.Model;
using CreazioneOrdini.VVModel;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;

namespace CreazioneOrdini
{
    public partial class UCCreazioneOrdini : System.Windows.Controls.UserControl
    {
        // =============================================== 
		private CreazioneOrdiniVVM model = null;

        // ===============================================
		public UCCreazioneOrdini(CreazioneOrdiniVVM model)
		{
			InitializeComponent();
            this.model = model;

            // Bindings in the XAML resolve against this model.
            DataContext = model;
        }

		// ===============================================
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            // The control starts with orders disabled, so the commitment and delivery-date filters
            // begin empty.
            AttivaOrdini(false);
            cmbDeposito.Focus();
        }

		// ===============================================
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
            // Closes the page registered under the name "CreazioneOrdini" through InfoGlobali.
            InfoGlobali.ChiudiPagina("CreazioneOrdini");
        }


		// ===============================================
		private void SelezionaTutto(object sender, RoutedEventArgs e)
		{
            model.SelezionaArticoli(true);
        }

		// ===============================================
		private void DeselezionaTutto(object sender, RoutedEventArgs e)
		{
            model.SelezionaArticoli(false);
        }

		// ===============================================
		private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
		{
            // Holding Shift alone lets focus leave the site combo without running the check.
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            // When ctrCantiere returns false, marking the event handled cancels the focus change.
            // This keeps the user in the site combo until the check passes.
            if (!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T"))
                e.Handled = true;
        }

        // ===============================================
        private void cbxOrdini_Checked(object sender, RoutedEventArgs e)
        {
            AttivaOrdini(true);
        }

        // ===============================================
        private void cbxOrdini_Unchecked(object sender, RoutedEventArgs e)
        {
            AttivaOrdini(false);
        }

        // ===============================================
        internal void AttivaOrdini(bool swOrdini)
        {
            // Unchecking clears the commitment filter and bridator list, so a hidden filter never
            // restricts the next load.
            model.swAbilitaOrdini = swOrdini;

            // Enabling leaves the current filter values untouched; only disabling resets them.
            if (swOrdini)
                return;

            model.IdDocumentoImpegno = null;
            model.IdImpegno = null;
            // A new empty collection is assigned instead of clearing the existing one.
            model.ListaImpegni = new ObservableCollection<ListaImpegni>();
            model.DataConsegnaDal = null;
            model.DataConsegnaAl = null;


        }


        // ===============================================
        private void cmbTipoOrdine_LostFocus(object sender, RoutedEventArgs e)
        {
            // Orders are reloaded each time the order-type combo loses focus, even if its value
            // did not change.
            model.CaricaOrdini();
        }


        // ===============================================
        private void cbxTipoFornitore_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Only supplier type "S" enables the supplier combo. Any other type disables it and
            // sets IdFornitore to null, so no earlier supplier is carried over.
            if (model.TipoFornitore == "S") 
                cboClifor.IsEnabled = true;
            else
            {
                cboClifor.IsEnabled = false;
                model.IdFornitore = null;
            }
        }



        // ===============================================
        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With no selected item the double-click does nothing. The "as" cast passes null if
            // the item is not a ListaArticoli.
            if (lstArticoli.SelectedItem == null) return;

            model.VisualizzaArticolo(lstArticoli.SelectedItem as ListaArticoli);
        }

    }

}
