/*
 * Creates a provider and one view model over it, builds the list control bound to that model, puts
 * it first on the model's control stack and shows it in the grid.
 */
using Codiciiva.DataAccess;
using Codiciiva.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Codiciiva
{
    public partial class Page1 : Page
    {
        private CodiciivaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            CodiciivaProvider p = new CodiciivaProvider();
            model = new CodiciivaVVM(p);
            UCCodiciiva item = new UCCodiciiva(model);
            // The stack starts with room for 20 controls and grows past that if needed.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(item);
            zenrelorGrid1.Children.Add(item);
        }
    }
}
