/*
 * Hosts the user controls of the receipts screen, which all work on one CorrispettiviVVM passed in
 * through the constructor. Each control makes that model its DataContext, so bindings and handlers
 * read and change the same state. UCCorrispettivi and UCCorrispettiviConti also register
 * themselves on the model as UCCO and UCGCO. Button clicks go straight to model methods. Focus-out
 * handlers validate the field and then either move focus back or set e.Handled to stop focus from
 * leaving. Holding Shift skips these checks, so backward navigation is never blocked.
 */
using System.Windows;
using System.Windows.Input;
using System.Windows.Media.Animation;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using Corrispettivi.VVModel;
using Libreria;
using Controlli;

namespace Corrispettivi
{
    public partial class UCCorrispettivi : UserControl
	{

        /// <summary>
        /// Null until the constructor stores the model shared with Page1.
        /// </summary>
        VVModel.CorrispettiviVVM model = null;

        /// <summary>
        /// Registering as UCCO is what lets Page1 take this control from model.UCCO and add it to
        /// its grid.
        /// </summary>
        public UCCorrispettivi(VVModel.CorrispettiviVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
            model.UCCO = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            // The accounts button shows in debug mode, when swRaccordi is off, or for licence
            // "665". Otherwise it is hidden but still takes up bridator space.
            if ((InfoGlobali.ModalitaDebug || !model.swRaccordi) || InfoGlobali.LicenzaUso == "665")     //per licenza 665 l'opzione è sempre disponibile (sono quelli che forzano raccordi senza avere le contabilità)
                btnConti.Visibility = System.Windows.Visibility.Visible;
            else
                btnConti.Visibility = System.Windows.Visibility.Hidden;


            // Focus is set in Loaded rather than in the constructor because the control must be in
            // the visual tree to take focus.
            txtSezionale.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Corrispettivi");
        }

