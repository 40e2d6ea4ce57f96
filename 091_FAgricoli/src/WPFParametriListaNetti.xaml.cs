/*
 * Dialog window bound to the shared FAgricoliVVM. When it closes, the caller can read
 * DialogResult, which is true after Ok and false after Annulla. On load, it puts focus on
 * txtNumeroAssegno.
 */
using System.Windows;
using FAgricoli.VVModel;
using System.Windows.Controls;


namespace FAgricoli
{
    /// <summary>
    /// Interaction logic for WPFParametriListaNetti.xaml
    /// </summary>
    public partial class WPFParametriListaNetti : Window
    {
        private FAgricoliVVM model = null;
        public WPFParametriListaNetti()
        {
            InitializeComponent();
        }
        public WPFParametriListaNetti(FAgricoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOk_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // WPF accepts a DialogResult only on a window opened with ShowDialog and throws
            // InvalidOperationException otherwise.
            DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            DialogResult = false;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtNumeroAssegno.Focus();
        }
    }
}
