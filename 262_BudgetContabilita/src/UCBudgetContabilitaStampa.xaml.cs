/*
 * Shows the print view of the budget page. The constructor binds the control to the shared model.
 * When the control loads, it rebuilds the model's button panel and marks "Stampa" as the active
 * button. Its two buttons either start the model's budget print or close the page.
 */
using System.Windows;
using System.Windows.Controls;

namespace BudgetContabilita
{
    /// <summary>
    /// Interaction logic for UCBudgetContabilitaStampa.xaml
    /// </summary>
    public partial class UCBudgetContabilitaStampa : UserControl
    {
        private BudgetContabilita.VVModel.BudgetContabilitaVVM model = null;

        /// <summary>
        /// This constructor skips InitializeComponent and never assigns the model, so the XAML
        /// content is not loaded and the model field stays null.
        /// </summary>
        public UCBudgetContabilitaStampa()
        {
        }
    
        public UCBudgetContabilitaStampa(BudgetContabilita.VVModel.BudgetContabilitaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.model.CreaPannello();
            this.model.Pannello.BottoneAttivo = "Stampa";
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page by bridator key, not just this control.
            Libreria.InfoGlobali.ChiudiPagina("BudgetContabilita");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            this.model.StampaBudget();
        }

    }
}
