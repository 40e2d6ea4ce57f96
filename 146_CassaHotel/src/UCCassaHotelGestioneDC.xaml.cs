/*
 * Code-behind for a cash-document view tied to a hotel room, built on the shared CassaHotelVVM and
 * the embedded payments control. On load, an editable document puts focus on the room field. Any
 * other document shows its stored recipient in the guest combo. Leaving the room field makes the
 * model load that room's guests, and focus is held in the field while the list is empty. The
 * LostFocus event that follows then makes the first guest the current one. Print, refresh, delete
 * and the total update are forwarded to the model as in the other views.
 */
using Controlli;
using CassaHotel.VVModel;
using GestioneAnagrafica.DataAccess;
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Input;
using LibreriaHotel.DataAccess;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per UCCassaHotelGestioneDC.xaml
    /// </summary>
    public partial class UCCassaHotelGestioneDC : UserControl
    {
        CassaHotelVVM model = null;

        public UCCassaHotelGestioneDC()
        {
            InitializeComponent();
        }
        public UCCassaHotelGestioneDC(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // Clearing first keeps repeated loads from adding a second payments control.
            GrigliaIncassi.Children.Clear();
            GrigliaIncassi.Children.Add(new UCCassaHotelGestioneIncassi(model));

            if (model.CassaCorrente.swModificabile)
                txtCamera.Focus();
            else
            {
                // A non-editable document only shows bridator stored guest, wrapped in a one-item list
                // so the combo can select it.
                if (model.CassaCorrente.Destinatario != null)
                {
                    // The single stored recipient is wrapped in a one-item collection so the combo
                    // can bind to it and select it.
                    ObservableCollection<Model.Destinatari> d = new ObservableCollection<Model.Destinatari>();
                    d.Add(model.CassaCorrente.Destinatario);
                    cmbOspite.ItemsSource = d;
                    cmbOspite.SelectedItem = d[0];
                }
            }
        }

        private void btnAggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void btnStampa_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Stampa();
        }
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.StampaFinestra();
        }

        private void txtCamera_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            string id = txtCamera.Text.ToString();

            // With an empty room field no lookup is made, and focus may leave freely.
            if (string.IsNullOrEmpty(id))
                return;

            // CaricaOspiti fills model.ListaOspiti for the typed room, and the next check reads
            // that list.
            model.CaricaOspiti(id);

            if (model.ListaOspiti.Count() == 0)
                e.Handled = true;
        }

        private void txtCamera_LostFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // This returns when the guest list is null or empty. Otherwise the first guest becomes
            // current; for example, a room with guests A and B selects A.
            if (model.ListaOspiti == null || model.ListaOspiti.Count() == 0)
                return;
            model.OspiteCorrente = model.ListaOspiti[0];
        }

        private void TextBox_LostFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // The overall total takes the document total before the cash amount is recomputed by
            // AggiornaContante.
            model.CassaCorrente.TotaleComplessivo = model.CassaCorrente.TotaleDocumento;
            model.AggiornaContante();
        }

        private void btnCancella_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Cancella();
        }
    }
}
