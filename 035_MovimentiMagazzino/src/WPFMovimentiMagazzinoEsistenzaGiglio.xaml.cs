/*
 * Window bound to a shared MovimentiMagazzinoVVM whose XAML bindings do all the displaying. OK
 * closes it without setting DialogResult, so a ShowDialog caller would get false.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoEsistenzaGiglio.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoEsistenzaGiglio : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoEsistenzaGiglio()
        {
        }

        public WPFMovimentiMagazzinoEsistenzaGiglio(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }


        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