        /// <summary>
        /// If CtrEsercizio rejects SezionaleFiltro, focus goes back to txtSezionale, so the user
        /// stays on the form's first field until the entry passes.
        /// </summary>
        private void txtEsercizio_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!model.CtrEsercizio(model.SezionaleFiltro))
                txtSezionale.Focus();
        }

        /// <summary>
        /// A null AttivitaCorrente means nothing is selected, and then SceltaAttivita is not
        /// called.
        /// </summary>
        private void cmbAttivita_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.AttivitaCorrente != null)
                model.SceltaAttivita();
        }

        /// <summary>
        /// Leaving the month combo reloads the rows just as the Visualizza button does, so either
        /// path shows the data for the chosen month.
        /// </summary>
        private void cmbMese_LostFocus(object sender, RoutedEventArgs e)
        {
            model.LeggiCorrispettivi();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiCorrispettivi();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        /// <summary>
        /// A right-click on Aggiorna does nothing outside licence "665" or debug mode.
        /// </summary>
        private void btnAggiorna_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (InfoGlobali.LicenzaUso == "665" || InfoGlobali.ModalitaDebug)
                model.AggiornaRicavi();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        /// <summary>
        /// A right-click on Visualizza calls RiletturaTabelle instead of LeggiCorrispettivi.
        /// </summary>
        private void btnVisualizza_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.RiletturaTabelle();
        }

        private void btnConti_Click(object sender, RoutedEventArgs e)
        {
            model.ImpostaConti();
        }
    }



    public partial class UCCorrispettiviColonna : UserControl
    {

        public UCCorrispettiviColonna()
        {
            InitializeComponent();
        }

    }

    public partial class UCCorrispettiviConti : UserControl
    {

        VVModel.CorrispettiviVVM model = null;

        /// <summary>
        /// Skips InitializeComponent and leaves model null.
        /// </summary>
        public UCCorrispettiviConti()
        {

        }


        /// <summary>
        /// Registers as UCGCO and loads the delete and new icons for their buttons.
        /// </summary>
        public UCCorrispettiviConti(VVModel.CorrispettiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            model.UCGCO = this;
            bmpCancella.Source = Varie.CaricaImmagine("Cancella.ico");
            bmpNuovo.Source = Varie.CaricaImmagine("Nuovo.ico");
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // CtrCorrispettiviConto runs before the first field gets focus.
            model.CtrCorrispettiviConto();
            cmbTipoRigo.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void btnCorreggi_Click(object sender, RoutedEventArgs e)
        {
            model.CorreggiCorrispettivo();
        }

        /// <summary>
        /// A TipoRigo of "I" sets swIncasso to false, and any other value, null included, sets it
        /// to true. Nothing changes while no row is current.
        /// </summary>
        private void cmbTipoRigo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.ItemCorrispettiviConti != null)
            {
                if (model.ItemCorrispettiviConti.TipoRigo == "I")
                    model.swIncasso = false;
                else
                    model.swIncasso = true;
            }
        }

        /// <summary>
        /// Enabling txtFocusSottoconto turns it into a reachable focus target, so tabbing out of
        /// the combo lands on it.
        /// </summary>
        private void cmbSottoconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusSottoconto.IsEnabled = true;
        }


        private void cmbSottoconto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
            {
            }
        }

        /// <summary>
        /// The helper disables itself first so it cannot be reached again. If ctrSottoconto fails,
        /// focus returns to the combo; otherwise FocusSottoconto decides where focus goes next.
        /// </summary>
        private void txtFocusSottoconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusSottoconto.IsEnabled = false;
            if (!model.ctrSottoconto())
                cmbSottoconto.Focus();
            else
                model.FocusSottoconto();
        }

        private void cmbCodiceIva_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            // Setting e.Handled cancels the focus change, so the combo keeps focus while CodiceIva
            // is null or empty.
            if (string.IsNullOrEmpty(model.ItemCorrispettiviConti.CodiceIva))
                e.Handled = true;

        }


        private void txtImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // This follows the same helper pattern as txtFocusSottoconto, this time for the amount
            // field.
            txtFocusImporto.IsEnabled = true;
        }


        private void txtImporto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
            {

            }
        }


        private void txtFocusImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusImporto.IsEnabled = false;
            // An Importo of 0 sends focus back to txtImporto, while a value such as 12.5 hands off
            // to FocusImporto.
            if (model.ItemCorrispettiviConti.Importo == 0)
                txtImporto.Focus();
            else
                model.FocusImporto();
        }




        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            // With no current row, focus may leave the combo without a check.
            if (model.ItemCorrispettiviConti == null)
                return;

            // When ctrCantiere rejects the pair of contract id and site id, focus stays on the
            // combo.
            if (!model.ctrCantiere(model.ItemCorrispettiviConti.IdAppaltoCommessa,
                                   model.ItemCorrispettiviConti.IdCantiere))
                e.Handled = true;

        }

        private void cmbCentroCosto_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.AggiornaConto();
        }

        private void CancellaConto(object sender, RoutedEventArgs e)
        {
            // A row whose Id is 0 is not passed to CancellaConto.
            if (model.ItemCorrispettiviConti.Id != 0)
                model.CancellaConto();
        }

        private void NuovoConto(object sender, RoutedEventArgs e)
        {
            model.NuovoCorrispettiviConto();
        }

        private void lstConti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is passed as is, and it is null when no row is selected.
            model.ModificaConto(lstConti.SelectedItem);
        }

    }

    public partial class UCCorrispettiviStampa : UserControl
    {

        VVModel.CorrispettiviVVM model = null;

        public UCCorrispettiviStampa()
        {

        }


        public UCCorrispettiviStampa(VVModel.CorrispettiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Unlike the other two controls, this one does not register itself on the model.
            this.DataContext = this.model;

        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.cmbMese.Focus();
        }


        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            // Printing uses the settings bound on this control, starting with cmbMese, which gets
            // focus on load.
            model.StampaCorrispettivi();
        }

    }
}
