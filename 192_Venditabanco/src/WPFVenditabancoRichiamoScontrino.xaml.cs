/*
 * Modal prompt whose DataContext is the view model itself rather than the window, so its XAML
 * bindings, such as the one on txtDataScontrino, resolve against model properties. Ok only closes
 * the window with DialogResult true; the window reads none of the values itself.
 */
using LibreriaMagazzino.Model;
using System.Windows;
using Venditabanco.VVModel;

namespace Venditabanco
{
    public partial class WPFVenditabancoRichiamoScontrino : Window
    {
        private VenditabancoVVM model = null;
        public WPFVenditabancoRichiamoScontrino()
        {
        }
        public WPFVenditabancoRichiamoScontrino(VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtDataScontrino.Focus();

        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
