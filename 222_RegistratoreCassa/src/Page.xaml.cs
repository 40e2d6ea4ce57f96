/*
 * Builds the cash register page: a provider feeds a new RegistratoreCassaVVM, which is shared with
 * the main UCRegistratoreCassa control placed in zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Printing;
using System.Windows.Threading;
using System.Windows.Controls.Primitives;
using Controlli;
using Libreria;
using RegistratoreCassa.VVModel;
using System.Collections;
using GestioneAnagrafica;
using RegistratoreCassa.DataAccess;
using Main;
using RegistratoreCassa;

namespace RegistratoreCassa
{
    public partial class Page1 : Page
    {
        RegistratoreCassaVVM model = null;

        public Page1()
        {
            InitializeComponent();

            RegistratoreCassaProvider p = new RegistratoreCassaProvider();

            model = new RegistratoreCassaVVM(p);

            UCRegistratoreCassa uc = new UCRegistratoreCassa(model);
            
            // The stack is created after the control and then holds it as its first entry; 20 is
            // only an initial capacity, not a limit.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
