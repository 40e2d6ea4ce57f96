/*
 * Builds the page by creating the data provider, wrapping it in the view model, and creating the
 * summary control bound to that model. That control is pushed as the first entry of the model's
 * control stack (initial capacity 20) and shown in the grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;

namespace RiepilogoPeriodo
{
    public partial class Page1 : Page
    {
        private RiepilogoPeriodo.VVModel.RiepilogoPeriodoVVM model = null;

        public Page1()
        {
            this.InitializeComponent();

            var db = new DataAccess.RiepilogoPeriodoProvider();

            model = new VVModel.RiepilogoPeriodoVVM(db);

            var riepilogoperiodo = new UCRiepilogoPeriodo(model);

            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(riepilogoperiodo);

            zenrelorGrid1.Children.Add(riepilogoperiodo);
        }

    }
}
