/*
 * Relays the entry screen's UI events to the shared view model, which does the loading, saving and
 * deleting. Entry moves from the destination combo to the services combo, then to the department
 * combo or quantity. A text box's LostFocus handler saves the current charge and starts a new one
 * that keeps the destination, and also the service when the repetition switch is on. txtFasullo1
 * and txtFasullo2 sit between the combos: each is enabled when the combo before it gets focus, and
 * it only passes focus forward once that combo has a value. The fields keep the previous charge's
 * destination, service and voucher so the next charge can reuse them.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using AddebitoRapido.Model;
using Controlli;
using AddebitoRapido.VVModel;
using Libreria;
using AddebitoRapido;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Collections.ObjectModel;

namespace AddebitoRapido
{
    /// <summary>
    /// UCAddebitoRapido.xaml에 대한 상호 작용 논리
    /// </summary>
    public partial class UCAddebitoRapido : UserControl
    {
        /// <summary>
        /// The same view model is handed this control through its UserControl property, so it can
        /// reach back into the view.
        /// </summary>
        private AddebitoRapidoVVM model = null;
        /// <summary>
        /// Captured just before saving in TextBox_LostFocus; cmbDestinatari_LostFocus compares the
        /// new destination with this one by reference to decide whether to restore buonoprecedente.
        /// </summary>
        private Destinatari destinatarioprecedente = null;
        private Servizi servizioprecedente = null;
        private string buonoprecedente = string.Empty;

        public UCAddebitoRapido(AddebitoRapidoVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = model;
            // Gives the view model a reference back to this control after the binding context is
            // set.
            this.model.UserControl = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Clears the department filter list before the page is closed.
            model.ListaRepartiFiltro = null;
            InfoGlobali.ChiudiPagina("AddebitoRapido");
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
                model.ModificaAddebito(listView1.SelectedItem as Addebiti);
        }

        private void cmbReparto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaServizi();
        }

        private void cmbStrutturaRicettiva_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaDestinatari();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoAddebito(null, null);
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaAddebito();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaAddebito();
        }

        private void cmbServizi_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // A null selection is ignored, so the view model only loads departments for an actual
            // service.
            if (cmbServizi.SelectedItem == null)
                return;
            model.CaricaRepartiServizio(cmbServizi.SelectedItem as Servizi);
            
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // The snapshot is taken before AggiornaAddebito because NuovoAddebito replaces
            // AddebitoCorrente; if the save returns false, no new charge is started.
            destinatarioprecedente = model.AddebitoCorrente.Destinatario;
            servizioprecedente = model.AddebitoCorrente.Servizio;
            buonoprecedente = model.AddebitoCorrente.Buono;
            if (model.AggiornaAddebito())
            {
                // With swRipetizioneServizio on, both destination and service carry over;
                // otherwise only the destination does.
                if (model.swRipetizioneServizio)
                    model.NuovoAddebito(destinatarioprecedente, servizioprecedente);
                else
                    model.NuovoAddebito(destinatarioprecedente, null);
                // Sends focus back to the destination combo to start the next entry.
                cmbDestinatari.Focus();
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.NuovoAddebito(null, null);
        }

        private void cmbServizi_LostFocus(object sender, RoutedEventArgs e)
        {

            // Reprices only when the service really changed since the combo got focus, compared by
            // Id, and the value is nonzero; switching from service Id 5 to Id 7 with Valore 10
            // calls ApplicaPrezzo, while Valore 0 is left as is.
            if (model.AddebitoCorrente.Servizio != null && model.ServizioPrecedente != null && model.AddebitoCorrente.Servizio.Id != model.ServizioPrecedente.Id  && model.AddebitoCorrente.Valore != 0)
               model.ApplicaPrezzo(model.AddebitoCorrente.Reparto);
        }

        private void cmbReparto_SelectedItemChanged(object sender, SelectionChangedEventArgs e)
        {
            if (cmbReparto.SelectedItem == null)
                return;
            model.CambioReparto(cmbReparto.SelectedItem as Reparti);
        }

        private void txtValore_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click makes the value box focusable and moves focus into it.
            txtValore.Focusable = true;
            txtValore.Focus();

        }

        private void cmbReparto_GotFocus(object sender, RoutedEventArgs e)
        {
            // Records the department before the user changes it, for the view model to compare
            // against.
            model.RepartoPrecedente = model.AddebitoCorrente.Reparto;
        }

        private void cmbServizi_GotFocus(object sender, RoutedEventArgs e)
        {
            // Enables the gate after the services combo and the department combo; if the
            // department combo is disabled again by the time the gate gets focus, focus skips to
            // quantity.
            txtFasullo2.IsEnabled = true;
            cmbReparto.IsEnabled = true;
            model.ServizioPrecedente = model.AddebitoCorrente.Servizio;
        }

        private void cmbDestinatari_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.AddebitoCorrente.Destinatario != null)
            {
                // The same destination object as the previous charge means the previous voucher is
                // reused.
                if (model.AddebitoCorrente.Destinatario == destinatarioprecedente)
                    model.AddebitoCorrente.Buono = buonoprecedente;

                // For a different destination flagged swFullCredit, Addebito is set to "A".
                if (model.AddebitoCorrente.Destinatario != destinatarioprecedente && model.AddebitoCorrente.Destinatario.swFullCredit)
                {
                    model.AddebitoCorrente.Addebito = "A";
                }

                if (model.AddebitoCorrente.Destinatario.swBloccoAddebiti == true)
                    MessageBox.Show("Attenzione per questo ospite risultano bloccati gli addebiti.",
                        Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

                // Warns only when several entries share this Codice and they differ in
                // CambioCamera; two rows with CambioCamera false and true give 2 distinct values
                // and trigger the message.
                if (model.ListaDestinatari.Count(x => x.Codice == model.AddebitoCorrente.Destinatario.Codice) > 1)
                {
                    ObservableCollection<Destinatari> obcol = new ObservableCollection<Destinatari>(model.ListaDestinatari.Where(x => x.Codice == model.AddebitoCorrente.Destinatario.Codice));

                    int condizione = obcol.Select(x => x.CambioCamera).Distinct().Count();
                    
                    if (condizione > 1)
                        MessageBox.Show("ATTENZIONE! Camera con trasferimento!");      
                }
            }
        }

        private void cmbDestinatari_GotFocus(object sender, RoutedEventArgs e)
        {
            // Enables the gate that follows the destination combo.
            txtFasullo1.IsEnabled = true;
        }

        private void txtFasullo1_GotFocus(object sender, RoutedEventArgs e)
        {
            // With no destination chosen, focus goes back to the combo; otherwise the gate
            // disables itself and moves focus on to services.
            if (model.AddebitoCorrente.Destinatario == null)
            {
                cmbDestinatari.Focus();
                return;
            }
            txtFasullo1.IsEnabled = false;
            cmbServizi.Focus();

        }

        private void txtFasullo2_GotFocus(object sender, RoutedEventArgs e)
        {
            // Same gate for the service; after it, focus goes to the department combo if enabled,
            // otherwise straight to txtQuantita.
            if (model.AddebitoCorrente.Servizio == null)
            {
                cmbServizi.Focus();
                return;
            }

            txtFasullo2.IsEnabled = false;
            if (cmbReparto.IsEnabled == false)
                txtQuantita.Focus();
            else
            cmbReparto.Focus();
        }
    }
}
