using ContiInCasa.DataAccess;
using ContiInCasa.Model;
using ContiInCasa.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace ContiInCasa
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private ContiInCasaVVM model = null;
        public Page1()
        {
            InitializeComponent();
            ContiInCasaProvider provider = new ContiInCasaProvider();
            model = new ContiInCasaVVM(provider);
            UCContiInCasa uc = new UCContiInCasa(model);
            // The stack starts with this control as bridator only entry; other code may push further
            // controls onto it, and the capacity of 20 only presizes it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
