/*
 * Dialog for confirming a state change on the view model it is given: the model becomes the
 * DataContext for the XAML bindings, OK only closes, and the confirm button closes the window and
 * then calls CambioStato on that model.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Windows.Threading;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaCambioStato.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaCambioStato : Window
    {
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaCambioStato()
        {

        }

        public WPFFatturazioneElettronicaCambioStato(FatturazioneElettronicaVVM model)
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
            Close();
            // Close runs first, so the window is already closed when the state change executes.
            model.CambioStato();
        }
    }
}
