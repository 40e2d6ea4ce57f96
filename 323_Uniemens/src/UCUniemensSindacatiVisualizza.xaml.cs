/*
 * Code-behind for a list view of Sindacati records. When loaded, the shared UniemensVVM loads the
 * records and receives the control height. A double-click on the list asks the model to open the
 * detail page.
 */
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensSindacatiVisualizza.xaml
    /// </summary>
    public partial class UCUniemensSindacatiVisualizza : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensSindacatiVisualizza()
        {
            InitializeComponent();
        }

        public UCUniemensSindacatiVisualizza(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// No item is passed along, so which record opens depends on state the model already holds.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUniemensSindacati();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The load comes before the height update and runs again on every Loaded event.
            model.CaricaUniemensSindacati();
            this.model.AltezzaPannello = this.Height;
        }
    }
}
