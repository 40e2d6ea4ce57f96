/*
 * Esistenze view driven by the shared view model. Exit, lot search, print and Excel export each
 * call one view-model method, and the print runs on a normal click and on a right mouse press.
 */
using Controlli;
using SituazioneScadenzeLottiMatricole.DataAccess;
using SituazioneScadenzeLottiMatricole.Model;
using SituazioneScadenzeLottiMatricole.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Media.Animation;

namespace SituazioneScadenzeLottiMatricole
{
    ///<summary>
    /// Gestione della situazione lotti/matricole
    ///</summary>
    public partial class UCSituazioneScadenzeLottiMatricoleEsistenze : UserControl
    {
        #region Proprietà
        private SituazioneScadenzeLottiMatricoleVVM model = null;
        #endregion

        #region Costruttori
        /// <summary>
        /// Builds no XAML content and leaves model null; only the constructor below loads the
        /// layout and sets the view model.
        /// </summary>
        public UCSituazioneScadenzeLottiMatricoleEsistenze()
        {
        }

        public UCSituazioneScadenzeLottiMatricoleEsistenze(SituazioneScadenzeLottiMatricoleVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Binding source for the XAML; the field above keeps the same instance for the
            // handlers.
            this.DataContext = model;
        }
        #endregion

        #region Eventi/Metodi
        private void btnEsci_Click(object sender, RoutedEventArgs e) { model.EsciPageGestione(); }
        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaEsistenze();
        }
        /// <summary>
        /// A right press gives the same print as the normal click, with no variant.
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.StampaEsistenze();
        }
        private void btnExcel_Click(object sender, RoutedEventArgs e)
        {
            model.ExcelEsistenze();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaLotto();
        }
    }
}
