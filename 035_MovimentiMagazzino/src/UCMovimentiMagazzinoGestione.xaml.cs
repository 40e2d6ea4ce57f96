/*
 * Drives the editing screen for a stock document held by a MovimentiMagazzinoVVM. The screen has
 * header fields, article rows with quantity, price, discounts and VAT code, and panels for totals,
 * footer, due dates, open items and e-invoice data. The model passed to the constructor is the
 * DataContext, gets a back reference to this control, and receives nearly every event as a method
 * call. Field-to-field flow is built from pairs: entering a field enables a companion txtFocus
 * control, and when that companion gets focus its handler disables it, runs a model check and
 * moves focus back to the field or on to the next one. A Shift-only modifier marks backward
 * movement and skips most checks, and most panel handlers act only when model.NumeroTabControl
 * names their panel and swPannello is set.
 */
using MovimentiMagazzino.VVModel;
using Libreria;
using Microsoft.Win32;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;

namespace MovimentiMagazzino
{
    public partial class UCMovimentiMagazzinoGestione : UserControl
    {

        /// <summary>
        /// The four context menus come from the model at construction. Each Opened handler below
        /// overwrites its field with the menu the model builds at that moment and makes it the
        /// control's ContextMenu. Each Closed handler empties whichever menu the field holds then,
        /// so the field and the control's menu keep pointing at the same instance.
        /// </summary>
        private ContextMenu popuparticolouc;
        private ContextMenu popupprezzouc;
        private ContextMenu popupqtauc;
        private ContextMenu popupcommentouc;
        /// <summary>
        /// Set only by the constructor that takes a model. Handlers use it without null checks, so
        /// the control is expected to be created through that constructor.
        /// </summary>
        private MovimentiMagazzinoVVM model = null;

        /// <summary>
        /// Neither calls InitializeComponent nor sets model, so after this constructor alone none
        /// of the named controls or the model used by the handlers below are ready.
        /// </summary>
        public UCMovimentiMagazzinoGestione() { }

        /// <summary>
        /// Wires the view to bridator model. The model gets a back reference (UCMM), and the handlers
        /// here read model.UCMM.grdDocumento through it, so the assignment must stay before any
        /// handler can run.
        /// </summary>
        public UCMovimentiMagazzinoGestione(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext makes the model the binding source for this control's XAML.
            this.DataContext = this.model;
            model.UCMM = this;
            // Icons for the row buttons are loaded by file name through Varie.CaricaImmagine;
            // bmpDoc gets its icon later, in UserControl_Loaded.
            bmpCancellaRigo.Source = Varie.CaricaImmagine("Cancella.ico");
            bmpNuovoRigo.Source = Varie.CaricaImmagine("Nuovo.ico");
            bmpBarcodeRigo.Source = Varie.CaricaImmagine("barcode.bmp");
            // This runs after InitializeComponent, so the model receives the brush the button was
            // built with, not a value set later in code.
            model.ColoreBarcode = btnBarcodeRigo.BorderBrush;
            // Casting the nullable digit count to int throws InvalidOperationException when it has
            // no value, and the null-forgiving operator only affects compiler warnings.
            // DGMagazzino must therefore carry a quantity precision before the control is built.
            txtQuantita.CifreDecimali = (int)model.DGMagazzino.CifreDecimaliQuantita!;
            txtPrezzoUnitario.CifreDecimali = (int)model.DGMagazzino.CifreDecimaliPrezzo;
            cmbDepositoCollegato.IsEnabled = true;

            // Each menu is attached to its input control before its handlers are hooked. The
            // field, the control and the handlers all start out on the same instance, which the
            // Closed handler later clears.
            popuparticolouc = model.PopupArticoloCodice; // put the context (right-click) menu in a variable
            cboCodiceArticolo.ContextMenu = popuparticolouc; // put inside textbox popup menu
            popuparticolouc.Opened += popuparticolo_Opened; // when clicked read codice dal menu ed inserisce
            popuparticolouc.Closed += popuparticolo_Closed;

            popupprezzouc = model.PopupArticoloPrezzo; // put the context (right-click) menu in a variable
            txtPrezzoUnitario.ContextMenu = popupprezzouc; // put inside textbox popup menu
            popupprezzouc.Opened += popuparticoloprezzo_Opened; // when clicked read prezzo dal menu ed inserisce
            popupprezzouc.Closed += popuparticoloprezzo_Closed;

            popupqtauc = model.PopupArticoloQta; // put the context (right-click) menu in a variable
            txtQuantita.ContextMenu = popupqtauc; // put inside textbox popup menu
            popupqtauc.Opened += popuparticoloqta_Opened; // when clicked read qta dal menu ed inserisce
            popupqtauc.Closed += popuparticoloqta_Closed;

            popupcommentouc = model.PopupCommento; // put the context (right-click) menu in a variable
            txtDescrizioneCommento.ContextMenu = popupcommentouc; // put inside textbox popup menu
            popupcommentouc.Opened += popupcommento_Opened; // when clicked read commento dal menu ed inserisce
            popupcommentouc.Closed += popupcommento_Closed;

            // The PDF check box and the e-mail label and box start hidden. They are shown only
            // when Varie.controlloattivazionemodulo accepts 81 for today's date, a check that runs
            // once, at construction.
            chkPdf.Visibility = Visibility.Hidden;
            lblEmail.Visibility = Visibility.Hidden;
            txtEmail.Visibility = Visibility.Hidden;
            if (Varie.controlloattivazionemodulo(81, DateTime.Today) == true)
            {
                chkPdf.Visibility = Visibility.Visible;
                lblEmail.Visibility = Visibility.Visible;
                txtEmail.Visibility = Visibility.Visible;
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Called with false here and with true in btnEsci_Click just before the model leaves
            // the page, so the two calls bracket the time this control is loaded.
            InfoGlobali.ChiudiPaginaAbilitaDisabilita(false);
            bmpDoc.Source = Varie.CaricaImmagine("Pictures.ico");
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
            // The global call runs first, so it happens before EsciPageGestione takes the page
            // away.
            model.EsciPageGestione();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // Cancella is left entirely to the model; nothing here checks whether a document is
            // loaded.
            model.Cancella();
        }

        // Gestione Menu Contestuali ********************************************************************************************

        private void popuparticolo_Closed(object sender, RoutedEventArgs e)
        {
            // The menu is emptied on close and rebuilt on open, so bridator entries always reflect the
            // current row.
            popuparticolouc.Items.Clear();
            model.MostraPopupArticoloCodice = false;
        }

        /// <summary>
        /// The flag is raised before the build, so it is already set while CreaPopupArticolo(false)
        /// runs. The returned menu replaces both the field and the combo's ContextMenu, so the
        /// Closed handler clears this new instance.
        /// </summary>
        private void popuparticolo_Opened(object sender, RoutedEventArgs e)
        {
            model.MostraPopupArticoloCodice = true;
            popuparticolouc = model.CreaPopupArticolo(false);
            cboCodiceArticolo.ContextMenu = popuparticolouc;
        }

        /// <summary>
        /// Same pattern for the price field: on close the items are cleared and
        /// MostraPopupArticoloPrezzo is lowered; on open the menu is rebuilt by
        /// CreaPopupArticoloPrezzo(false).
        /// </summary>
        private void popuparticoloprezzo_Closed(object sender, RoutedEventArgs e)
        {
            popupprezzouc.Items.Clear();
            model.MostraPopupArticoloPrezzo = false;
        }

        private void popuparticoloprezzo_Opened(object sender, RoutedEventArgs e)
        {
            model.MostraPopupArticoloPrezzo = true;
            popupprezzouc = model.CreaPopupArticoloPrezzo(false);
            txtPrezzoUnitario.ContextMenu = popupprezzouc;
        }

        /// <summary>
        /// Same pattern for the quantity field, using MostraPopupArticoloQta and
        /// CreaPopupArticoloQuantita(false).
        /// </summary>
        private void popuparticoloqta_Closed(object sender, RoutedEventArgs e)
        {
            popupqtauc.Items.Clear();
            model.MostraPopupArticoloQta = false;
        }

        private void popuparticoloqta_Opened(object sender, RoutedEventArgs e)
        {
            model.MostraPopupArticoloQta = true;
            popupqtauc = model.CreaPopupArticoloQuantita(false);
            txtQuantita.ContextMenu = popupqtauc;
        }

        /// <summary>
        /// Same pattern for the comment field, using MostraPopupCommento and
        /// CreaPopupCommento(false).
        /// </summary>
        private void popupcommento_Closed(object sender, RoutedEventArgs e)
        {
            popupcommentouc.Items.Clear();
            model.MostraPopupCommento = false;
        }

        private void popupcommento_Opened(object sender, RoutedEventArgs e)
        {
            model.MostraPopupCommento = true;
            popupcommentouc = model.CreaPopupCommento(false);
            txtDescrizioneCommento.ContextMenu = popupcommentouc;
        }

        // GESTIONE TABCONTROL ****************************************************************************************************

        private void btntabArticoli_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // The eleven tab buttons pass fixed panel numbers in their order, from 1 here to 11 in
            // btntabRicavo_Click, and every number goes through RichiamoPannello.
            RichiamoPannello(1);
        }

