/*
 * Builds the view model around a new provider and creates the main summary control with it. It
 * puts that control at the bottom of the view model's ListaUC stack before showing it in the grid.
 */
using System.Windows;
using System.Windows.Controls;
using System.Collections;
using RiassuntoMensile.DataAccess;
using RiassuntoMensile.VVModel;
using System.Collections.Generic;

namespace RiassuntoMensile
{
    public partial class Page1 : System.Windows.Controls.Page
    {
        //Passa info al ViewModel 
        RiassuntoMensileVVM model = null;

        public Page1()
        {
            InitializeComponent();
            var provider = new RiassuntoMensileProvider();
            model = new RiassuntoMensileVVM(provider);

            UCRiassuntoMensile ucRiassuntoMensile = new UCRiassuntoMensile(model);
            // The 20 is only an initial capacity; the stack still grows if more controls are
            // pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucRiassuntoMensile);

            // Add the UserControl to the Grid.
            zenrelorGrid1.Children.Add(ucRiassuntoMensile);
        }

    }
}
