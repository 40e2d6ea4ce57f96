/*
 * Dialog for picking a card code and returning it through model.CartaCodice. The code can be
 * typed, read through the model's LetturaCarta, or looked up from a guest chosen in the recipient
 * lists. Choosing a facility loads recipients, leaving the room box loads guests, and choosing a
 * guest sets DestinatarioCorrente and reads that guest's card code. A smart-card monitor, when
 * assigned, restores CodiceCarta into the code box on card removal. AggiornaTitolo and
 * AggiornaCodice push Titolo and CodiceCarta into the window.
 */
using System;
using System.Windows;
using PCSC.Monitoring;
using System.Windows.Input;
using CarteAddebito.VVModel;
using CarteAddebito.Model;
using System.Linq;

namespace CarteAddebito
{
    /// <summary>
    /// Logica di interazione per WPFCarteAddebitoRicerca.xaml
    /// </summary>
    public partial class WPFCarteAddebitoRicerca : Window
    {
        CarteAddebitoVVM model;
        ISCardMonitor monitor;
        public ISCardMonitor Monitor
        {
            get { return monitor; }
            // The CardRemoved handler is attached only at assignment time, so card-removal
            // refreshes need a non-null monitor to be set here.
            set
            {
                monitor = value;
                if (monitor != null)
                    monitor.CardRemoved += new CardRemovedEvent(Monitor_CardRemoved);
            }
        }

        string codicecarta;
        string titolo;

        public string CodiceCarta
        {
            get { return codicecarta; }
            set { codicecarta = value; }
        }

        public string Titolo
        {
            get { return titolo; }
            set { titolo = value; }
        }

        public WPFCarteAddebitoRicerca(CarteAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Text typed in the box takes priority over a CodiceCarta set earlier by code.
            if (!string.IsNullOrEmpty(txtCodice.Text.ToString()))
                CodiceCarta = txtCodice.Text.ToString();

            // When both the box and CodiceCarta are empty, the dialog stays open.
            if (string.IsNullOrEmpty(CodiceCarta))
                return;

            model.CartaCodice = CodiceCarta;
            this.DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void txtCodice_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                this.DialogResult = true;
                this.Close();
            }
        }

        private void btnSelezioneCarta_Click(object sender, RoutedEventArgs e)
        {
            model.LetturaCarta(this.Titolo);
        }

        /// <summary>
        /// Aggiorna il titolo per aggiungerci il tipo di carta
        /// </summary>
        public void AggiornaTitolo()
        {
            this.Title = Titolo + " carta";
        }

        /// <summary>
        /// Aggiorna la casella di testo con il codice della carta
        /// </summary>
        public void AggiornaCodice()
        {
            txtCodice.Text = CodiceCarta;
        }

        private void Monitor_CardRemoved(object sender, CardStatusEventArgs e)
        {
            // The monitor's event may arrive off the UI thread, so the text box is updated through
            // the Dispatcher.
            Dispatcher.Invoke(new System.Action(() => 
            {
                txtCodice.Text = CodiceCarta;
            }));
        }

        private void cmbStrutturaRicettiva_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbStrutturaRicettiva.SelectedItem == null)
                return;

            model.CaricaDestinatari();
        }

        private void txtCamera_GotFocus(object sender, RoutedEventArgs e)
        {
            // Clears the guest list when the room box gains focus, so guests from a previous room
            // are not offered.
            model.ListaOspiti = null;
        }

        private void txtCamera_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaOspiti();
        }

        private void txtCamera_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            string camera = txtCamera.Text.ToString();

            if (string.IsNullOrEmpty(camera))
                return;

            // Marking the event handled cancels the focus change, which keeps focus in a non-empty
            // room box until it names a room in ListaDestinatari.
            if (model.ListaDestinatari.Where(x => x.Camera == camera).Count() == 0)
                e.Handled = true;
        }

        private void cmbOspite_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbOspite.SelectedItem == null)
                return;

            Destinatari destinatario = (Destinatari)cmbOspite.SelectedItem;

            // A guest with Id 0 is replaced by the item at index 1 of ListaOspiti, so that list
            // must hold at least two entries in this case.
            if (destinatario.Id != 0)
                model.DestinatarioCorrente = (Destinatari)cmbOspite.SelectedItem;
            else
                model.DestinatarioCorrente = model.ListaOspiti[1];

            //viene caricato automaticamente il codice della carta di credito
            string codice = model.LeggiCarta();

            txtCodice.Text = codice;
            // Storing the code in CodiceCarta as well lets OK and the card-removal refresh use it
            // even if the box is later cleared.
            CodiceCarta = codice;
        }
    }
}
