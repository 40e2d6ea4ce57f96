/*
 * Lost-and-found list bound to the shared model. A double click only asks the model to show the
 * detail page.
 */
using Controlli;
using HouseKeeping.VVModel;
using System.Windows.Controls;
using System.Windows.Input;

namespace HouseKeeping
{
    public partial class UCHouseKeepingLostFoundVisualizza : UserControl
    {
        HouseKeepingVVM model = null;
        public UCHouseKeepingLostFoundVisualizza()
        {
            InitializeComponent();
        }

        public UCHouseKeepingLostFoundVisualizza(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The handler does not check the selection; the model is called even when no row is
            // selected.
            model.VediPageLostFound();
        }
    }
}
