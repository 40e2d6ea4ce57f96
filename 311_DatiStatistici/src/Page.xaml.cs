/*
 * Builds a view model over a new statistics data provider and places a user control bound to that
 * model in the page grid.
 */
using Controlli;
using DatiStatistici.VVModel;
using DatiStatistici.DataAccess;
using System.Windows.Controls;

namespace DatiStatistici
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        DatiStatisticiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            DatiStatisticiProvider dataAccess = new DatiStatisticiProvider();
            model = new DatiStatisticiVVM(dataAccess);
            // The control receives the page's own model instance.
            zenrelorGrid1.Children.Add(new UCDatiStatistici(model));
        }
    }
}
