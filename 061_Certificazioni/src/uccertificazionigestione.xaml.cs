/*
 * Edit panel for a single certification that binds to the shared CertificazioniVVM model and
 * registers itself on it as UCCPG. It puts focus on the account-type combo once loaded, and asks
 * the model to read the counterpart when the recipient combo loses focus.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;

namespace Certificazioni
{
    public partial class UCCertificazioniGestione : UserControl
    {
        // Modello della vista a cui delegare la gestione degli eventi e dei comandi dalla UI
        private Certificazioni.VVModel.CertificazioniVVM model = null;
        /* -------------------------------------------------------------------- */
        public UCCertificazioniGestione()
        {
        }
        /* -------------------------------------------------------------------- */
        public UCCertificazioniGestione(Certificazioni.VVModel.CertificazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Lets the model reach this panel's controls, so it must come after
            // InitializeComponent has built them.
            model.UCCPG = this;
        }
        /* -------------------------------------------------------------------- */
        // Evento associato al caricamento del controllo.
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.cmbTipoConto.Focus();
        }
        /* -------------------------------------------------------------------- */
        private void cmbPercipiente_LostFocus(object sender, RoutedEventArgs e)
        {
            // When Shift alone is held as focus leaves, such as with Shift+Tab backwards, the
            // lookup is skipped.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            model.LeggiClifor();
        }

    }
}
