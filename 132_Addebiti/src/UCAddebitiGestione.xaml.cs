/*
 * Hosts the charge management screen as a user control that turns button clicks and combo focus
 * events into calls on the shared AddebitiVVM, and edits the discount fields of its
 * AddebitoCorrente directly. The model passed in becomes the DataContext and gets a reference back
 * to this control. The focus handlers save the current service and department before the user
 * changes them. The department reload runs only after the service combo has had focus.
 */
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Addebiti.VVModel;
using Addebiti.Model;

namespace Addebiti
    {
    /// <summary>
    /// Logica di interazione per UCAddebitiGestione.xaml
    /// </summary>
    public partial class UCAddebitiGestione : UserControl
        {
        private AddebitiVVM model = null;

        /// <summary>
        /// Only builds the visual tree; every handler goes through model, which only the other
        /// constructor sets.
        /// </summary>
        public UCAddebitiGestione()
            {
            InitializeComponent();
            }

        public UCAddebitiGestione(AddebitiVVM model)
            {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.model.UserControl = this;
            }


        private void btnEsci_Click(object sender, RoutedEventArgs e)
            {
            model.EsciPageGestione();
            }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
            {
            model.NuovoAddebito();
            }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
            {
            model.AggiornaAddebito();
            }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
            {
            // CancellaAddebito takes a collection, so the single current charge is wrapped in a
            // one-element list.
            ObservableCollection<Addebiti.Model.Addebiti> k = new ObservableCollection<Addebiti.Model.Addebiti>();
            k.Add (model.AddebitoCorrente);
            model.CancellaAddebito(k);
            }

        private void cmbServizi_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
            {

            // ControlloAddebito is set to true by cmbServizi_GotFocus, so selection changes made
            // before the combo has had focus do not reload the departments.
            if (cmbServizi.SelectedItem == null || !model.ControlloAddebito)
                return;

            model.CaricaRepartiServizio(cmbServizi.SelectedItem as Servizi);

            }

        private void cmbServizi_LostFocus(object sender, RoutedEventArgs e)
            {
            // When the department combo is disabled, focus skips straight to the quantity field.
            if (!cmbReparto.IsEnabled)
                txtQuantita.Focus();
            }

        private void cmbReparto_SelectedItemChanged(object sender, SelectionChangedEventArgs e)
            {
            }

        private void cmbReparto_GotFocus(object sender, RoutedEventArgs e)
            {
            model.RepartoPrecedente = model.AddebitoCorrente.Reparto;
            }

        private void cmbServizi_GotFocus(object sender, RoutedEventArgs e)
            {
            // Entering the service combo re-enables the department combo, turns on the reload in
            // cmbServizi_SelectedItemChanged and saves service and department as they were before
            // any change.
            cmbReparto.IsEnabled = true;
            model.ControlloAddebito = true;
            model.ServizioPrecedente = model.AddebitoCorrente.Servizio;
            model.RepartoPrecedente = model.AddebitoCorrente.Reparto;

            }

        private void btnPacchetti_Click(object sender, RoutedEventArgs e)
            {
            model.AggiungiPacchetto();
            }

        private void btnScontoPercentuale_Click(object sender, RoutedEventArgs e)
            {

            Controlli.InputBox inputbox = new Controlli.InputBox("Imposta la %", Controlli.TipoTexbox.CifreDecimali, 3, 2);
            inputbox.ShowDialog();
            // Zero, null or more than 100 percent leaves the charge unchanged.
            if (inputbox == null || Libreria.FunzioniNumeriche.IsNullOrZero(inputbox.ValoreDecimale) || inputbox.ValoreDecimale > 100)
                return;

            // Example: Valore 80 at 15% gives Sconto 12.00, ValoreNetto 68 and, with Quantita 2,
            // Totale 136.
            model.AddebitoCorrente.Sconto = Libreria.FunzioniNumeriche.Arrotonda(model.AddebitoCorrente.Valore * inputbox.ValoreDecimale / 100, 2);
            model.AddebitoCorrente.ValoreNetto = model.AddebitoCorrente.Valore - model.AddebitoCorrente.Sconto;
            model.AddebitoCorrente.Totale = model.AddebitoCorrente.Quantita * model.AddebitoCorrente.ValoreNetto;
            }

        private void btnScontoImporto_Click(object sender, RoutedEventArgs e)
            {
            Controlli.InputBox inputbox = new Controlli.InputBox("Imposta il valore dello sconto", Controlli.TipoTexbox.CifreDecimali, 5, 2);
            inputbox.ShowDialog();
 
            // Returns without changes when the dialog is cancelled or the amount exceeds Valore;
            // an amount equal to Valore gives ValoreNetto 0.
            if (inputbox == null || inputbox.DialogResult == false || inputbox.ValoreDecimale > model.AddebitoCorrente.Valore)
                 return;

            // Example: Valore 50, amount 10 and Quantita 3 give ValoreNetto 40 and Totale 120.
            model.AddebitoCorrente.Sconto = inputbox.ValoreDecimale;
            model.AddebitoCorrente.ValoreNetto = model.AddebitoCorrente.Valore - model.AddebitoCorrente.Sconto;
            model.AddebitoCorrente.Totale = model.AddebitoCorrente.Quantita * model.AddebitoCorrente.ValoreNetto;
            }

        private void cmbReparto_LostFocus(object sender, RoutedEventArgs e)
            {
            // With no department chosen there is nothing to pass to CambioReparto.
            if (model.AddebitoCorrente.Reparto == null)
                return;


            model.CambioReparto(model.AddebitoCorrente.Reparto);
            }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
            {
            if (model.AddebitoCorrente == null)
                return;

            // Checking the box turns the whole price into a discount, marks it with an asterisk
            // and sets net value and total to zero.
            model.AddebitoCorrente.Sconto = model.AddebitoCorrente.Valore;
            model.AddebitoCorrente.AsteriscoSconto = "*";
            model.AddebitoCorrente.ValoreNetto = 0;
            model.AddebitoCorrente.Totale = 0;
 
            }

        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
            {
            if (model.AddebitoCorrente == null)
                return;

            // Only a charge that currently has a discount is restored to full price; Totale
            // becomes Valore times Quantita, so 30 by 2 gives 60.
            if (model.AddebitoCorrente.Sconto != 0)
                {
                model.AddebitoCorrente.Sconto = 0;
                model.AddebitoCorrente.AsteriscoSconto = "";
                model.AddebitoCorrente.ValoreNetto = model.AddebitoCorrente.Valore;
                model.AddebitoCorrente.Totale = model.AddebitoCorrente.Valore * model.AddebitoCorrente.Quantita;
                }


            }

        }
    }
