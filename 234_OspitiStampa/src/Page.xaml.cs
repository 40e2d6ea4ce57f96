/*
 * Hosts the guest-print screen: the page builds a data provider, wraps it in the view model,
 * creates the user control bound to that model and places it in the page grid.
 */
using OspitiStampa.DataAccess;
using OspitiStampa.Model;
using OspitiStampa.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace OspitiStampa
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {

        OspitiStampaVVM model = null;

        public Page1()
        {
            InitializeComponent();

            OspitiStampaProvider provider = new OspitiStampaProvider();
            model = new OspitiStampaVVM(provider);
            UCOspitiStampa frm = new UCOspitiStampa(model);
            // The stack is created with room for 20 controls and starts with the print control as
            // its only entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(frm);
            zenrelorGrid1.Children.Add(frm);

        }
    }
}
