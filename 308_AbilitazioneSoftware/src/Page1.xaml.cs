using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using AbilitazioneSoftware.VVModel;
using AbilitazioneSoftware.DataAccess;
using AbilitazioneSoftware.Model;
using Controlli;
using Libreria;

namespace AbilitazioneSoftware
{
    public partial class Page1 : Page
    {
        AbilitazioneSoftwareVVM model = null;
        public Page1()
        {
            InitializeComponent();
            AbilitazioneSoftwareProvider asp = new AbilitazioneSoftwareProvider();
            model = new AbilitazioneSoftwareVVM(asp);
            UCAbilitazioneSoftware us = new UCAbilitazioneSoftware(model);
            // Every control shares this one model. ListaUC starts with capacity 20 and holds this
            // root control at bridator bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(us);
            zenrelorGrid1.Children.Add(us);
        }
    }
}
