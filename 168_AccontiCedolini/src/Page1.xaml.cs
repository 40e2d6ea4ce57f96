/*
 * Builds the page's objects once: a data provider, a view model around it, and the list control
 * bound to that model. The list control becomes the first entry of the model's control stack and
 * is placed in the grid.
 */
using AccontiCedolini.DataAccess;
using AccontiCedolini.VVModel;
using System.Windows.Controls;

namespace AccontiCedolini
{
    public partial class Page1 : Page
    {
        AccontiCedoliniVVM model = null;

        public Page1()
        {
            InitializeComponent();

            AccontiCedoliniProvider provider = new AccontiCedoliniProvider();
            model = new AccontiCedoliniVVM(provider);
            UCAccontiCedolini ucelenco = new UCAccontiCedolini(model);

            // The view model passes this stack to InfoPage when it opens and closes the edit
            // control, so it must exist before editing starts.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(ucelenco);



            zenrelorGrid1.Children.Add(ucelenco);
        }
    }
}
