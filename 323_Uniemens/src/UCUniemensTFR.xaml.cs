/*
 * Code-behind for a TFR view bound to the UniemensVVM given to its constructor. Its only behavior
 * is reporting its height to the model when loaded.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensTFR.xaml
    /// </summary>
    public partial class UCUniemensTFR : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensTFR()
        {
            InitializeComponent();
        }

        public UCUniemensTFR(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // model must come from the second constructor before Loaded fires. Height is NaN
            // unless it was set in XAML or code.
            this.model.AltezzaPannello = this.Height;
        }
    }
}
