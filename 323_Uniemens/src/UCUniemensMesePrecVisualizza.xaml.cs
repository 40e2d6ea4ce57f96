/*
 * Code-behind for a view of the previous month's Uniemens data. Both actions go to the UniemensVVM
 * passed to the constructor: loading the data when the view is shown, and opening a detail page on
 * a list double-click. That model is also the DataContext for bindings.
 */
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensMesePrecVisualizza.xaml
    /// </summary>
    public partial class UCUniemensMesePrecVisualizza : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensMesePrecVisualizza()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The handlers below use model, so the control must be built through this constructor for
        /// them to work.
        /// </summary>
        public UCUniemensMesePrecVisualizza(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Nothing is passed to the model, so which page opens depends on state the model already
        /// holds.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUniemensdipendenteMesePrecente();
        }

        /// <summary>
        /// The load runs on every Loaded event, so the data is read again each time the control
        /// enters the visual tree.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaUniemensMesePrecedente();
        }
    }
}
