/*
 * Cancellation sub-screen for arrivals, bound to the shared ArriviVVM. Selection and confirmation
 * go to the model's annulment methods. Exit first clears swSelezionato on every reservation, so no
 * flags carry back to the arrivals list, then leaves through the ListaUC stack. The parameterless
 * constructor neither sets model nor calls InitializeComponent.
 */
using Arrivi.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Arrivi
{
    public partial class UCArriviAnnullamento : UserControl
    {
        private VVModel.ArriviVVM model = null;

        public UCArriviAnnullamento()
        {

        }
        public UCArriviAnnullamento(VVModel.ArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            foreach(Model.Prenotazioni p in model.ListaPrenotazioni)
                p.swSelezionato = false;
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaAnnullamentoArrivi();
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTuttiAnnullamento(false);
        }

        private void btnTutto_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTuttiAnnullamento(true);
        }
    }
}
