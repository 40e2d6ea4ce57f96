/*
 * Code-behind for the main housekeeping view, bound to HouseKeepingVVM. It sizes itself from the
 * primary screen, loads data both on Loaded and from the Carica button, and closes the view
 * model's timer on Unloaded.
 */
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Screen = System.Windows.Forms.Screen;

namespace HouseKeeping
{
    public partial class UCHouseKeepingVisualizza : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingVisualizza()
        {
            InitializeComponent();
        }

        public UCHouseKeepingVisualizza(HouseKeepingVVM model)
        {
            this.model = null;
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Width is the screen width minus 200 minus any work area lost on the right, e.g. 1920
            // - 200 - 0 = 1720 with the taskbar at the bottom; height is computed the same way
            // with 150 and the bottom edge, e.g. 1080 - 150 - 40 = 890 for a 40-pixel bottom
            // taskbar.
            this.Width = SystemParameters.PrimaryScreenWidth - 200 - (Screen.PrimaryScreen.Bounds.Right - Screen.PrimaryScreen.WorkingArea.Right);
            this.Height = SystemParameters.PrimaryScreenHeight - 150 - (Screen.PrimaryScreen.Bounds.Bottom - Screen.PrimaryScreen.WorkingArea.Bottom);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.HouseKeepingCarica();
        }

        private void btnRisorsa_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            // The clicked button itself is passed along so the view model can build the menu for
            // that resource.
            model.CreaContextMenuRisorsa(sender);
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
            // Pairs with the load in Loaded, so the timer is closed once the control leaves the
            // tree.
            model.ChiudiTimer();
        }

        private void Carica_Click(object sender, RoutedEventArgs e)
        {
            model.HouseKeepingCarica();
        }
    }
}
