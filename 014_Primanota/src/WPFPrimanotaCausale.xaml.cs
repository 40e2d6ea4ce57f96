/*
 * Dialog bound to the shared PrimanotaVVM that opens with focus on cmbCausale. OK closes it with
 * DialogResult true, while cancel closes it without setting DialogResult, so ShowDialog returns
 * false.
 */
using System.Windows;
using System.Windows.Controls;

namespace Primanota
{
    /// <summary>
    /// Interaction logic for WPFPrimanotaCausale.xaml
    /// </summary>
    public partial class WPFPrimanotaCausale : Window
    {
        private Primanota.VVModel.PrimanotaVVM model = null;
        public WPFPrimanotaCausale()
        {
        }

        public WPFPrimanotaCausale(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbCausale.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // This is the only path that sets DialogResult, so it alone tells the ShowDialog
            // caller the choice was confirmed.
            this.DialogResult = true;
            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

    }
}
