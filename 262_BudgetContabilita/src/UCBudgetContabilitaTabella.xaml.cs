/*
 * Provides the editing view for budgets, their sub-accounts and their yearly values, working on a
 * model shared with the rest of the page. The constructor binds to that model and registers itself
 * on it. When the control loads, it rebuilds the button panel, fills the tree and clears two model
 * flags. Button handlers forward each action to the model, and double-clicks load the selected
 * tree node or list row into the model for editing.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BudgetContabilita
{
    /// <summary>
    /// Interaction logic for UCBudgetContabilitaTabella.xaml
    /// </summary>
    public partial class UCBudgetContabilitaTabella : UserControl
    {
        private BudgetContabilita.VVModel.BudgetContabilitaVVM model = null;

        public UCBudgetContabilitaTabella()
        {
        }
    
        public UCBudgetContabilitaTabella(BudgetContabilita.VVModel.BudgetContabilitaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // This gives the model a handle back to this control through UCBGT. The print control
            // does not register itself this way.
            this.model.UCBGT = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.model.CreaPannello();
            this.model.Pannello.BottoneAttivo = "Tabella";
            // The tree is refilled by the model each time the control loads, and swBudget and
            // swTabControl are reset to false only after the fill.
            this.model.CaricaTreeView(treeTab);
            this.model.swBudget = false;
            this.model.swTabControl = false;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("BudgetContabilita");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            this.model.NuovoBudget();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaBudget();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaBudget();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            this.model.StampaTabella();
        }

        private void treeTab_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (treeTab.SelectedItem != null)
            {
                TreeViewItem ti = treeTab.SelectedItem as TreeViewItem;
                BudgetContabilita.Model.Budgetcontab bgt = ti.Tag as BudgetContabilita.Model.Budgetcontab;

                // Only tree nodes whose Tag holds a Budgetcontab open for editing. Any other node
                // is ignored.
                if (bgt != null)
                {
                    // BudgetCorrente is set to the result of Clone rather than to the node's own
                    // Tag object. It must be assigned before ModificaBudget runs, since that call
                    // works on the current budget.
                    this.model.BudgetCorrente = bgt.Clone() as BudgetContabilita.Model.Budgetcontab;
                    this.model.ModificaBudget();
                }
            }
        }

        private void btnCalcoloBudget_Click(object sender, RoutedEventArgs e)
        {
            this.model.CalcoloBudget();
        }

        /// <summary>
        /// A right mouse press on the calculation button calls AzzeraBudget instead of the
        /// calculation.
        /// </summary>
        private void btnCalcolo_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            this.model.AzzeraBudget();
        }

        private void btnNuovoSottoconto_Click(object sender, RoutedEventArgs e)
        {
            this.model.NuovoSottoconto();
        }

        private void btnAggiornaSottoconto_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaSottoconto();
        }

        private void btnCancellaSottoconto_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaSottoconto();
        }

        private void cmbstruttura_GotFocus(object sender, RoutedEventArgs e)
        {
            txtstruttura.IsEnabled = true;
        }

        private void txtstruttura_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Focusing the combo box enables the structure text box. When that box then takes
            // keyboard focus, it disables itself, loads the sub-account list and moves focus to
            // the sub-account combo box. As a result, the box only passes focus along and is never
            // typed into.
            txtstruttura.IsEnabled = false;
            // The list is queried with the IdPianoConti of model.BudgetSottoconto, so that
            // sub-account must already be set when this focus event fires.
            this.model.ListaSottoconti = LibreriaContabilita.PianoConti.GestorePianoConti.GetSottocontiPco(this.model.BudgetSottoconto.IdPianoConti, null, "S", null);
            cmbsottoconto.ItemsSource = this.model.ListaSottoconti;
            cmbsottoconto.Focus();
        }

        private void lstConti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected row is cast directly, so a double-click with nothing selected passes
            // null to ModificaSottoconto.
            this.model.ModificaSottoconto((BudgetContabilita.Model.Budgetcontabconti)lstConti.SelectedItem);
        }

        private void btnNuovoValori_Click(object sender, RoutedEventArgs e)
        {
            this.model.NuovoValori();
        }

        private void btnAPValori_Click(object sender, RoutedEventArgs e)
        {
            this.model.ValoriAnnoPrecedente();
        }

        private void btnAggiornaValori_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaValori();
        }

        private void btnCancellaValori_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaValori();
        }

        private void lstEsercizi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            this.model.ModificaValori((BudgetContabilita.Model.Budgetcontabvalori)lstEsercizi.SelectedItem);
        }

        private void txtEsercizio_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the year field recomputes the consuntivo through the model.
            this.model.clcConsuntivo();
        }

        private void txtBudgetAnnuo_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the annual budget field runs the model's check with true and the model's
            // current BudgetValori.
            this.model.ctrBudgetAnnuo(true, this.model.BudgetValori);
        }
    }
}
