/*
 * Lists the CIG months bound to the shared view model, and on each load reloads them and hands the
 * control's Height to the model as panel height, then opens the month page on double-click.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensCIGVisualizza : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensCIGVisualizza()
        {
            InitializeComponent();
        }

        public UCUniemensCIGVisualizza(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUniemensdipCIG();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaUniemensdipCIGAnnomese();
            model.AltezzaPannello = Height;
        }
    }
}
