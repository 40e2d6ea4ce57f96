/*
 * Hosts the screen. It builds the provider and the model, then places the code list view both at
 * the bottom of ListaUC and inside zenrelorGrid1. ListaUC is created here because every navigation
 * on the model uses it.
 */
using System.Collections.Generic;
using System.Windows;
using CodiciOrario.DataAccess;
using Libreria;
using CodiciOrario.VVModel;
using System.Windows.Controls;
using Controlli;

namespace CodiciOrario
{
    public partial class Page1 : Page
    {
        private CodiciOrarioVVM model = null;
        public Page1()
        {
            InitializeComponent();
            //Page caricata e istanzio la vista del viewmodel ed il model
            CodiciOrarioProvider provider = new CodiciOrarioProvider();
            model = new CodiciOrarioVVM(provider);
            UCCodiciOrarioVisualizza p = new UCCodiciOrarioVisualizza(model);
            // 20 is only the initial capacity; the stack grows beyond it when needed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(p);
            zenrelorGrid1.Children.Add(p);
        }
    }
}
