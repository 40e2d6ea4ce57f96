/*
 * Scarico view over the shared view model. Loading, editing a row and the movement step are each
 * handed to a view-model method, and a double-clicked row is passed on as a ListaScarico.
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
    public partial class UCSituazioneScadenzeLottiMatricoleScarico : UserControl
    {
        #region Proprietà
        private SituazioneScadenzeLottiMatricoleVVM model = null;
        #endregion

        #region Costruttori
        /// <summary>
        /// Loads no XAML and keeps model null; the overload below is the one that builds a usable
        /// control.
        /// </summary>
        public UCSituazioneScadenzeLottiMatricoleScarico()
        {
        }

        public UCSituazioneScadenzeLottiMatricoleScarico(SituazioneScadenzeLottiMatricoleVVM model)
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
        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaScarico();
        }
        private void lstLista_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // If nothing is selected the cast gives null, and that null reaches ModificaScarico.
            model.ModificaScarico((ListaScarico)lstLista.SelectedItem);
        }

        private void btnScarica_Click(object sender, RoutedEventArgs e)
        {
            // Only this button calls MovimentoScarico, which is separate from the loading done by
            // CaricaScarico.
            model.MovimentoScarico();
        }
    }
}
