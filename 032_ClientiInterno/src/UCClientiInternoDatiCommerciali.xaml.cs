/*
 * Commercial-data panel of a client's edit page. On load it builds the registry header and runs
 * the client/supplier check. The buttons fill single fields of the current client: a license
 * number, a linked client/supplier picked from a search dialog, and a CP code. The license number
 * and CP code are created only when the field is still empty.
 */
using ClientiInterno.Model;
using ClientiInterno.VVModel;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.ViewModels;
using Libreria;
using System;
using System.Windows;
using System.Windows.Controls;


namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInternoDatiCommerciali.xaml
    /// </summary>
    public partial class UCClientiInternoDatiCommerciali : UserControl
    {
        ClientiInternoVVM model = null;

        #region Inizializzazione
        /// <summary>
        /// Necessario per il designer
        /// </summary>
        public UCClientiInternoDatiCommerciali() 
        {
        }

        public UCClientiInternoDatiCommerciali(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        #endregion

        #region Event-Handler

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "Dati commerciali";
            model.CreaPannelloAnagrafica(stackPanel1);
            // Runs after the header panel is built, every time the panel is loaded.
            model.ControlloClientiFornitori();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void comboBox1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Only billing type "P" enables the billing-months fields. Any other value, including
            // null, disables them.
            if (model.ItemCorrente.TipoFatturazione == "P")
                model.StatoMesiFatturazione = true;
            else
                model.StatoMesiFatturazione = false;
        }
        #region Licenza uso
        private void btnLicuso_Click(object sender, RoutedEventArgs e)
        {
            // A number is drawn only when the field is null or 0, so a license already assigned is
            // kept. The number comes from the "LICUSO" sequence of the current company and is cast
            // to short.
            if (model.ItemCorrente.LicenzaUso == null || model.ItemCorrente.LicenzaUso== 0)
            model.ItemCorrente.LicenzaUso = (short)Varie.GetNumerazione(
                "LICUSO",
                (int)model.AziendaCorrente.Codice,
                0,0,0,"",true);
        }
        #endregion
        #region Clifor
        private void btnRicercaclifor_Click(object sender, RoutedEventArgs e)
        {
            WPFRicercaClifor ricerca = new WPFRicercaClifor();
            ClientiFornitori clifor = ricerca.ShowDialog();
            // A null result from the dialog leaves the current link unchanged.
            if (clifor == null) return;
            model.ItemCorrente.IdClifor = clifor.Id;
            model.ItemCorrente.CodiceClifor = clifor.Codice;
        }
        private void btnCancellaclifor_Click(object sender, RoutedEventArgs e)
        {
            // Id and code are cleared together so the two fields never point to different
            // clients/suppliers.
            model.ItemCorrente.IdClifor = null;
            model.ItemCorrente.CodiceClifor = null;
        }
        #endregion
        private void btnCreaCodiceCP_Click(object sender, RoutedEventArgs e)
        {
            // An existing CP code is never regenerated.
            if (!String.IsNullOrEmpty(model.ItemCorrente.CodiceCP)) return;
            model.CreaCodiceCP();
        }


        #endregion
    }
}
