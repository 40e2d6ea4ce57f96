/*
 * Page hosting the notification module. It creates the provider and the single SchedeNotificaVVM,
 * attaches the button panel and selects "Compilazione" after CreaPannello has built it. The list
 * control is pushed first onto the model's ListaUC stack and shown in the grid.
 */
using Controlli;
using Libreria;
using SchedeNotifica.DataAccess;
using SchedeNotifica.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace SchedeNotifica
{
    public partial class Page1 : Page
    {
        public SchedeNotificaVVM Model
        {
            get { return model; }
        }
        SchedeNotificaVVM model = null;
        public Page1()
        {
            InitializeComponent();
            SchedeNotificaProvider dp = new SchedeNotificaProvider();
            model = new SchedeNotificaVVM(dp);
            model.Pannello = StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Compilazione";

            UCSchedeNotifica uc = new UCSchedeNotifica(model);

            // 20 is only the initial capacity; the stack grows beyond it.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push((UserControl)uc);
            zenrelorGrid1.Children.Add(uc);
        }
        
    }
}
