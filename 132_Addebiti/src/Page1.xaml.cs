/*
 * Builds one AddebitiVVM over a new AddebitiProvider, gives it a fresh stack of user controls
 * holding UCAddebiti as its first entry, and shows that control in the grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Addebiti.DataAccess;
using Addebiti.VVModel;

namespace Addebiti
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        public AddebitiVVM Model { get { return model; } }
        private AddebitiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            var p = new AddebitiProvider();
            model = new AddebitiVVM(p);

            UCAddebiti ucg = new UCAddebiti(model);
            // Capacity 20 is only the starting size; the stack grows past it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucg);

            zenrelorGrid1.Children.Add(ucg);
        }
    }
}
