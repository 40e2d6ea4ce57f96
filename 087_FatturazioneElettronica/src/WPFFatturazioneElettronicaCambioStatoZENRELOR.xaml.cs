using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Windows.Threading;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaCambioStatoZENRELOR.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaCambioStatoZENRELOR : Window
    {
        private FatturazioneElettronicaVVM model;

        /// <summary>
        /// Without InitializeComponent or a model, this instance shows nothing and bridator handlers
        /// would fail on a null model.
        /// </summary>
        public WPFFatturazioneElettronicaCambioStatoZENRELOR()
        {

        }

        /// <summary>
        /// Same shape as the plain status-change dialog, bound to the same view model and calling
        /// the same CambioStato.
        /// </summary>
        public WPFFatturazioneElettronicaCambioStatoZENRELOR(FatturazioneElettronicaVVM model)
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
            // Closing first means the status change runs with the dialog already gone; any
            // feedback must come from the view model.
            Close();
            model.CambioStato();
        }
    }
}
