/*
 * Ritiro view shown from the shared view model. Exit, print and lot search are each delegated to a
 * single view-model method, and the control keeps no state of its own beyond the model reference.
 */
using Controlli;
using SituazioneScadenzeLottiMatricole.DataAccess;
using SituazioneScadenzeLottiMatricole.Model;
using SituazioneScadenzeLottiMatricole.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Media.Animation;

namespace SituazioneScadenzeLottiMatricole
{
    ///<summary>
    /// Gestione della situazione lotti/matricole
    ///</summary>
    public partial class UCSituazioneScadenzeLottiMatricoleRitiro : UserControl
    {
        #region Proprietà
        private SituazioneScadenzeLottiMatricoleVVM model = null;
        #endregion

        #region Costruttori
        /// <summary>
        /// Leaves model null and loads no XAML; only the constructor that takes the view model
        /// makes a working control.
        /// </summary>
        public UCSituazioneScadenzeLottiMatricoleRitiro()
        {
        }

        public UCSituazioneScadenzeLottiMatricoleRitiro(SituazioneScadenzeLottiMatricoleVVM model)
        {
            InitializeComponent();
            this.model = model;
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
            model.StampaRitiro();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Calls the same RicercaLotto as the main and Esistenze views, so the search runs on
            // the shared view model.
            model.RicercaLotto();
        }
    }
}
