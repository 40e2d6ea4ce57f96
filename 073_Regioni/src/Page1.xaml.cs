using Regioni.DataAccess;
using Regioni.Model;
using Regioni.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Regioni
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        RegioniVVM model = null;
        public  Page1()
        {
            InitializeComponent();
            RegioniProvider provider = new RegioniProvider();
            model = new RegioniVVM(provider);
            // The control is built in code because it takes the view model in bridator constructor, so
            // the XAML grid starts empty.
            UCRegioni u = new UCRegioni(model);
            zenrelorGrid1.Children.Add(u);
        }
    }
}
