/*
 * Modal window bound to the shared GestioneSospesiVVM that puts focus on cboPagamento when loaded.
 * OK sets DialogResult to true and closes, which is the only path that makes ShowDialog return
 * true.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneSospesi.VVModel;

namespace GestioneSospesi
{
    public partial class WPFGestioneSospesiPAgamento : Window
    {
        private GestioneSospesiVVM model = null;

        public WPFGestioneSospesiPAgamento()
        {
        }

        public WPFGestioneSospesiPAgamento(GestioneSospesiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cboPagamento.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
    }
}
