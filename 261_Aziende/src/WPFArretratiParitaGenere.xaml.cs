/*
 * Dialog bound to AziendeVVM that ends by setting DialogResult. In WPF this closes a window opened
 * with ShowDialog and becomes its return value.
 */
using System.Windows;
using Aziende.Model;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per WPFArretratiParitaGenere.xaml
    /// </summary>
    public partial class WPFArretratiParitaGenere : Window
    {
        Aziende.VVModel.AziendeVVM model;

        public WPFArretratiParitaGenere(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            // The false path also clears RiduzioneEdileCorrente, so a cancelled dialog leaves the
            // model with no current record there.
            model.RiduzioneEdileCorrente = null;
        }
    }
}
