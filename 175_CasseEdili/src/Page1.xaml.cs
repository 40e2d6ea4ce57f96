/*
 * Sets up the page that manages the funds. It builds a CasseediliVVM over a CasseediliProvider,
 * hands it stackPanel1 and has it build its panel. It then makes the fund list control the first
 * entry of the model's user-control stack and shows it in grid1.
 */
using Controlli;
using System.Windows;
using System.Collections.Generic;

using CasseEdili.DataAccess;
using CasseEdili.Model;
using CasseEdili.VVModel;

namespace CasseEdili
{
    public partial class Page1 : System.Windows.Controls.Page
    {
        CasseediliVVM model = null;

        public Page1()
        {
            InitializeComponent();

            var _casseediliPer = new CasseediliProvider();
            model = new CasseediliVVM(_casseediliPer);
            // The panel is assigned before CreaPannelloCasseedili is called.
            model.Pannello = stackPanel1;

            model.CreaPannelloCasseedili();

            UCCassediliVisualizza casseedilivisualizza = new UCCassediliVisualizza(model);
            // A capacity of 20 is only the starting size, and the stack grows past it. The list
            // control pushed next sits at the bottom of the stack.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(casseedilivisualizza);

            // The page and the list control both bind to this same model instance.
            this.DataContext = model;
            grid1.Children.Add(casseedilivisualizza);
        }
    }
}
