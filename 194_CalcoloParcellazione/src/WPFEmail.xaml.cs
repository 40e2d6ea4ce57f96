/*
 * Send-confirmation dialog over the shared view model, whose ShowDialog reports whether the user
 * confirmed the send.
 */
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.VVModel;
using CodiceNumerazione = Libreria.Varie;
using System.Windows;
using System.Windows.Controls;

namespace CalcoloParcellazione
{
    public partial class WPFEmail : Window
    {
        CalcoloParcellazioneVVM model = null;
        bool esito = false;

        public WPFEmail(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        
        /// <summary>
        /// Hides Window.ShowDialog and returns esito instead; closing the window any way other than
        /// ConfermaInvio leaves it false. Called through a Window reference, the base version runs
        /// instead.
        /// </summary>
        public new bool ShowDialog()
        {
            base.ShowDialog();

            return esito;
        }

        private void ConfermaInvio(object sender, RoutedEventArgs e)
        {
            esito = true;
            this.Close();
        }

        private void Esci(object sender, RoutedEventArgs e)
        {
            esito = false;
            this.Close();
        }
    }
}
