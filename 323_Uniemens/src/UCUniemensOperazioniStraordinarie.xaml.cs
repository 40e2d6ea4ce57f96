/*
 * Code-behind for a view bound to a shared UniemensVVM. When loaded, it reports its own height to
 * the model and hides the model's Pannello element.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensOperazioniStraordinarie.xaml
    /// </summary>
    public partial class UCUniemensOperazioniStraordinarie : UserControl
    {

        private UniemensVVM model = null;

        public UCUniemensOperazioniStraordinarie()
        {
            InitializeComponent();
        }

        public UCUniemensOperazioniStraordinarie(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Height is the value set on the control in XAML or code; if it was never set it is
            // NaN, and NaN is what AltezzaPannello receives.
            this.model.AltezzaPannello = this.Height;
            // Collapsed also takes Pannello out of layout, so it uses no space while this view is
            // shown.
            model.Pannello.Visibility = Visibility.Collapsed;
        }
    }
}
