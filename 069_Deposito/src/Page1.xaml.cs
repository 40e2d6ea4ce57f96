/*
 * Builds the Deposito page: it creates the provider and DepositoVVM, then makes UCDeposito the
 * first and base entry of the view-model's navigation stack and shows it in the page grid.
 */
using Deposito.DataAccess;
using Deposito.VVModel;
using Libreria;
using Main;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Deposito
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private DepositoVVM model = null;

        public Page1()
        {
            InitializeComponent();

            DepositoProvider dr = new DepositoProvider();
            model = new DepositoVVM(dr);

            UCDeposito ucDeposito = new UCDeposito(model);

            // The stack must exist before any page change, because VediPageGestione and
            // EsciPageGestione pass it to InfoPage; 20 is only the starting capacity.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);

            // The list control is pushed first, so it stays at the bottom when the edit page is
            // later removed.
            model.ListaUC.Push(ucDeposito);

            zenrelorGrid1.Children.Add(ucDeposito);
        }
    }
}
