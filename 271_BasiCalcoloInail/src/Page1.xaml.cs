/*
 * Builds the page by passing a data provider into a view model, then showing the first user
 * control both on the view model's stack and in the page grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;

using BasiCalcoloInail.VVModel;
using BasiCalcoloInail.DataAccess;


namespace BasiCalcoloInail
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {

        private BasiCalcoloInailVVM model = null;
        public Page1()
        {
            InitializeComponent();
            BasiCalcoloInailProvider provider = new BasiCalcoloInailProvider();
            model = new BasiCalcoloInailVVM(provider);
            UCBasiCalcoloInail UCBasiCalcoloInail = new UCBasiCalcoloInail(model);
            // The stack must exist before the push below; 20 is only its starting capacity, so it
            // can grow past that.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCBasiCalcoloInail);
            this.zenrelorGrid1.Children.Add(UCBasiCalcoloInail);
        }
    }
}
