/*
 * Hosts the CAAF screen: it builds the provider, view model and list control, then sets up the
 * page stack with the list at the bottom before adding it to the grid.
 */
using Caaf.VVModel;
using Caaf.DataAccess;
using System.Windows.Controls;

namespace Caaf
{
    public partial class Page1 : Page
    {
        CaafVVM model = null;

        public Page1()
        {
            InitializeComponent();

            CaafProvider provider = new CaafProvider();
            model = new CaafVVM(provider);
            UCCaaf uc = new UCCaaf(model);
            // The stack must exist before any navigation; 20 is only its initial capacity.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
        }
        
    }
}
