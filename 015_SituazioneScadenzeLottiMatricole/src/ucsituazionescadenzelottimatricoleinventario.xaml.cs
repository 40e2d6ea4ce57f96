/*
 * Inventario view over the shared view model. Exit, print and adjustments each call a view-model
 * method, and a right press on the adjustments button calls a different method from a normal
 * click.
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
    public partial class UCSituazioneScadenzeLottiMatricoleInventario : UserControl
    {
        #region Proprietà
        private SituazioneScadenzeLottiMatricoleVVM model = null;
        #endregion

        #region Costruttori
        /// <summary>
        /// Skips InitializeComponent and sets no model, so the control gets neither layout nor view
        /// model; the other constructor provides both.
        /// </summary>
        public UCSituazioneScadenzeLottiMatricoleInventario()
        {
        }

        public UCSituazioneScadenzeLottiMatricoleInventario(SituazioneScadenzeLottiMatricoleVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings in the XAML resolve against this shared view model.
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
            model.StampaInventario();
        }
        private void btnRettifiche_Click(object sender, RoutedEventArgs e)
        {
            model.Rettifiche();
        }
        /// <summary>
        /// A right press calls RettificheDx, not Rettifiche, so the two mouse buttons on this
        /// button reach different view-model methods.
        /// </summary>
        private void btnRettifiche_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.RettificheDx();
        }
    }
}
