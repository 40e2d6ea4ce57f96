/*
 * Hosts the departments module: it builds the data provider and one shared RepartiVVM, then
 * creates the tree control over them and shows it in the grid. The control is pushed onto ListaUC
 * first, because the view model moves to and back from its editing control through that stack.
 */
using Controlli;
using Controlli.Command;
using LibreriaContabilita.PianoConti;
using Reparti.DataAccess;
using Reparti.Model;
using Reparti.VVModel;
using System.Collections.Generic;
using System.Reflection.Metadata.Ecma335;
using System.Windows;
using System.Windows.Media.Media3D;
using Libreria;
using Main;

namespace Reparti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private RepartiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            RepartiProvider provider = new RepartiProvider();
            model = new RepartiVVM(provider);
            UCReparti g = new UCReparti(model);
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(g);
            zenrelorGrid1.Children.Add(g);
        }
    }
}
