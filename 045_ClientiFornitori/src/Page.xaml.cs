/*
 * Hosts the customer and supplier screen. The constructor builds one view model over a new data
 * provider, gives it the StackBottoni panel, builds its buttons and marks "Anagrafica" as active.
 * It then places the list control in the grid as the first entry of the view model's control
 * stack.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using ClientiFornitori.VVModel;
using ClientiFornitori.DataAccess;
using Libreria;

namespace ClientiFornitori
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        ClientiFornitoriVVM model = null;
        public Page1()
        {
            InitializeComponent();
            var x = new ClientiFornitoriProvider();
            model = new ClientiFornitoriVVM(x);
            model.Pannello = StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Anagrafica";
            UCClientiFornitori lista = new UCClientiFornitori(model);
            // The stack starts with an initial capacity of 20, and the list control pushed here
            // sits at its bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(lista);
            zenrelorGrid1.Children.Add(lista);
        }
    }
}
