/*
 * The opening screen of the periodic VAT module. It shares the one IvaPeriodicaVVM with the other
 * screens and registers itself on it as UCLI. At load it enables the communication and liquidation
 * buttons according to the model's StampaEsercizio. When the company combo loses focus, the chosen
 * company is written to the model and to InfoGlobali before the model reloads. The other handlers
 * pass clicks and double clicks straight to model methods.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using GestioneAnagrafica.Model;
using IvaPeriodica.VVModel;
using LibreriaContabilita.Model;

namespace IvaPeriodica
{
    /// <summary>
    /// Interaction logic for UCIvaPeriodica.xaml
    /// </summary>
    public partial class UCIvaPeriodica : UserControl
    {
        IvaPeriodicaVVM model = null;
        /// <summary>
        /// The model becomes the data context and keeps a reference to this control in UCLI, so
        /// both sides hold the same pair.
        /// </summary>
        public UCIvaPeriodica(IvaPeriodicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCLI = this;
        }
        #region Gestione Eventi
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();
            // The three checks cover every year exactly once. 2016 disables both buttons, later
            // years enable only liquidation, and earlier years enable only communication. For
            // example, StampaEsercizio 2015 leaves only btnComunicazioneIVA usable. The states are
            // set only at load, so a later change of year does not update them here.
            if (model.StampaEsercizio == 2016)
            {
                btnComunicazioneIVA.IsEnabled = false;
                btnLiquidazioneIVA.IsEnabled = false;
            }
            if (model.StampaEsercizio > 2016)
            {
                btnComunicazioneIVA.IsEnabled = false;
                btnLiquidazioneIVA.IsEnabled = true;
            }
            if (model.StampaEsercizio < 2016)
            {
                btnComunicazioneIVA.IsEnabled = true;
                btnLiquidazioneIVA.IsEnabled = false;
            }
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("IvaPeriodica");
        }


        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The item is cast with as, and the next lines read Id and RagionprineVane from it, so
            // a company must be selected when focus leaves the combo.
            model.AziendaCorrente = cmbAzienda.SelectedItem as Aziende;
            // The global current company is set here so other pages see the same choice before the
            // model reloads bridator data.
            InfoGlobali.IdAziendaCorrente = (short?)model.AziendaCorrente.Id;
            InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            // ImpostaAzienda runs last, once both the model and InfoGlobali hold the new company.
            model.ImpostaAzienda();
        }
        #endregion

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            //Controllo se trovo delle liquidazioni per l'esercizio scelto
            model.ControlloDatiEsercizio();
        }

        private void lstIvaper_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected row is cast directly to Liquidazioneiva and passed to the model as it
            // is.
            model.ModificaIvaPeriodica((Liquidazioneiva)lstIvaper.SelectedItem);
        }

        private void btnComunicazioneIVA_Click(object sender, RoutedEventArgs e)
        {
            // This repeats the load-time rule: only years up to 2015 reach ComunicazioneIVA, and
            // later years return without doing anything.
            if (model.StampaEsercizio <= 2015)
            {
                model.ComunicazioneIVA();
            }
            else
            {
                return;
            }
        }

        private void btnLiquidazioneIVA_Click(object sender, RoutedEventArgs e)
        {
            // Unlike the communication handler, this one has no year check; the enabled state set
            // at load is its only gate.
            model.GestioneLiquidazioneIva();
        }

    }




}
