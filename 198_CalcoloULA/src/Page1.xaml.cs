/*
 * Builds the page by wrapping a new CalcoloULAProvider in a CalcoloULAVVM and placing a
 * UCCalcoloULA bound to it in zenrelorGrid1.
 */
using System.Windows.Controls;
using Controlli;
using CalcoloULA.DataAccess;
using CalcoloULA.VVModel;

namespace CalcoloULA
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CalcoloULAVVM model = null;
        public Page1()
        {
            InitializeComponent();

            CalcoloULAProvider calcoloulaprovider = new CalcoloULAProvider();
            // The view model's constructor queries the provider at once, so the provider is
            // created first.
            model = new CalcoloULAVVM(calcoloulaprovider);

            UCCalcoloULA ucCalcoloULA = new UCCalcoloULA(model);

            zenrelorGrid1.Children.Add(ucCalcoloULA);
        }
    }
}
