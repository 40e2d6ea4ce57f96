/*
 * Shows a modal dialog bound to the shared view model, whose bindings carry the entered values.
 * Only the confirm button sets DialogResult true. The other button closes the window so that
 * ShowDialog returns false.
 */
using CarteAddebito.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace CarteAddebito
{
    /// <summary>
    /// Interaction logic for WPFCarteAddebitoQRCodeEmail.xaml
    /// </summary>
    public partial class WPFCarteAddebitoQRCodeEmail : Window
    {
        private CarteAddebitoVVM model = null;
        public WPFCarteAddebitoQRCodeEmail(CarteAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
