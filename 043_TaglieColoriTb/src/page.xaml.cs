/*
 * Host page that wires the module together. It builds the provider and the view-model, creates the
 * list screen, starts the screen stack with that screen at the bottom and places the screen in the
 * page's grid.
 */
using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace TaglieColoriTb
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        VVModel.TaglieColoriTbVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.TaglieColoriTbProvider provider = new DataAccess.TaglieColoriTbProvider();
            model = new VVModel.TaglieColoriTbVVM(provider);
            UCTaglieColoriTb ucarchi = new UCTaglieColoriTb(model);
            // The capacity of 20 is only the initial size; the stack grows as needed. It must be
            // set before any navigation, because the view-model passes it to InfoPage on every
            // screen change.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucarchi);
            this.zenrelorGrid1.Children.Add(ucarchi);
        }
    }
}
