/*
 * Builds the page by creating the provider and view-model, starting the view-model's stack of user
 * controls with the list control on top, and placing that control in the grid.
 */
using System.Collections.Generic;
using System.Windows.Markup;
using Controlli;
using System.Windows.Controls;
using System.Windows;
using TerminaliBarCode.VVModel;
using TerminaliBarCode.DataAccess;


namespace TerminaliBarCode
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        TerminaliBarCodeVVM model = null;

        public Page1()
        {
            InitializeComponent();
            TerminaliBarCodeProvider provider = new TerminaliBarCodeProvider();
            model = new TerminaliBarCodeVVM(provider);

            UCTerminaliBarCode uc = new UCTerminaliBarCode(model);
            // The stack must exist before any edit screen opens, since VediPageGestione and
            // EsciPageGestione pass it to InfoPage.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
        }
    }
}
