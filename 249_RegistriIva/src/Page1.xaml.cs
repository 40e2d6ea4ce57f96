using RegistriIva.DataAccess;
using RegistriIva.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;

namespace RegistriIva
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        RegistriIvaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            RegistriIvaProvider provider = new RegistriIvaProvider();
            // The view model gets bridator provider here and is shared with the user control built
            // next, so both act on the same state.
            model = new RegistriIvaVVM(provider);
            UCRegistriIva us = new(model);
            // Gestione dello stack delle CU della CU corrente 
            model.ListaUC = new Stack<UserControl>(20);
            // The first control pushed is the bottom of the stack of controls for this page; the
            // stack starts with room for 20.
            model.ListaUC.Push(us);
            zenrelorGrid1.Children.Add(us);
        }
    }
}
