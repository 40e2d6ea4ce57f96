/*
 * Creates one provider and one shared view model, and shows an inventory control built on that
 * model inside the page's grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Inventario.DataAccess;
using Inventario.VVModel;
using Libreria;

namespace Inventario
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        InventarioVVM model = null;
        public Page1()
        {
            InitializeComponent();
            InventarioProvider p = new InventarioProvider();
            model = new InventarioVVM(p);
            UCInventario uc = new UCInventario(model);
            // The stack must exist before the push below; 20 is only its starting capacity, so
            // more controls can still be pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
            
        }
    }
}
