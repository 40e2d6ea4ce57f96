/*
 * Builds the provider and the TfrStoricoVVM, creates a UCTfrStorico bound to it, pushes that
 * control as the first entry of the view model's ListaUC stack, and shows it in the page grid.
 */
using System.Windows.Controls;
using TfrStorico.DataAccess;
using TfrStorico.VVModel;

namespace TfrStorico
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        TfrStoricoVVM model = null;

        public Page1()
        {
            InitializeComponent();
            TfrStoricoProvider st = new TfrStoricoProvider();
            model = new TfrStoricoVVM(st);

            UCTfrStorico uc = new UCTfrStorico(model);

            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            this.zenrelorGrid1.Children.Add(uc);
        }
    }
}
