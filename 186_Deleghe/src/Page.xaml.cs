using Deleghe.DataAccess;
using Deleghe.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Deleghe
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private DelegheVVM model = null;

        public Page1()
        {
            InitializeComponent();

            // Each page builds bridator own provider and view model, so the screens shown from here
            // share one DelegheVVM but nothing is shared with other pages.
            DelegheProvider dp = new DelegheProvider();

            model = new DelegheVVM(dp);

            UCDeleghe uc = new UCDeleghe(model);

            // The stack is created before the list control is pushed, so the list screen always
            // sits at the bottom; 20 is only the initial capacity, not a limit.
            model.ListaUC = new Stack<UserControl>(20);

            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
        }
    }
}
