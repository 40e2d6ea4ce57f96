/*
 * Budget screen on the shared view model. Its buttons call LeggiBudget, CancellaBudget and
 * BudgetAP. A double-click or Enter on lstBudget sends the selected Agentibudget row to
 * InputBudget. Exit asks the view model to close this screen.
 */
using Controlli;
using Libreria;
using Provvigioni.Model;
using Provvigioni.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Provvigioni
{
    /// <summary>
    /// Interaction logic for UCProvvigioniBudget.xaml
    /// </summary>
    public partial class UCProvvigioniBudget : UserControl
    {
        private ProvvigioniVVM model = null;

        /// <summary>
        /// Does not call InitializeComponent and leaves model null; the constructor taking a
        /// ProvvigioniVVM is the one that builds a working control.
        /// </summary>
        public UCProvvigioniBudget()
        {
            
        }

        public UCProvvigioniBudget(ProvvigioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbAgente.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiBudget();
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaBudget();
        }
        private void btnAP_Click(object sender, RoutedEventArgs e)
        {
            // BudgetAP runs only once ListaBudget is set; while ListaBudget is null the click does
            // nothing.
            if (model.ListaBudget != null)
                model.BudgetAP();
        }
        private void lstBudget_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstBudget.SelectedItem == null)
                return;
            // A selection of another type reaches InputBudget as null through the as-cast.
            model.InputBudget(lstBudget.SelectedItem as Agentibudget);
        }
        private void lstBudget_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                if (lstBudget.SelectedItem == null)
                    return;
                model.InputBudget(lstBudget.SelectedItem as Agentibudget);
            }
        }
    }
}
