/*
 * Sets up the warehouse movement entry panel for the selected warehouse document and checks the
 * document and warehouse choices. ControlloTipoDocumento runs only while swctrTipoDocumento is
 * set. It applies document-level defaults and then calls VediUCTipoDocumento, which shows or hides
 * grid rows and controls, clears item fields that do not apply, and derives the panel height from
 * the rows it removes. ControlloDeposito checks the chosen warehouse, stores it on ItemCorrente
 * and hands off to FocusDopoDeposito, which uses clcAttivita to work out the activity id and code
 * before moving focus. All of these methods work on the shared ItemCorrente,
 * DocumentoMagazzinoCorrente, DepositoCorrente and swModifica state and change the UCMM controls
 * directly.
 */
using Libreria;
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Linq;
using GestioneAnagrafica;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.Model;
using static Controlli.Custom_Controls.SlideMessageBox;
using static GestioneAnagrafica.Model.ClientiFornitori;
using GestioneAnagrafica.Model;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        internal void VediUCTipoDocumento()
        {
            // The method starts from a locked state: the linked-warehouse, customer/supplier and
            // contact sections are hidden and the focus helper boxes are disabled, and only the
            // code below turns parts back on.
            UCMM.grdDepColl.Visibility = System.Windows.Visibility.Hidden;
            UCMM.grdDepColl.IsEnabled = false;
            UCMM.grdClifor.Visibility = System.Windows.Visibility.Hidden;
            UCMM.grdClifor.IsEnabled = false;
            UCMM.grdReferente.Visibility = Visibility.Hidden;
            UCMM.grdReferente.IsEnabled = false;
            UCMM.txtFocusDeposito.IsEnabled = false;
            UCMM.txtFocusDataDocumento.IsEnabled = false;
            UCMM.txtFocusNumeroDocumento.IsEnabled = false;
            UCMM.txtCodFisRT.IsEnabled = false;
            UCMM.txtFocusData.IsEnabled = false;
            UCMM.txtFocusImporto.IsEnabled = false;
            // With no document, or a document whose Code is empty, the method stops here. The
            // sections stay hidden, and the row heights, AltezzaPannello and focus keep whatever
            // values they had.
            if (DocumentoMagazzinoCorrente == null || string.IsNullOrEmpty(DocumentoMagazzinoCorrente.Codice)) { return; }
            // Base panel height. Each grid row collapsed to zero below adds bridator height back here,
            // so the rows and the panel together keep a constant total height.
            AltezzaPannello = 348;
            ItemCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;
            // The numbering id is the alternative numerator when it is neither null nor zero, and
            // the document's own Id otherwise. For example, NumeratoreAlternativo 7 gives 7, while
            // null or 0 gives DocumentoMagazzinoCorrente.Id.
            if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.NumeratoreAlternativo)) { ItemCorrente.IdNumeratoreDocumenti = (int)DocumentoMagazzinoCorrente.NumeratoreAlternativo; }
            else { ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id; }
            UCMM.lblDeposito.Visibility = System.Windows.Visibility.Visible;
            UCMM.cmbDeposito.Visibility = System.Windows.Visibility.Visible;
            UCMM.lblListino.Visibility = System.Windows.Visibility.Visible;
            UCMM.cboListino.Visibility = System.Windows.Visibility.Visible;
            UCMM.lblCondizionipagamento.Visibility = System.Windows.Visibility.Visible;
            UCMM.cboCondizionipagamento.Visibility = System.Windows.Visibility.Visible;
            UCMM.txtDataDocumento.IsEnabled = true;
            UCMM.txtNumeroDocumento.IsEnabled = true;
            swBarcode = false;
            // Rows 2, 3, 5, 6 and 7 go back to their full heights before the switches below
            // collapse some of them, so a row collapsed for an earlier document type does not stay
            // collapsed. Row 3 starts at double height (56).
            UCMM.grdMM.RowDefinitions[2].Height = new GridLength(28);
            UCMM.grdMM.RowDefinitions[3].Height = new GridLength(56);
            UCMM.grdMM.RowDefinitions[5].Height = new GridLength(28);
            UCMM.grdMM.RowDefinitions[6].Height = new GridLength(28);
            UCMM.grdMM.RowDefinitions[7].Height = new GridLength(28);
            // "+" and "S" label the main warehouse as loading and "-" as unloading. Any other
            // value, null included, also removes the warehouse row, except for IMP, ORD and INV,
            // which keep the row and the item's warehouse.
            switch (DocumentoMagazzinoCorrente.EsistenzaQuantita)
            {
                case "+":
                case "S":
                    UCMM.lblDeposito.Content = "Dep.carico";
                    break;
                case "-":
                    UCMM.lblDeposito.Content = "Dep.scarico";
                    break;
                default:
                    if (DocumentoMagazzinoCorrente.TipoDocumento != "IMP"
                        && DocumentoMagazzinoCorrente.TipoDocumento != "ORD" && DocumentoMagazzinoCorrente.TipoDocumento != "INV")
                    {
                        UCMM.grdMM.RowDefinitions[2].Height = new GridLength(0);
                        // Removing the 28-pixel warehouse row gives bridator height to the panel. For
                        // example, 348 becomes 376.
                        AltezzaPannello += 28;
                        UCMM.cmbDeposito.Focusable = false;
                        // Clearing the warehouse here means no warehouse id is stored for a
                        // document type whose warehouse row was removed.
                        ItemCorrente.IdDeposito = null;
                    }
                    break;
            }
            // A TipoRichiesta value other than "C", "F" or "D" matches no case, so the
            // customer/supplier section stays hidden and no extra height is added.
            switch (DocumentoMagazzinoCorrente.TipoRichiesta)
            {
                case "C":
                    UCMM.grdClifor.Visibility = System.Windows.Visibility.Visible;
                    UCMM.grdClifor.IsEnabled = true;
                    UCMM.lblTipoCF.Content = "Cliente";
                    UCMM.cboListino.Focusable = true;
                    UCMM.cboCondizionipagamento.Focusable = true;
                    swDataConsegna = false;
                    ItemCorrente.IdDepositoCollegato = null;
                    break;
                case "F":
                    UCMM.grdClifor.Visibility = System.Windows.Visibility.Visible;
                    UCMM.grdClifor.IsEnabled = true;
                    UCMM.lblTipoCF.Content = "Fornitore";
                    ItemCorrente.IdDepositoCollegato = null;
                    UCMM.lblListino.Visibility = Visibility.Hidden;
                    UCMM.cboListino.Visibility = Visibility.Hidden;
                    UCMM.cboCondizionipagamento.Focusable = true;
                    ItemCorrente.IdListinoVendita = null;
                    // Supplier documents printed as RF or OF keep row 3 at 56. Any other supplier
                    // document shrinks row 3 to 28 and gives the difference to the panel, so 348
                    // becomes 376.
                    if (DocumentoMagazzinoCorrente.TipoRichiesta == "F" && (DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RF" || DocumentoMagazzinoCorrente.TipoDocumentoStampa == "OF"))
                    { }
                    else
                    {
                        UCMM.grdMM.RowDefinitions[3].Height = new GridLength(28);
                        AltezzaPannello += 28;
                    }
                    swDataConsegna = true;
                    break;
                case "D":
                    UCMM.grdClifor.Visibility = Visibility.Hidden;
                    UCMM.grdClifor.IsEnabled = false;
                    // With neither customer nor supplier, row 3 (56) and row 7 (28) are both
                    // removed, which is the 84 added to the panel below. Customer, destination,
                    // price list and payment values are cleared so none stay on the item.
                    UCMM.grdMM.RowDefinitions[3].Height = new GridLength(0);
                    ItemCorrente.IdClifor = null;
                    ItemCorrente.IdDestinazione = null;
                    UCMM.grdMM.RowDefinitions[7].Height = new GridLength(0);
                    UCMM.cboListino.Focusable = false;
                    UCMM.cboCondizionipagamento.Focusable = false;
                    ItemCorrente.IdListinoVendita = null;
                    ItemCorrente.CodicePagamento = null;
                    TipiPagamentiCorrente = null;
                    AltezzaPannello += 84;
                    if (DocumentoMagazzinoCorrente.EsistenzaQuantita != null)
                    {
                        // The linked warehouse row appears only when the document has a linked
                        // document. Bridator label is the opposite direction of the main warehouse, so
                        // loading here means unloading there. Without a linked document, any
                        // linked warehouse left on the item is cleared.
                        if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.DocumentoCollegato))
                        {
                            UCMM.grdDepColl.IsEnabled = true;
                            UCMM.grdDepColl.Visibility = System.Windows.Visibility.Visible;
                            // Only "+" and "-" set the linked label. "S", or any other value,
                            // leaves the label as it was.
                            switch (DocumentoMagazzinoCorrente.EsistenzaQuantita)
                            {
                                case "+":
                                    UCMM.lblDepositoCollegato.Content = "Dep.scarico";
                                    break;
                                case "-":
                                    UCMM.lblDepositoCollegato.Content = "Dep.carico";
                                    break;
                            }
                        }
                        else
                        {
                            ItemCorrente.IdDepositoCollegato = null;
                        }
                    }
                    swDataConsegna = false;
                    break;
            }
            // All optional "poi" controls are collapsed first so that the switch below only has to
            // show the group for the current type. PR shows contact, offer amount and the
            // discount-reset button, while IMP and ORD show contact plus delivery day and date.
            UCMM.lblpoiReferente.Visibility = System.Windows.Visibility.Collapsed;
            UCMM.cbopoiReferente.Visibility = System.Windows.Visibility.Collapsed;
            UCMM.lblpoiOfferta.Visibility = System.Windows.Visibility.Collapsed;
            UCMM.txtpoiImportoOfferta.Visibility = System.Windows.Visibility.Collapsed;
            UCMM.btnpoiAzzSconti.Visibility = System.Windows.Visibility.Collapsed;
            UCMM.lblpoiGiornoConsegna.Visibility = System.Windows.Visibility.Collapsed;
            UCMM.cmbpoiGiornoConsegna.Visibility = System.Windows.Visibility.Collapsed;
            UCMM.lblpoiDataConsegna.Visibility = System.Windows.Visibility.Collapsed;
            UCMM.txtpoiDataConsegna.Visibility = System.Windows.Visibility.Collapsed;
            switch (DocumentoMagazzinoCorrente.TipoDocumento)
            {
                case "PR":
                    UCMM.lblpoiReferente.Visibility = System.Windows.Visibility.Visible;
                    UCMM.cbopoiReferente.Visibility = System.Windows.Visibility.Visible;
                    UCMM.lblpoiOfferta.Visibility = System.Windows.Visibility.Visible;
                    UCMM.txtpoiImportoOfferta.Visibility = System.Windows.Visibility.Visible;
                    UCMM.btnpoiAzzSconti.Visibility = System.Windows.Visibility.Visible;
                    break;
                case "IMP":
                case "ORD":
                    UCMM.lblpoiReferente.Visibility = System.Windows.Visibility.Visible;
                    UCMM.cbopoiReferente.Visibility = System.Windows.Visibility.Visible;
                    UCMM.lblpoiGiornoConsegna.Visibility = System.Windows.Visibility.Visible;
                    UCMM.cmbpoiGiornoConsegna.Visibility = System.Windows.Visibility.Visible;
                    UCMM.lblpoiDataConsegna.Visibility = System.Windows.Visibility.Visible;
                    UCMM.txtpoiDataConsegna.Visibility = System.Windows.Visibility.Visible;
                    break;
                default:
                    // For other document types the contact row is shown only for the DDT, FV and
                    // FA print types. For any other print type, row 5 is removed and bridator 28 is
                    // added to the panel.
                    switch (DocumentoMagazzinoCorrente.TipoDocumentoStampa)
                    {
                        case "DDT":
                        case "FV":
                        case "FA":
                            UCMM.grdReferente.Visibility = System.Windows.Visibility.Visible;
                            UCMM.grdReferente.IsEnabled = true;
                            break;
                        default:
                            UCMM.grdMM.RowDefinitions[5].Height = new GridLength(0);
                            AltezzaPannello += 28;
                            break;
                    }
                    break;
            }
            // swCentroCosto is set back to true on every call and is turned off only by the check
            // below.
            swCentroCosto = true;
            // A null swRichiestaCommessa counts as false. The job/site/cost-centre row is then
            // removed, bridator ids are cleared and swCentroCosto is turned off.
            if (!DocumentoMagazzinoCorrente.swRichiestaCommessa.GetValueOrDefault())
            {
                UCMM.grdMM.RowDefinitions[6].Height = new GridLength(0);
                ItemCorrente.IdAppaltoCommessa = null;
                ItemCorrente.IdCantiere = null;
                ItemCorrente.IdCentroCosto = null;
                swCentroCosto = false;
                AltezzaPannello += 28;
            };
            // Only CO documents enable the tax-code box. Every other type leaves it disabled from
            // the start of the method.
            if (DocumentoMagazzinoCorrente.TipoDocumento == "CO") UCMM.txtCodFisRT.IsEnabled = true;
            // These defaults apply only to a new item and never overwrite values already set. The
            // default warehouse is filled in when the document moves stock or is IMP/ORD and no
            // warehouse is chosen, and the fixed customer is filled in when the item has no
            // customer.
            if (NuovoItem)
            {
                if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.EsistenzaQuantita) && FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdDeposito))
                {
                    ItemCorrente.IdDeposito = InfoGlobali.IdDepositoPredefinito;
                    DepositoCorrente = ListaDepositi.FirstOrDefault(x => x.Id == ItemCorrente.IdDeposito);
                }
                if ((DocumentoMagazzinoCorrente.TipoDocumento == "IMP" || DocumentoMagazzinoCorrente.TipoDocumento == "ORD") && FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdDeposito))
                {
                    ItemCorrente.IdDeposito = InfoGlobali.IdDepositoPredefinito;
                    DepositoCorrente = ListaDepositi.FirstOrDefault(x => x.Id == ItemCorrente.IdDeposito);
                }
                if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdClienteFisso) && FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdClifor))
                {
                    ItemCorrente.IdClifor = DocumentoMagazzinoCorrente.IdClienteFisso;
                    var idclienteparam = ItemCorrente.IdClifor;
                    if (idclienteparam != null)
                        LeggiClifor(idclienteparam.Value);
                    // ListaClientiFornitori must contain the fixed customer, because First throws
                    // when nothing matches.
                    ItemClifor = ListaClientiFornitori.First(x => x.Id == DocumentoMagazzinoCorrente.IdClienteFisso);
                    UCMM.cboclifor.SelectedItem = ItemClifor;
                }
                UCMM.cmbDeposito.SelectedItem = DepositoCorrente;
                if (DocumentoMagazzinoCorrente.TipoNumerazione != "M" && String.IsNullOrEmpty(ItemCorrente.NumeroDocumento)) ItemCorrente.swSospeso = true;
                if (DocumentoMagazzinoCorrente.TipoRichiesta != "C" && ItemCorrente.Id == 0) ItemCorrente.swSospeso = false;
            }
            LeggiCausaleContabile();
            // Documents without a customer or supplier ("D") skip loading the article table.
            if (DocumentoMagazzinoCorrente.TipoRichiesta != "D") LeggiTabellaArticoli(ItemCorrente.IdClifor);
            AttivaUCClifor();
            ImpostaswGrd("L");
            // Row 8 and the panel both take the height added up above. For example, a "D" document
            // whose EsistenzaQuantita is not +, - or S, with print type not DDT/FV/FA and no job
            // request, gets 348 + 28 + 84 + 28 + 28 = 516.
            UCMM.grdMM.RowDefinitions[8].Height = new GridLength(AltezzaPannello);
            UCMM.PannelloMM.Height = AltezzaPannello;
            // swPannello is held false while DisegnaPannello runs in modify mode. It is set back
            // to true afterwards even when DisegnaPannello is not called.
            swPannello = false;
            if (swModifica) DisegnaPannello();
            swPannello = true;
            // In non-modify mode, focus goes to the warehouse box when the document moves stock or
            // is IMP/ORD. Otherwise the activity is calculated here directly and focus goes to the
            // date ("D") or to the customer/supplier box. swModifica is cleared at the end, so the
            // next call runs as non-modify.
            if (DocumentoMagazzinoCorrente != null && !swModifica)
            {
                if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.EsistenzaQuantita)
                    || (DocumentoMagazzinoCorrente.TipoDocumento == "IMP" || DocumentoMagazzinoCorrente.TipoDocumento == "ORD")) UCMM.cmbDeposito.Focus();
                else
                {
                    clcAttivita();
                    if (DocumentoMagazzinoCorrente.TipoRichiesta == "D") FocusDataDocumento(); else UCMM.cboclifor.Focus();
                }
            }
            swModifica = false;
        }

        /// <summary>
        /// Sets the visibility of the destination controls and of the credit (Fido) and notes
        /// buttons. Supplier documents other than RF/OF hide destination, suppliers always hide
        /// Fido, and customers show destination, with Fido shown only once CliforCorrente is
        /// loaded. Notes shows only when the customer has warning text. With no item or no customer
        /// id, the last block hides both buttons whatever was decided earlier.
        /// </summary>
        internal void AttivaUCClifor()
        {
            if (ItemCorrente != null && DocumentoMagazzinoCorrente != null)
            {
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "F" && DocumentoMagazzinoCorrente.TipoDocumentoStampa != "RF" && DocumentoMagazzinoCorrente.TipoDocumentoStampa != "OF")
                {
                    UCMM.lblDestinazione.Visibility = System.Windows.Visibility.Hidden;
                    UCMM.cbodestinazione.Visibility = System.Windows.Visibility.Hidden;
                    UCMM.btnDestinazione.Visibility = System.Windows.Visibility.Hidden;
                }
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "F") UCMM.btnFido.Visibility = System.Windows.Visibility.Hidden;
                if (CliforCorrente != null)
                {
                    if (String.IsNullOrEmpty(CliforCorrente.AvvisoEmissioneDocumenti)) UCMM.btnNote.Visibility = System.Windows.Visibility.Hidden; else UCMM.btnNote.Visibility = System.Windows.Visibility.Visible;
                    if (DocumentoMagazzinoCorrente.TipoRichiesta == "C") UCMM.btnFido.Visibility = System.Windows.Visibility.Visible;
                }
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "C")
                {
                    UCMM.lblDestinazione.Visibility = System.Windows.Visibility.Visible;
                    UCMM.cbodestinazione.Visibility = System.Windows.Visibility.Visible;
                    UCMM.btnDestinazione.Visibility = System.Windows.Visibility.Visible;
                }
            }
            if (ItemCorrente == null || ItemCorrente.IdClifor == null)
            {
                UCMM.btnFido.Visibility = System.Windows.Visibility.Hidden;
                UCMM.btnNote.Visibility = System.Windows.Visibility.Hidden;
            }
        }

        /// <summary>
        /// The guard flag is cleared before any work, so repeat triggers are ignored until some
        /// other code sets swctrTipoDocumento again. Nothing runs in modify mode or before UCMM
        /// exists.
        /// </summary>
        internal void ControlloTipoDocumento()
        {
            if (!swModifica && UCMM != null && swctrTipoDocumento)
            {
                swctrTipoDocumento = false;
                VisualizzaMessaggio(string.Empty, "T", "");
                // With no document chosen, an error is shown and focus returns to the document
                // combo, and the panel is left as it was.
                if (DocumentoMagazzinoCorrente == null)
                {
                    VisualizzaMessaggio("Documento magazzino obbligatorio", "T", "E");
                    UCMM.cboDocmag.Focus();
                }
                else
                {
                    // AF documents get section 99, and non-customer new items are unmarked as
                    // suspended before the panel is built.
                    if (DocumentoMagazzinoCorrente.TipoDocumento == "AF") ItemCorrente.Sezionale = 99;
                    if (DocumentoMagazzinoCorrente.TipoRichiesta != "C" && ItemCorrente.Id == 0) ItemCorrente.swSospeso = false;
                    ctrDocmagArticoli();
                    // TabellaSian is replaced by an empty table on every check and is loaded from
                    // the data layer only when the document has a CausaleSian. This keeps the
                    // table from a previously chosen document from staying.
                    TabellaSian = new Tabellesian();
                    if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.CausaleSian)) TabellaSian = LibreriaMagazzino.DataAccess.Sian.GetTabellasian("01", DocumentoMagazzinoCorrente.CausaleSian);
                    // The panel is set up last, after the defaults above and the article check, so
                    // it works with the updated item.
                    VediUCTipoDocumento();
                }
            }
        }

        /// <summary>
        /// Holding Shift skips the check and leaves swctrDeposito unchanged. Otherwise the check
        /// runs once per trigger: the flag is cleared, and swDepositoObbl is reset and set again
        /// only on failure.
        /// </summary>
        internal void ControlloDeposito()
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            if (!swModifica && UCMM != null && swctrDeposito && DocumentoMagazzinoCorrente != null)
            {
                swctrDeposito = false;
                bool sw = true;
                swDepositoObbl = false;
                if (DocumentoMagazzinoCorrente != null)
                {
                    VisualizzaMessaggio(string.Empty, "T", "E");
                    if (DocumentoMagazzinoCorrente.TipoRichiesta != "D")
                    {
                        // A warehouse is required for customer documents that move stock and for
                        // IMP/ORD documents, but never for "D" documents.
                        if (DocumentoMagazzinoCorrente.TipoRichiesta == "C" && DocumentoMagazzinoCorrente.EsistenzaQuantita != null && DepositoCorrente == null) sw = false;
                        if ((DocumentoMagazzinoCorrente.TipoDocumento == "IMP" || DocumentoMagazzinoCorrente.TipoDocumento == "ORD") && DepositoCorrente == null) sw = false;
                    }
                }
                else { sw = false; }
                // A chosen warehouse with no activity always fails, whatever the document type.
                if (DepositoCorrente != null && FunzioniNumeriche.IsNullOrZero(DepositoCorrente.IdAziendeAttivita))
                {
                    VisualizzaMessaggio(UCMM.lblDeposito.Content + " Manca attivita su deposito", "T", "E");
                    sw = false;
                }
                // A warehouse past its end-of-use date fails only when the user declines the
                // confirmation prompt.
                if (DepositoCorrente != null)
                    if (!CtrDepositoFineUtilizzo(DepositoCorrente, UCMM.lblDeposito.Content)) sw = false;
                if (!sw)
                {
                    VisualizzaMessaggio(UCMM.lblDeposito.Content + " obbligatorio", "T", "E");
                    swDepositoObbl = true;
                    UCMM.cmbDeposito.Focus();
                }
                else
                {
                    // On success the item takes the warehouse id, or null when none was chosen,
                    // and focus moves on.
                    if (DepositoCorrente != null) ItemCorrente.IdDeposito = DepositoCorrente.Id; else ItemCorrente.IdDeposito = null;
                    FocusDopoDeposito();
                }
                // Excise data is read whenever the document has an excise register and a warehouse
                // is chosen, even if the check above failed. It uses the warehouse's IdSede
                // converted to int.
                if (DocumentoMagazzinoCorrente.AcciseRegistro != null && DepositoCorrente != null) LibreriaMagazzino.DataAccess.Accise.LetturaDatiDocumentoAccise(ItemCorrente, DocumentoMagazzinoCorrente, FunzioniNumeriche.ToInt(DepositoCorrente.IdSede));
            }
        }

        /// <summary>
        /// Returns false only when the warehouse has a non-zero end date strictly earlier than the
        /// item's document date and the user answers No, which is also the default button. An end
        /// date equal to the document date causes no prompt.
        /// </summary>
        private bool CtrDepositoFineUtilizzo(Deposito deposito, object descrizionedeposito)
        {
            bool sw = true;
            if (!FunzioniNumeriche.IsNullOrZero(deposito.DataFineUtilizzo) && deposito.DataFineUtilizzo.GetValueOrDefault() < ItemCorrente.DataDocumento)
            {
                if (MessageBox.Show(descrizionedeposito.ToString().Trim().ToUpper() + " obsoleto. Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No)
                    == MessageBoxResult.No) sw = false;
            }
            return sw;
        }
        /// <summary>
        /// Resets both values to 0 so that no earlier values carry over. The current warehouse's
        /// activity is used when it has one. Otherwise the warehouse of the first movement row that
        /// has one is used, and if there is none, the main warehouse or else the first warehouse in
        /// the list.
        /// </summary>
        private void clcAttivita()
        {
            IdAttivita = 0;
            CodiceAttivita = 0;
            if (DepositoCorrente != null && !FunzioniNumeriche.IsNullOrZero(DepositoCorrente.IdAziendeAttivita))
            {
                IdAttivita = (int)DepositoCorrente.IdAziendeAttivita;
                CodiceAttivita = (int)DepositoCorrente.CodiceAttivita;
            }
            else
            {
                Deposito depositoX = new Deposito();
                if (ItemCorrente.ListaMovimentiArticoli == null || ItemCorrente.ListaMovimentiArticoli
                    .Where(x => !FunzioniNumeriche.IsNullOrZero(x.IdDeposito)).Count() == 0)
                {
                    depositoX = ListaDepositi.FirstOrDefault(x => x.swDepositoPrincipale==true);
                }
                else
                {
                    depositoX = null;
                    // FirstOrDefault finds a row here, because the branch is reached only when at
                    // least one row has a non-zero warehouse.
                    int? iddepositoattivita = ItemCorrente.ListaMovimentiArticoli
                        .FirstOrDefault(x => !FunzioniNumeriche.IsNullOrZero(x.IdDeposito)).IdDeposito;
                    if (!FunzioniNumeriche.IsNullOrZero(iddepositoattivita))
                        depositoX = ListaDepositi.FirstOrDefault(x => x.Id == iddepositoattivita);
                }
                if (depositoX == null)
                {
                    depositoX = ListaDepositi.FirstOrDefault(x => x.swDepositoPrincipale == true);
                    if (depositoX == null) depositoX = ListaDepositi.FirstOrDefault();
                }
                // The fallback warehouse's activity is taken only when both id and code are
                // non-zero. Otherwise an information message is shown and both values stay 0.
                if (depositoX != null && !FunzioniNumeriche.IsNullOrZero(depositoX.IdAziendeAttivita) && !FunzioniNumeriche.IsNullOrZero(depositoX.CodiceAttivita))
                {
                    IdAttivita =(int)depositoX.IdAziendeAttivita;
                    CodiceAttivita = (int)depositoX.CodiceAttivita;
                }
                else
                {
                    if (depositoX == null)
                        MessageBox.Show("Documento senza deposito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    else
                        MessageBox.Show("Deposito senza codice attività " + depositoX.Descrizione, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }
        }

        /// <summary>
        /// The activity is calculated before focus moves. For "D", focus goes to the linked
        /// warehouse when DocumentoCollegato is set, else to the job when swRichiestaCommessa is
        /// true (Convert.ToBoolean turns null into false), else to the document date. "C" and "F"
        /// go to the customer/supplier box, and other values leave focus unchanged.
        /// </summary>
        internal void FocusDopoDeposito()
        {
            if (DocumentoMagazzinoCorrente != null)
            {
                clcAttivita();
                switch (DocumentoMagazzinoCorrente.TipoRichiesta)
                {
                    case "D":
                        if (DocumentoMagazzinoCorrente.DocumentoCollegato != null) UCMM.cmbDepositoCollegato.Focus(); else if (Convert.ToBoolean(DocumentoMagazzinoCorrente.swRichiestaCommessa)) UCMM.cmbCommessa.Focus(); else FocusDataDocumento();
                        break;
                    case "C":
                    case "F":
                        UCMM.cboclifor.Focus();
                        break;
                }
            }
        }
    }
}
