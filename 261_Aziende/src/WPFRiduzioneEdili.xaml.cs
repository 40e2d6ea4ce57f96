/*
 * Modal dialog bound to the caller's AziendeVVM: one button confirms, the other cancels and clears
 * RiduzioneEdileCorrente.
 */
using Aziende.VVModel;
using System.Windows;

namespace Aziende
{
    public partial class WPFRiduzioneEdili : Window
    {
        AziendeVVM model;
        public WPFRiduzioneEdili(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = System.Windows.WindowStartupLocation.CenterOwner;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult closes a window opened with ShowDialog and returns true to the
            // caller.
            DialogResult = true;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            // The caller shares this model, so after cancel it finds RiduzioneEdileCorrente null.
            model.RiduzioneEdileCorrente = null;
        }
    }
}
