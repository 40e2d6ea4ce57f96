/*
 * Print dialog bound to the shared model. OK closes the window and then asks the model to print
 * the menu.
 */
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace MenuHotel
{
    /// <summary>
    /// Logica di interazione per WPFMenuHotelStampa.xaml
    /// </summary>
    public partial class WPFMenuHotelStampa : Window
    {
        private VVModel.MenuHotelVVM model = null;

        public WPFMenuHotelStampa()
        {
            InitializeComponent();
        }
        public WPFMenuHotelStampa(VVModel.MenuHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            Close();

            model.StampaMenu();
        }
    }
}
