/*
 * Hosts the accounting-sheet screen: it builds the data provider and view-model, then puts the
 * list control on the view-model's control stack and in the page grid.
 */
using System.Windows;
using System.Windows.Controls;

namespace SchedeContabili
{
    public partial class Page1 : Page
    {
        private VVModel.SchedeContabiliVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.SchedeContabiliProvider prov = new DataAccess.SchedeContabiliProvider();
            model = new VVModel.SchedeContabiliVVM(prov);
            UCSchedeContabili uc = new UCSchedeContabili(model);
            // The stack must exist before the Push below; 20 is only the starting capacity.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
    
}
