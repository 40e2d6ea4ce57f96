/*
 * Import window bound to the supplied view model. The user picks a file or a directory, runs the
 * XML import and can print the result, all through model methods. Changing the invoice type combo
 * notifies the model.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using FatturazioneElettronica.VVModel;
using System.Windows.Threading;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaImportazione.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaImportazione : Window
    {
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaImportazione()
        {

        }

        public WPFFatturazioneElettronicaImportazione(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }


        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnImport_Click(object sender, RoutedEventArgs e)
        {
            model.ImportazioneXML();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // This is the same print call that the email window uses for its print button.
            model.StampaRisultato();
        }

        private void btnFile_Click(object sender, RoutedEventArgs e)
        {
            model.ScegliFile();
        }

        private void BtnDirectory_Click(object sender, RoutedEventArgs e)
        {
            // Passes the code "F" to the directory picker, which the email window calls with "D".
            model.ScegliDirectory("F");
        }

        /// <summary>
        /// Every change of invoice type is sent on to the model so that it can adjust bridator dependent
        /// state.
        /// </summary>
        private void CmbTipoFatture_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // No selection is passed; the model gets only the notification.
            model.SelezionaTipoFattura();
        }
    }
}
