/*
 * Sets up the cash-basis VAT page. It creates one data provider and one view model, wraps the view
 * model in a UCIvaPerCassa control, pushes that control onto the view model's control stack and
 * shows it in zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

namespace IvaPerCassa
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {

        VVModel.IvaPerCassaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.IvaPerCassaProvider provider = new DataAccess.IvaPerCassaProvider();
            model = new VVModel.IvaPerCassaVVM(provider);
            UCIvaPerCassa uc = new UCIvaPerCassa(model);
            // The view model leaves ListaUC unassigned, so the stack must be created here before
            // the first Push. The 20 is only an initial capacity.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }

    }
}
