/*
 * Dialog that picks who pays the current cash record. Both confirm buttons set
 * CorrispettivoNonPagato to TotaleDocumento and call AggiornaTotale. btnAggiorna stores the chosen
 * Destinatario's Id in IdComponentePagante, and btnAggiornaVuoto clears it. Every button that
 * closes the window also resets AddebitoCorrente to null.
 */
using System.Windows;
using Controlli;
using Libreria;
using Conto.VVModel;
using Conto.Model;

namespace Conto
{
    /// <summary> Logica di interazione per WPFComponentePagante.xaml </summary>
    public partial class WPFComponentePagante : Window
    {
        ContoVVM model = null;
        public WPFComponentePagante()
        {
            InitializeComponent();
        }
        public WPFComponentePagante(ContoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            model.AddebitoCorrente = null;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // With no destination chosen, the dialog stays open and nothing changes.
            if (model.AddebitoCorrente.Destinatario == null) return;

            model.CassaCorrente.CorrispettivoNonPagato = model.CassaCorrente.TotaleDocumento;
            model.AggiornaTotale();
            model.CassaCorrente.IdComponentePagante = model.AddebitoCorrente.Destinatario.Id;
            this.Close();
            model.AddebitoCorrente = null;
        }

        private void btnAggiornaVuoto_Click(object sender, RoutedEventArgs e)
        {
            model.CassaCorrente.CorrispettivoNonPagato = model.CassaCorrente.TotaleDocumento;
            model.AggiornaTotale();
            model.CassaCorrente.IdComponentePagante = null;
            this.Close();
            model.AddebitoCorrente = null;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus starts on the destination combo so the user can choose a payer at once.
            cmbDestinatario.Focus();
        }
    }
}
