/*
 * Dialog centred on screen and bound to AziendeVVM. Its only handler ends it.
 */
using System.Windows;
using System.Windows.Controls;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per WPFAttivitaReferenteUnico.xaml
    /// </summary>
    public partial class WPFAttivitaReferenteUnico : Window
    {
        Aziende.VVModel.AziendeVVM model;
        public WPFAttivitaReferenteUnico(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // DialogResult is false here, so a caller testing ShowDialog gets false even after
            // this button.
            this.DialogResult = false;
        }
    }
}
