/*
 * Serves as the balance-print view: it takes a shared view-model, makes it the DataContext for
 * bindings and registers itself on it as UCSB. Buttons, combo changes and focus events are passed
 * on to view-model methods. Some focus handlers also write the chosen company into global info.
 * Others can hold focus on a control when a check fails.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace StampaBilancio
{
    /// <summary>
    /// Logica di interazione per UCStampaBilancio.xaml
    /// </summary>
    public partial class UCStampaBilancio : UserControl
    {
        private VVModel.StampaBilancioVVM model = null;


        public UCStampaBilancio(VVModel.StampaBilancioVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Gives the model a reference back to this control.
            model.UCSB = this;
        }



        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
          
            // The Excel button shows only in debug mode or under one licence value. Hidden still
            // keeps bridator space in the row.
            if (Libreria.InfoGlobali.ModalitaDebug || Libreria.InfoGlobali.LicenzaUso == "723")
                btnExcel.Visibility = Visibility.Visible;
            else
                btnExcel.Visibility = Visibility.Hidden;
            // Once the control is loaded, input starts on txtEsercizio.
            txtEsercizio.Focus();
        }


        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("StampaBilancio");
        }


        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            this.model.Stampa();
        }


        private void btnExcel_Click(object sender, RoutedEventArgs e)
        {
            this.model.StampaExcel();
        }

        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The selection is copied into the model and into global info before ImpostaAzienda is
            // called, so the globals already hold the new company when it runs.
            this.model.AziendaCorrente = cmbAzienda.SelectedItem as GestioneAnagrafica.Model.Aziende;
            Libreria.InfoGlobali.IdAziendaCorrente = (Int16?)model.AziendaCorrente.Id;
            Libreria.InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            this.model.ImpostaAzienda();
        }

        private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Entering cmbAttivita enables txtAttivita.
            this.txtAttivita.IsEnabled = true;
        }

        private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // When txtAttivita gets focus it disables itself, and SceltaAttivita is called only if
            // an activity is already selected.
            this.txtAttivita.IsEnabled = false;
            if (model.AttivitaCorrente != null)
                this.model.SceltaAttivita();
        }

        private void cmbTipoStampa_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            this.model.ctrTipoStampa();
        }

        private void cmbTipoTotali_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            this.model.ctrTotali();
        }

        private void CambioClifor(object sender, RoutedEventArgs e)
        {
            this.model.ctrClifor();
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Shift held means the user is moving back, so the check is skipped.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;   // SHIFT + TAB

            // Marking the event handled keeps focus in cmbCantiere while ctrCantiere rejects the
            // contract and site pair.
            if (!model.ctrCantiere(model.IdAppaltoCommessa, model.IdCantiere))
                e.Handled = true;
        }
    }
}
