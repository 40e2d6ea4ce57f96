/*
 * Builds the single SianVVM over a new SianProvider, sets up its button panel, and puts UCSian as
 * the first view on the model's stack and in the grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

using Controlli;
using Sian.DataAccess;
using Sian.VVModel;

namespace Sian
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private SianVVM model = null;

        public Page1()
        {
            InitializeComponent();

            SianProvider provider = new SianProvider();

            model = new SianVVM(provider);

            // Pannello must be assigned before CreaPannello and the BottoneAttivo line, which use
            // it.
            model.Pannello = this.StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Azienda";

            UCSian oSian = new UCSian(model);
            // The 20 is only the starting capacity, because Stack grows as views are pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(oSian);
            this.zenrelorGrid1.Children.Add(oSian);
        }
    }
}
