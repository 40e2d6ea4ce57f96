/*
 * Handles the privacy-form printing screen over ArriviVVM. It toggles selection of all forms,
 * prints through StampaSchedePrivacy, and clears booking selections on exit.
 */
using System.Windows;
using System.Windows.Controls;
using Arrivi.VVModel;
using Libreria;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per UCArriviSchede.xaml
    /// </summary>
    public partial class UCArriviSchede : UserControl
    {
        ArriviVVM model = null;

        public UCArriviSchede()
        {
        }

        public UCArriviSchede(ArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Resets swSelezionato on all shared bookings before stepping back, so no selection
        /// carries over to other screens.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            foreach (Model.Prenotazioni p in model.ListaPrenotazioni)
                p.swSelezionato = false;

            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaSchedePrivacy();
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaSchedeTutto(false);
        }

        private void btnTutto_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaSchedeTutto(true);
        }
    }
}
