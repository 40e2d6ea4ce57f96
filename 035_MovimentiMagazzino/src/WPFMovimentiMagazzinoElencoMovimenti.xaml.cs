/*
 * Modal window that displays a shared MovimentiMagazzinoVVM through its DataContext bindings.
 * Apart from the exit button, which closes it, the window has no logic of its own.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoElencoMovimenti.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoElencoMovimenti : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoElencoMovimenti()
        {
        }

        public WPFMovimentiMagazzinoElencoMovimenti(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }
        /// <summary>
        /// Hides Window.ShowDialog with a void method, so the nullable bool result of the base call
        /// is discarded.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
