/*
 * Builds the bank screen: a provider that loads all data up front, a view model over it, and the
 * bound user control placed in the page grid.
 */
using Banche.DataAccess;
using Banche.Model;
using Banche.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Banche
{
    public partial class Page1 : Page
    {
        BancheVVM model = null;
        public Page1()
        {
            InitializeComponent();
            BancheProvider provider = new BancheProvider();
            model = new BancheVVM(provider);
            UCBanche child = new UCBanche(model);
            zenrelorGrid1.Children.Add(child);
        }
    }
}
