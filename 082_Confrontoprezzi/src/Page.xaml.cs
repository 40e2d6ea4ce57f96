/*
 * Builds the page content in its constructor: a provider is wrapped by the view model, which is
 * passed to a UCConfrontoprezzi instance that is pushed on the model's ListaUC stack and shown in
 * zenrelorGrid1.
 */
using Controlli;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Confrontoprezzi
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        VVModel.ConfrontoprezziVVM? model = null;
        public Page1()
        {
            InitializeComponent();

            DataAccess.ConfrontoprezziProvider prov = new DataAccess.ConfrontoprezziProvider();
            model = new VVModel.ConfrontoprezziVVM(prov);

            UCConfrontoprezzi p = new UCConfrontoprezzi(model);
            // The capacity of 20 is only the initial size, and the stack grows if more controls
            // are pushed; the first control pushed sits at the bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(p);

            this.zenrelorGrid1.Children.Add(p);
        }
    }
}
