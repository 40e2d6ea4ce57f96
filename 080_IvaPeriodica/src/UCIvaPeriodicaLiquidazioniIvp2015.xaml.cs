/*
 * The screen for the 2015 liquidation layout, bound to the shared IvaPeriodicaVVM and registered
 * on it as UCLIIVP2015. The only actions are leaving and updating, and both go to the model.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using LibreriaContabilita.VVModel;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using IvaPeriodica.VVModel;

namespace IvaPeriodica
{
    public partial class UCIvaPeriodicaLiquidazioniIvp2015 : UserControl
    {
        IvaPeriodicaVVM model = null;

        #region Costruttori
        public UCIvaPeriodicaLiquidazioniIvp2015()
        {
        }
        /// <summary>
        /// This is the overload that builds the control and links the model; the empty constructor
        /// does neither.
        /// </summary>
        public UCIvaPeriodicaLiquidazioniIvp2015(IvaPeriodicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCLIIVP2015 = this;
        }
        #endregion

        #region Gestione Eventi
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
        /// <summary>
        /// Saving is the model's Aggiorna, the same call used by the other liquidation screens.
        /// </summary>
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }
        #endregion

    }




}
