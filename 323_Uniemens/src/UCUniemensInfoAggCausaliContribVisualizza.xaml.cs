/*
 * WPF code-behind for the list of additional information records. On load the model loads the
 * records and stores this control's height. A double-click on a row makes the model open the edit
 * page.
 */
using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensInfoAggCausaliContribVisualizza.xaml
    /// </summary>
    public partial class UCUniemensInfoAggCausaliContribVisualizza : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensInfoAggCausaliContribVisualizza()
        {
            this.InitializeComponent();
            
        }

        public UCUniemensInfoAggCausaliContribVisualizza(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // The target record comes from the model's bound selection, not from the event
            // arguments.
            this.model.VediPageUniemensdipInfoAgg();
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // The records are loaded before the height is stored, all through the same model
            // instance.
            this.model.CaricaUniemensdipInfoAgg();
            this.model.AltezzaPannello = this.Height;
        }
    }
}
