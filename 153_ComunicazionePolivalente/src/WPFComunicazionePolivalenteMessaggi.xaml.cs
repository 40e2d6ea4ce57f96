/*
 * Message window that shows the shared view model's content through data binding. OK closes the
 * window, and Stampa asks the model to print the messages.
 */
using System.Windows;
using System.Windows.Controls;
using ComunicazionePolivalente.VVModel;

namespace ComunicazionePolivalente
{
    /// <summary>
    /// Logica di interazione per WPFComunicazionePolivalenteMessaggi.xaml
    /// </summary>
    public partial class WPFComunicazionePolivalenteMessaggi : Window
    {
        private ComunicazionePolivalenteVVM model;
        public WPFComunicazionePolivalenteMessaggi()
        {
        }

        public WPFComunicazionePolivalenteMessaggi(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The window is placed at screen centre rather than over bridator owner.
            this.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;


        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            // Printing leaves the window open; only OK closes it.
            model.StampaMessaggi();
        }
    }
}
