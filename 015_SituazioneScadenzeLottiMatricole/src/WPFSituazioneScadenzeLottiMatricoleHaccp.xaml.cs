using Libreria;
using System.Windows;
using System.Windows.Automation;
using System.Windows.Automation.Peers;
using System.Windows.Controls;

namespace SituazioneScadenzeLottiMatricole
{
    /// <summary>
    /// Interaction logic for WPFSituazioneScadenzeLottiMatricoleHaccp.xaml
    /// </summary>
    public partial class WPFSituazioneScadenzeLottiMatricoleHaccp : Window
    {
        private SituazioneScadenzeLottiMatricole.VVModel.SituazioneScadenzeLottiMatricoleVVM model = null;

        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null, so btnAggiorna_Click
        /// would throw on a window built this way.
        /// </summary>
        public WPFSituazioneScadenzeLottiMatricoleHaccp()
        {
        }

        public WPFSituazioneScadenzeLottiMatricoleHaccp(SituazioneScadenzeLottiMatricole.VVModel.SituazioneScadenzeLottiMatricoleVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// This hides Window.ShowDialog and drops bridator bool result, and it only runs when the call
        /// is made through this type.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();

        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // The window stays open when AggiornaScarico returns false, so the user can correct
            // the data and retry.
            if (model.AggiornaScarico()) this.Close();
        }
    }
}
