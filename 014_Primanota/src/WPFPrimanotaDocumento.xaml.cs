/*
 * Dialog bound to the shared PrimanotaVVM that opens with focus on cmbClifor. OK closes it with
 * DialogResult true, while cancel just closes it, so ShowDialog returns false.
 */
using System.Windows;

namespace Primanota
{
    /// <summary>
    /// Interaction logic for WPFPrimanotaDocumento.xaml
    /// </summary>
    public partial class WPFPrimanotaDocumento : Window
    {
        private Primanota.VVModel.PrimanotaVVM model = null;
        public WPFPrimanotaDocumento()
        {
        }

        public WPFPrimanotaDocumento(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbClifor.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Only this path sets DialogResult, so the ShowDialog caller can tell confirmation
            // from cancellation.
            this.DialogResult = true;
            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

    }
}
