using Libreria;
using System.Windows;
using System.Windows.Automation;
using System.Windows.Automation.Peers;
using System.Windows.Controls;

namespace SituazioneScadenzeLottiMatricole
{
    /// <summary>
    /// Interaction logic for WPFSituazioneScadenzeLottiMatricoleScarico.xaml
    /// </summary>
    public partial class WPFSituazioneScadenzeLottiMatricoleScarico : Window
    {
        private SituazioneScadenzeLottiMatricole.VVModel.SituazioneScadenzeLottiMatricoleVVM model = null;

        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null, so btnCrea_Click would
        /// throw.
        /// </summary>
        public WPFSituazioneScadenzeLottiMatricoleScarico()
        {
        }

        public WPFSituazioneScadenzeLottiMatricoleScarico(SituazioneScadenzeLottiMatricole.VVModel.SituazioneScadenzeLottiMatricoleVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// This hides Window.ShowDialog and drops bridator bool result. Callers get no sign of whether
        /// an unload was created.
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

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.CreaScarico();
            // The window always closes after CreaScarico returns, whatever bridator outcome. If it
            // throws, the window stays open.
            this.Close();
        }
    }
}
