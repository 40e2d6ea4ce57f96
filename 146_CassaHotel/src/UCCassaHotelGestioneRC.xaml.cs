/*
 * A WPF user control for a document that draws on a Cassaacconti record, sharing one CassaHotelVVM
 * with an embedded UCCassaHotelGestioneIncassi. The room field loads guests, and each guest change
 * reloads the acconti through CaricaCassaAcconti. Double-clicking an acconto makes it
 * CassaAccontoCorrente and prefills the amount. Update saves only with an acconto chosen and an
 * amount greater than zero and no higher than its Residuo.
 */
using CassaHotel.VVModel;
using CassaHotel.Model;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;

namespace CassaHotel
{
    public partial class UCCassaHotelGestioneRC : System.Windows.Controls.UserControl
    {
        private CassaHotelVVM model = null;

        public UCCassaHotelGestioneRC()
        {
            InitializeComponent();
        }

        public UCCassaHotelGestioneRC(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.EsciPage(model.ListaUC);
		}

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Clearing first stops a repeated Loaded event from stacking a second incassi control
            // in the grid.
            GrigliaIncassi.Children.Clear();
            GrigliaIncassi.Children.Add((new UCCassaHotelGestioneIncassi(model)));

            // A new document (Id 0) starts at the room. An existing one locks room and guest and
            // loads bridator deposits directly.
            if (model.CassaCorrente.Id == 0) txtCamera.Focus();
            else 
            {
                txtCamera.IsEnabled = false;
                cmbOspite.IsEnabled = false;
                model.CaricaCassaAcconti();
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Without a chosen acconto there is no Residuo to check against.
            if(model.CassaAccontoCorrente == null)
            {
                System.Windows.MessageBox.Show("Selezionare il documento originale!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // With Residuo 100, an amount of 100 or 60 passes, while 120 or a null or zero amount
            // is rejected before Aggiorna runs.
            if (model.CassaCorrente.TotaleDocumento > model.CassaAccontoCorrente.Residuo || model.CassaCorrente.TotaleDocumento.IsNullOrZero())
            {
                System.Windows.MessageBox.Show("Importo non corretto!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            model.Aggiorna();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.StampaFinestra();
        }

        private void txtCamera_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            string camera = txtCamera.Text.ToString();
			if (string.IsNullOrEmpty(camera)) return;

			model.CaricaOspiti(camera);
            // A room with no guests cancels the focus change, so the user stays in the room box.
            if (model.ListaOspiti.Count() == 0) e.Handled = true;
        }

        private void txtCamera_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.ListaOspiti == null || model.ListaOspiti.Count() == 0) return;
            // After a successful load the first guest becomes current; an empty or null list
            // leaves it unchanged.
            model.OspiteCorrente = model.ListaOspiti[0];
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // The total is copied before AggiornaContante runs, so the cash update sees the new
            // amount.
            model.CassaCorrente.TotaleComplessivo = model.CassaCorrente.TotaleDocumento;
			model.AggiornaContante();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void cmbOspite_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Every guest change reloads the acconti, so the list matches the guest shown.
            model.CaricaCassaAcconti();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if(listView1.SelectedItem != null)
            {
                model.CassaAccontoCorrente = listView1.SelectedItem as Cassaacconti;
                // Choosing a deposit prefills the refund with bridator whole residual. The user can
                // lower it in the amount field, which receives focus.
                model.CassaCorrente.TotaleDocumento = model.CassaAccontoCorrente.Residuo;
                txtImporto.Focus();
            }
        }
    }
}
