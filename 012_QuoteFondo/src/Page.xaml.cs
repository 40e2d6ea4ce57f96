/*
 * Creates a QuoteFondoProvider, wraps it in a QuoteFondoVVM and places a UCQuoteFondo built on
 * that model inside zenrelorGrid1, so the page only hosts the control.
 */
using Libreria;
using QuoteFondo.DataAccess;
using QuoteFondo.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace QuoteFondo
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        QuoteFondoVVM model = null;
        public Page1()
        {
            InitializeComponent();

            QuoteFondoProvider quote_fondo_provider = new QuoteFondoProvider();
            // The provider is handed to the model here, so the control added below works on data
            // the model gets from this provider.
            model = new QuoteFondoVVM(quote_fondo_provider);
            UCQuoteFondo uid = new UCQuoteFondo(model);
            zenrelorGrid1.Children.Add(uid);
        }
    }
}
