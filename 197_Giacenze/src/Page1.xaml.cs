/*
 * Builds one view-model over a new data provider and gives it this page's button panel to fill,
 * with Anagrafica as the active button. It then creates the first user control over that same
 * view-model, pushes it as the only entry on a new control stack and shows it in the grid.
 */
using Controlli;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Media.Animation;


using Libreria;
using Giacenze.VVModel;
using Giacenze.DataAccess;

namespace Giacenze
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        GiacenzeVVM model = null;
        public Page1()
        {
            InitializeComponent();
            GiacenzeProvider gD = new GiacenzeProvider();

            model = new GiacenzeVVM(gD);
            model.Pannello = this.StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Anagrafica";
            UCGiacenze ug = new UCGiacenze(model);
            // The stack is created only here, after the UCGiacenze constructor has run, so that
            // constructor must not read ListaUC; 20 is just the starting capacity.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ug);
            this.zenrelorGrid1.Children.Add(ug);
        }
    }
}
