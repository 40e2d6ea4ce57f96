/*
 * Dialog bound to a shared MovimentiMagazzinoVVM. It focuses cboDocmag on load, and OK sets
 * DialogResult to true before closing.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoDocumentiFirmati.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoDocumentiFirmati : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoDocumentiFirmati()
        {
        }

        public WPFMovimentiMagazzinoDocumentiFirmati(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cboDocmag.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // A ShowDialog caller then receives true. Closing the window any other way leaves the
            // result false.
            this.DialogResult=true;
            this.Close();
        }
    }
}
