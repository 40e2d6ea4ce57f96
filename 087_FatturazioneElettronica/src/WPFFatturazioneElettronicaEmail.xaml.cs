/*
 * Email window bound to the supplied view model. Its buttons forward to the model to create
 * emails, print the result or pick a directory, and changing the account selection can switch the
 * model into zip-only mode.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using FatturazioneElettronica.VVModel;
using System.Windows.Threading;
using System.Net.Mail;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaEmail.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaEmail : Window
    {
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaEmail()
        {

        }

        public WPFFatturazioneElettronicaEmail(FatturazioneElettronicaVVM model)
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

        private void btnEmail_Click(object sender, RoutedEventArgs e)
        {
            model.CreazioneEmail();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRisultato();
        }

        private void BtnDirectory_Click(object sender, RoutedEventArgs e)
        {
            // Passes the code "D"; the import window calls the same method with "F".
            model.ScegliDirectory("D");
        }

        private void CmbAccount_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Example: with no account filter (null or zero) and a zip directory set, swSoloZip
            // becomes true; with account 5 the flag is left as it was, since this handler never
            // sets it to false.
            if (FunzioniNumeriche.IsNullOrZero(model.IdAccountFiltro) && !string.IsNullOrEmpty(model.DirectoryZip))
                model.swSoloZip = true;
        }
    }
}
