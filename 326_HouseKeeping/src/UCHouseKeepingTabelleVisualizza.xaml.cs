/*
 * Code-behind for the table list control, bound to HouseKeepingVVM; a double-click on the list
 * asks the view model to show the table page, while the Loaded and Unloaded handlers do nothing.
 */
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace HouseKeeping
{
    public partial class UCHouseKeepingTabelleVisualizza : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingTabelleVisualizza()
        {
            InitializeComponent();
        }

        public UCHouseKeepingTabelleVisualizza(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
        }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // No selection is checked here, so the double-click is passed on even when no row is
            // selected.
            model.VediPageTabella();
        }
    }
}
