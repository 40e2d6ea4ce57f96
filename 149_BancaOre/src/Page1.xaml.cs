/*
 * Hosts the banca ore screen: it builds the provider and the one view model both pages share, then
 * shows the list control in zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace BancaOre
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private VVModel.BancaOreVVM model = null;
        public Page1()
        {
            InitializeComponent();
            DataAccess.BancaOreProvider provider = new DataAccess.BancaOreProvider();
            model = new VVModel.BancaOreVVM(provider);
            UCBancaOreVisualizza uc = new UCBancaOreVisualizza(model);
            // The stack must exist before the user acts, because opening the detail page navigates
            // through it; 20 is only its initial capacity.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            this.zenrelorGrid1.Children.Add(uc);
        }
    }
}
