/*
 * Modal dialog bound to the shared DelegheVVM that puts focus on cmbSezione once loaded. OK sets
 * DialogResult to true, which closes it and makes ShowDialog return true.
 */
using Deleghe.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Deleghe
{
    /// <summary>
    /// Interaction logic for WPFDelegheSezione.xaml
    /// </summary>
    public partial class WPFDelegheSezione : Window
    {

        private DelegheVVM model;

        public WPFDelegheSezione(DelegheVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;


            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {

            this.DialogResult = true;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus is set in Loaded because the combo cannot take focus before the window is
            // shown.
            cmbSezione.Focus();
        }
    }
}
