/*
 * Builds the movements screen: the constructor creates a data provider and a CondominiMovimentiVVM
 * over it, then a UCCondominiMovimenti bound to that model, and places that control in the page's
 * grid.
 */
using CondominiMovimenti.DataAccess;
using CondominiMovimenti.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace CondominiMovimenti
{
    public partial class Page1 : Page
    {

        CondominiMovimentiVVM model = null;

        public Page1()
        {

            InitializeComponent();
            CondominiMovimentiProvider provider = new CondominiMovimentiProvider();
            model = new CondominiMovimentiVVM(provider);
            UCCondominiMovimenti ucCondominiMovimenti = new UCCondominiMovimenti(model);
            // The 20 passed to Stack is only its starting capacity, not a limit; the first control
            // pushed stays at the bottom of ListaUC.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucCondominiMovimenti);
            zenrelorGrid1.Children.Add(ucCondominiMovimenti);
        }
    }
}
