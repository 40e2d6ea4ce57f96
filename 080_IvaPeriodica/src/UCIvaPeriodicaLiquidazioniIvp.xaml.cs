/*
 * The IVP liquidation screen, bound to the shared IvaPeriodicaVVM and registered on it as UCLIIVP.
 * On load it gives DataImpegno a default of today when the value is empty. Buttons call the model
 * for exit, file output, printing, the commitment print and unlocking. Changing the quarter combo
 * asks the model to recalculate.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using IvaPeriodica.VVModel;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using LibreriaContabilita;
using Libreria;

namespace IvaPeriodica
{
    /// <summary>
    /// Interaction logic for UCIvaPeriodicaLiquidazioniIvp.xaml
    /// </summary>
    public partial class UCIvaPeriodicaLiquidazioniIvp : UserControl
    {
        IvaPeriodicaVVM model = null;

        #region Costruttori
        public UCIvaPeriodicaLiquidazioniIvp()
        {
        }
        /// <summary>
        /// Only this overload builds the visual tree and links the model; the parameterless one
        /// does neither.
        /// </summary>
        public UCIvaPeriodicaLiquidazioniIvp(IvaPeriodicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCLIIVP = this;
        }
        #endregion

        #region Gestione Eventi

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // DataImpegno is filled only when the helper reports it null or zero, so a date
            // already stored in the model is kept on later loads.
            if (FunzioniNumeriche.IsNullOrZero<DateTime?>(model.DataImpegno)) model.DataImpegno = DateTime.Today;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnFile_Click(object sender, RoutedEventArgs e)
        {
            model.FileLiquidazioneIVA();
        }
        
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaLiquidazioneIva();
        }

        private void btnImpegno_Click(object sender, RoutedEventArgs e)
        {
            model.StampaImpegno();
        }

        private void btnSblocco_Click(object sender, RoutedEventArgs e)
        {
            model.Sblocco();
        }

        /// <summary>
        /// WPF raises SelectionChanged for changes made from code or binding as well as by the
        /// user, so CambioTrimestre can also run while the combo is being filled.
        /// </summary>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambioTrimestre();
        }
        #endregion

    }


}
