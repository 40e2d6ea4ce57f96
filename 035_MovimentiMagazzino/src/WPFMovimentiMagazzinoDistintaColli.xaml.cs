/*
 * Window that exposes a shared MovimentiMagazzinoVVM as its DataContext so its XAML bindings
 * display the model's data. The OK button only closes it, without setting DialogResult.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoDistintaColli.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoDistintaColli : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoDistintaColli()
        {
        }

        public WPFMovimentiMagazzinoDistintaColli(MovimentiMagazzinoVVM model)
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