        private void btntabAltriDati_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(2);
        }

        private void btntabTotali_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(3);
        }

        private void btntabCertificazione_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(4);
        }

        private void btntabPiede_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(5);
        }

        private void btntabAccise_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(6);
        }

        private void btntabScadenze_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(7);
        }

        private void btntabProvvigioni_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(8);
        }

        private void btntabPartite_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(9);
        }

        private void btntabFE_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(10);
        }

        private void btntabRicavo_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello(11);
        }

        /// <summary>
        /// For example, btntabScadenze_Click passes 7. A click made before a document is loaded is
        /// silently ignored, with no message.
        /// </summary>
        private void RichiamoPannello(int pannello)
        {
            // only if ItemCorrente and DocumentoMagazzinoCorrente are not null
            if (model.ItemCorrente != null && model.DocumentoMagazzinoCorrente != null)
                model.GestionePannello(pannello);
        }

        // Gestione TESTATA ***********************************************************************************************

        /*Document type*/
        private void cboDocmag_GotFocus(object sender, RoutedEventArgs e)
        {
            // Entering several header fields only raises the matching flag in the model:
            // swctrTipoDocumento, swctrDeposito, swctrDepositoCollegato, swctrClifor,
            // swctrDestinazione, swctrTippag, swctrListino and swctrReferente. This file never
            // reads or clears these flags.
            model.swctrTipoDocumento = true;
        }

        private void cmbDeposito_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The handler raises the flag and then enables txtFocusDeposito. A disabled WPF
            // element cannot take keyboard focus, so the sentinel can only be reached after the
            // combo has been entered.
            model.swctrDeposito = true;
            txtFocusDeposito.IsEnabled = true;
        }

        private void txtFocusDeposito_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The sentinel is disabled first, so it cannot trigger ControlloDeposito again until
            // the combo is entered once more; the check runs once per visit.
            txtFocusDeposito.IsEnabled = false;
            model.ControlloDeposito();
        }

        private void cmbDepositoCollegato_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Same sentinel pair as the main deposit; ControlloDepositoControllato runs when
            // txtFocusDepositoCollegato takes focus.
            model.swctrDepositoCollegato = true;
            txtFocusDepositoCollegato.IsEnabled = true;
        }

        private void txtFocusDepositoCollegato_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusDepositoCollegato.IsEnabled = false;
            model.ControlloDepositoControllato();
        }

        private void cboclifor_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // btnDestinazione becomes visible the first time the customer combo gets focus and is
            // not hidden again anywhere in this file.
            btnDestinazione.Visibility = Visibility.Visible;
            model.swctrClifor = true;
        }

        private void cboclifor_AggiungiClickedEvent(object sender, EventArgs e)
        {
            model.InserimentoClifor();
        }

        private void btnDestinazione_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaDestinazioni();
        }

        private void btnFido_Click(object sender, RoutedEventArgs e)
        {
            model.FidoCliente();
        }

        private void btnNote_Click(object sender, RoutedEventArgs e)
        {
            model.NoteCliente();
        }
        private void cbodestinazione_GotFocus(object sender, RoutedEventArgs e)
        {
            model.swctrDestinazione = true;
        }

        private void cbodestinazione_AggiungiClickedEvent(object sender, EventArgs e)
        {
            model.NuovaDestinazione();
        }

        private void cboCondizionipagamento_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.swctrTippag = true;
        }

        private void txtDataDocumento_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Keyboard.Modifiers equals ModifierKeys.Shift only when Shift is the sole modifier
            // held, so Ctrl+Shift or Alt+Shift do not count as moving backwards. On a backward
            // entry the date sentinel stays disarmed.
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;

            txtFocusDataDocumento.IsEnabled = true;
        }

        private void txtFocusDataDocumento_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The IsEnabled test limits the check to passes that came through the date box.
            // Disabling comes before the Shift test, so a backward pass uses up the arming without
            // validating.
            if (txtFocusDataDocumento.IsEnabled)
            {
                txtFocusDataDocumento.IsEnabled = false;
                if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                    return;
                // ctrDataDocumento decides the direction: false sends focus back to the date, true
                // moves on to the document number.
                if(!model.ctrDataDocumento())
                    txtDataDocumento.Focus();
                else            
                    txtNumeroDocumento.Focus();
            }
        }

        /// <summary>
        /// Entering the number box arms bridator sentinel and may refresh the proposed document number
        /// first.
        /// </summary>
        private void txtNumeroDocumento_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;

            txtFocusNumeroDocumento.IsEnabled = true;
            model.AggiornaNumeroDocumento();
        }

        private void txtFocusNumeroDocumento_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Unlike the date sentinel, the Shift test comes before disarming, so a backward pass
            // leaves txtFocusNumeroDocumento enabled.
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;

            if (txtFocusNumeroDocumento.IsEnabled)
            {
                txtFocusNumeroDocumento.IsEnabled = false;
                // The typed text is written into ItemCorrente.NumeroDocumento straight from the
                // box before any check, so ControlloNumerazione and SalvaTestata see the value now
                // on screen.
                model.ItemCorrente.NumeroDocumento = txtNumeroDocumento.Text.ToString();

                // controlla la numerazione
                if (!string.IsNullOrEmpty(model.ItemCorrente.NumeroDocumento))
                {
                    // A rejected number returns focus to the box and stops here, so neither the
                    // delivery date default nor SalvaTestata runs.
                    if (!(model.ControlloNumerazione()))
                    {
                        txtNumeroDocumento.Focus();
                        return;
                    }
                }
                // se senza numero mette sospeso
                else
                {
                    // With no number, the numbering check is skipped and swSospeso is raised; the
                    // flow then continues to the delivery date and the save.
                    model.swSospeso = true;
                }

                // se data consegna default viene aggiornata da  data documento
                if (model.ItemCorrente.Id == 0 || model.swDataConsegna == false)
                    model.ItemCorrente.DataConsegnaMerce = model.ItemCorrente.DataDocumento;

                // Either way SalvaTestata runs on the forward path: directly here, or from
                // txtDataConsegna_PreviewLostKeyboardFocus once the delivery date is left.
                if (model.swDataConsegna == true)
                    txtDataConsegna.Focus();
                else
                    model.SalvaTestata();
            }
        }

        private void txtDataConsegna_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;

            // Saves on every forward exit from the delivery date, not only the first, so each pass
            // through this box writes the header again.
            model.SalvaTestata();
        }

        private void cboListino_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.swctrListino = true;
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;
            // Nothing is checked before a header item exists.
            if (model.ItemCorrente == null)
                return;
            // IdAppaltoCommessa is passed as null or as its int value, together with IdCantiere
            // and the literal "T". When ctrCantiere rejects them, marking the preview event
            // handled cancels the focus change and keeps the user in the combo.
            if (!model.ctrCantiere(model.ItemCorrente.IdAppaltoCommessa == null ? null : (int)model.ItemCorrente.IdAppaltoCommessa,
                                    model.ItemCorrente.IdCantiere, "T"))
                e.Handled = true;
        }

        private void txtNote_LostFocus(object sender, RoutedEventArgs e)
        {
            // Runs on any focus loss, including a backward Shift+Tab, since there is no modifier
            // test here.
            model.FocusDopoNote();
        }

        private void cmbCentroCosto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Arms txtFocusCentroCosto on each keyboard entry to the combo.
            txtFocusCentroCosto.IsEnabled = true;
        }

        private void txtFocusCentroCosto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The sentinel disarms itself before FocusDopoCentroCosto decides where focus goes
            // next, so the model call runs once per visit.
            txtFocusCentroCosto.IsEnabled = false;
            model.FocusDopoCentroCosto();
        }

        private void cboReferente_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.swctrReferente = true;
        }

        /*Offerta, poi referente, poi giorno consegna poi data*/

        private void txtImportoOfferta_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;

            // The amount is read from txtpoiImportoOfferta rather than from the sender.
            // Convert.ToDecimal(string) gives 0 for null, throws FormatException on empty or
            // non-numeric text, and parses with the current culture, so the decimal separator
            // follows the user's locale.
            model.ItemCorrente.ImportoOfferta = Convert.ToDecimal(txtpoiImportoOfferta.Text);
            // The offer calculation reads the amount just stored, so the assignment must stay
            // before it.
            model.CalcoloOffertaPreventivo();
        }

        private void btnAzzSconti_Click(object sender, RoutedEventArgs e)
        {
            model.AzzeraSconti();
        }

        // Gestione pannello articoli ******************************************************************************************

        /*------------------riga articoli bottoni--------------------------*/

        private void btnFine_Click(object sender, RoutedEventArgs e)
        {
            // The article toolbar handlers below pass straight to the model with no panel or row
            // checks of their own.
            model.FineArticoli();
        }

        private void btnBarcode_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaBarcode();
        }

        private void btnPreventivi_Click(object sender, RoutedEventArgs e)
        {
            model.PreventiviArticolo();
        }

        private void btnOrdini_Click(object sender, RoutedEventArgs e)
        {
            model.OrdiniArticolo();
        }

        private void btnBozza_Click(object sender, RoutedEventArgs e)
        {
            model.BozzeModelli();
        }

        private void btnTrasferimenti_Click(object sender, RoutedEventArgs e)
        {
            model.TrasferimentoArticoli();
        }

        private void btnMagazzino_Click(object sender, RoutedEventArgs e)
        {
            model.MagazzinoArticoli();
        }

        private void btnApp_Click(object sender, RoutedEventArgs e)
        {
            model.MovimentiApp();
        }

        private void btnAccorpaArticoli(object sender, RoutedEventArgs e)
        {
            model.AccorpaArticoli();
        }

        private void btnDistintaColli_Click(object sender, RoutedEventArgs e)
        {
            model.DistintaColliMagazzino();
        }

        private void btnComodato_Click(object sender, RoutedEventArgs e)
        {
            model.SchedaComodatoMagazzino();
        }

        private void btnHaccp_Click(object sender, RoutedEventArgs e)
        {
            model.SchedaHaccpMagazzino();
        }

        private void btnAnteprima_Click(object sender, RoutedEventArgs e)
        {
            model.AnteprimaDocumentoMagazzino();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The flag must be set before the call. A left click prints with swStampaDirettaDialog
            // false, while the right-button handler below sets it true and calls the same
            // StampaDocumentoMagazzino.
            model.swStampaDirettaDialog = false;
            model.StampaDocumentoMagazzino();

        }

        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.swStampaDirettaDialog = true;
            model.StampaDocumentoMagazzino();
        }

        /// <summary>
        /// Right-clicking btnComodato, btnDistintaColli and btnEtichette runs AnteprimaComodato,
        /// AnteprimaDistintaColli and RistampaEtichette instead of their click actions.
        /// </summary>
        private void btnComodato_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.AnteprimaComodato();
        }

        private void btnDistintaColli_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.AnteprimaDistintaColli();
        }

        private void btnEtichette_Click(object sender, RoutedEventArgs e)
        {
            model.StampaEtichette();
        }

        private void btnEtichette_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.RistampaEtichette();
        }

        private void TuttiArticoli_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzatuttiArticoli();
        }

        private void BtnPrzAcq_MouseRightButtonDown_1(object sender, MouseButtonEventArgs e)
        {
            // Reached only through a right mouse button press on this control.
            model.AggiornaPrezzoAcquisto();
        }

        /*--------------riga pannello articoli comune a tutti i tipi-------------------------------*/

        private void cmbTipoRigo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Acts only while the articles panel is active and swPannello is set. The model's
            // TipoRigo is copied onto the current row when there is one, and VisualizzaTipoRigo
            // runs even without a current row.
            if(model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Articoli && model.swPannello == true)
                {if (model.ItemArticoloCorrente != null)
                    model.ItemArticoloCorrente.TipoRigo = model.TipoRigo;
                model.VisualizzaTipoRigo();
            }
        }

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Articoli && model.swPannello == true)
            {
                // A row can be opened only while ItemCorrente.IdFatturaDifferita is null or zero,
                // or while the global swMagModificaDocContabilizzato allows it. SelectedItem is
                // cast with as, so an empty selection or another item type reaches ModificaRigo as
                // null.
                if (FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.IdFatturaDifferita) || InfoGlobali.swMagModificaDocContabilizzato == true)
                    model.ModificaRigo(lstArticoli.SelectedItem as LibreriaMagazzino.Model.Movimentimagazzinoarticoli);
            }
        }

        private void CancellaRigo(object sender, RoutedEventArgs e)
        {
            // Nothing is deleted when no row is current or when the current row's Id is still 0.
            if(model.ItemArticoloCorrente != null && model.ItemArticoloCorrente.Id != 0)
            model.CancellaArticolo();
        }

        private void CancellaTuttiRighi(object sender, MouseButtonEventArgs e)
        {
            model.CancellaTuttiArticoli();
        }

        private void NuovoRigo(object sender, RoutedEventArgs e)
        {
            model.NuovoArticolo();
        }

        /*attiva o disattiva la lettura barcode*/
        private void BarcodeRigo(object sender, RoutedEventArgs e)
        {
            // Passes the negation of the current swBarcode, so each click switches barcode reading
            // the other way.
            model.BarcodeArticolo(!(model.swBarcode));
        }

        private void cboCodiceArticolo_GotFocus(object sender, RoutedEventArgs e)
        {

            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Articoli && model.swPannello == true)
            {
                // ImpostaswGrd gets "A" here and "D" in
                // txtFocusDescrizioneExtempor_GotKeyboardFocus; AttivaCodiceArticolo follows it.
                model.ImpostaswGrd("A");
                model.AttivaCodiceArticolo();
            }
        }

        private void cboCodiceArticolo_KeyDown(object sender, KeyEventArgs e)
        {
            {
                // One action runs per key press. The Shift checks are tried in the order F8, F6,
                // F9, and every other key, with or without Shift, goes to KeyDownArticolo.
                if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Articoli && model.swPannello == true)
                {
                    // Keyboard.IsKeyDown reads the physical key state, so Shift+F8, Shift+F6 and
                    // Shift+F9 are caught whatever e.Key reports. Alt+F10 arrives as Key.System
                    // with SystemKey F10, so the real key is passed on in bridator place.
                    if (Keyboard.IsKeyDown(Key.F8) && (Keyboard.IsKeyDown(Key.LeftShift) || Keyboard.IsKeyDown(Key.RightShift)))
                        model.RicercaRigo();

                    else if (Keyboard.IsKeyDown(Key.F6) && (Keyboard.IsKeyDown(Key.LeftShift) || Keyboard.IsKeyDown(Key.RightShift)))
                        model.SpostaRigo();

                    else if (Keyboard.IsKeyDown(Key.F9) && (Keyboard.IsKeyDown(Key.LeftShift) || Keyboard.IsKeyDown(Key.RightShift)))
                        model.GestioneRicambiConsumabili();

                    else
                        {
                        if (e.Key == Key.System && e.SystemKey == Key.F10)
                            model.KeyDownArticolo(e.SystemKey);
                        else
                            model.KeyDownArticolo(e.Key);
                    }
                }
            }
        }

        private void txtCodiceArticolo_KeyUp(object sender, KeyEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Articoli && model.swPannello == true)
            {
                // Fires on key release, only for Enter and only in barcode mode, so there Enter
                // alone triggers the code check without leaving the field. The other route to
                // ControlloCodiceArticoli in this file is txtFocusArticolo.
                if (e.Key == Key.Enter && model.swBarcode == true)
                    model.ControlloCodiceArticoli();
            }
        }

        private void txtFocusArticolo_GotFocus(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Articoli && model.swPannello == true)
            {
                // ControlloCodiceArticoli runs only while txtFocusArticolo is enabled; this
                // handler leaves its IsEnabled as it is.
                if (txtFocusArticolo.IsEnabled)
                    model.ControlloCodiceArticoli();
            }
        }

        private void ArticoloNuovo(object sender, RoutedEventArgs e)
        {
            // An empty code leads to ArticoloNuovo; with a code already typed, the button only
            // returns focus to the code field.
            if (string.IsNullOrEmpty(model.CodiceArticolo))
                model.ArticoloNuovo();
            else
                model.FocusCodiceArticolo();
        }

        /*---------------------------articolo normale-------------------------------*/
        private void txtQuantita_GotFocus(object sender, RoutedEventArgs e)
        {
            // Nothing happens once swFineArticolo is set, or for rows whose TipoRigo is "E", and
            // the current row must exist here. If swEsistenzaNegativa is set or the code is empty,
            // focus goes back to the code; otherwise the quantity sentinel is armed.
            if (model.swFineArticolo == false && model.ItemArticoloCorrente.TipoRigo != "E")
            {
                if ((model.swEsistenzaNegativa == true || model.swFineArticolo == true) || string.IsNullOrEmpty(model.CodiceArticolo))
                    model.FocusCodiceArticolo();
                else
                    txtFocusQuantita.IsEnabled = true;
            }
        }

        private void txtFocusQuantita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (txtFocusQuantita.IsEnabled)
            {
                txtFocusQuantita.IsEnabled = false;
                // On a backward pass, focus goes to the previous field for the row type: the code
                // combo normally, or the description box for "E" rows.
                if (Keyboard.Modifiers == ModifierKeys.Shift)
                {
                    if (model.ItemArticoloCorrente.TipoRigo != "E")
                        cboCodiceArticolo.Focus();
                    else txtDescrizioneExtempor.Focus();
                    return;
                }
                // If ctrQuantita returns false, the user stays in the quantity. If it returns
                // true, focus moves to txtMisura when swMisura is set, otherwise straight to the
                // unit price.
                if (!(model.ctrQuantita()))
                    txtQuantita.Focus();
                else
                {
                    if (model.swMisura == true)
                        txtMisura.Focus();
                    else
                        txtPrezzoUnitario.Focus();
                }
            }
        }

        private void txtFocusQuantita_KeyDown(object sender, KeyEventArgs e)
        {
            // Keys go to KeyDownArticoloQta only when there is a current row and Shift is not the
            // sole modifier. Alt+F10 arrives as Key.System and is passed on as F10, the same
            // mapping the code combo uses.
            if (model.ItemArticoloCorrente != null && Keyboard.Modifiers != ModifierKeys.Shift)
            {
                if (e.Key == Key.System && e.SystemKey == Key.F10)
                    model.KeyDownArticoloQta(e.SystemKey);
                else
                    model.KeyDownArticoloQta(e.Key);
            }
        }

        private void txtMisura_GotFocus(object sender, RoutedEventArgs e)
        {
            // LeggiMisure runs on every focus of the measure box, whichever way it is entered.
            model.LeggiMisure();
        }

        public void txtPrezzoUnitario_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // While swEsistenzaNegativa is set, the price box sends focus back to the article
            // code. Otherwise the price sentinel is armed, and CalcoloPrezzo runs on entry only
            // for rows whose IdArticolo is neither null nor zero.
            if (model.swEsistenzaNegativa == true)
                model.FocusCodiceArticolo();
            else
            {
                txtFocusPrezzo.IsEnabled = true;
                if (model.ItemArticoloCorrente != null)
                {
                    if (!(FunzioniNumeriche.IsNullOrZero(model.ItemArticoloCorrente.IdArticolo)))
                        model.CalcoloPrezzo();
                }
            }
        }

        private void txtFocusPrezzo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (txtFocusPrezzo.IsEnabled)
            {
                txtFocusPrezzo.IsEnabled = false;
                // Disarming comes before the Shift test, so a backward pass uses up the arming
                // without reading the price.
                if (Keyboard.Modifiers == ModifierKeys.Shift) return;
                if (model.ItemArticoloCorrente != null)
                {
                    // The typed text goes into PrezzoUnitarioImputato before ctrPrezzo runs.
                    // Through Convert.ToDecimal, an empty box throws FormatException; only a null
                    // Text leads to a null price.
                    if ((txtPrezzoUnitario.Text) != null)
                        model.ItemArticoloCorrente.PrezzoUnitarioImputato = Convert.ToDecimal((txtPrezzoUnitario.Text).ToString());
                    else
                        model.ItemArticoloCorrente.PrezzoUnitarioImputato = null;

                    if (!(model.ctrPrezzo()))
                    {
                        txtPrezzoUnitario.Focus();
                    }
                    else
                    {
                        // Marks that the price passed bridator check. The amount discount handler
                        // finishes the row only while this is set, and clears it.
                        model.swFineRigo = true;
                        // Regex.IsMatch with a character class is true when any character of
                        // TipoRigo is M, O, E or R. So "M" and "MO" both go to the first discount,
                        // a null type is treated the same way, and a value such as "S" takes the
                        // VAT code branch.
                        if (model.ItemArticoloCorrente.TipoRigo == null || System.Text.RegularExpressions.Regex.IsMatch(model.ItemArticoloCorrente.TipoRigo, @"[MOER]"))
                        {
                            txtScontoArt01.Focus();
                        }
                        else
                        {
                            model.ItemArticoloCorrente.PrezzoUnitario = model.ItemArticoloCorrente.PrezzoUnitarioImputato;      //"S","T","I"
                            // These are the same steps btnCodiva_MouseLeftButtonDown performs:
                            // collapse the VAT button and raise swCodiceIVA. The VAT sentinel
                            // later shows the button again and clears the flag.
                            btnCodiva.Visibility = Visibility.Collapsed;
                            model.swCodiceIVA = true;
                            cboCodiciiva.Focus();
                        }
                    }
                }
            }
        }

        private void txtPrezzoUnitario_KeyDown(object sender, KeyEventArgs e)
        {
            if (model.ItemArticoloCorrente != null)
            {
                // Shift+F9 opens the price search with arguments true and false. Other keys go to
                // KeyDownArticoloPrezzo with the same Alt+F10 mapping as the other row fields.
                if (Keyboard.IsKeyDown(Key.F9) && (Keyboard.IsKeyDown(Key.LeftShift) || Keyboard.IsKeyDown(Key.RightShift)))
                    model.RicercaPrezziArticoli(true, false);
                else if (e.Key == Key.System && e.SystemKey == Key.F10)
                    model.KeyDownArticoloPrezzo(e.SystemKey);
                else
                    model.KeyDownArticoloPrezzo(e.Key);
            }
        }

        private void txtSconto_GotFocus(object sender, RoutedEventArgs e)
        {
            // The discount fields also send focus back to the code while swEsistenzaNegativa is
            // set.
            if (model.swEsistenzaNegativa == true)
                model.FocusCodiceArticolo();
        }

        private void txtSconto01_LostFocus(object sender, RoutedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;
            if (!(model.ctrPrezzo()))
            {
                txtPrezzoUnitario.Focus();
            }

            // For example, with Sconto01 null or 0, focus jumps straight to txtScontoArtImporto
            // and skips the second discount. Any other value leaves focus going where the user
            // sent it.
            if (model.swEsistenzaNegativa == true)
                model.FocusCodiceArticolo();
            else if ((model.ItemArticoloCorrente.Sconto01 == null) || (model.ItemArticoloCorrente.Sconto01 == 0))
            {
                txtScontoArtImporto.Focus();
            }
        }

        private void txtSconto02_LostFocus(object sender, RoutedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;
            if (!(model.ctrPrezzo()))
            {
                txtPrezzoUnitario.Focus();
            }

            // Same rule for the second discount: null or 0 moves on to the amount discount.
            if (model.swEsistenzaNegativa == true)
                model.FocusCodiceArticolo();
            else if ((model.ItemArticoloCorrente.Sconto02 == null) || (model.ItemArticoloCorrente.Sconto02 == 0))
            {
                txtScontoArtImporto.Focus();
            }
        }

        private void txtScontoImporto_LostFocus(object sender, RoutedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;

            // Runs only once per price confirmation. swFineRigo is set by the price sentinel and
            // cleared here before the amount check, so after a rejected amount the row can be
            // finished only by passing the price sentinel again.
            if (model.swFineRigo)
            {
                if (!(model.ctrPrezzo()))
                {
                    txtPrezzoUnitario.Focus();
                }
                model.swFineRigo = false;
                if (model.swEsistenzaNegativa == true)
                    model.FocusCodiceArticolo();
                else
                {
                    // A result of 1 from Confronta is treated as the amount discount exceeding
                    // PrezzoUnitarioImputato, as the message says. The message is shown, focus
                    // returns to the amount discount and FineArticolo is not called. Any other
                    // result finishes the row.
                    if (FunzioniNumeriche.Confronta(model.ItemArticoloCorrente.ScontoImporto, model.ItemArticoloCorrente.PrezzoUnitarioImputato) == 1)
                    {
                        model.VisualizzaMessaggio("Sconto ad importo > prezzo unitario", "A", "E");
                        txtScontoArtImporto.Focus();
                        return;
                    }
                    model.FineArticolo();
                }
            }
        }

        private void btnCodiva_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // btnCodiva, btnCoefficiente, btnUM, btnSottoconto and btnDeposito switch to their
            // editable control only while grdDocumento is disabled; grdDocumento is read through
            // the model's back reference to this control. Here the row must also carry a VAT code.
            if (!string.IsNullOrEmpty(model.ItemArticoloCorrente.CodiceIva) && model.UCMM.grdDocumento.IsEnabled == false)
            {
                btnCodiva.Visibility = Visibility.Collapsed;
                model.swCodiceIVA = true;
                cboCodiciiva.Focus();
            }
        }

        private void cboCodiciiva_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Arms the VAT sentinel on every keyboard entry to the combo.
            txtFocusCodiciiva.IsEnabled = true;
        }

        private void txtFocusCodiciiva_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Returns at once unless armed, so focus landing on the sentinel by any other route
            // does nothing.
            if (!txtFocusCodiciiva.IsEnabled) return;
            // Totals are recalculated here only for rows whose type is not "E" and whose VAT code
            // differs from the one in ItemArticoloCorrentePrecedente, which must therefore be set.
            if (model.ItemArticoloCorrente.TipoRigo != "E" && model.ItemArticoloCorrente.CodiceIva != model.ItemArticoloCorrentePrecedente.CodiceIva)
                model.CalcoloTotaliArticolo(false, true, false);

            // These resets run before the Shift test, so leaving backwards also restores btnCodiva
            // and clears swCodiceIVA.
            txtFocusCodiciiva.IsEnabled = false;
            btnCodiva.Visibility = Visibility.Visible;
            model.swCodiceIVA = false;

            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;

            // Routing by row type: null, or any type containing M, O or R, goes to the quantity,
            // and "E" goes on to the sub-account combo. Every other type re-enables the delete and
            // new row buttons that the description sentinel disabled, then recalculates totals.
            if (model.ItemArticoloCorrente.TipoRigo == null || System.Text.RegularExpressions.Regex.IsMatch(model.ItemArticoloCorrente.TipoRigo, @"[MOR]"))
            {
                model.FocusQuantita();
            }
            else if (model.ItemArticoloCorrente.TipoRigo == "E")
            {
                btnSottoconto.Visibility = Visibility.Collapsed;
                model.swSottoconto = true;
                cboSottoconto.Focus();
            }
            else
            {
                btnCancellaRigo.IsEnabled = true;
                btnNuovoRigo.IsEnabled = true;
                model.CalcoloTotaliArticolo(true, true, false); // Serve per calcolare immediatamente i totali iva prima di buttarsi in totali con INVIO                
            }
        }

        private void btnCoefficiente_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // The coefficient can be edited only when CoefficienteCaricoScarico is non-zero,
            // grdDocumento is disabled and swCoefficiente is set.
            if (!FunzioniNumeriche.IsNullOrZero(model.ItemArticoloCorrente.CoefficienteCaricoScarico) && model.UCMM.grdDocumento.IsEnabled == false && model.swCoefficiente == true)
            {
                btnCoefficiente.Visibility = Visibility.Collapsed;
                txtCoefficiente.Focus();
            }
        }

        private void txtCoefficiente_LostFocus(object sender, RoutedEventArgs e)
        {
            // The button is shown again before the Shift test, so it comes back whichever way the
            // box is left; forward exits continue to the quantity.
            btnCoefficiente.Visibility = Visibility.Visible;
            if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                return;
            model.FocusQuantita();
        }

        private void btnUM_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Editing the unit of measure needs an IdUnitaMisura, a disabled grdDocumento and
            // swUnitaMisura.
            if (!FunzioniNumeriche.IsNullOrZero(model.ItemArticoloCorrente.IdUnitaMisura) && model.UCMM.grdDocumento.IsEnabled == false && model.swUnitaMisura == true)
            {
                btnUM.Visibility = Visibility.Collapsed;
                cmbUnitaMisure.Focus();
            }
        }

        private void CmbUnitaMisure_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusUnitaMisure.IsEnabled = true;
        }

        private void txtFocusUnitaMisure_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Gated by swUnitaMisura rather than by the sentinel's IsEnabled, and the sentinel is
            // not disarmed here, so it can still take focus after the first pass.
            if (model.swUnitaMisura == true)
            {
                btnUM.Visibility = Visibility.Visible;
                if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                    return;
                model.ctrUnitaMisura();

                // For "E" rows, the unit of measure leads on to the VAT combo. The VAT sentinel
                // then sends them to the sub-account, and the sub-account sentinel sends them to
                // the quantity, since E is in the [MOER] class there.
                if (model.ItemArticoloCorrente.TipoRigo == "E")
                {
                    btnCodiva.Visibility = Visibility.Collapsed;
                    model.swCodiceIVA = true;
                    cboCodiciiva.Focus();
                }
            }
        }

        private void btnSottoconto_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // The sub-account can be edited only when IdSottoconto is set and grdDocumento is
            // disabled.
            if (!FunzioniNumeriche.IsNullOrZero(model.ItemArticoloCorrente.IdSottoconto) && model.UCMM.grdDocumento.IsEnabled == false)
            {
                btnSottoconto.Visibility = Visibility.Collapsed;
                model.swSottoconto = true;
                cboSottoconto.Focus();
            }
        }

        private void cboSottoconto_GotFocus(object sender, RoutedEventArgs e)
        {
            txtFocusSottoconto.IsEnabled = true;
        }

        private void txtFocusSottoconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (txtFocusSottoconto.IsEnabled)
            {
                txtFocusSottoconto.IsEnabled = false;
                if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                    return;

                // Null types and types containing M, O, E or R move to the quantity; the rest go
                // to the unit price.
                if (model.ItemArticoloCorrente.TipoRigo == null || System.Text.RegularExpressions.Regex.IsMatch(model.ItemArticoloCorrente.TipoRigo, @"[MOER]"))
                    model.FocusQuantita();
                else
                    txtPrezzoUnitario.Focus();
            }
        }

        private void btnDeposito_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Acts only when grdDocumento is disabled and swDeposito is set; the button is
            // collapsed and focus moves to txtCoefficiente.
            if (model.UCMM.grdDocumento.IsEnabled == false && model.swDeposito == true)
            {
                btnDeposito.Visibility = Visibility.Collapsed;
                txtCoefficiente.Focus();
            }
        }

        private void cboDeposito_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // A backward exit sends focus to the article code. Going forward, an IdDeposito of
            // null or zero marks the event handled, which cancels the focus change, so a deposit
            // must be chosen before the row can go on.
            if (Keyboard.Modifiers == ModifierKeys.Shift)
            {
                model.FocusCodiceArticolo();
            }
            else if (FunzioniNumeriche.IsNullOrZero(model.ItemArticoloCorrente.IdDeposito))
                e.Handled = true;
        }

        private void cboDeposito_LostFocus(object sender, RoutedEventArgs e)
        {
            // Runs only after a focus change that was not cancelled: the button comes back,
            // LetturaGiacenze runs and focus goes to the quantity.
            btnDeposito.Visibility = Visibility.Visible;
            model.LetturaGiacenze();
            model.FocusQuantita();
        }

        // PANNELLO ARTICOLI RIGA 2 ARTICOLO EXTEMP E COMMENTO **************************
        private void txtDescrizioneExtempor_GotFocus(object sender, RoutedEventArgs e)
        {
            // Arms the description sentinel on each entry.
            txtFocusDescrizioneExtempor.IsEnabled = true;
            model.VisualizzaMessaggio(model.ItemArticoloCorrente.MessaggioErrore, "A", "W"); // Al primo passaggio scrive il messaggio che eventualmente arriva dalla barra ******
        }

        private void txtDescrizione_KeyDown(object sender, KeyEventArgs e)
        {
            // Forwards the raw e.Key without the Alt+F10 mapping the code combo uses, and only
            // while the articles panel is active.
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Articoli && model.swPannello == true)
                model.KeyDownArticolo(e.Key);
        }

        private void txtFocusDescrizioneExtempor_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (txtFocusDescrizioneExtempor.IsEnabled)
            {
                // Disarms before the Shift test, so a backward pass is used up without any check.
                txtFocusDescrizioneExtempor.IsEnabled = false;
                if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                    return;

                // An empty DescrizioneRigo keeps focus in the description. A filled one disables
                // the delete and new row buttons until the VAT sentinel re-enables them for the
                // row types that end there.
                if (string.IsNullOrEmpty(model.ItemArticoloCorrente.DescrizioneRigo))
                    txtDescrizioneExtempor.Focus();
                else
                {
                    btnCancellaRigo.IsEnabled = false;
                    btnNuovoRigo.IsEnabled = false;

                    model.ImpostaswGrd("D");

                    // Regex.IsMatch throws ArgumentNullException on a null input, so this branch
                    // needs TipoRigo set. Any type containing S, I, T or A goes to
                    // FocusSpeseSottoconto, "V" goes to the unit price and "E" goes to
                    // ctrExtemport.
                    if (System.Text.RegularExpressions.Regex.IsMatch(model.ItemArticoloCorrente.TipoRigo, @"[SITA]"))
                        model.FocusSpeseSottoconto();
                    else if (model.ItemArticoloCorrente.TipoRigo == "V")
                    {
                        txtPrezzoUnitario.Focus();
                    }
                    else if (model.ItemArticoloCorrente.TipoRigo == "E")
                    {
                        if (!(model.ctrExtemport()))
                            e.Handled = true;
                    }
                }
            }
        }

        private void txtDescrizioneCommento_GotFocus(object sender, RoutedEventArgs e)
        {
            txtFocusDescrizioneCommento.IsEnabled = true;
        }

        private void txtDescrizioneCommento_KeyDown(object sender, KeyEventArgs e)
        {
            // Every key goes to KeyDownCommento, with no panel check.
            model.KeyDownCommento(e.Key);
        }

        private void txtFocusDescrizioneCommento_GotFocus(object sender, RoutedEventArgs e)
        {
            if (txtFocusDescrizioneCommento.IsEnabled)
            {
                // This sentinel has no Shift test, so any pass through it, forward or backward,
                // runs ctrNote and recalculates the totals.
                txtFocusDescrizioneCommento.IsEnabled = false;
                model.ctrNote();
                model.CalcoloTotaliArticolo(true, true, false);  // Serve per calcolare immediatamente i totali iva prima di buttarsi in totali con INVIO
            }
        }

        // GESTIONE ALTRI DATI ******************************************************************************

        private void chkSpeseFattura_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Recalculation is tied to the check box's DataContext changing, not to its checked
            // state, and only while the AltriDati panel is active.
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.AltriDati && model.swPannello == true)
                model.CalcoloTotaleDocumento(model.DocumentoMagazzinoCorrente, model.ItemCorrente);
        }

        private void cboEsenzioneiva_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.AltriDati && model.swPannello == true)
            {
                // CambioCodiceIVA runs only when EsenzioneIva differs from the value held in
                // ItemCorrentePrecedente.
                if (model.ItemCorrentePrecedente.EsenzioneIva != model.ItemCorrente.EsenzioneIva)
                    model.CambioCodiceIVA();
            }
        }

        private void txtCodFisRT_LostFocus(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(model.ItemCorrente.CodiceFiscaleRT))
            {
                // Only the length is checked. For example, a 15-character code shows the error
                // box, but the value stays and focus is free to move; an empty code is not checked
                // at all.
                if (!(model.ItemCorrente.CodiceFiscaleRT.Length == 16))
                    MessageBox.Show("Codice fiscale errato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
        }

        private void CambioswPdf(object sender, RoutedEventArgs e)
        {
            model.ImpostaEmailRT();
        }

        // GESTIONE TOTALI ********************************************************************************

        private void btnRicalcolo_Click(object sender, RoutedEventArgs e)
        {
            // Recomputes the document total from DocumentoMagazzinoCorrente and ItemCorrente with
            // no panel check, unlike the AltriDati trigger.
            model.CalcoloTotaleDocumento(model.DocumentoMagazzinoCorrente, model.ItemCorrente);
        }

        private void lstTotali_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // ScontoTotali receives SelectedItem as it is, which is null when nothing is selected.
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Totali && model.swPannello == true)
                model.ScontoTotali(lstTotali.SelectedItem);
        }

        // GESTIONE CERTIFICAZIONE **********************************************************************

        private void AggiornaDocumentoCertificazione(object sender, RoutedEventArgs e)
        {
            model.AggiornaDocumentoCertificazione();
        }

        // GESTIONE PIEDE **********************************************************************************

        private void btnRicalcoloColli_Click(object sender, RoutedEventArgs e)
        {
            // Calls the library directly with the header item and true rather than going through
            // the model.
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
                LibreriaMagazzino.MovimentiMagazzino.CalcoloColli(model.ItemCorrente, true);
        }

        private void DataTrasporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Fills an empty transport date with today on entry. Only the panel is checked, not
            // swPannello, and an existing date is never replaced.
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede)
            {
                if (model.ItemCorrente != null && model.ItemCorrente.DataTrasporto == null)
                    model.ItemCorrente.DataTrasporto = DateTime.Today;
            }
        }

        private void txtOraTrasporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede)
            {
                // The same applies to the time: an empty OraTrasporto gets the current time of
                // day, seconds and fractions included.
                if (model.ItemCorrente != null && model.ItemCorrente.OraTrasporto == null)
                    model.ItemCorrente.OraTrasporto = DateTime.Now.TimeOfDay;
            }
        }

        private void ctrNettoPagare(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
            {
                if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
                {
                    // A failed ctrNettoPagare cancels the focus change and keeps the user in the
                    // field; the due-date recalculation below still runs whenever its own
                    // condition holds.
                    if (!(model.ctrNettoPagare()))
                        e.Handled = true;

                    // The && chain reads PartitaAperta only when GestionePartite is "C" and a
                    // payment code is set, so PartitaAperta is needed only then. RicalcoloScadenza
                    // runs when its ScontoCassa differs from the header's.
                    if (model.CausaleCorrente.GestionePartite == "C" &&
                        !string.IsNullOrEmpty(model.ItemCorrente.CodicePagamento) &&
                        model.PartitaAperta.ScontoCassa != model.ItemCorrente.ScontoCassa)
                            model.RicalcoloScadenza();
                }
            }
        }

        private void ctrIncassoPagamento01(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
            {
                if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
                {
                    if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                        return;
                    // For example, with NettoPagare 120, ImportoIncasso01 null and IdTipoIncasso01
                    // chosen, entering this field forward sets the amount to 120. A stored amount,
                    // even 0, is never overwritten.
                    if (model.ItemCorrente.ImportoIncasso01 == null && model.ItemCorrente.IdTipoIncasso01 != null)
                        model.ItemCorrente.ImportoIncasso01 = model.ItemCorrente.NettoPagare;
                }
            }
        }

        private void ctrIncassoPagamento02(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
            {
                if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
                {
                    if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                        return;
                    // Each slot is filled on its own. Choosing types in slots 1 and 2 with both
                    // amounts empty puts the whole NettoPagare, 120 in the example above, into
                    // both.
                    if (model.ItemCorrente.ImportoIncasso02 == null && model.ItemCorrente.IdTipoIncasso02 != null)
                        model.ItemCorrente.ImportoIncasso02 = model.ItemCorrente.NettoPagare;
                }
            }
        }

        private void ctrIncassoPagamento03(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
            {
                if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
                {
                    if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                        return;
                    if (model.ItemCorrente.ImportoIncasso03 == null && model.ItemCorrente.IdTipoIncasso03 != null)
                        model.ItemCorrente.ImportoIncasso03 = model.ItemCorrente.NettoPagare;
                }
            }
        }

        private void ctrIncassoPagamento04(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
            {
                if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Piede && model.swPannello == true)
                {
                    if (Keyboard.Modifiers == ModifierKeys.Shift) // se è premuto shift salta il tab
                        return;
                    if (model.ItemCorrente.ImportoIncasso04 == null && model.ItemCorrente.IdTipoIncasso04 != null)
                        model.ItemCorrente.ImportoIncasso04 = model.ItemCorrente.NettoPagare;
                }
            }
        }

        //GESTIONE SCADENZE

        private void btnNuovoScadenza_Click(object sender, RoutedEventArgs e)
        {
            // The due-date buttons and the list double-click call the model with no panel check.
            model.NuovoScadenza();
        }

        private void btnCancellaScadenza_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaScadenza();
        }

        private void btnRicalcoloScadenza_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcoloScadenza();
        }

        private void lstSca_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // ModificaScadenza receives SelectedItem as it is, which is null when nothing is
            // selected.
            model.ModificaScadenza(lstSca.SelectedItem);
        }

        private void txtData_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Due dates use the same sentinel pattern, limited to the Scadenze panel with
            // swPannello set.
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Scadenze && model.swPannello == true)
                txtFocusData.IsEnabled = true;
        }

        private void txtFocusData_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (txtFocusData.IsEnabled)
            {
                if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Scadenze && model.swPannello == true)
                {
                    txtFocusData.IsEnabled = false;
                    // If ctrDataScadenza returns false, focus returns to the date; if it returns
                    // true, focus moves on to txtDescrizione.
                    if (!(model.ctrDataScadenza()))
                        txtData.Focus();
                    else
                        txtDescrizione.Focus();
                }
            }
        }

        private void txtImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Scadenze && model.swPannello == true)
                txtFocusImporto.IsEnabled = true;
        }

        private void txtImporto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // While armed, a rejected amount marks the preview event handled, which cancels the
            // move, so focus never reaches txtFocusImporto and AggiornaScadenza does not run. WPF
            // raises PreviewLostKeyboardFocus before the new element's GotKeyboardFocus, so the
            // check always comes first.
            if (txtFocusImporto.IsEnabled)
            {
                if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Scadenze && model.swPannello == true)
                {
                    if (!(model.ctrImportoScadenza()))
                        e.Handled = true;
                }
            }
        }

        private void txtFocusImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Scadenze && model.swPannello == true)
            {
                // There is no IsEnabled test here: any entry to the sentinel in this panel disarms
                // it and updates the due date.
                txtFocusImporto.IsEnabled = false;
                model.AggiornaScadenza();
            }
        }

        private void txtScontoCassa_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Scadenze && model.swPannello == true)
            {
                // Changing the cash discount in the Scadenze panel recalculates due dates only
                // when the value differs from PartitaAperta's.
                if (model.PartitaAperta.ScontoCassa != model.ItemCorrente.ScontoCassa)
                    model.RicalcoloScadenza();
            }
        }

        private void btnAggClifor_Click(object sender, RoutedEventArgs e)
        {
            model.ModificaClifor();
        }

        // GESTIONE INCASSI PAGAMENTI ************************************************************************************

        private void lstScadenze_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Partite && model.swPannello == true)
            {
                // Nothing happens without a selection. A selected item of another type would leave
                // IncPagCorrente null after the as cast.
                if (lstScadenze.SelectedItem == null)
                    return;

                model.IncPagCorrente = lstScadenze.SelectedItem as PartiteAperte.Scadenze;
                model.swScadenza = true;
                // For example, an item with Residuo 300 and Importo 0 gets Importo 300 before
                // focus moves to txtImporto; a non-zero Importo is kept.
                if (model.IncPagCorrente!.Importo == 0)
                    model.IncPagCorrente.Importo = model.IncPagCorrente.Residuo;
                txtImporto.Focus();
            }
        }

        private void txtPartiteImporto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Partite && model.swPannello == true)
            {
                // For example, Residuo 300 and Importo 250 with Abbuono 0 set Abbuono to 50, and
                // because the amounts differ, focus goes to txtAbbuono. With Importo 300, Abbuono
                // stays 0 and the totals are recalculated at once.
                if (model.IncPagCorrente!.Abbuono == 0)
                    model.IncPagCorrente.Abbuono = model.IncPagCorrente.Residuo - model.IncPagCorrente.Importo;

                if (model.IncPagCorrente.Importo == model.IncPagCorrente.Residuo)
                    model.CalcoloTotaliScadenze();
                else
                    txtAbbuono.Focus();
            }
        }

        private void txtAbbuono_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Partite && model.swPannello == true)
            {
                // For example, Residuo 300, Importo 250 and an entered Abbuono of 80 add up to
                // 330, so Abbuono is cut back to 50 and the focus change is cancelled. 250 plus 40
                // stays within 300, so the totals are recalculated.
                if (model.IncPagCorrente!.Importo + model.IncPagCorrente.Abbuono > model.IncPagCorrente.Residuo)
                {
                    model.IncPagCorrente.Abbuono = model.IncPagCorrente.Residuo - model.IncPagCorrente.Importo;
                    e.Handled = true;
                }
                else
                    model.CalcoloTotaliScadenze();
            }
        }

        private void btnSaldoTotale_Click(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl == MovimentiMagazzinoVVM.TipoPannello.Partite && model.swPannello == true)
                model.SaldoTotaleIncPag();
        }

        /* GESTIONE E READ/WRITE XLS E XML **********************************************************************/

        private void btnXLS_Click(object sender, RoutedEventArgs e)
        {
            // Four LicenzaUso values select a separate spreadsheet routine for documents whose
            // TipoDocumento is "IC"; every other licence or document type uses ImportXls.
            if (InfoGlobali.LicenzaUso == "156" || InfoGlobali.LicenzaUso == "157" || InfoGlobali.LicenzaUso == "451" || InfoGlobali.LicenzaUso == "289")
            {
                if (model.DocumentoMagazzinoCorrente.TipoDocumento == "IC")
                    model.XlsGiglio();
                else
                    model.ImportXls();
            }
            else
                model.ImportXls();
        }

        private void btnXLM_Click(object sender, RoutedEventArgs e)
        {
            model.ExportXML();
        }

        /*---------------------------DOCUMENTI COLLEGATI----------------------------*/

        private void btnDocumenti_Click(object sender, RoutedEventArgs e)
        {
            // Passes the header's Id, so ItemCorrente must be set.
            model.RichiamoDocumenti(model.ItemCorrente.Id);
        }

        /* GESTIONE FE **************************************************************/

        private void btnAggiornaDatiFe_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDatiFe();
        }

        private void btnAllegatiDatiFe_Click(object sender, RoutedEventArgs e)
        {
            model.AllegatiFE();
        }

        private void btnNuovoDatiFeDoc_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoFeDoc();
        }

        private void btnAggiornaDatiFeDoc_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaFeDoc();
        }

        private void lstFeDoc_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // ModificaFeDoc receives SelectedItem as it is, which is null when nothing is
            // selected.
            model.ModificaFeDoc(lstFeDoc.SelectedItem);
        }

        private void btnCancellaDatiFeDoc_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaFeDoc();
        }

        private void cmbSezione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // With no DatiFeDoc nothing changes. Sezione "BO" disables txtCommessaConvenzione,
            // txtCUP and txtCIG, and any other value, null included, enables them.
            if (model.DatiFeDoc != null)
            {
                if (model.DatiFeDoc.Sezione == "BO")
                {
                    txtCommessaConvenzione.IsEnabled = false;
                    txtCUP.IsEnabled = false;
                    txtCIG.IsEnabled = false;
                }
                else
                {
                    txtCommessaConvenzione.IsEnabled = true;
                    txtCUP.IsEnabled = true;
                    txtCIG.IsEnabled = true;
                }
            }
        }

        private void btnDettaglioDatiFeDoc_Click(object sender, RoutedEventArgs e)
        {
            model.DettaglioFeDoc();
        }

        /* GESTIONE CALCOLO RICAVO **************************************/

        private void btnCalcolaRicavo_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloRicavo();
        }
    }
}
