/*
 * Modal window bound to the shared GestioneSospesiVVM. Its only logic is the OK button, which sets
 * DialogResult to true and closes, so a ShowDialog caller gets true only through that button.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneSospesi.VVModel;

namespace GestioneSospesi
{
    public partial class WPFGestioneSospesiMive : Window
    {
        private GestioneSospesiVVM model = null;

        public WPFGestioneSospesiMive()
        {
        }

        public WPFGestioneSospesiMive(GestioneSospesiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
    }
}
