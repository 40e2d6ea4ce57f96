/*
 * Receive-side screen for electronic invoicing that forwards actions to the shared
 * FatturazioneElettronicaVVM and stores itself in model.UCRI. When it loads, it shows the test
 * checkbox only in debug and sets the account id with code "A". The checkbox handler enables the
 * date fields and prefills a two-month range in the model.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using FatturazioneElettronica.VVModel;


namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for UCFatturazioneElettronicaRicevi.xaml
    /// </summary>
    public partial class UCFatturazioneElettronicaRicevi : UserControl
    {
        private FatturazioneElettronicaVVM model = null;
        public UCFatturazioneElettronicaRicevi()
        {
        }
        public UCFatturazioneElettronicaRicevi(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            model.UCRI = this;
        }


        /// <summary>
        /// Outside debug the test checkbox is hidden and disabled. The account id is set again with
        /// "A" on every load, not only when the company changes.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (model.Debug)
            {
                cbxTest.Visibility = Visibility.Visible;
                cbxTest.IsEnabled = true;
            }
            else
            {
                cbxTest.Visibility = Visibility.Hidden;
                cbxTest.IsEnabled = false;
            }
            model.ImpostaIdAccount("A");
        }

        #region Azioni

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("FatturazioneElettronica");
        }
        private void btnSito_Click(object sender, RoutedEventArgs e)
        {
            model.SitoTeltaLix("P");
        }
        private void btnSito_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.SitoTeltaLix("D");
        }
        private void btnRicevi_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaDocumentoAcquisto();
        }

        private void ComboRicerca_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            model.ImpostaAziendaFE();
            model.ImpostaIdAccount("A");
        }
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRisultato();
        }
        private void BtnDirectory_Click(object sender, RoutedEventArgs e)
        {
            model.ScegliDirectory("D");
        }

        /// <summary>
        /// A right-click on the receive button runs FpRiccevuteAde instead of the normal
        /// purchase-document search.
        /// </summary>
        private void BtnRicevi_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.FpRiccevuteAde();
        }

        /// <summary>
        /// Enabled state follows swRiscarica, and swRiceviData forces the fields on. Example: in
        /// month 3, DallaData becomes day 1 of month 2 and AllaData the last day of month 3
        /// (DallaData.Month + 1), both in the current year. In January the first step is skipped
        /// and DallaData keeps its old value. If DallaData is in month 12, AllaData keeps its old
        /// value. AnnoImportazione always takes AllaData's year.
        /// </summary>
        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            txtDallaData.IsEnabled = model.swRiscarica;
            txtAllaData.IsEnabled = model.swRiscarica;
            if (model.swRiscarica ||model.swRiceviData)
            {
                if (model.swRiceviData)
                {
                    txtDallaData.IsEnabled = true;
                    txtAllaData.IsEnabled = true;
                }
                if (DateTime.Now.Month != 1)
                    model.DallaData = new DateTime(DateTime.Now.Year, DateTime.Now.Month - 1, 1);
                if (model.DallaData.Month != 12)
                    model.AllaData = new DateTime(DateTime.Now.Year, model.DallaData.Month + 1, DateTime.DaysInMonth(DateTime.Now.Year, model.DallaData.Month + 1));

                model.AnnoImportazione = model.AllaData.Year;
            }
        }

        #endregion

    }

}
