/*
 * Builds the page's content: a new data provider feeds a new view model, whose user control
 * becomes the first entry on the model's control stack and is placed in the grid.
 */
using Statistichemensili.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Statistichemensili
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private StatistichemensiliVVM model = null;
        public Page1()
        {
            InitializeComponent();
            Statistichemensili.DataAccess.StatistichemensiliProvider dp = new Statistichemensili.DataAccess.StatistichemensiliProvider();            
            model = new Statistichemensili.VVModel.StatistichemensiliVVM(dp);
            UCStatistichemensili m = new UCStatistichemensili(model);
            // The stack must exist before the push below; it replaces any stack the model already
            // held.
            model.ListaUC = new System.Collections.Generic.Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(m);
            this.zenrelorGrid1.Children.Add(m);
        }

    }
}
