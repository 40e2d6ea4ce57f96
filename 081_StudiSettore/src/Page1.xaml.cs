/*
 * Hosts the page: the constructor creates the data provider, wraps it in a StudiSettoreVVM and
 * places a UCStudiSettore bound to that view model into zenrelorGrid1.
 */
using StudiSettore.DataAccess;
using StudiSettore.Model;
using StudiSettore.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace StudiSettore
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private StudiSettoreVVM model = null;

        public Page1()
        {
            InitializeComponent();

            StudiSettoreProvider sp = new StudiSettoreProvider();
            // Building the view model can open the company search dialog before the page appears.
            model = new StudiSettoreVVM(sp);
            var UCpag = new UCStudiSettore(model);
            zenrelorGrid1.Children.Add(UCpag);
        }
    }
}
