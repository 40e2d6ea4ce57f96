/*
 * Code-behind for a view that lists one article's stock movements tied to orders and commitments,
 * all bound to a shared MovimentiMagazzinoVVM. The constructor binds the control to the view
 * model, registers it on the model and hands the nested article search control its own context.
 * Each button, combo box and list event just forwards to a view-model method. The only logic kept
 * here is choosing which edit method to call and refusing to let focus leave the site combo when
 * the model rejects the filter values.
 */
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MovimentiMagazzino
{
    /// <summary>Interaction logic for UCMovimentiMagazzinoArticoloOrdiniImpegni.xaml</summary>
    public partial class UCMovimentiMagazzinoArticoloOrdiniImpegni : UserControl
    {
        private MovimentiMagazzinoVVM model = null;
        public UCMovimentiMagazzinoArticoloOrdiniImpegni()
        {
        }
        /// <summary>
        /// Registering through UCMAOI lets the view model reach this control's elements, so this
        /// constructor is the one that wires the screen to the model.
        /// </summary>
        public UCMovimentiMagazzinoArticoloOrdiniImpegni(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.UCMAOI = this;
            // The article search control gets the view model's Cra as bridator own context, then is
            // told to refresh against it.
            Cra.DataContext = this.model.Cra;
            Cra.AggiornaDataContext();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e) { model.EsciPageArticoloOrdiniImpegni(); }
        private void UserControl_Loaded(object sender, RoutedEventArgs e) { txtDallaData.Focus(); }
        private void lstMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Without this check, the cast would fail on a double-click over empty list space.
            if (lstMovimenti.SelectedItem == null) return;
            model.ModificaMovimento(((Movimentiarticolo)lstMovimenti.SelectedItem).Id);
        }
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e) { model.FiltroTipoRichiestaArticoloOI(); }
        private void btnVisualizza_Click(object sender, RoutedEventArgs e) { model.LeggiMovimentiArticoloOI(); }
        private void lstMovimenti_KeyDown(object sender, KeyEventArgs e)
        {
            // Enter passes the selected item itself to Modifica, unlike double-click, which passes
            // bridator Id to ModificaMovimento.
            if (e.Key == Key.Enter)
            {
                if (lstMovimenti.SelectedItem == null) return;
                model.Modifica(lstMovimenti.SelectedItem);
            }
        }
        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // With Shift held, focus leaves the combo without any check.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            // The model validates the current commessa and site filter ids; a false result marks
            // the event handled, so focus stays in the combo until the values pass.
            if (!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T"))
                e.Handled = true;
        }
    }
}
