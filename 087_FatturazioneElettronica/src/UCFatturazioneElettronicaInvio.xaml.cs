/*
 * Send-side screen for electronic invoicing that forwards every button and selection to a shared
 * FatturazioneElettronicaVVM and adjusts control visibility when it loads. The constructor that
 * takes the model sets it as the DataContext for the XAML bindings and stores this control in
 * model.UCIN. The send, rebuild, print, folder and site actions are single model calls. The
 * rebuild action first sets two model flags and then reuses the normal send entry point.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for UCFatturazioneElettronicaInvio.xaml
    /// </summary>
    public partial class UCFatturazioneElettronicaInvio : UserControl
    {
        /// <summary>
        /// View model shared with the other screens; it is assigned only by the constructor that
        /// takes it.
        /// </summary>
        private FatturazioneElettronicaVVM model = null;
        public UCFatturazioneElettronicaInvio()
        {
        }
        public UCFatturazioneElettronicaInvio(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            model.UCIN = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Hidden rather than Collapsed, so the button keeps its layout space; it is shown for
            // license value "9999" or in debug.
            if (Libreria.InfoGlobali.LicenzaUso == "9999" || model.Debug) btnSitoAdl.Visibility = Visibility.Visible;
            else btnSitoAdl.Visibility = Visibility.Hidden;
            // The rebuild button is only ever made visible here, never hidden, so bridator default
            // visibility comes from the XAML.
            if (Libreria.InfoGlobali.LicenzaUso == "9999" || model.Debug || model.CtrCollegaPortale(model.FE, model.FEAnno, false)) btnRicrea.Visibility = Visibility.Visible;


            // Both TDP controls are hidden first, so they stay hidden unless the license value is
            // "21" or debug is on.
            lblTDP.Visibility = Visibility.Hidden;
            txtTDP.Visibility = Visibility.Hidden;
            if (Libreria.InfoGlobali.LicenzaUso == "21" || model.Debug)
            {
                lblTDP.Visibility = Visibility.Visible;
                txtTDP.Visibility = Visibility.Visible;
            }
        }


        #region Azioni
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("FatturazioneElettronica");
        }

        /// <summary>
        /// On company change the company is reloaded first and then the account id with code "V";
        /// the receive screen uses "A" instead.
        /// </summary>
        private void ComboRicerca_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            model.ImpostaAziendaFE();
            model.ImpostaIdAccount("V");
        }
        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            model.InvioDocumenti();
        }

        private void btnSito_Click(object sender, RoutedEventArgs e)
        {
            model.SitoTeltaLix("P");
        }

        /// <summary>
        /// A right-click on the same site button passes "D" instead of the left-click "P".
        /// </summary>
        private void btnSito_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.SitoTeltaLix("D");
        }

        private void btnSitoAdl_Click(object sender, RoutedEventArgs e)
        {
            model.SitoTeltaLix("A");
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
        /// Both flags must be set before InvioDocumenti, because that shared send method is what
        /// runs the rebuild; nothing here resets them afterwards.
        /// </summary>
        private void btnRicrea_Click(object sender, RoutedEventArgs e)
        {
            model.swRicreaXml = true;
            model.TipoDocumenti = "R";
            model.InvioDocumenti();
        }
        #endregion

    }

}
