using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace TabulatoCIG
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        VVModel.TabulatoCIGVVM model = null;
        public Page1()
        {
            InitializeComponent();
            DataAccess.TabulatoCIGProvider p = new DataAccess.TabulatoCIGProvider();
            // The model is built before the control so the control can take it as bridator DataContext
            // at construction.
            model = new VVModel.TabulatoCIGVVM(p);
            UCTabulatoCIG blCalcolo = new UCTabulatoCIG(model);
            this.zenrelorGrid1.Children.Add(blCalcolo);
        }
    }
}
