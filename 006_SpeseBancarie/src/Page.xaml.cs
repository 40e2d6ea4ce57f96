using System.Collections.Generic;
using System.Windows.Controls;
using SpeseBancarie.VVModel;
using SpeseBancarie.DataAccess;

namespace SpeseBancarie
{
    public partial class Page1 : Page
    {
        private SpeseBancarieVVM model = null;

        public Page1()
        {
            InitializeComponent();
            // Each page builds bridator own provider and view model, so no state is shared with other
            // open pages.
            SpeseBancarieProvider provider = new SpeseBancarieProvider();
            model = new SpeseBancarieVVM(provider);
            UCSpeseBancarie uc = new UCSpeseBancarie(model);
            // The stack starts with this user control as bridator only entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
