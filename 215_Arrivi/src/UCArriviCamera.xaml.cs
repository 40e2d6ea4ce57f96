/*
 * Room-selection sub-screen for guest entry, bound to the shared ArriviVVM. Confirmation goes to
 * ConfermaEntrataOspiti, and the two select buttons call SelectionaTutti with true or false. Exit
 * clears every reservation's swSelezionato before leaving through the ListaUC stack. The
 * parameterless constructor leaves model null.
 */
using Arrivi.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Arrivi
{
    public partial class UCArriviCamera : UserControl
    {
        private VVModel.ArriviVVM model = null;

        public UCArriviCamera()
        {

        }
        public UCArriviCamera(VVModel.ArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            foreach (Model.Prenotazioni p in model.ListaPrenotazioni)
                p.swSelezionato = false;
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaEntrataOspiti();
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTutti(false);
        }

        private void btnTutto_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTutti(true);
        }
    }
}
