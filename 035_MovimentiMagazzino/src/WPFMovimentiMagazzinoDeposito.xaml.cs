/*
 * Dialog bound to a shared MovimentiMagazzinoVVM. It focuses cmbDeposito when loaded, and the OK
 * button sets DialogResult to true so a ShowDialog caller can tell confirmation apart from the
 * window being closed another way.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoDeposito.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoDeposito : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoDeposito()
        {
        }

        public WPFMovimentiMagazzinoDeposito(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // With focus on the combo box, the user can pick a value from the keyboard straight
            // away.
            cmbDeposito.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
