/*
 * Small modal dialog bound to the shared model. It focuses the cboDocmag combo on load and, on OK,
 * sets DialogResult to true and closes.
 */
using System.Windows;
using System.Windows.Controls;
using MovimentiMagazzino.VVModel;
using Libreria;

namespace MovimentiMagazzino
{
    public partial class WPFMovimentiMagazzinoVaia : Window
    {
        private MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoVaia()
        {

        }

        public WPFMovimentiMagazzinoVaia(MovimentiMagazzinoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.cboDocmag.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Closing through the window frame leaves DialogResult unset, so ShowDialog returns
            // false; only OK returns true.
            this.DialogResult = true;
            this.Close();
        }

    }
}
