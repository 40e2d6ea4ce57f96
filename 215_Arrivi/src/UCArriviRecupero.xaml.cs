/*
 * Handles the screen for recovering departed guests over the shared ArriviVVM. It offers
 * select-all and clear, confirms through ConfermaRecuperoPartiti, and resets booking selections on
 * exit.
 */
using System.Windows;
using System.Windows.Controls;
using Arrivi.VVModel;
using Libreria;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per UCArriviRecupero.xaml
    /// </summary>
    public partial class UCArriviRecupero : UserControl
    {
        ArriviVVM model = null;

        public UCArriviRecupero()
        {
        }

        public UCArriviRecupero(ArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Selection flags live on the shared ListaPrenotazioni, so they are cleared here or they
        /// would still be ticked when another screen shows the same bookings.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            foreach (Model.Prenotazioni p in model.ListaPrenotazioni)
                p.swSelezionato = false;

            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaRecuperoPartiti();
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTuttiRecupero(false);
        }

        private void btnTutto_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTuttiRecupero(true);
        }

    }
}
