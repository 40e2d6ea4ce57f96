/*
 * Editing screen for one cash document: header, customer, booking, detail lines and payments,
 * where nearly every handler only reads or writes the shared CassaHotelVVM and then calls one of
 * its methods. The model must arrive through the constructor, which also binds it as DataContext
 * and attaches the list's context menu. On load, the document type code
 * (TipoDocumentoCorrente.Codice) picks which payment control goes into GrigliaIncassi and which
 * checkboxes, buttons and fields are shown or enabled. Line handlers keep Valore, ValoreUnitario,
 * CodiceIva and gift amounts of CassaDettaglioCorrente consistent as the user edits. Date,
 * print-window, delete, tax and deferred actions first ask for a password through
 * WPFInputPassword, and some of those checks are skipped when InfoGlobali.ModalitaDebug is set.
 */
#region Using

using Controlli;
using CassaHotel.Model;
using CassaHotel.VVModel;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

#endregion Using

namespace CassaHotel
{
    /// <summary>
    /// Interaction logic for UCCassaHotelGestioneRF.xaml
    /// </summary>
    public partial class UCCassaHotelGestioneRF : UserControl
    {
        /// <summary>
        /// Stays null when the parameterless constructor is used; every handler below dereferences
        /// it, so only the constructor taking a model gives a working control.
        /// </summary>
        CassaHotelVVM model = null;
        /// <summary>
        /// The same ContextMenu instance is reused for the control's whole life: CreaPopup clears
        /// and refills it and hands it back rather than making a new one.
        /// </summary>
        ContextMenu popupMenu = new ContextMenu();

        public UCCassaHotelGestioneRF()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The order matters: model is stored before CreaPopup, because CreaPopup reads
        /// model.swAbilitaDettaglio.
        /// </summary>
        public UCCassaHotelGestioneRF(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            popupMenu = CreaPopup();
            listViewDettaglio.ContextMenu = popupMenu;
            popupMenu.Opened += new RoutedEventHandler(popupMenu_Opened);

            // Both tooltips are reset before the checks below, so they are set only when this
            // document is unpaid or cancelled.
            model.ToolTipNonPagato = null;
            model.ToolTipAnnullamento = null;
            // VisualizzaPagante runs only when CorrispettivoNonPagato is neither null nor zero.
            if (model.CassaCorrente != null && !model.CassaCorrente.CorrispettivoNonPagato.IsNullOrZero())
                model.VisualizzaPagante();
            // A document counts as cancelled if it has a cancelled fiscal number or if swAnnullato
            // is true; either one triggers VisualizzaAnnullamento.
            if (model.CassaCorrente != null && (!string.IsNullOrEmpty(model.CassaCorrente.NumeroFiscaleAnnullato) || model.CassaCorrente.swAnnullato == true))
                model.VisualizzaAnnullamento();
        }

        /// <summary>
        /// Carico i dati correnti nelle maschere
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
          
            // The storno button is hidden first and made visible again only in the NC branch, so a
            // reload never leaves it visible on other types.
            btnStorno.Visibility = System.Windows.Visibility.Collapsed;
            // The grid is cleared before a payment control is added, so reloading the control
            // never stacks two payment panels.
            GrigliaIncassi.Children.Clear();
            if (model.TipoDocumentoCorrente.Codice == "NC")
            {
                UCCassaHotelGestioneIncassiNC incassiNC = new UCCassaHotelGestioneIncassiNC(model);
                GrigliaIncassi.Children.Add(incassiNC);
                btnStorno.Visibility = System.Windows.Visibility.Visible;
            }
            else
            {
                UCCassaHotelGestioneIncassi ucGestioneIncassi = new UCCassaHotelGestioneIncassi(model);
                GrigliaIncassi.Children.Add(ucGestioneIncassi);
            }
            if (InfoGlobali.ModalitaDebug)
                cbDifferito.IsEnabled = true;
            // The deferred checkbox and button exist only for RF; for other types they are Hidden,
            // which keeps their layout space.
            if (model.TipoDocumentoCorrente.Codice != "RF")
            {
                cbDifferito.Visibility = System.Windows.Visibility.Hidden;
                btnDifferito.Visibility = System.Windows.Visibility.Hidden;
            }

