/*
 * Receipt-update window bound to the shared view model. Its only action disables OK and closes the
 * window.
 */
using System.Windows;
using System.Windows.Controls;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaAggiornaRicevute.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaAggiornaRicevute : Window
    {
        private FatturazioneElettronicaVVM model;

        /// <summary>
        /// Unlike the attachment-update window, this one does not register itself on the model.
        /// </summary>
        public WPFFatturazioneElettronicaAggiornaRicevute(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void OK_Click(object sender, RoutedEventArgs e)
        {
            btnOk.IsEnabled = false;
            this.Close();
        }
    }
}
