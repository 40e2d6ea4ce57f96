/*
 * Centered window that shows document data bound to the shared view model and closes on OK.
 */
using FatturazioneElettronica.VVModel;
using System.Windows;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFDatiDocumento.xaml
    /// </summary>
    public partial class WPFDatiDocumento : Window
    {
        private FatturazioneElettronicaVVM model;
        public WPFDatiDocumento() {}
        /// <summary>
        /// The model is used only as the DataContext; the window makes no calls into it.
        /// </summary>
        public WPFDatiDocumento(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
