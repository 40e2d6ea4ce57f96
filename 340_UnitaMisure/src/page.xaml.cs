/*
 * Hosts the module: it creates the provider and the view model, then puts the list control at the
 * bottom of the navigation stack before showing it, so edit pages are pushed above it and popped
 * back to it.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using UnitaMisure.DataAccess;
using UnitaMisure.VVModel;

namespace UnitaMisure
{
    public partial class Page1 : Page
    {

        private UnitaMisureVVM model = null;
        public Page1()
        {
            InitializeComponent();

            UnitaMisureProvider provider = new UnitaMisureProvider();
            model = new UnitaMisureVVM(provider);
            UCUnitaMisure UC_principle = new UCUnitaMisure(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UC_principle);

            zenrelorGrid1.Children.Add(UC_principle);
        }
    }
}
