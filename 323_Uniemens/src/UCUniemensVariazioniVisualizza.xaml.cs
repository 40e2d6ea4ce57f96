/*
 * Shows Uniemens variations in a WPF user control that uses a shared UniemensVVM as its data
 * context. When loaded, it has the model load the variation data and then passes the control's
 * Height to the model as the panel height. Double-clicking the list asks the model to open the
 * variation page.
 */
using System.Windows;
using Controlli;
using Libreria;
using Main;
using GestioneAnagrafica;
using Uniemens.VVModel;
using Uniemens.Model;
using System.Windows.Threading;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensVariazioniVisualizza.xaml
    /// </summary>
    public partial class UCUniemensVariazioniVisualizza : System.Windows.Controls.UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensVariazioniVisualizza()
        {
            InitializeComponent();
        }

        public UCUniemensVariazioniVisualizza(UniemensVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaUniemensdipVariazioni();

            // Height is the value set in markup or code, or NaN when none was set.
            model.AltezzaPannello = this.Height;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // The clicked row isn't passed; the model opens from bridator own state.
            model.VediPageUniemensdipVariazioni();
        }
    }
}
