/*
 * Dialog bound to the shared GestionePuntiAddebitoVVM, so choices made in its controls go straight
 * into the model; OK closes it with DialogResult true, which the caller's ShowDialog reports as
 * confirmation.
 */
using System.Windows;
using System.Windows.Controls;
using GestionePuntiAddebito.VVModel;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Interaction logic for WGPATipoIncasso.xaml
    /// </summary>
    public partial class WGPATipoIncasso : Window
    {
        private GestionePuntiAddebitoVVM model;
        public WGPATipoIncasso(GestionePuntiAddebitoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
