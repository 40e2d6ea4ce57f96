/*
 * Price change dialog, bound to the ArticoliVVM passed in. Focus starts on the percentage field,
 * and OK returns DialogResult true to the caller, which must have opened the window with
 * ShowDialog.
 */
using Articoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per WPFArticoliModificaPrezziHotel.xaml
    /// </summary>
    public partial class WPFArticoliModificaPrezziHotel : Window
    {
        private ArticoliVVM model = null;

        public WPFArticoliModificaPrezziHotel()
        {
        }

        public WPFArticoliModificaPrezziHotel(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtPercentuale.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            this.Close();
        }

    }
}
