using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Certificazioni
{
    /// <summary>   Logica di interazione per UCCertificazioni.xaml
    ///             Cattura gli eventi dei controlli e li trasmette al modello:
    ///             - Prepara la view per ottenere i comandi chiamati dai controlli</summary>
    public partial class UCCertificazioni : UserControl
    {
        // Modello della vista a cui delegare la gestione degli eventi e dei comandi dalla UI
        private Certificazioni.VVModel.CertificazioniVVM model = null;
        /* -------------------------------------------------------------------- */
        public UCCertificazioni(Certificazioni.VVModel.CertificazioniVVM model)
        {
            InitializeComponent();
            // Memorizza il riferimento al modello e l'assegna alla vista
            // Gestione standard del contesto e nelle pagine
            this.model = model;
            // Bindings in the XAML resolve against the shared model, the same instance the page
            // and the other views hold.
            this.DataContext = model;
            // Registers this view on the model so the model can reach bridator controls; the model must
            // not use UCCP before this constructor has run.
            model.UCCP = this;
        }
        /* -------------------------------------------------------------------- */
        /// <summary>   Evento associato al caricamento del controllo. </summary>
        /// <param name="sender">   L'oggetto da dove origina l'evento. </param>
        /// <param name="e">        Dati dell'evento. </param>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Starts input on the fiscal year field, not on the company field above it.
            this.txtEsercizio.Focus();
        }
        /* -------------------------------------------------------------------- */
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page by the name "Certificazioni", so the page must be registered under
            // exactly that name.
            Libreria.InfoGlobali.ChiudiPagina("Certificazioni");
        }
        /* -------------------------------------------------------------------- */
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }
        /* -------------------------------------------------------------------- */
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiListaCertificazioni();
        }
        /* -------------------------------------------------------------------- */
        private void lstCettificazioni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Passes whatever row is selected, which can be null when the double click lands
            // outside any row.
            model.Modifica(lstCertificazioni.SelectedItem);
        }
        /* -------------------------------------------------------------------- */
        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.StampaElenco();
        }
        /* -------------------------------------------------------------------- */
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCertificazioni();
        }
        /* -------------------------------------------------------------------- */
        private void cmbAzienda_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            // Copies the selected company into the global state as soon as the choice changes, so
            // later reads use it; this assumes AziendaCorrente is already set to the new item when
            // the event fires.
            Libreria.InfoGlobali.IdAziendaCorrente = (short?)model.AziendaCorrente.Id;
            Libreria.InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
        }
    }
}
