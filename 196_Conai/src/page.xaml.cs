/*
 * Page hosting the module. It builds the provider and the view model, hands the model its button
 * panel and creates the Tabelle button. It then places UCConai in the grid as the first entry of
 * the navigation stack.
 */
using System.Windows;
using System.Windows.Controls;
using Conai.DataAccess;
using Conai.VVModel;
using Libreria;

namespace Conai
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        ConaiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            ConaiProvider provider = new ConaiProvider();
            model = new ConaiVVM(provider);
            // Pannello must be assigned before CreaPannello, which empties and refills it.
            model.Pannello = StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Tabelle";
            UCConai ucconai = new UCConai(model);
            // 20 is only the initial capacity; the stack grows as needed.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(ucconai);
            zenrelorGrid1.Children.Add(ucconai);
        }
    }
}
