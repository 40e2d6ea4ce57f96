/*
 * WPF code-behind for a list view bound to the shared UniemensVVM. On load the model fills the
 * data for the list and gets this control's height, and the model's panel is collapsed. A
 * double-click on a row asks the model to open the matching page.
 */
using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensEnpalsVisualizza.xaml
    /// </summary>
    public partial class UCUniemensEnpalsVisualizza : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensEnpalsVisualizza()
        {
            this.InitializeComponent();
            
        }

        public UCUniemensEnpalsVisualizza(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // The data is loaded on Loaded, not in the constructor, so it is fetched each time the
            // control enters the visual tree.
            this.model.CaricaUniemensEnpals();
            this.model.AltezzaPannello = this.Height;
            this.model.Pannello.Visibility = System.Windows.Visibility.Collapsed;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // The view passes no selected item; the model works out the target from its own bound
            // state.
            this.model.VediPageUniemensEnpals();
        }
    }
}
