using Comuni.DataAccess;
using Comuni.VVModel;
using System.Windows.Controls;

namespace Comuni
{
    public partial class Page1 : Page
    {
        private ComuniVVM model = null;

        public Page1()
        {
            InitializeComponent();
            // The page builds bridator own data provider and view model; nothing is shared with other
            // pages.
            ComuniProvider provider = new ComuniProvider();
            model = new ComuniVVM(provider);
            UCComuni uc = new UCComuni(model);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
