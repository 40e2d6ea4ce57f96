/*
 * Builds the channel page: it creates a provider and one CanaliVVM that all the controls share,
 * starts the model's navigation stack with the list control on top, and places that control in the
 * page grid.
 */
namespace Canali
{
    using Canali.DataAccess;
    using Canali.Model;
    using Canali.VVModel;
    using Controlli;
    using Controlli.FormatoDati;
    using System.Collections.Generic;
    using System.Windows;
    using System.Windows.Controls;

    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CanaliVVM model = null;

        public Page1()
        {
            InitializeComponent();

            CanaliProvider provider = new CanaliProvider();
            model = new CanaliVVM(provider);

            var UCVisualizza = new UCCanaliVisualizza(model);

            // The capacity of 20 is only an initial size, and the stack grows if more controls are
            // pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCVisualizza);

            zenrelorGrid1.Children.Add(UCVisualizza);
        }
    }
}
