using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensAutorizCIGVisualizza : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensAutorizCIGVisualizza()
        {
            InitializeComponent();
        }

        public UCUniemensAutorizCIGVisualizza(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// This runs on every Loaded event, so the list reloads each time the control re-enters the
        /// tree, and bridator Height goes to the model.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaUniemensdipAutorizCIG();
            model.AltezzaPannello = Height;
        }

        /// <summary>
        /// No clicked item is passed from here; the model chooses the entry to open.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUniemensdipAutorizCIG();
        }
    }
}