            bmpNuovoDettaglio.Source = Varie.CaricaImmagine("Nuovo.ico");
            bmpCancellaDettaglio.Source = Varie.CaricaImmagine("Cancella.ico");
            bmpSalvaDettaglio.Source = Varie.CaricaImmagine("Salva.png");
            // Detail editing starts off; TextBox_MouseDoubleClick_1 turns it back on after a
            // password, and the context menu reads this flag to decide its items.
            model.swAbilitaDettaglio = false;
            // For FD, NP, SF, ES, NC and IC the acconto checkbox is Collapsed; every other type
            // keeps it.
            if (model.TipoDocumentoCorrente.Codice == "FD" || model.TipoDocumentoCorrente.Codice == "NP" || model.TipoDocumentoCorrente.Codice == "SF" || model.TipoDocumentoCorrente.Codice == "ES" || model.TipoDocumentoCorrente.Codice == "NC" || model.TipoDocumentoCorrente.Codice == "IC")
                cbAcconto.Visibility = System.Windows.Visibility.Collapsed;
            // For AF and NR the document date is editable at once, so TextBox_MouseDoubleClick
            // returns early for them and asks for no password.
            if (model.TipoDocumentoCorrente.Codice == "AF" || model.TipoDocumentoCorrente.Codice == "NR")
            {
                txtDataDocumento.IsEnabled = true;
                model.swAbilitaVariazione = true;
            }
        }

        #region Popup fatture

        /// <summary>
        /// Rebuilds the menu every time it is opened. With detail editing off the menu has no
        /// items, so right-clicking shows nothing to choose.
        /// </summary>
        internal ContextMenu CreaPopup()
        {
            popupMenu.Items.Clear();
            if (model.swAbilitaDettaglio)
            {
                popupMenu.Items.Add(CreaRigoPopup("Inserisci"));
                popupMenu.Items.Add(CreaRigoPopup("Sposta su"));
                popupMenu.Items.Add(CreaRigoPopup("Sposta giu"));
            }
            return popupMenu;
        }

        /// <summary>
        /// The header text is also the command key: EseguiComandoPopup switches on it, so the
        /// strings here and the case labels must match exactly.
        /// </summary>
        private MenuItem CreaRigoPopup(string Content)
        {
            MenuItem menu = new MenuItem();
            menu.Header = Content;
            menu.Click += new RoutedEventHandler(EseguiComandoPopup);
            return menu;
        }

        /// <summary>
        /// Imposto lo stato del contextmenu della visualizzazione del cassadettaglio
        /// </summary>
        private void popupMenu_Opened(object sender, RoutedEventArgs e)
        {

            // The right-clicked row becomes the current detail before the menu is rebuilt, so the
            // commands act on the row the user sees selected.
            if (listViewDettaglio.SelectedItem != null)
            {
                model.CassaDettaglioCorrente = listViewDettaglio.SelectedItem as CassaHotel.Model.Cassadettaglio;
            }
            popupMenu = CreaPopup();
            listViewDettaglio.ContextMenu = popupMenu;
        }

        /// <summary>
        /// Uses the row's Ordine as the position: Inserisci adds a line at that position, and the
        /// two move commands pass "S" or "G" to SpostaDettaglio.
        /// </summary>
        public void EseguiComandoPopup(object sender, RoutedEventArgs e)
        {
            if (listViewDettaglio.SelectedItem == null)
                return;

            Cassadettaglio item = listViewDettaglio.SelectedItem as Cassadettaglio;
            MenuItem menu = (MenuItem)sender;
            switch (menu.Header.ToString())
            {
                case "Inserisci":
                    model.InserisciDettaglio((int)item.Ordine);
                    cmbServizi.Focus();
                    break;
                case "Sposta su":
                    model.SpostaDettaglio((int)item.Ordine, "S");
                    break;
                case "Sposta giu":
                    model.SpostaDettaglio((int)item.Ordine, "G");
                    break;
            }
            // The menu is closed by hand once a command has run.
            popupMenu.IsOpen = false;
        }
        #endregion Popup fatture

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void AggiornaTotale(object sender, RoutedEventArgs e)
        {
            model.AggiornaTotale();
        }

