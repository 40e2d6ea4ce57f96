/*
 * Entry page: it builds the provider and view model, creates the navigation stack with the list
 * control at its base, and shows that control in the grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

namespace Produttori
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        VVModel.ProduttoriVVM model = null;

        public Page1()
        {
            InitializeComponent();

            DataAccess.ProduttoriProvider provider = new Produttori.DataAccess.ProduttoriProvider();
            model = new VVModel.ProduttoriVVM(provider);

            UCProduttori uc1 = new UCProduttori(model);

            // The list control must stay at the bottom of the stack, because the edit view is
            // pushed on top of it and popped on exit.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc1);

            zenrelorGrid1.Children.Add((UIElement)uc1);
        }
    }
}
