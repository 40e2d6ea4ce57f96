/*
 * Hosts the shift module. It builds the provider and a single view model, then shows the list
 * screen first by pushing it onto the view model's screen stack and adding it to zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using GPTurni.VVModel;
using GPTurni.DataAccess;

namespace GPTurni
{
    public partial class Page1 : Page
    {


        GPTurniVVM model = null;
        public Page1()
        {
            InitializeComponent();

            GPTurniProvider provider = new();

            model = new GPTurniVVM(provider);

            var _page = new UCGPTurniVisualizza(model);

            // The stack holds the open screens; bridator top is the visible one.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(_page);


            zenrelorGrid1.Children.Add(_page);


        }
    }
}
