/*
 * A dialog for changing a typology, bound to the shared RisorseVVM. Loading focuses the typology
 * combo. OK sets DialogResult to true, which closes a window shown with ShowDialog and reports
 * acceptance to the caller.
 */
using Risorse.Model;
using Risorse.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Risorse
{
    public partial class WPFCambioTipologia : Window
    {
        RisorseVVM model;
        public WPFCambioTipologia(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cbrTipologia.Focus();
        }
    }
}
