/*
 * Hosts the log screen: it builds the provider and the view model, wraps them in a UCLogOperazioni
 * and places that control in zenrelorGrid1.
 */
using LogOperazioni.DataAccess;
using LogOperazioni.VVModel;
using Main;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace LogOperazioni
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private LogOperazioniVVM model = null;
        public Page1()
        {
            InitializeComponent();
            LogOperazioniProvider provider = new LogOperazioniProvider();
            model = new LogOperazioniVVM(provider);
            UCLogOperazioni control = new UCLogOperazioni(model);
            // Capacity 20 is only the initial size; the stack grows if more controls are pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(control);
            zenrelorGrid1.Children.Add(control);
        }
    }
}
