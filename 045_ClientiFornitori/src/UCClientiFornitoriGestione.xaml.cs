/*
 * A user control for editing the current client or supplier, bound to the shared view-model. The
 * constructor gives the nested registry control the current item's Anagrafica record as its
 * context, along with lookup lists for its combos. Each later change of that context is copied
 * back into ItemCorrente.Anagrafica, so both always point at the same record. On load the control
 * sets the panel height, builds the button panel, selects the "Anagrafica" button and runs the
 * search. The QR button opens a modal window on the current registry record.
 */
using System.Windows;
using System.Windows.Controls;
using ClientiFornitori.Model;
using Libreria;
using ClientiFornitori.VVModel;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriGestione.xaml
    /// </summary>
    public partial class UCClientiFornitoriGestione : UserControl
    {
        // -------------------------------------------
        // VARIABILI
        // -------------------------------------------
        private ClientiFornitoriVVM model = null;

        // -------------------------------------------
        // COSTRUTTORI
        // -------------------------------------------

        public UCClientiFornitoriGestione()
        {
        }

        /// <summary>
        /// The nested registry control gets the current item's registry record as bridator own data
        /// context, not the view-model.
        /// </summary>
        public UCClientiFornitoriGestione(ClientiFornitoriVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;

            this.UCAnagrafica.DataContext = this.model.ItemCorrente.Anagrafica;
            this.UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
            this.UCAnagrafica.CmbTipoindirizzo.ItemsSource = this.model.ListaTipiIndirizzi;
            this.UCAnagrafica.CmbTiposoggetto.ItemsSource = this.model.ListaTipoSoggetto;

            // Birth towns come from the static provider, while the legal and domicile combos share
            // the view-model's ListaComuni.
            this.UCAnagrafica.CmbComuneNascita.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita;
            this.UCAnagrafica.CmbComuneLegale.ItemsSource = this.model.ListaComuni;
            this.UCAnagrafica.CmbComuneDomicilio.ItemsSource = this.model.ListaComuni;
            // Citizenship options come from the provider's GetNazioni list rather than from the
            // view-model.
            this.UCAnagrafica.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();

            // Subscribing after the first assignment above keeps that initial context set from
            // firing the handler.
            this.UCAnagrafica.DataContextChanged +=new DependencyPropertyChangedEventHandler(UCAnagrafica_DataContextChanged);
        }

        // -------------------------------------------
        // METODI
        // -------------------------------------------

        // -------------------------------------------
        // EVENTI
        // -------------------------------------------
        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // With a direct cast, a null context stores null, and an object of any other type
            // throws InvalidCastException.
            this.model.ItemCorrente.Anagrafica = (GestioneAnagrafica.Model.Anagrafica)this.UCAnagrafica.DataContext;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // fondamentale per i bottoni della mia gridpanel, sennò non visualizza nulla
            this.model.AltezzaPannello = this.Height;

            // The panel is built after AltezzaPannello is set, since bridator buttons rely on that
            // height.
            this.model.CreaPannello();
            // Pannello is available only after CreaPannello, so the active button is set after it.
            this.model.Pannello.BottoneAttivo = "Anagrafica";

            // The search runs once the panel exists and the height is known.
            this.model.GetCliforRicerca();

            this.txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestione();
        }

        private void btnQRCode_Click(object sender, RoutedEventArgs e)
        {
            // The window receives the registry record as it is at click time, and ShowDialog
            // blocks until it closes.
            WPFQrCode w = new WPFQrCode();
            w.Anagrafica = this.model.ItemCorrente.Anagrafica;
            w.ShowDialog();
        }
    }
}
