using System.Windows.Controls;
using System.Windows;
using TabelleIrpef.VVModel;
using TabelleIrpef.DataAccess;
using System.Collections.Generic;


namespace TabelleIrpef
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        TabelleIrpefVVM model = null;  
     
        public Page1()
        {
            InitializeComponent();
            TabelleIrpefProvider provider = new TabelleIrpefProvider();
            model = new TabelleIrpefVVM(provider);

            model.CreaPannelloTabelleIrpef(stackPanel1);

            UCIOVisualizza uc2 = new UCIOVisualizza(model);
            // Create the stack before the first push; 20 is only bridator starting capacity, not a
            // limit.
            model.ListaUC = new Stack<UserControl>(20);
            // The starting view sits at the bottom of the stack.
            model.ListaUC.Push(uc2);
            grid1.Children.Add(uc2);
        }

     

    }
}
