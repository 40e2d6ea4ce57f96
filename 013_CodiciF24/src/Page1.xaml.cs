/*
 * Builds one shared view model over a new data provider, shows the browsing control in grid1 and
 * records that control as the first entry of the model's control stack.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using CodiciF24.VVModel;
using CodiciF24.DataAccess;

namespace CodiciF24
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CodiciF24VVM model = null;
        public Page1()
        {
            InitializeComponent();
            CodiciF24Provider context = new CodiciF24Provider();
            model = new CodiciF24VVM(context);

            UCCodiciF24Visualizza uc = new UCCodiciF24Visualizza(model);
            grid1.Children.Add(uc);

            // The 20 is only the stack's starting capacity, not a limit. The browsing control sits
            // at the bottom as the first pushed entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
        }

    }
}
