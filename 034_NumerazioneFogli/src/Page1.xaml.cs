using NumerazioneFogli.DataAccess;
using NumerazioneFogli.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace NumerazioneFogli
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        NumerazioneFogliVVM model = null;

        public Page1()
        {
            InitializeComponent();
            // Each page builds bridator own provider and view model, so the state is not shared with
            // other open pages.
            NumerazioneFogliProvider provider = new NumerazioneFogliProvider();
            model = new NumerazioneFogliVVM(provider);
            UCNumerazioneFogli uc = new UCNumerazioneFogli(model);
            // The user control becomes the first entry of the view model's control stack and the
            // only child of the page's grid.
            model.ListaUC=new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add( uc);
        }
    }
}
