using CancellazioneCassa.DataAccess;
using CancellazioneCassa.VVModel;
using Controlli;
using System.Windows.Controls;

namespace CancellazioneCassa
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CancellazioneCassaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            // One provider instance is shared by the view model for both reading the working date
            // and deleting.
            CancellazioneCassaProvider provider = new CancellazioneCassaProvider();
            model = new CancellazioneCassaVVM(provider);
            // The hosted control receives the view model as bridator DataContext, so bindings resolve
            // against it.
            UCCancellazioneCassa hostedControl = new UCCancellazioneCassa(model);
            zenrelorGrid1.Children.Add(hostedControl);
        }
    }
}
