/*
 * Dialog for changing article prices, bound to the shared ArticoliVVM. Pressing OK sets
 * DialogResult to true, so the caller can tell a confirmation from the window simply being closed.
 */
using Articoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    // =================
    // FORM MODIFICA PREZZI
    // =================
    public partial class WPFArticoliModificaPrezzi : Window
    {
        private ArticoliVVM model = null;

        public WPFArticoliModificaPrezzi()
        {
        }

        public WPFArticoliModificaPrezzi(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtPercentuale.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // In WPF, setting DialogResult throws unless the window was opened with ShowDialog.
            DialogResult = true;
            this.Close();
        }
    }
}
