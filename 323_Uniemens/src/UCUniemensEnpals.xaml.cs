/*
 * WPF code-behind that binds this view to the shared UniemensVVM. On load it sets panel values in
 * the model: the height, an empty active button and the stack panel flag.
 */
using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensEnpals.xaml
    /// </summary>
    public partial class UCUniemensEnpals : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensEnpals()
        {
            this.InitializeComponent();
            
        }

        public UCUniemensEnpals(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// This handler dereferences this.model, so it relies on the control having been built with
        /// the model constructor.
        /// </summary>
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            this.model.AltezzaPannello = this.Height;
            this.model.Pannello.BottoneAttivo = "";
            this.model.StackPanelBoolProperty = true;
        }
    }
}
