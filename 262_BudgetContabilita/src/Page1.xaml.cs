using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace BudgetContabilita
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Page1 builds the one view model and hands the same instance to every user control it
        /// shows, so all screens share budget state.
        /// </summary>
        private BudgetContabilita.VVModel.BudgetContabilitaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            
            BudgetContabilita.DataAccess.BudgetContabilitaProvider prov = new BudgetContabilita.DataAccess.BudgetContabilitaProvider();
            model = new BudgetContabilita.VVModel.BudgetContabilitaVVM(prov);
            // The button panel must be assigned before CreaPannello runs, since the model builds
            // bridator buttons into it.
            model.Pannello = this.StackBottoni;
            model.CreaPannello();

            UCBudgetContabilitaStampa elem1 = new UCBudgetContabilitaStampa(model);
            // Holds at most 20 controls before the stack has to grow; the print control is the
            // first and bottom entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(elem1);

            zenrelorGrid1.Children.Add(elem1);
        }
    }
}
