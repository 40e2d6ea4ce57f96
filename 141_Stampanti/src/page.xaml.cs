/*
 * Entry page that builds the data provider, then the StampantiVVM on top of it, then the first
 * printer-list control. It then seeds the model's navigation stack with that control and shows it
 * in the grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using Stampanti.Model;
using Stampanti.DataAccess;
using Stampanti.VVModel;
namespace Stampanti
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private StampantiVVM model = null;
        public Page1()
        {
            this.InitializeComponent();
            StampantiProvider StampanteProvider = new StampantiProvider();
            model = new StampantiVVM(StampanteProvider);
            UCStampanti ucStampanti = new UCStampanti(this.model);
            // The 20 is only the stack's initial capacity; the stack grows if more controls are
            // pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucStampanti);
            zenrelorGrid1.Children.Add(ucStampanti);
        }
    }
}
