/*
 * Dialog bound to the shared PrimanotaVVM that opens with focus on cmbSottoconto. OK closes it
 * with DialogResult true, while cancel just closes it, so ShowDialog returns false to the caller.
 */
using System.Windows;
using System.Windows.Controls;

namespace Primanota
{
    /// <summary>
    /// Interaction logic for WPFPrimanotaIncpagSottoconto.xaml
    /// </summary>
    public partial class WPFPrimanotaIncpagSottoconto : Window
    {
        private Primanota.VVModel.PrimanotaVVM model = null;
        public WPFPrimanotaIncpagSottoconto()
        {
        }

        public WPFPrimanotaIncpagSottoconto(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbSottoconto.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult here is what lets the ShowDialog caller tell confirmation from
            // cancellation.
            this.DialogResult = true;
            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

    }
}
