/*
 * Connects the controls of a counter-sale screen to a VenditabancoVVM view model, which serves as
 * DataContext and does all the work; the handlers here mainly forward events and move keyboard
 * focus. Each numeric or text field has a focus handler that points the model's on-screen keypad
 * at one property and sets its length, integer-digit and decimal limits. The field also has a
 * paired focus box whose handler runs the follow-up step once. Selecting a tab reloads that tab's
 * data, and the Swinizio flag mutes the guarded handlers until UserControl_Loaded finishes. The
 * constructor hands the control to the model as UCVB, so the model holds a reference back to this
 * control.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Venditabanco.Model;
using Venditabanco.VVModel;
using LibreriaMagazzino.Model;
using Venditabanco;
using System.Windows.Threading;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per UCVenditabanco.xaml
    /// </summary>
    public partial class UCVenditabanco : UserControl
    {
        #region UCVenditabanco
        /// <summary>
        /// The view model, shared with the XAML bindings through DataContext; every handler reads
        /// or calls it, so it must be set before any event fires.
        /// </summary>
        VenditabancoVVM model = null;
        /// <summary>
        /// Stays true from construction until the end of UserControl_Loaded; the handlers that test
        /// it return at once, so selection, focus and check events raised while the layout and
        /// first data load settle do not start reloads.
        /// </summary>
        private bool Swinizio = true;
        /// <summary>
        /// InitializeComponent runs before the model is stored, so an event fired during XAML
        /// construction finds model still null. Setting model.UCVB gives the view model its
        /// reference to this control.
        /// </summary>
        public UCVenditabanco(VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.Swinizio = true;
            model.UCVB = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Passes false to InfoGlobali.ChiudiPaginaAbilitaDisabilita before any data is loaded.
            InfoGlobali.ChiudiPaginaAbilitaDisabilita(false);
            // In debug mode the work-date box is enabled; otherwise it keeps whatever state the
            // XAML gives it.
            if (InfoGlobali.ModalitaDebug)
                txtDataLavoro.IsEnabled = true;

            // Copies the barcode button's border brush, as the XAML declares it, into the model
            // before the initial load and panel call run.
            model.ColoreBarcode = btnBarcode.BorderBrush;
            model.CaricaDatiIniziali();
            model.swPrezzo = false;
            model.RichiamoPannelloIniziale();
            // The POS button is shown only when exactly one payment type has
            // PagamentoRegistratoreCassa equal to 4. With none, or with two or more, it stays
            // hidden. btnPos_Click relies on this: bridator First call has no fallback.
            btnPos.Visibility = Visibility.Hidden;
            if (model.ListaTipiIncasso.Count(x => x.PagamentoRegistratoreCassa == 4) == 1)
                btnPos.Visibility = Visibility.Visible;
            // Cleared only after all the steps above, so focus and selection events they cause are
            // ignored by the guarded handlers.
            Swinizio = false;
            return;
        }

        private void tbcVenditaBanco_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (Swinizio)
                return;

            // The handler is attached to the tab control, so sender is that control even when the
            // event bubbled from a child list.
            TabControl tb = sender as TabControl;
            // Selecting the tab that is already current does nothing, so bridator data is not reloaded.
            // This event also bubbles up from the ListBox and ListView selections inside the tabs;
            // the index check filters those out.
            if (tb.SelectedIndex == model.NumeroTabControl)
                return;

            // The index is stored before the reload, so a nested SelectionChanged raised by a list
            // refill and bubbling up here finds the same index and returns early.
            model.NumeroTabControl = tb.SelectedIndex;
            switch (tb.SelectedIndex)
            {
                // Tabs 0 and 1 run the same follow-up: after their list is loaded,
                // btnBarcodeArticolo(false) is called and focus returns to article entry.
                case 0:
                    model.CaricaDatiArticoli();
                    model.btnBarcodeArticolo(false);
                    model.FocusArticolo();
                    break;
                case 1:
                    model.CaricaDatiRaggruppamento();
                    model.btnBarcodeArticolo(false);
                    model.FocusArticolo();
                    break;
                case 2:
                    // With a zero or empty net amount, entry starts at the first discount;
                    // otherwise at the received field. For example, a net of 0 focuses
                    // txtSconto01, and 25.00 focuses txtRicevuto, whose focus handler then
                    // prepares the keypad.
                    if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.NettoPagare))
                        txtSconto01.Focus();
                    else
                        txtRicevuto.Focus();
                    break;
                // Tab 3 needs no reload.
                case 3:
                    break;
                case 4:
                    model.ImpostaFattura();
                    break;
                // Tabs 5 and 6 reset a model switch to false before reloading: swUsername before
                // the cash closure and swCancellati before reading the movements.
                case 5:
                    model.swUsername = false;
                    model.ChiusuraCassa();
                    break;
                case 6:
                    model.swCancellati = false;
                    model.LeggiMovimenti();
                    break;
            }
        }

        /// <summary>
        /// Tab 0 reads lstArticoli and every other tab reads lstArticoli1. With no selection the as
        /// cast gives null, and ModificaRigo receives that null.
        /// </summary>
        private void lstArticoli_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.NumeroTabControl == 0)
                model.ModificaRigo(lstArticoli.SelectedItem as Movimentimagazzinoarticoli);
            else
                model.ModificaRigo(lstArticoli1.SelectedItem as Movimentimagazzinoarticoli);
       
        }
        #endregion

        #region Intestazione
        private void btnDocumento_Click(object sender, RoutedEventArgs e)
        {
            model.CambioDocumento();
        }

        private void btnCliente_Click(object sender, RoutedEventArgs e)
        {
            model.CambioCliente();
        }
        private void txtDataLavoro_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.CambioDataLavoro();
        }
        /// <summary>
        /// Runs each time focus leaves the work-date box, whether or not the date changed, and
        /// resets the current receipt.
        /// </summary>
        private void txtDataLavoro_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.AzzeraScontrino();
            return;
        }
        /// <summary>
        /// A right click on the station field, not a left click, starts the station change.
        /// </summary>
        private void txtPostazione_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CambioPostazione();
        }
        #endregion

        #region Incassi
        private void VisualizzaTotale(object sender, MouseButtonEventArgs e)
        {
            model.VisualizzaTotaleRT();
        }

        /// <summary>
        /// Asks the model to bring up tab index 2, the tab whose selection sends focus to the
        /// discount or received field.
        /// </summary>
        private void btnResto_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoTabPanel(2);
        }
        /// <summary>
        /// Every zero-width txtFocus... box is paired with the field before it. The field's
        /// GotKeyboardFocus points the on-screen keypad at a view-model property (CampoTastiera),
        /// sets bridator limits and enables the paired box. When focus then reaches the paired box, bridator
        /// handler disables the box again and runs the follow-up step, so that step fires once per
        /// entry. Here the limits are 11 characters in all, 8 integer digits and 2 decimals.
        /// </summary>
        private void txtRicevuto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "ImportoRicevuto";
            model.LunghezzaTastiera = 11;
            model.InteroTastiera = 8;
            model.Decimalitastiera = 2;
            // The keypad starts from the current amount, formatted with default decimal formatting
            // in the current culture.
            model.ValoreStringa = model.ImportoRicevuto.ToString();
            model.swPrezzo = false;
            // Both the paired box and the received field are enabled.
            txtFocusRicevuto.IsEnabled = true; txtRicevuto.IsEnabled = true;
        }
        private void txtRicevutoctr_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The paired box is disabled first, so it cannot take focus again and repeat the
            // check.
            txtFocusRicevuto.IsEnabled = false;
            // When ctrNettoPagare returns false, focus goes back to the received field of the
            // current tab, txtRicevuto1 on tab 2 and txtRicevuto elsewhere, so the amount can be
            // re-entered.
            if (!model.ctrNettoPagare())
                if (model.NumeroTabControl == 2)
                    txtRicevuto1.Focus();
                else
                    txtRicevuto.Focus();
        }
        /// <summary>
        /// Matches on the button's x:Name, not bridator caption, so names in the XAML and here must stay
        /// identical. A name not listed adds nothing. Left click adds the coin or note to the
        /// amount received; right click, in BtnMoneteSottrae, takes the same value off.
        /// </summary>
        private void BtnMonete(object sender, RoutedEventArgs e)
        {
            Button bt = sender as Button;
            // For example, a left click on btn050 adds 0.5, so a received amount of 10 becomes
            // 10.5.
            switch (bt.Name)
            {
                case "btn100":
                    model.AggiuntiRicevuto(100);
                    break;
                case "btn50":
                    model.AggiuntiRicevuto(50);
                    break;
                case "btn20":
                    model.AggiuntiRicevuto(20);
                    break;
                case "btn10":
                    model.AggiuntiRicevuto(10);
                    break;
                case "btn5":
                    model.AggiuntiRicevuto(5);
                    break;
                case "btn2":
                    model.AggiuntiRicevuto(2);
                    break;
                case "btn1":
                    model.AggiuntiRicevuto(1);
                    break;
                case "btn050":
                    // The double literals are cast to decimal. The conversion keeps at most 15
                    // significant digits, so 0.05 becomes exactly 0.05m and not a binary
                    // approximation.
                    model.AggiuntiRicevuto((decimal)0.5);
                    break;
                case "btn020":
                    model.AggiuntiRicevuto((decimal)0.2);
                    break;
                case "btn010":
                    model.AggiuntiRicevuto((decimal)0.1);
                    break;
                case "btn005":
                    model.AggiuntiRicevuto((decimal)0.05);
                    break;
                case "btn002":
                    model.AggiuntiRicevuto((decimal)0.02);
                    break;
                case "btn001":
                    model.AggiuntiRicevuto((decimal)0.01);
                    break;
            }
        }
        /// <summary>
        /// Raised by a mouse button handler, not Click, and passes the negated value. For example,
        /// 20 received followed by a right click on btn5 gives AggiuntiRicevuto(-5), which leaves
        /// 15. Any floor at zero is up to AggiuntiRicevuto.
        /// </summary>
        private void BtnMoneteSottrae(object sender, MouseButtonEventArgs e)
        {
            Button bt = sender as Button;
            switch (bt.Name)
            {
                case "btn100":
                    model.AggiuntiRicevuto(-100);
                    break;
                case "btn50":
                    model.AggiuntiRicevuto(-50);
                    break;
                case "btn20":
                    model.AggiuntiRicevuto(-20);
                    break;
                case "btn10":
                    model.AggiuntiRicevuto(-10);
                    break;
                case "btn5":
                    model.AggiuntiRicevuto(-5);
                    break;
                case "btn2":
                    model.AggiuntiRicevuto(-2);
                    break;
                case "btn1":
                    model.AggiuntiRicevuto(-1);
                    break;
                case "btn050":
                    model.AggiuntiRicevuto((decimal)-0.5);
                    break;
                case "btn020":
                    model.AggiuntiRicevuto((decimal)-0.2);
                    break;
                case "btn010":
                    model.AggiuntiRicevuto((decimal)-0.1);
                    break;
                case "btn005":
                    model.AggiuntiRicevuto((decimal)-0.05);
                    break;
                case "btn002":
                    model.AggiuntiRicevuto((decimal)-0.02);
                    break;
                case "btn001":
                    model.AggiuntiRicevuto((decimal)-0.01);
                    break;
            }
        }
        #endregion
        #region bottoni
        private void btnAttivaTotali_Click(object sender, RoutedEventArgs e)
        {
            model.AttivaTotali();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciVenditabanco();
        }
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AzzeraScontrino();
        }
        private void btnScontrino_Click(object sender, RoutedEventArgs e)
        {
            model.EmissioneScontrino();
        }
        private void btnCaricaBarcode_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaBarcode();
        }
        private void btnEscludiEcr_Click(object sender, RoutedEventArgs e)
        {
            model.EscludiEcr();
        }

        private void btnCancellaScontrino_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaScontrino();
        }

        private void btnPos_Click(object sender, RoutedEventArgs e)
        {
            // Only payment slot 01 is overwritten, with the POS payment type's Id, and slots 02 to
            // 04 keep their values.
            model.ScontrinoCorrente.IdTipoIncasso01 = model.ListaTipiIncasso.First(x => x.PagamentoRegistratoreCassa == 4).Id;
            // The whole document total goes into slot 01. A total of 37.40, for example, sets
            // ImportoIncasso01 to 37.40 whatever that slot held before.
            model.ScontrinoCorrente.ImportoIncasso01 = model.ScontrinoCorrente.TotaleDocumento;
        }

        /// <summary>
        /// The keypad allows one integer digit and no decimals. ToString("0") rounds the current
        /// copy count to a whole number, so 2.6 is shown as 3.
        /// </summary>
        private void txtCopie_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Numerocopie";
            model.LunghezzaTastiera = 8;
            model.InteroTastiera = 1;
            model.Decimalitastiera = 0;
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.Numerocopie).ToString("0");
            txtFocusCopie.IsEnabled = true;
        }

        /// <summary>
        /// Moves focus straight back to article entry and does not disable txtFocusCopie again.
        /// </summary>
        private void txtFocusCopie_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.FocusArticolo();
        }
        #endregion
        #region Tastiera
        /// <summary>
        /// Keys do nothing until a field has set CampoTastiera. Handlers that clear it stop later
        /// key presses from changing a value that has already been processed. The Tag ("0"-"9", "+",
        /// ".", "-", "Sx", "Cancella", "Enter") is what gets sent, not the caption.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (string.IsNullOrEmpty(model.CampoTastiera))
                return;

            Button bt = ((Button)sender);
            string tag = ((Button)sender).Tag.ToString();
            model.GestisciTastiera(tag);
        }
        #endregion
        #region DatiArticolo

        /// <summary>
        /// Guarded by Swinizio, so focus given to this field while the control loads does not point
        /// the keypad at it. The barcode field allows 13 characters; the manual code field below
        /// allows 18.
        /// </summary>
        private void txtCodiceArticoloBarCode_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Swinizio)
                return;

            model.TipoCampoTastiera = "S";
            model.CampoTastiera = "CodiceArticolo";
            model.LunghezzaTastiera = 13;
            model.InteroTastiera = 13;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.CodiceArticolo;
            txtFocusArticoloBarCode.IsEnabled = true;
            model.swPrezzo = false;
        }

        private void txtFocusArticoloBarCode_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            DopoArticoloBarCode();
        }

        /// <summary>
        /// Enter from a physical keyboard or a scanner runs the same follow-up as focus reaching
        /// the paired box, so both ways of ending the entry share one code path.
        /// </summary>
        private void txtCodiceArticoloBarCode_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                DopoArticoloBarCode();
            }
        }

        private void DopoArticoloBarCode()
        {
            // The paired box is disabled before DopoCodiceArticolo(true) runs; when that returns
            // false, focus goes back to article entry for a new code.
            txtFocusArticoloBarCode.IsEnabled = false;
            if (!model.DopoCodiceArticolo(true))
                model.FocusArticolo();
        }

        private void txtCodiceArticolo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "S";
            model.CampoTastiera = "CodiceArticolo";
            model.LunghezzaTastiera = 18;
            model.InteroTastiera = 18;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.CodiceArticolo;
            model.swPrezzo = false;
            txtFocusArticolo.IsEnabled = true;
        }

        private void txtFocusArticolo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Follows the same order as DopoArticoloBarCode: disable the paired box, process the
            // code, and refocus article entry on false.
            txtFocusArticolo.IsEnabled = false;
            if (!model.DopoCodiceArticolo(true))
                model.FocusArticolo();

        }
        private void BarcodeArticolo(object sender, RoutedEventArgs e)
        {
            // Toggles barcode mode by passing the opposite of the current swBarcode.
            model.BarcodeArticolo(!model.swBarcode);
        }

        private void txtQuantita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "QuantitaArticolo";
            model.LunghezzaTastiera = 6;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 2;
            // "###.00" leaves out a zero integer part and uses the current culture's decimal
            // separator. For example, 1 gives "1.00" and 0 gives ".00", with a comma under an
            // Italian culture.
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.QuantitaArticolo).ToString("###.00");
            txtFocusQuantita.IsEnabled = true;
        }

        private void txtFocusQuantita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // All processing of the quantity happens in DopoQuantita; this handler does not
            // disable the paired box.
            model.DopoQuantita();
        }

        private void txtPrezzo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "PrezzoArticolo";
            model.LunghezzaTastiera = 8;
            model.InteroTastiera = 5;
            model.Decimalitastiera = 2;
            // Price allows 5 integer digits and 2 decimals; 12.5, for example, starts the keypad
            // at "12.50".
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.PrezzoArticolo).ToString("#####.00");
            txtFocusPrezzo.IsEnabled = true;
        }

        private void txtFocusPrezzo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.DopoPrezzo();
        }

        private void txtSconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "ScontoArticolo";
            model.LunghezzaTastiera = 5;
            model.InteroTastiera = 2;
            model.Decimalitastiera = 2;
            // The percentage discount allows 2 integer digits and 2 decimals; 10, for example, is
            // shown as "10.00".
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontoArticolo).ToString("##.00");
            txtFocusSconto.IsEnabled = true;
        }

        private void txtFocusSconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.DopoSconto();
        }

        private void txtScontoImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "ScontoImportoArticolo";
            model.LunghezzaTastiera = 8;
            model.InteroTastiera = 5;
            model.Decimalitastiera = 2;
            // The amount discount uses the same 8-character, 5-digit, 2-decimal limits as the
            // price field.
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontoImportoArticolo).ToString("#####.00");
            txtFocusScontoImporto.IsEnabled = true;
        }

        private void txtFocusScontoImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.DopoScontoImporto();
        }

        private void btnRicerca_Click(object sender, RoutedEventArgs e)
        {
            // Focus returns to article entry after the search, whatever the search returned.
            model.RicercaArticolo();
            model.FocusArticolo();
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // The nested checks stop at a missing row before Id is read. A row whose Id is 0 is
            // left alone.
            if (model.RigoScontrino != null)
                if (model.RigoScontrino.Id != 0)
                    model.CancellaArticolo();
        }

        private void btnOmaggio_Click(object sender, RoutedEventArgs e)
        {
            // Sets the current row's type code to "M" directly; the reso button sets "R" the same
            // way. The model reads these codes elsewhere.
            model.RigoScontrino.TipoRigo = "M";
        }

        private void btnReso_Click(object sender, RoutedEventArgs e)
        {
            model.RigoScontrino.TipoRigo = "R";
        }

        private void btnAzzeraPrezzi_Click(object sender, RoutedEventArgs e)
        {
            // Flips swAzzeraPrezzi on each click.
            if (model.swAzzeraPrezzi)
                model.swAzzeraPrezzi = false;
            else
                model.swAzzeraPrezzi = true;
        }

        #endregion
        #region Ordine

        private void txtSconto01_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The paired box is enabled before the keypad is set up, and txtIncasso01 is enabled
            // as well, so the first payment field can take focus afterwards.
            txtFocusSconto01.IsEnabled = true;
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Sconto01";
            model.LunghezzaTastiera = 5;
            model.InteroTastiera = 2;
            model.Decimalitastiera = 2;
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontrinoCorrente.Sconto01).ToString("##.00");
            model.swPrezzo = false;
            txtIncasso01.IsEnabled = true;
        }

        private void txtFocusSconto01_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // After the percentage discount, totals are recalculated and focus is sent to the cash
            // discount, chaining discount into cash discount.
            txtFocusSconto01.IsEnabled = false;
            model.RicalcoloTotali();
            txtScontoCassa.Focus();
        }

        private void txtScontoCassa_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusScontoCassa.IsEnabled = true;
            model.TipoCampoTastiera = "N";
            // CampoTastiera holds a dotted path into ScontrinoCorrente here. Fields that live on
            // the model itself use a plain property name.
            model.CampoTastiera = "ScontrinoCorrente.ScontoCassa";
            model.LunghezzaTastiera = 11;
            model.InteroTastiera = 8;
            model.Decimalitastiera = 2;
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontrinoCorrente.ScontoCassa).ToString("########.00");
            model.swPrezzo = false;
            txtIncasso01.IsEnabled = true;
        }

        private void txtFocusScontoCassa_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusScontoCassa.IsEnabled = false;
            // When ctrNettoPagare returns false, focus goes back to the cash discount so it can be
            // changed.
            if (!model.ctrNettoPagare())
                txtScontoCassa.Focus();
        }

        private void txtIncasso01_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // An empty or zero amount is first filled from CalcoloNetto. For example, with a net
            // of 50.00 and an empty slot, 50.00 is written before anything else happens.
            if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.ImportoIncasso01))
                model.ScontrinoCorrente.ImportoIncasso01 = model.CalcoloNetto();
            // With no payment type chosen, focus goes to the slot's combo box and the keypad is
            // not prepared, so the amount cannot be typed until a type exists.
            if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.IdTipoIncasso01))
                cmbIncasso01.Focus();
            else
            {
                txtFocusIncasso01.IsEnabled = true;
                model.TipoCampoTastiera = "N";
                model.CampoTastiera = "ScontrinoCorrente.ImportoIncasso01";
                model.LunghezzaTastiera = 11;
                model.InteroTastiera = 8;
                model.Decimalitastiera = 2;
                model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontrinoCorrente.ImportoIncasso01).ToString("########.00");
                model.swPrezzo = false;
                txtIncasso01.IsEnabled = true;
            }
            
        }

        private void txtFocusIncasso01_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusIncasso01.IsEnabled = false;
            // On a failed net-amount check, focus returns to this payment field, and its focus
            // handler prepares the keypad again.
            if (!model.ctrNettoPagare())
                txtIncasso01.Focus();
        }

        private void txtIncasso02_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Slot 02 repeats the slot 01 steps: pre-fill from CalcoloNetto when empty, go to the
            // combo box when no type is set, otherwise prepare the keypad.
            if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.ImportoIncasso02))
                model.ScontrinoCorrente.ImportoIncasso02 = model.CalcoloNetto();
            if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.IdTipoIncasso02))
                cmbIncasso02.Focus();
            else
            {
                txtFocusIncasso02.IsEnabled = true;
                model.TipoCampoTastiera = "N";
                model.CampoTastiera = "ScontrinoCorrente.ImportoIncasso02";
                model.LunghezzaTastiera = 11;
                model.InteroTastiera = 8;
                model.Decimalitastiera = 2;
                model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontrinoCorrente.ImportoIncasso02).ToString("########.00");
                model.swPrezzo = false;
                txtIncasso01.IsEnabled = true;
            }
        }

        private void txtFocusIncasso02_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusIncasso02.IsEnabled = false;
            if (!model.ctrNettoPagare())
                txtIncasso02.Focus();
        }

        private void txtIncasso03_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Slot 03 follows the same pattern as slots 01 and 02.
            if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.ImportoIncasso03))
                model.ScontrinoCorrente.ImportoIncasso03 = model.CalcoloNetto();
            if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.IdTipoIncasso03))
                cmbIncasso03.Focus();
            else
            {
                txtFocusIncasso03.IsEnabled = true;
                model.TipoCampoTastiera = "N";
                model.CampoTastiera = "ScontrinoCorrente.ImportoIncasso03";
                model.LunghezzaTastiera = 11;
                model.InteroTastiera = 8;
                model.Decimalitastiera = 2;
                model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontrinoCorrente.ImportoIncasso03).ToString("########.00");
                model.swPrezzo = false;
                txtIncasso01.IsEnabled = true;
            }
        }

        private void txtFocusIncasso03_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusIncasso03.IsEnabled = false;
            if (!model.ctrNettoPagare())
                txtIncasso03.Focus();
        }

        private void txtIncasso04_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Slot 04 follows the same pattern as the other payment slots.
            if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.ImportoIncasso04))
                model.ScontrinoCorrente.ImportoIncasso04 = model.CalcoloNetto();
            if (FunzioniNumeriche.IsNullOrZero(model.ScontrinoCorrente.IdTipoIncasso04))
                cmbIncasso04.Focus();
            else
            {
                txtFocusIncasso04.IsEnabled = true;
                model.TipoCampoTastiera = "N";
                model.CampoTastiera = "ScontrinoCorrente.ImportoIncasso04";
                model.LunghezzaTastiera = 11;
                model.InteroTastiera = 8;
                model.Decimalitastiera = 2;
                model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontrinoCorrente.ImportoIncasso04).ToString("########.00");
                model.swPrezzo = false;
                txtIncasso01.IsEnabled = true;
            }
        }

        private void txtFocusIncasso04_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusIncasso04.IsEnabled = false;
            if (!model.ctrNettoPagare())
                txtIncasso04.Focus();
        }

        private void btnScontrinoSospeso_Click(object sender, RoutedEventArgs e)
        {
            model.SospensioneScontrino();
        }

        private void txtNrScontrino_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "NumeroScontrino";
            model.LunghezzaTastiera = 8;
            model.InteroTastiera = 8;
            model.Decimalitastiera = 0;
            // "#######0" always prints at least one digit, so a number of 0 is shown as "0", not
            // an empty string.
            model.ValoreStringa = model.NumeroScontrino.ToString("#######0");
            model.swPrezzo = false;
            txtFocusNrScontrino.IsEnabled = true;
        }

        private void txtFocusNrScontrino_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The paired box is disabled and the keypad target cleared before the suspended
            // receipt is recalled with the number typed into NumeroScontrino.
            txtFocusNrScontrino.IsEnabled = false;
            model.CampoTastiera = string.Empty;
            model.RichiamoScontrinoSospeso();
        }

        private void btnRecuperoScontrinoSospeso_Click(object sender, RoutedEventArgs e)
        {
            // A value of 0 means no suspended receipt is recorded, and the click does nothing.
            if (model.ScontrinoSospeso != 0)
            {
                // Copies the stored number into NumeroScontrino, the same property the
                // typed-number path fills, then runs the same recall.
                model.NumeroScontrino = model.ScontrinoSospeso;
                model.RichiamoScontrinoSospeso();
            }
        }

        private void btnScontrinoRistampa_Click(object sender, RoutedEventArgs e)
        {
            model.RistampaScontrino();
        }
        private void btnApriCassatto_Click(object sender, RoutedEventArgs e)
        {
            model.AperturaCassetto();
        }

        private void txtIncasso_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "IncassoCredito";
            model.LunghezzaTastiera = 11;
            model.InteroTastiera = 8;
            model.Decimalitastiera = 2;
            // "#######0.00" keeps the leading zero, so 0 starts the keypad at "0.00".
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.IncassoCredito).ToString("#######0.00");
            txtFocusIncasso.IsEnabled = true;
        }

        private void txtFocusIncasso_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Same order as the receipt-number recall: disable the paired box, clear the keypad
            // target, then issue the credit collection.
            txtFocusIncasso.IsEnabled = false;
            model.CampoTastiera = string.Empty;
            model.EmissioneIncassoCredito();

        }

        private void btnChiusuraGiornaliera_Click(object sender, RoutedEventArgs e)
        {
            model.ChiusuraGiornaliera();

        }

        private void btnRiepilogoGiornaliero_Click(object sender, RoutedEventArgs e)
        {
            model.RiepilogoGiornaliero();
        }

        private void btnRichiamoScontrino_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoScontrino();
        }
        #endregion
        #region Fattura

        private void btnClienteFattura_Click(object sender, RoutedEventArgs e)
        {
            model.FatturaCliente();
        }

        private void btnCancellaIntestazioneFattura_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaIntestazione();
        }

        private void btnNuovaIntestazioneFattura_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaIntestazioneFattura();
        }

        private void txtRagsocFattura_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the company name always moves focus on to the tax code field.
            txtCodfisIntesta.Focus();
        }

        private void txtCodfisIntesta_LostFocus(object sender, RoutedEventArgs e)
        {

            // An empty tax code moves on to the VAT field. A non-empty one must pass
            // ControlloValidita, or focus goes back to it.
            if (!string.IsNullOrEmpty(model.ClienteCorrente.CodiceFiscale))
            {
                if (!GestioneAnagrafica.Varie.CodiceFiscale.ControlloValidita(model.ClienteCorrente.CodiceFiscale))
                    txtCodfisIntesta.Focus();
                else
                    txtParivaIntesta.Focus();
            }
            else
                txtParivaIntesta.Focus();

        }

        private void txtParivaIntesta_LostFocus(object sender, RoutedEventArgs e)
        {
            // The VAT number goes through the same CodiceFiscale check. When it fails, the user is
            // asked whether the number is international; the default answer No sends focus back to
            // the VAT box. Yes, an empty value or a passing value moves on to the address.
            if (!string.IsNullOrEmpty(model.ClienteCorrente.PartitaIva) && !GestioneAnagrafica.Varie.CodiceFiscale.ControlloValidita(model.ClienteCorrente.PartitaIva))
            {
                if (MessageBox.Show("Partita IVA internazionale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                {
                    txtParivaIntesta.Focus();
                    return;
                }
            }
            txtIndirizzoIntesta.Focus();
        }

        private void txtIndirizzoIntesta_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the address runs the same town lookup as the btnComune button.
            model.RicercaComune();
        }

        private void btnComune_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaComune();
        }


        private void btnSalvaIntestazioneFattura_Click(object sender, RoutedEventArgs e)
        {
            model.SalvaIntestazione();

        }
        #endregion
        #region Chiusure

        private void txtSezionale_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "ScontrinoSezionale";
            // The section number is limited to 2 digits and no decimals.
            model.LunghezzaTastiera = 2;
            model.InteroTastiera = 2;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ScontrinoSezionale.ToString();
            model.swPrezzo = false;
            txtFocusSezionale.IsEnabled = true;
        }

        private void txtFocusSezionale_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Each confirmed section number reruns the cash closure with the new value.
            txtFocusSezionale.IsEnabled = false;
            model.ChiusuraCassa();
        }

        private void cbxTutteCasse_Checked(object sender, RoutedEventArgs e)
        {
            // The Swinizio guard stops a checked state set in the XAML from running a closure
            // while the control loads.
            if (Swinizio)
                return;
            model.ChiusuraCassa();
        }
        private void btnSalva_Click(object sender, RoutedEventArgs e)
        {
            model.SalvaChiusura();
        }

        private void btnCancellaChiusura_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaChiusura();

        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaChiusure();
        }

        private void btnRiepilogo_Click(object sender, RoutedEventArgs e)
        {
            model.Stampariepilogativa();

        }

        private void btnDistinta_Click(object sender, RoutedEventArgs e)
        {
            model.Distinta();
        }
        private void lstChiusure_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Venditabancochiusure ch = new Venditabancochiusure();
            // The selected closure is passed on; with nothing selected the cast yields null and
            // ModificaChiusura receives null.
            ch = (Venditabancochiusure)lstChiusure.SelectedItem;
            model.ModificaChiusura(ch);
        }

        #endregion
        #region Altre versioni
        private void TextBox_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // The right click recomputes the closure only when the work date is today; on any
            // other date it does nothing.
            if (model.DataLavoro == DateTime.Today)
                model.ChiusuraCassa();
        }
        #endregion
        #region Movimenti
        private void btnNuovoMovimento_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoMovimento();
        }

        private void btnAggiornaMovimenti_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaMovimento();

        }

        private void lstMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Venditabancomovimenti mov = new Venditabancomovimenti();
            // Works like the closures list: the selected movement, or null when nothing is
            // selected, goes to ModificaMovimento.
            mov = (Venditabancomovimenti)lstMovimenti.SelectedItem;
            model.ModificaMovimento(mov);
        }

        private void btnCancellaMovimento_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaMovimento();
        }

        private void cbxCencellati_Checked(object sender, RoutedEventArgs e)
        {
            // Rereads the movements but, unlike selecting tab 6, does not first set swCancellati
            // to false.
            model.LeggiMovimenti();
        }
        private void btnStampaMovimento_Click(object sender, RoutedEventArgs e)
        {
            model.StampaMovimenti();
        }
        /// <summary>
        /// Only the keypad is prepared here; no paired box is enabled, so there is no follow-up
        /// step when entry ends.
        /// </summary>
        private void txtImportoMovimento_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Importo";
            model.LunghezzaTastiera = 11;
            model.InteroTastiera = 8;
            model.Decimalitastiera = 2;
            // The keypad starts from MovimentoCorrente.Importo with default formatting.
            model.ValoreStringa = model.MovimentoCorrente.Importo.ToString();

        }
        #endregion

        private void btnAltraInstanza(object sender, RoutedEventArgs e)
        {
            model.AltraInstanza();
        }

        private void btnNew_Click(object sender, RoutedEventArgs e)
        {
            // Outside debug mode the click does nothing.
            if (InfoGlobali.ModalitaDebug)
                model.NewUc();
        }
    }
}
