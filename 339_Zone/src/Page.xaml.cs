/*
 * Builds the zone screen: one provider feeds one view model, and the list control becomes the
 * first entry of the view model's control stack (initial capacity 20) and is shown in the page
 * grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using Zone.DataAccess;
using Zone.VVModel;

namespace Zone
{
    public partial class Page1 : Page
    {
        private ZoneVVM model = null;

        public Page1()
        {
            InitializeComponent();
            ZoneProvider provider = new ZoneProvider();
            model = new ZoneVVM(provider);
            UCZone uc = new UCZone(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
