/*
 * Builds the page: it creates the provider, the view model on that provider and the user control
 * on that model, then adds the control to the page's grid.
 */
namespace FondoEst
{
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Media.Animation;

    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        public Page1()
        {
            InitializeComponent();
            DataAccess.FondoEstProvider prv = new DataAccess.FondoEstProvider();
            model = new VVModel.FondoEstVVM(prv);
            var view = new UCFondoEst(model);
            zenrelorGrid1.Children.Add(view);
        }
        private VVModel.FondoEstVVM model = null;
    }
}
