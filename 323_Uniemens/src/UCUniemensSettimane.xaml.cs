/*
 * Code-behind for a weeks view bound to a shared UniemensVVM. When loaded, it reports its height
 * to the model. Double-clicking a week text box hands that box to CambiaTipoCopertura.
 */
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensSettimane : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensSettimane()
        {
            InitializeComponent();
        }

        public UCUniemensSettimane(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
           
        }

        /// <summary>
        /// Every box whose XAML wires this handler ends up here. The model receives the control
        /// itself, not a value read from it.
        /// </summary>
        private void txtTC_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.TextBox c = (sender as Controlli.TextBox);
           
            // A sender that is not a Controlli.TextBox makes the as-cast yield null and is
            // ignored.
            if (c == null) return;

            model.CambiaTipoCopertura(c);
          
        }
        
    }
}
