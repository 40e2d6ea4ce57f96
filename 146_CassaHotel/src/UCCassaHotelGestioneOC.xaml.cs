/*
 * A WPF user control for a document bound to a room guest, sharing one CassaHotelVVM as
 * DataContext. For a modifiable document, typing a room loads its guests and leaving the field
 * makes the first one current. Otherwise the stored Destinatario is shown as the only guest.
 * Update runs AggiornaCambio before Aggiorna, and a left or right click on print calls Stampa or
 * StampaFinestra.
 */
using CassaHotel.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using Libreria;

namespace CassaHotel
{
    public partial class UCCassaHotelGestioneOC : System.Windows.Controls.UserControl
    {
        private CassaHotelVVM model = null;
        public UCCassaHotelGestioneOC()
        {
            InitializeComponent();
        }

        public UCCassaHotelGestioneOC(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
		}

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // A document that can't be modified gets a one-item list, so its stored Destinatario
            // appears in the combo without loading any guests.
            if(model.CassaCorrente.swModificabile) txtCamera.Focus();
            else
            {
                if (model.CassaCorrente.Destinatario != null)
                {
                    System.Collections.ObjectModel.ObservableCollection<Model.Destinatari> list = new System.Collections.ObjectModel.ObservableCollection<Model.Destinatari>();
                    list.Add(model.CassaCorrente.Destinatario);
                    cmbOspite.ItemsSource = list;
                    cmbOspite.SelectedItem = list[0];
                }
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaCambio();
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
            // A room with no guests keeps focus in the room box, because the focus change is
            // handled and cancelled.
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
            // Copies TotaleDocumento into TotaleComplessivo each time the amount box loses focus.
            model.CassaCorrente.TotaleComplessivo = model.CassaCorrente.TotaleDocumento;
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }
    }
}
