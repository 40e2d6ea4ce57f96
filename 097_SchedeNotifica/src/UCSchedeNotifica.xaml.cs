/*
 * Code-behind for the list of guests still to register. It receives the shared SchedeNotificaVVM,
 * binds it as DataContext and forwards user actions to it. A double-click opens a card for the
 * selected component. Changing the structure or syncing reloads the guest list through
 * GetOspitiDaRegistrare.
 */
using SchedeNotifica.Model;
using SchedeNotifica.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Arrivi.DataAccess;
using Arrivi.VVModel;

namespace SchedeNotifica
{
    /// <summary>
    /// Logica di interazione per UCSchedeNotifica.xaml
    /// </summary>
    public partial class UCSchedeNotifica : UserControl
    {
        /// <summary>
        /// Stays null with the parameterless constructor, which also skips InitializeComponent;
        /// every handler dereferences it.
        /// </summary>
        SchedeNotificaVVM model = null;
        public UCSchedeNotifica()
        {

        }
        public UCSchedeNotifica(SchedeNotificaVVM model )  
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Other pages are refreshed only when the model flags an external call, and this
            // happens before the page is closed.
            if (model.swRichiamoEsterno) Main.MainWindow.RefreshPages();
            Libreria.InfoGlobali.ChiudiPagina("SchedeNotifica");
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // With no selection the cast yields null, which is passed on unchanged.
            model.CompilazioneScheda((Prenotazionicomponenti)listView1.SelectedItem);
        }

        private void cmbStrutturaRicettiva_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (cmbStrutturaRicettiva.SelectedItem != null)
            model.GetOspitiDaRegistrare();
        }

        private void SincronizzaPassportScan(object sender, RoutedEventArgs e)
        {
            // A separate ArriviVVM is given the model's hotel data and working date before the
            // import, because the fetch below relies on them.
            ArriviProvider ap = new ArriviProvider();
            ArriviVVM avvm = new ArriviVVM(ap);
            avvm.DatiGeneraliHotel = model.DatiGeneraliHotel;
            avvm.DataArriviFiltro = model.DatiGeneraliHotel.DataLavoro;
            if (model.swpassportscan())
                avvm.GetReservationPassportScan();
            else
                avvm.GetReservationFacileCheckin();
            // The guest list is reloaded after the import so that newly synced guests appear.
            model.GetOspitiDaRegistrare();
        }
    }
}
