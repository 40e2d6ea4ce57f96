/*
 * Edits the article rows of a warehouse movement document: it creates or reopens a row, lays out
 * the row editor for the row's type, and turns a typed code or scanned barcode into an article.
 * NuovoRigo or ModificaRigo pick the current row, then RigoModifica loads its article, calls
 * VisualizzaTipoRigo to show the fields for that row type and ArticoloUC to fill the code and
 * description. When a code is entered, DopoCodiceArticolo looks it up by barcode, scale barcode or
 * article code, and falls back to the RicercaArticolo search dialog. The methods share state
 * through ItemCorrente (the document), ItemArticoloCorrente (the row), ArticoloCorrente,
 * CodiceArticolo, swBarcode and the controls of UCMM.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Media;
using System.Windows.Threading;

using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Resolves CodiceArticolo into ArticoloCorrente and links it to the current row. It
        /// returns false on a blank code or when the search dialog ends without a choice. It still
        /// returns true when CrtArticolo rejects the article; in that case focus goes back to the
        /// code box.
        /// </summary>
        internal bool DopoCodiceArticolo()
        {
            // c is the result flag; only the search-dialog fallback turns it false.
            var c = true;
            ImpostaswGrd("D");
            AttivaDisattivaRigoArticolo(true);
            // The row is set up before this check, so a blank code still leaves the row editor
            // enabled.
            if (string.IsNullOrEmpty(CodiceArticolo) || string.IsNullOrWhiteSpace(CodiceArticolo)) return false;
            // Both results are cleared so that an earlier lookup cannot be reused if this one
            // finds nothing.
            ArticoloRicerca = null;
            ArticoloCorrente = null;
            string codicearticolo = CodiceArticolo.ToUpper().Trim();
            ArticoloCorrente = null;

            // ida stays 0 until a lookup finds an article; every later branch tests it for zero.
            // The customer/supplier id is 0 when none is selected.
            int ida = 0;
            int idclifor = 0;
            if (CliforCorrente != null) idclifor = CliforCorrente.Id;
            // The scale fields are reset on every entry, so a price read from an earlier scan
            // cannot carry over.
            BilanciaBarcode = string.Empty;
            BilanciaPrezzo = null;
            // Stays 0 unless a plain barcode maps to a specific unit-of-measure row of the
            // article.
            int iddumbarcode = 0;
            if (swBarcode)
            {
                bool swidumlocalizzato = false;
                // Scale barcodes are tried only when the barcode position, its length and the
                // leading marker are all configured.
                if (FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaPosizioneBarcode) == false && FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaLunghezzaBarcode) == false && string.IsNullOrEmpty(DGMagazzino.BilanciaSuffissoBarcode) == false)
                {
                    // The result is compared with the code length before any Substring call.
                    // Example, assuming AggiungiValore adds its arguments: position 1 and length 7
                    // give 7, so a code of at least 7 characters is needed.
                    int lunghezzabarcode = (FunzioniNumeriche.AggiungiValore(DGMagazzino.BilanciaPosizioneBarcode, DGMagazzino.BilanciaLunghezzaBarcode) ?? 0) - 1;
                    if (codicearticolo.Length >= lunghezzabarcode)
                    {
                        // The position is 1-based, hence the minus one. Position 1 and length 7
                        // take characters 0 to 6.
                        BilanciaBarcode = codicearticolo.Substring((DGMagazzino.BilanciaPosizioneBarcode ?? 0) - 1, DGMagazzino.BilanciaLunghezzaBarcode ?? 0);
                        // Only a segment that begins with the configured marker is looked up, in
                        // barcode mode "B".
                        if (BilanciaBarcode.StartsWith(DGMagazzino.BilanciaSuffissoBarcode)) ida = ArticoliProvider.LeggiIdArticolo("B", BilanciaBarcode, idclifor);
                        if (ida != 0)
                        {
                            // The price field gets the same length check. The price is optional:
                            // the barcode counts as found even without it.
                            lunghezzabarcode = (FunzioniNumeriche.AggiungiValore(DGMagazzino.BilanciaPosizionePrezzo, DGMagazzino.BilanciaLunghezzaPrezzo) ?? 0) - 1;
                            if (FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaPosizionePrezzo) == false && FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaLunghezzaPrezzo) == false && codicearticolo.Length >= lunghezzabarcode)
                            {
                                // The digits are read as hundredths. Example: position 8 and
                                // length 5 on a code whose characters 7 to 11 are "00150" give 150
                                // / 100 = 1.50. Convert.ToDecimal throws on non-numeric
                                // characters.
                                BilanciaPrezzo = (Convert.ToDecimal(codicearticolo.Substring((DGMagazzino.BilanciaPosizionePrezzo ?? 0) - 1, DGMagazzino.BilanciaLunghezzaPrezzo ?? 0)) / 100);
                            }
                            swidumlocalizzato = true;
                        }
                    }
                }
                // The plain barcode lookup runs when the scale path is not configured or found no
                // article.
                if (swidumlocalizzato == false)
                {
                    // A 12-character code gets a leading zero, making 13 characters, before the
                    // barcode lookup.
                    if (codicearticolo.Trim().Length == 12) codicearticolo = "0" + codicearticolo;
                    ida = ArticoliProvider.LeggiIdArticolo("B", codicearticolo, idclifor);
                    if (ida != 0)
                    {
                        // The barcode record may point to one unit-of-measure row of the article.
                        // That id is kept so the row's unit can be set once the article is loaded.
                        var idum = ArchiviProvider.GetBarCode(codicearticolo);
                        if (idum != null && FunzioniNumeriche.IsNullOrZero(idum.IdArticoliUnitaMisure) == false)
                        {
                            iddumbarcode = (idum.IdArticoliUnitaMisure ?? 0);
                        }
                    }
                }
            }
            else
            {
                // Outside barcode mode the code is looked up as an article code, mode "A".
                ida = ArticoliProvider.LeggiIdArticolo("A", codicearticolo, idclifor);
            }
            if (ida != 0) ArticoloCorrente = ArchiviProvider.GetArticolo(ida);
            // Nothing was found, so the search dialog opens. RicercaArticolo leaves CodiceArticolo
            // empty when nothing is chosen, which makes c false here.
            if (ArticoloCorrente == null)
            {
                RicercaArticolo();
                if (string.IsNullOrEmpty(CodiceArticolo) || ArticoloRicerca == null) c = false;
                else ArticoloCorrente = ArchiviProvider.GetArticolo(ArticoloRicerca.Id);
            }
            if (c)
            {
                // When the same code belongs to more than one article, CercaProduttore picks among
                // them, using the row's previous article as a hint. A result of 0 keeps the
                // article already found.
                if (swBarcode == false && ArticoliProvider.ContaArticoli(ArticoloCorrente.Codice) > 1)
                {
                    ItemArticoloCorrente.IdArticolo = VarieMagazzino.CercaProduttore(ArticoloCorrente.Id, IdArticoloPrecedente);
                    if (ItemArticoloCorrente.IdArticolo != 0)
                    {
                        ArticoloCorrente = ArchiviProvider.GetArticolo(ItemArticoloCorrente.IdArticolo.Value);
                    }
                }
                else ItemArticoloCorrente.IdArticolo = ArticoloCorrente.Id;
                // iddumbarcode is the Id of a row in the article's own unit list, not a unit id.
                // That row supplies the unit id, and the global ListaUnitaMisure supplies the unit
                // code.
                if (iddumbarcode != 0)
                {
                    if (ArticoloCorrente.ListaUnitaMisure.FirstOrDefault(x => x.Id == iddumbarcode) != null)
                    {
                        ItemArticoloCorrente.IdUnitaMisura = ArticoloCorrente.ListaUnitaMisure.First(x => x.Id == iddumbarcode).IdUnitaMisure;
                        ItemArticoloCorrente.CodiceUM = ListaUnitaMisure.First(x => x.Id == ItemArticoloCorrente.IdUnitaMisura).Codice;
                    }
                }
                if (CrtArticolo() == false) FocusCodiceArticolo();
            }
            return c;
        }

        /// <summary>
        /// Shows the current article in the row editor as "Produttore-Descrizione", or just the
        /// description when there is no producer. swmodifica also rewrites the code box; it is
        /// cleared when there is no valid article.
        /// </summary>
        internal void ArticoloUC(bool swmodifica)
        {
            // The negative-stock flag is reset every time the article display is refreshed.
            swEsistenzaNegativa = false;
            if (ItemArticoloCorrente != null && ArticoloCorrente != null && ArticoloCorrente.Id != 0)
            {
                if (swmodifica) ImpostaCodiceArticolo(ArticoloCorrente.Codice);
                string desart = string.Empty;
                if (string.IsNullOrEmpty(ArticoloCorrente.Produttore) == false)
                    desart += ArticoloCorrente.Produttore.Trim() + "-";
                desart += ArticoloCorrente.Descrizione.Trim();
                UCMM.txtdescrizioneArticolo.Text = desart;
            }
            else
            {
                // Without an article, the description box is left as it is; only the code box is
                // cleared, and only when swmodifica is true.
                if (swmodifica) ImpostaCodiceArticolo(string.Empty);
            }
        }

        /// <summary>
        /// Opens the article search with the typed code, the document date and a deposit. The
        /// chosen article goes to ArticoloRicerca and its code to the code box. A cancel empties
        /// the code box.
        /// </summary>
        public void RicercaArticolo()
        {
            WPFRicercaArticoliMagazzino frmwin = new();
            frmwin.CodiceArticolo = CodiceArticolo;
            frmwin.DataOdierna = ItemCorrente.DataDocumento;
            // The deposit comes from the document if set, otherwise from the single deposit with
            // no end date. Otherwise the user picks one in a dialog, and the result is read back
            // from IdDepositoGiacenza.
            if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdDeposito) == false) frmwin.IdDeposito = ItemCorrente.IdDeposito;
            else if (ListaDepositi.Count(x => x.DataFineUtilizzo == null) == 1) frmwin.IdDeposito = ListaDepositi.First(x => x.DataFineUtilizzo == null).Id;
            else
            {
                WPFMovimentiMagazzinoDeposito wdeposito = new WPFMovimentiMagazzinoDeposito(this);
                wdeposito.ShowDialog();
                // Cancelling the deposit dialog, or choosing no deposit, returns before the search
                // opens. ArticoloRicerca and the code box are left untouched, so
                // DopoCodiceArticolo, which cleared ArticoloRicerca first, treats this as no
                // choice.
                if (wdeposito.DialogResult.HasValue && wdeposito.DialogResult.Value == false) return;
                if (FunzioniNumeriche.IsNullOrZero(IdDepositoGiacenza)) return;
                frmwin.IdDeposito = IdDepositoGiacenza.Value;
            }
            frmwin.Sezionale = (short)ItemCorrente.Sezionale;
            frmwin.DataDocumento = ItemCorrente.DataConsegnaMerce;
            // ShowDialog on this search window returns the chosen article, or null.
            ArticoloRicerca = frmwin.ShowDialog();
            if (ArticoloRicerca != null) ImpostaCodiceArticolo(ArticoloRicerca.Codice);
            else ImpostaCodiceArticolo(string.Empty);
        }

        /// <summary>
        /// Sets up the row editor for the current row's type. Everything is first disabled,
        /// collapsed or set to zero height, then the case for TipoRigo enables the fields it needs
        /// and moves focus. Any type without a case leaves every field hidden. Each call also
        /// starts a new CalcoloPrezzi.
        /// </summary>
        internal void VisualizzaTipoRigo()
        {
            if (ItemArticoloCorrente == null) return;
            CalcoloPrezzi = new CalcoloPrezzi();
            swBarCodeRigo = false;
            VisibilityBarCodeRigo = Visibility.Collapsed;
            swCodiceArticolo = false;
            VisibilityCodiceArticolo = Visibility.Collapsed;
            swQuantita = false;
            VisibilityQuantita = Visibility.Collapsed;
            swPrezzo = false;
            VisibilityPrezzo = Visibility.Collapsed;
            swDescrizione = false;
            swCommento = false;
            VisibilitySottoconto = Visibility.Collapsed;
            UCMM.grdDescrizioneExtempor.IsEnabled = false;
            UCMM.grdDescrizioneExtempor.Height = 0;
            UCMM.txtDescrizioneExtempor.IsEnabled = false;
            UCMM.txtFocusDescrizioneExtempor.IsEnabled = false;
            UCMM.grdDescrizioneCommento.IsEnabled = false;
            UCMM.grdDescrizioneCommento.Height = 0;
            UCMM.txtDescrizioneCommento.IsEnabled = false;
            UCMM.txtFocusDescrizioneCommento.IsEnabled = false;
            UCMM.txtFocusArticolo.IsEnabled = false;
            UCMM.txtFocusDescrizioneExtempor.IsEnabled = false;
            UCMM.txtFocusDescrizioneCommento.IsEnabled = false;
            UCMM.txtFocusQuantita.IsEnabled = false;
            UCMM.txtFocusPrezzo.IsEnabled = false;
            UCMM.txtFocusCodiciiva.IsEnabled = false;
            UCMM.txtFocusSottoconto.IsEnabled = false;
            UCMM.grdAccessorie.IsEnabled = false;
            UCMM.grdAccessorie.Visibility = Visibility.Collapsed;
            UCMM.grdAccessorie.Height = 0;
            UCMM.chkswAccessorie.IsEnabled = false;
            UCMM.grdCodiceArticolo.Height = 0;
            // The row number is shown with six digits; row 12 shows as "000012".
            UCMM.txtRigo.Text = ItemArticoloCorrente.Rigo.ToString("000000");

            switch (ItemArticoloCorrente.TipoRigo)
            {
                // A null type is handled like merchandise, so a new row without a proposed type
                // still shows the article fields.
                case null:
                case "M":
                case "O":
                case "R":
                    //MERCE - SPESE TRASPORTO - RIGO NOTE
                    UCMM.lblArticoli1.Text = "Articolo                                                                                                                                                                              Pezzi     U.M.       Coefficiente        S/conto";
                    // The spaces in these headers line them up over the input columns; changing
                    // the layout needs matching changes here.
                    UCMM.lblArticoli2.Text = "Deposito                              Quantità         Misura           Prezzo unitario      Sc. 1        Sc. 2        Sc. 3      Sc. importo                  Totale     C.IVA                 Totale ivato";
                    swBarCodeRigo = true;
                    VisibilityBarCodeRigo = Visibility.Visible;
                    swCodiceArticolo = true;
                    VisibilityCodiceArticolo = Visibility.Visible;
                    swQuantita = true;
                    VisibilityQuantita = Visibility.Visible;
                    swPrezzo = true;
                    VisibilityPrezzo = Visibility.Visible;
                    VisibilitySottoconto = Visibility.Visible;
                    UCMM.grdCodiceArticolo.Height = 28;
                    if (ArticoloCorrente != null)
                    {
                        // The row's unit is saved before ListaUM is replaced and written back
                        // afterwards, so that rebinding the list does not lose it.
                        var idum = ItemArticoloCorrente.IdUnitaMisura;
                        ListaUM = new ObservableCollection<Articoliunitamisure>(ArticoloCorrente.ListaUnitaMisure);
                        ItemArticoloCorrente.IdUnitaMisura = idum;
                    }

                    // Passing false only refreshes the barcode button colour. The article table is
                    // loaded only if it is still null or empty.
                    btnBarcodeArticolo(false);
                    FocusCodiceArticolo();
                    break;

                case "V":
                    //VARIE
                    UCMM.lblArticoli1.Text = "Descrizione";
                    UCMM.lblArticoli2.Text = "                                                                                         Prezzo unitario                                                                                      Totale    C.IVA                   Totale ivato";
                    swPrezzo = true;
                    VisibilityPrezzo = Visibility.Visible;
                    swDescrizione = true;
                    UCMM.grdDescrizioneExtempor.Height = 28;
                    UCMM.grdDescrizioneExtempor.IsEnabled = true;
                    UCMM.txtDescrizioneExtempor.IsEnabled = true;
                    UCMM.txtDescrizioneExtempor.Focus();
                    break;

                case "S":
                case "I":
                case "T":
                case "A":
                    //SPESE - IMBALLI - TRASPORTO - ACCESSORIE
                    UCMM.lblArticoli1.Text = "Descrizione                                                                                                                                                                                                                         S/conto";
                    UCMM.lblArticoli2.Text = "                                                                                         Prezzo unitario                                                                                      Totale    C.IVA                   Totale ivato";
                    swPrezzo = true;
                    VisibilityPrezzo = Visibility.Visible;
                    swDescrizione = true;
                    VisibilitySottoconto = Visibility.Visible;
                    UCMM.grdDescrizioneExtempor.Height = 28;
                    UCMM.grdDescrizioneExtempor.IsEnabled = true;
                    UCMM.txtDescrizioneExtempor.IsEnabled = true;
                    // The accessories checkbox is shown for expenses, packaging and transport
                    // rows, but not for accessory rows.
                    if (ItemArticoloCorrente.TipoRigo != "A")
                    {
                        UCMM.grdAccessorie.IsEnabled = true;
                        UCMM.grdAccessorie.Visibility = Visibility.Visible;
                        UCMM.grdAccessorie.Height = 14;
                        UCMM.chkswAccessorie.IsEnabled = true;
                    }
                    // Stock levels only apply to article rows, so they are cleared for rows
                    // without an article.
                    ListaGiacenze = null;
                    UCMM.txtDescrizioneExtempor.Focus();
                    break;

                case "C":
                    //COMMENTO
                    UCMM.lblArticoli1.Text = "Commento";
                    UCMM.lblArticoli2.Text = "";
                    swCommento = true;
                    UCMM.grdDescrizioneCommento.Height = 28;
                    UCMM.grdDescrizioneCommento.IsEnabled = true;
                    UCMM.txtDescrizioneCommento.IsEnabled = true;
                    ListaGiacenze = null;
                    UCMM.txtDescrizioneCommento.Focus();
                    break;

                case "E":
                    //EVASIONE IN CASSA
                    UCMM.lblArticoli1.Text = "Articolo                                                                                                                                                                                         U.M.                                S/conto";
                    UCMM.lblArticoli2.Text = "                                           Quantità                                 Prezzo unitario      Sc. 1      Sc. 2        Sc. 3      Sc. importo                 Totale       C.IVA           Totale ivato";

                    swQuantita = true;
                    VisibilityQuantita = Visibility.Visible;
                    swPrezzo = true;
                    VisibilityPrezzo = Visibility.Visible;
                    swDescrizione = true;
                    VisibilitySottoconto = Visibility.Visible;
                    swSottoconto = true;
                    UCMM.grdDescrizioneExtempor.Height = 28;
                    UCMM.grdDescrizioneExtempor.IsEnabled = true;
                    UCMM.txtDescrizioneExtempor.IsEnabled = true;
                    ListaGiacenze = null;
                    swUnitaMisura = false;

                    // Evasion rows have no article, so the unit list is built from all units. Each
                    // entry carries only the unit id and code.
                    ListaUM = new ObservableCollection<Articoliunitamisure>();
                    foreach (var um in ListaUnitaMisure)
                    {
                        var umar = new Articoliunitamisure
                        {
                            IdUnitaMisure = um.Id,
                            Codice = um.Codice
                        };
                        ListaUM.Add(umar);
                    }
                    // The unit is saved and written back around the ItemsSource change, as in the
                    // merchandise case.
                    var idum2 = ItemArticoloCorrente.IdUnitaMisura;
                    UCMM.cmbUnitaMisure.ItemsSource = ListaUM;
                    ItemArticoloCorrente.IdUnitaMisura = idum2;
                    UCMM.cmbUnitaMisure.SelectedItem = ItemArticoloCorrente.IdUnitaMisura;
                    UCMM.txtDescrizioneExtempor.Focus();
                    break;
            }

        }

        /// <summary>
        /// Turns barcode input on or off for the current row, then refreshes the button.
        /// </summary>
        internal void BarcodeArticolo(bool swbarcode)
        {
            int cnt = ArticoliProvider.ContaBarCode();
            switch (ItemArticoloCorrente.TipoRigo)
            {
                case null:
                case "M":
                case "O":
                case "R":
                    // For merchandise types, barcode mode can be turned on only while the row has
                    // no article and at least one barcode exists. Other row types always turn it
                    // off.
                    if (ItemArticoloCorrente.IdArticolo.HasValue || cnt == 0) swBarcode = false;
                    else swBarcode = swbarcode;
                    break;

                default:
                    swBarcode = false;
                    break;
            }
            btnBarcodeArticolo(false);
        }

        /// <summary>
        /// Shows barcode mode with a red button border, otherwise the normal colour. It loads the
        /// article table for the document's customer/supplier when forced or when the table is null
        /// or empty.
        /// </summary>
        internal void btnBarcodeArticolo(bool swleggiiarticoli)
        {
            if (swBarcode)
            {
                UCMM.btnBarcodeRigo.BorderBrush = Brushes.Red;
            }
            else
            {
                UCMM.btnBarcodeRigo.BorderBrush = ColoreBarcode;
            }
            if ((!swleggiiarticoli && ListaArticoli != null) && (ListaArticoli.Count() != 0)) return;
            LeggiTabellaArticoli(ItemCorrente.IdClifor);
        }
        /// <summary>
        /// Creates or reopens row rigo, then loads it into the editor. NuovoRigo must run first
        /// because RigoModifica works on ItemArticoloCorrente.
        /// </summary>
        private void RigoNuovo(int rigo)
        {
            NuovoRigo(rigo);
            RigoModifica();
        }

        /// <summary>
        /// Makes ItemArticoloCorrente point at row rigo. It reuses a saved row with that number, or
        /// otherwise creates a new one with quantity 1 and adds it to the document.
        /// </summary>
        private void NuovoRigo(int rigo)
        {
            int qta = 1;
            if (UCMM != null) UCMM.txtdescrizioneArticolo.Text = string.Empty;
            if (ItemCorrente.ListaMovimentiArticoli == null) ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            // If an unsaved row (Id 0) has this number, every row with the number is dropped, so
            // the row is rebuilt from scratch.
            if (ItemCorrente.ListaMovimentiArticoli != null && ItemCorrente.ListaMovimentiArticoli.Where(dati => dati.Rigo == rigo && dati.Id == 0).Count() != 0)
                ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo != rigo));
            if (ItemCorrente.ListaMovimentiArticoli == null || ItemCorrente.ListaMovimentiArticoli.Where(dati => dati.Rigo == rigo).Count() == 0)
            {
                // New rows take the document's id, its document type and its deposit, with
                // quantity and booked quantity both 1 and an empty bill of materials.
                ItemArticoloCorrente = new Movimentimagazzinoarticoli();
                ItemArticoloCorrente.IdMovimentoMagazzino = ItemCorrente.Id;
                ItemArticoloCorrente.IdDocumentoMagazzino = ItemCorrente.IdDocumentiMagazzino;
                ItemArticoloCorrente.Rigo = rigo;
                ItemArticoloCorrente.IdDeposito = ItemCorrente.IdDeposito;
                ItemArticoloCorrente.Quantita = qta;
                ItemArticoloCorrente.QuantitaImputata = qta;
                ItemArticoloCorrente.ListaDistintaBase = new ObservableCollection<Movimentimagazzinodistinta>();
                ItemCorrente.ListaMovimentiArticoli.Add(ItemArticoloCorrente);
                // A new row has no earlier article, so there is no hint for CercaProduttore.
                IdArticoloPrecedente = null;
                // The collection is replaced by a copy sorted by Rigo. ItemArticoloCorrente is the
                // same object, now held in the new collection.
                ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ItemCorrente.ListaMovimentiArticoli.OrderBy(o => o.Rigo));
                if (string.IsNullOrEmpty(DocumentoMagazzinoCorrente.PropostaTipoRigo) == false)
                    ItemArticoloCorrente.TipoRigo = DocumentoMagazzinoCorrente.PropostaTipoRigo;
                // The default deposit is filled in only when the document type sets no
                // EsistenzaQuantita and no deposit came from the document.
                if (string.IsNullOrEmpty(DocumentoMagazzinoCorrente.EsistenzaQuantita) && FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.IdDeposito))
                    ItemArticoloCorrente.IdDeposito = InfoGlobali.IdDepositoPredefinito;
            }
            else
            {
                ItemArticoloCorrentePrecedente = null;
                ItemArticoloCorrente = LeggiRigo(rigo);
                // The article the row had on opening is remembered as the hint for
                // CercaProduttore.
                IdArticoloPrecedente = ItemArticoloCorrente.IdArticolo;
            }
            TipoRigo = ItemArticoloCorrente.TipoRigo;
        }

        /// <summary>
        /// Loads ItemArticoloCorrente into the editor: it sets the article, the unit-coefficient
        /// flags and the row selection in the list, takes a snapshot, then lays out and fills the
        /// fields.
        /// </summary>
        private void RigoModifica()
        {
            VisualizzaMessaggio(string.Empty, "A", "");
            if (ItemArticoloCorrente.IdArticolo == null)
            {
                ArticoloCorrente = null;
                IdArticoloPrecedente = null;
                UCMM.txtdescrizioneArticolo.Text = string.Empty;
            }
            else
            {
                // A row that already has an article is edited in code mode, not barcode mode.
                swBarcode = false;
                ArticoloCorrente = ArchiviProvider.GetArticolo(ItemArticoloCorrente.IdArticolo ?? 0);
                bool sw1 = false;
                bool sw2 = false;
                // The library routine fills the two flags through ref parameters; they set
                // swCoefficiente and swMisura.
                LibreriaMagazzino.MovimentiMagazzino.coefficienteUnitaMisura(ArticoloCorrente, DocumentoMagazzinoCorrente, ItemArticoloCorrente, ref sw1, ref sw2);
                swCoefficiente = sw1;
                swMisura = sw2;
            }
            // The list selection follows the row only while the article list is visible. IndexOf
            // returns -1 if no row with this number is found.
            if (swRitornoArticoli == Visibility.Visible) UCMM.lstArticoli.SelectItem(ItemCorrente.ListaMovimentiArticoli.IndexOf(LeggiRigo(ItemArticoloCorrente.Rigo)));
            // The clone keeps the row's values from before editing.
            ItemArticoloCorrentePrecedente = ItemArticoloCorrente.Clone() as Movimentimagazzinoarticoli;
            IdArticoloPrecedente = ItemArticoloCorrente.IdArticolo;
            if (TipoRigo != ItemArticoloCorrente.TipoRigo) TipoRigo = ItemArticoloCorrente.TipoRigo;
            // The layout runs before ArticoloUC, so the unit list and focus are set before the
            // code and description are written.
            VisualizzaTipoRigo();
            ArticoloUC(true);
        }

        /// <summary>
        /// Edits a row chosen from the list. The snapshot is cleared first, and RigoModifica then
        /// takes a new one from the chosen row.
        /// </summary>
        internal void ModificaRigo(Movimentimagazzinoarticoli documentoselezionato)
        {
            ItemArticoloCorrentePrecedente = null;
            ItemArticoloCorrente = documentoselezionato;
            RigoModifica();
        }

        /// <summary>
        /// Returns the highest row number among saved rows (Id not 0), or 0 if there are none.
        /// Example: saved rows 1, 2, 3 and an unsaved row 4 give 3.
        /// </summary>
        internal int LeggiNumeroRigo()
        {
            int rigo = 0;
            if (ItemCorrente != null && ItemCorrente.ListaMovimentiArticoli != null && ItemCorrente.ListaMovimentiArticoli.Where(x => x.Id != 0).Count() != 0)
                rigo = ItemCorrente.ListaMovimentiArticoli.OrderByDescending(dati => dati.Rigo).Where(x => x.Id != 0).FirstOrDefault().Rigo;
            return rigo;
        }

        /// <summary>
        /// Returns the first row with this number, or null when the list is null, empty or has no
        /// such row.
        /// </summary>
        internal Movimentimagazzinoarticoli LeggiRigo(int rigo)
        {
            Movimentimagazzinoarticoli datiriga = null;
            if (ItemCorrente.ListaMovimentiArticoli != null && ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                datiriga = ItemCorrente.ListaMovimentiArticoli.Where(dati => dati.Rigo == rigo).FirstOrDefault();
            }
            return datiriga;
        }

        /// <summary>
        /// Keeps the CodiceArticolo property and the code combo's text the same; every code change
        /// in this file goes through here.
        /// </summary>
        internal void ImpostaCodiceArticolo(string valore)
        {
            CodiceArticolo = valore;
            UCMM.cboCodiceArticolo.Text = CodiceArticolo;
        }

        internal void FocusCodiceArticolo()
        {
            UCMM.cboCodiceArticolo.Focus();
        }
    }
}
