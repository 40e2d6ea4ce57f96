/*
 * A liquidation detail screen bound to the shared IvaPeriodicaVVM, which it registers on as
 * UCLILI. The constructor reads the model's LiquidazioneIva, so that object must be set before
 * this control is built. Exit, update, delete and IVP clicks each call one model method.
 */
using System.Windows;
using System.Windows.Controls;
using IvaPeriodica.VVModel;
using Controlli;

namespace IvaPeriodica
{
    /// <summary>
    /// Interaction logic for UCIvaPeriodicaLiquidazioni.xaml
    /// </summary>
    public partial class UCIvaPeriodicaLiquidazioni : UserControl
    {
        IvaPeriodicaVVM model = null;

        #region Costruttori
        public UCIvaPeriodicaLiquidazioni()
        {
        }
        /// <summary>
        /// The parameterless constructor above does not call InitializeComponent, so only this
        /// overload builds the visual tree.
        /// </summary>
        public UCIvaPeriodicaLiquidazioni(IvaPeriodicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Hidden, rather than Collapsed, keeps the IVP button's space in the layout, so the
            // other buttons do not move for 2016.
            model.UCLILI = this;
            //
            // Inibisco il pulsante dell'IVP per l'esercizio 2016
            //
            if (model.LiquidazioneIva.Esercizio == 2016) btnIvp.Visibility = Visibility.Hidden;
        }
        #endregion
        #region Gestione Eventi
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The cursor starts in the first VAT variation field.
            txtVariazioneIvaC.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Leaving goes through the model, not the control, so the model decides which screen
            // to return to.
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void btnIvp_Click(object sender, RoutedEventArgs e)
        {
            model.IvaPeriodica();
        }
        #endregion

    }

}
