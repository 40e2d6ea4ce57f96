/*
 * Hosts the meal-type screen: the constructor wires provider, view model and list control together
 * and seeds the view model's control stack with the list control, so navigation has a base entry.
 */
using System.Windows;
using System.Windows.Controls;

using TipologiaPasti.VVModel;
using TipologiaPasti.DataAccess;

namespace TipologiaPasti
{ 
    public partial class Page1 : Page
    {
        private TipologiaPastiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            TipologiaPastiProvider daoProvider = new TipologiaPastiProvider();

            model = new TipologiaPastiVVM(daoProvider);

            UCTipologiaPastiVisualizza ucTipologiaPastiVisualizza = new UCTipologiaPastiVisualizza(model);
            // 20 is only the stack's initial capacity; a Stack grows past it.
            model.ListaUC = new System.Collections.Generic.Stack< UserControl >(20);
            model.ListaUC.Push(ucTipologiaPastiVisualizza);
           
            this.zenrelorGrid1.Children.Add(ucTipologiaPastiVisualizza);
        }
    }
}
