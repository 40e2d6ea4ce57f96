/*
 * Code-behind for the main cash register panel: each button click, the register combo selection
 * and two right-click gestures are forwarded to the shared RegistratoreCassaVVM, which holds the
 * logic. The constructor taking the model must be used, since it loads the XAML, binds the model
 * as DataContext and registers the control in model.UCRT. On load, two buttons are shown or hidden
 * by module activation and debug mode.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using RegistratoreCassa.VVModel;
using System.Printing;
using System.Windows.Threading;
using System.Windows.Controls.Primitives;

namespace RegistratoreCassa
{
    public partial class UCRegistratoreCassa : UserControl
    {
        /// <summary>
        /// Shared view model received from the page; null until the model-taking constructor runs.
        /// </summary>
        RegistratoreCassaVVM model = null;

        /// <summary>
        /// Leaves the XAML unloaded and model null, so a control built this way has no content and
        /// no handlers.
        /// </summary>
        public UCRegistratoreCassa()
        {
        }

        public UCRegistratoreCassa(RegistratoreCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Publishing itself in UCRT lets the model reach this control; it is set after
            // InitializeComponent so the named elements already exist.
            model.UCRT = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The paperless-receipt button appears only when module 81 is active as of today;
            // Hidden still keeps bridator slot in the wrap layout.
            if (Libreria.Varie.controlloattivazionemodulo(81, DateTime.Today) == true)
                btnPDF.Visibility = Visibility.Visible;
            else
                btnPDF.Visibility = Visibility.Hidden;

            // btnEpson, which triggers DownloadAggiornamentoEpson, is offered only in debug mode;
            // like btnPDF it is Hidden, not Collapsed, so the layout keeps its place.
            if (InfoGlobali.ModalitaDebug == true)
                btnEpson.Visibility = Visibility.Visible;
            else
                btnEpson.Visibility = Visibility.Hidden;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page by its name through InfoGlobali, unlike the sub-panels, which
            // call model.ChiudiPagina instead.
            InfoGlobali.ChiudiPagina("RegistratoreCassa");
        }

        private void CmbRC_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Any selection change, including one made from code, reselects the register in the
            // model.
            model.SelezionaRegistratore();
        }

        private void btnRapportoRC_Click(object sender, RoutedEventArgs e)
        {
            model.RapportoRC();
        }

        private void btnChiusuraRC_Click(object sender, RoutedEventArgs e)
        {
            model.ChiusuraRC();
        }

        /// <summary>
        /// Right-clicking the closure button reselects the register, the same call as a combo
        /// change, instead of running the closure.
        /// </summary>
        private void btnChiusuraRC_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.SelezionaRegistratore();
        }

        private void btnSospesiRC_Click(object sender, RoutedEventArgs e)
        {
            model.InviiSospesi();
        }

        private void btnInvioRC_Click(object sender, RoutedEventArgs e)
        {
            model.InvioCorrispettiviSospesi();
        }

        private void btnRistampaInvioRT_Click(object sender, RoutedEventArgs e)
        {
            model.RistampaInviiRT();
        }

        private void btnAnnullamento_Click(object sender, RoutedEventArgs e)
        {
            model.AnnullamentoDocumento();
        }

        private void btnStorno_Click(object sender, RoutedEventArgs e)
        {
            model.StornoDocumento();
        }

        private void btnAnnulloCorrente_Click(object sender, RoutedEventArgs e)
        {
            model.btnAnnulloCorrente();
        }

        private void btnAperturaCassetto_Click(object sender, RoutedEventArgs e)
        {
            model.AperturaCassettoRC();
        }

        private void btnGiornaleElettronico_Click(object sender, RoutedEventArgs e)
        {
            model.GiornaleElettronico();
        }

        private void btnStampaChiusura_Click(object sender, RoutedEventArgs e)
        {
            model.StampaChiusura();
        }

        private void btnLotteria_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneLotteria();
        }

        private void btnPDF_Click(object sender, RoutedEventArgs e)
        {
            model.DematerializzazioneScontrino();
        }

        /// <summary>
        /// Handler names here differ from the model methods they call: this one runs FuoriServizio,
        /// and btnCustom1015 runs Errore1015.
        /// </summary>
        private void btnCustom6402_Click(object sender, RoutedEventArgs e)
        {
            model.FuoriServizio();
        }

        private void btnCambioData_Click(object sender, RoutedEventArgs e)
        {
            model.CambioData();
        }

        private void btnCustom1015_Click(object sender, RoutedEventArgs e)
        {
            model.Errore1015();
        }

        private void btnLog_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaLog();
        }

        private void btnComando_Click(object sender, RoutedEventArgs e)
        {
            model.EseguiComando();
        }

        /// <summary>
        /// As on the closure button, a right click reselects the register instead of running the
        /// command.
        /// </summary>
        private void btnComando_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.SelezionaRegistratore();
        }

        /// <summary>
        /// The four Abilita handlers and the three Richiamo handlers below follow the same pattern:
        /// they pass no arguments and ignore no result, so all state is taken from the bound model.
        /// </summary>
        private void btnCustomAbilita_Click(object sender, RoutedEventArgs e)
        {
            model.CustomAbilita();
        }

        private void btnHydraAbilita_Click(object sender, RoutedEventArgs e)
        {
            model.HydraAbilita();
        }

        private void btnEpsonAbilita_Click(object sender, RoutedEventArgs e)
        {
            model.EpsonAbilita();
        }

        private void btnOlivettiAbilita_Click(object sender, RoutedEventArgs e)
        {
            model.OlivettiAbilita();
        }

        private void btnCodiciIVA_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoCodiciIVA();
        }

        private void btnTipiIncassi_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoTipiIncassi();
        }

        private void btnStampanti_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoStampanti();
        }

        private void btnEpson_Click(object sender, RoutedEventArgs e)
        {
            model.DownloadAggiornamentoEpson();
        }
    }
}
