/*
 * Drives the abbattimento and stoccaggio form for a lot. The form binds to the shared HACCPVVM,
 * while the Cra child control binds to model.Cra. Changing cmbDeposito and leaving txtLotto both
 * rerun CercaMovimentoArticolo. The buttons update, print, export to a spreadsheet or list the
 * records through the model.
 */
using HACCP.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace HACCP {
    /// <summary>
    /// Logica di interazione per UCHACCPAbbatimentoStoccaggio.xaml
    /// </summary>
    public partial class UCHACCPAbbatimentoStoccaggio : UserControl {
        HACCPVVM model = null;

        public UCHACCPAbbatimentoStoccaggio() {

        }
        /// <summary>
        /// Cra gets bridator own DataContext, the model's Cra object, instead of the whole model, and is
        /// refreshed and focused before first use.
        /// </summary>
        public UCHACCPAbbatimentoStoccaggio(HACCPVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            Cra.DataContext = this.model.Cra;
            Cra.AggiornaDataContext();
            Cra.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            InfoGlobali.ChiudiPagina("HACCP");
        }

        void RicercaLotto(object sender, RoutedEventArgs e) {
            // This screen always passes the fixed code "A" to RicercaLotto.
            model.RicercaLotto ("A");
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e) {
            model.AggiornaAbbattimentoStoccaggio();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e) {
            model.StampaAbbattimentoStoccaggio();
        }
       
        private void btnXls_Click(object sender, RoutedEventArgs e) {
            model.StampaXlsAbbattimentoStoccaggio();
        }

        /// <summary>
        /// SelectionChanged also fires for changes made from code or by rebinding the items, so the
        /// search can rerun without user input.
        /// </summary>
        private void cmbDeposito_SelectionChanged(object sender, SelectionChangedEventArgs e) {
            model.CercaMovimentoArticolo();
           
        }

        private void txtLotto_LostFocus(object sender, RoutedEventArgs e) {
            model.CercaMovimentoArticolo();
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e) {
            model.ElencoAbbattimento();
        }
    }
}
