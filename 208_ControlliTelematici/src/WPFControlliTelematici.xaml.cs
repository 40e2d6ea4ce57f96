/*
 * Window that shows the view-model it receives as its DataContext. One button asks the model to
 * print the result through StampaEsito, and the other closes the window without touching the
 * model.
 */
using ControlliTelematici.DataAccess;
using ControlliTelematici.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ControlliTelematici
{
    /// <summary>
    /// Logica di interazione per WPFControlliTelematici.xaml
    /// </summary>
    public partial class WPFControlliTelematici : System.Windows.Window
    {
        private ControlliTelematiciVVM model;

        public WPFControlliTelematici(ControlliTelematiciVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.StampaEsito();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
