using System.Windows;
using System.Windows.Controls;
using ControlloPrimaNota.DataAccess;
using Libreria;
using ControlloPrimaNota.VVModel;
using System.Collections.Generic;

namespace ControlloPrimaNota
{
    public partial class Page1 : Page
    {
        private ControlloPrimaNotaVVM model = null;

        public Page1()
        {
            InitializeComponent();

            ControlloPrimaNotaProvider dataaccess = new ControlloPrimaNotaProvider();

            // The view model is created before the control because the control's constructor
            // registers itself on it as UCCPN and becomes bridator DataContext.
            model = new ControlloPrimaNotaVVM(dataaccess);
            UCControlloPrimaNota ucControlloPrimaNota = new UCControlloPrimaNota(model);
            // ListaUC starts with this control at the bottom; the capacity of 20 only presizes the
            // stack.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucControlloPrimaNota);
            zenrelorGrid1.Children.Add(ucControlloPrimaNota);
        }
    }
}
