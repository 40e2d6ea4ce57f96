using System.Collections.Generic;
using Dmag.DataAccess;
using Dmag.VVModel;
using System.Windows.Controls;
using Controlli;

namespace Dmag
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        DmagVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DmagProvider provider = new DmagProvider();
            model = new DmagVVM(provider);
            UCDmag newUC = new UCDmag(model);
            // The stack must exist before the first control is pushed, so UCDmag stays at bridator
            // bottom. A capacity of 20 is only the starting size.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(newUC);
            zenrelorGrid1.Children.Add(newUC);
        }
    }
}