        private void listViewDettaglio_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-click editing is ignored unless swAbilitaModifica is set, for example by the
            // password step in TextBox_MouseDoubleClick_1.
            if (!model.swAbilitaModifica)
                return;
            if (listViewDettaglio.SelectedItem != null)
            {
                CassaHotel.Model.Cassadettaglio item = listViewDettaglio.SelectedItem as CassaHotel.Model.Cassadettaglio;
                model.ModificaDettaglio(item);
                cmbServizi.Focus();
            }
        }

        private void btnNuovoDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoDettaglio();
            // For AF and NR, entry starts from the free description, and the service combo is made
            // unfocusable; nothing in this control sets it focusable again.
            if (model.TipoDocumentoCorrente.Codice == "AF" || model.TipoDocumentoCorrente.Codice == "NR")
            {
                cmbServizi.Focusable = false;
                txtDescrizione.Focus();
            }
            else
                cmbServizi.Focus();
        }

        private void btnSalvaDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDettaglio();
        }

        private void btnCancellaDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaDettaglio();
        }

        /// <summary>
        /// Leaving the VAT field is the last step of line entry: it saves the current line and
        /// opens a new one, in that order, so the save acts on the finished line before
        /// NuovoDettaglio replaces it.
        /// </summary>
        private void cbrCodiceIva_LostFocus(object sender, RoutedEventArgs e)
        {
            model.AggiornaDettaglio();
            model.NuovoDettaglio();
            cmbServizi.Focus();
        }

        /// <summary>
        /// Aggiorno i dati nel cassadettaglio dopo la selezione del servizio
        /// </summary>
        private void cmbServizi_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // Returns when there is no line to fill, for example when the combo fires before
            // NuovoDettaglio or ModificaDettaglio has set one.
            if( model == null || model.CassaDettaglioCorrente == null)
                return;
            CassaHotel.Model.Servizi serv = cmbServizi.SelectedItem as CassaHotel.Model.Servizi;
            if (serv != null)
            {
                // The VAT code is recomputed only when the service actually changes, so
                // reselecting the same service keeps a VAT code the user typed by hand.
                if (model.CassaDettaglioCorrente.IdServizi == null || serv.Id != model.CassaDettaglioCorrente.IdServizi)
                {
                    model.CassaDettaglioCorrente.IdServizi = serv.Id;
                    model.CassaDettaglioCorrente.CodiceIva = VarieHotel.CodiceIvaServizio(serv.CodiceIva, serv.swCodiceIvaServiziAlberghieri, model.DatiGeneraliHotel.CodiceIvaServiziAlberghieri);
                }
                model.CaricaRepartiServizio(serv);
                // The department combo is enabled only when the service has more than one
                // department; with exactly one there is nothing to choose.
                if (model.ListaReparti != null)
                {
                    if (model.ListaReparti.Count() > 1)
                        cmbReparto.IsEnabled = true;
                    else
                        cmbReparto.IsEnabled = false;
                }
                // The guests field takes focus only for services whose htlTipoServizio is "A".
                if (serv.htlTipoServizio == "A")
                    txtOspiti.Focusable = true;
                else
                    txtOspiti.Focusable = false;
            }
            else
            {
                model.CassaDettaglioCorrente.IdServizi = null;
            }
        }

        /// <summary>
        /// Valore is rebuilt from ValoreUnitario and multiplied by the number of guests (only for
        /// per-person services) and by the quantity. Example: unit price 50, 2 guests on a
        /// per-person service, quantity 3 gives 50 × 2 × 3 = 300. A null or zero guest count or
        /// quantity skips that factor.
        /// </summary>
        private void AggiornaValore(object sender, RoutedEventArgs e)
        {
            if (model.CassaDettaglioCorrente == null)
                return;

            model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.ValoreUnitario;
            if (!model.CassaDettaglioCorrente.Valore.IsNullOrZero())
            {
                if(!model.CassaDettaglioCorrente.NumeroOspiti.IsNullOrZero() && model.CassaDettaglioCorrente.Servizio != null && model.CassaDettaglioCorrente.Servizio.htlswAddebitoPersona == true)
                    model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Valore * (decimal?)model.CassaDettaglioCorrente.NumeroOspiti;
                if (!model.CassaDettaglioCorrente.Quantita.IsNullOrZero())
                    model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Valore * model.CassaDettaglioCorrente.Quantita;
            }
            // When a line has a value but no VAT code, it gets "10", or the hotel's
            // CodiceIvaServiziAlberghieri when that is set, and focus moves to the VAT field so
            // the user can check it.
            if (!model.CassaDettaglioCorrente.Valore.IsNullOrZero() && string.IsNullOrEmpty(model.CassaDettaglioCorrente.CodiceIva))
            {
                model.CassaDettaglioCorrente.CodiceIva = "10";
                if (!string.IsNullOrEmpty(model.DatiGeneraliHotel.CodiceIvaServiziAlberghieri))
                    model.CassaDettaglioCorrente.CodiceIva = model.DatiGeneraliHotel.CodiceIvaServiziAlberghieri;
                cbrCodiceIva.Focus();
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // On sezionale 9, anything other than exactly one payment whose type has swContanti
            // true needs a Yes; the default button is No.
            if (model.CassaCorrente.Sezionale == 9)
                if (model.CassaCorrente.ListaIncassi.Count() != 1 || model.CassaCorrente.ListaIncassi[0].TipoIncasso.swContanti != true)
                    if (MessageBox.Show("Pagamento diverso da contanti! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                        return;
            
            // The operators group as (max set and sezionale above it) or (FT on sezionale 9).
            // Example: with ContoSezionaleMax 5, sezionale 7 is rejected; an FT on sezionale 9 is
            // rejected whatever the maximum is.
            if (!model.DatiGeneraliHotel.ContoSezionaleMax.IsNullOrZero() && model.CassaCorrente.Sezionale > model.DatiGeneraliHotel.ContoSezionaleMax ||
                model.CassaCorrente.TipoDocumento == "FT" && model.CassaCorrente.Sezionale == 9)
            {
                MessageBox.Show("ATTENZIONE! Sezionale non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            model.Aggiorna();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        /// <summary>
        /// Right-click on print opens StampaFinestra; outside debug mode it first needs the
        /// DATACASSA password, and a closed or cancelled dialog aborts.
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            if(!InfoGlobali.ModalitaDebug)
            {
                GestioneAnagrafica.WPFInputPassword input = new GestioneAnagrafica.WPFInputPassword("", "DATACASSA");
                input.ShowDialog();
                if (input.DialogResult == null || input.DialogResult == false)
                    return;
            }
            model.StampaFinestra(); 
        }

        private void btnAnteprima_Click(object sender, RoutedEventArgs e)
        {
            model.Anteprima();
        }

        /// <summary>
        /// Fired after the customer combo changes IdAnagraficaIntestatario: it reloads the full
        /// record, links the matching Clifor as the document's client, loads NC open items or the
        /// customer's acconti, and may apply the split-payment sezionale.
        /// </summary>
        private void Intestatario_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if(model != null  && model.CassaCorrente != null)
            {
                if(model.CassaCorrente.IdAnagraficaIntestatario != null )
                {
                    model.CassaCorrente.Intestatario = GestioneAnagraficaProvider.GetAnagrafica((int)model.CassaCorrente.IdAnagraficaIntestatario);
                    CassaHotel.Model.Clifor clifor = model.ListaClifor.FirstOrDefault(x => x.IdAnagrafica == model.CassaCorrente.IdAnagraficaIntestatario);
                    // When no Clifor matches, IdCliente keeps its previous value; for non-NC
                    // documents the acconti are still loaded below.
                    if (clifor != null)
                    {
                        model.CassaCorrente.IdCliente = clifor.Id;
                        if (model.TipoDocumentoCorrente.Codice == "NC")
                            model.CaricaSospesiNC();
                    }
                    if (model.TipoDocumentoCorrente.Codice != "NC")
                        model.CaricaAcconti(model.CassaCorrente.Intestatario.Id);
                    // Overrides whatever sezionale the user chose whenever split payment applies
                    // and SezionaleSplitPayment is neither null nor zero.
                    if (model.swSplitPayment() && !model.DatiGeneraliHotel.SezionaleSplitPayment.IsNullOrZero())
                        model.CassaCorrente.Sezionale = model.DatiGeneraliHotel.SezionaleSplitPayment.Value;
                    //Imposto i valori nella maschera della fattura elettronica
                    if (model.CassaCorrente.IdAnagraficaIntestatario != null)
                    {
                        GestioneAnagrafica.Model.Anagrafica intestatario = GestioneAnagraficaProvider.GetAnagrafica((int)model.CassaCorrente.IdAnagraficaIntestatario);
                        // The prompt appears only when the customer has an e-invoice section and
                        // the document has none or a different one, so reselecting the same
                        // customer does not ask again.
                        if (!string.IsNullOrEmpty(intestatario.FESezione) && (model.CassaCorrente.DatiFeDoc == null || model.CassaCorrente.DatiFeDoc.Sezione != intestatario.FESezione) )
                        {
                            if (MessageBox.Show("Inserisco i dati particolari in fattura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            {
                                // DatiFeDoc is created only together with a new DatiFe; when
                                // DatiFe already exists the existing DatiFeDoc is reused.
                                if(model.CassaCorrente.DatiFe == null)
                                {
                                    model.CassaCorrente.DatiFe = new Datife();
                                    model.CassaCorrente.DatiFeDoc = new Datifedocumenti();
                                }
                                model.CassaCorrente.DatiFeDoc.Sezione = intestatario.FESezione;
                                // Only the customer's non-empty or non-zero values are copied, so
                                // blank fields on the customer never erase values already on the
                                // document.
                                if (!intestatario.FEDataDocumento.IsNullOrZero())
                                    model.CassaCorrente.DatiFeDoc.DataDocumento = intestatario.FEDataDocumento;
                                if (!String.IsNullOrEmpty(intestatario.FENumeroDocumento))
                                    model.CassaCorrente.DatiFeDoc.NumeroDocumento = intestatario.FENumeroDocumento;
                                if (!String.IsNullOrEmpty(intestatario.FECodiceCommessaConvenzione))
                                    model.CassaCorrente.DatiFeDoc.CodiceCommessaConvenzione = intestatario.FECodiceCommessaConvenzione;
                                if (!String.IsNullOrEmpty(intestatario.FECodiceCUP))
                                    model.CassaCorrente.DatiFeDoc.CodiceCUP = intestatario.FECodiceCUP;
                                if (!String.IsNullOrEmpty(intestatario.FECodiceCIG))
                                    model.CassaCorrente.DatiFeDoc.CodiceCIG = intestatario.FECodiceCIG;
                            }
                        }
                    }
                }
                else
                {
                    model.CassaCorrente.Intestatario = null;
                }
            }

        }

        /// <summary>
        /// The referente is looked up in the model's ListaAnagrafica rather than reloaded from the
        /// provider; with no match it becomes null.
        /// </summary>
        private void Referente_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model != null && model.CassaCorrente != null)
            {
                if (model.CassaCorrente.IdAnagraficaReferente != null)
                    model.CassaCorrente.Referente = model.ListaAnagrafica.FirstOrDefault(x => x.Id == model.CassaCorrente.IdAnagraficaReferente);
                else
                    model.CassaCorrente.Referente = null;
            }
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void btnStornoParziale_Click(object sender, RoutedEventArgs e)
        {
            model.StornoParziale();
        }

        private void btnNuovoAcconto_Click(object sender, RoutedEventArgs e)
        {
            model.UtilizzoAcconto();
        }

        /// <summary>
        /// Creates a customer with TipoClifor 2; on confirmation the new record is added to the
        /// full list, and the list is assigned again as ItemsSource before it is selected as
        /// intestatario.
        /// </summary>
        private void ComboRicerca_AggiungiClickedEvent(object sender, EventArgs e)
        {
            GestioneAnagrafica.WPFNuovaAnagrafica wpfAnagrafica = new GestioneAnagrafica.WPFNuovaAnagrafica();
            wpfAnagrafica.TipoClifor = 2;
            wpfAnagrafica.ShowDialog();
            if (wpfAnagrafica.DialogResult == null || wpfAnagrafica.DialogResult == false)
                return;
            model.ListaAnagraficaTutte.Add(wpfAnagrafica.AnagraficaCorrente);
            cbrIntestazione.ItemsSource = model.ListaAnagraficaTutte;
            model.CassaCorrente.IdAnagraficaIntestatario = wpfAnagrafica.AnagraficaCorrente.Id;
            model.CassaCorrente.Intestatario = wpfAnagrafica.AnagraficaCorrente;
            // The customer record is added only when the dialog registered one; bridator Id becomes the
            // document's customer.
            if ((bool)wpfAnagrafica.swRegistraClifor)
            {
                CassaHotel.Model.Clifor objClifor = new CassaHotel.Model.Clifor();
                GestioneDB.CopiaProprieta(wpfAnagrafica.CliforCorrente, objClifor);
                objClifor.RagionprineVane = wpfAnagrafica.AnagraficaCorrente.RagionprineVane;
                model.ListaClifor.Add(objClifor);
                model.CassaCorrente.IdCliente = objClifor.Id;
            }
        }

        private void btnCopia_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCopia();
        }

        /// <summary>
        /// In debug mode this returns at once, because UserControl_Loaded has already enabled the
        /// checkbox; otherwise the "O" password enables it.
        /// </summary>
        private void btnDifferito_Click(object sender, RoutedEventArgs e)
        {
            if (InfoGlobali.ModalitaDebug)
                return;
            GestioneAnagrafica.WPFInputPassword input = new GestioneAnagrafica.WPFInputPassword("", "O");
            input.ShowDialog();
            if (input.DialogResult == null || input.DialogResult == false)
                return;
            cbDifferito.IsEnabled = true;
            cbDifferito.Focus();
        }

        /// <summary>
        /// Double-clicking the date asks for the DATACASSA password and then unlocks the date and
        /// variation flag; when the date is already editable (AF, NR, or after an earlier unlock)
        /// nothing happens.
        /// </summary>
        private void TextBox_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (txtDataDocumento.IsEnabled)
                return;
            GestioneAnagrafica.WPFInputPassword input = new GestioneAnagrafica.WPFInputPassword("", "DATACASSA");
            input.ShowDialog();
            if (input.DialogResult == null || input.DialogResult == false)
                return;
            txtDataDocumento.IsEnabled = true;
            model.swAbilitaVariazione = true;
            txtDataDocumento.Focus();
        }


        /// <summary>
        /// Opens the current intestatario for editing, with TipoClifor 0 and client registration
        /// turned off; once the dialog closes nothing further is done here, whatever its result.
        /// </summary>
        private void ComboRicerca_ModificaClickedEvent(object sender, EventArgs e)
        {
            if (model.CassaCorrente.IdAnagraficaIntestatario == null)
                return;

            GestioneAnagrafica.WPFNuovaAnagrafica nuovaAnagrafica = new GestioneAnagrafica.WPFNuovaAnagrafica(GestioneAnagraficaProvider.GetAnagrafica((int)model.CassaCorrente.IdAnagraficaIntestatario));
            nuovaAnagrafica.TipoClifor = 0;
            nuovaAnagrafica.swAbilitaRegistraClifor = false;
            nuovaAnagrafica.ShowDialog();
            if (nuovaAnagrafica.DialogResult == null || nuovaAnagrafica.DialogResult == false)
                return;
        }

        private void btnStorno_Click(object sender, RoutedEventArgs e)
        {
            model.UtilizzoAccontoNC();
        }

        /// <summary>
        /// Only for services whose htlTipoServizio is not "A", and only when line, service and
        /// department are all set.
        /// </summary>
        private void cmbReparto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.CassaDettaglioCorrente == null || model.CassaDettaglioCorrente.Servizio == null ||
                model.CassaDettaglioCorrente.Reparto == null)
                return;
            CassaHotel.Model.Servizi servizio = model.ListaServizi.FirstOrDefault(x => x.Id == model.CassaDettaglioCorrente.Servizio.Id);
            if (servizio == null || servizio.htlTipoServizio == "A")
                return;
            // The price comes from the service's entry for the chosen department in the current
            // property; with no entry, or a null or zero price, the line keeps bridator price.
            if (model.CassaDettaglioCorrente.Servizio.Reparti.FirstOrDefault(x => x.IdReparto == model.CassaDettaglioCorrente.Reparto.Id && x.IdStrutturaRicettiva == model.StrutturaFiltro.Id) != null)
            {
                decimal? prezzo = model.CassaDettaglioCorrente.Servizio.Reparti.First(x => x.IdReparto == model.CassaDettaglioCorrente.Reparto.Id && x.IdStrutturaRicettiva == model.StrutturaFiltro.Id).Prezzo;
                if (prezzo.IsNullOrZero())
                    return;
                // A non-zero unit price that differs from the department price is replaced only
                // after a Yes; an empty or equal price is overwritten without asking.
                if (!model.CassaDettaglioCorrente.ValoreUnitario.IsNullOrZero() && model.CassaDettaglioCorrente.ValoreUnitario != prezzo)
                {
                    if (MessageBox.Show("Cambio il prezzo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        model.CassaDettaglioCorrente.ValoreUnitario = prezzo;
                        // Here Valore is just quantity times unit price with no guest factor; with
                        // a null or zero quantity Valore is left as it was.
                        if (!model.CassaDettaglioCorrente.Quantita.IsNullOrZero())
                            model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Quantita * model.CassaDettaglioCorrente.ValoreUnitario;
                    }
                }
                else
                {
                    model.CassaDettaglioCorrente.ValoreUnitario = prezzo;
                    if (!model.CassaDettaglioCorrente.Quantita.IsNullOrZero())
                        model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Quantita * model.CassaDettaglioCorrente.ValoreUnitario;
                }
            }
        }

        private void txtPrenotazione_LostFocus(object sender, RoutedEventArgs e)
        {
            // Resolves the typed booking progressive into IdPrenotazioni; the warning appears only
            // when a progressive was entered and nothing was found.
            model.CassaCorrente.IdPrenotazioni = model.ImpostaPrenotazione();
            if (!model.CassaCorrente.ProgressivoPrenotazione.IsNullOrZero() && model.CassaCorrente.IdPrenotazioni == null)
                MessageBox.Show("Prenotazione inesistente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Exclamation);
        }

        /// <summary>
        /// After the same DATACASSA password, this double-click opens detail editing instead: it
        /// enables both the context-menu commands and double-click line editing.
        /// </summary>
        private void TextBox_MouseDoubleClick_1(object sender, MouseButtonEventArgs e)
        {
            if (txtDataDocumento.IsEnabled)
                return;
            GestioneAnagrafica.WPFInputPassword input = new GestioneAnagrafica.WPFInputPassword("", "DATACASSA");
            input.ShowDialog();
            if (input.DialogResult == null || input.DialogResult == false)
                return;
            model.swAbilitaDettaglio = true;
            model.swAbilitaModifica = true;
        }

        private void btnDatiFe_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneDatiFe();
        }

        /// <summary>
        /// Calls Cancella with true instead of the plain delete button's Cancella(); outside debug
        /// mode it needs the DATACASSA password first.
        /// </summary>
        private void BtnCancella_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!InfoGlobali.ModalitaDebug)
            {
                GestioneAnagrafica.WPFInputPassword input = new GestioneAnagrafica.WPFInputPassword("", "DATACASSA");
                input.ShowDialog();
                if (input.DialogResult == null || input.DialogResult == false)
                    return;
            }
            model.Cancella(true);
        }

        /// <summary>
        /// F3 resolves the booking and toggles TipoCalcolo between "M" and "W" (penalty link) after
        /// a confirmation; if no booking is found, a "W" document falls back to "M" without asking.
        /// </summary>
        private void txtPrenotazione_KeyDown(object sender, KeyEventArgs e)
        {
            //F3
            if (e.Key != Key.F3)
                return;
            model.CassaCorrente.IdPrenotazioni = model.ImpostaPrenotazione();
            if (model.CassaCorrente.IdPrenotazioni == null && model.CassaCorrente.TipoCalcolo == "W")
            {
                model.CassaCorrente.TipoCalcolo = "M";
            }
            else if (!model.CassaCorrente.ProgressivoPrenotazione.IsNullOrZero() && model.CassaCorrente.IdPrenotazioni != null)
            {
                if (model.CassaCorrente.TipoCalcolo == "M")
                {
                    if (MessageBox.Show("Confermi il riferimento alla penale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                        model.CassaCorrente.TipoCalcolo = "W";
                }
                else if (model.CassaCorrente.TipoCalcolo == "W")
                {
                    if (MessageBox.Show("Confermi la dissociazione dalla penale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                        model.CassaCorrente.TipoCalcolo = "M";
                }
            }
        }

        /// <summary>
        /// Marking a line as a gift moves its unit price into ImportoOmaggio and zeroes the prices,
        /// so unchecking can restore them; a line already at zero price is left alone.
        /// </summary>
        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            if (model.CassaDettaglioCorrente == null || model.CassaDettaglioCorrente.ValoreUnitario == 0)
                return;

            model.CassaDettaglioCorrente.ImportoOmaggio = model.CassaDettaglioCorrente.ValoreUnitario;
            model.CassaDettaglioCorrente.ValoreUnitario = 0;
            model.CassaDettaglioCorrente.Valore = 0;
            model.CassaDettaglioCorrente.swOmaggio = true;
        }

        /// <summary>
        /// Restores from ImportoOmaggio, then multiplies by quantity and by guests whenever a guest
        /// count is set. Example: 40 unit, quantity 2, 3 guests gives 240. A null quantity makes
        /// Valore null.
        /// </summary>
        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            if (model.CassaDettaglioCorrente == null)
                return;
            if (!model.CassaDettaglioCorrente.ImportoOmaggio.IsNullOrZero())
            {
                model.CassaDettaglioCorrente.ValoreUnitario = model.CassaDettaglioCorrente.ImportoOmaggio;
                model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.ValoreUnitario * model.CassaDettaglioCorrente.Quantita;
                if (!model.CassaDettaglioCorrente.NumeroOspiti.IsNullOrZero())
                    model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Valore * (decimal?)model.CassaDettaglioCorrente.NumeroOspiti;
                model.CassaDettaglioCorrente.ImportoOmaggio = null;
                model.CassaDettaglioCorrente.swOmaggio = false;
            }
        }

        /// <summary>
        /// Only unlocks the tax field; after a successful password nothing here locks it again.
        /// </summary>
        private void txtTax_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            //Autorizzazione per variazione tasse
            GestioneAnagrafica.WPFInputPassword input = new GestioneAnagrafica.WPFInputPassword("", "DATACASSA");
            input.ShowDialog();
            if (input.DialogResult == null || input.DialogResult == false)
                return;

            txtTax.IsEnabled = true;
        }
    }
}
