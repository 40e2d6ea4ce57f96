/*
 * Hosts the CIG authorization entry form bound to the shared view model, and on load focuses the
 * number box and hands the control's Height to the model as panel height.
 */
using System.Windows;
using System.Windows.Controls;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensAutorizCIG : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensAutorizCIG()
        {
            InitializeComponent();
        }

        public UCUniemensAutorizCIG(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtNumAutorizz.Focus();
            model.AltezzaPannello = Height;
        }
    }
}
