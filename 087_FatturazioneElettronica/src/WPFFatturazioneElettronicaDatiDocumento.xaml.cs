/*
 * Dialog for editing document data bound to the supplied view model; confirming closes the window
 * and then calls AgiornaDatiDocumento, while OK only closes without calling the model.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using FatturazioneElettronica.VVModel;
using System.Windows.Threading;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaDatiDocumento.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaDatiDocumento : Window
    {
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaDatiDocumento()
        {

        }

        public WPFFatturazioneElettronicaDatiDocumento(FatturazioneElettronicaVVM model)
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

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            // Closing happens before the model update, so the update runs after the window is
            // gone.
            Close();

            model.AgiornaDatiDocumento();
        }

    }
}
