/*
 * Shows the rows that CaricaUniemensdipDebitoCredito loads into the shared UniemensVVM, which is
 * also the binding DataContext. On load it also passes the control's height to the model, and a
 * double-click on the list asks the model to open the page for a row. Unlike the other list views,
 * it leaves the side panel's visibility unchanged.
 */
using Controlli;
using System.Reflection.Metadata;
using Uniemens.Model;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensDebitoCreditoVisualizza.xaml
    /// </summary>
    public partial class UCUniemensDebitoCreditoVisualizza : System.Windows.Controls.UserControl
    {
        UniemensVVM model = null;
        public UCUniemensDebitoCreditoVisualizza()
        {
            InitializeComponent();
        }
        public UCUniemensDebitoCreditoVisualizza(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageUniemensdipDebitoCredito();
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CaricaUniemensdipDebitoCredito();
            model.AltezzaPannello = this.Height;
        }
    }
}
