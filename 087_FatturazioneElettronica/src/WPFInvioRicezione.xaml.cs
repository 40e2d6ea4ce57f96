/*
 * Send and receive window that only shows the supplied view model through data binding, centred on
 * its owner; OK closes it, and the code-behind runs no other actions.
 */
using System.Windows;
using System.Windows.Controls;
using FatturazioneElettronica.VVModel;
using Libreria;
using System.Windows.Threading;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFInvioRicezione.xaml
    /// </summary>
    public partial class WPFInvioRicezione : Window
    {
        private FatturazioneElettronicaVVM model;


        public WPFInvioRicezione()
        {

        }

        public WPFInvioRicezione(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();

            this.model = model;

            // Setting DataContext makes every binding in the XAML read from this model.
            DataContext = model;

            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }


        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

    }
}
